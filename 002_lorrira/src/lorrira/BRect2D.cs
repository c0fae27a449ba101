/*
 * An axis-aligned bounding box that is built up by union: operator + takes a point or another box
 * and returns a new box, leaving its operands unchanged, so callers accumulate with rect += p, as
 * Arc2D.ComputeBounds does over sampled points. Emptiness is tracked by a flag rather than by the
 * corners, because an empty box and a box holding only the origin have the same corners. Intersect
 * and Inside report false for an empty box.
 */
using System;

namespace lorrira
{
    /// <summary>
    /// An axis-aligned box that starts empty and grows by union with points and boxes. The
    /// queries on an empty box return zero sizes and the origin.
    /// </summary>
    [Serializable]
    public class BRect2D
    {
        private Point2D m_Min = new Point2D();
        private Point2D m_Max = new Point2D();
        /// <summary>
        /// Needed because both corners start at the origin; without the flag the first point added
        /// would be unioned with (0,0) instead of replacing it.
        /// </summary>
        private bool m_Empty = true;

        public BRect2D()
        {
        }

        public BRect2D(BRect2D r)
        {
            m_Min = new Point2D(r.m_Min);
            m_Max = new Point2D(r.m_Max);
            m_Empty = r.m_Empty;
        }

        public BRect2D(Point2D a, Point2D b)
        {
            m_Min = new Point2D(Math.Min(a.x, b.x), Math.Min(a.y, b.y));
            m_Max = new Point2D(Math.Max(a.x, b.x), Math.Max(a.y, b.y));
            m_Empty = false;
        }

        public bool IsEmpty()
        {
            return m_Empty;
        }

        public static BRect2D operator +(BRect2D r, Point2D p)
        {
            // The copy constructor makes new corner points, so the in-place field updates below
            // change only R and never the operand r.
            BRect2D R = new BRect2D(r);
            if (R.m_Empty)
            {
                R.m_Min = new Point2D(p);
                R.m_Max = new Point2D(p);
                R.m_Empty = false;
            }
            else
            {
                R.m_Min.x = Math.Min(R.m_Min.x, p.x);
                R.m_Min.y = Math.Min(R.m_Min.y, p.y);
                R.m_Max.x = Math.Max(R.m_Max.x, p.x);
                R.m_Max.y = Math.Max(R.m_Max.y, p.y);
            }
            return R;
        }

        public static BRect2D operator +(BRect2D a, BRect2D b)
        {
            if (b.m_Empty)
            {
                return new BRect2D(a);
            }
            // Adding b's two corners is enough to cover all of b. For example, an empty a plus b
            // from (1,1) to (3,4): (1,1) sets both corners, then (3,4) extends the max.
            return a + b.m_Min + b.m_Max;
        }

        public Point2D Min()
        {
            return new Point2D(m_Min);
        }

        public Point2D Max()
        {
            return new Point2D(m_Max);
        }

        public Point2D LL()
        {
            return new Point2D(m_Min);
        }

        public Point2D Center()
        {
            return new Point2D((m_Min.x + m_Max.x) / 2, (m_Min.y + m_Max.y) / 2);
        }

        /// <summary>
        /// On an empty box both corners are at the origin, so this and DeltaY give 0.
        /// </summary>
        public double DeltaX()
        {
            return m_Max.x - m_Min.x;
        }

        public double DeltaY()
        {
            return m_Max.y - m_Min.y;
        }

        public double Width()
        {
            return DeltaX();
        }

        public double Height()
        {
            return DeltaY();
        }

        public bool Inside(Point2D p)
        {
            return !m_Empty && p.x >= m_Min.x && p.x <= m_Max.x && p.y >= m_Min.y && p.y <= m_Max.y;
        }

        /// <summary>
        /// True when the two boxes overlap or touch; an empty box meets nothing.
        /// </summary>
        public bool Intersect(ref BRect2D r)
        {
            if (m_Empty || r.m_Empty)
            {
                return false;
            }
            // Uses <= so boxes that only share an edge count as meeting, for example x ranges
            // [0,1] and [1,2].
            return m_Min.x <= r.m_Max.x && r.m_Min.x <= m_Max.x && m_Min.y <= r.m_Max.y && r.m_Min.y <= m_Max.y;
        }
    }
}
