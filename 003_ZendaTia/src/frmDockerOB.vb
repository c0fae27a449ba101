Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports FocusedTextBox
Imports ZendaTia.clsCMMath
Imports ZendaTia.clsConvert
Imports ZendaTia.clsPrimitives
Imports ZendaTia.clsStyles
Imports ZendaTia.modConst
Imports CM = ZendaTia.clsCMMath
Imports CV = ZendaTia.clsConvert
Imports CP = ZendaTia.clsPrimitives
Imports CS = ZendaTia.clsStyles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Holds the non-visual components created by the designer, so they can be disposed together
    ''' with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because each control field is declared WithEvents, any Handles clause on it follows the
    ''' field, so assigning a different control to it detaches handlers from the old control and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents cmdYPUp0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkYP As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Both direction options are CheckEdit controls, so each keeps its own checked state, and
    ''' their types alone do not tie the pair together.
    ''' </summary>
    Friend WithEvents optYPDirection1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optYPDirection0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboYP As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' The type is written in full as FocusedTextBox.FocusedTextBox because the imported namespace
    ''' and the class share a name, and the bare name could be read as the namespace.
    ''' </summary>
    Friend WithEvents txtYP0 As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtYP1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtYPOffset As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtYPCopies As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtYPDiam As FocusedTextBox.FocusedTextBox
    Friend WithEvents txtYPLength As FocusedTextBox.FocusedTextBox
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraOP As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnOPReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOPApply As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The style choice is a ComboBoxEdit, so its current value is read from the editor's selected
    ''' item or text rather than from a fixed list.
    ''' </summary>
    Friend WithEvents cboStyle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents cboColorEdit As DevExpress.XtraEditors.ColorEdit
    ''' <summary>
    ''' The five width buttons, numbered 0 to 4, are CheckButton controls, so each one holds a
    ''' Checked state instead of acting only on click.
    ''' </summary>
    Friend WithEvents btnWidth4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnWidth0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkOPDefaults As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' This is a plain Windows Forms ListBox among DevExpress editors, so its events and selection
    ''' members follow the System.Windows.Forms model.
    ''' </summary>
    Friend WithEvents lstSymbolFiles As System.Windows.Forms.ListBox
    Friend WithEvents fraSE As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdSEApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSE3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cmdSE0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraBF As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The six chkBF boxes, numbered 0 to 5, are separate CheckEdit fields rather than an array, so
    ''' code that visits them all must name each one.
    ''' </summary>
    Friend WithEvents chkBF0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBF5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnBFApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBFReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents fraStyleTool As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSTApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSTWidth0 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cboStyleLineType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSTWidth1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSTWidth2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents cboStyleColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents btnSTWidth3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnSTWidth4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnSTDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboSTStyles As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSTName As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Fields from here down are not WithEvents and are not controls, but because the class is
    ''' Partial they can be read and written from every part of frmDockerOB. sMsg starts as Nothing
    ''' until assigned.
    ''' </summary>
    Private sMsg As String
    ''' <summary>
    ''' As a Boolean field, this starts as False whenever the form is created.
    ''' </summary>
    Private bReturnVal As Boolean
    Private sType As String
    ''' <summary>
    ''' This field is typed Color, unlike the Integer fields next to it, so it is never Nothing and
    ''' starts as Color.Empty.
    ''' </summary>
    Private iCHColor As Color
    ''' <summary>
    ''' Like the three flags after it, this starts as False, so until some code sets it, a reader of
    ''' the flag sees that nothing has changed.
    ''' </summary>
    Private bChangeColor As Boolean
    Private bChangeWidth As Boolean
    Private bChangeStyle As Boolean
    Private bChangeType As Boolean
End Class
