' Attaches HTML-formatted DevExpress SuperToolTips to the ribbon buttons of frmYardage, and
' switches the editing buttons on or off as a group. LoadSuperToolTips passes each button to
' CreateSuperTooltip. CreateSuperTooltip builds a lookup key from the button's caption and
' shortcut text and hands it to GetTooltipItem, which fills in the body text for that key. The
' title is then styled and the finished tooltip is assigned to the button. Help text is found by
' matching exact caption strings, so a renamed caption or shortcut loses its help text without any
' error.
Imports FocusedTextBox
Imports DevExpress.XtraBars
Imports DevExpress.Utils

Module modMenuItems

    ''' <summary>
    ''' Builds a SuperToolTip with three items (a styled title with a separator, the help body and a
    ''' trailing blank line) and assigns it to barItem. The caption and shortcut are read when this
    ''' runs, so later changes to them are not reflected.
    ''' </summary>
    Friend Sub CreateSuperTooltip(ByVal barItem As BarItem)
        Const sHighText As String = "#4CA2C7"
        Const sBoldText As String = "#7E6156"
        Const sNormalText As String = "10"
        Const sFont As String = "Verdana"
        Const iSize As Integer = 9	'font size
        ' Separator drawn under the title. It is appended inside the sBoldText colour tag, so the
        ' rule takes that colour.
        Const sLine As String = "<br><p align=center>============================</p>"	'bullet line
        Dim sCaption As String
        Dim sBody As String					'body of the Tooltip

        Dim superTooltip As New SuperToolTip
        Dim toolTipItem As New ToolTipItem

        superTooltip.MaxWidth = 300
        ' HTML text must be allowed, otherwise the font, size, colour and br tags used in the
        ' title and body would show as literal text.
        superTooltip.AllowHtmlText = DefaultBoolean.True

        toolTipItem.Font = New System.Drawing.Font(sFont, iSize, FontStyle.Regular)

        ' The key joins the caption and the shortcut display string. For example, caption "Copy"
        ' with shortcut "CO" gives "Copy (CO)". A button with no shortcut gives "Help ()", which
        ' is why many Case labels end in "()".
        sCaption = barItem.Caption & " (" & barItem.ShortcutKeyDisplayString & ")"	'set tooltip Header

        'get the tooltip body
        GetTooltipItem(sCaption, toolTipItem.Text)

        ' Markup is added only after the lookup, because GetTooltipItem matches the plain caption.
        ' Because toolTipItem.Text was passed ByRef, Visual Basic copied the body back into the
        ' property when the call returned.
        sCaption = "<font=" & sFont & "><size=" & sNormalText & "><color=" & sHighText & "><b>" & sCaption & "</b></color></size></font>"
        sCaption = sCaption & "<br><color=" & sBoldText & ">" & sLine

        sBody = "<br>"

        ' Items appear in the order they are added, so the title must come first, then the body,
        ' then the blank line.
        Call superTooltip.Items.AddTitle(sCaption)	'add header
        superTooltip.Items.Add(toolTipItem)			'add body
        superTooltip.Items.Add(sBody)				'add end blank line

        ' Assigning the new tooltip replaces any SuperTip the item already had, so calling this
        ' again for the same button is harmless.
        barItem.SuperTip = superTooltip
    End Sub

    ''' <summary>
    ''' Writes the help text for a caption key into sBodyText. The body always starts and ends with
    ''' "&lt;br&gt;". A key with no matching Case, including a typo or a changed shortcut, gives
    ''' just "&lt;br&gt;&lt;br&gt;".
    ''' </summary>
    Friend Sub GetTooltipItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        sBodyText = "<br>"
        ' Each Case label must equal the exact "Caption (Shortcut)" string built in
        ' CreateSuperTooltip, including spaces, punctuation and letter case as written there.
        Select Case sHelpItem
            Case "Calculate ()"
                sBodyText = sBodyText & "Calculate moves the RED line to the right of the far most pattern and calculates and displays the current yardage length." & vbNewLine
            Case "Copy (CO)"
                sBodyText = sBodyText & "Copy makes one copy of the selected pattern and offsets it slightly from the original." & vbNewLine
            Case "Delete (ER)"
                sBodyText = sBodyText & "Delete (ER) erases selected objects from the drawing." & vbNewLine
            Case "Delete Invalid Objects (DI)"
                sBodyText = sBodyText & "Delete Invalid Objects (DI) removes objects that are smaller than 0.15 inches (0.3 cm))" & vbNewLine
            Case "Exit Yardage Layout (Ctrl+X)"
                sBodyText = sBodyText & "Exit Yardage Layout closes the Yardage Layout program."
            Case "Flip Horizontal (FH)"
                sBodyText = sBodyText & "Flip Horizontal (FH) places the selected pattern right side up or upside down around a horizontal axis." & vbNewLine
            Case "Flip Vertical (FV)"
                sBodyText = sBodyText & "Flip Vertical (FV) places the selected pattern from left to right or right to left around a vertical axis." & vbNewLine
            Case "Group (Ctrl+G)"
                sBodyText = sBodyText & "Group Objects (CTRL G) ""blocks"" groups of objects so they act as one object." & vbNewLine
            Case "Help ()"
                sBodyText = sBodyText & "Help opens the program help screen." & vbNewLine
            Case "Merge (FM)"
                sBodyText = sBodyText & "Merge (FM) retains the objects in the current drawing and adds the selected file to the existing objects." & vbNewLine
            Case "New (Ctrl+N)"
                sBodyText = sBodyText & "New (CTRL+N) clears the drawing screen.  This command CANNOT be undone." & vbNewLine
            Case "Open (Ctrl+O)"
                sBodyText = sBodyText & "Open Files (FO) clears the current drawing window and opens the selected file." & vbNewLine
            Case "Open File Manager ()"
                sBodyText = sBodyText & "Open File Manager opens Windows File Manager to the program folder."
            Case "Pan Once (PA)"
                sBodyText = sBodyText & "Pan Once (PA) shifts the view once without changing the drawing magnification." & vbNewLine
            Case "Pan (ALT)"
                sBodyText = sBodyText & "Pan (ALT) shifts the view without changing the drawing magnification." & vbNewLine
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> Press ESCAPE to end Pan." & vbNewLine
            Case "Print/Plot (Ctrl+P)"
                sBodyText = sBodyText & "Print/Plot (Ctrl+P) opens the print screen." & vbNewLine
            ' Both captions of the toggle button map to the same text, so the tooltip is found
            ' whichever state the caption showed when tooltips were built.
            Case "Print Registration Marks - ON ()", "Print Registration Marks - OFF ()"
                sBodyText = sBodyText & "Print Registration Marks toggles the display of the print screen registration marks and row and column numbers on printed patterns."
            Case "Reprint Layout ()"
                sBodyText = sBodyText & "Reprint Layout opens the reprint layouts screen." & vbNewLine
            Case "Reset Docker Location ()"
                sBodyText = sBodyText & "Reset Docker Location resets the docker pop up screen to its original default location." & vbNewLine
            Case "Rotate (RO)"
                sBodyText = sBodyText & "Rotate rotates the selected pattern 45 degrees at a time." & vbNewLine
            Case "Save As (FA)"
                sBodyText = sBodyText & "Save As (FA) saves the current drawing under a new file name and renames the current drawing to that name." & vbNewLine
            Case "Save (Ctrl+S)"
                sBodyText = sBodyText & "Save (CTRL S) saves the current drawing to the current name <b>overwriting</b> the existing file." & vbNewLine
            Case "Select All (SA)"
                sBodyText = sBodyText & "Select All (SA) selects all visible objects in the drawing." & vbNewLine
            Case "Color Select (CS)"
                sBodyText = sBodyText & "Color Select (CS) selects all objects that are the same color as the first selected object." & vbNewLine
            Case "Select Multiple Objects ()"
                sBodyText = sBodyText & "Select Multiple Objects is used in touch screen mode to allow the selection of more than one object." & vbNewLine
            Case "Show Home Screen ()"
                sBodyText = sBodyText & "Show Home Screen closes the drawing window and opens the PatternMaster Home screen."
            Case "Touch Screen Mode (TS)"
                sBodyText = sBodyText & "Touch Screen Mode tells the program that you are using a device with a touch screen.  Additional buttons will be available for devices with touch screens." & vbNewLine
            Case "Text Editor (TE)"
                sBodyText = sBodyText & "Text (TE) is used to add labels or notes to a drawing." & vbNewLine
            Case "Ungroup (Ctrl+U)"
                sBodyText = sBodyText & "UnGroup Objects (CTRL U) is used to break apart patterns that have been grouped so they can be edited." & vbNewLine
            Case "Undo (Ctrl+Z)"
                sBodyText = sBodyText & "Undo (Ctrl+Z) reverses the last drawing or editing operation performed by a tool." & vbNewLine
            Case "Units: IN ()", "Units: CM ()"
                sBodyText = sBodyText & "Units toggles the display units between inches and centimeters." & vbNewLine
            Case "Zoom All (ZA)"
                sBodyText = sBodyText & "Zoom All (ZA) makes the entire drawing appear on the screen at its largest magnification." & vbNewLine
            Case "Zoom Window (ZW)"
                sBodyText = sBodyText & "Zoom Window (ZW) allows you to drag a window around an area to magnify its contents." & vbNewLine
            Case "Zoom Selected (ZS)"
                sBodyText = sBodyText & "Zoom Selected (ZS) zooms selected objects to their largest magnification." & vbNewLine
            Case "View/Save Layout Details ()"
                sBodyText = sBodyText & "View/Save Layout Details displays the screen to view layout details, add a description, and a fabric swatch." & vbNewLine
            Case "Layout Setup ()"
                sBodyText = sBodyText & "Layout Setup displays the screen to enter the fabric width and length, top and bottom selvages, and flat or folded spread type." & vbNewLine
            Case "Stripe/Plaid Setup ()"
                sBodyText = sBodyText & "Stripe/Plaid Setup displays the screen to create stripes and plaids and add them to the fabric layout." & vbNewLine
            Case "Show Stripe/Plaid ()"
                sBodyText = sBodyText & "Show Stripe/Plaid toggles the display of a stripe or plaid inside the fabric rectangle on and off." & vbNewLine
        End Select
        ' The closing br gives spacing before the blank line item that CreateSuperTooltip adds.
        sBodyText = sBodyText & "<br>"

    End Sub
    ''' <summary>
    ''' Gives every listed frmYardage button its tooltip. It should run after the buttons' captions
    ''' and shortcut strings are set, because those form the lookup keys. A button missing from this
    ''' list gets no SuperTip.
    ''' </summary>
    Friend Sub LoadSuperToolTips()

        CreateSuperTooltip(frmYardage.btnSetup)
        CreateSuperTooltip(frmYardage.btnCalculate)
        CreateSuperTooltip(frmYardage.btnStripes)
        CreateSuperTooltip(frmYardage.btnShowStripes)

        CreateSuperTooltip(frmYardage.btnNew)
        CreateSuperTooltip(frmYardage.btnOpen)
        CreateSuperTooltip(frmYardage.btnMerge)
        CreateSuperTooltip(frmYardage.btnSave)
        CreateSuperTooltip(frmYardage.btnSaveAs)
        CreateSuperTooltip(frmYardage.btnPrint)
        CreateSuperTooltip(frmYardage.btnReprint)
        CreateSuperTooltip(frmYardage.btnPrintMarks)
        CreateSuperTooltip(frmYardage.btnView)
        CreateSuperTooltip(frmYardage.btnOpenFolder)
        CreateSuperTooltip(frmYardage.btnHome)
        CreateSuperTooltip(frmYardage.btnExit)

        CreateSuperTooltip(frmYardage.btnSelectAll)
        CreateSuperTooltip(frmYardage.btnSelectMult)
        CreateSuperTooltip(frmYardage.btnColorSelect)
        CreateSuperTooltip(frmYardage.btnText)
        CreateSuperTooltip(frmYardage.btnCopy)
        CreateSuperTooltip(frmYardage.btnFlipH)
        CreateSuperTooltip(frmYardage.btnFlipV)
        CreateSuperTooltip(frmYardage.btnRotate)
        CreateSuperTooltip(frmYardage.btnZoomAll)
        CreateSuperTooltip(frmYardage.btnZoomWindow)
        CreateSuperTooltip(frmYardage.btnZoomSelected)
        CreateSuperTooltip(frmYardage.btnPan)
        CreateSuperTooltip(frmYardage.btnObjectInfo)
        CreateSuperTooltip(frmYardage.btnGroup)
        CreateSuperTooltip(frmYardage.btnUngroup)
        CreateSuperTooltip(frmYardage.btnUnits)
        CreateSuperTooltip(frmYardage.btnUndo)
        CreateSuperTooltip(frmYardage.btnDel)
        CreateSuperTooltip(frmYardage.btnHelp)
        CreateSuperTooltip(frmYardage.btnTouchMode)

    End Sub

    ''' <summary>
    ''' Switches the four buttons that transform a selected pattern on or off together, so callers
    ''' can tie them to whether something is selected.
    ''' </summary>
    Friend Sub EnableToolbox(ByVal bEnabled As Boolean)
        frmYardage.btnCopy.Enabled = bEnabled
        frmYardage.btnFlipH.Enabled = bEnabled
        frmYardage.btnFlipV.Enabled = bEnabled
        frmYardage.btnRotate.Enabled = bEnabled
    End Sub
End Module
