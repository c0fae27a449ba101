/*
 * Models a straight segment held as two copied endpoints. Clone and DistanceToPoint apply a matrix
 * to both endpoints, snapping offers the start, midpoint and end, and Draw hands the untransformed
 * pair and the matrix to DrawPoints.
 */
using System;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// A straight segment from point 0 to point 1 (kind 1).
    /// </summary>
    [Serializable]
    public class Line2D : Entity
    {
        public Line2D(Point2D p0, Point2D p1)
        {
            m_Points.Add(new Point2D(p0));
            m_Points.Add(new Point2D(p1));
        }

        public override int GetKind()
        {
            return 1;
        }

        public override Entity Clone(Matrix M)
        {
            Line2D L = new Line2D(GetPoint(0) * M, GetPoint(1) * M);
            L.AssignBaseProperties(this);
            return L;
        }

        public override Point2D GetCenter()
        {
            return (GetPoint(0) + GetPoint(1)) / 2;
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            // Both endpoints are mapped by M first, so p is in the transformed space;
            // DistToSegment clamps to the ends, and a zero-length line measures to point 0.
            return Math2D.DistToSegment(p, GetPoint(0) * M, GetPoint(1) * M);
        }

        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            return Sample(dt);
        }

        public override int GetNearPointSnapPoints(ref DBase DB, out Point2DArray points)
        {
            points = new Point2DArray();
            points.Add(GetPoint(0));
            // These snap points are in the line's own coordinates; no matrix is applied here.
            points.Add(GetCenter());
            points.Add(GetPoint(1));
            return points.Count;
        }

        public override void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            Point2DArray pts = new Point2DArray();
            pts.Add(GetPoint(0));
            pts.Add(GetPoint(1));
            // M is not applied here; it is passed on to DrawPoints with the raw endpoints.
            DrawPoints(ref graphics, ref DB, ref PL, M, pts);
        }
    }
}
