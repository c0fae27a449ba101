// Stands in for the .docx and RTF sides of DevExpress.XtraRichEdit (SaveDocument / LoadDocument of OpenXml and Rtf):
// .docx is written and read through the Open XML SDK (DocumentFormat.OpenXml): styles, paragraphs, runs, tables
// (widths, heights, borders, shading), inline and floating pictures, fields, the page (size, orientation, margins)
// and the footer. RTF is written with the same content; a stand-in's RTF also carries the whole document as .docx in
// an ignorable destination, so that RTF passed from a server to a control keeps everything.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using DevExpress.XtraRichEdit.API.Native;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;
using A = DocumentFormat.OpenXml.Drawing;
using Dw = DocumentFormat.OpenXml.Drawing.Wordprocessing;

namespace DevExpress.XtraRichEdit
{
    /// <summary>
    /// Turns the control's Document into RTF or a .docx package, and reads a .docx package back
    /// into a Document. The Document is a flat list of character, picture, field and paragraph-mark
    /// nodes, with cells and tables hung on the marks. RtfWriter walks the nodes once, building the
    /// font and color tables as it goes and opening an RTF group whenever the effective character
    /// format changes; it puts those tables in front of the body and, unless forView is set,
    /// appends a package written by DocxIO.Write. DocxIO.Write writes the styles, the body blocks
    /// and the first section's page and footer. DocxIO.Read replays a package into a DocBuilder and
    /// then sets the page, margins and footer. Read keeps field state in two thread-static fields,
    /// which it resets before it starts.
    /// </summary>
    internal static class RtfWriter
    {
        /// <summary>RTF of a document. forView: for the control's box (as ViewText gives its text: a table row as a
        /// line of its cells, a mark for a picture, no package).</summary>
        internal static string Write(Document d, bool forView, bool gridLines)
        {
            var fonts = new List<string> { d.DefaultFontName };
            var colors = new List<Color> { Color.Black };
            var body = new StringBuilder();
            int Font(string f) { int i = fonts.IndexOf(f); if (i < 0) { fonts.Add(f); i = fonts.Count - 1; } return i; }
            int Col(Color c) { int i = colors.FindIndex(x => x.ToArgb() == c.ToArgb()); if (i < 0) { colors.Add(c); i = colors.Count - 1; } return i + 1; }
            var nodes = d.Nodes;
            Table current = null;
            string openFmt = null;
            void Close() { if (openFmt != null) { body.Append('}'); openFmt = null; } }
            for (int i = 0; i < nodes.Count; i++)
            {
                var n = nodes[i];
                var pn = n as ParaNode ?? d.MarkAt(i);
                if (pn.Cell != null && pn.Cell.Table != current)
                {
                    current = pn.Cell.Table;
                    if (!forView) body.Append(RowDef(current.RowList[0]));
                }
                else if (pn.Cell == null && current != null) current = null;
                bool paraStart = i == 0 || nodes[i - 1] is ParaNode;
                if (paraStart || n is ParaNode) Close();
                if (paraStart)
                {
                    var pf = d.ParagraphFormat(pn);
                    body.Append("\\pard");
                    if (pn.Cell != null && !forView) body.Append("\\intbl");
                    if (forView && pn.Cell != null) pf.Align = ParagraphAlignment.Left;
                    body.Append(pf.Align == ParagraphAlignment.Center ? "\\qc" : pf.Align == ParagraphAlignment.Right ? "\\qr" : pf.Align == ParagraphAlignment.Justify ? "\\qj" : "\\ql");
                    if (pf.Left != 0) body.Append("\\li" + (int)(pf.Left * 20));
                    if (pf.First != 0) body.Append("\\fi" + (int)(pf.First * 20));
                    if (pf.Before != 0) body.Append("\\sb" + (int)(pf.Before * 20));
                    if (pf.After != 0) body.Append("\\sa" + (int)(pf.After * 20));
                    body.Append(' ');
                }
                if (n is ParaNode p)
                {
                    if (p.Cell != null && p.Cell.End == p)
                    {
                        bool lastInRow = p.Cell.Row.LastCell == p.Cell;
                        if (forView)
                        {
                            // cells side by side, three characters apart (Mono's box misplaces text after a tab)
                            body.Append(lastInRow ? "\\par\n" : gridLines ? " | " : "   ");
                        }
                        else
                        {
                            body.Append("\\cell ");
                            if (lastInRow)
                            {
                                body.Append("\\row\n");
                                int ri = p.Cell.Row.Index;
                                if (ri + 1 < p.Cell.Table.RowList.Count) body.Append(RowDef(p.Cell.Table.RowList[ri + 1]));
                            }
                        }
                    }
                    else if (!forView || i < nodes.Count - 1) body.Append("\\par\n");
                    continue;
                }
                var e = d.Effective(d, i);
                string fmt = "\\f" + Font(e.Font) + "\\fs" + (int)Math.Round(e.Size * 2) + (e.Bold ? "\\b" : "") + (e.Italic ? "\\i" : "") + (e.Underline ? "\\ul" : "") + "\\cf" + Col(e.Color);
                if (fmt != openFmt) { Close(); body.Append("{" + fmt + " "); openFmt = fmt; }
                if (n is PictureNode pic)
                {
                    if (forView) body.Append(ViewOf(pic));
                    else
                        body.Append("{\\pict" + (pic.IsJpeg ? "\\jpegblip" : "\\pngblip") + "\\picwgoal" + (int)(pic.Size.Width * 20) + "\\pichgoal" + (int)(pic.Size.Height * 20) + "\n" + BitConverter.ToString(pic.Png).Replace("-", "") + "}");
                }
                else if (n is FieldNode f)
                {
                    // A field is shown as # in the box, and it is written with the fixed result 1
                    // whatever its code is; DevExpress writes the field's own result text.
                    if (forView) body.Append("#");
                    else body.Append("{\\field{\\*\\fldinst " + Escape(f.Code) + "}{\\fldrslt 1}}");
                }
                else if (n.Ch == '\f') body.Append(forView ? "\\par " : "\\page ");
                else if (n.Ch == '\t') body.Append("\\tab ");
                else body.Append(Escape(n.Ch.ToString()));
            }
            Close();
            var sb = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            for (int k = 0; k < fonts.Count; k++) sb.Append("{\\f" + k + "\\fnil " + Escape(fonts[k]) + ";}");
            sb.Append("}\n{\\colortbl ;");
            foreach (var c in colors) sb.Append("\\red" + c.R + "\\green" + c.G + "\\blue" + c.B + ";");
            sb.Append("}\n");
            if (!forView)
            {
                var page = d.SectionList[0].Page.SizePt;
                var m = d.SectionList[0].Margins;
                sb.Append("\\paperw" + (int)(page.Width * 20) + "\\paperh" + (int)(page.Height * 20) + (d.SectionList[0].Page.Landscape ? "\\landscape" : "") +
                    "\\margl" + (int)(m.L * 20) + "\\margr" + (int)(m.R * 20) + "\\margt" + (int)(m.T * 20) + "\\margb" + (int)(m.B * 20) + "\n");
            }
            sb.Append(body);
            if (!forView)
            {
                using (var ms = new MemoryStream())
                {
                    DocxIO.Write(d, ms);
                    sb.Append("{\\*\\" + RtfReader.PackageWord + " " + Convert.ToBase64String(ms.ToArray()) + "}");
                }
            }
            sb.Append("}");
            return sb.ToString();
        }

