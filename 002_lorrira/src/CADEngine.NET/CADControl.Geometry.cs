using System;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Plane geometry the hosts call on the type itself (no drawing needed). Angles are radians,
    /// counter-clockwise from +x. Results come back through ref arguments; the return value is a
    /// count or a success flag.
    /// </summary>
    public partial class CADControl
    {
        /// <summary>Angle of the line (x1,y1)-(x2,y2), in radians, -pi..pi.</summary>
        public static double ComputeLineAngle(double x1, double y1, double x2, double y2)
        {
            return Math.Atan2(y2 - y1, x2 - x1);
        }

        public static double ToDegrees(double radians)
        {
            return radians * 180.0 / Math.PI;
        }

        public static double ToRadians(double degrees)
        {
            return degrees * Math.PI / 180.0;
        }

        /// <summary>
        /// The point at distance dist from (fx,fy), going in the direction (x0,y0)->(x1,y1).
        /// Returns 1, or 0 when the line has no length.
        /// </summary>
        public static int LocatePointAlongALine(double x0, double y0, double x1, double y1,
            double fx, double fy, double dist, ref double rx, ref double ry)
        {
            double len = Math.Sqrt((x1 - x0) * (x1 - x0) + (y1 - y0) * (y1 - y0));
            if (len < 1e-12) return 0;
            rx = fx + (x1 - x0) / len * dist;
            ry = fy + (y1 - y0) / len * dist;
            return 1;
        }

        /// <summary>
        /// Circle through three points: centre and radius. False when they are on one line.
        /// </summary>
        internal static bool CircleFrom3Points(double x0, double y0, double x1, double y1, double x2, double y2,
            out double cx, out double cy, out double r)
        {
            double d = 2.0 * (x0 * (y1 - y2) + x1 * (y2 - y0) + x2 * (y0 - y1));
            cx = cy = r = 0;
            if (Math.Abs(d) < 1e-12) return false;
            double s0 = x0 * x0 + y0 * y0, s1 = x1 * x1 + y1 * y1, s2 = x2 * x2 + y2 * y2;
            cx = (s0 * (y1 - y2) + s1 * (y2 - y0) + s2 * (y0 - y1)) / d;
            cy = (s0 * (x2 - x1) + s1 * (x0 - x2) + s2 * (x1 - x0)) / d;
            r = Math.Sqrt((x0 - cx) * (x0 - cx) + (y0 - cy) * (y0 - cy));
            return true;
        }

        /// <summary>
        /// Start angle and signed span (positive = counter-clockwise) of the arc that runs from
        /// p0 through p1 to p2 about (cx,cy).
        /// </summary>
        internal static void ArcAngles(double cx, double cy, double x0, double y0, double x1, double y1,
            double x2, double y2, out double start, out double span)
        {
            start = Math.Atan2(y0 - cy, x0 - cx);
            double a1 = NormAngle(Math.Atan2(y1 - cy, x1 - cx) - start);
            double a2 = NormAngle(Math.Atan2(y2 - cy, x2 - cx) - start);
            // Counter-clockwise when the middle point comes before the end going CCW.
            span = a1 <= a2 ? a2 : a2 - 2.0 * Math.PI;
            if (Math.Abs(span) < 1e-12) span = 2.0 * Math.PI;
        }

        internal static double NormAngle(double a)
        {
            a = a % (2.0 * Math.PI);
            if (a < 0) a += 2.0 * Math.PI;
            return a;
        }

        /// <summary>
        /// On the arc p0-p1-p2 (start, a point on it, end), the point reached after travelling
        /// dist along the arc from the point of the arc nearest (fx,fy), towards the end.
        /// Returns 1, or 0 when the three points do not make an arc.
        /// </summary>
        public static int LocatePointAlongAnArc(double x0, double y0, double x1, double y1, double x2, double y2,
            double fx, double fy, double dist, ref double rx, ref double ry)
        {
            Arc2D arc = MakeArc(x0, y0, x1, y1, x2, y2);
            if (arc == null) return 0;
            Point2D p = AlongArc(arc, fx, fy, dist);
            rx = p.x;
            ry = p.y;
            return 1;
        }

        /// <summary>The point dist along the arc (its way) from the point of it nearest (fx,fy).</summary>
        internal static Point2D AlongArc(Arc2D arc, double fx, double fy, double dist)
        {
            Point2D c = arc.GetCenter();
            double a = Math2D.Angle(c, new Point2D(fx, fy)) + Math.Sign(arc.GetSweep()) * dist / arc.GetRadius();
            return Math2D.PolarPoint(c, arc.GetRadius(), a);
        }

        /// <summary>
        /// Intersections of the line through l1-l2 (extended both ways) with the arc a1-a2-a3
        /// (start, middle, end). Returns how many lie on the arc (0, 1 or 2); the first goes to
        /// (i1x,i1y), the second to (i2x,i2y), and a missing second point is set to 0,0.
        /// </summary>
        public static int ComputeLineArcIntersection(double l1x, double l1y, double l2x, double l2y,
            double a1x, double a1y, double a2x, double a2y, double a3x, double a3y,
            ref double i1x, ref double i1y, ref double i2x, ref double i2y)
        {
            Arc2D arc = MakeArc(a1x, a1y, a2x, a2y, a3x, a3y);
            if (arc == null) return 0;
            double cx = arc.GetCenter().x, cy = arc.GetCenter().y, r = arc.GetRadius();
            double dx = l2x - l1x, dy = l2y - l1y;
            double a = dx * dx + dy * dy;
            if (a < 1e-18) return 0;
            double fx = l1x - cx, fy = l1y - cy;
            double b = 2 * (fx * dx + fy * dy);
            double c = fx * fx + fy * fy - r * r;
            double disc = b * b - 4 * a * c;
            if (disc < 0) return 0;
            double sq = Math.Sqrt(disc);
            double[] ts = disc < 1e-12 ? new[] { -b / (2 * a) } : new[] { (-b - sq) / (2 * a), (-b + sq) / (2 * a) };
            int n = 0;
            i2x = 0.0; i2y = 0.0;
            foreach (double t in ts)
            {
                double px = l1x + t * dx, py = l1y + t * dy;
                if (arc.TurnTo(new Point2D(px, py)) > Math.Abs(arc.GetSweep()) + 1e-9) continue;
                if (n == 0) { i1x = px; i1y = py; } else { i2x = px; i2y = py; }
                n++;
            }
            return n;
        }
    }
}
