// Stands in for DevExpress.XtraRichEdit (RichEditControl, RichEditDocumentServer and their options and events).
// Both hold a real document (XtraRichEdit.API.cs) that they load and save as .docx, HTML, RTF or text; the control
// also exports it as PDF. The control is a RichTextBox that shows the document (a table row as a line of its cells,
// a mark for a picture); text typed there goes into the document as it is typed, and the bar's formatting commands
// change both.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraRichEdit.API.Layout;
using DevExpress.XtraRichEdit.API.Native;
using DevExpress.XtraRichEdit.Import;

namespace DevExpress.XtraRichEdit
{
    public enum DocumentFormat { PlainText, Rtf, Html, OpenXml }
    public enum RichEditRulerVisibility { Auto, Hidden }
    public enum RichEditScrollbarVisibility { Auto, Hidden }
    public enum RichEditTableGridLinesVisibility { Auto, Visible, Hidden }

    public class BeforeImportEventArgs : EventArgs
    {
        internal BeforeImportEventArgs(DocumentFormat format, DocumentImporterOptions options) { DocumentFormat = format; Options = options; }
        public DocumentFormat DocumentFormat { get; }
        public DocumentImporterOptions Options { get; }
    }
    public delegate void BeforeImportEventHandler(object sender, BeforeImportEventArgs e);

    public class RulerOptions { public RichEditRulerVisibility Visibility { get; set; } }
    public class ScrollbarOptions { internal Action Changed; private RichEditScrollbarVisibility v; public RichEditScrollbarVisibility Visibility { get => v; set { v = value; Changed?.Invoke(); } } }
    public class TableOptions { internal Action Changed; private RichEditTableGridLinesVisibility v; public RichEditTableGridLinesVisibility GridLines { get => v; set { v = value; Changed?.Invoke(); } } }

    /// <summary>The control's options: rulers (there are none to show), the horizontal scroll bar and table grid lines.</summary>
    public class RichEditControlOptions
    {
        public RulerOptions HorizontalRuler { get; } = new RulerOptions();
        public RulerOptions VerticalRuler { get; } = new RulerOptions();
        public ScrollbarOptions HorizontalScrollbar { get; } = new ScrollbarOptions();
        public TableOptions TableOptions { get; } = new TableOptions();
    }

    public class RichEditAppearance
    {
        public AppearanceObject Text { get; } = new AppearanceObject();
    }

    /// <summary>The pages of a server's document as laid out for printing.</summary>
    public class DocumentLayout
    {
        private readonly Func<Document> doc;
        internal DocumentLayout(Func<Document> d) { doc = d; }
        /// <summary>Page index (from 0), or Nothing past the last page.</summary>
        private System.Collections.Generic.List<LaidPage> laid;
        private int laidVersion = -1;
        private System.Collections.Generic.List<LaidPage> Pages()
        {
            var d = doc();
            if (laid == null || laidVersion != d.Version) { laid = DocLayout.Run(d); laidVersion = d.Version; }
            return laid;
        }

        public LayoutPage GetPage(int pageIndex)
        {
            var pages = Pages();
            if (pageIndex < 0 || pageIndex >= pages.Count) return null;
            var p = pages[pageIndex];
            int s = Math.Max(0, p.Start);
            return new LayoutPage(s, Math.Max(0, p.End - s));
        }
    }

    /// <summary>A document without a window: build, load, save and export it.</summary>
    public class RichEditDocumentServer : IDisposable
    {
        public RichEditDocumentServer() { DocumentLayout = new DocumentLayout(() => Document); }
        public Document Document { get; } = new Document();
        public DocumentLayout DocumentLayout { get; }
        public string Text => Document.Text;

        public bool LoadDocument(string fileName) => LoadDocument(fileName, Formats.FormatOf(fileName));
        public bool LoadDocument(string fileName, DocumentFormat format)
        {
            using (var s = File.OpenRead(fileName)) Formats.Load(Document, s, format, Path.GetDirectoryName(Path.GetFullPath(fileName)));
            return true;
        }
        public void SaveDocument(string fileName, DocumentFormat format) { using (var s = File.Create(fileName)) Formats.Save(Document, s, format); }
        public void SaveDocument(Stream stream, DocumentFormat format) => Formats.Save(Document, stream, format);
        public void Dispose() { }
    }

