// Stands in for DevExpress.XtraRichEdit.UI (the rich-edit bar controller, its common bar and command bar items) and
// the design-time repository items of DevExpress.XtraRichEdit.Design / .Forms.Design. Each command item is a bar item
// (XtraBars.cs) tied to a RichEditControl: undo, cut, copy, paste, bold, italic, underline, font name, size and
// colour act on the control's selection; picture, symbol and page break insert at the caret; margins, orientation
// and paper act on the document's sections; table auto-fit on the table at the caret; zoom on the control.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Drawing.Printing;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraRichEdit.API.Native;

namespace DevExpress.XtraRichEdit.UI
{
    /// <summary>
    /// Each item keeps the RichEditControl it acts on: RichEditBarController hands its control to
    /// an item when the item is added to BarItems (if the controller already has one), and hands it
    /// to every item again whenever its own Control is set; CommonBar gives its control only to
    /// items of its links that have none yet. A button click runs Execute only while the control is
    /// set and not disposed, then raises the base click. An edit item applies each non-null value
    /// from EditValueChanged. Formatting commands pass two changes to ApplyToSelection: one for the
    /// document's runs and one for the box. Section commands switch the document unit to points for
    /// the change and restore it afterwards, even if the change throws.
    /// </summary>
    internal interface IRichEditItem { RichEditControl Control { get; set; } }

    /// <summary>A button that runs its command on the control it is tied to.</summary>
    public abstract class RichEditCommandBarButtonItem : BarButtonItem, IRichEditItem
    {
        public RichEditControl Control { get; set; }
        internal abstract void Execute(RichEditControl c);
        protected override void OnItemClick(ItemClickEventArgs e)
        {
            if (Control != null && !Control.IsDisposed) Execute(Control);
            base.OnItemClick(e);
        }

        /// <summary>Turns bold, italic or underline on or off for the selected text (as the first selected character
        /// has it: on when it is off).</summary>
        internal static void ToggleStyle(RichEditControl c, FontStyle style)
        {
            var f = c.SelectionFont ?? c.Font;
            bool on = (f.Style & style) == 0;
            c.ApplyToSelection(r =>
            {
                if (style == FontStyle.Bold) r.Bold = on;
                else if (style == FontStyle.Italic) r.Italic = on;
                else r.Underline = on ? UnderlineType.Single : UnderlineType.None;
            }, () => c.SelectionFont = new Font(f, on ? f.Style | style : f.Style & ~style));
        }

        /// <summary>Applies a change to every section of the control's document.</summary>
        internal static void Sections(RichEditControl c, Action<Section> change)
        {
            var d = c.Document;
            var unit = d.Unit;
            d.Unit = DevExpress.Office.DocumentUnit.Point;
            try { foreach (var s in d.Sections) change(s); }
            finally { d.Unit = unit; }
        }
    }

    /// <summary>A menu of commands tied to the control.</summary>
    public abstract class RichEditCommandBarSubItem : BarSubItem, IRichEditItem
    {
        public RichEditControl Control { get; set; }
    }

    public class UndoItem : RichEditCommandBarButtonItem
    {
        public UndoItem() { Caption = "Undo"; }
        internal override void Execute(RichEditControl c) => c.Undo();
    }

    public class CutItem : RichEditCommandBarButtonItem
    {
        public CutItem() { Caption = "Cut"; }
        internal override void Execute(RichEditControl c) => c.Cut();
    }

    public class CopyItem : RichEditCommandBarButtonItem
    {
        public CopyItem() { Caption = "Copy"; }
        internal override void Execute(RichEditControl c) => c.Copy();
    }

    public class PasteItem : RichEditCommandBarButtonItem
    {
        public PasteItem() { Caption = "Paste"; }
        internal override void Execute(RichEditControl c) => c.Paste();
    }

    public class ToggleFontBoldItem : RichEditCommandBarButtonItem
    {
        public ToggleFontBoldItem() { Caption = "Bold"; }
        internal override void Execute(RichEditControl c) => ToggleStyle(c, FontStyle.Bold);
    }

    public class ToggleFontItalicItem : RichEditCommandBarButtonItem
    {
        public ToggleFontItalicItem() { Caption = "Italic"; }
        internal override void Execute(RichEditControl c) => ToggleStyle(c, FontStyle.Italic);
    }

    public class ToggleFontUnderlineItem : RichEditCommandBarButtonItem
    {
        public ToggleFontUnderlineItem() { Caption = "Underline"; }
        internal override void Execute(RichEditControl c) => ToggleStyle(c, FontStyle.Underline);
    }

