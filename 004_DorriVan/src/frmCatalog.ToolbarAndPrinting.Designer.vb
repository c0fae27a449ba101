Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports Microsoft.VisualBasic

Partial Public Class frmCatalog
    Inherits DevExpress.XtraEditors.XtraForm
#Region " WinForm Designer-generated Code "

    Friend WithEvents btnClearSwatch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpenSwatch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomWin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnZoomAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblLengthYds As System.Windows.Forms.Label
    Friend WithEvents lblUnits2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tabYardageSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnSaveLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtStyleDescription As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents grpFabricDesc As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFabrics As FocusedTextBox.FocusedTextBox
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents lblScreen As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPatterns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEmail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ActiveImages As DevExpress.Utils.ImageCollection
    Friend WithEvents NavBarImages As DevExpress.Utils.ImageCollection
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnReprint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintYardage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rtfSummary As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfYardage As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents SummaryPrintableComponentLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents YardagePrintableComponentLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents GuideSheetPrintableComponentLink As DevExpress.XtraPrinting.PrintableComponentLink
#End Region

End Class
