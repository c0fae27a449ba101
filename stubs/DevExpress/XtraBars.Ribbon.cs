// Stands in for the gallery of DevExpress.XtraBars.Ribbon (GalleryControl and its client, the gallery with its groups
// and items, the item events) and DevExpress.XtraBars.Ribbon.Gallery (ItemCheckMode). The gallery shows each group as
// a caption line followed by a tile per item (image over caption) in a FlowLayoutPanel; a click on a tile checks the
// item as the check mode says and raises ItemClick.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Drawing;
using DevExpress.XtraBars.Ribbon.Gallery;

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    /// <summary>How clicks check items: not at all, one item of the gallery (Radio: a click never unchecks), one item of
    /// each group, or each item on its own.</summary>
    public enum ItemCheckMode { None, SingleCheck, SingleRadio, Multiple, SingleCheckInGroup, SingleRadioInGroup, MultipleInGroup }
}

namespace DevExpress.XtraBars.Ribbon
{
    public delegate void GalleryItemClickEventHandler(object sender, GalleryItemClickEventArgs e);
    public delegate void GalleryItemEventHandler(object sender, GalleryItemEventArgs e);

    /// <summary>The item that was clicked.</summary>
    public class GalleryItemClickEventArgs : EventArgs
    {
        public GalleryItemClickEventArgs(GalleryItem item) { Item = item; }
        public GalleryItem Item { get; }
    }

    /// <summary>The item whose check state changed, and its gallery.</summary>
    public class GalleryItemEventArgs : EventArgs
    {
        public GalleryItemEventArgs(GalleryControlGallery gallery, GalleryItem item) { Gallery = gallery; Item = item; }
        public GalleryControlGallery Gallery { get; }
        public GalleryItem Item { get; }
    }

    /// <summary>One image of a gallery group, with its caption and check state.</summary>
    public class GalleryItem
    {
        private string caption = "";
        private bool isChecked, enabled = true, visible = true;

        public GalleryItem()
        {
            ImageOptions.Changed += (s, e) => Changed(false);
            AppearanceCaption.Changed += (s, e) => Changed(false);
        }

        public GalleryItem(Image image, string caption, string description) : this()
        {
            ImageOptions.Image = image;
            Caption = caption;
        }

        /// <summary>A copy of another item: image, caption, tag and states.</summary>
        public GalleryItem(GalleryItem source) : this(source.ImageOptions.Image, source.Caption, null)
        {
            Tag = source.Tag;
            enabled = source.Enabled;
            visible = source.Visible;
            isChecked = source.Checked;
        }

        public GalleryItemGroup GalleryGroup { get; internal set; }
        public object Tag { get; set; }
        public ImageOptions ImageOptions { get; } = new ImageOptions();
        public StateAppearances AppearanceCaption { get; } = new StateAppearances();

        public string Caption { get => caption; set { caption = value ?? ""; Changed(false); } }
        public bool Enabled { get => enabled; set { enabled = value; Changed(false); } }
        public bool Visible { get => visible; set { visible = value; Changed(true); } }

        /// <summary>Checking an item in a single-check mode unchecks the others of its gallery (or group).
        /// Each change raises the gallery's ItemCheckedChanged.</summary>
        public bool Checked
        {
            get => isChecked;
            set
            {
                if (isChecked == value) return;
                var gallery = GalleryGroup?.Gallery;
                if (value && gallery != null) gallery.UncheckOthers(this);
                isChecked = value;
                Changed(false);
                gallery?.OnItemCheckedChanged(this);
            }
        }

        private void Changed(bool visibility) => GalleryGroup?.Gallery?.Owner?.ItemChanged(this, visibility);
    }

    /// <summary>A captioned group of gallery items.</summary>
    public class GalleryItemGroup
    {
        private string caption = "";
        public GalleryItemGroup()
        {
            Items = new OwnedCollection<GalleryItem>(i => { i.GalleryGroup = this; Gallery?.Owner?.SyncTiles(); },
                                                     i => { i.GalleryGroup = null; Gallery?.Owner?.SyncTiles(); });
        }
        internal GalleryControlGallery Gallery { get; set; }
        public OwnedCollection<GalleryItem> Items { get; }
        public string Caption { get => caption; set { caption = value ?? ""; Gallery?.Owner?.SyncTiles(); } }
    }

