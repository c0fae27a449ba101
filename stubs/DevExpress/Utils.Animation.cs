// Stands in for DevExpress.Utils.Animation: the transition kinds a tab control or navigation frame is given. Pages
// switch at once here; the transition is kept, not animated.
namespace DevExpress.Utils.Animation
{
    /// <summary>The kind a navigation frame is given (the designer sets it by number).</summary>
    public enum Transitions { Push = 6 }

    /// <summary>A page-change animation setting.</summary>
    public abstract class BaseTransition { }

    public class SlideFadeTransition : BaseTransition { }
}
