// Stands in for DevExpress.XtraEditors.Controls: editor buttons, image combo items, the item list of a combo box,
// and the style enums (BorderStyles, ButtonPredefines, CheckStyles, TextEditStyles).
using System.Collections;
using System.Collections.Generic;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, HotFlat, UltraFlat, Simple }
    public enum ButtonPredefines { Down, Search, Clear, Combo, Glyph }
    public enum CheckStyles { Standard, Radio }
    public enum TextEditStyles { Standard, DisableTextEditor }

    /// <summary>A button of an editor's box (drop-down arrow, glyph …); it is not drawn.</summary>
    public class EditorButton
    {
        public EditorButton(ButtonPredefines kind) { }
    }

    public class EditorButtonCollection : List<EditorButton> { }

    /// <summary>An item of an image combo box: its caption, value and image index.</summary>
    public class ImageComboBoxItem
    {
        public ImageComboBoxItem(string description, object value, int imageIndex)
        {
            Description = description; Value = value; ImageIndex = imageIndex;
        }
        public string Description { get; set; } = "";
        public object Value { get; set; }
        public int ImageIndex { get; set; } = -1;
        public override string ToString() => Description;
    }

    /// <summary>The items of a combo box. Held in the list of the combo box the repository item belongs to (so the
    /// control shows them), or in its own list while it belongs to none.</summary>
    public class ComboBoxItemCollection : IEnumerable
    {
        private IList list;
        internal ComboBoxItemCollection(IList list) { this.list = list; }

        /// <summary>Moves the items into the list of the control that now shows them.</summary>
        internal void Bind(IList target)
        {
            foreach (var o in list) target.Add(o);
            list = target;
        }

        public object this[int index] { get => list[index]; set => list[index] = value; }
        public int Add(object item) => list.Add(item);
        public void AddRange(object[] items) { foreach (var o in items) list.Add(o); }
        public void Clear() => list.Clear();
        public int IndexOf(object item) => list.IndexOf(item);
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }
}
