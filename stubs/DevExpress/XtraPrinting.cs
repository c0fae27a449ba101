// Stands in for DevExpress.XtraPrinting: a printing system with its preview form, and a link that prints a component
// (the text of a control, in the control's font, wrapped and paged) through a WinForms PrintDocument shown in a
// PrintPreviewControl.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;

namespace DevExpress.XtraPrinting
{
    public enum PrintingSystemCommand { None, Print, PrintDirect, PageSetup, FitToPage, ZoomToWholePage, ClosePreview }

    /// <summary>The preview window of a printing system: the pages, a Print button and a Close button.</summary>
    public class PrintPreviewFormEx : Form
    {
        internal readonly PrintPreviewControl Preview = new PrintPreviewControl { Dock = DockStyle.Fill };

        public PrintPreviewFormEx()
        {
            Text = "Print Preview";
            Size = new Size(800, 700);
            StartPosition = FormStartPosition.CenterScreen;
            var bar = new ToolStrip { Dock = DockStyle.Top };
            bar.Items.Add("Print", null, (s, e) =>
            {
                var doc = Preview.Document;
                if (doc == null) return;
                using (var dlg = new PrintDialog { Document = doc, UseEXDialog = true })
                    if (dlg.ShowDialog(this) == DialogResult.OK) doc.Print();
            });
            bar.Items.Add("Close", null, (s, e) => Close());
            Controls.Add(Preview);
            Controls.Add(bar);
        }

        public bool AllowFormSkin { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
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
                if (previewForm == null || previewForm.IsDisposed) previewForm = new PrintPreviewFormEx();
                return previewForm;
            }
        }

        /// <summary>FitToPage and ZoomToWholePage zoom the preview so that a whole page shows.</summary>
        public void ExecCommand(PrintingSystemCommand command)
        {
            switch (command)
            {
                case PrintingSystemCommand.FitToPage:
                case PrintingSystemCommand.ZoomToWholePage:
                    PreviewFormEx.Preview.AutoZoom = true;
                    break;
                case PrintingSystemCommand.Print:
                case PrintingSystemCommand.PrintDirect:
                    PreviewFormEx.Preview.Document?.Print();
                    break;
                case PrintingSystemCommand.ClosePreview:
                    previewForm?.Close();
                    break;
            }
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
        public PrintingSystem(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Prints a component: the text of a control, laid out in its font on the pages of a PrintDocument.</summary>
    public class PrintableComponentLink : Component
    {
        private PrintingSystemBase printingSystem;
        private PrintDocument document;
        private string text = "";
        private Font font;
        private int position;

        public PrintableComponentLink() { }
        public PrintableComponentLink(IContainer container) : this() { container?.Add(this); }
        public PrintableComponentLink(PrintingSystemBase ps) : this() { PrintingSystemBase = ps; }

        public object Component { get; set; }

        public PrintingSystemBase PrintingSystemBase
        {
            get => printingSystem;
            set { printingSystem = value; if (value != null && !value.Links.Contains(this)) value.Links.Add(this); }
        }

        public PrintingSystemBase PrintingSystem => PrintingSystemBase;

        /// <summary>Takes the component's current content and makes the pages from it.</summary>
        public void CreateDocument()
        {
            var c = Component as Control;
            text = c?.Text ?? Component?.ToString() ?? "";
            font = c?.Font ?? Control.DefaultFont;
            document?.Dispose();
            document = new PrintDocument { DocumentName = c?.FindForm()?.Text ?? "Document" };
            document.BeginPrint += (s, e) => position = 0;
            document.PrintPage += PrintPage;
            if (printingSystem != null) printingSystem.PreviewFormEx.Preview.Document = document;
        }

        private void PrintPage(object sender, PrintPageEventArgs e)
        {
            var area = e.MarginBounds;
            string rest = text.Substring(position);
            e.Graphics.MeasureString(rest, font, area.Size, StringFormat.GenericTypographic, out int chars, out int lines);
            if (chars == 0 && rest.Length > 0) chars = rest.Length;
            e.Graphics.DrawString(rest.Substring(0, chars), font, Brushes.Black, area, StringFormat.GenericTypographic);
            position += chars;
            e.HasMorePages = position < text.Length;
        }

        private PrintPreviewFormEx PreparedPreview()
        {
            if (document == null) CreateDocument();
            var form = (printingSystem ?? (printingSystem = new PrintingSystem())).PreviewFormEx;
            form.Preview.Document = document;
            return form;
        }

        public void ShowPreviewDialog() => PreparedPreview().ShowDialog();

        public void ShowPreview() => PreparedPreview().Show();

        protected override void Dispose(bool disposing)
        {
            if (disposing) document?.Dispose();
            base.Dispose(disposing);
        }
    }
}
