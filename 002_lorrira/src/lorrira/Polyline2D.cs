using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A chain of straight segments through its points (kind 19), optionally closed back to the
    /// first point.
    /// </summary>
    [Serializable]
    public class Polyline2D : Entity
    {
        protected bool m_Closed = false;

        public Polyline2D()
        {
        }

        public override int GetKind()
        {
            return 19;
        }

        public bool IsClosed()
        {
            return m_Closed;
        }

        public void SetClosed(bool closed)
        {
            m_Closed = closed;
        }

        public void AddPoint(Point2D p)
        {
            m_Points.Add(new Point2D(p));
        }

        public override Entity Clone(Matrix M)
        {
            Polyline2D P = new Polyline2D();
            foreach (Point2D p in m_Points)
            {
                P.m_Points.Add(p * M);
            }
            P.m_Closed = m_Closed;
            P.AssignBaseProperties(this);
            return P;
        }

        private Point2DArray Outline()
        {
            Point2DArray pts = new Point2DArray();
            foreach (Point2D p in m_Points)
            {
                pts.Add(new Point2D(p));
            }
            if (m_Closed && m_Points.Count > 1)
            {
                pts.Add(new Point2D(m_Points[0]));
            }
            return pts;
        }

        public override double GetLength()
        {
            Point2DArray pts = Outline();
            double len = 0;
            for (int i = 1; i < pts.Count; i++)
            {
                len += Math2D.Dist(pts[i - 1], pts[i]);
            }
            return len;
        }

        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            return Outline();
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Point2DArray pts = Outline();
            if (pts.Count == 1)
            {
                return Math2D.Dist(pts[0] * M, p);
            }
            double best = double.MaxValue;
            for (int i = 1; i < pts.Count; i++)
            {
                best = Math.Min(best, Math2D.DistToSegment(p, pts[i - 1] * M, pts[i] * M));
            }
            return best;
        }
    }
}
