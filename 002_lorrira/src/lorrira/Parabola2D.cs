using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A parabola (kind 102): point 0 the start, point 1 a point it passes through halfway,
    /// point 2 the end. It is the quadratic curve B(t) = (1-t)^2 P0 + 2t(1-t) C + t^2 P2 whose
    /// control point C = 2 P1 - (P0 + P2) / 2 makes B(0.5) = P1.
    /// </summary>
    [Serializable]
    public class Parabola2D : Entity
    {
        public Parabola2D(Point2D p0, Point2D p1, Point2D p2)
        {
            m_Points.Add(new Point2D(p0));
            m_Points.Add(new Point2D(p1));
            m_Points.Add(new Point2D(p2));
        }

        public override int GetKind()
        {
            return 102;
        }

        public override Point2D GetLastPoint()
        {
            return GetPoint(2);
        }

        public override void SetLastPoint(Point2D p)
        {
            SetPoint(2, p);
        }

        public override void ReversePoints()
        {
            Point2D t = m_Points[0];
            m_Points[0] = m_Points[2];
            m_Points[2] = t;
        }

        public override bool Eval(ref Point2D p, double t)
        {
            Point2D a = m_Points[0], m = m_Points[1], b = m_Points[2];
            double cx = 2 * m.x - (a.x + b.x) / 2, cy = 2 * m.y - (a.y + b.y) / 2;
            double u = 1 - t;
            p = new Point2D(u * u * a.x + 2 * t * u * cx + t * t * b.x, u * u * a.y + 2 * t * u * cy + t * t * b.y);
            return true;
        }

        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            return Sample(dt);
        }

        public override double GetLength()
        {
            DBase db = null;
            Point2DArray pts = GeneratePoints(ref db, 0.005);
            double len = 0;
            for (int i = 1; i < pts.Count; i++) len += Math2D.Dist(pts[i - 1], pts[i]);
            return len;
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D r = new BRect2D();
            foreach (Point2D p in GeneratePoints(ref DB, 0.02)) r += p * M;
            return r;
        }

        public override Entity Clone(Matrix M)
        {
            Parabola2D c = new Parabola2D(GetPoint(0) * M, GetPoint(1) * M, GetPoint(2) * M);
            c.AssignBaseProperties(this);
            return c;
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Point2DArray pts = GeneratePoints(ref DB, 0.01);
            double best = double.MaxValue;
            for (int i = 1; i < pts.Count; i++)
                best = Math.Min(best, Math2D.DistToSegment(p, pts[i - 1] * M, pts[i] * M));
            return best;
        }
    }
}
