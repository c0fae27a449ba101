using System;

namespace lorrira
{
    public static class Math2D
    {
        public static double Dist(Point2D a, Point2D b)
        {
            double dx = b.x - a.x, dy = b.y - a.y;
            return Math.Sqrt(dx * dx + dy * dy);
        }

        /// <summary>
        /// The point at distance r from c in the direction angle (radians).
        /// </summary>
        public static Point2D PolarPoint(Point2D c, double r, double angle)
        {
            return new Point2D(c.x + r * Math.Cos(angle), c.y + r * Math.Sin(angle));
        }

        public static double Angle(Point2D from, Point2D to)
        {
            return Math.Atan2(to.y - from.y, to.x - from.x);
        }

        /// <summary>
        /// Distance from p to the segment a-b.
        /// </summary>
        public static double DistToSegment(Point2D p, Point2D a, Point2D b)
        {
            double vx = b.x - a.x, vy = b.y - a.y;
            double len2 = vx * vx + vy * vy;
            if (len2 == 0)
            {
                return Dist(p, a);
            }
            double t = ((p.x - a.x) * vx + (p.y - a.y) * vy) / len2;
            t = Math.Max(0, Math.Min(1, t));
            return Dist(p, new Point2D(a.x + t * vx, a.y + t * vy));
        }
    }
}
