using System;
using System.Collections.Generic;
using System.Drawing;

namespace lorrira
{
    /// <summary>
    /// Base of every drawing entity. The geometry is the list m_Points; each kind says what its
    /// points mean. Layer, colour (colour index), linetype (0 = continuous, n = m_Linetypes[n-1]),
    /// width, selection, erase flag and handle are common. The handle is the index that the
    /// entity had in the list it came from (DBase hands out indexes as handles).
    /// </summary>
    [Serializable]
    public abstract class Entity
    {
        protected int m_Layer = 1;
        protected int m_Color = 1;
        protected int m_LineType = 0;
        protected int m_Width = 1;
        protected bool m_Selected = false;
        protected bool m_Erased = false;
        protected bool m_Fill = false;
        protected int m_Handle = -1;
        protected Dictionary<int, int> m_XData = new Dictionary<int, int>();
        protected Point2DArray m_Points = new Point2DArray();

        public abstract int GetKind();

        public abstract Entity Clone(Matrix M);

        /// <summary>
        /// Only Circle2D and Line2D draw themselves here; the control renders every kind (CADControl.Render).
        /// </summary>
        public virtual void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
        }

        public abstract double DistanceToPoint(ref DBase DB, Point2D p, Matrix M);

        public virtual double GetArea(ref DBase DB)
        {
            return 0;
        }

        public virtual Point2D GetCenter()
        {
            return GetBounds().Center();
        }

        /// <summary>
        /// Turns the direction of travel around (first point becomes last).
        /// </summary>
        public virtual void ReversePoints()
        {
            m_Points.Reverse();
        }

        /// <summary>
        /// Length along the outline: the sum of the segments between the points.
        /// </summary>
        public virtual double GetLength()
        {
            double len = 0;
            for (int i = 1; i < m_Points.Count; i++)
            {
                len += Math2D.Dist(m_Points[i - 1], m_Points[i]);
            }
            return len;
        }

