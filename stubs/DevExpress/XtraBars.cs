// Stands in for DevExpress.XtraBars (bar manager, bars and bar items): a manager's bars become ToolStrip, MenuStrip
// (the manager's MainMenu) and StatusStrip (its StatusBar) controls laid out in rows on the form's BarDockControls.
// Each link of an item becomes a ToolStripItem that shows the item's caption, image, state and tooltip and raises the
// item's events when it is clicked; a sub item is a drop-down holding its own links, an edit item hosts the editor of
// its repository item. Also the controller that carries the bars' appearance, the link descriptions the designers
// write (LinkPersistInfo) and the enums the programs set.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Docking2010.Views
{
    public enum DockingViewStyle { Default, Light }
}

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom }
    [Flags] public enum BarCanDockStyle { Top = 4, Bottom = 16 }
    public enum BarItemPaintStyle { Standard, Caption, CaptionGlyph }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing }
    public enum BarItemLinkAlignment { Default, Right }
    [Flags] public enum BarLinkUserDefines { PaintStyle = 4, Width = 8, KeyTip = 16 }
    public enum BarButtonStyle { Default, Check }
    public enum BarItemCaptionAlignment { Bottom, Left }
    public enum CheckBoxVisibility { None, BeforeText, AfterText }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    /// <summary>The item that was clicked (or whose check state changed).</summary>
    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }

    /// <summary>The appearance of an element in its normal, hovered, pressed and disabled states.</summary>
    public class StateAppearances
    {
        public StateAppearances()
        {
            foreach (var a in new[] { Normal, Hovered, Pressed, Disabled }) a.Changed += (s, e) => Changed?.Invoke(this, EventArgs.Empty);
        }
        internal event EventHandler Changed;
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Disabled { get; } = new AppearanceObject();
    }

    /// <summary>The image of a bar item (LargeImage is the one large buttons show).</summary>
    public class BarItemImageOptions : ImageOptions
    {
        private Image largeImage;
        public Image LargeImage { get => largeImage; set { largeImage = value; OnChanged(); } }
    }

    /// <summary>Where a link is shown: the kind of strip or menu its ToolStripItem sits in.</summary>
    internal enum BarPlace { Toolbar, MainMenu, StatusBar, Menu }

    /// <summary>One ToolStripItem made for one link of an item.</summary>
    internal sealed class ItemView
    {
        internal ItemView(ToolStripItem strip, LinkPersistInfo link, BarPlace place) { Strip = strip; Link = link; Place = place; }
        internal readonly ToolStripItem Strip;
        internal readonly LinkPersistInfo Link;
        internal readonly BarPlace Place;
    }

    /// <summary>A command of a bar or menu. Every change is shown at once by all the ToolStripItems of its links.</summary>
    public abstract class BarItem : Component
    {
        internal readonly List<ItemView> Views = new List<ItemView>();
        private string caption = "", hint = "", shortcut = "";
        private bool enabled = true;
        private BarItemVisibility visibility = BarItemVisibility.Always;
        private BarItemLinkAlignment alignment;
        private BarItemPaintStyle paintStyle;
        private BorderStyles border = BorderStyles.Default;
        private SuperToolTip superTip;

        protected BarItem()
        {
            ImageOptions.Changed += (s, e) => Refresh();
            ItemAppearance.Changed += (s, e) => Refresh();
            ItemInMenuAppearance.Changed += (s, e) => Refresh();
        }

        internal BarManager Manager { get; set; }
        public string Name { get; set; }
        public int Id { get; set; }
        public Guid CategoryGuid { get; set; }
        public object Tag { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public StateAppearances ItemAppearance { get; } = new StateAppearances();
        public StateAppearances ItemInMenuAppearance { get; } = new StateAppearances();

        public string Caption { get => caption; set { caption = value ?? ""; Refresh(); } }
        public bool Enabled { get => enabled; set { enabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Refresh(); } }
        public string Hint { get => hint; set { hint = value ?? ""; Refresh(); } }
        public string ShortcutKeyDisplayString { get => shortcut; set { shortcut = value ?? ""; Refresh(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; Refresh(); } }
        public BarItemLinkAlignment Alignment { get => alignment; set { alignment = value; Refresh(); } }
        public BarItemPaintStyle PaintStyle { get => paintStyle; set { paintStyle = value; Refresh(); } }
        public BorderStyles Border { get => border; set { border = value; Refresh(); } }

        /// <summary>The item's image (the older name of ImageOptions.Image).</summary>
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }

        public event ItemClickEventHandler ItemClick;

        protected virtual void OnItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        /// <summary>A click on one of the item's ToolStripItems.</summary>
        public virtual void PerformClick()
        {
            if (enabled) OnItemClick(new ItemClickEventArgs(this));
        }

        /// <summary>The image shown: ImageOptions.Image, else the manager's image at ImageOptions.ImageIndex.</summary>
        internal Image CurrentImage
        {
            get
            {
                if (ImageOptions.Image != null) return ImageOptions.Image;
                int i = ImageOptions.ImageIndex;
                return Manager?.Images is ImageList il && i >= 0 && i < il.Images.Count ? il.Images[i] : null;
            }
        }

        /// <summary>A static item shows its caption where a button with an image shows the image only.</summary>
        internal virtual bool ShowsCaptionByDefault => false;

        /// <summary>Makes the ToolStripItem for one link of this item and keeps it in step with the item.</summary>
        internal ToolStripItem CreateView(LinkPersistInfo link, BarPlace place)
        {
            var view = new ItemView(NewStripItem(link, place), link, place);
            Views.Add(view);
            view.Strip.Disposed += (s, e) => Views.Remove(view);
            UpdateView(view);
            return view.Strip;
        }

        /// <summary>The kind of ToolStripItem this item shows as in the given place.</summary>
        internal virtual ToolStripItem NewStripItem(LinkPersistInfo link, BarPlace place)
        {
            ToolStripItem t = place == BarPlace.Menu || place == BarPlace.MainMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
            t.Click += (s, e) => PerformClick();
            return t;
        }

        /// <summary>Shows the item's current state on one of its ToolStripItems.</summary>
        internal virtual void UpdateView(ItemView v)
        {
            var t = v.Strip;
            Image img = CurrentImage;
            if (!(t is ToolStripControlHost))
            {
                t.Text = caption;
                t.Image = img;
                t.DisplayStyle = DisplayStyleFor(v, img);
            }
            t.Enabled = enabled;
            t.Visible = visibility == BarItemVisibility.Always && (v.Link == null || v.Link.Visible);
            t.Alignment = alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            var a = v.Place == BarPlace.Menu ? ItemInMenuAppearance.Normal : ItemAppearance.Normal;
            if (a.HasFont) t.Font = a.Font;
            if (a.HasForeColor) t.ForeColor = a.ForeColor;
            if (a.HasBackColor) t.BackColor = a.BackColor;
            t.ToolTipText = v.Place == BarPlace.Menu && Manager != null && !Manager.ShowScreenTipsInMenus ? "" : ToolTipText();
            if (t is ToolStripMenuItem m)
            {
                m.ShortcutKeyDisplayString = shortcut.Length > 0 ? shortcut : null;
                m.ShowShortcutKeys = shortcut.Length > 0;
            }
            if (t is ToolStripStatusLabel sl)
                sl.BorderSides = border == BorderStyles.NoBorder || border == BorderStyles.Default ? ToolStripStatusLabelBorderSides.None : ToolStripStatusLabelBorderSides.All;
        }

        /// <summary>Text, image or both, from the link's paint style (or the item's) and where the link is shown.</summary>
        internal ToolStripItemDisplayStyle DisplayStyleFor(ItemView v, Image img)
        {
            if (v.Place == BarPlace.Menu) return img != null ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Text;
            var style = v.Link != null && v.Link.HasOwnPaintStyle ? v.Link.UserPaintStyle : paintStyle;
            switch (style)
            {
                case BarItemPaintStyle.CaptionGlyph:
                    return img != null ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Text;
                case BarItemPaintStyle.Caption:
                    return ToolStripItemDisplayStyle.Text;
                default:
                    if (img == null || caption.Length == 0) return img == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.Image;
                    if (v.Place == BarPlace.Toolbar && !ShowsCaptionByDefault) return ToolStripItemDisplayStyle.Image;
                    return v.Place == BarPlace.MainMenu ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText;
            }
        }

        /// <summary>The super tip as plain text, else the hint, else the caption with its shortcut.</summary>
        internal string ToolTipText()
        {
            if (superTip != null) return superTip.ToPlainText();
            if (hint.Length > 0) return hint;
            string c = caption.Replace("&", "").Trim();
            return shortcut.Length > 0 ? c + " (" + shortcut + ")" : c;
        }

        /// <summary>Shows a change on every ToolStripItem of the item and lays their bars out again.</summary>
        internal void Refresh()
        {
            foreach (var v in Views.ToArray()) UpdateView(v);
            foreach (var dock in Views.Select(v => v.Strip.Owner?.Parent as BarDockControl).Where(d => d != null).Distinct().ToArray())
                dock.PerformLayout();
        }
    }

    /// <summary>A push button (or, with ButtonStyle Check, a button that stays down until clicked again).</summary>
    public class BarButtonItem : BarItem
    {
        private BarButtonStyle buttonStyle;
        private bool down;

        public BarButtonStyle ButtonStyle { get => buttonStyle; set { buttonStyle = value; Refresh(); } }

        public override void PerformClick()
        {
            if (!Enabled) return;
            if (buttonStyle == BarButtonStyle.Check) { down = !down; Refresh(); }
            base.PerformClick();
        }

        internal override void UpdateView(ItemView v)
        {
            base.UpdateView(v);
            if (v.Strip is ToolStripButton b) b.Checked = down;
            else if (v.Strip is ToolStripMenuItem m) m.Checked = down;
        }
    }

    /// <summary>A button with a large image and its caption beside or under it.</summary>
    public class BarLargeButtonItem : BarButtonItem
    {
        private BarItemCaptionAlignment captionAlignment;
        public BarItemCaptionAlignment CaptionAlignment { get => captionAlignment; set { captionAlignment = value; Refresh(); } }

        internal override void UpdateView(ItemView v)
        {
            base.UpdateView(v);
            if (ImageOptions.LargeImage != null && v.Place != BarPlace.Menu) v.Strip.Image = ImageOptions.LargeImage;
            if (v.Place == BarPlace.Menu) return;
            if (v.Strip.Image != null && Caption.Length > 0) v.Strip.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
            switch (captionAlignment)
            {
                case BarItemCaptionAlignment.Left: v.Strip.TextImageRelation = TextImageRelation.TextBeforeImage; break;
                default: v.Strip.TextImageRelation = TextImageRelation.ImageAboveText; break;
            }
        }
    }

    /// <summary>An item that is checked or not; a click toggles it. CheckedChanged is raised whenever Checked changes.</summary>
    public class BarCheckItem : BarItem
    {
        private bool isChecked;
        private CheckBoxVisibility checkBoxVisibility;

        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                isChecked = value;
                Refresh();
                CheckedChanged?.Invoke(this, new ItemClickEventArgs(this));
            }
        }

        public CheckBoxVisibility CheckBoxVisibility { get => checkBoxVisibility; set { checkBoxVisibility = value; Refresh(); } }

        public event ItemClickEventHandler CheckedChanged;

        public override void PerformClick()
        {
            if (!Enabled) return;
            Checked = !Checked;
            base.PerformClick();
        }

        internal override ToolStripItem NewStripItem(LinkPersistInfo link, BarPlace place)
        {
            if (place == BarPlace.Menu || checkBoxVisibility == CheckBoxVisibility.None) return base.NewStripItem(link, place);
            var box = new CheckBox { AutoCheck = false, AutoSize = true };
            box.Click += (s, e) => PerformClick();
            return new ToolStripControlHost(box);
        }

        internal override void UpdateView(ItemView v)
        {
            base.UpdateView(v);
            if (v.Strip is ToolStripButton b) b.Checked = isChecked;
            else if (v.Strip is ToolStripMenuItem m) m.Checked = isChecked;
            else if (v.Strip is ToolStripControlHost h && h.Control is CheckBox box)
            {
                box.Text = Caption;
                box.Checked = isChecked;
                box.Enabled = Enabled;
                box.Font = v.Strip.Font;
                box.CheckAlign = checkBoxVisibility == CheckBoxVisibility.AfterText ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
                box.TextAlign = checkBoxVisibility == CheckBoxVisibility.AfterText ? ContentAlignment.MiddleLeft : ContentAlignment.MiddleRight;
                box.Image = null;
                h.AutoSize = false;
                h.Size = box.PreferredSize;
            }
        }
    }

    /// <summary>A caption (and image) shown in a bar; a status bar shows it as a status label.</summary>
    public class BarStaticItem : BarItem
    {
        internal override bool ShowsCaptionByDefault => true;

        internal override ToolStripItem NewStripItem(LinkPersistInfo link, BarPlace place)
        {
            ToolStripItem t;
            if (place == BarPlace.StatusBar) t = new ToolStripStatusLabel { BorderStyle = Border3DStyle.Etched };
            else if (place == BarPlace.Menu) t = new ToolStripMenuItem();
            else t = new ToolStripLabel();
            t.Click += (s, e) => PerformClick();
            return t;
        }
    }

    /// <summary>The look of a sub item's drop-down menu.</summary>
    public class BarMenuAppearance
    {
        public StateAppearances AppearanceMenu { get; } = new StateAppearances();
        public AppearanceObject HeaderItemAppearance { get; } = new AppearanceObject();
    }

    /// <summary>A menu: its links are shown in a drop-down (a top-level menu of the main menu, or a drop-down button).</summary>
    public class BarSubItem : BarItem
    {
        public BarSubItem() { MenuAppearance.AppearanceMenu.Changed += (s, e) => Refresh(); }

        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarMenuAppearance MenuAppearance { get; } = new BarMenuAppearance();

        internal override ToolStripItem NewStripItem(LinkPersistInfo link, BarPlace place)
        {
            ToolStripDropDownItem t = place == BarPlace.Menu || place == BarPlace.MainMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            BarLayout.AddLinks(t.DropDownItems, LinksPersistInfo, BarPlace.Menu);
            return t;
        }

        internal override void UpdateView(ItemView v)
        {
            base.UpdateView(v);
            var a = MenuAppearance.AppearanceMenu.Normal;
            if (a.HasFont && v.Strip is ToolStripDropDownItem d) d.DropDown.Font = a.Font;
        }
    }

    /// <summary>An item that hosts the editor of its repository item (combo box, colour box, text box) and holds its
    /// value. EditValueChanged is raised whenever EditValue changes, by the user or by code.</summary>
    public class BarEditItem : BarItem
    {
        private object editValue;
        private RepositoryItem edit;
        private int editWidth;
        private Control editor;
        private bool showing;

        public RepositoryItem Edit { get => edit; set { edit = value; editor = null; Refresh(); } }
        public int EditWidth { get => editWidth; set { editWidth = value; Refresh(); } }

        public object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                ShowValue();
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public event EventHandler EditValueChanged;

        internal override ToolStripItem NewStripItem(LinkPersistInfo link, BarPlace place)
        {
            if (editor != null && !editor.IsDisposed) return new ToolStripLabel();
            editor = BarEditors.Create(edit, v => { if (!showing) EditValue = v; });
            editor.Disposed += (s, e) => editor = null;
            int w = link != null && (link.UserDefine & BarLinkUserDefines.Width) != 0 && link.Width > 0 ? link.Width : editWidth > 0 ? editWidth : 100;
            editor.Width = w;
            showing = true;
            try { edit?.Attach(editor); }
            finally { showing = false; }
            ShowValue();
            return new ToolStripControlHost(editor) { AutoSize = false, Size = new Size(w, editor.Height) };
        }

        internal override void UpdateView(ItemView v)
        {
            base.UpdateView(v);
            if (v.Strip is ToolStripControlHost h) h.Control.Enabled = Enabled;
        }

        /// <summary>Shows EditValue in the hosted editor without reporting it back as a user change.</summary>
        private void ShowValue()
        {
            if (editor == null) return;
            showing = true;
            try { BarEditors.Show(editor, editValue); }
            finally { showing = false; }
        }
    }

    /// <summary>The editors a BarEditItem hosts, one per kind of repository item, and how each shows a value.</summary>
    internal static class BarEditors
    {
        /// <summary>Makes the editor for a repository item; a user change calls changed with the new value.</summary>
        internal static Control Create(RepositoryItem edit, Action<object> changed)
        {
            switch (edit)
            {
                case RepositoryItemImageComboBox ic:
                    {
                        var c = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, DrawMode = DrawMode.OwnerDrawFixed, ItemHeight = 18 };
                        c.DrawItem += (s, e) => DrawImageComboItem(ic, c, e);
                        c.SelectionChangeCommitted += (s, e) => { if (c.SelectedItem is ImageComboBoxItem it) changed(it.Value); };
                        return c;
                    }
                case RepositoryItemComboBox cb:
                    {
                        var c = new ComboBox { DropDownStyle = cb.TextEditStyle == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList };
                        c.SelectionChangeCommitted += (s, e) => { if (c.SelectedIndex >= 0) changed(c.SelectedItem); };
                        c.TextChanged += (s, e) => { if (c.Focused && c.SelectedIndex < 0 && c.DropDownStyle == ComboBoxStyle.DropDown) changed(c.Text); };
                        return c;
                    }
                case RepositoryItemColorEdit ce:
                    return new ColorBox(ce, changed);
                default:
                    {
                        var t = new TextBox();
                        t.TextChanged += (s, e) => changed(t.Text);
                        return t;
                    }
            }
        }

        /// <summary>Shows a value in an editor made by Create.</summary>
        internal static void Show(Control editor, object value)
        {
            switch (editor)
            {
                case ComboBox c when c.DrawMode == DrawMode.OwnerDrawFixed:
                    {
                        int i = -1;
                        for (int k = 0; k < c.Items.Count; k++) if (c.Items[k] is ImageComboBoxItem it && Equals(it.Value, value)) { i = k; break; }
                        c.SelectedIndex = i;
                        break;
                    }
                case ComboBox c:
                    {
                        int i = value == null ? -1 : c.Items.IndexOf(value);
                        if (i >= 0) c.SelectedIndex = i;
                        else { c.SelectedIndex = -1; if (c.DropDownStyle == ComboBoxStyle.DropDown) c.Text = value?.ToString() ?? ""; }
                        break;
                    }
                case ColorBox b:
                    b.Value = value is Color col ? col : Color.Empty;
                    break;
                default:
                    editor.Text = value?.ToString() ?? "";
                    break;
            }
        }

        private static void DrawImageComboItem(RepositoryItemImageComboBox ic, ComboBox c, DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0 && c.Items[e.Index] is ImageComboBoxItem it)
            {
                var bounds = e.Bounds;
                if (ic.SmallImages != null && it.ImageIndex >= 0 && it.ImageIndex < ic.SmallImages.Images.Count)
                {
                    Image img = ic.SmallImages.Images[it.ImageIndex];
                    int x = ic.GlyphAlignment == HorzAlignment.Center && string.IsNullOrEmpty(it.Description)
                        ? bounds.X + (bounds.Width - img.Width) / 2 : bounds.X + 2;
                    e.Graphics.DrawImage(img, x, bounds.Y + (bounds.Height - img.Height) / 2, img.Width, img.Height);
                    bounds = new Rectangle(x + img.Width + 4, bounds.Y, Math.Max(0, bounds.Right - x - img.Width - 4), bounds.Height);
                }
                TextRenderer.DrawText(e.Graphics, it.Description, e.Font, bounds, e.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
            }
            e.DrawFocusRectangle();
        }
    }

    /// <summary>A colour box: shows the colour and its name; a click opens the colour dialog.</summary>
    internal sealed class ColorBox : Control
    {
        private readonly RepositoryItemColorEdit edit;
        private readonly Action<object> changed;
        private Color value = Color.Empty;

        internal ColorBox(RepositoryItemColorEdit edit, Action<object> changed)
        {
            this.edit = edit;
            this.changed = changed;
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
            Height = 22;
            BackColor = SystemColors.Window;
        }

        internal Color Value { get => value; set { this.value = value; Invalidate(); } }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            using (var dlg = new ColorDialog { Color = value.IsEmpty ? Color.Black : value, FullOpen = edit.ShowCustomColors })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) { Value = dlg.Color; changed(dlg.Color); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var r = ClientRectangle;
            ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            Color shown = value.IsEmpty ? edit.NullColor : value;
            var swatch = edit.ColorAlignment == HorzAlignment.Center ? new Rectangle(4, 4, r.Width - 8, r.Height - 8) : new Rectangle(4, 4, r.Height - 8, r.Height - 8);
            if (!shown.IsEmpty) using (var b = new SolidBrush(shown)) e.Graphics.FillRectangle(b, swatch);
            e.Graphics.DrawRectangle(Pens.Gray, swatch);
            if (edit.ColorAlignment != HorzAlignment.Center && !shown.IsEmpty)
                TextRenderer.DrawText(e.Graphics, shown.IsNamedColor ? shown.Name : $"{shown.R},{shown.G},{shown.B}", Font,
                    new Rectangle(swatch.Right + 4, 0, r.Width - swatch.Right - 4, r.Height), ForeColor, TextFormatFlags.VerticalCenter);
        }
    }

    /// <summary>How one item is linked into a bar or menu: with a separator before it, its own paint style or width.
    /// The constructors take the argument lists the designers write.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle)
        {
            UserDefine = userDefine; Item = item; UserPaintStyle = paintStyle;
        }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string keyTip, bool beginGroup, bool mostRecentlyUsed, bool visible, int width)
        {
            UserDefine = userDefine; Item = item; BeginGroup = beginGroup; Visible = visible; Width = width;
        }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string keyTip, bool beginGroup, bool mostRecentlyUsed, bool visible, int width,
            string userCaption, BarItemPaintStyle paintStyle)
            : this(userDefine, item, keyTip, beginGroup, mostRecentlyUsed, visible, width)
        {
            UserPaintStyle = paintStyle;
        }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, bool actAsButtonGroup, string keyTip, bool beginGroup, bool mostRecentlyUsed,
            bool visible, int width, string userCaption, BarItemPaintStyle paintStyle)
            : this(userDefine, item, keyTip, beginGroup, mostRecentlyUsed, visible, width, userCaption, paintStyle) { }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string keyTip, bool beginGroup, bool mostRecentlyUsed, bool visible, int width,
            string userCaption, BarItemPaintStyle paintStyle, string dropDownKeyTip, string userHint)
            : this(userDefine, item, keyTip, beginGroup, mostRecentlyUsed, visible, width, userCaption, paintStyle) { }

        internal BarItem Item { get; set; }
        internal bool BeginGroup { get; set; }
        internal BarLinkUserDefines UserDefine { get; set; }
        internal BarItemPaintStyle UserPaintStyle { get; set; }
        internal bool Visible { get; set; } = true;
        internal int Width { get; set; }

        /// <summary>Whether the link is shown in its own paint style: one marked as user-defined, or one the designer
        /// wrote beside another user-defined setting (a width).</summary>
        internal bool HasOwnPaintStyle => (UserDefine & BarLinkUserDefines.PaintStyle) != 0 || UserPaintStyle != BarItemPaintStyle.Standard;
    }

    /// <summary>The links of a bar or sub item, in order.</summary>
    public class LinksInfo : Collection<LinkPersistInfo>
    {
        public void AddRange(LinkPersistInfo[] links) { foreach (var l in links) Add(l); }
    }

    /// <summary>Builds the ToolStripItems of a list of links.</summary>
    internal static class BarLayout
    {
        internal static void AddLinks(ToolStripItemCollection target, IEnumerable<LinkPersistInfo> links, BarPlace place)
        {
            foreach (var link in links)
            {
                if (link?.Item == null) continue;
                if (link.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(link.Item.CreateView(link, place));
            }
        }

        /// <summary>Disposes ToolStripItems and their drop-downs' items, so that their items forget them.</summary>
        internal static void DisposeItems(ToolStripItemCollection items)
        {
            foreach (var t in items.Cast<ToolStripItem>().ToArray())
            {
                if (t is ToolStripDropDownItem d) DisposeItems(d.DropDownItems);
                t.Dispose();
            }
        }
    }

    /// <summary>Settings of a bar.</summary>
    public class BarOptions
    {
        private readonly Bar bar;
        private bool drawDragBorder = true, drawSizeGrip, multiLine, useWholeRow;
        internal BarOptions(Bar bar) { this.bar = bar; }
        public bool AllowCollapse { get; set; }
        public bool AllowDelete { get; set; }
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawBorder { get; set; } = true;
        public bool DrawDragBorder { get => drawDragBorder; set { drawDragBorder = value; bar.Restyle(); } }
        public bool DrawSizeGrip { get => drawSizeGrip; set { drawSizeGrip = value; bar.Restyle(); } }
        public bool MultiLine { get => multiLine; set { multiLine = value; bar.Restyle(); } }
        public bool UseWholeRow { get => useWholeRow; set { useWholeRow = value; bar.Restyle(); } }
    }

    /// <summary>The strip of a toolbar. A clicked item shows no tooltip until the pointer leaves it, as a bar shows no
    /// hint for a clicked item: the ToolStrip would bring the tooltip up after the click, below the pointer, over the
    /// next button of a vertical bar, and a click there would reach the tooltip instead of the button.</summary>
    internal class ToolbarStrip : ToolStrip
    {
        private ToolStripItem clicked;

        protected override void OnMouseUp(MouseEventArgs mea)
        {
            base.OnMouseUp(mea);
            // The click may have rebuilt the bars and dropped this strip.
            if (IsDisposed) return;
            clicked = GetItemAt(mea.Location);
            ShowItemToolTips = false;
            // Puts the pending tooltip away; the next move over the item takes it up again without one.
            base.OnMouseLeave(EventArgs.Empty);
        }

        protected override void OnMouseMove(MouseEventArgs mea)
        {
            if (clicked != null && GetItemAt(mea.Location) != clicked) OnMouseLeave(EventArgs.Empty);
            base.OnMouseMove(mea);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            clicked = null;
            ShowItemToolTips = true;
            base.OnMouseLeave(e);
        }
    }

    /// <summary>A toolbar, the main menu or the status bar of a manager. It shows as a ToolStrip (MenuStrip, StatusStrip)
    /// on the BarDockControl of its DockStyle, in row DockRow, ordered by DockCol.</summary>
    public class Bar : Component
    {
        private bool visible = true;
        private string text = "";

        public Bar() { OptionsBar = new BarOptions(this); BarAppearance.Changed += (s, e) => Restyle(); }

        internal BarManager Manager { get; set; }
        public string BarName { get; set; } = "";
        public BarCanDockStyle CanDockStyle { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.None;
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public int Offset { get; set; }
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarOptions OptionsBar { get; }
        public StateAppearances BarAppearance { get; } = new StateAppearances();

        public string Text { get => text; set { text = value ?? ""; if (Strip != null) Strip.Text = text; } }

        public bool Visible
        {
            get => visible;
            set
            {
                visible = value;
                if (Strip == null) return;
                Strip.Visible = value;
                Strip.Parent?.PerformLayout();
            }
        }

        /// <summary>The strip that shows the bar, once the manager has built it.</summary>
        internal ToolStrip Strip { get; private set; }

        internal bool Vertical => DockStyle == BarDockStyle.Left || DockStyle == BarDockStyle.Right;

        /// <summary>Makes the strip of the bar with a ToolStripItem for each link.</summary>
        internal ToolStrip CreateStrip()
        {
            ToolStrip s;
            BarPlace place;
            if (Manager != null && Manager.MainMenu == this) { s = new MenuStrip(); place = BarPlace.MainMenu; }
            else if (Manager != null && Manager.StatusBar == this) { s = new StatusStrip(); place = BarPlace.StatusBar; }
            else { s = new ToolbarStrip(); place = BarPlace.Toolbar; }
            s.Dock = System.Windows.Forms.DockStyle.None;
            s.AutoSize = false;
            s.Text = text;
            s.Visible = visible;
            s.ShowItemToolTips = true;
            Strip = s;
            Restyle();
            BarLayout.AddLinks(s.Items, LinksPersistInfo, place);
            // A strip lays right-aligned items out from its right edge in turn; reversed, they keep the links' order.
            var right = s.Items.Cast<ToolStripItem>().Where(t => t.Alignment == ToolStripItemAlignment.Right).Reverse().ToArray();
            foreach (var t in right) { s.Items.Remove(t); s.Items.Add(t); }
            return s;
        }

        /// <summary>Drops the strip (the manager is building the bars again).</summary>
        internal void DropStrip()
        {
            if (Strip == null) return;
            BarLayout.DisposeItems(Strip.Items);
            Strip.Dispose();
            Strip = null;
        }

        /// <summary>Applies the options and fonts to the strip.</summary>
        internal void Restyle()
        {
            var s = Strip;
            if (s == null) return;
            s.GripStyle = OptionsBar.DrawDragBorder && !(s is MenuStrip) && !(s is StatusStrip) ? ToolStripGripStyle.Visible : ToolStripGripStyle.Hidden;
            if (s is StatusStrip ss)
            {
                ss.SizingGrip = OptionsBar.DrawSizeGrip;
                ss.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow;
            }
            else if (Vertical) s.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
            else s.LayoutStyle = OptionsBar.MultiLine ? ToolStripLayoutStyle.Flow : ToolStripLayoutStyle.HorizontalStackWithOverflow;
            Font f = BarFont();
            if (f != null) s.Font = f;
            s.Parent?.PerformLayout();
        }

        /// <summary>The bar's own font, else the one its manager's controller gives this kind of bar.</summary>
        private Font BarFont()
        {
            if (BarAppearance.Normal.HasFont) return BarAppearance.Normal.Font;
            var c = Manager?.Controller?.AppearancesBar;
            if (c == null) return null;
            AppearanceObject a = Strip is MenuStrip ? c.MainMenuAppearance.Normal : Strip is StatusStrip ? c.StatusBarAppearance.Normal : c.BarAppearance.Normal;
            if (a.HasFont) return a.Font;
            return c.ItemsFont;
        }
    }

    /// <summary>The strip on one edge of the form that holds the manager's bars docked there. Its rows follow the bars'
    /// DockRow (a bar with UseWholeRow has a row to itself); its height (width on the left and right) fits them.</summary>
    public class BarDockControl : Control
    {
        private readonly List<Bar> bars = new List<Bar>();
        private bool arranging;

        public BarDockControl()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            TabStop = false;
        }

        public BarManager Manager { get; set; }

        private BarDockStyle Side
        {
            get
            {
                switch (Dock)
                {
                    case DockStyle.Top: return BarDockStyle.Top;
                    case DockStyle.Bottom: return BarDockStyle.Bottom;
                    case DockStyle.Left: return BarDockStyle.Left;
                    case DockStyle.Right: return BarDockStyle.Right;
                    default: return BarDockStyle.None;
                }
            }
        }

        /// <summary>Puts in the strips of the manager's bars docked on this side.</summary>
        internal void Rebuild()
        {
            foreach (var b in bars) { if (b.Strip != null) Controls.Remove(b.Strip); b.DropStrip(); }
            bars.Clear();
            if (Manager != null)
                foreach (var b in Manager.Bars)
                    if (b.DockStyle == Side && Side != BarDockStyle.None)
                    {
                        bars.Add(b);
                        Controls.Add(b.CreateStrip());
                    }
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (arranging) return;
            arranging = true;
            try { Arrange(); }
            finally { arranging = false; }
        }

        /// <summary>Places the strips row by row and sizes this control to them.</summary>
        private void Arrange()
        {
            bool vertical = Side == BarDockStyle.Left || Side == BarDockStyle.Right;
            int room = vertical ? ClientSize.Height : ClientSize.Width;
            var rows = new List<List<Bar>>();
            foreach (var b in bars.Where(b => b.Visible && b.Strip != null).OrderBy(b => b.DockRow).ThenBy(b => b.DockCol))
            {
                var last = rows.LastOrDefault();
                if (last == null || b.OptionsBar.UseWholeRow || last[0].OptionsBar.UseWholeRow || last[0].DockRow != b.DockRow) rows.Add(new List<Bar> { b });
                else last.Add(b);
            }
            int across = 0;
            foreach (var row in rows)
            {
                int along = 0, thick = 0;
                for (int i = 0; i < row.Count; i++)
                {
                    var b = row[i];
                    var s = b.Strip;
                    Size pref = s.GetPreferredSize(Size.Empty);
                    along = Math.Max(along, Math.Min(b.Offset, room - (vertical ? pref.Height : pref.Width)));
                    int length = b.OptionsBar.UseWholeRow ? room : Math.Min(vertical ? pref.Height : pref.Width, Math.Max(0, room - along));
                    int size = vertical ? pref.Width : pref.Height;
                    if (!vertical && s.LayoutStyle == ToolStripLayoutStyle.Flow) size = Math.Max(size, FlowHeight(s, length));
                    if (vertical) s.SetBounds(across, along, size, length); else s.SetBounds(along, across, length, size);
                    along += length;
                    thick = Math.Max(thick, size);
                }
                across += thick;
            }
            foreach (var b in bars) if (b.Strip != null) b.Strip.Visible = b.Visible;
            if (vertical) { if (Width != across) Width = across; }
            else if (Height != across) Height = across;
        }

        /// <summary>The height a wrapping strip needs at the given width.</summary>
        private static int FlowHeight(ToolStrip s, int width)
        {
            int x = 0, rowHeight = 0, height = 0;
            foreach (ToolStripItem t in s.Items)
            {
                if (!t.Available) continue;
                Size p = t.GetPreferredSize(Size.Empty);
                int w = p.Width + t.Margin.Horizontal;
                if (x > 0 && x + w > width) { height += rowHeight; x = 0; rowHeight = 0; }
                x += w;
                rowHeight = Math.Max(rowHeight, p.Height + t.Margin.Vertical);
            }
            return height + rowHeight + s.Padding.Vertical;
        }
    }

    /// <summary>A category of items (only named).</summary>
    public class BarManagerCategory
    {
        public BarManagerCategory(string name, Guid guid) { }
    }

    /// <summary>A list with an owner that is told of each element added and removed.</summary>
    public class OwnedCollection<T> : Collection<T>
    {
        private readonly Action<T> added, removed;
        internal OwnedCollection(Action<T> added, Action<T> removed = null) { this.added = added; this.removed = removed; }
        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); added?.Invoke(item); }
        protected override void SetItem(int index, T item) { T old = this[index]; base.SetItem(index, item); removed?.Invoke(old); added?.Invoke(item); }
        protected override void RemoveItem(int index) { T old = this[index]; base.RemoveItem(index); removed?.Invoke(old); }
        protected override void ClearItems() { var old = this.ToArray(); base.ClearItems(); foreach (var o in old) removed?.Invoke(o); }
        public void AddRange(T[] items) { foreach (var i in items) Add(i); }
    }

    public class BarManagerOptionsLayout
    {
        public bool AllowAddNewItems { get; set; } = true;
    }

    /// <summary>The bars, items and dock controls of a form. When its initialization ends (EndInit) it builds each bar's
    /// strip on the dock control of the bar's side.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        private bool initializing;
        private bool showScreenTipsInMenus = true;

        public BarManager(IContainer container)
        {
            Bars = new OwnedCollection<Bar>(b => b.Manager = this);
            Items = new OwnedCollection<BarItem>(i => i.Manager = this);
            DockControls = new OwnedCollection<BarDockControl>(d => d.Manager = this);
            Categories = new OwnedCollection<BarManagerCategory>(null);
            RepositoryItems = new OwnedCollection<RepositoryItem>(null);
            container?.Add(this);
        }

        public OwnedCollection<Bar> Bars { get; }
        public OwnedCollection<BarItem> Items { get; }
        public OwnedCollection<BarDockControl> DockControls { get; }
        public OwnedCollection<BarManagerCategory> Categories { get; }
        public OwnedCollection<RepositoryItem> RepositoryItems { get; }
        public BarManagerOptionsLayout OptionsLayout { get; } = new BarManagerOptionsLayout();
        public BarAndDockingController Controller { get; set; }
        public Control Form { get; set; }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public object Images { get; set; }
        public int MaxItemId { get; set; }
        public Font DockWindowTabFont { get; set; }
        public bool HideBarsWhenMerging { get; set; } = true;
        public ToolTipController ToolTipController { get; set; }

        /// <summary>Whether items in drop-down menus show their tooltips.</summary>
        public bool ShowScreenTipsInMenus
        {
            get => showScreenTipsInMenus;
            set { showScreenTipsInMenus = value; foreach (var i in Items) i.Refresh(); }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            Build();
        }

        /// <summary>Builds the strips of all bars on their dock controls.</summary>
        internal void Build()
        {
            if (initializing) return;
            foreach (var d in DockControls) d.Rebuild();
        }

        /// <summary>Writes where each bar is docked and whether it is shown.</summary>
        public void SaveLayoutToXml(string xmlFile)
        {
            var doc = new XmlDocument();
            var root = doc.AppendChild(doc.CreateElement("BarManagerLayout"));
            foreach (var b in Bars)
            {
                var e = doc.CreateElement("Bar");
                e.SetAttribute("Name", b.BarName);
                e.SetAttribute("Visible", b.Visible ? "true" : "false");
                e.SetAttribute("DockStyle", b.DockStyle.ToString());
                e.SetAttribute("DockRow", b.DockRow.ToString());
                e.SetAttribute("DockCol", b.DockCol.ToString());
                e.SetAttribute("Offset", b.Offset.ToString());
                root.AppendChild(e);
            }
            doc.Save(xmlFile);
        }

        /// <summary>Docks and shows the bars as a file written by SaveLayoutToXml says (matched by BarName).</summary>
        public void RestoreLayoutFromXml(string xmlFile)
        {
            var doc = new XmlDocument();
            doc.Load(xmlFile);
            foreach (XmlElement e in doc.SelectNodes("/BarManagerLayout/Bar"))
            {
                var b = Bars.FirstOrDefault(x => x.BarName == e.GetAttribute("Name"));
                if (b == null) continue;
                b.DockStyle = (BarDockStyle)Enum.Parse(typeof(BarDockStyle), e.GetAttribute("DockStyle"));
                b.DockRow = int.Parse(e.GetAttribute("DockRow"));
                b.DockCol = int.Parse(e.GetAttribute("DockCol"));
                b.Offset = int.Parse(e.GetAttribute("Offset"));
                b.Visible = e.GetAttribute("Visible") == "true";
            }
            Build();
        }
    }

    /// <summary>Appearances the controller gives the manager's bars and menus.</summary>
    public class BarControllerAppearances
    {
        public StateAppearances BarAppearance { get; } = new StateAppearances();
        public StateAppearances MainMenuAppearance { get; } = new StateAppearances();
        public StateAppearances StatusBarAppearance { get; } = new StateAppearances();
        public AppearanceObject Dock { get; } = new AppearanceObject();
        public SubMenuAppearances SubMenu { get; } = new SubMenuAppearances();
        public Font ItemsFont { get; set; }
    }

    public class SubMenuAppearances
    {
        public StateAppearances AppearanceMenu { get; } = new StateAppearances();
        public AppearanceObject MenuBar { get; } = new AppearanceObject();
    }

    public class DocumentManagerAppearances
    {
        public AppearanceObject View { get; } = new AppearanceObject();
    }

    public class BarControllerProperties
    {
        public bool AllowLinkLighting { get; set; } = true;
    }

    public class DockingControllerProperties
    {
        public Docking2010.Views.DockingViewStyle ViewStyle { get; set; }
    }

    /// <summary>Appearance shared by the bars of the managers that use it (fonts of toolbars, main menu, status bar).</summary>
    public class BarAndDockingController : Component, ISupportInitialize
    {
        public BarAndDockingController(IContainer container) { container?.Add(this); }

        public BarControllerAppearances AppearancesBar { get; } = new BarControllerAppearances();
        public DocumentManagerAppearances AppearancesDocumentManager { get; } = new DocumentManagerAppearances();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public BarControllerProperties PropertiesBar { get; } = new BarControllerProperties();
        public DockingControllerProperties PropertiesDocking { get; } = new DockingControllerProperties();

        public void BeginInit() { }
        public void EndInit() { }
    }
}
