/*
 * Saves and loads the control's drawing database in three forms: the tab-separated .las text
 * format, DXF through the kernel's parser and R2000 writer, and raster pictures. SaveLAS writes
 * the hidden or locked layers, then each symbol definition with its non-erased entities, then the
 * drawing's non-erased entities. ReadLas reads those lines back, sending each entity into the
 * definition that is open or into the database. LoadLAS and LoadDXF clear the database before
 * reading; the merge and definition loaders do not. The loaders reset m_LastHandle from
 * EndOfDrawing after reading, whether or not it succeeded.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;
using BrariMex;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Files. The native drawing (.las) is a text file of the control's own design:
    ///   LAS 1
    ///   LAYER layer visible locked            (layers whose display or lock was changed)
    ///   DEF name baseX baseY doNotExplode     (a symbol definition; its entities follow)
    ///   ... entity lines ...
    ///   ENDDEF
    ///   ... entity lines of the drawing ...
    /// An entity line is tab-separated: type letter, layer, colour (ARGB), line type, width,
    /// fill (0/1), XData ("slot=value" joined by ';'), the point count, the points (x y …), then
    /// what the kind adds (arc: ccw; text: height angle font text; symbol: name sx sy angle;
    /// polyline: closed; picture: path). Strings are URI-escaped; numbers are invariant.
    /// DXF goes through the kernel's reader (BrariMex.DXFParse) and R2000 writer.
    /// </summary>
    public partial class CADControl
    {
        /// <summary>
        /// IsLasFile compares a file's first line with this, and ReadLas skips any line equal to
        /// it.
        /// </summary>
        private const string LasMagic = "LAS 1";
        private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        /// <summary>
        /// WriteEntity looks at slots 0 to 15 and writes only those whose value is non-zero, so a
        /// zero slot produces nothing in the file.
        /// </summary>
        private const int XDataSlots = 16;

        #region LAS

        /// <summary>
        /// Returns false on I/O or access errors, and other exceptions propagate; the drawing name
        /// changes only after the writer has closed without an exception.
        /// </summary>
        public bool SaveLAS(string fileName)
        {
            try
            {
                using (StreamWriter w = new StreamWriter(fileName, false, new UTF8Encoding(false)))
                {
                    w.WriteLine(LasMagic);
                    // Scans layers 0 to 1024 inclusive; a layer that is visible and unlocked gets
                    // no line, so reading the file sets nothing for it.
                    for (int layer = 0; layer <= 1024; layer++)
                    {
                        bool vis = m_DB.m_LayerMgr.GetLayerState(layer), locked = m_DB.m_LayerMgr.GetLocked(layer);
                        if (!vis || locked) w.WriteLine("LAYER\t" + layer + "\t" + (vis ? 1 : 0) + "\t" + (locked ? 1 : 0));
                    }
                    foreach (EntList def in m_DB.m_SymDefs)
                    {
                        Point2D b = def.GetBase();
                        // The name is URI-escaped so that a tab in it cannot split the fields, and
                        // the base point uses D so that it reads back exactly.
                        w.WriteLine("DEF\t" + Uri.EscapeDataString(def.m_Name) + "\t" + D(b.x) + "\t" + D(b.y) + "\t" + (def.m_DoNotExplode ? 1 : 0));
                        foreach (Entity e in def)
                            if (!e.IsErased()) WriteEntity(w, e);
                        w.WriteLine("ENDDEF");
                    }
                    foreach (Entity e in m_DB.m_EntList)
                        if (!e.IsErased()) WriteEntity(w, e);
                }
                m_DB.SetDrawingName(fileName);
                return true;
            }
            catch (IOException) { return false; }
            catch (UnauthorizedAccessException) { return false; }
        }

        /// <summary>Replaces the drawing (entities and definitions) by the file's.</summary>
        public bool LoadLAS(string fileName)
        {
            // The magic line is checked before the database is cleared, so a missing or foreign
            // file returns false and leaves the drawing as it was.
            if (!IsLasFile(fileName)) return false;
            m_DB.ClearAll();
            m_DB.RemoveAll();
            SetEntitySection();
            // ok is returned only after the bookkeeping, so on a bad line the entities read before
            // it stay in the drawing and the drawing name is still set.
            bool ok = ReadLas(fileName, true, true, null);
            m_DB.SetDrawingName(fileName);
            m_LastHandle = m_DB.EndOfDrawing();
            m_DB.DrawingModified();
            Invalidate();
            return ok;
        }

        private static string D(double v)
        {
            // "R" gives a string that parses back to the same double, and the invariant culture
            // keeps '.' as the separator whatever the host's culture.
            return v.ToString("R", Inv);
        }

        private static double P(string s)
        {
            // Float accepts a sign, a decimal point and an exponent, such as "1E-05"; malformed
            // text throws a FormatException, which ReadLas catches.
            return double.Parse(s, NumberStyles.Float, Inv);
        }

        /// <summary>
        /// Kinds are tested in the order shown and the first match sets the letter; an entity of
        /// any other kind returns early and is not written. Example: a line (0,0)-(10,5) on layer
        /// 2, line type 0, width 1, no fill and no XData gives L, 2, the colour, 0, 1, 0, "-", 2,
        /// 0, 0, 10, 5 joined by tabs.
        /// </summary>
        private static void WriteEntity(StreamWriter w, Entity e)
        {
            string type;
            string extra = "";
            if (e is Line2D) type = "L";
            else if (e is PointEnt2D) type = "P";
            else if (e is Circle2D) type = "C";
            else if (e is Arc2D) { type = "A"; extra = ((Arc2D)e).IsCounterClockwise() ? "1" : "0"; }
            else if (e is Text2D)
            {
                Text2D t = (Text2D)e;
                type = "T";
                // ReadEntity expects these four in this order at x, x+1, x+2 and x+3; the font and
                // text are escaped because they can hold tabs.
                extra = D(t.GetHeight()) + "\t" + D(t.GetAngle()) + "\t" + Uri.EscapeDataString(t.GetFont()) + "\t" + Uri.EscapeDataString(t.GetText());
            }
            else if (e is Insert2D)
            {
                Insert2D i = (Insert2D)e;
                type = "I";
                extra = Uri.EscapeDataString(i.GetName()) + "\t" + D(i.GetScaleX()) + "\t" + D(i.GetScaleY()) + "\t" + D(i.GetAngle());
            }
            else if (e is Polyline2D) { type = "Y"; extra = ((Polyline2D)e).IsClosed() ? "1" : "0"; }
            else if (e is Parabola2D) type = "Q";
            else if (e is Bitmap2D) { type = "B"; extra = Uri.EscapeDataString(((Bitmap2D)e).GetPath()); }
            else return;
            StringBuilder sb = new StringBuilder();
            sb.Append(type).Append('\t').Append(e.GetLayer()).Append('\t').Append(e.GetColor()).Append('\t')
              .Append(e.GetLineType()).Append('\t').Append(e.GetWidth()).Append('\t').Append(e.GetFill() ? 1 : 0).Append('\t');
            List<string> xd = new List<string>();
            for (int s = 0; s < XDataSlots; s++)
                if (e.GetXData(s) != 0) xd.Add(s + "=" + e.GetXData(s));
            // "-" stands for no XData, and ReadEntity tests for it; otherwise the field is like
            // "3=7;10=2".
            sb.Append(xd.Count == 0 ? "-" : string.Join(";", xd)).Append('\t').Append(e.GetPointCount());
            for (int k = 0; k < e.GetPointCount(); k++)
            {
                Point2D p = e.GetPoint(k);
                sb.Append('\t').Append(D(p.x)).Append('\t').Append(D(p.y));
            }
            // L, P, C and Q have no extra, so their line ends after the points.
            if (extra.Length > 0) sb.Append('\t').Append(extra);
            w.WriteLine(sb.ToString());
        }

        /// <summary>
        /// f is a split line with the point count at 7 and point k at 8+2k and 9+2k. Example: an
        /// arc with n = 3 has its points in fields 8 to 13 and its ccw flag at x = 14. Too few
        /// fields throw IndexOutOfRangeException, and too few points make pts[k] throw
        /// ArgumentOutOfRangeException; ReadLas catches both.
        /// </summary>
        private static Entity ReadEntity(string[] f)
        {
            int n = int.Parse(f[7], Inv);
            List<Point2D> pts = new List<Point2D>();
            for (int k = 0; k < n; k++) pts.Add(new Point2D(P(f[8 + 2 * k]), P(f[9 + 2 * k])));
            int x = 8 + 2 * n;   // first extra field
            Entity e;
            switch (f[0])
            {
                case "L": e = new Line2D(pts[0], pts[1]); break;
                case "P": e = new PointEnt2D(pts[0]); break;
                case "C": e = new Circle2D(pts[0], pts[1]); break;
                case "A":
                    Arc2D a = new Arc2D();
                    // A flag of "0" means the arc was clockwise when saved; ReversePoints is
                    // applied to the new arc before its three points are set from the file.
                    if (f[x] == "0") a.ReversePoints();
                    for (int k = 0; k < 3; k++) a.SetPoint(k, pts[k]);
                    e = a;
                    break;
                case "T":
                    // The constructor takes the text from x+3, the height from x and the angle
                    // from x+1; the font from x+2 is set separately.
                    Text2D t = new Text2D(pts[0], Uri.UnescapeDataString(f[x + 3]), P(f[x]), P(f[x + 1]));
                    t.SetFont(Uri.UnescapeDataString(f[x + 2]));
                    e = t;
                    break;
                case "I":
                    Insert2D i = new Insert2D();
                    i.SetPoint(0, pts[0]);
                    i.SetName(Uri.UnescapeDataString(f[x]));
                    i.SetScale(P(f[x + 1]), P(f[x + 2]));
                    i.SetAngle(P(f[x + 3]));
                    e = i;
                    break;
                case "Y":
                    Polyline2D y = new Polyline2D();
                    foreach (Point2D p in pts) y.AddPoint(p);
                    y.SetClosed(f[x] == "1");
                    e = y;
                    break;
                case "Q": e = new Parabola2D(pts[0], pts[1], pts[2]); break;
                case "B": e = new Bitmap2D(Uri.UnescapeDataString(f[x]), pts[0], pts[1]); break;
                // A letter not listed yields null, and ReadLas then skips the line.
                default: return null;
            }
            // The shared attributes are set after construction, so they replace whatever the
            // constructor set.
            e.SetLayer(int.Parse(f[1], Inv));
            e.SetColor(int.Parse(f[2], Inv));
            e.SetLineType(int.Parse(f[3], Inv));
            e.SetWidth(int.Parse(f[4], Inv));
            e.SetFill(f[5] == "1");
            if (f[6] != "-")
            {
                foreach (string kv in f[6].Split(';'))
                {
                    // A pair without '=' leaves p with one element, so p[1] throws
                    // IndexOutOfRangeException and the whole read returns false.
                    string[] p = kv.Split('=');
                    e.SetXData(int.Parse(p[0], Inv), int.Parse(p[1], Inv));
                }
            }
            return e;
        }

        /// <summary>
        /// Reads only the first line, so a large file is not read just to check it; a missing file
        /// gives false without opening anything.
        /// </summary>
        private static bool IsLasFile(string fileName)
        {
            if (!File.Exists(fileName)) return false;
            using (StreamReader r = new StreamReader(fileName))
                return r.ReadLine() == LasMagic;
        }

        /// <summary>
        /// Reads a .las file: its definitions (a definition of the same name is replaced) when
        /// defs is set, its entities (moved by M when given) when ents is set.
        /// </summary>
        private bool ReadLas(string fileName, bool defs, bool ents, Matrix M)
        {
            // def is the definition that is open; it stays null outside DEF…ENDDEF. When defs is
            // false, a throwaway EntList takes a definition's entities so that they do not land in
            // the drawing. A caught error returns false but keeps what was already added.
            try
            {
                EntList def = null;
                foreach (string line in File.ReadAllLines(fileName))
                {
                    if (line.Length == 0 || line == LasMagic) continue;
                    string[] f = line.Split('\t');
                    switch (f[0])
                    {
                        case "LAYER":
                            // Layer states are applied only when entities are read, so LoadDXFDefs
                            // on a .las file leaves the layers alone.
                            if (!ents) break;
                            m_DB.m_LayerMgr.SetLayerState(int.Parse(f[1], Inv), f[2] == "1");
                            m_DB.m_LayerMgr.SetLocked(int.Parse(f[1], Inv), f[3] == "1");
                            break;
                        case "DEF":
                            string name = Uri.UnescapeDataString(f[1]);
                            def = null;
                            if (!defs) { def = new EntList(); break; }  // read and drop
                            // An existing definition of the same name is removed first, then the
                            // new one is created and fetched back with Find to receive the
                            // entities.
                            if (m_DB.m_SymDefs.HasDef(name)) m_DB.m_SymDefs.RemoveDef(name);
                            m_DB.m_SymDefs.NewDef(name, new Point2D(P(f[2]), P(f[3])));
                            m_DB.m_SymDefs.Find(out def, name);
                            def.m_DoNotExplode = f[4] == "1";
                            break;
                        case "ENDDEF":
                            // Entity lines after ENDDEF go to the drawing again.
                            def = null;
                            break;
                        default:
                            Entity e = ReadEntity(f);
                            if (e == null) break;
                            if (def != null) def.Add(e);
                            else if (ents)
                            {
                                // Only drawing entities are moved by M; a definition's entities
                                // are kept as written. The clone is what gets added.
                                if (M != null) e = e.Clone(M);
                                m_DB.Add(ref e);
                            }
                            break;
                    }
                }
                return true;
            }
            catch (Exception ex) when (ex is IOException || ex is FormatException || ex is IndexOutOfRangeException || ex is ArgumentException)
            {
                return false;
            }
        }

        #endregion

        #region DXF

        /// <summary>
        /// Parse takes the database by ref, hence the local db. The entity-section flag is set for
        /// parsing and put back to false afterwards only if it was false before; if it was already
        /// true it is left as the parse leaves it.
        /// </summary>
        private bool ReadDxf(string fileName, bool defsOnly, Matrix M)
        {
            if (!File.Exists(fileName)) return false;
            DXFParse parse = new DXFParse();
            parse.m_DefsOnly = defsOnly;
            parse.m_Transform = M;
            DBase db = m_DB;
            bool section = m_DB.m_EntitySection;
            SetEntitySection();
            bool ok = parse.Parse(ref db, fileName);
            if (!section) m_DB.m_EntitySection = false;
            return ok;
        }

        /// <summary>Replaces the drawing by a DXF file's.</summary>
        public bool LoadDXF(string fileName)
        {
            // Existence is checked before clearing, so a missing file keeps the current drawing.
            if (!File.Exists(fileName)) return false;
            m_DB.ClearAll();
            m_DB.RemoveAll();
            bool ok = ReadDxf(fileName, false, null);
            m_LastHandle = m_DB.EndOfDrawing();
            m_DB.DrawingModified();
            Invalidate();
            return ok;
        }

        /// <summary>
        /// Loads the symbol definitions of a DXF file (its blocks) or of a .las drawing; the
        /// drawing's entities are left alone.
        /// </summary>
        public bool LoadDXFDefs(string fileName)
        {
            // The file type is decided by the magic line, not the extension; anything else goes to
            // the DXF parser.
            if (IsLasFile(fileName)) return ReadLas(fileName, true, false, null);
            return ReadDxf(fileName, true, null);
        }

        /// <summary>
        /// Adds a DXF or .las file's entities to the drawing, moved by (x,y), with its symbol
        /// definitions.
        /// </summary>
        public bool MergeDXFWithPoint(string fileName, double x, double y)
        {
            // Example: with x = 10 and y = 5, an entity point at (1,1) is added at (11,6).
            // m_LastHandle is reset even after a failure, but OnDrawingModified runs only on
            // success.
            Matrix M = new Matrix().Translate(x, y);
            bool ok = IsLasFile(fileName) ? ReadLas(fileName, true, true, M) : ReadDxf(fileName, false, M);
            m_LastHandle = m_DB.EndOfDrawing();
            if (ok) OnDrawingModified();
            return ok;
        }

        /// <summary>Writes the drawing as AutoCAD 2000 DXF.</summary>
        public bool SaveDXF(string fileName)
        {
            try
            {
                // Both cultures are captured before the writer runs so that they can be restored
                // afterwards.
                CultureInfo ci = System.Threading.Thread.CurrentThread.CurrentCulture, ui = System.Threading.Thread.CurrentThread.CurrentUICulture;
                DBase db = m_DB;
                bool ok = new DXFWriteR2000().SaveDXF(ref db, fileName);
                // The writer switches the thread to the invariant culture; give the host its own back.
                System.Threading.Thread.CurrentThread.CurrentCulture = ci;
                System.Threading.Thread.CurrentThread.CurrentUICulture = ui;
                return ok;
            }
            catch (IOException) { return false; }
            catch (UnauthorizedAccessException) { return false; }
        }

        #endregion

        #region Bitmaps

        /// <summary>
        /// A picture of the whole drawing, width x height pixels (the control's size when either
        /// is 0 or less), on white; the format follows the extension (.png, .jpg, .bmp, .gif).
        /// </summary>
        public bool SaveBitmap(string fileName, int width, int height)
        {
            // A width or height of 0 or less takes the client size, at least 1 pixel, so the
            // Bitmap constructor never gets 0.
            int w = width > 0 ? width : Math.Max(ClientSize.Width, 1);
            int h = height > 0 ? height : Math.Max(ClientSize.Height, 1);
            double x0, y0, x1, y1;
            // With no extents the unit square is used, giving a blank white picture of the
            // requested size.
            if (!GetDrawingExtents(out x0, out y0, out x1, out y1)) { x0 = y0 = 0; x1 = y1 = 1; }
            // The 1e-9 floor stops a division by zero when the drawing is a single point or a
            // horizontal or vertical line.
            double dw = Math.Max(x1 - x0, 1e-9), dh = Math.Max(y1 - y0, 1e-9);
            // Example: extents 200 x 100 in an 800 x 600 picture give min(4, 6) × 0.95 = 3.8, so
            // the drawing covers 760 x 380 pixels and leaves a margin.
            double scale = Math.Min(w / dw, h / dh) * 0.95;
            double cx = (x0 + x1) / 2, cy = (y0 + y1) / 2;
            try
            {
                using (Bitmap bmp = new Bitmap(w, h))
                using (Graphics g = Graphics.FromImage(bmp))
                {
                    g.Clear(Color.White);
                    g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
                    // Map puts the centre of the extents at the centre of the picture and flips y,
                    // because pixel rows grow downward while drawing y grows upward.
                    RenderDrawing(g, new RenderOptions
                    {
                        Map = (x, y) => new PointF((float)((x - cx) * scale + w / 2.0), (float)(h / 2.0 - (y - cy) * scale)),
                        PixelsPerUnit = scale
                    });
                    // Saved through a managed stream, so that Mono's path mapping applies.
                    using (FileStream fs = File.Create(fileName)) bmp.Save(fs, FormatFor(fileName));
                }
                return true;
            }
            catch (Exception ex) when (ex is IOException || ex is System.Runtime.InteropServices.ExternalException || ex is ArgumentException)
            {
                return false;
            }
        }

        /// <summary>
        /// The extension is compared in lower case, so ".JPG" also gives JPEG; any other extension,
        /// or none, gives PNG, so "a.tif" holds PNG data.
        /// </summary>
        private static ImageFormat FormatFor(string fileName)
        {
            switch (Path.GetExtension(fileName).ToLowerInvariant())
            {
                case ".jpg":
                case ".jpeg": return ImageFormat.Jpeg;
                case ".bmp": return ImageFormat.Bmp;
                case ".gif": return ImageFormat.Gif;
                default: return ImageFormat.Png;
            }
        }

        #endregion
    }
}