    public class ChangeFontColorItem : RichEditCommandBarButtonItem
    {
        public ChangeFontColorItem() { Caption = "Font Color"; }
        internal override void Execute(RichEditControl c)
        {
            using (var dlg = new ColorDialog { Color = c.SelectionColor })
                if (dlg.ShowDialog(c.FindForm()) == DialogResult.OK) c.ApplyToSelection(r => r.ForeColor = dlg.Color, () => c.SelectionColor = dlg.Color);
        }
    }

    public class ShowFontFormItem : RichEditCommandBarButtonItem
    {
        public ShowFontFormItem() { Caption = "Font..."; }
        internal override void Execute(RichEditControl c)
        {
            using (var dlg = new FontDialog { Font = c.SelectionFont ?? c.Font, ShowColor = true, Color = c.SelectionColor })
            {
                if (dlg.ShowDialog(c.FindForm()) != DialogResult.OK) return;
                var f = dlg.Font;
                c.ApplyToSelection(r =>
                {
                    r.FontName = f.Name; r.FontSize = f.SizeInPoints; r.Bold = f.Bold; r.Italic = f.Italic;
                    r.Underline = f.Underline ? UnderlineType.Single : UnderlineType.None; r.ForeColor = dlg.Color;
                }, () => { c.SelectionFont = f; c.SelectionColor = dlg.Color; });
            }
        }
    }

    public class InsertPictureItem : RichEditCommandBarButtonItem
    {
        public InsertPictureItem() { Caption = "Picture"; }
        internal override void Execute(RichEditControl c)
        {
            using (var dlg = new OpenFileDialog { Filter = "Pictures (*.png;*.jpg;*.jpeg;*.bmp;*.gif)|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All files (*.*)|*.*" })
            {
                if (dlg.ShowDialog(c.FindForm()) != DialogResult.OK) return;
                int pos = c.CaretPosition();
                using (var img = Image.FromStream(new MemoryStream(File.ReadAllBytes(dlg.FileName))))
                    c.Document.Images.Insert(c.Document.CreatePosition(pos), img);
            }
        }
    }

    public class InsertPageBreakItem : RichEditCommandBarButtonItem
    {
        public InsertPageBreakItem() { Caption = "Page Break"; }
        internal override void Execute(RichEditControl c) => c.Document.InsertText(c.Document.CreatePosition(c.CaretPosition()), "\f");
    }

    /// <summary>Offers a few symbols; the one picked is typed at the caret.</summary>
    public class InsertSymbolItem : RichEditCommandBarButtonItem
    {
        private static readonly string[] Symbols = { "\u00B0", "\u00B1", "\u00BC", "\u00BD", "\u00BE", "\u2022", "\u2013", "\u2014", "\u00A9", "\u00AE", "\u2122", "\u2190", "\u2192", "\u00D7", "\u00F7", "\u2248", "\u2264", "\u2265", "\u221E", "\u00A7" };
        public InsertSymbolItem() { Caption = "Symbol"; }
        internal override void Execute(RichEditControl c)
        {
            using (var form = new Form { Text = "Symbol", FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterParent, ClientSize = new Size(330, 150), MinimizeBox = false, MaximizeBox = false, ShowInTaskbar = false })
            {
                var panel = new FlowLayoutPanel { Dock = DockStyle.Fill, Padding = new Padding(6) };
                string picked = null;
                foreach (var s in Symbols)
                {
                    var b = new Button { Text = s, Size = new Size(36, 30), Font = new Font(FontFamily.GenericSansSerif, 12f) };
                    b.Click += (o, e) => { picked = s; form.DialogResult = DialogResult.OK; };
                    panel.Controls.Add(b);
                }
                form.Controls.Add(panel);
                if (form.ShowDialog(c.FindForm()) == DialogResult.OK && picked != null) c.SelectedText = picked;
            }
        }
    }

    /// <summary>Edit items whose value is applied to the control's selection.</summary>
    public abstract class RichEditCommandBarEditItem : BarEditItem, IRichEditItem
    {
        protected RichEditCommandBarEditItem() { EditValueChanged += (s, e) => { if (Control != null && !Control.IsDisposed && EditValue != null) Apply(Control, EditValue); }; }
        public RichEditControl Control { get; set; }
        internal abstract void Apply(RichEditControl c, object value);
    }

