// Stands in for DevExpress.Utils.Animation: the transition kinds a tab control or navigation frame is given. Pages
// switch at once here; the transition is kept, not animated.
namespace DevExpress.Utils.Animation
{
    public enum Transitions { Fade, Shape, Clock, SlideFade, Cover, Dissolve, Push, Comb, Zoom }

    /// <summary>A page-change animation setting.</summary>
    public abstract class BaseTransition
    {
        public abstract Transitions Kind { get; }
    }

    public class SlideFadeTransition : BaseTransition
    {
        public override Transitions Kind => Transitions.SlideFade;
    }
}
