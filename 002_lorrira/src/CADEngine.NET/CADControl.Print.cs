using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using lorrira;

namespace CADEngine.NET
{
    /// <summary>
    /// Printing of a saved drawing (PrintFile) through System.Drawing.Printing. One drawing unit
    /// is one inch on paper at 100 %; the scale may be 100, 50, 25 …, or 0 to fit one page. A
    /// drawing larger than the page is tiled over rows and columns of pages; reference marks
    /// (when the style is not -1) go in the page corners with the tile's row and column, so the
    /// sheets can be taped together. Options: all black, line width (1 thin, 2 medium, 3
    /// thick), and in the print window the scale, the tiles and the pieces (symbols) to print.
    /// A printed file is copied to the restore folder for a later reprint (SetReprint: the file
    /// is printed as given).
    /// </summary>
    public partial class CADControl
    {
        private int m_PrintScale = 100;
        private bool m_PrintAllToBlack;
        private int m_PrintLineWidth = 1;
        private string m_PrintHelpFile = "";
        private string m_RestorePrintFolder = "";
        private bool m_PrintSetup;
        private bool m_EnablePrintScale, m_EnableTileSelect, m_EnablePieceSelect;
        private int m_RefMarkStyle = -1;
        private bool m_Reprint;

        public void SetPrintScale(int percent) { m_PrintScale = percent; }
        public void SetPrintAllToBlack(bool black) { m_PrintAllToBlack = black; }
        public void SetPrintLineWidth(int width) { m_PrintLineWidth = width; }
        public void SetPrintHelpFile(string file) { m_PrintHelpFile = file ?? ""; }
        public void SetRestorePrintFolder(string folder) { m_RestorePrintFolder = folder ?? ""; }
        public void SetPrintSetup(bool setup) { m_PrintSetup = setup; }
        public void EnablePrintScale(bool enable) { m_EnablePrintScale = enable; }
        public void EnableTileSelect(bool enable) { m_EnableTileSelect = enable; }
        public void EnablePieceSelect(bool enable) { m_EnablePieceSelect = enable; }
        public void SetPrintReferenceMarkStyle(int style) { m_RefMarkStyle = style; }
        public void SetReprint(bool reprint) { m_Reprint = reprint; }

        /// <summary>One print run: the drawing, its layout over pages and what is chosen.</summary>
        internal class PrintJob
        {
            public CADControl Source;          // a hidden control holding the file's drawing
            public string FileName;
            public int Scale;                  // percent, 0 = fit
            public bool AllBlack;
            public int LineWidth;
            public int MarkStyle;
            public double X0, Y0, X1, Y1;      // drawing extents
            public int Rows = 1, Cols = 1;
            public bool[] TileOn;              // row-major
            public HashSet<int> PiecesOff = new HashSet<int>();   // handles of symbols left out
            public int NextTile;
            public double PaperW = 8.5, PaperH = 11, Margin = 0.5;   // inches (Letter unless a printer says)
            public double PageW { get { return PaperW - 2 * Margin; } }
            public double PageH { get { return PaperH - 2 * Margin; } }
        }

        /// <summary>
        /// Prints a .las drawing file: opens the print window (preview, options, Print). The
        /// file is then copied to the restore folder unless this is a reprint.
        /// </summary>
        public bool PrintFile(string fileName)
        {
            PrintJob job = CreatePrintJob(fileName);
            bool reprint = m_Reprint;
            m_Reprint = false;
            if (job == null) return false;
            using (PrintDocument doc = HasPrinter() ? CreatePrintDocument(job) : null)
            {
                if (doc != null && m_PrintSetup)
                {
                    using (PageSetupDialog ps = new PageSetupDialog { Document = doc })
                        if (ps.ShowDialog(this) != DialogResult.OK) return false;
                    PaperFrom(job, doc.DefaultPageSettings);
                }
                using (PrintForm form = new PrintForm(this, job, doc))
                    form.ShowDialog(this);
            }
            if (!reprint && m_RestorePrintFolder.Length > 0)
            {
                try
                {
                    Directory.CreateDirectory(m_RestorePrintFolder);
                    File.Copy(fileName, Path.Combine(m_RestorePrintFolder, Path.GetFileName(fileName)), true);
                }
                catch (IOException) { }
                catch (UnauthorizedAccessException) { }
            }
            return true;
        }

        private static bool HasPrinter()
        {
            try { return PrinterSettings.InstalledPrinters.Count > 0 && new PrinterSettings().IsValid; }
            catch (Exception) { return false; }
        }

        private static void PaperFrom(PrintJob job, PageSettings ps)
        {
            job.PaperW = ps.Bounds.Width / 100.0;
            job.PaperH = ps.Bounds.Height / 100.0;
            job.Margin = ps.Margins.Left / 100.0;
            job.TileOn = null;
        }

