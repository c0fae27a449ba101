// Stand-in for FocusedTextBox.FocusedRichTextBox (FocusedTextBox control library): a RichTextBox with the property the
// designer sets.
using System.Windows.Forms;

namespace FocusedTextBox
{
    public class FocusedRichTextBox : RichTextBox
    {
        /// <summary>Set by the designer; the forms never turn it on, so it changes nothing here.</summary>
        public bool CompleteRestoreOfFont { get; set; }
    }
}
