Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabAlerts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabUpdates As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabReminders As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabActivation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optUnits0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnits1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkOptionalData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTouchMode As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkFitDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fraTEChange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkPrintText As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFont As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbSkin As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optMarks1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optMarks0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSuppressPrint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAllToBlack As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkRotate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkUngroup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMeasurements As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAddNotes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSeams As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPrintPDF As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSaveFiles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUpdate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkGuideSheet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPrintMarks As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkReviewSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSetFitDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtReturn As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents optLock1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDeactivate2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents optLock2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDeactivate1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnDelete5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOn4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnDelete3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOn3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAdd3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOn1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtReminder1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents chkOn5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAdd2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkOn2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtReminder2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnDelete1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbReminder1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtReminder3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents btnAdd1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbReminder2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtReminder4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmbReminder3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtReminder5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents cmbReminder4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbReminder5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLastUpdate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkUpdate As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblUpdates As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDownload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents treeImage As System.Windows.Forms.ImageList
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReturn As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tabUpgrade As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnUpgrade As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkSquare As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSuperTips As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblProgram As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPK2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblPK1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSavePK1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSavePK2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFolderBackUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl

    Private srcChkEdit As CheckEdit
    Private srcBtn As SimpleButton

    Private sMsg As String
    Private iResponse As Integer

    Private sName As String, sTelephone As String, sEmail As String, sProductReturn As String
    Private sBackUpPath As String

    Dim SearchNode As TreeNode
    Dim varDirectory As String
    Dim bUnitsChanged As Boolean

    Private bIsLoading As Boolean

End Class
