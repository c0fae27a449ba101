// Stands in for the import side of DevExpress.XtraRichEdit (LoadDocument): an HTML importer for the subset the suite's
// own help and guide-sheet pages use (paragraphs and divs, headings, bold/italic/underline, lists, line breaks,
// images, and tables: a table with a row of two or more cells becomes a document table, a layout table of one-cell
// rows becomes plain paragraphs), and an RTF reader (paragraphs, character formatting, tables, pictures, fields).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using DevExpress.XtraRichEdit.API.Native;

namespace DevExpress.XtraRichEdit
{
    /// <summary>Writes paragraphs, runs, pictures, fields and tables into a sub-document at a moving position.</summary>
    internal sealed class DocBuilder
    {
        internal readonly SubDocument Doc;
        internal int Pos;
        internal DocBuilder(SubDocument d) { Doc = d; Pos = 0; }

        internal bool AtParagraphStart => Pos == 0 || Doc.Nodes[Pos - 1] is ParaNode;

        internal void Text(string s, RunProps run)
        {
            foreach (char c in s)
            {
                if (c == '\r' || c == '\n') { Paragraph(null, run); continue; }
                Doc.Nodes.Insert(Pos++, new Node(c, run.Clone()));
            }
        }

        internal void Add(Node n) => Doc.Nodes.Insert(Pos++, n);

        /// <summary>Ends the current paragraph with these properties (in a table cell, the mark stays in the cell).</summary>
        internal void Paragraph(ParaProps para, RunProps run)
        {
            var mark = Doc.MarkAt(Pos);
            Doc.Nodes.Insert(Pos++, new ParaNode(run?.Clone(), para?.Clone() ?? mark.Para.Clone(), mark.Cell));
        }

        /// <summary>Sets the properties of the paragraph that holds the position (its mark is further on).</summary>
        internal void SetParagraph(ParaProps para, RunProps run)
        {
            var m = Doc.MarkAt(Pos);
            if (para != null) m.Para = para.Clone();
            if (run != null) m.Run = run.Clone();
        }

        /// <summary>Starts a table at the position with rows of the given cell counts; returns it.</summary>
        internal Table Table(IList<int> cellsPerRow)
        {
            var t = Doc.Tables.Create(new DocumentPosition(Pos), 1, Math.Max(1, cellsPerRow[0]));
            for (int r = 1; r < cellsPerRow.Count; r++)
            {
                var row = t.Rows.InsertAfter(r - 1);
                while (row.CellList.Count < cellsPerRow[r]) row.Cells.Append();
                while (row.CellList.Count > Math.Max(1, cellsPerRow[r]))
                {
                    var c = row.CellList[row.CellList.Count - 1];
                    Doc.Nodes.Remove(c.End);
                    row.CellList.Remove(c);
                }
            }
            return t;
        }

        internal void EnterCell(TableCell c) => Pos = c.Range.S;
        internal void LeaveTable(Table t) => Pos = Doc.IndexOf(t.LastRow.LastCell.End) + 1;

        /// <summary>Drops an empty last paragraph left after the content (a document always ends in one).</summary>
        internal void TrimEnd()
        {
            var n = Doc.Nodes;
            if (n.Count >= 2 && n[n.Count - 2] is ParaNode p && p.Cell == null && !(n.Count >= 3 && n[n.Count - 3] is ParaNode q && q.Cell != null))
                n.RemoveAt(n.Count - 1);
        }
    }

    internal static class HtmlImporter
    {
        private sealed class El
        {
            internal string Tag;
            internal Dictionary<string, string> Attr = new Dictionary<string, string>();
            internal List<El> Kids = new List<El>();
            internal string Text;
            internal El Parent;
            internal string A(string n) => Attr.TryGetValue(n, out var v) ? v : null;
        }

