/*
 * Models a circle stored as two points: a center (point 0) and a point on the rim (point 1), whose
 * distance is the radius behind every measure here. Area, length, evaluation, bounds, hit tests
 * and drawing are all derived from those two points. Transforms are applied by multiplying both
 * points by a matrix before measuring. Rim points are produced by repeated fixed-angle rotation,
 * and ComputeBounds, IntersectRect and the linetype branch of Draw all consume that output.
 */
using System;
using System.Drawing;

namespace lorrira
{
    [Serializable]
    class Circle2D : Entity
    {
        /// <summary>
        /// Both slots start as new Point2D instances, so the radius is whatever their distance is
        /// until SetPoint replaces them; Clone relies on the two slots already existing.
        /// </summary>
        public Circle2D()
        {
            m_Layer = 1;
            m_Color = 1;
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
        }
        /// <summary>
        /// p0 becomes the center and p1 the rim point, each wrapped in a new Point2D.
        /// </summary>
        public Circle2D(Point2D p0, Point2D p1)
        {
            m_Layer = 1;
            m_Color = 1;
            m_Points.Add(new Point2D(p0));
            m_Points.Add(new Point2D(p1));
        }

        public override double GetArea(ref DBase DB)
        {
            double r = Math2D.Dist(GetPoint(0), GetPoint(1));
            return Math.PI * r * r;
        }
        public override Point2D GetCenter()
        {
            return GetPoint(0);
        }

        public override int GetKind()
        {
            return 3;
        }
        public override void ReversePoints()
        {
        }
        public override double GetLength()
        {
            // Circumference 2πr; a rim point 3 units from the center gives about 18.85.
            return Math.Abs(Math2D.Dist(GetPoint(0), GetPoint(1)) * 2.0 * Math.PI);
        }

        /// <summary>
        /// The copy stays a circle whatever M does, because only the center and one rim point are
        /// mapped, and the new radius is the distance between them after mapping.
        /// </summary>
        public override Entity Clone(Matrix M)
        {
            Circle2D C = new Circle2D();
            C.SetPoint(0, GetPoint(0) * M);
            C.SetPoint(1, GetPoint(1) * M);
            C.AssignBaseProperties(this);
            return C;
        }

        public override void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            // A local Entity variable is needed because the pen and linetype helpers take the
            // entity by ref.
            Entity pThis = this;
            if (HasVectorLinetype() == true)
            {
                // Don't try to draw a vector-linetype on a zero-length entity
                if (GetLength() > 0.0001)
                {
                    double dStep = GetStep(ref graphics, ref PL, M);
                    Point2DArray Pts = GeneratePoints(ref DB, dStep);
                    DrawWithLinetype(ref pThis, ref graphics, ref DB, ref PL, M, ref Pts);
                }
            }
            else
            {
                Pen P = DB.m_PenMgr.GetPen(ref pThis);

                Point2D p1 = GetPoint(0) * M;
                Point2D p2 = GetPoint(1) * M;
                double r = Math2D.Dist(p1, p2);
                // The radius is converted to pixels separately from the center; a circle whose
                // radius maps to zero pixels is skipped by the des check below.
                int r_pix = PL.WorldToScreen(r);
                Point pf = PL.WorldToScreen(p1);
                int des = 2 * r_pix;
                if (des > 0)
                {
                    // The ellipse box is a square of side 2r around the screen center, e.g. center
                    // (100,50) with r_pix 10 gives (90,40,20,20).
                    Rectangle R = new Rectangle(pf.X - r_pix, pf.Y - r_pix, des, des);
                    graphics.DrawEllipse(P, R);
                }
            }
        }
        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D rect = new BRect2D();

            // The step is a fraction of a full turn, so 0.25 samples every 90 degrees, which hits
            // the four axis extremes. The box is built only from these rim points.
            double dTheta = 0.25;
            Point2DArray Pts = GeneratePoints(dTheta, M);
            int Count = Pts.Count;
            for (int i = 0; i < Count; i++)
            {
                Point2D p = Pts[i];
                rect += p;
            }
            return rect;
        }
        /// <summary>
        /// Distance to the outline, not the disk: |distance to center − radius|, so a point at the
        /// center is r away and a point on the rim is 0.
        /// </summary>
        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Point2D p1 = GetPoint(0) * M;
            Point2D p2 = GetPoint(1) * M;
            double d1 = p1.Distance(p);
            double d2 = p1.Distance(p2);
            return Math.Abs(d1 - d2);
        }

        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Matrix M = new Matrix();
            return GeneratePoints(dt, M);
        }

        /// <summary>
        /// t is a fraction of a full turn starting at angle 0, so t=0.25 gives the point a quarter
        /// turn along; values outside 0..1 just wrap around, and success is always reported.
        /// </summary>
        public override bool Eval(ref Point2D p, double t)
        {
            Point2D c = GetPoint(0);
            Point2D p1 = GetPoint(1);

            double r = Math2D.Dist(c, p1);
            double a1 = 0.0;
            double a2 = 2 * Math.PI;
            p = Math2D.PolarPoint(c, r, a1 + (a2 * t));
            return (true);
        }

        public Point2DArray GeneratePoints(double dStep, Matrix M)
        {
            Point2DArray Pts = new Point2DArray();

            // Transform the control points
            Point2D c = GetPoint(0) * M;
            Point2D p1 = GetPoint(1) * M;

            double ang1 = 0.0;
            double ang2 = 2.0 * Math.PI;
            double r = Math2D.Dist(c, p1);
            double dx, dy, cs, ss;
            // cs and ss rotate by one step angle about the origin; dx and dy shift the result so
            // that each step is a rotation about c instead.
            cs = Math.Cos(dStep * (ang2 - ang1));
            ss = Math.Sin(dStep * (ang2 - ang1));
            dx = c.x - cs * c.x + ss * c.y;
            dy = c.y - cs * c.y - ss * c.x;

            Point2D pTmp = Math2D.PolarPoint(c, r, ang1);
            Pts.Add(pTmp);
            double da = Math.Abs(dStep * (ang2 - ang1));
            // Each pass rotates the previous point by the same step, so rounding accumulates; with
            // dStep 0.25 the step is π/2, and da runs π/2, π, 3π/2, 2π, so the last rotated point
            // may coincide with the exact closing point appended after the loop.
            do
            {
                Point2D p = new Point2D();

                p.x = (cs * pTmp.x - ss * pTmp.y) + dx;
                p.y = (cs * pTmp.y + ss * pTmp.x) + dy;
                Pts.Add(p);
                da = da + Math.Abs(dStep * (ang2 - ang1));
                pTmp = p;
            } while (da <= Math.Abs(0.0 - ang2));

            // Always draw the complete arc but ensure the endpoints match the commanded angle
            pTmp = Math2D.PolarPoint(c, r, ang2);
            Pts.Add(pTmp);
            return Pts;
        }

        public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
        {
            // Works in the entity's own coordinates: both the center test and GeneratePoints with
            // an identity matrix ignore any transform.
            Point2D p1 = GetPoint(0);
            // Center contained
            if (rect.Inside(p1) == true)
            {
                return true;
            }

            // Compute a reasonable step
            double dStep = 0.05;
            // 0.05 of a turn is 18 degrees, giving about 20 rim samples; a rectangle that touches
            // the rim only between samples is not detected.
            Point2DArray Pts = GeneratePoints(ref DB, dStep);
            int Count = Pts.Count;
            for (int i = 0; i < Count; i++)
            {
                if (rect.Inside(Pts[i]) == true)
                {
                    return true;
                }
            }

            return false;
        }
    }
}
