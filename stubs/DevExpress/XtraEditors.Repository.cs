// Stands in for DevExpress.XtraEditors.Repository: the "Properties" objects of the editors (settings an editor or a bar
// edit item takes from them) and the repository items a bar manager holds. An item that belongs to a control hands
// its appearance and settings on to that control.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>The settings of an editor; Appearance is applied to the editor that owns it.</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        internal Control OwnerEdit { get; private set; }

        public RepositoryItem()
        {
            Appearance.Changed += (s, e) => { if (OwnerEdit != null) Appearance.ApplyTo(OwnerEdit); };
        }

        /// <summary>Ties the settings to the editor that shows them.</summary>
        internal virtual void Attach(Control owner)
        {
            OwnerEdit = owner;
            Appearance.ApplyTo(owner);
        }

        public string Name { get; set; }
        public bool AutoHeight { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Display or edit format of an editor's value.</summary>
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
    }

    /// <summary>Mask settings by name (MaskManagerType, MaskExpression …); no mask is applied.</summary>
    public class MaskSettings
    {
        public void Set(string name, object value) { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private int maxLength;
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public MaskSettings MaskSettings { get; } = new MaskSettings();

        public int MaxLength
        {
            get => maxLength;
            set { maxLength = value; if (OwnerEdit is TextBoxBase t) t.MaxLength = value > 0 ? value : 32767; }
        }

        internal override void Attach(Control owner)
        {
            base.Attach(owner);
            if (maxLength > 0 && owner is TextBoxBase t) t.MaxLength = maxLength;
        }
    }

    /// <summary>A text editor with buttons in its box.</summary>
    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get; set; } = TextEditStyles.Standard;
    }

    /// <summary>An editor with a drop-down list.</summary>
    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        private int dropDownRows = 7;

        public RepositoryItemComboBox() { Items = new ComboBoxItemCollection(new ArrayList()); }

        public ComboBoxItemCollection Items { get; }
        public AppearanceObject AppearanceItemSelected { get; } = new AppearanceObject();

        public int DropDownRows
        {
            get => dropDownRows;
            set { dropDownRows = value; if (OwnerEdit is ComboBox c && value > 0) c.MaxDropDownItems = value; }
        }

        internal override void Attach(Control owner)
        {
            base.Attach(owner);
            if (owner is ComboBox c)
            {
                Items.Bind(c.Items);
                c.MaxDropDownItems = dropDownRows;
            }
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public ImageList SmallImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
    }

    public class RepositoryItemCalcEdit : RepositoryItemPopupBase { }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public HorzAlignment ColorAlignment { get; set; }
        public Color NullColor { get; set; } = Color.Empty;
        public bool ShowSystemColors { get; set; } = true;
        public bool ShowCustomColors { get; set; } = true;
        public Popup.ColorDialogType ColorDialogType { get; set; }
    }

    public class RepositoryItemFontEdit : RepositoryItemPopupBase { }

    public class RepositoryItemSearchControl : RepositoryItemButtonEdit { }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private string caption = "";
        private int radioGroupIndex = -1;

        public string Caption
        {
            get => caption;
            set { caption = value ?? ""; if (OwnerEdit != null) OwnerEdit.Text = caption; }
        }

        public CheckStyles CheckStyle { get; set; } = CheckStyles.Standard;

        /// <summary>Check editors of one parent with the same index (0 or more) are exclusive: checking one clears the others.</summary>
        public int RadioGroupIndex { get => radioGroupIndex; set => radioGroupIndex = value; }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        private int minimum, maximum = 100, step = 10;

        public int Minimum { get => minimum; set { minimum = value; if (OwnerEdit is ProgressBar p) p.Minimum = value; } }
        public int Maximum { get => maximum; set { maximum = value; if (OwnerEdit is ProgressBar p) p.Maximum = value; } }
        public int Step { get => step; set { step = value; if (OwnerEdit is ProgressBar p) p.Step = value; } }
        public bool PercentView { get; set; } = true;
        public bool ShowTitle { get; set; }

        internal override void Attach(Control owner)
        {
            base.Attach(owner);
            if (owner is ProgressBar p) { p.Minimum = minimum; p.Maximum = maximum; p.Step = step; }
        }
    }

    /// <summary>The clear (x) button of a search box.</summary>
    public class ClearButton : EditorButton
    {
        public ClearButton() : base(ButtonPredefines.Clear) { }
    }

    /// <summary>The magnifier button of a search box.</summary>
    public class SearchButton : EditorButton
    {
        public SearchButton() : base(ButtonPredefines.Search) { }
    }
}
