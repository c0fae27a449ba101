// Stands in for DevExpress.Office and DevExpress.Office.Utils: the units a rich-text document measures in, and the
// conversion from inches to document units (1/300 inch).
namespace DevExpress.Office
{
    public enum DocumentUnit { Document, Inch, Millimeter, Centimeter, Point }
}

namespace DevExpress.Office.Utils
{
    public static class Units
    {
        /// <summary>Document units per inch.</summary>
        internal const float DocumentsPerInch = 300f;

        public static float InchesToDocumentsF(float value) => value * DocumentsPerInch;
    }
}
