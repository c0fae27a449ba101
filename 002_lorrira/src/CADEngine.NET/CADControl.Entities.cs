/*
 * Gives the host integer handles for the entities of the DBase and keeps the settings used for
 * newly drawn entities. Every handle-based call goes through Ent, which turns an unknown handle
 * into null, so those calls return false, -1, 0 or "" instead of failing. Adding always ends in
 * AddAsIs, which records the new entity's handle as the last handle. The walk calls reuse the
 * DBase's own current index, and because adding and layer queries also move that index, a Next
 * call first moves DBase back to the control's current handle. Changes to existing entities raise
 * OnDrawingModified, except where a method below says otherwise.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Entities through handles. A handle is the entity's index in the drawing's active list (the
    /// drawing, or a symbol definition after SetDefSection), as DBase hands them out; PurgeErased
    /// renumbers them. Handle -1 in a Set call means "entities added from now on". The control
    /// keeps a current entity, moved by First/Next/Last/FirstSelected/NextSelected and
    /// SetCurrentEntity, and read by GetCurrentEntity.
    /// </summary>
    public partial class CADControl
    {
        // Settings given to new entities (handle -1).
        private Color m_NewColor;
        private int m_NewLayer;
        private int m_NewLineType;
        private int m_NewLineWidth;
        private double m_NewTextHeight;
        private double m_NewTextAngle;
        private string m_NewTextFont;
        private double m_DimTextHeight;
        private string m_DimOverwrite;
        /// <summary>
        /// -1 until something is added; ClearDrawing sets it back to -1.
        /// </summary>
        private int m_LastHandle = -1;
        /// <summary>
        /// -1 when there is no current entity, for example after a walk step fails or after
        /// PurgeErased.
        /// </summary>
        private int m_CurHandle = -1;

        private void InitEntityDefaults()
        {
            // Defaults: black, layer 0, line type 0, width 1, text and dimension height 0.25 at
            // angle 0 in Arial, and no dimension text override.
            m_NewColor = Color.Black;
            m_NewLayer = 0;
            m_NewLineType = 0;
            m_NewLineWidth = 1;
            m_NewTextHeight = 0.25;
            m_NewTextAngle = 0;
            m_NewTextFont = "Arial";
            m_DimTextHeight = 0.25;
            m_DimOverwrite = "";
        }

        #region Handles and walking

        internal Entity Ent(int h)
        {
            Entity e;
            return m_DB.GetEntityByHandle(out e, h) ? e : null;
        }

        private bool Walked(bool found)
        {
            // On success the current handle is whatever index DBase stepped to, and a failed step
            // clears it.
            m_CurHandle = found ? m_DB.GetCurrentIndex() : -1;
            return found;
        }

        private delegate bool DbStep(out Entity e);

        /// <summary>One step of a walk through DBase; Next steps go on from the current entity.</summary>
        private bool Walk(DbStep step, bool fromCurrent, ref int h)
        {
            Entity e;
            // DBase's index may have moved since the last step, for example when AddAsIs calls
            // Last or GetLayerHasData walks, so Next and NextSelected first restore it from the
            // current handle.
            if (fromCurrent) m_DB.SetCurrentIndex(m_CurHandle);
            bool ok = Walked(step(out e));
            h = m_CurHandle;
            return ok;
        }

        public bool First(ref int h)
        {
            return Walk(m_DB.FirstValid, false, ref h);
        }

        public bool Next(ref int h)
        {
            return Walk(m_DB.NextValid, true, ref h);
        }

        public bool Last(ref int h)
        {
            return Walk(m_DB.LastValid, false, ref h);
        }

        public bool FirstSelected(ref int h)
        {
            return Walk(m_DB.FirstSelected, false, ref h);
        }

        public bool NextSelected(ref int h)
        {
            return Walk(m_DB.NextSelected, true, ref h);
        }

        public bool GetCurrentEntity(ref int h)
        {
            // The handle is returned even when it no longer resolves; the result is then false.
            h = m_CurHandle;
            return Ent(h) != null;
        }

        public bool SetCurrentEntity(int h)
        {
            if (Ent(h) == null) return false;
            m_CurHandle = h;
            return true;
        }

        /// <summary>The handle of the entity added last.</summary>
        public int GetLastHandle()
        {
            return m_LastHandle;
        }

        public bool IsValid(int h)
        {
            Entity e = Ent(h);
            return e != null && e.IsValid();
        }

        public bool IsDrawingEmpty()
        {
            Entity e;
            // Empty means FirstValid finds nothing, so entities it skips do not count.
            return !m_DB.FirstValid(out e);
        }

        #endregion

        #region Adding entities

        /// <summary>Gives the new-entity settings to e, adds it and makes it the last handle.</summary>
        private int AddEntity(Entity e)
        {
            // These settings overwrite whatever the entity had. Copies that must keep their own
            // properties go through AddAsIs instead.
            e.SetLayer(m_NewLayer);
            e.SetColor(m_NewColor.ToArgb());
            e.SetLineType(m_NewLineType);
            e.SetWidth(m_NewLineWidth);
            return AddAsIs(e);
        }

        private int AddAsIs(Entity e)
        {
            // The new handle is the index of the entity DBase reports last, which matches the
            // added entity as long as Add appends it. This also moves DBase's current index.
            m_DB.Add(ref e);
            Entity last;
            m_DB.Last(out last);
            m_LastHandle = m_DB.GetCurrentIndex();
            e.SetHandle(m_LastHandle);
            // Only marks and repaints; OnDrawingModified is left to the callers.
            m_DB.m_DrawingModified = true;
            m_DB.DrawingModified();
            Invalidate();
            return m_LastHandle;
        }

        private void AddLineAndTell(Point2D a, Point2D b)
        {
            AddLine(a.x, a.y, b.x, b.y);
            OnDrawingModified();
        }

        public bool AddLine(double x0, double y0, double x1, double y1)
        {
            // Always true, and it does not raise OnDrawingModified.
            AddEntity(new Line2D(new Point2D(x0, y0), new Point2D(x1, y1)));
            return true;
        }

        public bool AddPoint(double x, double y)
        {
            AddEntity(new PointEnt2D(new Point2D(x, y)));
            return true;
        }

        /// <summary>Arc from (x0,y0) through (x1,y1) to (x2,y2). False when the points are in line.</summary>
        public bool AddArc(double x0, double y0, double x1, double y1, double x2, double y2)
        {
            Arc2D a = MakeArc(x0, y0, x1, y1, x2, y2);
            if (a == null) return false;
            AddEntity(a);
            return true;
        }

        internal static Arc2D MakeArc(double x0, double y0, double x1, double y1, double x2, double y2)
        {
            double cx, cy, r, start, span;
            // Returns null when the three points are in line.
            if (!CircleFrom3Points(x0, y0, x1, y1, x2, y2, out cx, out cy, out r)) return null;
            ArcAngles(cx, cy, x0, y0, x1, y1, x2, y2, out start, out span);
            Point2D c = new Point2D(cx, cy);
            // A positive span is counter-clockwise. Otherwise, for example with start 0 and span
            // -π/2, the arc is built from -π/2 to 0 and then reversed so its first point is again
            // (x0,y0).
            if (span > 0) return new Arc2D(c, r, start, start + span);
            // Clockwise: build it counter-clockwise from the end and turn it round.
            Arc2D a = new Arc2D(c, r, start + span, start);
            a.ReversePoints();
            return a;
        }

        /// <summary>Circle with centre (cx,cy) through (px,py).</summary>
        public bool AddCircle(double cx, double cy, double px, double py)
        {
            // The radius is the distance from the centre to (px,py).
            AddEntity(new Circle2D(new Point2D(cx, cy), new Point2D(px, py)));
            return true;
        }

        /// <summary>Parabola from (x0,y0) through (x1,y1) to (x2,y2).</summary>
        public bool AddParabola(double x0, double y0, double x1, double y1, double x2, double y2)
        {
            AddEntity(new Parabola2D(new Point2D(x0, y0), new Point2D(x1, y1), new Point2D(x2, y2)));
            return true;
        }

        /// <summary>Text at (x,y) with the current text height, angle and font.</summary>
        public bool AddText(double x, double y, string text)
        {
            Text2D t = new Text2D(new Point2D(x, y), text ?? "", m_NewTextHeight, m_NewTextAngle);
            t.SetFont(m_NewTextFont);
            AddEntity(t);
            return true;
        }

        /// <summary>
        /// A picture from a file, one drawing unit per SetBitmapPixelsPerInch pixels, with its
        /// lower left corner at the origin.
        /// </summary>
        public bool AddBitmapEntity(string path)
        {
            if (!System.IO.File.Exists(path)) return false;
            int w, h;
            // The image is opened only to read its size in pixels and is then disposed.
            using (Image img = ReadImage(path))
            {
                w = img.Width;
                h = img.Height;
            }
            // Width and height are converted to drawing units. For example, 960 by 480 pixels at
            // 96 gives a 10 by 5 unit rectangle.
            AddEntity(new Bitmap2D(path, new Point2D(0, 0), new Point2D(w / m_BitmapPixelsPerInch, h / m_BitmapPixelsPerInch)));
            return true;
        }

        private double m_BitmapPixelsPerInch = 96.0;

        public void SetBitmapPixelsPerInch(double ppi)
        {
            // Zero or negative values are ignored and the previous value is kept.
            if (ppi > 0) m_BitmapPixelsPerInch = ppi;
        }

        /// <summary>
        /// A copy of entity h moved by (tx,ty), scaled by (sx,sy) and turned by rot radians about
        /// its first point. Returns the copy's handle, or -1.
        /// </summary>
        public int DuplicateEntityWithTransform(int h, double tx, double ty, double sx, double sy, double rot)
        {
            Entity e = Ent(h);
            if (e == null) return -1;
            Point2D o = e.GetPoint(0);
            Matrix M = new Matrix().Scale(sx, sy, o).Rotate(rot, o).Translate(tx, ty);
            // The copy keeps the source's layer, colour and other properties because it goes
            // through AddAsIs. It is added unselected.
            Entity c = e.Clone(M);
            c.SetSelected(false);
            int nh = AddAsIs(c);
            OnDrawingModified();
            return nh;
        }

        private void AddLinearDimension(Point2D p1, Point2D p2, Point2D at)
        {
            double ang = Math2D.Angle(p1, p2);
            double nx = -Math.Sin(ang), ny = Math.Cos(ang);
            // Signed distance of `at` from line p1-p2, measured along its left normal. For
            // example, p1 (0,0), p2 (4,0), at (2,1) gives angle 0, normal (0,1) and offset 1, so
            // d1 is (0,1) and d2 is (4,1).
            double off = (at.x - p1.x) * nx + (at.y - p1.y) * ny;
            Point2D d1 = new Point2D(p1.x + nx * off, p1.y + ny * off);
            Point2D d2 = new Point2D(p2.x + nx * off, p2.y + ny * off);
            AddLine(p1.x, p1.y, d1.x, d1.y);
            AddLine(p2.x, p2.y, d2.x, d2.y);
            AddLine(d1.x, d1.y, d2.x, d2.y);
            // The override string, when not empty, replaces the measured length, which is written
            // with up to three decimals. In the example above the text is "4", placed at (2,
            // 1.075) for a height of 0.25.
            string s = m_DimOverwrite.Length > 0 ? m_DimOverwrite : p1.Distance(p2).ToString("0.###", System.Globalization.CultureInfo.InvariantCulture);
            Text2D t = new Text2D(new Point2D((d1.x + d2.x) / 2 + nx * m_DimTextHeight * 0.3, (d1.y + d2.y) / 2 + ny * m_DimTextHeight * 0.3), s, m_DimTextHeight, ang);
            t.SetFont(m_NewTextFont);
            AddEntity(t);
        }

        /// <summary>
        /// The handle is ignored. The height applies to dimensions made after the call.
        /// </summary>
        public void SetDimTextHeight(int h, double height)
        {
            m_DimTextHeight = height;
        }

        public void SetDimOverwriteString(int h, string s)
        {
            m_DimOverwrite = s ?? "";
        }

        #endregion

        #region Queries

        /// <summary>
        /// The host's kind code: 1 line, 2 point, 3 circle, 7 text, 8 arc, 14 symbol,
        /// 102 parabola, 125 raster image; 0 for no entity.
        /// </summary>
        public int GetKind(int h)
        {
            Entity e = Ent(h);
            return e == null ? 0 : e.GetKind();
        }

        public int GetLayer(int h)
        {
            Entity e = Ent(h);
            return e == null ? -1 : e.GetLayer();
        }

        public int GetLayerIndex(int h)
        {
            return GetLayer(h);
        }

        /// <summary>
        /// Point i as the hosts number them: for an arc 0 = start, 1 = end, 2 = its middle; for
        /// every other kind the entity's defining points (circle: centre, rim).
        /// </summary>
        public bool GetPoint(int h, int i, ref double x, ref double y)
        {
            Point2D p = HostPoint(Ent(h), i);
            if (p == null) return false;
            x = p.x;
            y = p.y;
            return true;
        }

        private static Point2D HostPoint(Entity e, int i)
        {
            if (e == null || i < 0) return null;
            if (e is Arc2D)
            {
                Arc2D a = (Arc2D)e;
                if (i == 0) return a.GetFirstPoint();
                if (i == 1) return a.GetLastPoint();
                // The middle point is at the start angle plus half the signed sweep. For example,
                // start 0 and sweep π gives the point at angle π/2.
                if (i == 2) return Math2D.PolarPoint(a.GetCenter(), a.GetRadius(), a.GetStartAngle() + a.GetSweep() / 2);
                return null;
            }
            // For other kinds, i must be below the entity's point count.
            return i < e.GetPointCount() ? e.GetPoint(i) : null;
        }

        public bool SetPoint(int h, int i, double x, double y)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            Point2D p = new Point2D(x, y);
            if (e is Arc2D)
            {
                // Host points are start, end and middle, but MakeArc takes start, through-point
                // and end, so q[2] is passed second.
                Point2D[] q = { HostPoint(e, 0), HostPoint(e, 1), HostPoint(e, 2) };
                if (i < 0 || i > 2) return false;
                q[i] = p;
                Arc2D a = MakeArc(q[0].x, q[0].y, q[2].x, q[2].y, q[1].x, q[1].y);
                if (a == null) return false;
                // The rebuilt arc's direction is made to match the old one's, then its own points
                // 0 to 2 (the entity's numbering, not the host's) are copied in.
                if (a.IsCounterClockwise() != ((Arc2D)e).IsCounterClockwise()) e.ReversePoints();
                for (int k = 0; k < 3; k++) e.SetPoint(k, a.GetPoint(k));
            }
            else
            {
                if (i < 0 || i >= e.GetPointCount()) return false;
                e.SetPoint(i, p);
            }
            OnDrawingModified();
            return true;
        }

        /// <summary>Index (host numbering) of the defining point of h nearest p, or -1.</summary>
        private int NearestHostPointIndex(int h, Point2D p)
        {
            Entity e = Ent(h);
            if (e == null) return -1;
            int best = -1;
            double bd = double.MaxValue;
            // Ends when HostPoint returns null: after three points for an arc, otherwise after the
            // point count. On a tie the lower index stays.
            for (int i = 0; ; i++)
            {
                Point2D q = HostPoint(e, i);
                if (q == null) break;
                double d = q.Distance(p);
                if (d < bd) { bd = d; best = i; }
            }
            return best;
        }

        public bool EntityLength(int h, ref double len)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            len = e.GetLength();
            return true;
        }

        public bool GetEntityExtents(int h, ref double x0, ref double y0, ref double x1, ref double y1)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            DBase db = m_DB;
            BRect2D r = e.GetBounds(ref db);
            // An entity with an empty box gives false and leaves the outputs as they were.
            if (r.IsEmpty()) return false;
            x0 = r.Min().x; y0 = r.Min().y; x1 = r.Max().x; y1 = r.Max().y;
            return true;
        }

        /// <summary>Centre of an arc or circle, otherwise of the entity's extents.</summary>
        public bool ComputeCenter(int h, ref double x, ref double y)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            Point2D c;
            if (e is Arc2D || e is Circle2D) c = e.GetCenter();
            else
            {
                DBase db = m_DB;
                BRect2D r = e.GetBounds(ref db);
                if (r.IsEmpty()) return false;
                c = r.Center();
            }
            x = c.x;
            y = c.y;
            return true;
        }

        /// <summary>Centre, radius, start angle and signed span (radians) of arc h.</summary>
        public bool GetArcData(int h, ref double cx, ref double cy, ref double r, ref double start, ref double span)
        {
            // Only arcs; any other kind gives false.
            Arc2D a = Ent(h) as Arc2D;
            if (a == null) return false;
            Point2D c = a.GetCenter();
            cx = c.x; cy = c.y;
            r = a.GetRadius();
            start = a.GetStartAngle();
            span = a.GetSweep();
            return true;
        }

        public bool GetColorRGB(int h, ref int r, ref int g, ref int b)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            Color c = ColorOf(e);
            r = c.R; g = c.G; b = c.B;
            return true;
        }

        /// <summary>
        /// Entity colours are stored as ARGB; a small number without alpha (as DXF files and the
        /// kernel's defaults give) is read as an AutoCAD colour index.
        /// </summary>
        internal static Color ColorOf(Entity e)
        {
            int c = e.GetColor();
            // A non-zero alpha byte means ARGB, as from Color.ToArgb; otherwise the value goes to
            // PenMgr as a colour index. For example, 1 is index 1.
            if ((c & unchecked((int)0xFF000000)) != 0) return Color.FromArgb(c);
            return PenMgr.GetColor(c);
        }

        /// <summary>The entity nearest (x,y) within the pick tolerance, or -1.</summary>
        public int FindEntity(double x, double y)
        {
            return FindEntityAt(new Point2D(x, y));
        }

        internal int FindEntityAt(Point2D p)
        {
            Entity e;
            int idx;
            SyncPipeline();
            // The handle is the index FindObject reports, or -1 when nothing is found.
            return m_DB.FindObject(p, out e, out idx) ? idx : -1;
        }

        internal Entity EntityAt(Point2D p)
        {
            return Ent(FindEntityAt(p));
        }

        internal Point2D EntityMidPoint(Entity e)
        {
            Point2D p = new Point2D();
            // The point at parameter 0.5 when Eval succeeds, otherwise the centre of the bounding
            // box.
            if (e.Eval(ref p, 0.5)) return p;
            DBase db = m_DB;
            return e.GetBounds(ref db).Center();
        }

        /// <summary>
        /// The point at distance d along entity h from the point of it nearest (x,y), towards its
        /// end. Lines and arcs; other kinds are walked through their sampled outline.
        /// </summary>
        public bool LocatePointAlongAnEntity(int h, double x, double y, double d, ref double rx, ref double ry)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            if (e is Arc2D)
            {
                Point2D p = AlongArc((Arc2D)e, x, y, d);
                rx = p.x;
                ry = p.y;
                return true;
            }
            DBase db = m_DB;
            Point2DArray pts = e.GeneratePoints(ref db, 0.01);
            if (pts.Count < 2) return false;
            // Nearest sample, then walk the outline from there.
            int start = 0;
            double bd = double.MaxValue;
            for (int i = 0; i < pts.Count; i++)
            {
                double dd = Math2D.Dist(pts[i], new Point2D(x, y));
                if (dd < bd) { bd = dd; start = i; }
            }
            Point2D cur = new Point2D(x, y);
            double left = d;
            for (int i = start + 1; i < pts.Count; i++)
            {
                double seg = Math2D.Dist(cur, pts[i]);
                // The seg > 0 test keeps a zero-length step from dividing by zero.
                if (seg >= left && seg > 0)
                {
                    rx = cur.x + (pts[i].x - cur.x) * left / seg;
                    ry = cur.y + (pts[i].y - cur.y) * left / seg;
                    return true;
                }
                left -= seg;
                cur = pts[i];
            }
            // Past the end: carry on along the last direction (a line is extended).
            Point2D a0 = pts[pts.Count - 2], a1 = pts[pts.Count - 1];
            double len = Math2D.Dist(a0, a1);
            if (len <= 0) return false;
            rx = cur.x + (a1.x - a0.x) / len * left;
            ry = cur.y + (a1.y - a0.y) / len * left;
            return true;
        }

        public string GetTextString(int h)
        {
            Text2D t = Ent(h) as Text2D;
            return t == null ? "" : t.GetText();
        }

        public double GetTextAngle(int h)
        {
            Text2D t = Ent(h) as Text2D;
            return t == null ? 0 : t.GetAngle();
        }

        public double GetTextHeight(int h)
        {
            Text2D t = Ent(h) as Text2D;
            return t == null ? 0 : t.GetHeight();
        }

        public string GetTextFont(int h)
        {
            Text2D t = Ent(h) as Text2D;
            return t == null ? "" : t.GetFont();
        }

        public int GetXData(int h, int slot)
        {
            Entity e = Ent(h);
            return e == null ? 0 : e.GetXData(slot);
        }

        public bool SetXData(int h, int slot, int value)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            e.SetXData(slot, value);
            return true;
        }

        #endregion

        #region Properties (handle or -1 for new entities)

        public void SetColor(int h, Color c)
        {
            // -1 also sets DBase's current colour; for line type, width and text settings, -1 only
            // changes this control's settings.
            if (h == -1) { m_NewColor = c; m_DB.SetCurrentColor(c.ToArgb()); return; }
            Entity e = Ent(h);
            if (e != null) { e.SetColor(c.ToArgb()); OnDrawingModified(); }
        }

        public void SetLayer(int h, int layer)
        {
            if (h == -1) { m_NewLayer = layer; m_DB.SetCurrentLayer(layer); return; }
            Entity e = Ent(h);
            if (e != null)
            {
                e.SetLayer(layer);
                // The layer manager is told of the entity's new layer.
                m_DB.m_LayerMgr.Add(e);
                OnDrawingModified();
            }
        }

        public void SetLineType(int h, int lineType)
        {
            if (h == -1) { m_NewLineType = lineType; return; }
            Entity e = Ent(h);
            if (e != null) { e.SetLineType(lineType); OnDrawingModified(); }
        }

        public void SetLineWidth(int h, int width)
        {
            if (h == -1) { m_NewLineWidth = width; return; }
            Entity e = Ent(h);
            if (e != null) { e.SetWidth(width); OnDrawingModified(); }
        }

        public void SetTextHeight(int h, double height)
        {
            if (h == -1) { m_NewTextHeight = height; return; }
            Text2D t = Ent(h) as Text2D;
            if (t != null) { t.SetHeight(height); OnDrawingModified(); }
        }

        /// <summary>Text angle in radians.</summary>
        public void SetTextAngle(int h, double angle)
        {
            if (h == -1) { m_NewTextAngle = angle; return; }
            Text2D t = Ent(h) as Text2D;
            if (t != null) { t.SetAngle(angle); OnDrawingModified(); }
        }

        public void SetTextFont(int h, string font)
        {
            if (h == -1) { m_NewTextFont = font; return; }
            Text2D t = Ent(h) as Text2D;
            if (t != null) { t.SetFont(font); OnDrawingModified(); }
        }

        public bool SetErased(int h, bool erased)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            e.SetErased(erased);
            // An erased entity is also deselected, so selection-based calls no longer see it.
            if (erased) e.SetSelected(false);
            OnDrawingModified();
            return true;
        }

        public bool SetEntityFillFlag(int h, bool fill)
        {
            Entity e = Ent(h);
            if (e == null) return false;
            e.SetFill(fill);
            // Only repaints; it does not raise OnDrawingModified.
            Invalidate();
            return true;
        }

        /// <summary>Whether closed shapes marked with SetEntityFillFlag are shown filled.</summary>
        public void SetFillDisplay(bool fill)
        {
            m_DB.m_fillDisplay = fill;
            Invalidate();
        }

        /// <summary>Redraws the view (the entity is drawn with the rest).</summary>
        public void Draw(int h)
        {
            Invalidate();
        }

        public void PurgeErased()
        {
            // Purging renumbers handles, so the current handle is cleared and the last handle is
            // taken from EndOfDrawing.
            m_DB.PurgeErased();
            m_CurHandle = -1;
            m_LastHandle = m_DB.EndOfDrawing();
            Invalidate();
        }

        /// <summary>Removes every entity; the symbol definitions stay (see UnloadUnusedSymbolDefinitions).</summary>
        public void ClearDrawing()
        {
            // The current and last handles are cleared because none of the old handles resolve to
            // the same entities any more.
            m_DB.RemoveAll();
            m_CurHandle = -1;
            m_LastHandle = -1;
            m_DB.DrawingModified();
            Invalidate();
        }

        #endregion

        #region Layers and line types

        public bool GetLayerHasData(int layer)
        {
            Entity e;
            // This walk moves DBase's current index; Next resets it before stepping.
            if (m_DB.FirstValid(out e))
            {
                do
                {
                    if (e.GetLayer() == layer) return true;
                } while (m_DB.NextValid(out e));
            }
            return false;
        }

        public bool GetLayerDisplay(int layer)
        {
            return m_DB.LayerOK(layer);
        }

        public void SetLayerDisplay(int layer, bool show)
        {
            m_DB.m_LayerMgr.SetLayerState(layer, show);
            m_DB.DrawingModified();
            Invalidate();
        }

        /// <summary>Entities on a locked layer cannot be picked or selected.</summary>
        public void SetLayerLock(int layer, bool locked)
        {
            m_DB.m_LayerMgr.SetLocked(layer, locked);
        }

        /// <summary>The description of line type id (1-based into the drawing's line types).</summary>
        public string GetLineTypeDescription(int id)
        {
            // 1-based, so 0 and any out-of-range id give "".
            if (id >= 1 && id <= m_DB.m_Linetypes.Count) return m_DB.m_Linetypes[id - 1].m_Description;
            return "";
        }

        #endregion

        #region Extents

        /// <summary>The entity's box, empty when its points (or its symbol's) are not numbers.</summary>
        private static BRect2D NumberBounds(Entity e, DBase db)
        {
            BRect2D r = e.GetBounds(ref db);
            // One NaN coordinate makes the sum NaN, so the whole box counts as empty and adds
            // nothing to an extents union.
            return double.IsNaN(r.Min().x + r.Min().y + r.Max().x + r.Max().y) ? new BRect2D() : r;
        }

        internal bool GetDrawingExtents(out double x0, out double y0, out double x1, out double y1)
        {
            BRect2D r = new BRect2D();
            DBase db = m_DB;
            // Erased entities and entities on hidden layers are left out. Selection extents below
            // do not filter by layer.
            foreach (Entity e in m_DB.m_EntList)
                if (!e.IsErased() && m_DB.LayerOK(e.GetLayer())) r = r + NumberBounds(e, db);
            // All four outputs are 0 when the result is false.
            x0 = y0 = x1 = y1 = 0;
            if (r.IsEmpty()) return false;
            x0 = r.Min().x; y0 = r.Min().y; x1 = r.Max().x; y1 = r.Max().y;
            return true;
        }

        internal bool GetSelectionExtents(out double x0, out double y0, out double x1, out double y1)
        {
            BRect2D r = new BRect2D();
            DBase db = m_DB;
            foreach (Entity e in SelectedEntities()) r = r + NumberBounds(e, db);
            x0 = y0 = x1 = y1 = 0;
            if (r.IsEmpty()) return false;
            x0 = r.Min().x; y0 = r.Min().y; x1 = r.Max().x; y1 = r.Max().y;
            return true;
        }

        #endregion
    }
}
