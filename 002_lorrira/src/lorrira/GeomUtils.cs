using System;
using System.Collections.Generic;

namespace lorrira
{
    public static class GeomUtils
    {
        /// <summary>
        /// Among the entities after index i, finds the one with an endpoint nearest the last
        /// point of list[i], and turns it round when its last point is the nearer, so a chain
        /// keeps one direction. dist is that gap and gapPoint its middle. Returns the index found
        /// (i + 1 when there is none).
        /// </summary>
        public static int FindClosestEntity(int i, ref EntList list, double epsilon, out double dist, out Point2D gapPoint)
        {
            Point2D end = list[i].GetLastPoint();
            dist = 1e36;
            gapPoint = new Point2D(end);
            int found = i + 1;
            bool reverse = false;
            Point2D near = null;
            for (int j = i + 1; j < list.Count; j++)
            {
                Point2D first = list[j].GetFirstPoint();
                Point2D last = list[j].GetLastPoint();
                double dFirst = Math2D.Dist(end, first);
                double dLast = Math2D.Dist(end, last);
                if (dFirst < dist)
                {
                    dist = dFirst;
                    found = j;
                    reverse = false;
                    near = first;
                }
                if (dLast < dist)
                {
                    dist = dLast;
                    found = j;
                    reverse = true;
                    near = last;
                }
            }
            if (near != null)
            {
                gapPoint = (end + near) / 2;
                if (reverse)
                {
                    list[found].ReversePoints();
                }
            }
            return found;
        }

        /// <summary>
        /// True when the polygon through the points winds clockwise (negative shoelace area,
        /// y up).
        /// </summary>
        public static bool IsClockwise(List<Point2D> points)
        {
            double area = 0;
            for (int i = 0; i < points.Count; i++)
            {
                Point2D p = points[i], q = points[(i + 1) % points.Count];
                area += p.x * q.y - q.x * p.y;
            }
            return area < 0;
        }

        /// <summary>
        /// Splits a line or arc at p1 and p2 (the same point for a plain break), keeping the parts
        /// before p1 and after p2. The pieces are added to the list and counted: 2 for a split,
        /// 1 when a break point is at an end, 0 for other kinds.
        /// </summary>
        public static int BreakEntity(Entity e, Point2D p1, Point2D p2, ref EntList pieces)
        {
            double t1, t2;
            if (!Param(e, p1, out t1) || !Param(e, p2, out t2))
            {
                return 0;
            }
            if (t1 > t2)
            {
                double t = t1; t1 = t2; t2 = t;
            }
            const double eps = 1e-9;
            int count = 0;
            if (t1 > eps)
            {
                Entity a = Piece(e, 0, t1);
                pieces.Add(ref a);
                count++;
            }
            if (t2 < 1 - eps)
            {
                Entity b = Piece(e, t2, 1);
                pieces.Add(ref b);
                count++;
            }
            return count;
        }

        /// <summary>
        /// The parameter (0 at the start, 1 at the end) of the point of a line or arc nearest p.
        /// </summary>
        private static bool Param(Entity e, Point2D p, out double t)
        {
            t = 0;
            if (e is Line2D)
            {
                Point2D a = e.GetPoint(0), b = e.GetPoint(1);
                double vx = b.x - a.x, vy = b.y - a.y, len2 = vx * vx + vy * vy;
                t = len2 > 0 ? Math.Max(0, Math.Min(1, ((p.x - a.x) * vx + (p.y - a.y) * vy) / len2)) : 0;
                return true;
            }
            Arc2D arc = e as Arc2D;
            if (arc != null)
            {
                t = Math.Min(1, arc.TurnTo(p) / Math.Abs(arc.GetSweep()));
                return true;
            }
            return false;
        }

        private static Entity Piece(Entity e, double t0, double t1)
        {
            Entity c = e.Clone();
            Point2D a = null, b = null;
            e.Eval(ref a, t0);
            e.Eval(ref b, t1);
            c.SetFirstPoint(a);
            c.SetLastPoint(b);
            return c;
        }
    }
}
