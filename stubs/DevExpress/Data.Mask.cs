// Stands in for DevExpress.Data.Mask: the numeric mask kind that a text repository item is told to use
// (MaskSettings.Set("MaskManagerType", GetType(NumericMaskManager))); it is named only by its type.
namespace DevExpress.Data.Mask
{
    /// <summary>The numeric input mask.</summary>
    public class NumericMaskManager { }
}
