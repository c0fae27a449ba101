// Stands in for DevExpress.LookAndFeel: the skin a form or component is asked to use and the application's default
// look. Skins are not drawn here: the name is kept and read back, nothing on screen changes.
using System.ComponentModel;

namespace DevExpress.LookAndFeel
{
    /// <summary>The skin of one form or component; until it is given its own, it follows the application default.</summary>
    public class UserLookAndFeel
    {
        private string skinName;

        /// <summary>The application's default look, set through a DefaultLookAndFeel component.</summary>
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel { UseDefaultLookAndFeel = false, skinName = "DevExpress Style" };

        public bool UseDefaultLookAndFeel { get; set; } = true;

        public string SkinName
        {
            get => UseDefaultLookAndFeel && this != Default ? Default.SkinName : skinName;
            set { skinName = value; if (this != Default) UseDefaultLookAndFeel = false; }
        }

        /// <summary>Uses the named skin (a null name leaves the current one).</summary>
        public void SetSkinStyle(string skinName)
        {
            if (skinName == null) return;
            SkinName = skinName;
        }
    }

    /// <summary>The component that sets the application's default look.</summary>
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}
