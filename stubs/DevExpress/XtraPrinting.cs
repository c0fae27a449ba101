// Stands in for DevExpress.XtraPrinting: a printing system with its preview form, and a link that prints a component
// (the text of a control, in the control's font, wrapped and paged on Letter pages with one-inch margins). The
// preview shows the pages drawn as images, so it needs no printer; its Print button prints them through a
// WinForms PrintDocument.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;

namespace DevExpress.XtraPrinting
{
    public enum PrintingSystemCommand { FitToPage }

    /// <summary>The preview window of a printing system: the pages one under another, a Print and a Close button.</summary>
    public class PrintPreviewFormEx : Form
    {
        private readonly FlowLayoutPanel pagesPanel = new FlowLayoutPanel
        {
            Dock = DockStyle.Fill, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = Color.Gray
        };
        private List<Bitmap> pages = new List<Bitmap>();
        private bool fitToPage;

        public PrintPreviewFormEx()
        {
            Text = "Print Preview";
            Size = new Size(900, 750);
            StartPosition = FormStartPosition.CenterScreen;
            var bar = new ToolStrip { Dock = DockStyle.Top };
            bar.Items.Add("Print", null, (s, e) => PrintRequested?.Invoke(this, EventArgs.Empty));
            bar.Items.Add("Close", null, (s, e) => Close());
            Controls.Add(pagesPanel);
            Controls.Add(bar);
            pagesPanel.Resize += (s, e) => { if (fitToPage) SizePages(); };
            // a closed preview lets its pages go: the link disposes them when it makes the next document
            FormClosed += (s, e) => { while (pagesPanel.Controls.Count > 0) pagesPanel.Controls[0].Dispose(); };
        }

        public bool AllowFormSkin { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        internal event EventHandler PrintRequested;

        /// <summary>Shows these pages.</summary>
        internal void ShowPages(List<Bitmap> newPages)
        {
            pages = newPages;
            while (pagesPanel.Controls.Count > 0) pagesPanel.Controls[0].Dispose();
            foreach (var page in pages)
                pagesPanel.Controls.Add(new PictureBox { Image = page, SizeMode = PictureBoxSizeMode.Zoom, Margin = new Padding(10) });
            SizePages();
        }

        /// <summary>Zooms so that a whole page shows at once.</summary>
        internal void FitToPage() { fitToPage = true; SizePages(); }

        private void SizePages()
        {
            foreach (PictureBox box in pagesPanel.Controls)
            {
                var img = box.Image;
                int h = fitToPage ? Math.Max(50, pagesPanel.ClientSize.Height - box.Margin.Vertical) : img.Height;
                box.Size = new Size(img.Width * h / img.Height, h);
            }
        }
    }

    /// <summary>The links to print and the preview form that shows them.</summary>
    public class PrintingSystemBase : Component
    {
        private PrintPreviewFormEx previewForm;

        public ArrayList Links { get; } = new ArrayList();

        /// <summary>The preview form (a new one once the last has been closed for good).</summary>
        public PrintPreviewFormEx PreviewFormEx
        {
            get
            {
                if (previewForm == null || previewForm.IsDisposed)
                {
                    previewForm = new PrintPreviewFormEx();
                    previewForm.PrintRequested += (s, e) => Shown?.Print(previewForm);
                }
                return previewForm;
            }
        }

        /// <summary>The link whose document the preview shows.</summary>
        internal PrintableComponentLink Shown { get; set; }

        /// <summary>FitToPage zooms the preview to whole pages.</summary>
        public void ExecCommand(PrintingSystemCommand command)
        {
            if (command == PrintingSystemCommand.FitToPage) PreviewFormEx.FitToPage();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) previewForm?.Dispose();
            base.Dispose(disposing);
        }
    }

