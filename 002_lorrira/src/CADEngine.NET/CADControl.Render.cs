/*
 * Draws the drawing's entities with GDI+ for any target that supplies a RenderOptions, such as
 * PrintNextPage, whose Map turns drawing coordinates into device points. RenderDrawing walks the
 * entity list in order, skipping erased entities and those on layers LayerOK rejects, and hands
 * each to DrawEntity. DrawEntity recurses through symbol definitions with a composed matrix, sends
 * text and pictures to their own painters, and samples every other entity into a polyline drawn
 * with a pen from MakePen. Pictures are read once per path and kept in m_Images, misses included.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using lorrira;
using Matrix = lorrira.Matrix;

namespace CADEngine.NET
{
    /// <summary>
    /// GDI+ drawing of the entities, shared by the view, bitmaps and printing. Entities are
    /// drawn from their geometry (sampled outlines, text, pictures, symbols through their
    /// definitions) in their own ARGB colours, with their line types as dash patterns.
    /// </summary>
    public partial class CADControl
    {
        /// <summary>
        /// Carries what differs between targets: the coordinate map, the scale, and the colour and
        /// width rules.
        /// </summary>
        internal class RenderOptions
        {
            public Func<double, double, PointF> Map;   // world -> device
            public double PixelsPerUnit;                // device units per drawing unit
            public bool HighlightSelection;
            public bool AllBlack;
            /// <summary>
            /// MakePen multiplies the entity's width (taken as at least 1) by this.
            /// </summary>
            public float LineWidthScale = 1.0f;         // device units per entity width unit
            /// <summary>
            /// A floor on the final pen width, so thin entities stay visible at any scale.
            /// </summary>
            public float MinLineWidth = 1.0f;
        }

        /// <summary>Keeps the kernel's pipeline (used by its hit tests) on the control's view.</summary>
        internal void SyncPipeline()
        {
            Point2D ll = ScreenToWorld(0, ClientSize.Height);
            Point2D ur = ScreenToWorld(ClientSize.Width, 0);
            // Device (0,height) is tied to the world's lower left and (width,0) to its upper
            // right; Math.Max(1, …) keeps a zero-sized client area from giving the pipeline an
            // empty device box.
            m_DB.m_Pipeline.SetWorld2D(new Point2D(0, Math.Max(1, ClientSize.Height)), new Point2D(Math.Max(1, ClientSize.Width), 0), ll, ur);
        }

        internal void RenderDrawing(Graphics g, RenderOptions ro)
        {
            // Run on every render so the pipeline matches the current view before anything is
            // drawn.
            SyncPipeline();
            DBase db = m_DB;
            Matrix I = new Matrix();
            foreach (Entity e in m_DB.m_EntList)
            {
                if (e.IsErased() || !m_DB.LayerOK(e.GetLayer())) continue;
                bool sel = ro.HighlightSelection && e.IsSelected();
                DrawEntity(g, e, I, ro, sel, 0);
            }
            // The point overlay is drawn only where selection is highlighted, and after all
            // entities, so it sits on top.
            if (ro.HighlightSelection && (m_ShowConstructionPoints || m_ShowHandlePoints))
            {
                using (Pen p = new Pen(Color.SteelBlue))
                {
                    foreach (Entity e in m_DB.m_EntList)
                    {
                        if (e.IsErased() || !m_DB.LayerOK(e.GetLayer()) || !PointsAreNumbers(e)) continue;
                        // Selected entities get filled 6-unit squares when handle points are on;
                        // every other entity gets small crosses only when construction points are
                        // on.
                        bool handles = m_ShowHandlePoints && e.IsSelected();
                        if (!handles && !m_ShowConstructionPoints) continue;
                        for (int i = 0; i < e.GetPointCount(); i++)
                        {
                            Point2D q = e.GetPoint(i);
                            PointF s = ro.Map(q.x, q.y);
                            if (handles) g.FillRectangle(Brushes.SteelBlue, s.X - 3, s.Y - 3, 6, 6);
                            else { g.DrawLine(p, s.X - 3, s.Y, s.X + 3, s.Y); g.DrawLine(p, s.X, s.Y - 3, s.X, s.Y + 3); }
                        }
                    }
                }
            }
        }

        private Pen MakePen(Entity e, RenderOptions ro, bool selected)
        {
            Color c = ro.AllBlack ? Color.Black : ColorOf(e);
            // Selection wins over both the entity colour and AllBlack.
            if (selected) c = Color.FromArgb(255, 255, 128, 0);
            // Example: PrintNextPage at 100 units per inch with LineWidth 2 gives scale and floor
            // 2; an entity of width 3 gets max(2, 3×2) = 6.
            float w = Math.Max(ro.MinLineWidth, Math.Max(1, e.GetWidth()) * ro.LineWidthScale);
            Pen pen = new Pen(c, w);
            // Line types are numbered from 1; 0 or a number beyond the table draws solid.
            int lt = e.GetLineType() - 1;
            if (lt >= 0 && lt < m_DB.m_Linetypes.Count)
            {
                // Dash lengths are drawing units; GDI+ wants them in pen widths, dashes first.
                double[] d = m_DB.m_Linetypes[lt].m_Dashes;
                List<float> pattern = new List<float>();
                foreach (double v in d)
                    pattern.Add((float)Math.Max(0.5, Math.Abs(v) * ro.PixelsPerUnit / w));
                // An odd list is padded by repeating its last entry, so dashes and gaps stay in
                // pairs.
                if (pattern.Count % 2 == 1) pattern.Add(pattern[pattern.Count - 1]);
                // The pattern is applied only when it starts with a positive entry, i.e. with a
                // dash.
                if (pattern.Count >= 2 && d[0] > 0) pen.DashPattern = pattern.ToArray();
            }
            else if (selected)
            {
                pen.DashStyle = DashStyle.Dash;
            }
            return pen;
        }

        /// <summary>
        /// False when a point of the entity is not a number (a piece drafted before a chart gave its
        /// measures): such an entity is left out of the painting and the bounds.
        /// </summary>
        internal static bool PointsAreNumbers(Entity e)
        {
            for (int i = 0; i < e.GetPointCount(); i++)
                if (double.IsNaN(e.GetPoint(i).x) || double.IsNaN(e.GetPoint(i).y)) return false;
            return true;
        }

        private void DrawEntity(Graphics g, Entity e, Matrix M, RenderOptions ro, bool selected, int depth)
        {
            // The depth limit stops symbols whose definitions contain themselves from recursing
            // without end.
            if (depth > 16 || !PointsAreNumbers(e)) return;
            DBase db = m_DB;
            Insert2D ins = e as Insert2D;
            if (ins != null)
            {
                EntList def;
                if (!m_DB.m_SymDefs.Find(out def, ins.GetName())) return;
                // Composes the insert's placement with the enclosing matrix, so nested symbols
                // accumulate their transforms; at top level M is the identity.
                Matrix T = ins.GetMatrix(def) * M;
                // The fill is painted before the children, so their outlines lie on top of it.
                if (e.GetFill() && m_DB.m_fillDisplay) FillOutline(g, def, T, ro, e);
                foreach (Entity d in def)
                {
                    if (d.IsErased()) continue;
                    DrawEntity(g, d, T, ro, selected, depth + 1);
                }
                return;
            }
            Text2D txt = e as Text2D;
            if (txt != null)
            {
                DrawText(g, (Text2D)txt.Clone(M), ro, selected);
                return;
            }
            Bitmap2D bmp = e as Bitmap2D;
            if (bmp != null)
            {
                DrawBitmap(g, (Bitmap2D)bmp.Clone(M), ro, selected);
                return;
            }
            // Only the geometry is transformed; the pen still comes from the untransformed entity.
            Entity w = e.Clone(M);
            using (Pen pen = MakePen(e, ro, selected))
            {
                if (w is PointEnt2D)
                {
                    PointF s = ro.Map(w.GetPoint(0).x, w.GetPoint(0).y);
                    g.DrawLine(pen, s.X - 2, s.Y - 2, s.X + 2, s.Y + 2);
                    g.DrawLine(pen, s.X - 2, s.Y + 2, s.X + 2, s.Y - 2);
                    return;
                }
                double len = w.GetLength() * ro.PixelsPerUnit;
                // Aims at about 2 device units per sample, clamped between 0.0005 and 0.05; e.g. a
                // length of 400 device units gives 0.005. A zero length falls back to 0.5.
                double step = len > 0 ? Math.Max(0.0005, Math.Min(0.05, 2.0 / len)) : 0.5;
                Point2DArray pts = w.GeneratePoints(ref db, step);
                // DrawLines needs at least two points.
                if (pts == null || pts.Count < 2) return;
                PointF[] s2 = new PointF[pts.Count];
                for (int i = 0; i < pts.Count; i++) s2[i] = ro.Map(pts[i].x, pts[i].y);
                if (e.GetFill() && m_DB.m_fillDisplay)
                {
                    // The fill is the pen colour at alpha 96, drawn before the outline.
                    using (Brush b = new SolidBrush(Color.FromArgb(96, pen.Color))) g.FillPolygon(b, s2);
                }
                g.DrawLines(pen, s2);
            }
        }

        private void FillOutline(Graphics g, EntList def, Matrix T, RenderOptions ro, Entity owner)
        {
            DBase db = m_DB;
            List<PointF> poly = new List<PointF>();
            foreach (Entity d in def)
            {
                // Text, nested symbols and entities with NaN points add nothing to the outline.
                if (d.IsErased() || d is Text2D || d is Insert2D || !PointsAreNumbers(d)) continue;
                // Every remaining child's samples are appended in list order, so the filled
                // polygon follows that order.
                Point2DArray pts = d.Clone(T).GeneratePoints(ref db, 0.05);
                if (pts == null) continue;
                foreach (Point2D p in pts) poly.Add(ro.Map(p.x, p.y));
            }
            // FillPolygon needs at least three points.
            if (poly.Count < 3) return;
            Color c = ro.AllBlack ? Color.Black : ColorOf(owner);
            using (Brush b = new SolidBrush(Color.FromArgb(96, c))) g.FillPolygon(b, poly.ToArray());
        }

        private void DrawText(Graphics g, Text2D t, RenderOptions ro, bool selected)
        {
            // Text smaller than one device unit is not drawn.
            float px = (float)(t.GetHeight() * ro.PixelsPerUnit);
            if (px < 1 || t.GetText().Length == 0) return;
            Color c = ro.AllBlack ? Color.Black : ColorOf(t);
            if (selected) c = Color.FromArgb(255, 255, 128, 0);
            Font font;
            // When the Font constructor rejects the entity's face, a generic sans-serif face is
            // used at the same size.
            try { font = new Font(t.GetFont(), px / 0.72f, GraphicsUnit.Pixel); }
            catch (ArgumentException) { font = new Font(FontFamily.GenericSansSerif, px / 0.72f, GraphicsUnit.Pixel); }
            using (font)
            using (Brush brush = new SolidBrush(c))
            {
                // The ascent in pixels; DrawString places the top of a line at y, so subtracting
                // it puts the first baseline on the insertion point.
                float ascent = font.Size * font.FontFamily.GetCellAscent(font.Style) / font.FontFamily.GetEmHeight(font.Style);
                PointF o = ro.Map(t.GetPoint(0).x, t.GetPoint(0).y);
                GraphicsState state = g.Save();
                g.TranslateTransform(o.X, o.Y);
                // GDI+ takes degrees and turns clockwise on a y-down device, so the
                // counter-clockwise radian angle is converted and negated.
                g.RotateTransform((float)(-t.GetAngle() * 180 / Math.PI));
                string[] lines = t.Lines();
                for (int i = 0; i < lines.Length; i++)
                    g.DrawString(lines[i], font, brush, 0, i * px * 1.05f - ascent);
                g.Restore(state);
            }
        }

        private void DrawBitmap(Graphics g, Bitmap2D b, RenderOptions ro, bool selected)
        {
            PointF a = ro.Map(b.GetPoint(0).x, b.GetPoint(0).y);
            PointF c = ro.Map(b.GetPoint(1).x, b.GetPoint(1).y);
            // Normalised because a map that flips y can swap the corners' order.
            RectangleF r = RectangleF.FromLTRB(Math.Min(a.X, c.X), Math.Min(a.Y, c.Y), Math.Max(a.X, c.X), Math.Max(a.Y, c.Y));
            Image img = LoadImage(b.GetPath());
            if (img != null) g.DrawImage(img, r);
            // A missing picture leaves a gray dashed box; a selected one gets an orange box.
            if (selected || img == null)
            {
                using (Pen p = new Pen(selected ? Color.Orange : Color.Gray) { DashStyle = DashStyle.Dash })
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height);
            }
        }

        /// <summary>An image read through a managed stream (so Mono's path mapping applies).</summary>
        internal static Image ReadImage(string path)
        {
            // The whole file is read into memory first, so the image does not keep the file open.
            return Image.FromStream(new System.IO.MemoryStream(System.IO.File.ReadAllBytes(path)));
        }

        /// <summary>
        /// Keyed by path without regard to case; failed reads are stored as null, so they are not
        /// retried.
        /// </summary>
        private readonly Dictionary<string, Image> m_Images = new Dictionary<string, Image>(StringComparer.OrdinalIgnoreCase);

        private Image LoadImage(string path)
        {
            Image img;
            // A null path shares the "" key with the empty path.
            if (m_Images.TryGetValue(path ?? "", out img)) return img;
            try { img = System.IO.File.Exists(path) ? ReadImage(path) : null; }
            catch (Exception) { img = null; }
            m_Images[path ?? ""] = img;
            return img;
        }
    }
}
