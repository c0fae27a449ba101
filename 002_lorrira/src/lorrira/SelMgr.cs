using System;

namespace lorrira
{
    /// <summary>
    /// The selection filter and selection helpers. While the filter is active an entity passes
    /// only if it matches each filter value that is not -1 (kind, layer, colour, linetype,
    /// width). Entities on locked layers never pass.
    /// </summary>
    [Serializable]
    public class SelMgr
    {
        public bool m_FilterActive = false;
        public int m_Kind = -1;
        public int m_Layer = -1;
        public int m_Color = -1;
        public int m_LineType = -1;
        public int m_Width = -1;

        public void SetFilter(int kind, int layer, int color, int lineType, int width)
        {
            m_Kind = kind;
            m_Layer = layer;
            m_Color = color;
            m_LineType = lineType;
            m_Width = width;
        }

        public void ClearFilter()
        {
            SetFilter(-1, -1, -1, -1, -1);
            m_FilterActive = false;
        }

        public bool PassSelectTest(ref DBase DB, ref Entity e)
        {
            if (DB.IsLayerLocked(e.GetLayer()))
            {
                return false;
            }
            if (!m_FilterActive)
            {
                return true;
            }
            return (m_Kind == -1 || m_Kind == e.GetKind())
                && (m_Layer == -1 || m_Layer == e.GetLayer())
                && (m_Color == -1 || m_Color == e.GetColor())
                && (m_LineType == -1 || m_LineType == e.GetLineType())
                && (m_Width == -1 || m_Width == e.GetWidth());
        }

        /// <summary>
        /// The selected, non-erased entities of the drawing.
        /// </summary>
        public void GetSelectedList(ref DBase DB, out EntList el)
        {
            el = new EntList();
            DB.GetSelectedEntities(ref el);
        }

        public void ClearSelection(ref DBase DB)
        {
            foreach (Entity e in DB.m_EntList)
            {
                e.SetSelected(false);
            }
        }
    }
}