        /// <summary>Reads the file into a hidden control and lays it out with the current settings.</summary>
        internal PrintJob CreatePrintJob(string fileName)
        {
            CADControl src = new CADControl();
            if (!src.LoadLAS(fileName) && !src.LoadDXF(fileName)) { src.Dispose(); return null; }
            PrintJob job = new PrintJob
            {
                Source = src, FileName = fileName, Scale = m_PrintScale, AllBlack = m_PrintAllToBlack,
                LineWidth = Math.Max(1, m_PrintLineWidth), MarkStyle = m_RefMarkStyle
            };
            if (!src.GetDrawingExtents(out job.X0, out job.Y0, out job.X1, out job.Y1)) { job.X1 = job.Y1 = 1; }
            if (HasPrinter())
            {
                try { PaperFrom(job, new PrinterSettings().DefaultPageSettings); }
                catch (InvalidPrinterException) { }
            }
            LayoutTiles(job);
            return job;
        }

        internal PrintDocument CreatePrintDocument(PrintJob job)
        {
            PrintDocument doc = new PrintDocument { DocumentName = Path.GetFileName(job.FileName) };
            doc.BeginPrint += (s, e) => { job.NextTile = 0; };
            doc.PrintPage += (s, e) =>
            {
                e.HasMorePages = PrintNextPage(job, e.Graphics, e.MarginBounds, 100);
            };
            return doc;
        }

        /// <summary>Rows and columns of pages the drawing needs at the job's scale.</summary>
        internal static void LayoutTiles(PrintJob job)
        {
            double w = job.X1 - job.X0, h = job.Y1 - job.Y0;
            if (job.Scale <= 0)
            {
                job.Rows = job.Cols = 1;
            }
            else
            {
                double f = job.Scale / 100.0;
                job.Cols = Math.Max(1, (int)Math.Ceiling(w * f / job.PageW - 1e-9));
                job.Rows = Math.Max(1, (int)Math.Ceiling(h * f / job.PageH - 1e-9));
            }
            if (job.TileOn == null || job.TileOn.Length != job.Rows * job.Cols)
            {
                job.TileOn = new bool[job.Rows * job.Cols];
                for (int i = 0; i < job.TileOn.Length; i++) job.TileOn[i] = true;
            }
        }

        /// <summary>
        /// Draws the next chosen tile into area (device units, unitsPerInch of them to the inch).
        /// Returns whether more chosen tiles follow.
        /// </summary>
        internal static bool PrintNextPage(PrintJob job, Graphics g, RectangleF area, double unitsPerInch)
        {
            while (job.NextTile < job.TileOn.Length && !job.TileOn[job.NextTile]) job.NextTile++;
            if (job.NextTile >= job.TileOn.Length) return false;
            int tile = job.NextTile++;
            int row = tile / job.Cols, col = tile % job.Cols;
            double ppu;                                  // device units per drawing unit
            double ox, oy;                               // drawing point at the area's lower left
            float pen = (float)(job.LineWidth * unitsPerInch / 100.0);
            if (job.Scale <= 0)
            {
                // Fitted inside the area by a pen's width, so lines on the drawing's edges are not clipped.
                float inset = Math.Max(pen, 1f);
                ppu = Math.Min((area.Width - 2 * inset) / Math.Max(job.X1 - job.X0, 1e-9), (area.Height - 2 * inset) / Math.Max(job.Y1 - job.Y0, 1e-9));
                ox = job.X0 - inset / ppu;
                oy = job.Y0 - inset / ppu;
            }
            else
            {
                ppu = unitsPerInch * job.Scale / 100.0;  // 100 % = 1 inch per unit
                ox = job.X0 + col * area.Width / ppu;
                oy = job.Y1 - (row + 1) * area.Height / ppu;   // row 0 is the top of the drawing
            }
            g.SetClip(area);
            RenderOptions ro = new RenderOptions
            {
                Map = (x, y) => new PointF((float)(area.Left + (x - ox) * ppu), (float)(area.Bottom - (y - oy) * ppu)),
                PixelsPerUnit = ppu,
                AllBlack = job.AllBlack,
                LineWidthScale = pen,
                MinLineWidth = pen
            };
            job.Source.RenderPrint(g, ro, job.PiecesOff);
            g.ResetClip();
            if (job.MarkStyle >= 0) DrawReferenceMarks(g, area, job.MarkStyle, row, col, (float)(unitsPerInch / 100.0));
            for (int i = job.NextTile; i < job.TileOn.Length; i++) if (job.TileOn[i]) return true;
            return false;
        }

