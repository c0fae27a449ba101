using System;
using System.Collections.Generic;

namespace lorrira
{
    /// <summary>
    /// The page tiles of a tiled print: each has a row, a column, its page rectangle in world
    /// units, a selected flag and a highlight (one tile at a time).
    /// </summary>
    [Serializable]
    public class TileMgr
    {
        [Serializable]
        public class Tile
        {
            public int m_Row;
            public int m_Col;
            public BRect2D m_Rect;
            public bool m_Selected;
            public bool m_Highlighted;
        }

        public List<Tile> m_Tiles = new List<Tile>();

        public void Reset()
        {
            m_Tiles.Clear();
        }

        public int FindTileIndexByRowCol(int row, int col)
        {
            return m_Tiles.FindIndex(t => t.m_Row == row && t.m_Col == col);
        }

        /// <summary>
        /// Sets the rectangle and selection of the tile at row, col, adding it when new.
        /// </summary>
        public void UpdateTile(int row, int col, BRect2D pageRect, bool selected)
        {
            int i = FindTileIndexByRowCol(row, col);
            if (i < 0)
            {
                m_Tiles.Add(new Tile());
                i = m_Tiles.Count - 1;
            }
            Tile t = m_Tiles[i];
            t.m_Row = row;
            t.m_Col = col;
            t.m_Rect = new BRect2D(pageRect);
            t.m_Selected = selected;
        }

        /// <summary>
        /// Selects (or deselects) the tile under p; false when p is on no tile.
        /// </summary>
        public bool OnTileClick(Point2D p, bool select)
        {
            foreach (Tile t in m_Tiles)
            {
                if (t.m_Rect.Inside(p))
                {
                    t.m_Selected = select;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Highlights the tile at row, col and no other; false when there is no such tile.
        /// </summary>
        public bool HightlightThisTile(int row, int col)
        {
            int i = FindTileIndexByRowCol(row, col);
            for (int j = 0; j < m_Tiles.Count; j++)
            {
                m_Tiles[j].m_Highlighted = (j == i);
            }
            return i >= 0;
        }
    }
}
