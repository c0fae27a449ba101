// Stands in for DevExpress.XtraNavBar: a navigation bar drawn as a column of group headers, each followed (while the
// group is expanded) by the links of its items. A click on a header expands or collapses the group, a click on a link
// selects it and raises LinkClicked; CalcHitInfo tells what lies under a point.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;

namespace DevExpress.XtraNavBar
{
    /// <summary>
    /// Lays out the visible groups as a column of rows, each header followed by its links while the
    /// group is expanded, and recomputes that layout whenever a group, collection, appearance, font
    /// or size changes, unless BeginUpdate calls are still open. Mouse moves and presses mark hot
    /// and pressed rows; releasing the left button on the row it was pressed on toggles a group or
    /// selects a link and raises LinkClicked. Painting picks an appearance by state and falls back
    /// to the plain header or item appearance. This stub offers only three hit kinds, where
    /// DevExpress distinguishes more areas of the bar.
    /// </summary>
    public enum NavBarHitTest { None, GroupCaption, Link }

    public delegate void NavBarLinkEventHandler(object sender, NavBarLinkEventArgs e);

    /// <summary>The link that was clicked.</summary>
    public class NavBarLinkEventArgs : EventArgs
    {
        public NavBarLinkEventArgs(NavBarItemLink link) { Link = link; }
        public NavBarItemLink Link { get; }
    }

    /// <summary>What lies under a point of the bar: a group header, a link, or nothing.</summary>
    public class NavBarHitInfo
    {
        /// <summary>
        /// Only the hit kind and the group are kept, so a hit on a link does not say which link it
        /// was; DevExpress's NavBarHitInfo also reports the link.
        /// </summary>
        internal NavBarHitInfo(NavBarHitTest hitTest, NavBarGroup group) { HitTest = hitTest; Group = group; }
        public NavBarHitTest HitTest { get; }
        public NavBarGroup Group { get; }
    }

    /// <summary>An item of the bar; it is shown through its links in groups.</summary>
    public class NavBarItem
    {
        public NavBarItem(string caption) { Caption = caption ?? ""; }
        public string Caption { get; }
        public int SmallImageIndex { get; set; } = -1;
        public object Tag { get; set; }
    }

    /// <summary>One showing of an item in a group.</summary>
    public class NavBarItemLink
    {
        internal NavBarItemLink(NavBarItem item, NavBarGroup group) { Item = item; Group = group; }
        public NavBarItem Item { get; }
        public NavBarGroup Group { get; }
        public string Caption => Item.Caption;
    }

    /// <summary>The links of a group; adding an item puts it into the bar's items too.</summary>
    public class NavBarItemLinkCollection : OwnedCollection<NavBarItemLink>
    {
        private readonly NavBarGroup group;

        internal NavBarItemLinkCollection(NavBarGroup group)
            : base(l => { var bar = group.NavBar; if (bar != null && !bar.Items.Contains(l.Item)) bar.Items.Add(l.Item); bar?.Relayout(); },
                   l => group.NavBar?.Relayout())
        {
            this.group = group;
        }

        public NavBarItemLink Add(NavBarItem item)
        {
            var link = new NavBarItemLink(item, group);
            Add(link);
            return link;
        }
    }

    /// <summary>A group of the bar: a header with its caption and, while expanded, its links.</summary>
    public class NavBarGroup
    {
        private string caption = "";
        private bool visible = true, expanded;
        private int largeImageIndex = -1;

        public NavBarGroup() { ItemLinks = new NavBarItemLinkCollection(this); }

        internal NavBarControl NavBar { get; set; }
        public NavBarItemLinkCollection ItemLinks { get; }
        public object Tag { get; set; }
        public string Caption { get => caption; set { caption = value ?? ""; NavBar?.Relayout(); } }
        public bool Visible { get => visible; set { visible = value; NavBar?.Relayout(); } }
        public bool Expanded { get => expanded; set { expanded = value; NavBar?.Relayout(); } }
        public int LargeImageIndex { get => largeImageIndex; set { largeImageIndex = value; NavBar?.Relayout(); } }
    }

    /// <summary>The groups of a bar; Add() makes a new group.</summary>
    public class NavBarGroupCollection : OwnedCollection<NavBarGroup>
    {
        internal NavBarGroupCollection(NavBarControl bar) : base(g => { g.NavBar = bar; bar.Relayout(); }, g => { g.NavBar = null; bar.Relayout(); }) { }

