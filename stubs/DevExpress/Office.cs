// Stands in for DevExpress.Office: the units a rich-text document measures in.
namespace DevExpress.Office
{
    public enum DocumentUnit { Document, Inch, Millimeter, Centimeter, Point }
}
