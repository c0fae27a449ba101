' Declares the designer-side members of a DevExpress catalog form: a rich edit control with a
' context menu of edit commands, two group panels, and private tag, flag, message and tab fields.
' No methods are declared here, and the catalog page path is fixed per form instance.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(True)> _
<Security.Permissions.PermissionSet(Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Public Class frmCatalog
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handlers can attach to it with Handles clauses.
    ''' </summary>
    Friend WithEvents rtfGS As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Each menu item is a WithEvents field, so each command can have its own handler.
    ''' </summary>
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl

    ''' <summary>
    ''' Both tags start at zero until assigned.
    ''' </summary>
    Private senderTag As Integer
    Private menuTag As Integer

    Private bIsLoading As Boolean
    Private sMsg As String
    Private iResponse As Integer
    Private bDoNotExpand As Boolean

    ''' <summary>
    ''' These load flags start False on each new form instance.
    ''' </summary>
    Private bSummaryLoaded As Boolean
    Private bGuideSheetLoaded As Boolean
    Private bYardageSummaryLoaded As Boolean

    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private sTabSelected As String

    ''' <summary>
    ''' The catalog page that GenerateCatalogHTML writes and the catalog tab shows.
    ''' </summary>
    Private ReadOnly sHTMLCatalog As String = gsSystemPath & "\Contents\HTML\catalog.htm"
End Class