        private static readonly HashSet<string> Void = new HashSet<string> { "br", "img", "meta", "link", "hr", "input", "col", "base", "area", "wbr" };
        private static readonly HashSet<string> Skip = new HashSet<string> { "head", "style", "script", "title", "noscript" };
        private static readonly HashSet<string> Blocks = new HashSet<string>
            { "p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "li", "ul", "ol", "table", "tr", "td", "th", "blockquote", "pre", "center", "dl", "dt", "dd", "caption", "section", "article", "header", "footer" };
        private static readonly Regex Tok = new Regex(@"<!--.*?-->|<![^>]*>|<\?[^>]*>|<(/?)([a-zA-Z][a-zA-Z0-9]*)([^>]*)>|[^<]+|<", RegexOptions.Singleline);
        private static readonly Regex AttrRe = new Regex(@"([a-zA-Z_:][-a-zA-Z0-9_:.]*)\s*(?:=\s*(?:""([^""]*)""|'([^']*)'|([^\s""'>]+)))?");

        private static El Parse(string html)
        {
            var root = new El { Tag = "#root" };
            var cur = root;
            foreach (Match m in Tok.Matches(html))
            {
                if (m.Value.StartsWith("<!") || m.Value.StartsWith("<?")) continue;
                if (!m.Groups[2].Success) { if (m.Value.Length > 0) cur.Kids.Add(new El { Text = m.Value, Parent = cur }); continue; }
                string tag = m.Groups[2].Value.ToLowerInvariant();
                if (m.Groups[1].Value == "/")
                {
                    var e = cur;
                    while (e != null && e.Tag != tag) e = e.Parent;
                    if (e != null && e.Parent != null) cur = e.Parent;
                    continue;
                }
                // an open p, li, td/th or tr ends where a sibling of its kind starts
                if (tag == "p" || tag == "li" || tag == "td" || tag == "th" || tag == "tr")
                {
                    var stopAt = tag == "li" ? new[] { "ul", "ol" } : tag == "p" ? new[] { "td", "th", "div", "li", "body" } : tag == "tr" ? new[] { "table" } : new[] { "tr", "table" };
                    var e = cur;
                    while (e != null && e.Tag != "#root" && !stopAt.Contains(e.Tag))
                    {
                        if (e.Tag == tag || tag == "tr" && (e.Tag == "td" || e.Tag == "th") || (tag == "td" || tag == "th") && (e.Tag == "td" || e.Tag == "th")) { cur = e.Parent; break; }
                        e = e.Parent;
                    }
                }
                var el = new El { Tag = tag, Parent = cur };
                foreach (Match a in AttrRe.Matches(m.Groups[3].Value))
                    el.Attr[a.Groups[1].Value.ToLowerInvariant()] = WebUtility.HtmlDecode(a.Groups[2].Success ? a.Groups[2].Value : a.Groups[3].Success ? a.Groups[3].Value : a.Groups[4].Value);
                cur.Kids.Add(el);
                if (!Void.Contains(tag) && !m.Groups[3].Value.TrimEnd().EndsWith("/")) cur = el;
            }
            return root;
        }

        /// <summary>Reads HTML into the document; pictures are sized at dpi pixels to the inch.</summary>
        internal static void Read(Document d, string html, string folder, int dpi)
        {
            var root = Parse(html ?? "");
            var w = new Walker { B = new DocBuilder(d), Folder = folder, PointsPerPixel = 72f / (dpi > 0 ? dpi : 96) };
            w.ReadStyleSheets(root);
            var run = new RunProps();
            var para = new ParaProps();
            w.Rule("body", run, ref para);
            w.Walk(root, run, para, false);
            if (!w.B.AtParagraphStart) w.B.SetParagraph(w.LastPara, null);
            w.B.TrimEnd();
            w.B.TrimEnd();
        }

        private sealed class Walker
        {
            internal DocBuilder B;
            internal string Folder;
            internal float PointsPerPixel = 0.75f;
            internal ParaProps LastPara = new ParaProps();
            private bool pendingSpace;

            private readonly Dictionary<string, string> rules = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

            /// <summary>Collects the rules of the page's style sheets (linked files that exist, and style elements):
            /// selectors of a tag, a class or a tag with a class.</summary>
            internal void ReadStyleSheets(El root)
            {
                var css = new StringBuilder();
                void Find(El e)
                {
                    if (e.Tag == "style") foreach (var k in e.Kids) if (k.Tag == null) css.Append(k.Text).Append('\n');
                    if (e.Tag == "link" && (e.A("rel") ?? "").ToLowerInvariant().Contains("stylesheet") && LocalFile(e.A("href")) is string f)
                        css.Append(File.ReadAllText(f)).Append('\n');
                    foreach (var k in e.Kids) Find(k);
                }
                Find(root);
                string text = Regex.Replace(css.ToString(), @"/\*.*?\*/", "", RegexOptions.Singleline);
                foreach (Match m in Regex.Matches(text, @"([^{}]+)\{([^}]*)\}"))
                    foreach (var sel in m.Groups[1].Value.Split(','))
                    {
                        string key = sel.Trim();
                        if (key.Length == 0 || key.Contains(" ") || key.Contains(":") || key.Contains(">")) continue;
                        rules[key] = rules.TryGetValue(key, out var old) ? old + ";" + m.Groups[2].Value : m.Groups[2].Value;
                    }
            }

            /// <summary>Applies the style-sheet rule of a selector, if there is one.</summary>
            internal void Rule(string selector, RunProps r, ref ParaProps p)
            {
                if (rules.TryGetValue(selector, out var decl)) Style(decl, r, ref p);
            }

            /// <summary>The local file a page's link or picture points to (relative to the page's folder).</summary>
            private string LocalFile(string src)
            {
                if (string.IsNullOrEmpty(src)) return null;
                string path = src;
                if (src.StartsWith("file:", StringComparison.OrdinalIgnoreCase)) { try { path = new Uri(src).LocalPath; } catch (UriFormatException) { } }
                var tries = new[] { path, Path.Combine(Folder ?? "", path), Path.Combine(Folder ?? "", path.Replace('\\', '/')), path.Replace('\\', '/') };
                return tries.FirstOrDefault(f => { try { return File.Exists(f); } catch (ArgumentException) { return false; } });
            }

            private void Break(ParaProps para, RunProps run)
            {
                if (B.AtParagraphStart) return;
                B.Paragraph(para, run);
                pendingSpace = false;
            }

            internal void Walk(El e, RunProps run, ParaProps para, bool inTable)
            {
                foreach (var k in e.Kids) Node(k, run, para, inTable);
            }

            private void Node(El e, RunProps run, ParaProps para, bool inTable)
            {
                if (e.Tag == null)
                {
                    string t = WebUtility.HtmlDecode(Regex.Replace(e.Text, @"[ \t\r\n\f]+", " "));
                    if (t.Length == 0) return;
                    if (B.AtParagraphStart) t = t.TrimStart(' ');
                    else if (pendingSpace && !t.StartsWith(" ")) t = " " + t;
                    pendingSpace = t.EndsWith(" ");
                    t = t.TrimEnd(' ');
                    if (t.Length == 0) return;
                    B.Text(t, run);
                    LastPara = para;
                    return;
                }
                if (Skip.Contains(e.Tag)) return;
                var r = run.Clone();
                var p = para;
                switch (e.Tag)
                {
                    case "b": case "strong": r.Bold = true; break;
                    case "i": case "em": r.Italic = true; break;
                    case "u": r.Underline = UnderlineType.Single; break;
                    case "h1": r.Bold = true; r.FontSize = 24; break;
                    case "h2": r.Bold = true; r.FontSize = 18; break;
                    case "h3": r.Bold = true; r.FontSize = 14; break;
                    case "h4": r.Bold = true; r.FontSize = 12; break;
                    case "h5": r.Bold = true; r.FontSize = 10; break;
                    case "h6": r.Bold = true; r.FontSize = 8; break;
                    case "center": p = p.Clone(); p.Alignment = ParagraphAlignment.Center; break;
                    case "font":
                        if (e.A("face") != null) r.FontName = e.A("face").Split(',')[0].Trim();
                        if (Color(e.A("color")) is Color fc) r.ForeColor = fc;
                        break;
                    case "br":
                        B.Paragraph(para, run);
                        pendingSpace = false;
                        return;
                    case "img":
                        Picture(e, run);
                        return;
                    case "table":
                        if (!inTable && RealTable(e, run, para)) return;
                        break;
                }
                string cls = (e.A("class") ?? "").ToLowerInvariant();
                if (cls.Contains("bold")) r.Bold = true;
                Rule(e.Tag, r, ref p);
                foreach (var c in cls.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)) { Rule("." + c, r, ref p); Rule(e.Tag + "." + c, r, ref p); }
                if (Blocks.Contains(e.Tag))
                {
                    if (cls.Contains("center") || (e.A("align") ?? "").ToLowerInvariant() == "center") { p = p.Clone(); p.Alignment = ParagraphAlignment.Center; }
                    else if ((e.A("align") ?? "").ToLowerInvariant() == "right") { p = p.Clone(); p.Alignment = ParagraphAlignment.Right; }
                    if (e.Tag == "li") { p = p.Clone(); p.LeftIndent = (p.LeftIndent ?? 0) + 18; }
                    if (e.Tag.Length == 2 && e.Tag[0] == 'h' && char.IsDigit(e.Tag[1])) { p = p.Clone(); p.SpaceBefore = 6; p.SpaceAfter = 6; }
                }
                Style(e.A("style"), r, ref p);
                if (Blocks.Contains(e.Tag))
                {
                    Break(LastPara, run);
                    if (e.Tag == "li") B.Text("\u2022 ", r);
                    LastPara = p;
                    Walk(e, r, p, inTable);
                    Break(p, run);
                    LastPara = para;
                }
                else Walk(e, r, p, inTable);
            }

            private static Color? Color(string v)
            {
                if (string.IsNullOrEmpty(v)) return null;
                try { return ColorTranslator.FromHtml(v.Trim()); } catch (Exception) { return null; }
            }

            internal static void Style(string css, RunProps r, ref ParaProps p)
            {
                if (string.IsNullOrEmpty(css)) return;
                foreach (var decl in css.Split(';'))
                {
                    var kv = decl.Split(new[] { ':' }, 2);
                    if (kv.Length < 2) continue;
                    string k = kv[0].Trim().ToLowerInvariant(), v = kv[1].Trim().ToLowerInvariant();
                    switch (k)
                    {
                        case "font-weight": r.Bold = v == "bold" || v == "bolder" || (int.TryParse(v, out int wgt) && wgt >= 600); break;
                        case "font-style": r.Italic = v == "italic"; break;
                        case "text-decoration": if (v.Contains("underline")) r.Underline = UnderlineType.Single; break;
                        case "color": if (Color(v) is Color c) r.ForeColor = c; break;
                        case "font-family": r.FontName = kv[1].Split(',')[0].Trim().Trim('"', '\''); break;
                        case "font-size":
                            {
                                var m = Regex.Match(v, @"^([0-9.]+)\s*(pt|px|em|rem|%)?$");
                                if (m.Success && float.TryParse(m.Groups[1].Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float sz))
                                {
                                    string u = m.Groups[2].Value;
                                    r.FontSize = u == "px" || u == "" ? sz * 0.75f : u == "em" || u == "rem" ? (r.FontSize ?? 12) * sz : u == "%" ? (r.FontSize ?? 12) * sz / 100f : sz;
                                }
                                break;
                            }
                        case "text-align":
                            p = p.Clone();
                            p.Alignment = v == "center" ? ParagraphAlignment.Center : v == "right" ? ParagraphAlignment.Right : v == "justify" ? ParagraphAlignment.Justify : ParagraphAlignment.Left;
                            break;
                    }
                }
            }

            private void Picture(El e, RunProps run)
            {
                string file = LocalFile(e.A("src"));
                if (file == null) return;
                Image img;
                try { img = Image.FromStream(new MemoryStream(File.ReadAllBytes(file))); }
                catch (ArgumentException) { return; }
                var n = new PictureNode(run.Clone(), img);
                n.Size = new SizeF(img.Width * PointsPerPixel, img.Height * PointsPerPixel);
                if (float.TryParse(e.A("width"), NumberStyles.Float, CultureInfo.InvariantCulture, out float w) && w > 0)
                {
                    float h = float.TryParse(e.A("height"), NumberStyles.Float, CultureInfo.InvariantCulture, out float hh) && hh > 0 ? hh : w * img.Height / img.Width;
                    n.Size = new SizeF(w * PointsPerPixel, h * PointsPerPixel);
                }
                B.Add(n);
                pendingSpace = false;
            }

            private static IEnumerable<El> Rows(El table)
            {
                foreach (var k in table.Kids)
                {
                    if (k.Tag == "tr") yield return k;
                    else if (k.Tag == "tbody" || k.Tag == "thead" || k.Tag == "tfoot") foreach (var r in k.Kids.Where(x => x.Tag == "tr")) yield return r;
                }
            }

            /// <summary>Makes a document table of an HTML table with a row of two or more cells; false (nothing done)
            /// for a layout table of one-cell rows.</summary>
            private bool RealTable(El e, RunProps run, ParaProps para)
            {
                var rows = Rows(e).Select(r => r.Kids.Where(c => c.Tag == "td" || c.Tag == "th").ToList()).Where(r => r.Count > 0).ToList();
                if (rows.Count == 0 || rows.Max(r => r.Count) < 2) return false;
                Break(LastPara, run);
                var t = B.Table(rows.Select(r => r.Count).ToList());
                bool border = int.TryParse(e.A("border"), out int bw) && bw > 0;
                for (int ri = 0; ri < rows.Count; ri++)
                {
                    for (int ci = 0; ci < rows[ri].Count; ci++)
                    {
                        var cell = t[ri, ci];
                        var src = rows[ri][ci];
                        foreach (var b in cell.Borders.All) b.LineStyle = border ? BorderLineStyle.Single : BorderLineStyle.None;
                        if (Color(src.A("bgcolor")) is Color bg) cell.BackgroundColor = bg;
                        B.EnterCell(cell);
                        var r = run.Clone();
                        if (src.Tag == "th") r.Bold = true;
                        LastPara = para;
                        Walk(src, r, para, true);
                        if (!B.AtParagraphStart) B.SetParagraph(LastPara, null);
                        else if (B.Pos > 0 && B.Doc.Nodes[B.Pos - 1] is ParaNode pm && pm.Cell == cell && B.Pos == B.Doc.IndexOf(cell.End))
                        {
                            // an empty paragraph left at the end of the cell: the last paragraph's mark gives way to the
                            // cell's own end mark, which takes its formatting
                            cell.End.Para = pm.Para;
                            cell.End.Run = pm.Run;
                            B.Doc.Nodes.RemoveAt(B.Pos - 1);
                            B.Pos--;
                        }
                    }
                }
                B.LeaveTable(t);
                LastPara = para;
                return true;
            }
        }
    }