    public class GalleryAppearances
    {
        public AppearanceObject FilterPanelCaption { get; } = new AppearanceObject();
        public AppearanceObject GroupCaption { get; } = new AppearanceObject();
        public StateAppearances ItemCaptionAppearance { get; } = new StateAppearances();
    }

    /// <summary>The gallery of a GalleryControl: its groups, item size and check mode, and the item events.
    /// (Named so because DevExpress.XtraBars.Ribbon.Gallery is the namespace of ItemCheckMode.)</summary>
    public class GalleryControlGallery
    {
        private Size imageSize = new Size(64, 64);
        private bool showItemText;
        private ImageLayoutMode itemImageLayout;

        internal GalleryControlGallery(GalleryControl owner)
        {
            Owner = owner;
            Groups = new OwnedCollection<GalleryItemGroup>(g => { g.Gallery = this; Owner.SyncTiles(); }, g => { g.Gallery = null; Owner.SyncTiles(); });
            Appearance.GroupCaption.Changed += (s, e) => Owner.SyncTiles();
            Appearance.ItemCaptionAppearance.Changed += (s, e) => Owner.SyncTiles();
        }

        internal GalleryControl Owner { get; }
        public OwnedCollection<GalleryItemGroup> Groups { get; }
        public GalleryAppearances Appearance { get; } = new GalleryAppearances();
        public ItemCheckMode ItemCheckMode { get; set; }
        public Size ImageSize { get => imageSize; set { imageSize = value; Owner.SyncTiles(); } }
        public bool ShowItemText { get => showItemText; set { showItemText = value; Owner.SyncTiles(); } }
        public ImageLayoutMode ItemImageLayout { get => itemImageLayout; set { itemImageLayout = value; Owner.SyncTiles(); } }

        public event GalleryItemClickEventHandler ItemClick;
        public event GalleryItemEventHandler ItemCheckedChanged;

        /// <summary>The checked items of all groups, in order.</summary>
        public List<GalleryItem> GetCheckedItems() => Groups.SelectMany(g => g.Items).Where(i => i.Checked).ToList();

        internal void OnItemCheckedChanged(GalleryItem item) => ItemCheckedChanged?.Invoke(this, new GalleryItemEventArgs(this, item));

        /// <summary>Unchecks the items that a single-check mode does not let stay checked beside item.</summary>
        internal void UncheckOthers(GalleryItem item)
        {
            IEnumerable<GalleryItem> others;
            switch (ItemCheckMode)
            {
                case ItemCheckMode.SingleCheck:
                case ItemCheckMode.SingleRadio:
                    others = Groups.SelectMany(g => g.Items); break;
                case ItemCheckMode.SingleCheckInGroup:
                case ItemCheckMode.SingleRadioInGroup:
                    others = item.GalleryGroup.Items; break;
                default:
                    return;
            }
            foreach (var o in others.Where(o => o != item && o.Checked).ToArray()) o.Checked = false;
        }

        /// <summary>A click on an item's tile: its check state changes as the mode says, then ItemClick is raised.</summary>
        internal void Click(GalleryItem item)
        {
            if (!item.Enabled) return;
            switch (ItemCheckMode)
            {
                case ItemCheckMode.SingleRadio:
                case ItemCheckMode.SingleRadioInGroup:
                    item.Checked = true; break;
                case ItemCheckMode.None:
                    break;
                default:
                    item.Checked = !item.Checked; break;
            }
            ItemClick?.Invoke(this, new GalleryItemClickEventArgs(item));
        }
    }

    /// <summary>A control that shows a gallery: a caption line per group and a tile per visible item, in its client.</summary>
    public class GalleryControl : Control, ISupportInitialize
    {
        private readonly Dictionary<GalleryItemGroup, Label> captions = new Dictionary<GalleryItemGroup, Label>();
        private readonly Dictionary<GalleryItem, GalleryTile> tiles = new Dictionary<GalleryItem, GalleryTile>();
        private GalleryControlClient client;
        private bool initializing;