    /// <summary>A rich-text editor: a RichTextBox showing the document; see the file header.</summary>
    public class RichEditControl : RichTextBox
    {
        private readonly Document document = new Document();
        private int updates;
        private bool showing, refreshPending, textAssigned;
        // viewText: the box's text as last taken in; ViewMap: the document position of each of its characters;
        // mapOk: the box showed the document as ViewText gives it (else edits are taken by rebuilding from the box)
        private string viewText = "";
        private bool mapOk = true, rebuildNeeded;
        internal int[] ViewMap = new int[0];

        public RichEditControl()
        {
            DetectUrls = false;
            HideSelection = false;
            AcceptsTab = true;
            document.ContentChanged += (s, e) => DocumentChanged();
            Options.TableOptions.Changed = ShowDocument;
            Options.HorizontalScrollbar.Changed = ApplyScrollBars;
            Appearance.Text.Changed += (s, e) => { if (Appearance.Text.HasFont) { Font = Appearance.Text.Font; ShowDocument(); } };
        }

        /// <summary>The document (with what the user typed in the box).</summary>
        public Document Document { get { TakeEdits(); return document; } }
        public RichEditControlOptions Options { get; } = new RichEditControlOptions();
        public RichEditAppearance Appearance { get; } = new RichEditAppearance();
        public object MenuManager { get; set; }

        public event BeforeImportEventHandler BeforeImport;

        public void BeginUpdate() { updates++; document.BeginUpdate(); }
        public void EndUpdate()
        {
            if (updates == 0) return;
            updates--;
            document.EndUpdate();
            if (updates == 0) ShowDocument();
        }

        public void LoadDocument(Stream stream, DocumentFormat format)
        {
            rebuildNeeded = false;
            Formats.Load(document, stream, format, Environment.CurrentDirectory, o => BeforeImport?.Invoke(this, new BeforeImportEventArgs(format, o)));
            ShowDocument();
        }

        public void SaveDocument(string fileName, DocumentFormat format) { TakeEdits(); using (var s = File.Create(fileName)) Formats.Save(document, s, format); }
        public void ExportToPdf(string fileName) { TakeEdits(); using (var s = File.Create(fileName)) PageRenderer.ExportPdf(document, s); }

        /// <summary>A PrintDocument that prints the document's pages (for a printing link).</summary>
        internal System.Drawing.Printing.PrintDocument CreatePrintDocument() { TakeEdits(); return PageRenderer.PrintDocumentOf(document, FindForm()?.Text); }

        /// <summary>The document's pages as pictures (for a print preview).</summary>
        internal System.Collections.Generic.List<Bitmap> PagePictures(float dpi) { TakeEdits(); return PageRenderer.Pictures(document, dpi); }

        private bool GridLines => Options.TableOptions.GridLines == RichEditTableGridLinesVisibility.Visible;
        private string BoxText() => base.Text.Replace("\r", "");

        private void DocumentChanged()
        {
            if (showing || updates > 0) return;
            if (!IsHandleCreated) { rebuildNeeded = false; textAssigned = false; return; }
            if (refreshPending) return;
            refreshPending = true;
            BeginInvoke((Action)FlushView);
        }

        /// <summary>Shows a document changed since it was last shown (the change is shown once, after a run of changes).</summary>
        private void FlushView()
        {
            if (!refreshPending) return;
            refreshPending = false;
            ShowDocument();
        }

        /// <summary>Shows the document in the box.</summary>
        internal void ShowDocument()
        {
            // Mono's box re-applies its Font to all text when its handle is made, which fails on mixed fonts:
            // the document is put in once the handle exists (OnHandleCreated).
            if (updates > 0 || !IsHandleCreated) { rebuildNeeded = false; textAssigned = false; return; }
            showing = true;
            try
            {
                string expected = RtfWriter.ViewText(document, GridLines, out ViewMap);
                try { base.Rtf = RtfWriter.Write(document, true, GridLines); textAssigned = false; }
                catch (Exception) { base.Text = expected; }
                viewText = BoxText();
                mapOk = viewText == expected;
                rebuildNeeded = false;
            }
            finally { showing = false; }
        }

