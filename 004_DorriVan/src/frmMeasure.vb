' Declares the control fields of a DevExpress form for recording a person's name, a date, body
' measurements, photos, charts and notes, with the measurement and photo areas on separate tab
' pages. The class is Partial, so further members of frmMeasure can sit in other Partial
' declarations of the same class. Every control field here is Friend WithEvents, so any part of
' the class can bind event handlers to these controls with Handles clauses. Text entry uses the
' imported FocusedTextBox type, while grouping, tabs, buttons and check boxes come from DevExpress
' editors.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.API.Native
Imports FocusedTextBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' The order of these declarations sets neither layout nor tab order. In WinForms, those come
    ''' from properties such as Location and TabIndex assigned to each control.
    ''' </summary>
    Friend WithEvents lblCrotchLength As System.Windows.Forms.Label
    Friend WithEvents txtCrotchLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents txtWeight As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblHip As System.Windows.Forms.Label
    Friend WithEvents lblWaist As System.Windows.Forms.Label
    Friend WithEvents lblNeck As System.Windows.Forms.Label
    Friend WithEvents lblBWidth As System.Windows.Forms.Label
    Friend WithEvents lblChest As System.Windows.Forms.Label
    Friend WithEvents txtHeight As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtHip As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtWaist As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtNeck As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtBWidth As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtChest As FocusedTextBox.FocusedTextBox
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblBicep As System.Windows.Forms.Label
    Friend WithEvents txtBicep As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblCb As System.Windows.Forms.Label
    Friend WithEvents txtCb As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' tabMeas is the DevExpress tab control. tabMeasurements and tabPhotos are XtraTabPage fields,
    ''' the page type it hosts.
    ''' </summary>
    Friend WithEvents tabMeas As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabMeasurements As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabPhotos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl51 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' picPhoto1 to picPhoto3 are standard WinForms PictureBox controls. Each has its own
    ''' GroupControl field declared beside it.
    ''' </summary>
    Friend WithEvents picPhoto1 As PictureBox
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picPhoto3 As PictureBox
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picPhoto2 As PictureBox
    ''' <summary>
    ''' chkShowAllCharts and chkChartActive are DevExpress CheckEdit controls. Their Checked value
    ''' is a Boolean.
    ''' </summary>
    Friend WithEvents chkShowAllCharts As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkChartActive As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' lstCharts is a DevExpress ImageListBoxControl, a list box that can show an image beside each
    ''' item.
    ''' </summary>
    Friend WithEvents lstCharts As DevExpress.XtraEditors.ImageListBoxControl
    ''' <summary>
    ''' webMeasuresHelp is a WinForms WebBrowser control, which renders HTML content inside the
    ''' form.
    ''' </summary>
    Friend WithEvents webMeasuresHelp As WebBrowser
    ''' <summary>
    ''' rtfNotes is the WinForms RichTextBox, not a DevExpress rich edit control. Its formatted
    ''' content is read and written through its Rtf property, and its plain content through Text.
    ''' </summary>
    Friend WithEvents rtfNotes As RichTextBox
    Friend WithEvents btnInCM As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCmIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnUnits As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtKneeDepth As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtInseamLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWristLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtShortLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMeas8 As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' All ten lblMeas fields, lblMeas1 to lblMeas10, are declared as FocusedTextBox despite the
    ''' lbl prefix. They therefore offer the same text box members as txtMeas1 to txtMeas10, not
    ''' those of a Label.
    ''' </summary>
    Friend WithEvents lblMeas10 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas9 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas8 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas6 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas5 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas7 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas3 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtMeas2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas4 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblMeas1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtDartHorz As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtDartPtVert As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtUnderBust As FocusedTextBox.FocusedTextBox

    ''' <summary>
    ''' Both string fields start as Nothing until assigned. VB's &amp; operator treats Nothing as an
    ''' empty string, but calling a method such as Length or Trim on an unassigned field throws a
    ''' NullReferenceException.
    ''' </summary>
    Private sMsg As String
    Private sCustomerName As String

End Class
