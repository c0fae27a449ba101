using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// Maps world coordinates (y up) to device pixels (y down). iwll and iwur are the device
    /// window's lower-left and upper-right corners. The world window is fitted into the device
    /// window with one scale for both axes, centred, so it may grow in one direction.
    /// </summary>
    [Serializable]
    public class Pipeline
    {
        public Point2D iwll = new Point2D(0, 100);
        public Point2D iwur = new Point2D(100, 0);
        private Point2D m_wll = new Point2D(0, 0);
        private Point2D m_wur = new Point2D(100, 100);
        private double m_Scale = 1.0;     // pixels per world unit

        public Pipeline()
        {
        }

        /// <summary>
        /// Sets the device window and fits the world window into it. A world window of no size
        /// keeps the current scale around its centre.
        /// </summary>
        public void SetWorld2D(Point2D devLL, Point2D devUR, Point2D worldLL, Point2D worldUR)
        {
            iwll = new Point2D(devLL);
            iwur = new Point2D(devUR);
            double devW = Math.Abs(devUR.x - devLL.x);
            double devH = Math.Abs(devLL.y - devUR.y);
            double ww = Math.Abs(worldUR.x - worldLL.x);
            double wh = Math.Abs(worldUR.y - worldLL.y);
            if (devW > 0 && devH > 0 && (ww > 0 || wh > 0))
            {
                double sx = ww > 0 ? devW / ww : double.MaxValue;
                double sy = wh > 0 ? devH / wh : double.MaxValue;
                m_Scale = Math.Min(sx, sy);
            }
            Point2D c = new Point2D((worldLL.x + worldUR.x) / 2, (worldLL.y + worldUR.y) / 2);
            double halfW = devW / m_Scale / 2;
            double halfH = devH / m_Scale / 2;
            m_wll = new Point2D(c.x - halfW, c.y - halfH);
            m_wur = new Point2D(c.x + halfW, c.y + halfH);
        }

        public Point2D GetWorldLL()
        {
            return new Point2D(m_wll);
        }

        public Point2D GetWorldUR()
        {
            return new Point2D(m_wur);
        }

        public BRect2D GetWorldWindow()
        {
            return new BRect2D(m_wll, m_wur);
        }

        /// <summary>
        /// A world length in pixels (unrounded).
        /// </summary>
        public double WorldToScreenD(double d)
        {
            return d * m_Scale;
        }

        /// <summary>
        /// A world length in whole pixels, held within the int range.
        /// </summary>
        public int WorldToScreen(double d)
        {
            return Clamp(d * m_Scale);
        }

        public Point WorldToScreen(Point2D p)
        {
            return new Point(Clamp(iwll.x + (p.x - m_wll.x) * m_Scale), Clamp(iwll.y - (p.y - m_wll.y) * m_Scale));
        }

        public Point2D ScreenToWorld(Point p)
        {
            return new Point2D(m_wll.x + (p.X - iwll.x) / m_Scale, m_wll.y + (iwll.y - p.Y) / m_Scale);
        }

        /// <summary>
        /// Moves the world window so its centre is at c.
        /// </summary>
        public void Pan(Point2D c)
        {
            double halfW = (m_wur.x - m_wll.x) / 2;
            double halfH = (m_wur.y - m_wll.y) / 2;
            m_wll = new Point2D(c.x - halfW, c.y - halfH);
            m_wur = new Point2D(c.x + halfW, c.y + halfH);
        }

        private static int Clamp(double v)
        {
            if (double.IsNaN(v))
            {
                return 0;
            }
            if (v >= int.MaxValue)
            {
                return int.MaxValue;
            }
            if (v <= int.MinValue)
            {
                return int.MinValue;
            }
            return (int)Math.Round(v);
        }
    }
}
