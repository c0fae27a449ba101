// Stands in for the layout and export side of DevExpress.XtraRichEdit: lays a document out into pages (paragraphs
// wrapped into lines, tables row by row, footers with their page numbers and floating pictures) and draws the pages
// into a PDF file (through PDFsharp, with the machine's DejaVu fonts) or onto a System.Drawing surface for printing.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using DevExpress.XtraRichEdit.API.Native;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace DevExpress.XtraRichEdit
{
    internal abstract class DrawItem { internal float X, Y; }
    internal sealed class TextItem : DrawItem { internal string Text; internal Eff Fmt; internal string Field; internal float W, H; }
    internal sealed class RectItem : DrawItem { internal float W, H; internal Color Fill; }
    internal sealed class LineItem : DrawItem { internal float X2, Y2, Width; internal Color Color; internal BorderLineStyle Style; }
    internal sealed class ImageItem : DrawItem { internal float W, H; internal byte[] Png; }

    internal sealed class LaidPage
    {
        internal SizeF Size;
        internal readonly List<DrawItem> Items = new List<DrawItem>();
        internal int Start = -1, End;
    }

    /// <summary>Font metrics through PDFsharp, so that what is laid out is what the PDF shows.</summary>
    internal static class Fonts
    {
        private static readonly Dictionary<string, XFont> cache = new Dictionary<string, XFont>();
        private static XGraphics measure;
        private static readonly object sync = new object();

        internal static XFont Get(Eff e)
        {
            EnsureResolver();
            var style = (e.Bold ? XFontStyleEx.Bold : 0) | (e.Italic ? XFontStyleEx.Italic : 0) | (e.Underline ? XFontStyleEx.Underline : 0);
            string key = e.Font + "|" + e.Size + "|" + (int)style;
            lock (sync)
            {
                if (!cache.TryGetValue(key, out var f)) cache[key] = f = new XFont(e.Font ?? "Calibri", Math.Max(1, e.Size), style);
                return f;
            }
        }

        internal static float Width(string s, Eff e)
        {
            lock (sync)
            {
                if (measure == null) measure = XGraphics.FromPdfPage(new PdfDocument().AddPage());
                return (float)measure.MeasureString(s, Get(e)).Width;
            }
        }

        internal static float LineHeight(Eff e) => (float)Get(e).GetHeight();
        internal static float Ascent(Eff e) { var f = Get(e); return (float)(f.GetHeight() * f.CellAscent / f.CellSpace); }

        private static bool resolverSet;
        internal static void EnsureResolver()
        {
            if (resolverSet) return;
            resolverSet = true;
            try { if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new MachineFontResolver(); }
            catch (InvalidOperationException) { }
        }
    }

    /// <summary>Gives PDFsharp the machine's fonts: DejaVu (Sans, Serif or Mono by the family asked for) from
    /// /usr/share/fonts, else Arial, Times or Courier from the Windows fonts folder.</summary>
    internal sealed class MachineFontResolver : IFontResolver
    {
        private static readonly string[] Dirs =
        {
            "/usr/share/fonts/truetype/dejavu", "/usr/share/fonts/dejavu", "/usr/share/fonts/TTF",
            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "Fonts")
        };

        /// <summary>
        /// Every family name falls to one of three faces (sans, serif or mono), so PDF text is set
        /// in DejaVu, Arial, Times or Courier rather than in the font named in the document.
        /// </summary>
        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            string f = (familyName ?? "").ToLowerInvariant();
            string kind = f.Contains("courier") || f.Contains("mono") || f.Contains("consol") ? "mono"
                : f.Contains("times") || f.Contains("georgia") || f.Contains("serif") && !f.Contains("sans") || f.Contains("garamond") ? "serif" : "sans";
            return new FontResolverInfo(kind + (bold ? "-b" : "") + (italic ? "-i" : ""));
        }

        public byte[] GetFont(string faceName)
        {
            bool b = faceName.Contains("-b"), i = faceName.Contains("-i");
            string kind = faceName.Split('-')[0];
            string dv = kind == "mono" ? "DejaVuSansMono" : kind == "serif" ? "DejaVuSerif" : "DejaVuSans";
            string suffix = b && i ? (kind == "serif" ? "-BoldItalic" : "-BoldOblique") : b ? "-Bold" : i ? (kind == "serif" ? "-Italic" : "-Oblique") : "";
            string win = kind == "mono" ? "cour" : kind == "serif" ? "times" : "arial";
            string winSuffix = b && i ? "bi" : b ? "bd" : i ? "i" : "";
            foreach (var d in Dirs)
            {
                foreach (var name in new[] { dv + suffix + ".ttf", dv + ".ttf", win + winSuffix + ".ttf", win + ".ttf" })
                {
                    string p = Path.Combine(d, name);
                    if (File.Exists(p)) return File.ReadAllBytes(p);
                }
            }
            var any = Dirs.Where(Directory.Exists).SelectMany(d => Directory.GetFiles(d, "*.ttf")).FirstOrDefault()
                ?? (Directory.Exists("/usr/share/fonts") ? Directory.GetFiles("/usr/share/fonts", "*.ttf", SearchOption.AllDirectories).FirstOrDefault() : null);
            if (any == null) throw new FileNotFoundException("No TrueType font found for PDF export (install fonts-dejavu-core).");
            return File.ReadAllBytes(any);
        }
    }

    /// <summary>Lays a document out into pages (sizes in points).</summary>
    internal sealed class DocLayout
    {
        private const float CellPad = 5.4f, TabStop = 36f;
        private readonly Document doc;
        private readonly List<LaidPage> pages = new List<LaidPage>();
        private LaidPage page;
        private float y, top, bottom, left, width;
        private SizeF pageSize;

        private DocLayout(Document d) { doc = d; }

        internal static List<LaidPage> Run(Document d)
        {
            var l = new DocLayout(d);
            l.LayoutBody();
            return l.pages;
        }

        private sealed class Line
        {
            internal float Height, Ascent, Width;
            internal readonly List<DrawItem> Items = new List<DrawItem>();
            internal int Start, End;
            internal bool BreakPage;
        }

        private void LayoutBody()
        {
            // Only the first section is laid out, and its page size and margins apply to every
            // page. DevExpress lays out each section with its own page settings.
            var sec = doc.SectionList[0];
            pageSize = sec.Page.SizePt;
            left = sec.Margins.L;
            width = Math.Max(36, pageSize.Width - sec.Margins.L - sec.Margins.R);
            top = sec.Margins.T;
            bottom = pageSize.Height - sec.Margins.B;
            // Only a footer is laid out and drawn here, and no header is. DevExpress also places
            // the section's page headers.
            var footer = sec.EffectiveFooter;
            if (footer != null)
            {
                float fh = BlockHeight(footer);
                bottom = Math.Min(bottom, pageSize.Height - sec.Margins.FooterOffset - fh - 4);
            }
            NewPage();
            foreach (var (i, mark, table) in doc.Blocks().ToList())
            {
                if (table != null) { PlaceTable(doc, table); continue; }
                var para = doc.ParagraphFormat((ParaNode)doc.Nodes[mark]);
                y += para.Before;
                foreach (var line in LayoutLines(doc, i, mark, width - para.Left - para.Right, para))
                {
                    if (y + line.Height > bottom && y > top + 0.01f) NewPage();
                    Place(line.Items, left + para.Left + AlignOffset(para, line, width - para.Left - para.Right), y);
                    Mark(line.Start, line.End);
                    y += line.Height;
                    if (line.BreakPage) NewPage();
                }
                y += para.After;
                FloatingPictures(doc, i, mark);
            }
            foreach (var p in pages) AddFooter(p, footer, sec);
        }

        private void NewPage()
        {
            page = new LaidPage { Size = pageSize };
            pages.Add(page);
            y = top;
        }

        private void Mark(int s, int e)
        {
            if (page.Start < 0) page.Start = s;
            page.End = Math.Max(page.End, e);
        }

        private static void Shift(List<DrawItem> items, float dx, float dy, List<DrawItem> into)
        {
            foreach (var it in items)
            {
                it.X += dx; it.Y += dy;
                if (it is LineItem l) { l.X2 += dx; l.Y2 += dy; }
                into.Add(it);
            }
        }

        private void Place(List<DrawItem> items, float dx, float dy) => Shift(items, dx, dy, page.Items);

        private static float AlignOffset(ParaFormat p, Line line, float w)
        {
            // Only Center and Right move a line. Justified and any other alignment fall to the
            // default branch and start at the left edge, so justified lines are not stretched to
            // the full width as DevExpress does.
            switch (p.Align)
            {
                case ParagraphAlignment.Center: return Math.Max(0, (w - line.Width) / 2);
                case ParagraphAlignment.Right: return Math.Max(0, w - line.Width);
                default: return 0;
            }
        }

        private void FloatingPictures(SubDocument sub, int s, int e)
        {
            for (int k = s; k < e; k++)
                if (sub.Nodes[k] is PictureNode pic && pic.PlacedOnPage)
                    page.Items.Add(new ImageItem { X = pic.OffsetX, Y = pic.OffsetY, W = pic.Size.Width, H = pic.Size.Height, Png = pic.Png });
        }

        /// <summary>Breaks the characters s..mark (a paragraph) into lines of at most width.</summary>
        private List<Line> LayoutLines(SubDocument sub, int s, int mark, float w, ParaFormat para)
        {
            var lines = new List<Line>();
            var line = new Line { Start = s };
            float x = para.First;
            var markFmt = doc.Effective(sub, mark);
            void Finish(int end, bool brk)
            {
                if (line.Height <= 0) { line.Height = Fonts.LineHeight(markFmt); line.Ascent = Fonts.Ascent(markFmt); }
                foreach (var it in line.Items) if (it is TextItem t) it.Y = line.Ascent - Fonts.Ascent(t.Fmt); else if (it is ImageItem im) it.Y = line.Ascent - im.H;
                line.Height *= para.LineSpacing;
                line.End = end;
                line.BreakPage = brk;
                lines.Add(line);
                line = new Line { Start = end };
                x = 0;
            }
            int i = s;
            while (i < mark)
            {
                var n = sub.Nodes[i];
                if (n.Ch == '\f') { Finish(i + 1, true); i++; continue; }
                if (n is PictureNode pic)
                {
                    i++;
                    if (pic.PlacedOnPage) continue;
                    float pw = pic.Size.Width, ph = pic.Size.Height;
                    if (pw > w) { ph *= w / pw; pw = w; }
                    if (x + pw > w && line.Items.Count > 0) Finish(i - 1, false);
                    line.Items.Add(new ImageItem { X = x, W = pw, H = ph, Png = pic.Png });
                    x += pw; line.Width = x;
                    line.Height = Math.Max(line.Height, ph); line.Ascent = Math.Max(line.Ascent, ph);
                    continue;
                }
                var fmt = doc.Effective(sub, i);
                string text, field = null;
                int next;
                // Each field is measured as the two characters "99" wherever it appears. Its drawn
                // text is empty unless its first word is PAGE or NUMPAGES, which PageRenderer
                // fills in. Other fields print nothing, whereas DevExpress shows each field's
                // result.
                if (n is FieldNode f) { field = f.Code.Split(' ')[0].ToUpperInvariant(); text = "99"; next = i + 1; }
                else if (n.Ch == '\t') { text = null; next = i + 1; }
                else
                {
                    // a word: letters up to and including the spaces after them, all in one format
                    next = i;
                    bool space = false;
                    while (next < mark)
                    {
                        var m = sub.Nodes[next];
                        if (m is PictureNode || m is FieldNode || m.Ch == '\t' || m.Ch == '\f') break;
                        if (next > i && !SameFormat(fmt, doc.Effective(sub, next))) break;
                        if (m.Ch == ' ') space = true; else if (space) break;
                        next++;
                    }
                    var sb = new System.Text.StringBuilder();
                    for (int k = i; k < next; k++) sb.Append(sub.Nodes[k].Ch);
                    text = sb.ToString();
                }
                float lh = Fonts.LineHeight(fmt), asc = Fonts.Ascent(fmt);
                if (text == null)
                {
                    // A tab always jumps to the next multiple of 36 points. For example, x = 50
                    // gives floor(50/36)+1 = 2, so x = 72. The tab stops set on a paragraph are
                    // not consulted as they are in DevExpress.
                    x = (float)(Math.Floor(x / TabStop) + 1) * TabStop;
                    if (x > w) { Finish(i, false); }
                }
                else
                {
                    float tw = Fonts.Width(text.TrimEnd(' '), fmt), full = Fonts.Width(text, fmt);
                    if (x + tw > w && line.Items.Count > 0) Finish(i, false);
                    line.Items.Add(new TextItem { X = x, Text = field == null ? text : "", Field = field, Fmt = fmt, W = full, H = lh });
                    line.Width = x + tw;
                    x += full;
                }
                line.Height = Math.Max(line.Height, lh); line.Ascent = Math.Max(line.Ascent, asc);
                i = next;
            }
            Finish(mark + 1, false);
            return lines;
        }

        private static bool SameFormat(Eff a, Eff b) =>
            a.Font == b.Font && a.Size == b.Size && a.Bold == b.Bold && a.Italic == b.Italic && a.Underline == b.Underline && a.Color == b.Color && a.Back == b.Back;

        /// <summary>Lays paragraphs s..e (no page breaks) into a block of width w; returns its height.</summary>
        private float LayoutBlock(SubDocument sub, int s, int e, float w, List<DrawItem> into)
        {
            float by = 0;
            int i = s;
            while (i < e)
            {
                int mark = i;
                while (mark < e && !(sub.Nodes[mark] is ParaNode)) mark++;
                if (mark >= sub.Nodes.Count) break;
                var pn = (ParaNode)sub.Nodes[mark];
                var para = sub.OwnerDoc.ParagraphFormat(pn);
                by += para.Before;
                foreach (var line in LayoutLines(sub, i, mark, w - para.Left - para.Right, para))
                {
                    Shift(line.Items, para.Left + AlignOffset(para, line, w - para.Left - para.Right), by, into);
                    by += line.Height;
                }
                by += para.After;
                i = mark + 1;
            }
            return by;
        }

        private float BlockHeight(SubDocument sub) => LayoutBlock(sub, 0, sub.Nodes.Count, width, new List<DrawItem>());

        private void AddFooter(LaidPage p, SubDocument footer, Section sec)
        {
            if (footer == null) return;
            var items = new List<DrawItem>();
            float h = LayoutBlock(footer, 0, footer.Nodes.Count, width, items);
            float fy = p.Size.Height - sec.Margins.FooterOffset - h;
            Shift(items, left, fy, p.Items);
            foreach (var pic in footer.Nodes.OfType<PictureNode>().Where(n => n.PlacedOnPage))
                p.Items.Add(new ImageItem { X = pic.OffsetX, Y = pic.OffsetY, W = pic.Size.Width, H = pic.Size.Height, Png = pic.Png });
        }

        /// <summary>Column widths of a row: fixed cells keep their width, the others share what is left; scaled
        /// down to fit the available width.</summary>
        private float[] Widths(Table t, TableRow r, float avail)
        {
            if (t.FitContents && t.PreferredWidthType != WidthType.Fixed)
            {
                var nat = r.CellList.Select(c => NaturalWidth(t.Owner, c)).ToArray();
                float total = nat.Sum();
                if (total > avail) for (int c = 0; c < nat.Length; c++) nat[c] *= avail / total;
                return nat;
            }
            float tableW = t.PreferredWidthType == WidthType.Fixed && t.WidthPt > 0 ? Math.Min(avail, t.WidthPt) : avail;
            var cells = r.CellList;
            var w = new float[cells.Count];
            float fixedSum = 0;
            int free = 0;
            for (int c = 0; c < cells.Count; c++)
                if (cells[c].PreferredWidthType == WidthType.Fixed && cells[c].WidthPt > 0) { w[c] = cells[c].WidthPt; fixedSum += w[c]; }
                else free++;
            if (free == 0)
            {
                if (fixedSum > avail) for (int c = 0; c < w.Length; c++) w[c] *= avail / fixedSum;
                return w;
            }
            float rest = Math.Max(tableW - fixedSum, free * 18);
            for (int c = 0; c < cells.Count; c++) if (w[c] == 0) w[c] = rest / free;
            float sum = w.Sum();
            if (sum > avail) for (int c = 0; c < w.Length; c++) w[c] *= avail / sum;
            return w;
        }

        /// <summary>The width a cell's content takes on one line, with the cell's padding.</summary>
        private float NaturalWidth(SubDocument sub, TableCell c)
        {
            var items = new List<DrawItem>();
            var range = c.Range;
            LayoutBlock(sub, range.S, range.S + range.L + 1, 10000, items);
            float w = 0;
            foreach (var it in items)
                if (it is TextItem t) w = Math.Max(w, it.X + Fonts.Width(t.Field == null ? t.Text.TrimEnd(' ') : "99", t.Fmt));
                else if (it is ImageItem im) w = Math.Max(w, it.X + im.W);
            return w + 2 * CellPad + 1;
        }

        private void PlaceTable(SubDocument sub, Table t)
        {
            foreach (var r in t.RowList)
            {
                var ws = Widths(t, r, width);
                var cellItems = new List<List<DrawItem>>();
                var heights = new List<float>();
                float rowH = 0;
                for (int c = 0; c < r.CellList.Count; c++)
                {
                    var cell = r.CellList[c];
                    var items = new List<DrawItem>();
                    var range = cell.Range;
                    float h = LayoutBlock(sub, range.S, range.S + range.L + 1, Math.Max(4, ws[c] - 2 * CellPad), items);
                    cellItems.Add(items);
                    heights.Add(h);
                    float ch = cell.HeightType == HeightType.Exact && cell.HeightPt > 0 ? cell.HeightPt : Math.Max(h, cell.HeightPt);
                    rowH = Math.Max(rowH, ch);
                }
                // A row is always moved whole to a new page when it does not fit. A row taller
                // than the page is still drawn on one page past the bottom margin, where
                // DevExpress can split a row across pages.
                if (y + rowH > bottom && y > top + 0.01f) NewPage();
                float x = left;
                for (int c = 0; c < r.CellList.Count; c++)
                {
                    var cell = r.CellList[c];
                    if (!cell.BackgroundColor.IsEmpty && cell.BackgroundColor.A > 0 && cell.BackgroundColor.ToArgb() != Color.White.ToArgb())
                        page.Items.Add(new RectItem { X = x, Y = y, W = ws[c], H = rowH, Fill = cell.BackgroundColor });
                    float dy = cell.VerticalAlignment == TableCellVerticalAlignment.Center ? (rowH - heights[c]) / 2
                        : cell.VerticalAlignment == TableCellVerticalAlignment.Bottom ? rowH - heights[c] : 0;
                    Place(cellItems[c], x + CellPad, y + Math.Max(0, dy));
                    var b = cell.Borders;
                    Border(b.Top, x, y, x + ws[c], y);
                    Border(b.Bottom, x, y + rowH, x + ws[c], y + rowH);
                    Border(b.Left, x, y, x, y + rowH);
                    Border(b.Right, x + ws[c], y, x + ws[c], y + rowH);
                    x += ws[c];
                }
                var rr = r.Range;
                Mark(rr.S, rr.S + rr.L);
                y += rowH;
            }
        }

        private void Border(TableCellBorder b, float x1, float y1, float x2, float y2)
        {
            if (b.LineStyle == BorderLineStyle.None) return;
            page.Items.Add(new LineItem { X = x1, Y = y1, X2 = x2, Y2 = y2, Color = b.LineColor.IsEmpty ? Color.Black : b.LineColor, Width = Math.Max(0.25f, b.LineThickness), Style = b.LineStyle });
        }
    }

    /// <summary>Paragraph formatting resolved for layout (points).</summary>
    internal struct ParaFormat
    {
        internal ParagraphAlignment Align;
        internal float Left, Right, First, Before, After, LineSpacing;
    }

    /// <summary>Draws laid-out pages into a PDF file or onto a Graphics.</summary>
    internal static class PageRenderer
    {
        /// <summary>
        /// The PDF is built with PDFsharp from these laid-out pages, not by DevExpress's own
        /// exporter. The result therefore carries only what DocLayout places: text, fills, cell
        /// borders and pictures.
        /// </summary>
        internal static void ExportPdf(Document d, Stream stream)
        {
            var pages = DocLayout.Run(d);
            var pdf = new PdfDocument();
            int n = 0;
            foreach (var p in pages)
            {
                n++;
                var pg = pdf.AddPage();
                pg.Width = XUnit.FromPoint(p.Size.Width);
                pg.Height = XUnit.FromPoint(p.Size.Height);
                using (var g = XGraphics.FromPdfPage(pg))
                {
                    foreach (var it in p.Items)
                    {
                        switch (it)
                        {
                            case RectItem r:
                                g.DrawRectangle(new XSolidBrush(XColor.FromArgb(r.Fill.ToArgb())), r.X, r.Y, r.W, r.H);
                                break;
                            case LineItem l:
                                var pen = new XPen(XColor.FromArgb(l.Color.ToArgb()), l.Width);
                                if (l.Style == BorderLineStyle.Dashed) pen.DashStyle = XDashStyle.Dash;
                                else if (l.Style == BorderLineStyle.Dotted) pen.DashStyle = XDashStyle.Dot;
                                g.DrawLine(pen, l.X, l.Y, l.X2, l.Y2);
                                break;
                            case ImageItem im:
                                using (var ms = new MemoryStream(im.Png))
                                using (var xi = XImage.FromStream(ms)) g.DrawImage(xi, im.X, im.Y, im.W, im.H);
                                break;
                            case TextItem t:
                                string s = TextOf(t, n, pages.Count);
                                if (s.Trim().Length == 0) break;
                                if (!t.Fmt.Back.IsEmpty && t.Fmt.Back.A > 0)
                                    g.DrawRectangle(new XSolidBrush(XColor.FromArgb(t.Fmt.Back.ToArgb())), t.X, t.Y, t.W, t.H);
                                g.DrawString(s, Fonts.Get(t.Fmt), new XSolidBrush(XColor.FromArgb(t.Fmt.Color.ToArgb())), new XPoint(t.X, t.Y), XStringFormats.TopLeft);
                                break;
                        }
                    }
                }
            }
            if (pages.Count == 0) pdf.AddPage();
            pdf.Save(stream, false);
        }

        private static string TextOf(TextItem t, int page, int count)
        {
            if (t.Field == "PAGE") return page.ToString();
            if (t.Field == "NUMPAGES") return count.ToString();
            return t.Text;
        }

        /// <summary>Draws one page onto a Graphics whose world unit is the point.</summary>
        internal static void Draw(Graphics g, LaidPage p, int number, int count)
        {
            foreach (var it in p.Items)
            {
                switch (it)
                {
                    case RectItem r:
                        using (var b = new SolidBrush(r.Fill)) g.FillRectangle(b, r.X, r.Y, r.W, r.H);
                        break;
                    case LineItem l:
                        using (var pen = new Pen(l.Color, l.Width))
                        {
                            if (l.Style == BorderLineStyle.Dashed) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
                            else if (l.Style == BorderLineStyle.Dotted) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
                            g.DrawLine(pen, l.X, l.Y, l.X2, l.Y2);
                        }
                        break;
                    case ImageItem im:
                        // Pictures are stored and decoded as PNG bytes only.
                        using (var img = Image.FromStream(new MemoryStream(im.Png))) g.DrawImage(img, im.X, im.Y, im.W, im.H);
                        break;
                    case TextItem t:
                        string s = TextOf(t, number, count);
                        if (s.Trim().Length == 0) break;
                        var style = (t.Fmt.Bold ? FontStyle.Bold : 0) | (t.Fmt.Italic ? FontStyle.Italic : 0) | (t.Fmt.Underline ? FontStyle.Underline : 0);
                        using (var f = new Font(t.Fmt.Font ?? "Calibri", Math.Max(1, t.Fmt.Size), style, GraphicsUnit.World))
                        using (var b = new SolidBrush(t.Fmt.Color))
                        {
                            // the machine's font for this name may be wider or narrower than the one the page was laid
                            // out with: the word is fitted to its laid-out width
                            string word = s.TrimEnd(' ');
                            float drawn = g.MeasureString(word, f, PointF.Empty, StringFormat.GenericTypographic).Width;
                            float wanted = Fonts.Width(word, t.Fmt);
                            var state = g.Save();
                            g.TranslateTransform(t.X, t.Y);
                            if (drawn > 0 && wanted > 0) g.ScaleTransform(wanted / drawn, 1);
                            g.DrawString(word, f, b, 0, 0, StringFormat.GenericTypographic);
                            g.Restore(state);
                        }
                        break;
                }
            }
        }

        /// <summary>The pages as pictures at the given resolution (for a preview).</summary>
        internal static List<Bitmap> Pictures(Document d, float dpi)
        {
            var pages = DocLayout.Run(d);
            var list = new List<Bitmap>();
            for (int i = 0; i < pages.Count; i++)
            {
                var p = pages[i];
                var bmp = new Bitmap((int)(p.Size.Width * dpi / 72), (int)(p.Size.Height * dpi / 72));
                using (var g = Graphics.FromImage(bmp))
                {
                    g.Clear(Color.White);
                    g.PageUnit = GraphicsUnit.Pixel;
                    g.ScaleTransform(dpi / 72f, dpi / 72f);
                    Draw(g, p, i + 1, pages.Count);
                }
                list.Add(bmp);
            }
            return list;
        }

        /// <summary>A PrintDocument that prints the document's pages, laid out when printing starts.</summary>
        internal static PrintDocument PrintDocumentOf(Document d, string title)
        {
            List<LaidPage> pages = null;
            int k = 0;
            var pd = new PrintDocument { DocumentName = title ?? "Document" };
            var sz = d.SectionList[0].Page.SizePt;
            pd.DefaultPageSettings.Landscape = d.SectionList[0].Page.Landscape;
            // PaperSize takes hundredths of an inch, so points are multiplied by 100/72. For
            // example, 612 × 792 points gives 850 × 1100. The shorter side always becomes the
            // width, and Landscape turns the sheet.
            pd.DefaultPageSettings.PaperSize = new PaperSize("Document", (int)(Math.Min(sz.Width, sz.Height) * 100 / 72), (int)(Math.Max(sz.Width, sz.Height) * 100 / 72));
            pd.OriginAtMargins = false;
            pd.BeginPrint += (s, e) => { pages = DocLayout.Run(d); k = 0; };
            pd.PrintPage += (s, e) =>
            {
                e.Graphics.PageUnit = GraphicsUnit.Point;
                Draw(e.Graphics, pages[k], k + 1, pages.Count);
                k++;
                e.HasMorePages = k < pages.Count;
            };
            return pd;
        }
    }
}
