Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.Drawing.Imaging
Imports CADEngine.NET
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each of these fields lets methods declared with a Handles clause receive the
    ''' item's events. Assigning a different object to the field moves those handlers to the new
    ''' object and detaches them from the old one, so replace an item by assigning the field rather
    ''' than by creating a separate instance.
    ''' </summary>
    Friend WithEvents btnZoomSelected As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' mnuObjects is a BarSubItem, so it holds links to other bar items and opens them as a
    ''' drop-down; clicking it does not run a command of its own.
    ''' </summary>
    Friend WithEvents mnuObjects As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnObjectManager As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObjectSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnChange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCHQuick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMatch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObjectInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnResetObjects As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEraseInvalid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroupOverride As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUtilities As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnConstPt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCalculator As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCalcScale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDecimalChart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSetGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnResetDocker As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTS As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' chkTR is a BarCheckItem, so its Checked property holds the current toggle state and the form
    ''' does not have to track that state separately.
    ''' </summary>
    Friend WithEvents chkTR As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents sbSpacer1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Despite the btn prefix, btnCalcEdit is a BarEditItem. It shows an editor defined by a
    ''' repository item and carries its value in EditValue rather than acting as a plain button.
    ''' </summary>
    Friend WithEvents btnCalcEdit As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' ricboStyles is a RepositoryItemCalcEdit, while the similarly named ricboStyle is a
    ''' RepositoryItemTextEdit and ricboUserStyles is a RepositoryItemComboBox. Check which one an
    ''' editor actually uses before changing its properties.
    ''' </summary>
    Friend WithEvents ricboStyles As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' txtCopyLength is a BarEditItem, not a text box. Its EditValue is typed as Object and can be
    ''' Nothing before anything is entered, so convert and check it before using it as a number.
    ''' </summary>
    Friend WithEvents txtCopyLength As DevExpress.XtraBars.BarEditItem
    Friend WithEvents riCopyLength As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnCopyLength As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUnits As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbSpacer As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Each Bar is a toolbar or status bar, and items appear on bars through links. The same item
    ''' object can therefore appear on more than one bar and share one enabled or checked state
    ''' across them.
    ''' </summary>
    Friend WithEvents barZooms As DevExpress.XtraBars.Bar
    Friend WithEvents StatusBar As DevExpress.XtraBars.Bar
    Friend WithEvents sbDrawingName As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' ricboLineType and ricboType are both RepositoryItemComboBox instances. Confirm which one
    ''' sbcboLineType is bound to before editing its items.
    ''' </summary>
    Friend WithEvents ricboLineType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents sbSpacer3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbColorEdit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboColor As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbcboLineType As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents sbcboWidth As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' ricboWidth is an image combo box repository item, so each of its entries can pair a value
    ''' with a picture.
    ''' </summary>
    Friend WithEvents ricboWidth As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents barTools As DevExpress.XtraBars.Bar
    Friend WithEvents barCreate As DevExpress.XtraBars.Bar
    Friend WithEvents barDesign As DevExpress.XtraBars.Bar
    Friend WithEvents barNumberPad As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' The number pad buttons 0 to 9, btnDec and btnComma are plain BarButtonItems with no state of
    ''' their own; each press only raises ItemClick.
    ''' </summary>
    Friend WithEvents btn1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btn0 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnComma As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTouchMode As DevExpress.XtraBars.Bar
    Friend WithEvents btnEnter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEscape As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Despite the btn prefix, this is a BarCheckItem rather than a BarButtonItem, so it keeps a
    ''' checked state between clicks.
    ''' </summary>
    Friend WithEvents btnSelectMulti As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barFile As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' The four dock controls are the top, bottom, left and right areas where bars can dock. A bar
    ''' can only be docked to an edge that has one of these controls.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' This is a BarCheckItem, so it has a checked state, while btnPan is a separate BarButtonItem.
    ''' Keep the two apart when wiring pan behaviour.
    ''' </summary>
    Friend WithEvents chkPan As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' RepositoryItemCalcEdit1 and the numbered RepositoryItemTextEdit fields are editor templates.
    ''' Several edit items can share one repository item, so changing a property on it changes every
    ''' editor that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' This is a plain text editor, not to be confused with the calc editor ricboStyles or the
    ''' combo box ricboUserStyles.
    ''' </summary>
    Friend WithEvents ricboStyle As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' A ToolTipController decides how and when tooltips appear for the controls and items assigned
    ''' to it, so its settings apply to all of them at once.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents btnShowSloper As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTransform As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' SD1 is a SaveFileDialog. Its FileName is a newly chosen path only when ShowDialog returns
    ''' DialogResult.OK, so check that result before reading FileName.
    ''' </summary>
    Friend WithEvents SD1 As SaveFileDialog
    Friend WithEvents btnSuperTips As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbcboStyles As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnStyles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ricboUserStyles As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    ''' <summary>
    ''' Until code assigns them, the String fields start as Nothing and the Boolean field starts as
    ''' False, so any read that can happen before assignment must allow for Nothing.
    ''' </summary>
    Private sFileName As String
    Private bReturnVal As Boolean
    Private sMsg As String

    ''' <summary>
    ''' sUndoFileName likewise starts as Nothing and bDirectDistanceEntry as False until something
    ''' sets them.
    ''' </summary>
    Private sUndoFileName As String
    Private bDirectDistanceEntry As Boolean

End Class
