// Stands in for DevExpress.XtraEditors.Popup: the kind of colour dialog a colour editor opens.
namespace DevExpress.XtraEditors.Popup
{
    public enum ColorDialogType { Default, Wheel }
}