        /// <summary>What the box shows for a picture (it cannot show pictures): a mark where one stands in the text.</summary>
        private static string ViewOf(PictureNode pic) => pic.PlacedOnPage ? "" : "[Picture]";

        /// <summary>The plain text the control's box shows for a document (a table row as one line of its cells), with
        /// the document position of each of its characters.</summary>
        internal static string ViewText(Document d, bool gridLines, out int[] map)
        {
            var sb = new StringBuilder();
            var mp = new List<int>();
            var nodes = d.Nodes;
            for (int i = 0; i < nodes.Count - 1; i++)
            {
                var n = nodes[i];
                string t;
                if (n is ParaNode p) t = p.Cell != null && p.Cell.End == p && p.Cell.Row.LastCell != p.Cell ? (gridLines ? " | " : "   ") : "\n";
                else if (n is FieldNode) t = "#";
                else if (n is PictureNode pic) t = ViewOf(pic);
                else if (n.Ch == '\f') t = "\n";
                else t = n.Ch.ToString();
                sb.Append(t);
                for (int k = 0; k < t.Length; k++) mp.Add(i);
            }
            map = mp.ToArray();
            return sb.ToString();
        }

        private static string RowDef(TableRow r)
        {
            var sb = new StringBuilder("\\trowd\\trgaph108");
            float x = 0;
            foreach (var c in r.CellList)
            {
                if (c.Borders.Top.LineStyle != BorderLineStyle.None) sb.Append("\\clbrdrt\\brdrs");
                if (c.Borders.Left.LineStyle != BorderLineStyle.None) sb.Append("\\clbrdrl\\brdrs");
                if (c.Borders.Bottom.LineStyle != BorderLineStyle.None) sb.Append("\\clbrdrb\\brdrs");
                if (c.Borders.Right.LineStyle != BorderLineStyle.None) sb.Append("\\clbrdrr\\brdrs");
                x += c.PreferredWidthType == WidthType.Fixed && c.WidthPt > 0 ? c.WidthPt : 468f / r.CellList.Count;
                sb.Append("\\cellx" + (int)(x * 20));
            }
            return sb.Append(' ').ToString();
        }

