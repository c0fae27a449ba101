// Stands in for DevExpress.Utils.Drawing: how an item's image is fitted into its box.
namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, Stretch, ZoomInside, ZoomOutside, Squeeze, StretchHorizontal, StretchVertical }
}