        public NavBarGroup Add()
        {
            var g = new NavBarGroup();
            Add(g);
            return g;
        }
    }

    /// <summary>The items of a bar; clearing it removes their links from the groups.</summary>
    public class NavBarItemCollection : OwnedCollection<NavBarItem>
    {
        private readonly NavBarControl bar;
        internal NavBarItemCollection(NavBarControl bar) : base(null) { this.bar = bar; }

        protected override void ClearItems()
        {
            bar.BeginUpdate();
            foreach (var g in bar.Groups)
                foreach (var l in g.ItemLinks.Where(l => Contains(l.Item)).ToArray()) g.ItemLinks.Remove(l);
            base.ClearItems();
            bar.EndUpdate();
        }
    }

    public class NavBarAppearances
    {
        public AppearanceObject GroupHeader { get; } = new AppearanceObject();
        public AppearanceObject GroupHeaderActive { get; } = new AppearanceObject();
        public AppearanceObject GroupHeaderHotTracked { get; } = new AppearanceObject();
        public AppearanceObject GroupHeaderPressed { get; } = new AppearanceObject();
        public AppearanceObject Item { get; } = new AppearanceObject();
        public AppearanceObject ItemActive { get; } = new AppearanceObject();
        public AppearanceObject ItemHotTracked { get; } = new AppearanceObject();
        public AppearanceObject ItemPressed { get; } = new AppearanceObject();
    }

    public class NavPaneOptions
    {
        public int ExpandedWidth { get; set; }
    }

    /// <summary>The navigation bar control.</summary>
    public class NavBarControl : ScrollableControl, ISupportInitialize
    {
        /// <summary>A drawn row: a group header or a link.</summary>
        private sealed class Row
        {
            internal Rectangle Bounds;
            internal NavBarGroup Group;
            internal NavBarItemLink Link;
        }

        private readonly List<Row> rows = new List<Row>();
        private int updates;
        private Row hot, pressed;
        private NavBarItemLink selected;

        public NavBarControl()
        {
            Groups = new NavBarGroupCollection(this);
            Items = new NavBarItemCollection(this);
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint |
                     ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            AutoScroll = true;
            foreach (var a in new[] { Appearance.GroupHeader, Appearance.Item }) a.Changed += (s, e) => Relayout();
        }

        public NavBarGroupCollection Groups { get; }
        public NavBarItemCollection Items { get; }
        public NavBarAppearances Appearance { get; } = new NavBarAppearances();
        public NavPaneOptions OptionsNavPane { get; } = new NavPaneOptions();
        public object LargeImages { get; set; }
        public bool StoreDefaultPaintStyleName { get; set; }

        public event NavBarLinkEventHandler LinkClicked;

        public void BeginUpdate() { updates++; }
        public void EndUpdate() { if (updates > 0) updates--; Relayout(); }
        public void BeginInit() { BeginUpdate(); }
        public void EndInit() { EndUpdate(); }

        /// <summary>What lies under a point given in client coordinates.</summary>
        public NavBarHitInfo CalcHitInfo(Point pt)
        {
            var row = RowAt(pt);
            if (row == null) return new NavBarHitInfo(NavBarHitTest.None, null);
            return new NavBarHitInfo(row.Link == null ? NavBarHitTest.GroupCaption : NavBarHitTest.Link, row.Group);
        }

        private Font boldFont;
        private Font HeaderFont => Appearance.GroupHeader.HasFont ? Appearance.GroupHeader.Font : boldFont ?? (boldFont = new Font(Font, FontStyle.Bold));
        private Font ItemFont => Appearance.Item.HasFont ? Appearance.Item.Font : Font;

        /// <summary>Works out the rows of the visible groups and their links.</summary>
        internal void Relayout()
        {
            if (updates > 0) return;
            rows.Clear();
            int y = 0, w = Math.Max(0, ClientSize.Width);
            int headerHeight = HeaderFont.Height + 14, linkHeight = ItemFont.Height + 8;
            foreach (var g in Groups.Where(g => g.Visible))
            {
                rows.Add(new Row { Bounds = new Rectangle(0, y, w, headerHeight), Group = g });
                y += headerHeight + 1;
                if (!g.Expanded) continue;
                foreach (var l in g.ItemLinks)
                {
                    rows.Add(new Row { Bounds = new Rectangle(0, y, w, linkHeight), Group = g, Link = l });
                    y += linkHeight;
                }
                y += 4;
            }
            if (!rows.Contains(hot)) hot = null;
            AutoScrollMinSize = new Size(0, y);
            Invalidate();
        }

