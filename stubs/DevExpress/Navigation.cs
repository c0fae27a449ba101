// Stands in for DevExpress.XtraBars.Navigation: a NavigationFrame holds pages of which only the selected one is shown,
// filling the frame. Transition animation settings are kept; pages switch at once.
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Animation;

namespace DevExpress.XtraBars.Navigation
{
    /// <summary>A page of a navigation frame.</summary>
    public class NavigationPageBase : Panel
    {
    }

    public class NavigationPage : NavigationPageBase
    {
    }

    public class TransitionAnimationProperties
    {
        public int FrameInterval { get; set; }
    }

    /// <summary>The pages of a frame; adding one puts it into the frame.</summary>
    public class NavigationPageCollection : Collection<NavigationPageBase>
    {
        private readonly NavigationFrame frame;
        internal NavigationPageCollection(NavigationFrame frame) { this.frame = frame; }

        protected override void InsertItem(int index, NavigationPageBase item)
        {
            base.InsertItem(index, item);
            frame.PageAdded(item);
        }

        public void AddRange(NavigationPageBase[] pages) { foreach (var p in pages) Add(p); }
    }

    /// <summary>A frame that shows one of its pages at a time (the first added until SelectedPage is set).</summary>
    public class NavigationFrame : Panel, ISupportInitialize
    {
        private NavigationPageBase selectedPage;

        public NavigationFrame() { Pages = new NavigationPageCollection(this); }

        public NavigationPageCollection Pages { get; }
        public DefaultBoolean AllowTransitionAnimation { get; set; } = DefaultBoolean.Default;
        public TransitionAnimationProperties TransitionAnimationProperties { get; } = new TransitionAnimationProperties();
        public Transitions TransitionType { get; set; }

        public NavigationPageBase SelectedPage
        {
            get => selectedPage;
            set
            {
                selectedPage = value;
                if (value != null && !Pages.Contains(value)) Pages.Add(value);
                ShowSelected();
            }
        }

        internal void PageAdded(NavigationPageBase page)
        {
            if (page.Parent != this) Controls.Add(page);
            page.Dock = DockStyle.Fill;
            if (selectedPage == null) selectedPage = page;
            ShowSelected();
        }

        /// <summary>Shows the selected page and hides the others.</summary>
        private void ShowSelected()
        {
            foreach (var p in Pages) p.Visible = p == selectedPage;
            selectedPage?.BringToFront();
        }

        public void BeginInit() { SuspendLayout(); }
        public void EndInit() { ShowSelected(); ResumeLayout(true); }
    }
}