        private static string Escape(string s)
        {
            var sb = new StringBuilder();
            foreach (char c in s)
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c > 127) sb.Append("\\u" + (short)c + "?");
                else sb.Append(c);
            }
            return sb.ToString();
        }
    }

    internal static class DocxIO
    {
        private const float Emu = 12700f;   // EMU per point

        private static string Hex(Color c) => c.R.ToString("X2") + c.G.ToString("X2") + c.B.ToString("X2");
        private static string Tw(float pt) => ((int)Math.Round(pt * 20)).ToString(CultureInfo.InvariantCulture);
        private static string StyleId(string name) => new string((name ?? "").Where(char.IsLetterOrDigit).ToArray());

        // -------------------------------------------------------------- writing
        internal static void Write(Document d, Stream stream)
        {
            var ms = new MemoryStream();
            using (var wd = WordprocessingDocument.Create(ms, WordprocessingDocumentType.Document))
            {
                var main = wd.AddMainDocumentPart();
                var sp = main.AddNewPart<StyleDefinitionsPart>();
                sp.Styles = Styles(d);
                var body = new W.Body();
                int ids = 1;
                Blocks(d, main, body, ref ids);
                // Only the first section is written, and its page, margins and footer stand for
                // the whole document; DevExpress writes section breaks and properties for each
                // section.
                var sec = d.SectionList[0];
                var sectPr = new W.SectionProperties();
                var footer = sec.EffectiveFooter;
                if (footer != null)
                {
                    var fp = main.AddNewPart<FooterPart>();
                    var f = new W.Footer();
                    Blocks(footer, fp, f, ref ids);
                    fp.Footer = f;
                    sectPr.Append(new W.FooterReference { Type = W.HeaderFooterValues.Default, Id = main.GetIdOfPart(fp) });
                }
                var size = sec.Page.SizePt;
                sectPr.Append(new W.PageSize { Width = (UInt32Value)(uint)Math.Round(size.Width * 20), Height = (UInt32Value)(uint)Math.Round(size.Height * 20), Orient = sec.Page.Landscape ? W.PageOrientationValues.Landscape : W.PageOrientationValues.Portrait });
                var m = sec.Margins;
                sectPr.Append(new W.PageMargin { Top = (int)Math.Round(m.T * 20), Bottom = (int)Math.Round(m.B * 20), Left = (uint)Math.Round(m.L * 20), Right = (uint)Math.Round(m.R * 20), Footer = (uint)Math.Round(m.FooterOffset * 20), Header = (uint)Math.Round(m.HeaderOffset * 20), Gutter = 0 });
                if (sec.DifferentFirstPage) sectPr.Append(new W.TitlePage());
                body.Append(sectPr);
                main.Document = new W.Document(body);
            }
            ms.Position = 0;
            ms.CopyTo(stream);
        }

        private static W.Styles Styles(Document d)
        {
            var styles = new W.Styles();
            styles.Append(new W.DocDefaults(new W.RunPropertiesDefault(new W.RunPropertiesBaseStyle(
                new W.RunFonts { Ascii = d.DefaultFontName, HighAnsi = d.DefaultFontName, ComplexScript = d.DefaultFontName },
                new W.FontSize { Val = ((int)Math.Round(d.DefaultFontSize * 2)).ToString() }))));
            foreach (var s in d.ParagraphStyles)
            {
                var st = new W.Style { Type = W.StyleValues.Paragraph, StyleId = StyleId(s.Name) };
                if (s.Name == "Normal") st.Default = true;
                st.Append(new W.StyleName { Val = s.Name });
                if (s.Parent != null) st.Append(new W.BasedOn { Val = StyleId(s.Parent.Name) });
                var pp = new W.StyleParagraphProperties();
                ParaInto(pp, new ParaProps { Alignment = s.Alignment, LeftIndent = s.EffLeftOwn, RightIndent = s.EffRightOwn, FirstLineIndent = s.EffFirstOwn, SpaceBefore = s.EffBeforeOwn, SpaceAfter = s.EffAfterOwn, LineSpacingMultiplier = s.LineSpacingMultiplier }, null);
                if (pp.HasChildren) st.Append(pp);
                var rp = new W.StyleRunProperties();
                RunInto(rp, s.FontName, s.FontSize, s.Bold, s.Italic, s.Underline, s.ForeColor, s.BackColor, null);
                if (rp.HasChildren) st.Append(rp);
                styles.Append(st);
            }
            foreach (var s in d.CharacterStyles)
            {
                var st = new W.Style { Type = W.StyleValues.Character, StyleId = StyleId(s.Name) };
                st.Append(new W.StyleName { Val = s.Name });
                if (s.Parent != null) st.Append(new W.BasedOn { Val = StyleId(s.Parent.Name) });
                var rp = new W.StyleRunProperties();
                RunInto(rp, s.FontName, s.FontSize, s.Bold, s.Italic, s.Underline, s.ForeColor, s.BackColor, null);
                if (rp.HasChildren) st.Append(rp);
                styles.Append(st);
            }
            return styles;
        }

        private static void RunInto(OpenXmlCompositeElement rp, string font, float? size, bool? bold, bool? italic, UnderlineType? ul, Color? fore, Color? back, CharacterStyle style)
        {
            if (style != null) rp.Append(new W.RunStyle { Val = StyleId(style.Name) });
            if (font != null) rp.Append(new W.RunFonts { Ascii = font, HighAnsi = font, ComplexScript = font });
            if (bold != null) rp.Append(new W.Bold { Val = bold.Value });
            if (italic != null) rp.Append(new W.Italic { Val = italic.Value });
            if (fore != null) rp.Append(new W.Color { Val = Hex(fore.Value) });
            if (size != null) rp.Append(new W.FontSize { Val = ((int)Math.Round(size.Value * 2)).ToString() });
            if (back != null && !back.Value.IsEmpty) rp.Append(new W.Shading { Val = W.ShadingPatternValues.Clear, Fill = Hex(back.Value), Color = "auto" });
            if (ul != null) rp.Append(new W.Underline { Val = ul.Value == UnderlineType.None ? W.UnderlineValues.None : W.UnderlineValues.Single });
        }

        private static void ParaInto(OpenXmlCompositeElement pp, ParaProps p, ParagraphStyle style)
        {
            if (style != null) pp.Append(new W.ParagraphStyleId { Val = StyleId(style.Name) });
            if (p.SpaceBefore != null || p.SpaceAfter != null || p.LineSpacingMultiplier != null)
            {
                var sp = new W.SpacingBetweenLines();
                if (p.SpaceBefore != null) sp.Before = Tw(p.SpaceBefore.Value);
                if (p.SpaceAfter != null) sp.After = Tw(p.SpaceAfter.Value);
                if (p.LineSpacingMultiplier != null) { sp.Line = ((int)(240 * p.LineSpacingMultiplier.Value)).ToString(); sp.LineRule = W.LineSpacingRuleValues.Auto; }
                pp.Append(sp);
            }
            if (p.LeftIndent != null || p.RightIndent != null || p.FirstLineIndent != null)
            {
                var ind = new W.Indentation();
                if (p.LeftIndent != null) ind.Left = Tw(p.LeftIndent.Value);
                if (p.RightIndent != null) ind.Right = Tw(p.RightIndent.Value);
                if (p.FirstLineIndent != null) { if (p.FirstLineIndent.Value >= 0) ind.FirstLine = Tw(p.FirstLineIndent.Value); else ind.Hanging = Tw(-p.FirstLineIndent.Value); }
                pp.Append(ind);
            }
            if (p.Alignment != null)
                pp.Append(new W.Justification { Val = p.Alignment == ParagraphAlignment.Center ? W.JustificationValues.Center : p.Alignment == ParagraphAlignment.Right ? W.JustificationValues.Right : p.Alignment == ParagraphAlignment.Justify ? W.JustificationValues.Both : W.JustificationValues.Left });
        }

        private static bool SameRun(RunProps a, RunProps b) =>
            a.FontName == b.FontName && a.FontSize == b.FontSize && a.Bold == b.Bold && a.Italic == b.Italic && a.Underline == b.Underline &&
            Nullable.Equals(a.ForeColor, b.ForeColor) && Nullable.Equals(a.BackColor, b.BackColor) && a.Style == b.Style;

        private static W.RunProperties RunProps(RunProps r)
        {
            var rp = new W.RunProperties();
            RunInto(rp, r.FontName, r.FontSize, r.Bold, r.Italic, r.Underline, r.ForeColor, r.BackColor, r.Style);
            return rp;
        }

        /// <summary>Writes the paragraphs and tables of a sub-document into a body or footer.</summary>
        private static void Blocks(SubDocument sub, OpenXmlPart part, OpenXmlCompositeElement into, ref int ids)
        {
            foreach (var (start, mark, table) in sub.Blocks().ToList())
                into.Append(table != null ? (OpenXmlElement)TableXml(sub, table, part, ref ids) : ParagraphXml(sub, start, mark, part, ref ids));
        }

        private static W.Paragraph ParagraphXml(SubDocument sub, int s, int mark, OpenXmlPart part, ref int ids)
        {
            var pn = (ParaNode)sub.Nodes[mark];
            var p = new W.Paragraph();
            var pp = new W.ParagraphProperties();
            ParaInto(pp, pn.Para, pn.Para.Style);
            var mrp = new W.ParagraphMarkRunProperties();
            RunInto(mrp, pn.Run.FontName, pn.Run.FontSize, pn.Run.Bold, pn.Run.Italic, pn.Run.Underline, pn.Run.ForeColor, pn.Run.BackColor, null);
            if (mrp.HasChildren) pp.Append(mrp);
            if (pp.HasChildren) p.Append(pp);
            int i = s;
            while (i < mark)
            {
                var n = sub.Nodes[i];
                if (n is PictureNode pic)
                {
                    var ip = AddImage(part, pic.Png, pic.IsJpeg);
                    p.Append(new W.Run(RunProps(n.Run), new W.Drawing(DrawingXml(pic, part.GetIdOfPart(ip), ids++))));
                    i++;
                    continue;
                }
                if (n is FieldNode f)
                {
                    // As in RTF, the field's result is the fixed text 1 rather than the result
                    // DevExpress would write.
                    p.Append(new W.SimpleField(new W.Run(RunProps(n.Run), new W.Text("1"))) { Instruction = " " + f.Code + " " });
                    i++;
                    continue;
                }
                var run = new W.Run(RunProps(n.Run));
                var text = new StringBuilder();
                void FlushText() { if (text.Length > 0) { run.Append(new W.Text(text.ToString()) { Space = SpaceProcessingModeValues.Preserve }); text.Clear(); } }
                int j = i;
                while (j < mark && !(sub.Nodes[j] is PictureNode) && !(sub.Nodes[j] is FieldNode) && SameRun(sub.Nodes[j].Run, n.Run))
                {
                    char c = sub.Nodes[j].Ch;
                    if (c == '\t') { FlushText(); run.Append(new W.TabChar()); }
                    else if (c == '\f') { FlushText(); run.Append(new W.Break { Type = W.BreakValues.Page }); }
                    else text.Append(c);
                    j++;
                }
                FlushText();
                p.Append(run);
                i = j;
            }
            return p;
        }

        private static ImagePart AddImage(OpenXmlPart part, byte[] png, bool jpeg)
        {
            var type = jpeg ? ImagePartType.Jpeg : ImagePartType.Png;
            ImagePart ip = part is MainDocumentPart m ? m.AddImagePart(type) : ((FooterPart)part).AddImagePart(type);
            using (var s = new MemoryStream(png)) ip.FeedData(s);
            return ip;
        }

        private const string NsW = "http://schemas.openxmlformats.org/wordprocessingml/2006/main";
        private const string NsWp = "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing";
        private const string NsA = "http://schemas.openxmlformats.org/drawingml/2006/main";
        private const string NsPic = "http://schemas.openxmlformats.org/drawingml/2006/picture";
        private const string NsR = "http://schemas.openxmlformats.org/officeDocument/2006/relationships";

        private static string DrawingXml(PictureNode pic, string rid, int id)
        {
            long cx = (long)(pic.Size.Width * Emu), cy = (long)(pic.Size.Height * Emu);
            string graphic = "<wp:extent cx=\"" + cx + "\" cy=\"" + cy + "\"/>" + (pic.PlacedOnPage ? "<wp:wrapNone/>" : "") +
                "<wp:docPr id=\"" + id + "\" name=\"Picture " + id + "\"/>" +
                "<a:graphic xmlns:a=\"" + NsA + "\"><a:graphicData uri=\"" + NsPic + "\"><pic:pic xmlns:pic=\"" + NsPic + "\">" +
                "<pic:nvPicPr><pic:cNvPr id=\"" + id + "\" name=\"Picture " + id + "\"/><pic:cNvPicPr/></pic:nvPicPr>" +
                "<pic:blipFill><a:blip r:embed=\"" + rid + "\" xmlns:r=\"" + NsR + "\"/><a:stretch><a:fillRect/></a:stretch></pic:blipFill>" +
                "<pic:spPr><a:xfrm><a:off x=\"0\" y=\"0\"/><a:ext cx=\"" + cx + "\" cy=\"" + cy + "\"/></a:xfrm><a:prstGeom prst=\"rect\"><a:avLst/></a:prstGeom></pic:spPr>" +
                "</pic:pic></a:graphicData></a:graphic>";
            string inner = pic.PlacedOnPage
                ? "<wp:anchor distT=\"0\" distB=\"0\" distL=\"0\" distR=\"0\" simplePos=\"0\" relativeHeight=\"1\" behindDoc=\"1\" locked=\"0\" layoutInCell=\"1\" allowOverlap=\"1\" xmlns:wp=\"" + NsWp + "\">" +
                  "<wp:simplePos x=\"0\" y=\"0\"/><wp:positionH relativeFrom=\"page\"><wp:posOffset>" + (long)(pic.OffsetX * Emu) + "</wp:posOffset></wp:positionH>" +
                  "<wp:positionV relativeFrom=\"page\"><wp:posOffset>" + (long)(pic.OffsetY * Emu) + "</wp:posOffset></wp:positionV>" + graphic + "</wp:anchor>"
                : "<wp:inline distT=\"0\" distB=\"0\" distL=\"0\" distR=\"0\" xmlns:wp=\"" + NsWp + "\">" + graphic + "</wp:inline>";
            // wrapNone must follow extent and effectExtent in an anchor, which the order above keeps
            return "<w:drawing xmlns:w=\"" + NsW + "\">" + inner + "</w:drawing>";
        }

        private static W.Table TableXml(SubDocument sub, Table t, OpenXmlPart part, ref int ids)
        {
            var tbl = new W.Table();
            var tp = new W.TableProperties();
            tp.Append(t.PreferredWidthType == WidthType.Fixed && t.WidthPt > 0
                ? new W.TableWidth { Width = Tw(t.WidthPt), Type = W.TableWidthUnitValues.Dxa }
                : new W.TableWidth { Width = "5000", Type = W.TableWidthUnitValues.Pct });
            tbl.Append(tp);
            int cols = t.RowList.Max(r => r.CellList.Count);
            var grid = new W.TableGrid();
            for (int c = 0; c < cols; c++) grid.Append(new W.GridColumn { Width = Tw(468f / cols) });
            tbl.Append(grid);
            foreach (var r in t.RowList)
            {
                var tr = new W.TableRow();
                float h = r.CellList.Max(c => c.HeightPt);
                if (h > 0)
                    tr.Append(new W.TableRowProperties(new W.TableRowHeight { Val = (UInt32Value)(uint)Math.Round(h * 20), HeightType = r.FirstCell.HeightType == HeightType.Exact ? W.HeightRuleValues.Exact : W.HeightRuleValues.AtLeast }));
                foreach (var c in r.CellList)
                {
                    var tc = new W.TableCell();
                    var pr = new W.TableCellProperties();
                    pr.Append(c.PreferredWidthType == WidthType.Fixed && c.WidthPt > 0
                        ? new W.TableCellWidth { Width = Tw(c.WidthPt), Type = W.TableWidthUnitValues.Dxa }
                        : new W.TableCellWidth { Width = "0", Type = W.TableWidthUnitValues.Auto });
                    if (c == r.LastCell && r.CellList.Count < cols) pr.Append(new W.GridSpan { Val = cols - r.CellList.Count + 1 });
                    var b = new W.TableCellBorders(
                        Border(new W.TopBorder(), c.Borders.Top), Border(new W.LeftBorder(), c.Borders.Left),
                        Border(new W.BottomBorder(), c.Borders.Bottom), Border(new W.RightBorder(), c.Borders.Right));
                    pr.Append(b);
                    if (!c.BackgroundColor.IsEmpty) pr.Append(new W.Shading { Val = W.ShadingPatternValues.Clear, Color = "auto", Fill = Hex(c.BackgroundColor) });
                    pr.Append(new W.TableCellVerticalAlignment { Val = c.VerticalAlignment == TableCellVerticalAlignment.Center ? W.TableVerticalAlignmentValues.Center : c.VerticalAlignment == TableCellVerticalAlignment.Bottom ? W.TableVerticalAlignmentValues.Bottom : W.TableVerticalAlignmentValues.Top });
                    tc.Append(pr);
                    var range = c.Range;
                    int i = range.S, end = range.S + range.L;
                    while (i <= end)
                    {
                        int mark = i;
                        while (!(sub.Nodes[mark] is ParaNode)) mark++;
                        tc.Append(ParagraphXml(sub, i, mark, part, ref ids));
                        i = mark + 1;
                    }
                    tr.Append(tc);
                }
                tbl.Append(tr);
            }
            return tbl;
        }

        private static T Border<T>(T el, TableCellBorder b) where T : W.BorderType
        {
            el.Val = b.LineStyle == BorderLineStyle.None ? W.BorderValues.Nil
                : b.LineStyle == BorderLineStyle.Dashed ? W.BorderValues.Dashed : b.LineStyle == BorderLineStyle.Dotted ? W.BorderValues.Dotted
                : b.LineStyle == BorderLineStyle.Double ? W.BorderValues.Double : W.BorderValues.Single;
            el.Size = (UInt32Value)(uint)Math.Max(2, Math.Round(b.LineThickness * 8));
            el.Color = Hex(b.LineColor.IsEmpty ? Color.Black : b.LineColor);
            el.Space = 0;
            return el;
        }

        // -------------------------------------------------------------- reading
        internal static void Read(Document d, Stream stream)
        {
            fieldCode = null;
            inFieldResult = false;
            var ms = new MemoryStream();
            stream.CopyTo(ms);
            ms.Position = 0;
            using (var wd = WordprocessingDocument.Open(ms, false))
            {
                var main = wd.MainDocumentPart;
                var styles = ReadStyles(d, main.StyleDefinitionsPart?.Styles);
                var b = new DocBuilder(d);
                var body = main.Document.Body;
                ReadBlocks(b, body.ChildElements, main, styles, false);
                b.TrimEnd();
                var sectPr = body.Elements<W.SectionProperties>().LastOrDefault();
                if (sectPr == null) return;
                // Only the last sectPr of the body is read, and it goes into the first section;
                // DevExpress makes a section for each section break.
                var sec = d.SectionList[0];
                var ps = sectPr.GetFirstChild<W.PageSize>();
                if (ps != null)
                {
                    float w = (ps.Width?.Value ?? 12240) / 20f, h = (ps.Height?.Value ?? 15840) / 20f;
                    bool land = ps.Orient != null && ps.Orient.Value == W.PageOrientationValues.Landscape;
                    sec.Page.W = land ? h : w;
                    sec.Page.H = land ? w : h;
                    sec.Page.IsLandscape = land;
                }
                var pm = sectPr.GetFirstChild<W.PageMargin>();
                if (pm != null)
                {
                    if (pm.Top != null) sec.Margins.T = pm.Top.Value / 20f;
                    if (pm.Bottom != null) sec.Margins.B = pm.Bottom.Value / 20f;
                    if (pm.Left != null) sec.Margins.L = pm.Left.Value / 20f;
                    if (pm.Right != null) sec.Margins.R = pm.Right.Value / 20f;
                    // The header offset is not read here, though Write writes it; DevExpress loads
                    // it along with the other margins.
                    if (pm.Footer != null) sec.Margins.FooterOffset = pm.Footer.Value / 20f;
                }
                sec.DifferentFirstPage = sectPr.GetFirstChild<W.TitlePage>() != null;
                // Only the default footer is read. Headers and first-page or even-page footers are
                // dropped, which DevExpress keeps.
                var fr = sectPr.Elements<W.FooterReference>().FirstOrDefault(r => r.Type == null || r.Type.Value == W.HeaderFooterValues.Default);
                if (fr != null && main.GetPartById(fr.Id) is FooterPart fp && fp.Footer != null)
                {
                    var footer = sec.BeginUpdateFooter();
                    var fb = new DocBuilder(footer);
                    ReadBlocks(fb, fp.Footer.ChildElements, fp, styles, false);
                    fb.TrimEnd();
                }
            }
        }

        private static Dictionary<string, StyleBase> ReadStyles(Document d, W.Styles styles)
        {
            var map = new Dictionary<string, StyleBase>();
            if (styles == null) return map;
            var defaults = styles.DocDefaults?.RunPropertiesDefault?.RunPropertiesBaseStyle;
            if (defaults != null)
            {
                var f = defaults.GetFirstChild<W.RunFonts>()?.Ascii?.Value;
                if (f != null) d.DefaultFontName = f;
                var sz = defaults.GetFirstChild<W.FontSize>()?.Val?.Value;
                if (sz != null && float.TryParse(sz, NumberStyles.Float, CultureInfo.InvariantCulture, out float hs)) d.DefaultFontSize = hs / 2f;
            }
            var parents = new List<(StyleBase, string)>();
            foreach (var s in styles.Elements<W.Style>())
            {
                string name = s.StyleName?.Val?.Value ?? s.StyleId?.Value ?? "";
                StyleBase st;
                var rp = new RunProps();
                ReadRun(s.StyleRunProperties, rp, null);
                if (s.Type != null && s.Type.Value == W.StyleValues.Character)
                {
                    var cs = d.CharacterStyles[name] ?? d.CharacterStyles.CreateNew();
                    st = cs;
                }
                else if (s.Type == null || s.Type.Value == W.StyleValues.Paragraph)
                {
                    var ps = d.ParagraphStyles[name] ?? d.ParagraphStyles.CreateNew();
                    var pp = new ParaProps();
                    ReadPara(s.StyleParagraphProperties, pp);
                    ps.Alignment = pp.Alignment;
                    ps.SetOwn(pp);
                    ps.LineSpacingMultiplier = pp.LineSpacingMultiplier;
                    st = ps;
                }
                else continue;
                st.Name = name;
                st.FontName = rp.FontName; st.FontSize = rp.FontSize; st.Bold = rp.Bold; st.Italic = rp.Italic;
                st.Underline = rp.Underline; st.ForeColor = rp.ForeColor; st.BackColor = rp.BackColor;
                if (st is CharacterStyle c) d.CharacterStyles.Add(c); else d.ParagraphStyles.Add((ParagraphStyle)st);
                if (s.StyleId?.Value != null) map[s.StyleId.Value] = st;
                if (s.BasedOn?.Val?.Value != null) parents.Add((st, s.BasedOn.Val.Value));
            }
            foreach (var (st, parent) in parents)
            {
                if (!map.TryGetValue(parent, out var p)) continue;
                if (st is CharacterStyle c && p is CharacterStyle pc) c.Parent = pc;
                else if (st is ParagraphStyle ps && p is ParagraphStyle pp) ps.Parent = pp;
            }
            return map;
        }

        private static void ReadRun(OpenXmlElement rp, RunProps r, Dictionary<string, StyleBase> styles)
        {
            if (rp == null) return;
            foreach (var e in rp.ChildElements)
            {
                switch (e)
                {
                    case W.RunStyle rs: if (styles != null && styles.TryGetValue(rs.Val?.Value ?? "", out var st)) r.Style = st as CharacterStyle; break;
                    case W.RunFonts f: r.FontName = f.Ascii?.Value ?? f.HighAnsi?.Value ?? r.FontName; break;
                    case W.Bold b: r.Bold = b.Val == null || b.Val.Value; break;
                    case W.Italic i: r.Italic = i.Val == null || i.Val.Value; break;
                    // Every underline value other than none is read as Single, and Write writes
                    // Single back; DevExpress keeps kinds such as double or dotted.
                    case W.Underline u: r.Underline = u.Val == null || u.Val.Value != W.UnderlineValues.None ? UnderlineType.Single : UnderlineType.None; break;
                    case W.FontSize fs: if (float.TryParse(fs.Val?.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float hs)) r.FontSize = hs / 2f; break;
                    case W.Color c: if (c.Val?.Value != null && c.Val.Value != "auto") r.ForeColor = ColorTranslator.FromHtml("#" + c.Val.Value); break;
                    case W.Shading sh: if (sh.Fill?.Value != null && sh.Fill.Value != "auto") r.BackColor = ColorTranslator.FromHtml("#" + sh.Fill.Value); break;
                }
            }
        }

        private static float? TwipsOf(StringValue v) =>
            v?.Value != null && float.TryParse(v.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float t) ? t / 20f : (float?)null;

        private static void ReadPara(OpenXmlElement pp, ParaProps p)
        {
            if (pp == null) return;
            var jc = pp.GetFirstChild<W.Justification>();
            if (jc?.Val != null)
            {
                var v = jc.Val.Value;
                p.Alignment = v == W.JustificationValues.Center ? ParagraphAlignment.Center : v == W.JustificationValues.Right || v == W.JustificationValues.End ? ParagraphAlignment.Right
                    : v == W.JustificationValues.Both ? ParagraphAlignment.Justify : ParagraphAlignment.Left;
            }
            var ind = pp.GetFirstChild<W.Indentation>();
            if (ind != null)
            {
                p.LeftIndent = TwipsOf(ind.Left) ?? TwipsOf(ind.Start) ?? p.LeftIndent;
                p.RightIndent = TwipsOf(ind.Right) ?? TwipsOf(ind.End) ?? p.RightIndent;
                if (TwipsOf(ind.FirstLine) is float fl) p.FirstLineIndent = fl;
                if (TwipsOf(ind.Hanging) is float hg) p.FirstLineIndent = -hg;
            }
            var sp = pp.GetFirstChild<W.SpacingBetweenLines>();
            if (sp != null)
            {
                p.SpaceBefore = TwipsOf(sp.Before) ?? p.SpaceBefore;
                p.SpaceAfter = TwipsOf(sp.After) ?? p.SpaceAfter;
                // Line spacing is read only under the auto rule, as a multiple of 240. Exact and
                // at-least spacing are ignored here, while DevExpress keeps them.
                if (sp.Line?.Value != null && (sp.LineRule == null || sp.LineRule.Value == W.LineSpacingRuleValues.Auto) && float.TryParse(sp.Line.Value, out float l)) p.LineSpacingMultiplier = l / 240f;
            }
        }

        private static void ReadBlocks(DocBuilder b, OpenXmlElementList elements, OpenXmlPart part, Dictionary<string, StyleBase> styles, bool inTable)
        {
            foreach (var e in elements)
            {
                if (e is W.Paragraph p) ReadParagraph(b, p, part, styles, true);
                else if (e is W.Table t)
                {
                    // A table inside a cell is flattened into its paragraphs within that cell;
                    // DevExpress keeps nested tables.
                    if (inTable) { foreach (var para in t.Descendants<W.Paragraph>()) ReadParagraph(b, para, part, styles, true); continue; }
                    ReadTable(b, t, part, styles);
                }
                else if (e is W.SdtBlock sdt && sdt.SdtContentBlock != null) ReadBlocks(b, sdt.SdtContentBlock.ChildElements, part, styles, inTable);
            }
        }

        /// <summary>Reads a paragraph: its runs, then its mark (ending it, or, last in a cell, formatting the cell's
        /// own end mark).</summary>
        private static void ReadParagraph(DocBuilder b, W.Paragraph p, OpenXmlPart part, Dictionary<string, StyleBase> styles, bool end)
        {
            var pp = new ParaProps();
            ReadPara(p.ParagraphProperties, pp);
            var sid = p.ParagraphProperties?.ParagraphStyleId?.Val?.Value;
            if (sid != null && styles.TryGetValue(sid, out var st)) pp.Style = st as ParagraphStyle;
            var markRun = new RunProps();
            ReadRun(p.ParagraphProperties?.ParagraphMarkRunProperties, markRun, styles);
            ReadInline(b, p.ChildElements, part, styles, pp, markRun);
            if (end) b.Paragraph(pp, markRun); else b.SetParagraph(pp, markRun);
        }

        [ThreadStatic] private static string fieldCode;
        [ThreadStatic] private static bool inFieldResult;

        private static void ReadInline(DocBuilder b, OpenXmlElementList kids, OpenXmlPart part, Dictionary<string, StyleBase> styles, ParaProps pp, RunProps markRun)
        {
            foreach (var e in kids)
            {
                switch (e)
                {
                    case W.Run r:
                        {
                            var rp = new RunProps();
                            ReadRun(r.RunProperties, rp, styles);
                            foreach (var c in r.ChildElements)
                            {
                                switch (c)
                                {
                                    case W.FieldChar fc:
                                        if (fc.FieldCharType?.Value == W.FieldCharValues.Begin) { fieldCode = ""; inFieldResult = false; }
                                        else if (fc.FieldCharType?.Value == W.FieldCharValues.Separate) { if (fieldCode != null) b.Add(new FieldNode(rp, fieldCode)); fieldCode = null; inFieldResult = true; }
                                        else if (fc.FieldCharType?.Value == W.FieldCharValues.End) { if (fieldCode != null) b.Add(new FieldNode(rp, fieldCode)); fieldCode = null; inFieldResult = false; }
                                        break;
                                    case W.FieldCode code: if (fieldCode != null) fieldCode += code.Text; break;
                                    // Text, tabs and breaks in a field's result are dropped, so a
                                    // field loads as its code alone; DevExpress keeps the result
                                    // text.
                                    case W.Text t: if (!inFieldResult) b.Text(t.Text, rp); break;
                                    case W.TabChar _: if (!inFieldResult) b.Text("\t", rp); break;
                                    case W.Break br:
                                        if (inFieldResult) break;
                                        if (br.Type?.Value == W.BreakValues.Page) b.Text("\f", rp); else b.Paragraph(pp, markRun);
                                        break;
                                    case W.Drawing dr: ReadDrawing(b, dr, part, rp); break;
                                }
                            }
                            break;
                        }
                    case W.SimpleField sf:
                        {
                            var rp = new RunProps();
                            ReadRun(sf.Descendants<W.RunProperties>().FirstOrDefault(), rp, styles);
                            b.Add(new FieldNode(rp, sf.Instruction?.Value ?? ""));
                            break;
                        }
                    case W.Hyperlink _:
                    case W.SdtRun _:
                    case W.InsertedRun _:
                        ReadInline(b, e is W.SdtRun sr ? sr.SdtContentRun?.ChildElements ?? e.ChildElements : e.ChildElements, part, styles, pp, markRun);
                        break;
                }
            }
        }

        private static void ReadDrawing(DocBuilder b, W.Drawing dr, OpenXmlPart part, RunProps rp)
        {
            var blip = dr.Descendants<A.Blip>().FirstOrDefault();
            if (blip?.Embed?.Value == null) return;
            if (!(part.GetPartById(blip.Embed.Value) is ImagePart ip)) return;
            byte[] bytes;
            using (var s = ip.GetStream()) { var m = new MemoryStream(); s.CopyTo(m); bytes = m.ToArray(); }
            Image img;
            try { img = Image.FromStream(new MemoryStream(bytes)); } catch (ArgumentException) { return; }
            bool pngOrJpeg = bytes.Length > 3 && (bytes[0] == 0x89 && bytes[1] == (byte)'P' || bytes[0] == 0xFF && bytes[1] == 0xD8);
            var n = pngOrJpeg ? new PictureNode(rp, bytes, PictureNode.SizeOf(img)) : new PictureNode(rp, img);
            var ext = dr.Descendants<Dw.Extent>().FirstOrDefault();
            if (ext?.Cx != null && ext.Cy != null) n.Size = new SizeF(ext.Cx.Value / Emu, ext.Cy.Value / Emu);
            var anchor = dr.Descendants<Dw.Anchor>().FirstOrDefault();
            if (anchor != null)
            {
                n.Floating = true;
                n.Positioned = true;
                float Off(OpenXmlElement pos) => pos?.Descendants<Dw.PositionOffset>().FirstOrDefault() is var po && po != null && long.TryParse(po.Text, out long v) ? v / Emu : 0;
                n.OffsetX = Off(anchor.GetFirstChild<Dw.HorizontalPosition>());
                n.OffsetY = Off(anchor.GetFirstChild<Dw.VerticalPosition>());
            }
            b.Add(n);
        }

        private static void ReadTable(DocBuilder b, W.Table t, OpenXmlPart part, Dictionary<string, StyleBase> styles)
        {
            var rows = t.Elements<W.TableRow>().ToList();
            if (rows.Count == 0) return;
            var counts = rows.Select(r => Math.Max(1, r.Elements<W.TableCell>().Count())).ToList();
            var table = b.Table(counts);
            var tw = t.GetFirstChild<W.TableProperties>()?.TableWidth;
            if (tw?.Type?.Value == W.TableWidthUnitValues.Dxa && TwipsOf(tw.Width) is float w) { table.WidthPt = w; table.PreferredWidthType = WidthType.Fixed; }
            for (int r = 0; r < rows.Count; r++)
            {
                var trh = rows[r].TableRowProperties?.GetFirstChild<W.TableRowHeight>();
                var cells = rows[r].Elements<W.TableCell>().ToList();
                for (int c = 0; c < cells.Count; c++)
                {
                    var cell = table[r, c];
                    var pr = cells[c].TableCellProperties;
                    if (trh?.Val != null) { cell.HeightPt = trh.Val.Value / 20f; cell.HeightType = trh.HeightType?.Value == W.HeightRuleValues.Exact ? HeightType.Exact : HeightType.AtLeast; }
                    var cw = pr?.TableCellWidth;
                    if (cw?.Type?.Value == W.TableWidthUnitValues.Dxa && TwipsOf(cw.Width) is float cwv) { cell.WidthPt = cwv; cell.PreferredWidthType = WidthType.Fixed; }
                    var sh = pr?.Shading?.Fill?.Value;
                    if (sh != null && sh != "auto") cell.BackgroundColor = ColorTranslator.FromHtml("#" + sh);
                    var va = pr?.TableCellVerticalAlignment?.Val;
                    if (va != null) cell.VerticalAlignment = va.Value == W.TableVerticalAlignmentValues.Center ? TableCellVerticalAlignment.Center : va.Value == W.TableVerticalAlignmentValues.Bottom ? TableCellVerticalAlignment.Bottom : TableCellVerticalAlignment.Top;
                    var bd = pr?.TableCellBorders;
                    if (bd != null)
                    {
                        ReadBorder(bd.TopBorder, cell.Borders.Top);
                        ReadBorder(bd.BottomBorder, cell.Borders.Bottom);
                        ReadBorder(bd.LeftBorder ?? (W.BorderType)bd.StartBorder, cell.Borders.Left);
                        ReadBorder(bd.RightBorder ?? (W.BorderType)bd.EndBorder, cell.Borders.Right);
                    }
                    b.EnterCell(cell);
                    var blocks = cells[c].ChildElements.Where(x => x is W.Paragraph || x is W.Table).ToList();
                    for (int k = 0; k < blocks.Count; k++)
                    {
                        if (blocks[k] is W.Paragraph para) ReadParagraph(b, para, part, styles, k < blocks.Count - 1);
                        else foreach (var inner in blocks[k].Descendants<W.Paragraph>()) ReadParagraph(b, inner, part, styles, true);
                    }
                }
            }
            b.LeaveTable(table);
        }

        private static void ReadBorder(W.BorderType bt, TableCellBorder to)
        {
            if (bt?.Val == null) return;
            var v = bt.Val.Value;
            to.LineStyle = v == W.BorderValues.Nil || v == W.BorderValues.None ? BorderLineStyle.None : v == W.BorderValues.Dashed ? BorderLineStyle.Dashed
                : v == W.BorderValues.Dotted ? BorderLineStyle.Dotted : v == W.BorderValues.Double ? BorderLineStyle.Double : BorderLineStyle.Single;
            if (bt.Color?.Value != null && bt.Color.Value != "auto") to.LineColor = ColorTranslator.FromHtml("#" + bt.Color.Value);
            if (bt.Size?.Value != null) to.LineThickness = bt.Size.Value / 8f;
        }
    }
}
