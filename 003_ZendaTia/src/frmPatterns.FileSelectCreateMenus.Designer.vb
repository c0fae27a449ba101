Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblCmd As System.Windows.Forms.Label
    Friend WithEvents imgOMColorList As System.Windows.Forms.ImageList
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents imgStatusList As System.Windows.Forms.ImageList
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents txtCalc As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMerge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPNG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintMarks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpenFolder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSelect As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSelectCrossing As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnColorSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObjectSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuCreate As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCircle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCurve As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRectangle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUndo As DevExpress.XtraBars.BarButtonItem
End Class
