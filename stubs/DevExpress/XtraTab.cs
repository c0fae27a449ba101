// Stands in for DevExpress.XtraTab: a tab control (WinForms TabControl) whose TabPages list keeps every page, shown or
// hidden, in its place; a hidden page (PageVisible False) is taken out of the WinForms tabs and put back where it was.
// SelectedPageChanged reports the new page.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Animation;

namespace DevExpress.XtraTab
{
    public class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage page) { Page = page; }
        public XtraTabPage Page { get; }
    }

    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);

    /// <summary>The header appearances of a page (or of all pages).</summary>
    public class PageAppearance
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderActive { get; } = new AppearanceObject();
        public AppearanceObject HeaderDisabled { get; } = new AppearanceObject();
        public AppearanceObject HeaderHotTracked { get; } = new AppearanceObject();
    }

    /// <summary>The animation setting used when the page changes (kept only).</summary>
    public class TabTransition
    {
        public DefaultBoolean AllowTransition { get; set; } = DefaultBoolean.Default;
        public BaseTransition TransitionType { get; set; }
    }

    /// <summary>All pages of a tab control in order, the hidden ones too.</summary>
    public class XtraTabPageCollection : IEnumerable
    {
        private readonly XtraTabControl owner;
        private readonly List<XtraTabPage> pages = new List<XtraTabPage>();
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }

        public int Count => pages.Count;
        public XtraTabPage this[int index] => pages[index];

        public XtraTabPage Add(XtraTabPage page)
        {
            pages.Add(page);
            page.Owner = owner;
            owner.ShowOrHide(page);
            return page;
        }

        public void AddRange(XtraTabPage[] newPages) { foreach (var p in newPages) Add(p); }

        public IEnumerator GetEnumerator() => pages.GetEnumerator();

        /// <summary>Where a page goes among the shown WinForms tabs: after every shown page that comes before it.</summary>
        internal int ShownIndexOf(XtraTabPage page)
        {
            int n = 0;
            foreach (var p in pages) { if (p == page) break; if (p.PageVisible) n++; }
            return n;
        }
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        private XtraTabPage previous;
        private ImageList headerImages;
        private bool reshowing;
        private bool initializing;

        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            Appearance = AppearanceObject.For(this);
        }

        public new XtraTabPageCollection TabPages { get; }
        public new AppearanceObject Appearance { get; }
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public TabTransition Transition { get; } = new TabTransition();

        /// <summary>The page shown; a hidden page cannot be selected.</summary>
        public XtraTabPage SelectedTabPage
        {
            get => SelectedTab as XtraTabPage;
            set { if (value != null && base.TabPages.Contains(value)) { SelectedTab = value; CheckSelection(); } }
        }

        public event TabPageChangedEventHandler SelectedPageChanged;

        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            CheckSelection();
        }

        /// <summary>Raises SelectedPageChanged when the page shown is not the one last reported.</summary>
        private void CheckSelection()
        {
            var page = SelectedTabPage;
            if (reshowing || initializing || page == previous) return;
            previous = page;
            SelectedPageChanged?.Invoke(this, new TabPageChangedEventArgs(page));
        }

        /// <summary>Puts a page among the WinForms tabs, or takes it out, as its PageVisible says.</summary>
        internal void ShowOrHide(XtraTabPage page)
        {
            bool shown = base.TabPages.Contains(page);
            if (page.PageVisible && !shown)
            {
                int at = TabPages.ShownIndexOf(page);
                if (at == base.TabPages.Count) base.TabPages.Add(page);
                else Reshow(at, page);
                CheckSelection();
            }
            else if (!page.PageVisible && shown) TakeOut(page);
            ShowImage(page);
        }

        /// <summary>Puts a page back before the shown tab at index at: the tabs after it are taken out and added again
        /// behind it, so they show in order; the selected page stays selected.</summary>
        private void Reshow(int at, XtraTabPage page)
        {
            var selected = SelectedTab;
            var after = new List<TabPage>();
            reshowing = true;
            try
            {
                while (base.TabPages.Count > at) { after.Add(base.TabPages[at]); base.TabPages.RemoveAt(at); }
                base.TabPages.Add(page);
                foreach (var p in after) base.TabPages.Add(p);
                if (selected != null) SelectedTab = selected;
            }
            finally { reshowing = false; }
        }

        internal void TakeOut(XtraTabPage page)
        {
            if (!base.TabPages.Contains(page)) return;
            base.TabPages.Remove(page);
            CheckSelection();
        }

        /// <summary>Shows a page's image in its header through the control's image list.</summary>
        private readonly System.Collections.Generic.List<Image> headerImageList = new System.Collections.Generic.List<Image>();

        internal void ShowImage(XtraTabPage page)
        {
            var img = page.ImageOptions.Image;
            if (img == null) { page.ImageIndex = -1; return; }
            if (headerImages == null) { headerImages = new ImageList { ColorDepth = ColorDepth.Depth32Bit }; ImageList = headerImages; }
            // ImageList.ImageCollection.IndexOf(Image) is not supported on Mono: the images added are kept here too.
            int i = headerImageList.IndexOf(img);
            if (i < 0) { headerImages.Images.Add(img); headerImageList.Add(img); i = headerImages.Images.Count - 1; }
            page.ImageIndex = i;
        }

        /// <summary>Between BeginInit and EndInit (the form's InitializeComponent) no SelectedPageChanged is raised:
        /// the page selected at EndInit is taken as the one already reported.</summary>
        public void BeginInit() { initializing = true; SuspendLayout(); }
        public void EndInit() { ResumeLayout(); initializing = false; previous = SelectedTabPage; }

        protected override void Dispose(bool disposing)
        {
            if (disposing) headerImages?.Dispose();
            base.Dispose(disposing);
        }
    }

    public class XtraTabPage : TabPage
    {
        private bool pageVisible = true;

        public XtraTabPage()
        {
            UseVisualStyleBackColor = true;
            ImageOptions.Changed += (s, e) => Owner?.ShowImage(this);
        }

        internal XtraTabControl Owner { get; set; }

        public PageAppearance Appearance { get; } = new PageAppearance();
        public ImageOptions ImageOptions { get; } = new ImageOptions();

        /// <summary>False takes the page's tab away; True puts it back in its place.</summary>
        public bool PageVisible
        {
            get => pageVisible;
            set { if (pageVisible == value) return; pageVisible = value; Owner?.ShowOrHide(this); }
        }
    }
}