        private Row RowAt(Point client)
        {
            var p = new Point(client.X - AutoScrollPosition.X, client.Y - AutoScrollPosition.Y);
            return rows.FirstOrDefault(r => r.Bounds.Contains(p));
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Relayout(); }
        protected override void OnFontChanged(EventArgs e) { boldFont = null; base.OnFontChanged(e); Relayout(); }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            var r = RowAt(e.Location);
            if (r != hot) { hot = r; Cursor = r != null ? Cursors.Hand : Cursors.Default; Invalidate(); }
        }

        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); hot = null; Invalidate(); }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button == MouseButtons.Left) { pressed = RowAt(e.Location); Invalidate(); }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            var r = RowAt(e.Location);
            bool click = e.Button == MouseButtons.Left && r != null && pressed != null && r.Group == pressed.Group && r.Link == pressed.Link;
            pressed = null;
            Invalidate();
            if (!click) return;
            if (r.Link == null) r.Group.Expanded = !r.Group.Expanded;
            else
            {
                selected = r.Link;
                LinkClicked?.Invoke(this, new NavBarLinkEventArgs(r.Link));
            }
        }

        private static AppearanceObject Pick(params AppearanceObject[] states) => states.FirstOrDefault(a => a.HasFont || a.HasForeColor) ?? states[states.Length - 1];

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            foreach (var r in rows)
            {
                bool isHot = r == hot, isPressed = r == pressed;
                if (r.Link == null)
                {
                    var a = Pick(isPressed ? Appearance.GroupHeaderPressed : isHot ? Appearance.GroupHeaderHotTracked : Appearance.GroupHeaderActive, Appearance.GroupHeader);
                    Font f = a.HasFont ? a.Font : HeaderFont;
                    Color fore = a.HasForeColor ? a.ForeColor : Appearance.GroupHeader.HasForeColor ? Appearance.GroupHeader.ForeColor : ForeColor;
                    using (var b = new LinearGradientBrush(r.Bounds, Color.FromArgb(250, 250, 250), isHot ? Color.FromArgb(215, 225, 240) : Color.FromArgb(228, 228, 228), 90f))
                        g.FillRectangle(b, r.Bounds);
                    g.DrawLine(SystemPens.ControlDark, r.Bounds.Left, r.Bounds.Bottom - 1, r.Bounds.Right, r.Bounds.Bottom - 1);
                    int x = 6;
                    var img = ImageSource.Get(LargeImages, r.Group.LargeImageIndex);
                    if (img != null)
                    {
                        int s = r.Bounds.Height - 6;
                        g.DrawImage(img, new Rectangle(x, r.Bounds.Y + 3, s, s));
                        x += s + 6;
                    }
                    TextRenderer.DrawText(g, r.Group.Caption, f, new Rectangle(x, r.Bounds.Y, r.Bounds.Width - x - 24, r.Bounds.Height), fore,
                        TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                    int cx = r.Bounds.Right - 14, cy = r.Bounds.Y + r.Bounds.Height / 2;
                    var arrow = r.Group.Expanded
                        ? new[] { new Point(cx - 5, cy + 2), new Point(cx + 5, cy + 2), new Point(cx, cy - 3) }
                        : new[] { new Point(cx - 5, cy - 2), new Point(cx + 5, cy - 2), new Point(cx, cy + 3) };
                    using (var b = new SolidBrush(fore)) g.FillPolygon(b, arrow);
                }
                else
                {
                    bool isSelected = r.Link == selected;
                    var a = Pick(isPressed ? Appearance.ItemPressed : isHot ? Appearance.ItemHotTracked : isSelected ? Appearance.ItemActive : Appearance.Item, Appearance.Item);
                    Font f = a.HasFont ? a.Font : ItemFont;
                    Color fore = a.HasForeColor ? a.ForeColor : Appearance.Item.HasForeColor ? Appearance.Item.ForeColor : ForeColor;
                    if (isSelected) using (var b = new SolidBrush(Color.FromArgb(60, SystemColors.Highlight))) g.FillRectangle(b, r.Bounds);
                    TextRenderer.DrawText(g, r.Link.Caption, f, new Rectangle(20, r.Bounds.Y, r.Bounds.Width - 24, r.Bounds.Height), fore,
                        TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                }
            }
        }
    }
}
