// Stands in for DevExpress.Utils: appearance objects (font and colours handed on to the owning WinForms control),
// image options, the image collection and its resource streamer, super tooltips and the tooltip controller, and the
// enums the programs set (DefaultBoolean, HorzAlignment, WordWrap, FormatType, GroupElementLocation).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True = 0, False = 1, Default = 2 }
    public enum HorzAlignment { Default, Near, Center }
    public enum WordWrap { Default, Wrap }
    public enum FormatType { None, Numeric }
    public enum GroupElementLocation { Default, BeforeText }

    /// <summary>Which of an appearance's values are in use.</summary>
    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    /// <summary>Text layout of an appearance; a change is passed on to the owner like the colours.</summary>
    public class TextOptions
    {
        private readonly AppearanceObject owner;
        private WordWrap wordWrap;
        private HorzAlignment hAlignment;
        internal TextOptions(AppearanceObject owner) { this.owner = owner; }
        public WordWrap WordWrap { get => wordWrap; set { wordWrap = value; owner.OnChanged(); } }
        public HorzAlignment HAlignment { get => hAlignment; set { hAlignment = value; owner.OnChanged(); } }
    }

    /// <summary>Font and colours of one state of a control. Values that are set are kept and, for an appearance that
    /// belongs to a control, applied to it through the Changed event.</summary>
    public class AppearanceObject
    {
        private Font font;
        private Color foreColor = Color.Empty, backColor = Color.Empty, backColor2 = Color.Empty;

        public AppearanceObject() { TextOptions = new TextOptions(this); }

        internal event EventHandler Changed;
        internal void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; }

        public Font Font { get => font ?? Control.DefaultFont; set { font = value; Options.UseFont = value != null; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; Options.UseForeColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor { get => backColor; set { backColor = value; Options.UseBackColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor2 { get => backColor2; set { backColor2 = value; OnChanged(); } }

        internal bool HasFont => font != null && Options.UseFont;
        internal bool HasForeColor => !foreColor.IsEmpty && Options.UseForeColor;
        internal bool HasBackColor => !backColor.IsEmpty && Options.UseBackColor;

        /// <summary>Gives a control the font and colours set here.</summary>
        internal void ApplyTo(Control c)
        {
            if (HasFont) c.Font = font;
            if (HasForeColor) c.ForeColor = foreColor;
            if (HasBackColor) c.BackColor = backColor;
        }

        /// <summary>Makes an appearance that keeps the control in step with it.</summary>
        internal static AppearanceObject For(Control c)
        {
            var a = new AppearanceObject();
            a.Changed += (s, e) => a.ApplyTo(c);
            return a;
        }
    }

    /// <summary>The image of a control or item; a change is reported to the owner.</summary>
    public class ImageOptions
    {
        private Image image;
        private int imageIndex = -1;
        internal event EventHandler Changed;
        internal void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        public Image Image { get => image; set { image = value; OnChanged(); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; OnChanged(); } }
    }

    /// <summary>Reads image i from what a control is given as its image list (a WinForms ImageList or an ImageCollection).</summary>
    internal static class ImageSource
    {
        internal static Image Get(object list, int index)
        {
            if (index < 0) return null;
            if (list is ImageList il) return index < il.Images.Count ? il.Images[index] : null;
            if (list is ImageCollection ic) return index < ic.Images.Count ? ic.Images[index] : null;
            return null;
        }
    }

    /// <summary>The images of an ImageCollection as they are kept in a form's resources.</summary>
    [Serializable]
    public class ImageCollectionStreamer
    {
        internal List<Image> Images = new List<Image>();
    }

    /// <summary>A list of images, filled from a resource stream.</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        public ImageCollection(IContainer container) { container?.Add(this); }

        public ImageCollectionImages Images { get; } = new ImageCollectionImages();

        public ImageCollectionStreamer ImageStream
        {
            get { var s = new ImageCollectionStreamer(); s.Images.AddRange(Images.List); return s; }
            set { Images.List.Clear(); if (value != null) Images.List.AddRange(value.Images); }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The images of an ImageCollection, each reachable by index (key names are not kept).</summary>
    public class ImageCollectionImages
    {
        internal readonly List<Image> List = new List<Image>();
        public int Count => List.Count;
        public Image this[int index] => List[index];
        public void SetKeyName(int index, string name) { }
    }

    /// <summary>One line of a super tooltip.</summary>
    public class ToolTipItem
    {
        public string Text { get; set; } = "";
        public Font Font { get; set; }
        public int LeftIndent { get; set; }
    }

    /// <summary>The title line of a super tooltip.</summary>
    public class ToolTipTitleItem : ToolTipItem { }

    public class ToolTipItemCollection : List<ToolTipItem>
    {
        public ToolTipTitleItem AddTitle(string text) { var t = new ToolTipTitleItem { Text = text }; Add(t); return t; }
        public ToolTipItem Add(string text) { var t = new ToolTipItem { Text = text }; Add(t); return t; }
    }

    /// <summary>A tooltip of a title and text lines; shown as plain text by the controls and bar items that carry it.</summary>
    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public DefaultBoolean AllowHtmlText { get; set; } = DefaultBoolean.Default;
        public int MaxWidth { get; set; }

        /// <summary>The tooltip's lines as plain text (HTML tags dropped when AllowHtmlText is on, &lt;br&gt; as a new line).</summary>
        internal string ToPlainText()
        {
            var lines = new List<string>();
            foreach (var item in Items)
            {
                string t = item.Text ?? "";
                if (AllowHtmlText == DefaultBoolean.True)
                {
                    t = Regex.Replace(t, @"<br\s*/?>|</p>", "\n", RegexOptions.IgnoreCase);
                    t = Regex.Replace(t, "<[^>]*>", "").Replace("&nbsp;", " ").Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&");
                }
                lines.Add(t.Trim('\n'));
            }
            return string.Join("\n", lines);
        }
    }

    /// <summary>Tooltip settings shared by the controls of a form, kept in a WinForms ToolTip.</summary>
    public class ToolTipController : Component
    {
        internal readonly ToolTip ToolTip = new ToolTip();
        public ToolTipController(IContainer container) { container?.Add(this); }

        public bool AllowHtmlText { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceTitle { get; } = new AppearanceObject();
        public int AutoPopDelay { get => ToolTip.AutoPopDelay; set => ToolTip.AutoPopDelay = value; }
        public int InitialDelay { get => ToolTip.InitialDelay; set => ToolTip.InitialDelay = value; }
        public int ReshowDelay { get => ToolTip.ReshowDelay; set => ToolTip.ReshowDelay = value; }
        public DefaultBoolean CloseOnClick { get; set; } = DefaultBoolean.Default;
        public bool KeepWhileHovered { get; set; }
        public int RoundRadius { get; set; }
        public bool ShowBeak { get => ToolTip.IsBalloon; set => ToolTip.IsBalloon = value; }

        protected override void Dispose(bool disposing) { if (disposing) ToolTip.Dispose(); base.Dispose(disposing); }
    }
}
