using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A single point entity (kind 2), drawn as a small cross.
    /// </summary>
    [Serializable]
    public class PointEnt2D : Entity
    {
        public PointEnt2D(Point2D p)
        {
            m_Points.Add(new Point2D(p));
        }

        public override int GetKind()
        {
            return 2;
        }

        public override Entity Clone(Matrix M)
        {
            PointEnt2D P = new PointEnt2D(GetPoint(0) * M);
            P.AssignBaseProperties(this);
            return P;
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            return Math2D.Dist(GetPoint(0) * M, p);
        }
    }
}