        public GalleryControl()
        {
            Gallery = new GalleryControlGallery(this);
        }

        /// <summary>The gallery; marked Content so that a form can handle its events with Handles control.Gallery.Event.</summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public GalleryControlGallery Gallery { get; }

        /// <summary>The panel that holds the tiles (the designer's GalleryControlClient, else one made here).</summary>
        internal GalleryControlClient Client
        {
            get
            {
                if (client == null) new GalleryControlClient { GalleryControl = this };
                return client;
            }
            set
            {
                if (client != null && client != value)
                {
                    client.Controls.Clear();
                    Controls.Remove(client);
                    client.Dispose();
                }
                client = value;
                if (value.Parent != this) Controls.Add(value);
                value.Dock = DockStyle.Fill;
                SyncTiles();
            }
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; SyncTiles(); }

        /// <summary>Brings the client's labels and tiles in line with the groups and items, in their order.</summary>
        internal void SyncTiles()
        {
            if (initializing) return;
            var host = Client;
            var wanted = new List<Control>();
            foreach (var g in Gallery.Groups)
            {
                if (!captions.TryGetValue(g, out var label))
                    captions[g] = label = new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft, Margin = new Padding(3, 6, 3, 3) };
                label.Text = g.Caption;
                if (Gallery.Appearance.GroupCaption.HasFont) label.Font = Gallery.Appearance.GroupCaption.Font;
                label.Height = label.Font.Height + 6;
                label.Width = Math.Max(10, host.ClientSize.Width - 10);
                wanted.Add(label);
                foreach (var i in g.Items)
                {
                    if (!tiles.TryGetValue(i, out var tile)) tiles[i] = tile = new GalleryTile(this, i);
                    tile.Fit();
                    tile.Visible = i.Visible;
                    wanted.Add(tile);
                }
            }
            host.SuspendLayout();
            foreach (var c in host.Controls.Cast<Control>().Except(wanted).ToArray())
            {
                host.Controls.Remove(c);
                c.Dispose();
            }
            foreach (var g in captions.Keys.Where(g => !wanted.Contains(captions[g])).ToArray()) captions.Remove(g);
            foreach (var i in tiles.Keys.Where(i => !wanted.Contains(tiles[i])).ToArray()) tiles.Remove(i);
            for (int k = 0; k < wanted.Count; k++)
            {
                if (wanted[k].Parent != host) host.Controls.Add(wanted[k]);
                if (host.Controls.GetChildIndex(wanted[k]) != k) host.Controls.SetChildIndex(wanted[k], k);
            }
            host.ResumeLayout(true);
        }

        /// <summary>Shows a change of one item on its tile.</summary>
        internal void ItemChanged(GalleryItem item, bool visibility)
        {
            if (!tiles.TryGetValue(item, out var tile)) return;
            if (visibility) tile.Visible = item.Visible;
            else tile.Invalidate();
        }

