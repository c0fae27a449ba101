using System;
using System.Collections.Generic;

namespace lorrira
{
    /// <summary>
    /// A mutable 2D point (or vector) in world units. It is a class, so a variable may be null.
    /// </summary>
    [Serializable]
    public class Point2D
    {
        public double x;
        public double y;

        public Point2D()
        {
        }

        public Point2D(Point2D p)
        {
            x = p.x;
            y = p.y;
        }

        public Point2D(double X, double Y)
        {
            x = X;
            y = Y;
        }

        public double Distance(Point2D p)
        {
            return Math2D.Dist(this, p);
        }

        /// <summary>
        /// Transforms the point by the matrix (row vector times matrix).
        /// </summary>
        public static Point2D operator *(Point2D p, Matrix M)
        {
            return new Point2D(p.x * M.m11 + p.y * M.m21 + M.dx, p.x * M.m12 + p.y * M.m22 + M.dy);
        }

        public static Point2D operator +(Point2D a, Point2D b)
        {
            return new Point2D(a.x + b.x, a.y + b.y);
        }

        public static Point2D operator /(Point2D p, double d)
        {
            return new Point2D(p.x / d, p.y / d);
        }
    }

    /// <summary>
    /// An ordered list of points: an entity's defining points or a sampled outline.
    /// </summary>
    [Serializable]
    public class Point2DArray : List<Point2D>
    {
    }
}
