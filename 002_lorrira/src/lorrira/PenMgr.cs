using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace lorrira
{
    /// <summary>
    /// Pens by colour index and width. Indexes 1-9 are the usual CAD colours (7 draws black on
    /// the white sheet); any other draws black. Selected entities draw dashed.
    /// </summary>
    [Serializable]
    public class PenMgr
    {
        [NonSerialized]
        private Dictionary<long, Pen> m_Pens;

        public static Color GetColor(int index)
        {
            switch (index)
            {
                case 1: return Color.Red;
                case 2: return Color.Yellow;
                case 3: return Color.Lime;
                case 4: return Color.Cyan;
                case 5: return Color.Blue;
                case 6: return Color.Magenta;
                case 7: return Color.Black;
                case 8: return Color.Gray;
                case 9: return Color.LightGray;
                default: return Color.Black;
            }
        }

        public Pen GetPen(ref Entity e)
        {
            if (m_Pens == null)
            {
                m_Pens = new Dictionary<long, Pen>();
            }
            long key = ((long)e.GetColor() << 20) | ((long)Math.Max(1, e.GetWidth()) << 1) | (e.IsSelected() ? 1L : 0L);
            Pen pen;
            if (!m_Pens.TryGetValue(key, out pen))
            {
                pen = new Pen(GetColor(e.GetColor()), Math.Max(1, e.GetWidth()));
                if (e.IsSelected())
                {
                    pen.DashStyle = DashStyle.Dash;
                }
                m_Pens[key] = pen;
            }
            return pen;
        }
    }

    /// <summary>
    /// The cached rendering of the drawing.
    /// </summary>
    public class BackBufferInfo
    {
        public Bitmap m_Bitmap;
    }
}