        /// <summary>Keeps the group caption lines as wide as the client, so that each group starts a new line.</summary>
        internal void ClientResized()
        {
            foreach (var l in captions.Values) l.Width = Math.Max(10, client.ClientSize.Width - 10);
        }
    }

    /// <summary>The panel of a GalleryControl in which the tiles flow.</summary>
    public class GalleryControlClient : FlowLayoutPanel
    {
        private GalleryControl galleryControl;

        public GalleryControlClient()
        {
            AutoScroll = true;
            BackColor = Color.White;
        }

        public GalleryControl GalleryControl
        {
            get => galleryControl;
            set { galleryControl = value; if (value != null) value.Client = this; }
        }

        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);
            galleryControl?.ClientResized();
        }
    }

    /// <summary>The tile of one gallery item: its image over its caption, coloured by its check and mouse state.</summary>
    internal sealed class GalleryTile : Control
    {
        private static readonly Color CheckedBack = Color.FromArgb(64, 110, 160), HotBack = Color.FromArgb(110, 150, 200), PressedBack = Color.FromArgb(40, 80, 130);
        private readonly GalleryControl owner;
        private readonly GalleryItem item;
        private bool hot, pressed;

        internal GalleryTile(GalleryControl owner, GalleryItem item)
        {
            this.owner = owner;
            this.item = item;
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            Margin = new Padding(4);
            Cursor = Cursors.Hand;
        }

        private GalleryControlGallery Gallery => owner.Gallery;

        /// <summary>Sizes the tile to the gallery's image size and caption line.</summary>
        internal void Fit()
        {
            var s = Gallery.ImageSize;
            Size = new Size(s.Width + 8, s.Height + 8 + (Gallery.ShowItemText ? CaptionFont(Gallery.Appearance.ItemCaptionAppearance.Normal, item.AppearanceCaption.Normal).Height + 6 : 0));
            Invalidate();
        }

        private Font CaptionFont(AppearanceObject galleryState, AppearanceObject itemState) =>
            itemState.HasFont ? itemState.Font : galleryState.HasFont ? galleryState.Font : owner.Font;

        protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); hot = true; Invalidate(); }
        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); hot = pressed = false; Invalidate(); }
        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); if (e.Button == MouseButtons.Left) { pressed = true; Invalidate(); } }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            bool click = pressed && ClientRectangle.Contains(e.Location);
            pressed = false;
            Invalidate();
            if (click) Gallery.Click(item);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            bool enabled = item.Enabled;
            AppearanceObject galleryState, itemState;
            Color back;
            if (!enabled) { galleryState = Gallery.Appearance.ItemCaptionAppearance.Disabled; itemState = item.AppearanceCaption.Disabled; back = BackColor; }
            else if (pressed) { galleryState = Gallery.Appearance.ItemCaptionAppearance.Pressed; itemState = item.AppearanceCaption.Pressed; back = PressedBack; }
            else if (hot) { galleryState = Gallery.Appearance.ItemCaptionAppearance.Hovered; itemState = item.AppearanceCaption.Hovered; back = HotBack; }
            else { galleryState = Gallery.Appearance.ItemCaptionAppearance.Normal; itemState = item.AppearanceCaption.Normal; back = item.Checked ? CheckedBack : BackColor; }
            if (item.Checked && enabled && !pressed && !hot) back = CheckedBack;
            using (var b = new SolidBrush(back)) g.FillRectangle(b, ClientRectangle);

            var size = Gallery.ImageSize;
            var imgRect = new Rectangle(4, 4, size.Width, size.Height);
            var img = item.ImageOptions.Image;
            if (img != null)
            {
                var r = Gallery.ItemImageLayout == ImageLayoutMode.Stretch ? imgRect : Fit(img.Size, imgRect);
                if (enabled) g.DrawImage(img, r);
                else using (var bmp = new Bitmap(img, r.Size)) ControlPaint.DrawImageDisabled(g, bmp, r.X, r.Y, back);
            }
            if (Gallery.ShowItemText)
            {
                Color fore = itemState.HasForeColor ? itemState.ForeColor : galleryState.HasForeColor ? galleryState.ForeColor : ForeColor;
                if (!enabled) fore = SystemColors.GrayText;
                else if (item.Checked && !hot && !pressed && !itemState.HasForeColor) fore = Color.White;
                var textRect = new Rectangle(2, imgRect.Bottom + 2, Width - 4, Height - imgRect.Bottom - 2);
                TextRenderer.DrawText(g, item.Caption, CaptionFont(galleryState, itemState), textRect, fore,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            }
        }

        /// <summary>The image rectangle that keeps the image's proportions inside r.</summary>
        private static Rectangle Fit(Size img, Rectangle r)
        {
            if (img.Width <= 0 || img.Height <= 0) return r;
            double k = Math.Min((double)r.Width / img.Width, (double)r.Height / img.Height);
            int w = (int)(img.Width * k), h = (int)(img.Height * k);
            return new Rectangle(r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h);
        }
    }
}
