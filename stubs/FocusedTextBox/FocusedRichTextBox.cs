// Stand-in for FocusedTextBox.FocusedRichTextBox (FocusedTextBox control library): a RichTextBox that can put its
// whole text back into its own font.
using System.Windows.Forms;

namespace FocusedTextBox
{
    public class FocusedRichTextBox : RichTextBox
    {
        private bool restoring;

        /// <summary>After each change the whole text, pasted rich text included, is shown in the box's Font again.</summary>
        public bool CompleteRestoreOfFont { get; set; }

        protected override void OnTextChanged(System.EventArgs e)
        {
            if (CompleteRestoreOfFont && !restoring && TextLength > 0)
            {
                restoring = true;
                int start = SelectionStart, length = SelectionLength;
                SelectAll();
                SelectionFont = Font;
                Select(start, length);
                restoring = false;
            }
            base.OnTextChanged(e);
        }
    }
}