    public class PrintingSystem : PrintingSystemBase, ISupportInitialize
    {
        public PrintingSystem() { }
        public PrintingSystem(IContainer container) { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Prints a component: the text of a control, laid out in its font page after page.</summary>
    public class PrintableComponentLink : Component
    {
        // A Letter page at 100 dots per inch with one-inch margins, as a PrintDocument lays it out by default.
        private static readonly Size PageSize = new Size(850, 1100);
        private static readonly Rectangle PageArea = new Rectangle(100, 100, 650, 900);

        private PrintingSystemBase printingSystem;
        private string text = "";
        private Font font = Control.DefaultFont;
        private List<Bitmap> pages;

        public PrintableComponentLink(IContainer container) { container?.Add(this); }

        public object Component { get; set; }

        public PrintingSystemBase PrintingSystemBase
        {
            get => printingSystem;
            set { printingSystem = value; if (value != null && !value.Links.Contains(this)) value.Links.Add(this); }
        }

        public PrintingSystemBase PrintingSystem => PrintingSystemBase;

        /// <summary>Takes the component's current content and draws the pages from it.</summary>
        public void CreateDocument()
        {
            if (Component is DevExpress.XtraRichEdit.RichEditControl rich)
            {
                // a rich-text control prints its document's own pages (tables, pictures, footer)
                pages?.ForEach(p => p.Dispose());
                pages = rich.PagePictures(100);
                if (printingSystem != null) printingSystem.Shown = this;
                return;
            }
            var c = Component as Control;
            text = c?.Text ?? Component?.ToString() ?? "";
            font = c?.Font ?? Control.DefaultFont;
            pages?.ForEach(p => p.Dispose());
            pages = new List<Bitmap>();
            int position = 0;
            do
            {
                var page = new Bitmap(PageSize.Width, PageSize.Height);
                using (var g = Graphics.FromImage(page))
                {
                    g.Clear(Color.White);
                    position = DrawPage(g, PageArea, position);
                }
                pages.Add(page);
            } while (position < text.Length);
            if (printingSystem != null) printingSystem.Shown = this;
        }

        /// <summary>Draws as much of the text from position as fits in area; returns where the next page starts.</summary>
        private int DrawPage(Graphics g, Rectangle area, int position)
        {
            string rest = text.Substring(position);
            g.MeasureString(rest, font, area.Size, StringFormat.GenericTypographic, out int chars, out _);
            if (chars == 0 && rest.Length > 0) chars = rest.Length;
            g.DrawString(rest.Substring(0, chars), font, Brushes.Black, area, StringFormat.GenericTypographic);
            return position + chars;
        }

        /// <summary>Prints the text on the printer picked in a print dialog.</summary>
        internal void Print(IWin32Window owner)
        {
            using (var doc = Component is DevExpress.XtraRichEdit.RichEditControl rich ? rich.CreatePrintDocument()
                : new PrintDocument { DocumentName = (Component as Control)?.FindForm()?.Text ?? "Document" })
            {
                int position = 0;
                if (!(Component is DevExpress.XtraRichEdit.RichEditControl))
                    doc.PrintPage += (s, e) => { position = DrawPage(e.Graphics, e.MarginBounds, position); e.HasMorePages = position < text.Length; };
                using (var dlg = new PrintDialog { Document = doc, UseEXDialog = true })
                    if (dlg.ShowDialog(owner) != DialogResult.OK) return;
                doc.Print();
            }
        }

        private PrintPreviewFormEx PreparedPreview()
        {
            if (pages == null) CreateDocument();
            if (printingSystem == null) PrintingSystemBase = new PrintingSystem();
            printingSystem.Shown = this;
            var form = printingSystem.PreviewFormEx;
            form.ShowPages(pages);
            return form;
        }

        public void ShowPreviewDialog() => PreparedPreview().ShowDialog();

        public void ShowPreview() => PreparedPreview().Show();

        protected override void Dispose(bool disposing)
        {
            if (disposing) pages?.ForEach(p => p.Dispose());
            base.Dispose(disposing);
        }
    }
}