        /// <summary>The chosen pages as pictures at dpi, each the whole sheet.</summary>
        internal static List<Bitmap> RenderPages(PrintJob job, int dpi)
        {
            List<Bitmap> pages = new List<Bitmap>();
            job.NextTile = 0;
            bool more = Array.IndexOf(job.TileOn, true) >= 0;
            while (more)
            {
                Bitmap bmp = new Bitmap((int)(job.PaperW * dpi), (int)(job.PaperH * dpi));
                using (Graphics g = Graphics.FromImage(bmp))
                {
                    g.Clear(Color.White);
                    RectangleF area = new RectangleF((float)(job.Margin * dpi), (float)(job.Margin * dpi), (float)(job.PageW * dpi), (float)(job.PageH * dpi));
                    more = PrintNextPage(job, g, area, dpi);
                }
                pages.Add(bmp);
            }
            return pages;
        }

        /// <summary>
        /// The file printer, used when no printer is installed: the chosen pages as PNG files
        /// base + "_page1.png" … at dpi. Returns the files written.
        /// </summary>
        internal static List<string> PrintPagesToFiles(PrintJob job, string basePath, int dpi)
        {
            List<string> files = new List<string>();
            foreach (Bitmap page in RenderPages(job, dpi))
            {
                string f = basePath + "_page" + (files.Count + 1) + ".png";
                using (FileStream fs = File.Create(f)) page.Save(fs, System.Drawing.Imaging.ImageFormat.Png);
                page.Dispose();
                files.Add(f);
            }
            return files;
        }

        /// <summary>Marks in the four corners of the page area and the tile's row and column.</summary>
        internal static void DrawReferenceMarks(Graphics g, RectangleF area, int style, int row, int col, float k)
        {
            float s = 25 * k;     // quarter inch
            using (Pen p = new Pen(Color.Black, k))
            using (Font f = new Font(FontFamily.GenericSansSerif, 8 * k, GraphicsUnit.Point))
            {
                PointF[] corners = { new PointF(area.Left, area.Top), new PointF(area.Right, area.Top),
                                     new PointF(area.Left, area.Bottom), new PointF(area.Right, area.Bottom) };
                foreach (PointF c in corners)
                {
                    switch (style % 3)
                    {
                        case 0:
                            g.DrawLine(p, c.X - s / 2, c.Y, c.X + s / 2, c.Y);
                            g.DrawLine(p, c.X, c.Y - s / 2, c.X, c.Y + s / 2);
                            break;
                        case 1:
                            g.DrawEllipse(p, c.X - s / 4, c.Y - s / 4, s / 2, s / 2);
                            g.DrawLine(p, c.X - s / 2, c.Y, c.X + s / 2, c.Y);
                            g.DrawLine(p, c.X, c.Y - s / 2, c.X, c.Y + s / 2);
                            break;
                        default:
                            g.DrawPolygon(p, new[] { new PointF(c.X, c.Y - s / 3), new PointF(c.X - s / 3, c.Y + s / 3), new PointF(c.X + s / 3, c.Y + s / 3) });
                            break;
                    }
                }
                g.DrawString("Row " + (row + 1) + "  Col " + (col + 1), f, Brushes.Black, area.Left + s, area.Top + 2);
            }
        }

        /// <summary>Draws this control's drawing for printing, leaving out the given symbols.</summary>
        internal void RenderPrint(Graphics g, RenderOptions ro, HashSet<int> piecesOff)
        {
            List<Entity> hidden = new List<Entity>();
            foreach (int h in piecesOff)
            {
                Entity e = Ent(h);
                if (e != null && !e.IsErased()) { e.SetErased(true); hidden.Add(e); }
            }
            try { RenderDrawing(g, ro); }
            finally { foreach (Entity e in hidden) e.SetErased(false); }
        }

        /// <summary>The handles and names of the symbols (pattern pieces) of this drawing.</summary>
        internal List<KeyValuePair<int, string>> Pieces()
        {
            List<KeyValuePair<int, string>> l = new List<KeyValuePair<int, string>>();
            for (int i = 0; i < m_DB.m_EntList.Count; i++)
            {
                Insert2D ins = m_DB.m_EntList[i] as Insert2D;
                if (ins != null && !ins.IsErased()) l.Add(new KeyValuePair<int, string>(i, ins.GetName()));
            }
            return l;
        }

        /// <summary>
        /// The print window: the pages as they will print, with the scale, tiles and pieces to
        /// print where the host enabled them, Help (the print help file) and Print (to the
        /// printer, or to PNG files beside the drawing when no printer is installed).
        /// </summary>
        internal class PrintForm : Form
        {
            private readonly PrintJob m_Job;
            private readonly FlowLayoutPanel m_Pages;
            private readonly CheckedListBox m_Tiles, m_Pieces;
            private bool m_Filling;

