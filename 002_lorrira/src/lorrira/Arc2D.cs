using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A circular arc (kind 8). Point 0 is the centre, point 1 the start and point 2 the end; the
    /// radius is the centre-to-start distance. It runs counter-clockwise from start to end unless
    /// reversed, which swaps the ends and the direction.
    /// </summary>
    [Serializable]
    public class Arc2D : Entity
    {
        protected bool m_CounterClockwise = true;

        public Arc2D()
        {
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
        }

        /// <summary>
        /// Counter-clockwise arc from startAngle to endAngle (radians).
        /// </summary>
        public Arc2D(Point2D center, double radius, double startAngle, double endAngle)
        {
            m_Points.Add(new Point2D(center));
            m_Points.Add(Math2D.PolarPoint(center, radius, startAngle));
            m_Points.Add(Math2D.PolarPoint(center, radius, endAngle));
        }

        public override int GetKind()
        {
            return 8;
        }

        public bool IsCounterClockwise()
        {
            return m_CounterClockwise;
        }

        public double GetRadius()
        {
            return Math2D.Dist(m_Points[0], m_Points[1]);
        }

        public double GetStartAngle()
        {
            return Math2D.Angle(m_Points[0], m_Points[1]);
        }

        public double GetEndAngle()
        {
            return Math2D.Angle(m_Points[0], m_Points[2]);
        }

        /// <summary>
        /// Signed sweep from start to end: positive counter-clockwise, in (0, 2pi] by magnitude.
        /// Equal ends make a full turn.
        /// </summary>
        public double GetSweep()
        {
            double sweep = GetEndAngle() - GetStartAngle();
            if (m_CounterClockwise)
            {
                while (sweep <= 1e-12) sweep += 2 * Math.PI;
                while (sweep > 2 * Math.PI) sweep -= 2 * Math.PI;
            }
            else
            {
                while (sweep >= -1e-12) sweep -= 2 * Math.PI;
                while (sweep < -2 * Math.PI) sweep += 2 * Math.PI;
            }
            return sweep;
        }

        /// <summary>
        /// The turn from the start to p's direction from the centre, going the arc's way: in
        /// (-1e-9, 2pi - 1e-9], so a point on the arc has a turn up to the sweep's size.
        /// </summary>
        public double TurnTo(Point2D p)
        {
            double a = Math2D.Angle(GetPoint(0), p) - GetStartAngle();
            if (GetSweep() < 0)
            {
                a = -a;
            }
            while (a <= -1e-9) a += 2 * Math.PI;
            while (a > 2 * Math.PI - 1e-9) a -= 2 * Math.PI;
            return a;
        }

        public override Point2D GetCenter()
        {
            return GetPoint(0);
        }

        public override Point2D GetFirstPoint()
        {
            return GetPoint(1);
        }

        public override Point2D GetLastPoint()
        {
            return GetPoint(2);
        }

        public override void SetFirstPoint(Point2D p)
        {
            SetPoint(1, p);
        }

        public override void SetLastPoint(Point2D p)
        {
            SetPoint(2, p);
        }

        public override void ReversePoints()
        {
            Point2D t = m_Points[1];
            m_Points[1] = m_Points[2];
            m_Points[2] = t;
            m_CounterClockwise = !m_CounterClockwise;
        }

        public override double GetLength()
        {
            return Math.Abs(GetSweep()) * GetRadius();
        }

        /// <summary>
        /// A mirror (negative determinant) turns the direction around.
        /// </summary>
        public override Entity Clone(Matrix M)
        {
            Arc2D A = new Arc2D();
            A.SetPoint(0, GetPoint(0) * M);
            A.SetPoint(1, GetPoint(1) * M);
            A.SetPoint(2, GetPoint(2) * M);
            A.m_CounterClockwise = M.Determinant() < 0 ? !m_CounterClockwise : m_CounterClockwise;
            A.AssignBaseProperties(this);
            return A;
        }

        public override bool Eval(ref Point2D p, double t)
        {
            p = Math2D.PolarPoint(GetPoint(0), GetRadius(), GetStartAngle() + GetSweep() * t);
            return true;
        }

        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            return Sample(dt);
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D rect = new BRect2D();
            foreach (Point2D p in GeneratePoints(ref DB, 1.0 / 64))
            {
                rect += p * M;
            }
            return rect;
        }

        /// <summary>
        /// Distance to the arc: to the circle where the point's direction lies within the sweep,
        /// otherwise to the nearer end.
        /// </summary>
        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Arc2D A = (Arc2D)Clone(M);
            if (A.TurnTo(p) <= Math.Abs(A.GetSweep()))
            {
                return Math.Abs(Math2D.Dist(A.GetPoint(0), p) - A.GetRadius());
            }
            return Math.Min(Math2D.Dist(p, A.GetPoint(1)), Math2D.Dist(p, A.GetPoint(2)));
        }

        public override int GetNearPointSnapPoints(ref DBase DB, out Point2DArray points)
        {
            points = new Point2DArray();
            Point2D mid = null;
            Eval(ref mid, 0.5);
            points.Add(GetPoint(1));
            points.Add(mid);
            points.Add(GetPoint(2));
            points.Add(GetPoint(0));
            return points.Count;
        }
    }
}
