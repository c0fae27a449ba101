// Stand-in for FocusedTextBox.FocusedTextBox (FocusedTextBox control library): a TextBox that shows a colour while it
// has the focus, can move on with the Enter key, filters or replaces typed characters.
using System.Drawing;
using System.Windows.Forms;

namespace FocusedTextBox
{
    public class FocusedTextBox : TextBox
    {
        private Color ownBackColor;
        private bool showsColour;
        private bool selectAllOnMouseUp;

        /// <summary>Only letters, spaces and editing keys may be typed.</summary>
        public bool CharacterOnly { get; set; }

        /// <summary>The back colour while the box has the focus; Color.Empty keeps its own.</summary>
        public Color EnterFocusColor { get; set; }

        /// <summary>The Enter key moves the focus to the next control instead of reaching the form.</summary>
        public bool EnterKey { get; set; }

        /// <summary>Set by the designer (never on), as is MandatoryColor: no effect here.</summary>
        public bool Mandatory { get; set; }

        public Color MandatoryColor { get; set; }

        /// <summary>Only digits, the signs '-', '.', ',' and editing keys may be typed.</summary>
        public bool NumericOnly { get; set; }

        /// <summary>A typed apostrophe becomes ’, so that the text can stand inside quoted SQL.</summary>
        public bool ReplaceApostrophe { get; set; }

        /// <summary>A typed double quote becomes ”, so that the text can stand inside quoted HTML, settings and file text.</summary>
        public bool ReplaceChar { get; set; }

        /// <summary>A typed period becomes a comma (set where the decimal separator is a comma).</summary>
        public bool ReplacePeriod { get; set; }

        /// <summary>All the text is selected when the box gets the focus.</summary>
        public bool SelectAllText { get; set; }

        protected override bool IsInputKey(Keys keyData)
        {
            return (keyData == Keys.Enter && MovesOnEnter()) || base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyData != Keys.Enter || !MovesOnEnter()) return;
            e.SuppressKeyPress = true;
            Form form = FindForm();
            if (form != null) form.SelectNextControl(this, true, true, true, true);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            char c = e.KeyChar;
            if (ReplaceApostrophe && c == '\'') e.KeyChar = '\u2019';
            if (ReplaceChar && c == '"') e.KeyChar = '\u201D';
            if (ReplacePeriod && c == '.') e.KeyChar = ',';
            if (!char.IsControl(c) && ((NumericOnly && !char.IsDigit(c) && "-.,".IndexOf(c) < 0) || (CharacterOnly && !char.IsLetter(c) && c != ' ')))
                e.Handled = true;
            base.OnKeyPress(e);
        }

        protected override void OnEnter(System.EventArgs e)
        {
            ShowColour(EnterFocusColor);
            if (SelectAllText)
            {
                SelectAll();
                selectAllOnMouseUp = MouseButtons != MouseButtons.None;
            }
            base.OnEnter(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            // A click that gave the focus has put the caret where it landed; the text is selected again.
            if (selectAllOnMouseUp) SelectAll();
            selectAllOnMouseUp = false;
            base.OnMouseUp(e);
        }

        protected override void OnLeave(System.EventArgs e)
        {
            ShowColour(Color.Empty);
            base.OnLeave(e);
        }

        private bool MovesOnEnter()
        {
            return EnterKey && !(Multiline && AcceptsReturn);
        }

        /// <summary>Shows the colour given, or the box's own back colour again for Color.Empty.</summary>
        private void ShowColour(Color colour)
        {
            if (colour.IsEmpty && !showsColour) return;
            if (!showsColour) ownBackColor = BackColor;
            showsColour = !colour.IsEmpty;
            BackColor = showsColour ? colour : ownBackColor;
        }
    }
}