        /// <summary>The text shown (before the box is shown: the document's text as the box will show it).</summary>
        public override string Text
        {
            get
            {
                FlushView();
                return IsHandleCreated || textAssigned ? base.Text : RtfWriter.ViewText(document, GridLines, out _);
            }
            set { base.Text = value; textAssigned = true; }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!showing) TakeTyping();
            base.OnTextChanged(e);
        }

        /// <summary>A click exactly on the end of a line's text leaves Mono's caret past the line's break, where End does
        /// not reach and a typed key fails in the box: the caret is put at the end of the clicked line.</summary>
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            int line = GetLineFromCharIndex(GetCharIndexFromPosition(new Point(0, e.Y)));
            if (SelectionLength == 0 && GetLineFromCharIndex(SelectionStart) > line) SelectionStart = GetFirstCharIndexFromLine(line + 1) - 1;
        }

        /// <summary>Takes a change of the box's text into the document at once: the stretch that differs from the
        /// text before (starting where the caret typed it: Return at the end of a cell's line stays in that cell)
        /// replaces the document's characters there; table cells stay (a change across cells is shown again as the
        /// document now holds it).</summary>
        private void TakeTyping()
        {
            string now = BoxText(), was = viewText;
            viewText = now;
            if (!mapOk) { rebuildNeeded = true; return; }
            if (now == was) return;
            int p = 0, s = 0, c = SelectionStart - Math.Max(0, now.Length - was.Length);
            while (p < c && p < was.Length && p < now.Length && was[p] == now[p]) p++;
            while (s < was.Length - p && s < now.Length - p && was[was.Length - 1 - s] == now[now.Length - 1 - s]) s++;
            var removed = new System.Collections.Generic.List<Node>();
            bool kept = false;
            for (int k = p; k < was.Length - s && k < ViewMap.Length; k++)
            {
                var n = document.Nodes[ViewMap[k]];
                if (n is ParaNode pn && pn.Cell != null && pn.Cell.End == pn) { kept = true; continue; }
                if (!removed.Contains(n)) removed.Add(n);
            }
            int after = was.Length - s;
            Node anchor = after < ViewMap.Length ? document.Nodes[ViewMap[after]] : document.Nodes[document.Nodes.Count - 1];
            string typed = now.Substring(p, now.Length - s - p);
            document.BeginUpdate();
            foreach (var n in removed) document.Nodes.Remove(n);
            if (typed.Length > 0) document.InsertText(new DocumentPosition(document.IndexOf(anchor)), typed);
            showing = true;
            try { document.EndUpdate(); }
            finally { showing = false; }
            string expected = RtfWriter.ViewText(document, GridLines, out ViewMap);
            if (kept || expected != now)
            {
                int caret = p + typed.Length;
                ShowDocument();
                SelectionStart = Math.Min(caret, TextLength);
            }
        }

        /// <summary>Changes the character formatting of the selected text, in the document and in the box.</summary>
        internal void ApplyToSelection(Action<RunProps> change, Action box)
        {
            FlushView();
            int start = SelectionStart, end = start + SelectionLength;
            if (mapOk && !rebuildNeeded)
            {
                for (int k = start; k < end && k < ViewMap.Length; k++)
                {
                    var n = document.Nodes[ViewMap[k]];
                    if (!(n is ParaNode)) change(n.Run);
                }
                document.Version++;
            }
            showing = !rebuildNeeded;
            try { box(); }
            finally { showing = false; }
        }

        /// <summary>Where the box could not be followed, the document becomes the box's paragraphs of formatted text
        /// (read from its RTF).</summary>
        internal void TakeEdits()
        {
            // a document changed by code and not shown yet wins over the box
            if (refreshPending) { FlushView(); return; }
            if (!rebuildNeeded || showing) return;
            rebuildNeeded = false;
            var d = new Document();
            try { RtfReader.Read(d, base.Rtf); }
            catch (Exception) { d.Reset(); d.AppendText(base.Text); }
            var keep = document.SectionList[0];
            document.BeginUpdate();
            document.Delete(document.Range);
            document.Nodes.Clear();
            document.TableList.Clear();
            document.AppendFrom(d);
            document.SectionList[0] = keep;
            showing = true;
            try { document.EndUpdate(); }
            finally { showing = false; }
            ShowDocument();
        }

        /// <summary>The document position of the caret.</summary>
        internal int CaretPosition()
        {
            TakeEdits();
            int i = SelectionStart;
            return i < ViewMap.Length ? ViewMap[i] : document.Nodes.Count - 1;
        }

        private void ApplyScrollBars()
        {
            bool h = Options.HorizontalScrollbar.Visibility != RichEditScrollbarVisibility.Hidden;
            ScrollBars = h ? RichTextBoxScrollBars.Both : RichTextBoxScrollBars.Vertical;
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            // the box shows the document unless text was put in it before it had a handle
            if (!textAssigned) ShowDocument();
            else { viewText = BoxText(); mapOk = viewText == RtfWriter.ViewText(document, GridLines, out ViewMap); }
        }
    }

    /// <summary>Loading and saving by format.</summary>
    internal static class Formats
    {
        internal static DocumentFormat FormatOf(string fileName)
        {
            switch (Path.GetExtension(fileName ?? "").ToLowerInvariant())
            {
                case ".docx": return DocumentFormat.OpenXml;
                case ".htm": case ".html": return DocumentFormat.Html;
                case ".rtf": return DocumentFormat.Rtf;
                default: return DocumentFormat.PlainText;
            }
        }

        internal static void Load(Document d, Stream s, DocumentFormat format, string folder, Action<DocumentImporterOptions> beforeImport = null)
        {
            DocumentImporterOptions options = format == DocumentFormat.Html ? new HtmlDocumentImporterOptions() : new DocumentImporterOptions();
            beforeImport?.Invoke(options);
            var copy = new MemoryStream();
            s.CopyTo(copy);
            byte[] bytes = copy.ToArray();
            d.BeginUpdate();
            try
            {
                d.Reset();
                switch (format)
                {
                    case DocumentFormat.OpenXml: DocxIO.Read(d, new MemoryStream(bytes)); break;
                    case DocumentFormat.Html:
                        {
                            var ho = (HtmlDocumentImporterOptions)options;
                            HtmlImporter.Read(d, Decode(bytes, ho), folder, ho.ImageScalingDpi);
                            break;
                        }
                    case DocumentFormat.Rtf: RtfReader.Read(d, Encoding.Default.GetString(bytes)); break;
                    default: d.AppendText(Decode(bytes, options as HtmlDocumentImporterOptions)); break;
                }
            }
            finally { d.EndUpdate(); }
        }

        private static string Decode(byte[] bytes, HtmlDocumentImporterOptions o)
        {
            if (o != null && !o.AutoDetectEncoding && o.Encoding != null) return o.Encoding.GetString(bytes);
            using (var r = new StreamReader(new MemoryStream(bytes), Encoding.UTF8, true)) return r.ReadToEnd();
        }

        internal static void Save(Document d, Stream s, DocumentFormat format)
        {
            switch (format)
            {
                case DocumentFormat.OpenXml: DocxIO.Write(d, s); break;
                case DocumentFormat.Rtf:
                    {
                        var b = Encoding.ASCII.GetBytes(RtfWriter.Write(d, false, false));
                        s.Write(b, 0, b.Length);
                        break;
                    }
                case DocumentFormat.PlainText:
                    {
                        var b = Encoding.UTF8.GetBytes(d.Text);
                        s.Write(b, 0, b.Length);
                        break;
                    }
                default: throw new NotSupportedException("Saving as " + format + " is not supported.");
            }
        }
    }
}

namespace DevExpress.XtraRichEdit.Import
{
    public class DocumentImporterOptions
    {
        public Encoding Encoding { get; set; } = Encoding.UTF8;
        public bool AutoDetectEncoding { get; set; } = true;
    }

    /// <summary>Options of the HTML import (the encoding is used; the others are kept).</summary>
    public class HtmlDocumentImporterOptions : DocumentImporterOptions
    {
        public bool IgnoreMediaQueries { get; set; }
        public bool AsyncImageLoading { get; set; } = true;
        public int ImageScalingDpi { get; set; } = 96;
    }
}