    public class ChangeFontNameItem : RichEditCommandBarEditItem
    {
        internal override void Apply(RichEditControl c, object value)
        {
            string name = value.ToString().Trim();
            if (name.Length == 0 || !FontFamily.Families.Any(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))) return;
            var font = c.SelectionFont ?? c.Font;
            c.ApplyToSelection(r => r.FontName = name, () => c.SelectionFont = new Font(name, font.Size, font.Style));
        }
    }

    public class ChangeFontSizeItem : RichEditCommandBarEditItem
    {
        internal override void Apply(RichEditControl c, object value)
        {
            if (!float.TryParse(value.ToString(), NumberStyles.Float, CultureInfo.CurrentCulture, out float size) || size < 1 || size > 1638) return;
            var font = c.SelectionFont ?? c.Font;
            c.ApplyToSelection(r => r.FontSize = size, () => c.SelectionFont = new Font(font.FontFamily, size, font.Style));
        }
    }

    /// <summary>Margins in points (top, bottom, left, right) for one of the margin presets.</summary>
    public abstract class SetSectionPageMarginsItemBase : RichEditCommandBarButtonItem
    {
        internal abstract float[] Margins { get; }
        internal override void Execute(RichEditControl c)
        {
            var m = Margins;
            Sections(c, s => { s.Margins.Top = m[0]; s.Margins.Bottom = m[1]; s.Margins.Left = m[2]; s.Margins.Right = m[3]; });
        }
    }

    public class SetNormalSectionPageMarginsItem : SetSectionPageMarginsItemBase
    {
        public SetNormalSectionPageMarginsItem() { Caption = "Normal"; }
        internal override float[] Margins => new[] { 72f, 72f, 72f, 72f };
    }

    public class SetNarrowSectionPageMarginsItem : SetSectionPageMarginsItemBase
    {
        public SetNarrowSectionPageMarginsItem() { Caption = "Narrow"; }
        internal override float[] Margins => new[] { 36f, 36f, 36f, 36f };
    }

    public class SetModerateSectionPageMarginsItem : SetSectionPageMarginsItemBase
    {
        public SetModerateSectionPageMarginsItem() { Caption = "Moderate"; }
        internal override float[] Margins => new[] { 72f, 72f, 54f, 54f };
    }

    public class SetWideSectionPageMarginsItem : SetSectionPageMarginsItemBase
    {
        public SetWideSectionPageMarginsItem() { Caption = "Wide"; }
        internal override float[] Margins => new[] { 72f, 72f, 144f, 144f };
    }

    public class ChangeSectionPageMarginsItem : RichEditCommandBarSubItem
    {
        public ChangeSectionPageMarginsItem() { Caption = "Margins"; }
    }

    public class SetPortraitPageOrientationItem : RichEditCommandBarButtonItem
    {
        public SetPortraitPageOrientationItem() { Caption = "Portrait"; }
        internal override void Execute(RichEditControl c) => Sections(c, s => s.Page.Landscape = false);
    }

    public class SetLandscapePageOrientationItem : RichEditCommandBarButtonItem
    {
        public SetLandscapePageOrientationItem() { Caption = "Landscape"; }
        internal override void Execute(RichEditControl c) => Sections(c, s => s.Page.Landscape = true);
    }

    public class ChangeSectionPageOrientationItem : RichEditCommandBarSubItem
    {
        public ChangeSectionPageOrientationItem() { Caption = "Orientation"; }
    }

    /// <summary>A menu of paper sizes; the one picked is set on every section.</summary>
    public class ChangeSectionPaperKindItem : RichEditCommandBarSubItem
    {
        private sealed class PaperItem : BarButtonItem
        {
            private readonly ChangeSectionPaperKindItem owner;
            private readonly DXPaperKind kind;
            internal PaperItem(ChangeSectionPaperKindItem o, DXPaperKind k, string caption) { owner = o; kind = k; Caption = caption; }
            protected override void OnItemClick(ItemClickEventArgs e)
            {
                if (owner.Control != null) RichEditCommandBarButtonItem.Sections(owner.Control, s => s.Page.PaperKind = kind);
                base.OnItemClick(e);
            }
        }

        public ChangeSectionPaperKindItem()
        {
            Caption = "Size";
            LinksPersistInfo.AddRange(new[]
            {
                new LinkPersistInfo(new PaperItem(this, DXPaperKind.Letter, "Letter (8.5\" x 11\")")),
                new LinkPersistInfo(new PaperItem(this, DXPaperKind.Legal, "Legal (8.5\" x 14\")")),
                new LinkPersistInfo(new PaperItem(this, DXPaperKind.Executive, "Executive (7.25\" x 10.5\")")),
                new LinkPersistInfo(new PaperItem(this, DXPaperKind.A4, "A4 (210 x 297 mm)")),
                new LinkPersistInfo(new PaperItem(this, DXPaperKind.A5, "A5 (148 x 210 mm)"))
            });
        }
    }

    /// <summary>Sets how the table at the caret fits: to its contents or to the page's width.</summary>
    public abstract class ToggleTableAutoFitItemBase : RichEditCommandBarButtonItem
    {
        internal abstract bool FitContents { get; }
        internal override void Execute(RichEditControl c)
        {
            var t = c.Document.MarkAt(c.CaretPosition()).Cell?.Table;
            if (t == null) return;
            t.FitContents = FitContents;
            t.ForEachCell((cell, r, col) => cell.PreferredWidthType = WidthType.Auto);
            t.PreferredWidthType = WidthType.Auto;
        }
    }

    public class ToggleTableAutoFitContentsItem : ToggleTableAutoFitItemBase
    {
        public ToggleTableAutoFitContentsItem() { Caption = "AutoFit Contents"; }
        internal override bool FitContents => true;
    }

    public class ToggleTableAutoFitWindowItem : ToggleTableAutoFitItemBase
    {
        public ToggleTableAutoFitWindowItem() { Caption = "AutoFit Window"; }
        internal override bool FitContents => false;
    }

    public class ToggleTableAutoFitItem : RichEditCommandBarSubItem
    {
        public ToggleTableAutoFitItem() { Caption = "AutoFit"; }
    }

    public class ZoomInItem : RichEditCommandBarButtonItem
    {
        public ZoomInItem() { Caption = "Zoom In"; }
        internal override void Execute(RichEditControl c) => c.ZoomFactor = Math.Min(5f, c.ZoomFactor * 1.1f);
    }

    public class ZoomOutItem : RichEditCommandBarButtonItem
    {
        public ZoomOutItem() { Caption = "Zoom Out"; }
        internal override void Execute(RichEditControl c) => c.ZoomFactor = Math.Max(0.2f, c.ZoomFactor / 1.1f);
    }

    /// <summary>The items a controller ties to its control.</summary>
    public class BarItemCollection : Collection<BarItem>
    {
        private readonly RichEditBarController owner;
        internal BarItemCollection(RichEditBarController o) { owner = o; }
        protected override void InsertItem(int index, BarItem item)
        {
            base.InsertItem(index, item);
            if (item is IRichEditItem r && owner.Control != null) r.Control = owner.Control;
        }
    }

    /// <summary>Ties its bar items to a RichEditControl.</summary>
    public class RichEditBarController : Component, ISupportInitialize
    {
        private RichEditControl control;
        public RichEditBarController() { BarItems = new BarItemCollection(this); }
        public RichEditBarController(IContainer container) : this() { container?.Add(this); }
        public BarItemCollection BarItems { get; }
        public RichEditControl Control
        {
            get => control;
            set { control = value; foreach (var i in BarItems.OfType<IRichEditItem>()) i.Control = value; }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The bar that shows the common rich-edit commands; its items work on Control.</summary>
    public class CommonBar : Bar
    {
        private RichEditControl control;
        public CommonBar() { Text = "Common"; BarName = "Common"; }
        public RichEditControl Control
        {
            get => control;
            set
            {
                control = value;
                foreach (var l in LinksPersistInfo) if (l.Item is IRichEditItem r && r.Control == null) r.Control = value;
            }
        }
    }
}

namespace DevExpress.XtraRichEdit.Design
{
    /// <summary>The font-size box of a rich-edit bar: the usual sizes, typed sizes allowed.</summary>
    public class RepositoryItemRichEditFontSizeEdit : RepositoryItemComboBox
    {
        public RepositoryItemRichEditFontSizeEdit()
        {
            foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72 }) Items.Add(s.ToString());
        }
        public RichEditControl Control { get; set; }
    }

    /// <summary>The style box of a rich-edit bar: the paragraph styles of the control's document.</summary>
    public class RepositoryItemRichEditStyleEdit : RepositoryItemComboBox
    {
        private RichEditControl control;
        public RichEditControl Control
        {
            get => control;
            set
            {
                control = value;
                Items.Clear();
                if (value != null) foreach (var s in value.Document.ParagraphStyles) Items.Add(s.Name);
            }
        }
    }
}

namespace DevExpress.XtraRichEdit.Forms.Design
{
    /// <summary>A box of border line styles.</summary>
    public class RepositoryItemBorderLineStyle : RepositoryItemComboBox
    {
        public RepositoryItemBorderLineStyle()
        {
            foreach (var s in new[] { BorderLineStyle.None, BorderLineStyle.Single, BorderLineStyle.Dotted, BorderLineStyle.Dashed, BorderLineStyle.Double, BorderLineStyle.Thick }) Items.Add(s);
        }
        public RichEditControl Control { get; set; }
    }

    /// <summary>A box of border line weights in points.</summary>
    public class RepositoryItemBorderLineWeight : RepositoryItemComboBox
    {
        public RepositoryItemBorderLineWeight()
        {
            foreach (var w in new[] { 0.25f, 0.5f, 0.75f, 1f, 1.5f, 2.25f, 3f, 4.5f, 6f }) Items.Add(w);
        }
        public RichEditControl Control { get; set; }
    }
}
