Option Explicit On

Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' References to the main form's command label and status-bar editors, and to the help trees, so
''' that modules and the docker forms can reach them by short name.
''' </summary>
Friend Module modControlArrays

    Friend lblCmd As Label
    Friend sbcboStyles As BarEditItem
    Friend sbColorEdit As BarEditItem
    Friend sbcboWidth As BarEditItem
    Friend sbcboLineType As BarEditItem
    ''' <summary>
    ''' The line-type list behind sbcboLineType (frmPatterns.ricboType), in the order of
    ''' LineStyleArray; GetLineStyle indexes it.
    ''' </summary>
    Friend ricboStyle As RepositoryItemComboBox

    Friend tvContents As TreeView
    Friend tvIndex As TreeView
    Friend tvVideos As TreeView

    ''' <summary>
    ''' Points the references at frmPatterns and makes its CAD1 the active drawing. frmPatterns_Load
    ''' calls it before anything uses gActiveCAD.
    ''' </summary>
    Friend Sub LoadPatternsControlArrays()
        gActiveCAD = frmPatterns.CAD1
        lblCmd = frmPatterns.lblCmd
        sbcboStyles = frmPatterns.sbcboStyles
        sbColorEdit = frmPatterns.sbColorEdit
        sbcboWidth = frmPatterns.sbcboWidth
        sbcboLineType = frmPatterns.sbcboLineType
        ricboStyle = frmPatterns.ricboType
    End Sub

    Friend Sub LoadHelpControlArrays()
        tvContents = frmHelp.tvContents
        tvIndex = frmHelp.tvIndex
        tvVideos = frmHelp.tvVideos
    End Sub

    ''' <summary>
    ''' Fills a font list with the installed fonts and a height list with the usual text heights
    ''' (the text editor and the Change Text frame).
    ''' </summary>
    Friend Sub LoadTextLists(ByVal cboFont As DevExpress.XtraEditors.ComboBoxEdit, ByVal cboHeight As DevExpress.XtraEditors.ComboBoxEdit)
        cboFont.Properties.Items.Clear()
        For Each ff As FontFamily In FontFamily.Families
            cboFont.Properties.Items.Add(ff.Name)
        Next
        cboHeight.Properties.Items.Clear()
        For Each sHeight As String In {".125", ".25", ".375", ".5", ".75", "1", "1.5", "2"}
            cboHeight.Properties.Items.Add(sHeight)
        Next
    End Sub

    ''' <summary>
    ''' Gives every command of the main form's bars a tip headed by its caption and typed command,
    ''' e.g. "Line (LI)", with its menu hint below when it has one.
    ''' </summary>
    Friend Sub LoadSuperToolTips()
        For Each barItem As BarItem In frmPatterns.BarManager1.Items
            If TypeOf barItem Is BarButtonItem Or TypeOf barItem Is BarCheckItem Then
                Dim superTooltip As New SuperToolTip
                Dim toolTipItem As New ToolTipItem
                superTooltip.AllowHtmlText = DefaultBoolean.True
                toolTipItem.Text = "<b>" & barItem.Caption & " (" & barItem.ShortcutKeyDisplayString & ")</b>"
                If barItem.Hint <> String.Empty Then toolTipItem.Text &= "<br>" & barItem.Hint
                superTooltip.Items.Add(toolTipItem)
                barItem.SuperTip = superTooltip
            End If
        Next
    End Sub

End Module