        public virtual BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D rect = new BRect2D();
            foreach (Point2D p in m_Points)
            {
                rect += p * M;
            }
            return rect;
        }

        /// <summary>
        /// Sample points along the entity, dt being a fraction (0..1) of the whole.
        /// </summary>
        public virtual Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Point2DArray pts = new Point2DArray();
            foreach (Point2D p in m_Points)
            {
                pts.Add(new Point2D(p));
            }
            return pts;
        }

        /// <summary>
        /// The first point, Eval at dt, 2dt, ... below 1, and the last point.
        /// </summary>
        protected Point2DArray Sample(double dt)
        {
            Point2DArray pts = new Point2DArray();
            pts.Add(GetFirstPoint());
            if (dt > 0)
            {
                for (double t = dt; t < 1 - 1e-9; t += dt)
                {
                    Point2D p = null;
                    Eval(ref p, t);
                    pts.Add(p);
                }
            }
            pts.Add(GetLastPoint());
            return pts;
        }

        /// <summary>
        /// The point at parameter t (0 = start, 1 = end) along the points.
        /// </summary>
        public virtual bool Eval(ref Point2D p, double t)
        {
            double len = GetLength();
            if (m_Points.Count == 0)
            {
                return false;
            }
            double want = len * t;
            for (int i = 1; i < m_Points.Count; i++)
            {
                double seg = Math2D.Dist(m_Points[i - 1], m_Points[i]);
                if (want <= seg || i == m_Points.Count - 1)
                {
                    double f = seg > 0 ? Math.Min(1, want / seg) : 0;
                    p = new Point2D(m_Points[i - 1].x + f * (m_Points[i].x - m_Points[i - 1].x),
                                    m_Points[i - 1].y + f * (m_Points[i].y - m_Points[i - 1].y));
                    return true;
                }
                want -= seg;
            }
            p = new Point2D(m_Points[0]);
            return true;
        }

        /// <summary>
        /// True if any sample point lies in the rectangle (untransformed coordinates).
        /// </summary>
        public virtual bool IntersectRect(ref DBase DB, ref BRect2D rect)
        {
            Point2DArray pts = GeneratePoints(ref DB, 0.05);
            foreach (Point2D p in pts)
            {
                if (rect.Inside(p))
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// The points a "near point" snap may pick: by default the defining points.
        /// </summary>
        public virtual int GetNearPointSnapPoints(ref DBase DB, out Point2DArray points)
        {
            points = new Point2DArray();
            foreach (Point2D p in m_Points)
            {
                points.Add(new Point2D(p));
            }
            return points.Count;
        }

        /// <summary>
        /// Adds the names of the symbol definitions this entity uses; primitives use none.
        /// </summary>
        public virtual void ComputeUsedDefs(ref DBase DB, ref HashSet<string> usedDefs)
        {
        }

        public virtual bool IsNotch()
        {
            return false;
        }

        public virtual Point2D GetFirstPoint()
        {
            return GetPoint(0);
        }

        public virtual Point2D GetLastPoint()
        {
            return GetPoint(m_Points.Count - 1);
        }

        public virtual void SetFirstPoint(Point2D p)
        {
            SetPoint(0, p);
        }

        public virtual void SetLastPoint(Point2D p)
        {
            SetPoint(m_Points.Count - 1, p);
        }

        public Entity Clone()
        {
            return Clone(new Matrix());
        }

        public double DistanceToPoint(ref DBase DB, Point2D p)
        {
            return DistanceToPoint(ref DB, p, new Matrix());
        }

        public BRect2D GetBounds(ref DBase DB)
        {
            return ComputeBounds(ref DB, new Matrix());
        }

        /// <summary>
        /// Bounds without a drawing (kinds that need one, the insert, give an empty box).
        /// </summary>
        public BRect2D GetBounds()
        {
            DBase db = null;
            return ComputeBounds(ref db, new Matrix());
        }

        public int GetPointCount()
        {
            return m_Points.Count;
        }

        public Point2D GetPoint(int i)
        {
            return new Point2D(m_Points[i]);
        }

        /// <summary>
        /// Sets point i; one past the end appends.
        /// </summary>
        public void SetPoint(int i, Point2D p)
        {
            if (i == m_Points.Count)
            {
                m_Points.Add(new Point2D(p));
            }
            else
            {
                m_Points[i] = new Point2D(p);
            }
        }

        /// <summary>
        /// Copies layer, colour, linetype, width, fill, selection, handle and XData. A copy is
        /// never erased: a modify erases the originals before it clones them.
        /// </summary>
        public void AssignBaseProperties(Entity e)
        {
            m_Layer = e.m_Layer;
            m_Color = e.m_Color;
            m_LineType = e.m_LineType;
            m_Width = e.m_Width;
            m_Fill = e.m_Fill;
            m_Selected = e.m_Selected;
            m_Handle = e.m_Handle;
            m_XData = new Dictionary<int, int>(e.m_XData);
        }

        public bool HasVectorLinetype()
        {
            return m_LineType > 0;
        }

        /// <summary>
        /// A sampling step (fraction of the entity) of about 2 pixels at the current zoom, never
        /// below 1/2000 so a sampling loop always ends.
        /// </summary>
        public double GetStep(ref Graphics graphics, ref Pipeline PL, Matrix M)
        {
            double pixels = PL.WorldToScreenD(GetLength() * M.GetScale());
            if (pixels <= 0 || double.IsNaN(pixels))
            {
                return 0.5;
            }
            return Math.Max(0.0005, Math.Min(0.1, 2.0 / pixels));
        }

        /// <summary>
        /// Draws the sampled points (untransformed) as the entity's dash pattern: positive
        /// lengths draw, negative are gaps, 0 is a dot. Lengths are in world units.
        /// </summary>
        public void DrawWithLinetype(ref Entity e, ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M, ref Point2DArray Pts)
        {
            Pen pen = DB.m_PenMgr.GetPen(ref e);
            int lt = e.m_LineType - 1;
            if (lt < 0 || lt >= DB.m_Linetypes.Count || Pts.Count < 2)
            {
                for (int i = 1; i < Pts.Count; i++)
                {
                    graphics.DrawLine(pen, PL.WorldToScreen(Pts[i - 1] * M), PL.WorldToScreen(Pts[i] * M));
                }
                return;
            }
            double[] dashes = DB.m_Linetypes[lt].m_Dashes;
            int di = 0;
            double left = Math.Abs(dashes[0]);
            for (int i = 1; i < Pts.Count; i++)
            {
                Point2D a = Pts[i - 1] * M;
                Point2D b = Pts[i] * M;
                double seg = Math2D.Dist(a, b);
                double pos = 0;
                while (seg - pos > 1e-12)
                {
                    double step = Math.Min(left, seg - pos);
                    Point2D p0 = new Point2D(a.x + (b.x - a.x) * pos / seg, a.y + (b.y - a.y) * pos / seg);
                    Point2D p1 = new Point2D(a.x + (b.x - a.x) * (pos + step) / seg, a.y + (b.y - a.y) * (pos + step) / seg);
                    if (dashes[di] > 0)
                    {
                        graphics.DrawLine(pen, PL.WorldToScreen(p0), PL.WorldToScreen(p1));
                    }
                    else if (dashes[di] == 0)
                    {
                        Point d = PL.WorldToScreen(p0);
                        graphics.DrawRectangle(pen, d.X, d.Y, 1, 1);
                    }
                    pos += step;
                    left -= step;
                    if (left <= 1e-12)
                    {
                        di = (di + 1) % dashes.Length;
                        left = Math.Abs(dashes[di]);
                    }
                }
            }
        }

        /// <summary>
        /// Draws sampled points (untransformed) as a polyline: with the dash pattern when the
        /// entity has a vector linetype, otherwise solid.
        /// </summary>
        protected void DrawPoints(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M, Point2DArray Pts)
        {
            Entity pThis = this;
            if (HasVectorLinetype())
            {
                DrawWithLinetype(ref pThis, ref graphics, ref DB, ref PL, M, ref Pts);
                return;
            }
            if (Pts.Count < 2)
            {
                return;
            }
            Point[] screen = new Point[Pts.Count];
            for (int i = 0; i < Pts.Count; i++)
            {
                screen[i] = PL.WorldToScreen(Pts[i] * M);
            }
            graphics.DrawLines(DB.m_PenMgr.GetPen(ref pThis), screen);
        }

        public int GetLayer()
        {
            return m_Layer;
        }

        public void SetLayer(int layer)
        {
            m_Layer = layer;
        }

        public int GetColor()
        {
            return m_Color;
        }

        public void SetColor(int color)
        {
            m_Color = color;
        }

        public int GetLineType()
        {
            return m_LineType;
        }

        public void SetLineType(int lineType)
        {
            m_LineType = lineType;
        }

        public int GetWidth()
        {
            return m_Width;
        }

        public void SetWidth(int width)
        {
            m_Width = width;
        }

        public bool GetFill()
        {
            return m_Fill;
        }

        public void SetFill(bool fill)
        {
            m_Fill = fill;
        }

        public int GetXData(int index)
        {
            int value;
            return m_XData.TryGetValue(index, out value) ? value : 0;
        }

        public void SetXData(int index, int value)
        {
            m_XData[index] = value;
        }

        public int GetHandle()
        {
            return m_Handle;
        }

        public void SetHandle(int handle)
        {
            m_Handle = handle;
        }

        public bool IsErased()
        {
            return m_Erased;
        }

        public void SetErased(bool erased)
        {
            m_Erased = erased;
        }

        /// <summary>
        /// Not erased, with at least one point and every coordinate a finite number.
        /// </summary>
        public bool IsValid()
        {
            if (m_Erased || m_Points.Count == 0)
            {
                return false;
            }
            foreach (Point2D p in m_Points)
            {
                if (double.IsNaN(p.x) || double.IsNaN(p.y) || double.IsInfinity(p.x) || double.IsInfinity(p.y))
                {
                    return false;
                }
            }
            return true;
        }

        public bool IsSelected()
        {
            return m_Selected;
        }

        public bool GetSelected()
        {
            return m_Selected;
        }

        public void SetSelected(bool selected)
        {
            m_Selected = selected;
        }
    }
}