            public PrintForm(CADControl owner, PrintJob job, PrintDocument doc)
            {
                m_Job = job;
                Text = "Print";
                Rectangle screen = Screen.PrimaryScreen.WorkingArea;
                Size = new Size(Math.Min(900, screen.Width), Math.Min(650, screen.Height));
                StartPosition = FormStartPosition.CenterScreen;
                m_Pages = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DarkGray };
                FlowLayoutPanel side = new FlowLayoutPanel { Dock = DockStyle.Right, Width = 200, FlowDirection = FlowDirection.TopDown };
                if (owner.m_EnablePrintScale)
                {
                    side.Controls.Add(new Label { Text = "Scale (%)", AutoSize = true });
                    ComboBox scale = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Width = 180 };
                    scale.Items.AddRange(new object[] { "Fit", "100", "50", "25" });
                    scale.SelectedItem = job.Scale <= 0 ? "Fit" : job.Scale.ToString();
                    if (scale.SelectedIndex < 0) scale.SelectedIndex = 1;
                    scale.SelectedIndexChanged += (s, e) =>
                    {
                        job.Scale = scale.SelectedIndex == 0 ? 0 : int.Parse((string)scale.SelectedItem);
                        job.TileOn = null;
                        Refill();
                    };
                    side.Controls.Add(scale);
                }
                m_Tiles = new CheckedListBox { Width = 180, Height = 160, CheckOnClick = true, Visible = owner.m_EnableTileSelect };
                m_Tiles.ItemCheck += (s, e) =>
                {
                    if (m_Filling) return;
                    job.TileOn[e.Index] = e.NewValue == CheckState.Checked;
                    BeginInvoke((Action)ShowPages);
                };
                m_Pieces = new CheckedListBox { Width = 180, Height = 160, CheckOnClick = true, Visible = owner.m_EnablePieceSelect };
                List<KeyValuePair<int, string>> pieces = job.Source.Pieces();
                foreach (KeyValuePair<int, string> p in pieces) m_Pieces.Items.Add(p.Value, true);
                m_Pieces.ItemCheck += (s, e) =>
                {
                    int h = pieces[e.Index].Key;
                    if (e.NewValue == CheckState.Checked) job.PiecesOff.Remove(h); else job.PiecesOff.Add(h);
                    BeginInvoke((Action)ShowPages);
                };
                if (owner.m_EnableTileSelect) side.Controls.Add(new Label { Text = "Pages", AutoSize = true });
                side.Controls.Add(m_Tiles);
                if (owner.m_EnablePieceSelect) side.Controls.Add(new Label { Text = "Pieces", AutoSize = true });
                side.Controls.Add(m_Pieces);
                Button print = new Button { Text = "Print", Width = 180 };
                print.Click += (s, e) =>
                {
                    if (doc != null)
                    {
                        doc.Print();
                    }
                    else
                    {
                        string basePath = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(job.FileName)), Path.GetFileNameWithoutExtension(job.FileName));
                        List<string> files = PrintPagesToFiles(job, basePath, 150);
                        // The folder, the number of pages and the first, so that the box fits on the screen however many there are.
                        string first = files.Count > 0 ? "\nThe first page: " + Path.GetFileName(files[0]) : "";
                        MessageBox.Show(this, "No printer is installed. The pages were written to:\n" + Path.GetDirectoryName(basePath) + "\nPages: " + files.Count + first, "Print");
                    }
                    DialogResult = DialogResult.OK;
                };
                side.Controls.Add(print);
                if (owner.m_PrintHelpFile.Length > 0)
                {
                    Button help = new Button { Text = "Help", Width = 180 };
                    string file = owner.m_PrintHelpFile;
                    help.Click += (s, e) => { try { System.Diagnostics.Process.Start(file); } catch (Exception) { } };
                    side.Controls.Add(help);
                }
                Button close = new Button { Text = "Close", Width = 180, DialogResult = DialogResult.Cancel };
                side.Controls.Add(close);
                CancelButton = close;
                Controls.Add(m_Pages);
                Controls.Add(side);
                Refill();
            }

            private void Refill()
            {
                LayoutTiles(m_Job);
                m_Filling = true;
                m_Tiles.Items.Clear();
                for (int i = 0; i < m_Job.TileOn.Length; i++)
                    m_Tiles.Items.Add("Row " + (i / m_Job.Cols + 1) + ", Col " + (i % m_Job.Cols + 1), m_Job.TileOn[i]);
                m_Filling = false;
                ShowPages();
            }

            private void ShowPages()
            {
                foreach (Control c in m_Pages.Controls) ((PictureBox)c).Image.Dispose();
                m_Pages.Controls.Clear();
                foreach (Bitmap page in RenderPages(m_Job, 40))
                    m_Pages.Controls.Add(new PictureBox { Image = page, Size = page.Size, Margin = new Padding(8) });
            }
        }
    }
}
