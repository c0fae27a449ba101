// Stands in for DevExpress.Utils.Drawing: how an item's image is fitted into its box.
namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default, Stretch }
}