    /// <summary>Reads RTF: the document a stand-in wrote (kept whole inside it) or, for other RTF, its paragraphs,
    /// character and paragraph formatting, tables, pictures and fields.</summary>
    internal static class RtfReader
    {
        internal const string PackageWord = "dxstandindocx";

        private sealed class State
        {
            internal RunProps Run = new RunProps();
            internal ParaProps Para = new ParaProps();
            internal string Dest;
            internal bool InTable;
            internal State Clone() => new State { Run = Run.Clone(), Para = Para.Clone(), Dest = Dest, InTable = InTable };
        }

        internal static void Read(Document d, string rtf)
        {
            rtf = rtf ?? "";
            int pk = rtf.IndexOf("{\\*\\" + PackageWord + " ", StringComparison.Ordinal);
            if (pk >= 0)
            {
                int s = pk + PackageWord.Length + 5, e = rtf.IndexOf('}', s);
                DocxIO.Read(d, new MemoryStream(Convert.FromBase64String(rtf.Substring(s, e - s).Trim())));
                return;
            }
            var b = new DocBuilder(d);
            var fonts = new Dictionary<int, string>();
            var colors = new List<Color>();
            var st = new State();
            var stack = new Stack<State>();
            var sb = new StringBuilder();
            Table table = null;
            int row = -1, col = -1;
            bool cellEnded = false, rowEnded = true;
            int curFont = 0, uc = 1, skipChars = 0, cr = 0, cg = 0, cbl = 0;
            var hex = new StringBuilder();
            float picW = 0, picH = 0;
            string fieldCode = null;

            void EnsureCell()
            {
                if (!st.InTable)
                {
                    if (table != null) { b.LeaveTable(table); table = null; }
                    return;
                }
                if (table == null) { table = b.Table(new[] { 1 }); row = 0; col = 0; rowEnded = false; cellEnded = false; b.EnterCell(table[0, 0]); return; }
                if (rowEnded)
                {
                    table.Rows.InsertAfter(row);
                    row++;
                    col = 0;
                    rowEnded = false; cellEnded = false;
                    b.EnterCell(table[row, 0]);
                }
                else if (cellEnded)
                {
                    col++;
                    if (col >= table.RowList[row].CellList.Count) table.RowList[row].Cells.Append();
                    cellEnded = false;
                    b.EnterCell(table[row, col]);
                }
            }
            void Flush()
            {
                if (sb.Length == 0) return;
                if (st.Dest == null) { EnsureCell(); b.Text(sb.ToString(), st.Run); }
                else if (st.Dest == "fonttbl") { var name = sb.ToString().TrimEnd(';').Trim(); if (name.Length > 0) fonts[curFont] = name; }
                else if (st.Dest == "fldinst") fieldCode = (fieldCode ?? "") + sb;
                else if (st.Dest == "pict") hex.Append(sb);
                sb.Clear();
            }

            int i = 0;
            while (i < rtf.Length)
            {
                char c = rtf[i];
                if (skipChars > 0 && c != '{' && c != '}' && c != '\\') { skipChars--; i++; continue; }
                if (c == '{') { Flush(); stack.Push(st.Clone()); i++; continue; }
                if (c == '}')
                {
                    Flush();
                    if (st.Dest == "pict" && hex.Length > 0)
                    {
                        try
                        {
                            var bytes = new byte[hex.Length / 2];
                            for (int k = 0; k < bytes.Length; k++) bytes[k] = Convert.ToByte(hex.ToString(2 * k, 2), 16);
                            using (var img = Image.FromStream(new MemoryStream(bytes)))
                            {
                                var n = new PictureNode(st.Run, img);
                                if (picW > 0 && picH > 0) n.Size = new SizeF(picW / 20f, picH / 20f);
                                var ps = stack.Count > 0 ? stack.Peek() : st;
                                if (ps.Dest == null) { EnsureCell(); b.Add(n); }
                            }
                        }
                        catch (Exception) { }
                        hex.Clear();
                    }
                    if (st.Dest == "fldinst" && fieldCode != null && stack.Count > 0 && stack.Peek().Dest == null)
                    {
                        EnsureCell();
                        b.Add(new FieldNode(st.Run, fieldCode));
                        fieldCode = null;
                    }
                    st = stack.Count > 0 ? stack.Pop() : new State();
                    i++;
                    continue;
                }
                if (c == '\\')
                {
                    i++;
                    if (i >= rtf.Length) break;
                    char n = rtf[i];
                    if (n == '\\' || n == '{' || n == '}') { sb.Append(n); i++; continue; }
                    if (n == '\'')
                    {
                        // Hex escapes are always decoded with code page 1252 in this stub, and the
                        // document's \ansicpg and the fonts' \fcharset are never read. The
                        // library's RTF import decodes them by the declared code page.
                        if (i + 2 < rtf.Length) sb.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(rtf.Substring(i + 1, 2), 16) }));
                        i += 3;
                        continue;
                    }
                    if (n == '*') { Flush(); st.Dest = st.Dest ?? "skip"; i++; continue; }
                    if (n == '~') { sb.Append('\u00A0'); i++; continue; }
                    if (n == '\r' || n == '\n') { Flush(); if (st.Dest == null) { EnsureCell(); b.Paragraph(st.Para, st.Run); } i++; continue; }
                    if (!char.IsLetter(n)) { i++; continue; }
                    int ws = i;
                    while (i < rtf.Length && char.IsLetter(rtf[i])) i++;
                    string word = rtf.Substring(ws, i - ws);
                    int? arg = null;
                    int ns = i;
                    if (i < rtf.Length && (rtf[i] == '-' || char.IsDigit(rtf[i]))) { i++; while (i < rtf.Length && char.IsDigit(rtf[i])) i++; arg = int.Parse(rtf.Substring(ns, i - ns)); }
                    if (i < rtf.Length && rtf[i] == ' ') i++;
                    Flush();
                    switch (word)
                    {
                        case "fonttbl": st.Dest = "fonttbl"; break;
                        case "colortbl": st.Dest = "colortbl"; break;
                        case "stylesheet": case "info": case "header": case "footer": case "headerl": case "headerr": case "footerl": case "footerr":
                        case "fldrslt": case "themedata": case "colorschememapping": case "latentstyles": case "listtable": case "listoverridetable":
                            st.Dest = "skip"; break;
                        case "fldinst": st.Dest = "fldinst"; fieldCode = ""; break;
                        case "pict": st.Dest = "pict"; hex.Clear(); picW = picH = 0; break;
                        case "picwgoal": picW = arg ?? 0; break;
                        case "pichgoal": picH = arg ?? 0; break;
                        case "red": cr = arg ?? 0; break;
                        case "green": cg = arg ?? 0; break;
                        case "blue": cbl = arg ?? 0; break;
                        case "f": if (st.Dest == "fonttbl") curFont = arg ?? 0; else if (fonts.TryGetValue(arg ?? 0, out var fn)) st.Run.FontName = fn; break;
                        case "fs": st.Run.FontSize = (arg ?? 24) / 2f; break;
                        case "b": st.Run.Bold = arg != 0; break;
                        case "i": st.Run.Italic = arg != 0; break;
                        case "ul": st.Run.Underline = arg == 0 ? UnderlineType.None : UnderlineType.Single; break;
                        case "ulnone": st.Run.Underline = UnderlineType.None; break;
                        case "cf": st.Run.ForeColor = arg > 0 && arg < colors.Count ? colors[arg.Value] : (Color?)null; break;
                        case "highlight": case "cb": st.Run.BackColor = arg > 0 && arg < colors.Count ? colors[arg.Value] : (Color?)null; break;
                        case "plain": st.Run = new RunProps(); break;
                        case "pard": st.Para = new ParaProps(); st.InTable = false; break;
                        case "intbl": st.InTable = true; break;
                        case "ql": st.Para.Alignment = ParagraphAlignment.Left; break;
                        case "qc": st.Para.Alignment = ParagraphAlignment.Center; break;
                        case "qr": st.Para.Alignment = ParagraphAlignment.Right; break;
                        case "qj": st.Para.Alignment = ParagraphAlignment.Justify; break;
                        case "li": st.Para.LeftIndent = (arg ?? 0) / 20f; break;
                        case "ri": st.Para.RightIndent = (arg ?? 0) / 20f; break;
                        case "fi": st.Para.FirstLineIndent = (arg ?? 0) / 20f; break;
                        case "sb": st.Para.SpaceBefore = (arg ?? 0) / 20f; break;
                        case "sa": st.Para.SpaceAfter = (arg ?? 0) / 20f; break;
                        case "par": if (st.Dest == null) { EnsureCell(); b.Paragraph(st.Para, st.Run); } break;
                        // In this stub, \line ends the paragraph, just as \par does. RTF defines
                        // \line as a line break inside the same paragraph, and the library imports
                        // it that way.
                        case "line": if (st.Dest == null) { EnsureCell(); b.Paragraph(st.Para, st.Run); } break;
                        case "page": if (st.Dest == null) { EnsureCell(); b.Text("\f", st.Run); } break;
                        case "tab": if (st.Dest == null) sb.Append('\t'); break;
                        case "emdash": sb.Append('\u2014'); break;
                        case "endash": sb.Append('\u2013'); break;
                        case "bullet": sb.Append('\u2022'); break;
                        case "lquote": sb.Append('\u2018'); break;
                        case "rquote": sb.Append('\u2019'); break;
                        case "ldblquote": sb.Append('\u201C'); break;
                        case "rdblquote": sb.Append('\u201D'); break;
                        case "uc": uc = arg ?? 1; break;
                        case "u": { int v = arg ?? 0; sb.Append((char)(v < 0 ? v + 65536 : v)); skipChars = uc; break; }
                        case "cell":
                            if (st.Dest == null && table != null)
                            {
                                if (!b.AtParagraphStart) b.SetParagraph(st.Para, null);
                                cellEnded = true;
                            }
                            break;
                        case "row": if (table != null) { rowEnded = true; cellEnded = false; } break;
                    }
                    continue;
                }
                if (c == '\r' || c == '\n') { i++; continue; }
                if (st.Dest == "colortbl" && c == ';') { colors.Add(System.Drawing.Color.FromArgb(cr, cg, cbl)); cr = cg = cbl = 0; i++; continue; }
                sb.Append(c);
                i++;
            }
            Flush();
            if (table != null) b.LeaveTable(table);
            b.TrimEnd();
        }
    }
}
