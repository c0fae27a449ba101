' Main window of the yardage program: it hosts the CAD control CAD1, restores window size and skin
' from saved settings, and on load opens the chosen style file in retail mode or a bundled demo
' drawing in evaluation mode. Menu clicks and CAD events do little work themselves. They store a
' command id in the shared globals glCurrUserTool or glCurrZoomTool and pass control to TrackUndo,
' ProcessCommands or ProcessZoomCommands. Shared flags (gbRetailMode, gbLayoutSet, gbStyleSaved,
' gbDrawingHasChanged, gbProgramClosing) tie loading, setup, calculation and closing together.
' Load must finish before resize handling starts, and closing re-enters FormClosing through
' Application.Exit.
Imports System.ComponentModel.Design
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel


Public Class frmYardage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts True so Resize events raised while Load sets WindowState, Size and Location are
    ''' ignored; the Finally block in Load clears it even when setup throws.
    ''' </summary>
    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Shared by Load, which puts the demo path here, and OpenStyle, which puts the built style
    ''' path here.
    ''' </summary>
    Private sFileName As String
    Private bReturnVal As Boolean
    ''' <summary>
    ''' sMsg and iResponse are reused by every prompt in the form; iResponse holds the CustomBox
    ''' answer that is compared against MsgYes.
    ''' </summary>
    Private sMsg As String
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Pivot for the optional rotate-on-open, set to the origin in CheckForLayout.
    ''' </summary>
    Private dpP0 As Point2d


    Private Sub frmYardage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Holds True so that each Select Case on a Boolean global below can use Case bValue as its
        ' True arm.
        Dim bValue As Boolean = True

        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' WindowState is applied first, and the saved size and location are used only for a
            ' Normal window.
            Me.WindowState = udtGlobal.WindowState

            If udtGlobal.WindowState = FormWindowState.Normal Then
                Me.Size = udtGlobal.formMainSize
                Me.Location = udtGlobal.formMainPt
                ' The saved size is then trimmed to small screens, for example a 1024-wide display
                ' gives a 924-wide form; displays at or above the thresholds keep the saved size.
                If udtDisplay.Width < 1200 Then
                    Me.Width = udtDisplay.Width - 100
                End If
                If udtDisplay.Height < 825 Then
                    Me.Height = udtDisplay.Height - 100
                End If
            End If

            ' Module-level code works through gActiveCAD, so it must point at this form's CAD1
            ' before OpenStyle and the setup calls below use it.
            gActiveCAD = CAD1

            Me.Text = udtGlobal.ProgramTitle
            'Put up super tips
            If udtGlobal.ShowSuperTips Then
                LoadSuperToolTips()
            End If
            BarManager1.ShowScreenTipsInMenus = False

            'Open the selected style in retail mode, otherwise the demo drawing
            Select Case gbRetailMode
                ' In retail mode a pending style request is opened; without one the drawing is
                ' just named "Drawing 1" and left empty.
                Case bValue
                    If udtGlobal.OpenYC Then
                        OpenStyle()
                    Else
                        gsDrawingName = "Drawing 1"
                    End If
                Case Else
                    ' In evaluation mode the bundled demo drawing under the Examples folder is
                    ' always loaded and zoomed to fit.
                    sFileName = gsSystemPath & "\Examples\YCDemo_Blouse.las"
                    bReturnVal = CAD1.LoadLAS(sFileName)
                    CAD1.ZoomAllTool()
            End Select

            'Make sure command bar is in correct show/hide stripe plaid mode
            Select Case gbShowStripePlaid
                Case bValue
                    btnShowStripes.Glyph = My.Resources.ShowStripe
                Case Else
                    btnShowStripes.Glyph = My.Resources.HideStripe
            End Select

            'Set Units Button
            Select Case udtGlobal.iUnits
                Case unCM
                    Me.btnUnits.Caption = "Units: CM"
                Case Else
                    Me.btnUnits.Caption = "Units: IN"
            End Select


            'Set Print Registration Marks
            Select Case udtPrint.PrintMarks
                Case bValue
                    btnPrintMarks.Caption = "Print Registration Marks - ON"
                    ' A mark style of -1 is replaced by 0 whenever marks are on;
                    ' PrintMarksMenu_Click applies the same rule.
                    If udtPrint.PrintMarkStyle = -1 Then udtPrint.PrintMarkStyle = 0
                Case Else
                    btnPrintMarks.Caption = "Print Registration Marks - OFF"
            End Select

            'Set objects for drawing
            gActiveCAD.ShowScrollBars(True)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)
            ' Layer, color, line width and line type for new drawing entities are taken from Obj.
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width)
            gActiveCAD.SetLineType(-1, Obj.Style)
            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.InterceptCommand(True)

            'Redraw the window
            gActiveCAD.DelayZoomAllTool(100)

        Catch ex As Exception ' just in case my code crashes
            ' Load reports errors through GeneralError, while most other handlers in this form use
            ' GeneralErrorNoDialog.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    ''' <summary>
    ''' Decides whether the program really exits. In evaluation mode it exits without saving
    ''' settings. In retail mode an empty or unchanged drawing saves settings and exits. A changed
    ''' drawing goes through ExitProgram, and the close is cancelled when gbCancelExit comes back
    ''' True.
    ''' </summary>
    Private Sub frmYardage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Application.Exit below raises FormClosing again; once the close is decided it passes.
        If gbProgramClosing Then Exit Sub
        Try
            ' Both flags are reset on each attempt so a close cancelled earlier does not carry
            ' over into this one.
            gbCancelExit = False
            gbProgramClosing = False

            'Close help if still open
            If gbShowHelp Then
                frmHelp.Dispose()
            End If

            'Kill temp files
            KillTempFiles()

            ' Evaluation mode skips all save prompts and does not call UpdateSettings.
            If Not gbRetailMode Then
                gbProgramClosing = True
            End If

            'In retail mode, close directly when there is nothing to save
            If gbRetailMode Then
                ' VB's Or evaluates both operands, so IsDrawingEmpty is called even when the
                ' drawing is unchanged.
                If gActiveCAD.IsDrawingEmpty Or Not gbDrawingHasChanged Then
                    gbProgramClosing = True
                    UpdateSettings()
                Else
                    ' gbCancelExit, read right after ExitProgram, both cancels this close event
                    ' and keeps the Finally block from calling Application.Exit.
                    ExitProgram()
                    e.Cancel = gbCancelExit
                    If Not gbCancelExit Then
                        gbProgramClosing = True
                        UpdateSettings()
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' On an exception gbProgramClosing may still be False, in which case the Finally block
            ' does not exit the application.
            GeneralErrorNoDialog(sProc, ex)
        Finally
            'Exit the application
            If Not gbCancelExit And gbProgramClosing Then
                ' Application.Exit raises FormClosing again, and that second pass returns at once
                ' because gbProgramClosing is now True.
                Application.Exit()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Builds the path of the requested style or layout, loads it into the active CAD control,
    ''' clears the one-shot open request, and then checks the drawing for a saved layout.
    ''' </summary>
    Private Sub OpenStyle()

        Dim sExtension As String
        Dim sFilePath As String

        Try

            'Get path
            If Not udtGlobal.LastSavePath.ToLower.EndsWith("\") Then udtGlobal.LastSavePath = udtGlobal.LastSavePath & "\"
            ' Layouts always come from the Layouts folder under the system path with .lyt, and
            ' styles come from the last save path with .las.
            If udtGlobal.IsLayout Then
                sExtension = ".lyt"
                sFilePath = gsSystemPath & "\Layouts\"
            Else
                sExtension = ".las"
                sFilePath = udtGlobal.LastSavePath
            End If
            sFileName = sFilePath & udtGlobal.OpenStyleName & sExtension

            ' The status bar shows the short name, while gsDrawingName is replaced by the full
            ' path after the load attempt.
            gsDrawingName = udtGlobal.OpenStyleName & sExtension
            udtStyle.StyleName = udtGlobal.OpenStyleName
            Me.sbDrawingName.Caption = "Drawing Name: " & gsDrawingName

            'Load selected style
            If File.Exists(sFileName) Then
                bReturnVal = gActiveCAD.LoadLAS(sFileName)
            End If
            gsDrawingName = sFileName

            'Make sure nothing is selected
            If Not gActiveCAD.IsDrawingEmpty Then
                bReturnVal = CAD1.DeSelectAll
            End If

            'Set Values
            udtGlobal.OpenYC = False
            udtGlobal.IsLayout = False

            'If layout saved as tempLayout, delete it
            If udtGlobal.OpenStyleName = "TempLayout" Then
                ' A temporary layout file is deleted after loading. If that file does not exist,
                ' Kill throws and the Catch skips UpdateSettings and CheckForLayout.
                Kill(sFileName)
            End If

            'Update settings
            UpdateSettings()

            ' Runs after loading because it inspects the layout layer of the drawing just opened.
            CheckForLayout()

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Layer 48 holds a saved layout. A Yes answer erases the walls, stripe/plaid and text
    ''' layers and resets the drawing name. Any other answer keeps the layout and locks layer 48.
    ''' </summary>
    Private Sub CheckForLayout()

        Try

            'If a layout is being opened and a layout exists ask to erase
            'Look on layer 48 for entities
            If gActiveCAD.GetLayerHasData(lyLayout) Then
                ' gbLayoutSet gates CalculateMenu_Click and the unsaved-layout prompt in
                ' btnSetup_ItemClick.
                gbLayoutSet = True
                sMsg = "You have a selected a saved layout. To edit a saved layout, the fabric rectangle and layout text will be deleted.  Do you wish to edit the saved layout?"
                iResponse = CustomBox(sMsg, MsgBoxYesNo)
                ' Any answer other than Yes keeps the layout and locks its layer.
                If iResponse = MsgYes Then
                    'Erase the walls, stripe/plaid and text layers
                    EraseWalls()
                    EraseStripePlaid()
                    EraseText()

                    gsDrawingName = "Drawing 1"
                    Me.sbDrawingName.Caption = "Drawing Name: " & "Drawing 1"
                    gsBackUpName = "Drawing 1"
                    ' With the layout entities erased, the drawing no longer counts as having a
                    ' layout.
                    gbLayoutSet = False
                Else
                    'Lock layer if no changes are to be made to layout
                    gActiveCAD.SetLayerLock(lyLayout, True)
                End If
            Else
                ' When no layout is present, the whole drawing can be rotated on open by 90
                ' degrees about the origin. It is selected first because RotateSelectedBP works on
                ' the selection, and it is deselected afterwards.
                If udtGlobal.RotateOnOpenFlag Then
                    bReturnVal = gActiveCAD.SelectAll
                    dpP0.X = 0#
                    dpP0.Y = 0#
                    RotateSelectedBP(dpP0, DEG2RAD(90#))
                    gActiveCAD.DeSelectAll()
                End If
            End If

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProc, ex)

        End Try

    End Sub

    Private Sub frmYardage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


        ' Ignores resizes raised while Load is still applying the saved window state and size.
        If bIsLoading Then Exit Sub

        Select Case Me.WindowState
            Case FormWindowState.Minimized
                ' Minimizing disposes the open or setup forms if they exist; any other state just
                ' redraws the CAD view.
                If frmOpen.Created Then
                    frmOpen.Dispose()
                End If
                If frmSetup.Created Then
                    frmSetup.Dispose()
                End If

            Case Else
                gActiveCAD.RedrawTool()
        End Select
    End Sub


    ''' <summary>
    ''' Toggles display units between inches and centimetres and rewrites the length and width
    ''' labels. Layout sizes are stored in inches and only scaled for display.
    ''' </summary>
    Private Sub Units_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnits.ItemClick

        'Set up storage variables to show length and width in selected units
        Dim sLLenIns As String
        Dim sLLenYds As String
        Dim dTWidthIns As Double
        Dim sTWidthIns As String

        Try

            ' dUnits is the factor from inches to display units (2.54 for cm, 1 for inches);
            ' RoundUnits and the unit strings follow the same choice.
            If udtGlobal.iUnits = unInch Then
                udtGlobal.iUnits = unCM
                udtGlobal.dUnits = 2.54
                udtGlobal.RoundUnits = 1
                udtGlobal.sUnits = "cm"
                udtGlobal.sYdUnits = "m"
                Me.btnUnits.Caption = "Units: CM"
            Else
                udtGlobal.iUnits = unInch
                udtGlobal.dUnits = 1
                udtGlobal.RoundUnits = 3
                udtGlobal.sUnits = "in"
                udtGlobal.sYdUnits = "yds"
                Me.btnUnits.Caption = "Units: IN"
            End If

            'Set length and width of pattern
            sLLenYds = ""
            ' Worked example: FLength 72 gives 182.88 cm and 1.8288 m in cm mode, or 72 in and 2
            ' yds in inch mode, each before RoundNum.
            sLLenIns = RoundNum(udtLayout.FLength * udtGlobal.dUnits) & " " & udtGlobal.sUnits

            Select Case udtGlobal.iUnits
                Case unCM
                    sLLenYds = RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01) & " " & udtGlobal.sYdUnits

                Case Else
                    sLLenYds = RoundNum(udtLayout.FLength / 36) & " " & udtGlobal.sYdUnits

            End Select

            'Set Width to be shown
            dTWidthIns = RoundNum(udtLayout.FWidth * udtGlobal.dUnits)
            ' A folded spread shows double the stored width, for example FWidth 30 displays as 60
            ' in. Rounding happens before the doubling.
            If udtLayout.SpreadType = spreadFolded Then
                dTWidthIns *= 2
            End If
            'Make sure shown in various units
            sTWidthIns = dTWidthIns & " " & udtGlobal.sUnits

            'Set the Curr value in the status bar
            Me.lblCurrLengthIns.Caption = "Current Length: " & sLLenIns & " / " & sLLenYds
            Me.lblCurrWidth.Caption = "Current Width: " & sTWidthIns

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProc, ex)
        End Try
    End Sub

    Private Sub NewMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick

        ' Each menu handler of this kind stores a command id in glCurrUserTool and then calls
        ' TrackUndo, which receives the command through that global.
        glCurrUserTool = 2054
        TrackUndo()

    End Sub

    Private Sub OpenMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.ItemClick

        ' In evaluation mode Open and Merge only explain that a sample file is provided.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  A sample file has been provided."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = UserTools.gUSER_TOOL_OPEN_DRAWING
            TrackUndo()
        End If

    End Sub

    Private Sub MergeMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  A sample file has been provided."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = 2084
            TrackUndo()
        End If

    End Sub

    Private Sub SaveMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick

        ' Save, Save As and Print are disabled in evaluation mode with a notice; in retail mode
        ' they go through TrackUndo like the other commands.
        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = 2088
            TrackUndo()
        End If

    End Sub

    Private Sub SaveAsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = 2080
            TrackUndo()
        End If

    End Sub

    Private Sub PrintMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.ItemClick

        If gbRetailMode = False Then
            sMsg = "This program is running in evaluation mode.  This feature has been disabled."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = 2087
            TrackUndo()
        End If

    End Sub

    Private Sub ExitMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.ItemClick

        ' Exit is routed as a command through TrackUndo rather than closing the form directly.
        glCurrUserTool = 2090
        TrackUndo()

    End Sub

    Private Sub UndoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.ItemClick

        glCurrUserTool = 2163
        TrackUndo()

    End Sub

    Private Sub SelectAllMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.ItemClick

        glCurrUserTool = 2210
        TrackUndo()

    End Sub

    Private Sub ColorSelectMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorSelect.ItemClick

        glCurrUserTool = 1069
        TrackUndo()

    End Sub

    Private Sub CopyMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.ItemClick

        glCurrUserTool = 2035
        TrackUndo()

    End Sub

    Private Sub FlipHMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipH.ItemClick

        glCurrUserTool = 2083
        TrackUndo()

    End Sub

    Private Sub FlipVMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipV.ItemClick

        glCurrUserTool = 2089
        TrackUndo()

    End Sub

    Private Sub RotateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotate.ItemClick

        glCurrUserTool = 2194
        TrackUndo()

    End Sub

    Private Sub ZoomAllMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomAll.ItemClick
        ' Zoom commands use the separate glCurrZoomTool slot, so the current user tool in
        ' glCurrUserTool is left unchanged.
        glCurrZoomTool = 2270
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomWindowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomWindow.ItemClick

        glCurrZoomTool = 2273
        ProcessZoomCommands()
    End Sub

    Private Sub ZoomSelectedMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomSelected.ItemClick

        glCurrZoomTool = 2277
        ProcessZoomCommands()

    End Sub

    Private Sub GroupMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroup.ItemClick

        glCurrUserTool = 2100
        TrackUndo()

    End Sub

    Private Sub UngroupMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUngroup.ItemClick

        glCurrUserTool = 2101
        TrackUndo()

    End Sub

    Private Sub ContentsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

        'Show help form
        frmHelp.Show()
        'Bring to front
        frmHelp.BringToFront()

    End Sub

    Private Sub PrintMarksMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintMarks.ItemClick

        ' Toggles the setting, updates the caption and confirms the new state to the user.
        udtPrint.PrintMarks = Not udtPrint.PrintMarks

        Select Case udtPrint.PrintMarks
            Case True
                If udtPrint.PrintMarkStyle = -1 Then udtPrint.PrintMarkStyle = 0
                btnPrintMarks.Caption = "Print Registration Marks - ON"
                sMsg = "Printing registration marks has been turned on"
                CustomBox(sMsg, MsgBoxOk)
            Case Else
                btnPrintMarks.Caption = "Print Registration Marks - OFF"
                sMsg = "Printing registration marks has been turned off"
                CustomBox(sMsg, MsgBoxOk)
        End Select

    End Sub

    Private Sub ObjectInfoMenu(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnObjectInfo.ItemClick

        ' Object info is sent to ProcessCommands instead of TrackUndo.
        glCurrUserTool = 2161
        ProcessCommands()

    End Sub

    Private Sub CAD1_SelectObject() Handles CAD1.SelectObjectEvent

        Try

            ' Records the active tool so the space bar can repeat it. Tools 2035 and 2161 continue
            ' through TrackUndo once an object is picked, while 2084 and 2086 fall into empty
            ' cases and nothing more happens for them.
            glPrevUserTool = glCurrUserTool
            gbSelectFlag = True

            Select Case glCurrUserTool
                Case 2035, 2161
                    TrackUndo()

                Case 2084

                Case 2086

            End Select

        Catch ex As Exception ' just in case my code crashes
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The Delete key in the CAD control and the Delete button share this handler; with nothing
    ''' selected it does nothing.
    ''' </summary>
    Private Sub CAD1_DeleteKey() Handles CAD1.DeleteKey, btnDel.ItemClick

        'Make sure something is selected before deleting
        If Not CAD1.IsAnythingSelected Then Exit Sub

        glCurrUserTool = 2070
        If (glCurrUserTool > 0) Then
            TrackUndo()
        End If


    End Sub

    Private Sub CAD1_EscapeKey() Handles CAD1.EscapeKey

        'End commands and clear commandline
        Select Case glCurrUserTool
            ' The text tool needs AbortOperation before the general abort below.
            Case 2241
                CAD1.AbortOperation()
        End Select

        ' Escape always deselects, clears the command line, aborts the tool and redraws, then
        ' resets the tool so later mouse clicks are ignored.
        CAD1.DeSelectAll()

        CAD1.ClearCommand()
        CAD1.AbortTool()
        CAD1.RedrawTool()

        glCurrUserTool = menuID.gNO_TOOL

    End Sub

    Private Sub CAD1_DrawingModified() Handles CAD1.DrawingModified

        ' gbDrawingHasChanged is read in FormClosing to decide whether ExitProgram is called.
        gbDrawingHasChanged = True

    End Sub

    Private Sub CAD1_SpaceBar() Handles CAD1.SpaceBar

        ' Repeats the tool recorded in CAD1_SelectObject; a value of zero or less does nothing.
        glCurrUserTool = glPrevUserTool
        If glCurrUserTool > 0 Then
            TrackUndo()
        End If

    End Sub

    Private Sub CAD1_ToolComplete(ByVal id As Integer) Handles CAD1.ToolComplete

        ' Only completion of tool 2139 makes it current, but once it is current any completion
        ' event, whatever its id, re-enters TrackUndo.
        If id = 2139 Then
            glCurrUserTool = 2139
        End If

        If glCurrUserTool = 2139 Then
            TrackUndo()
        End If

    End Sub

    Private Sub CAD1_NewCommand(ByVal id As Integer) Handles CAD1.NewCommand

        Select Case id

            ' Ids 2270 to 2274 and 2277 are routed as zoom commands, matching the zoom menu ids;
            ' every other id becomes the current user tool.
            Case 2270 To 2274, 2277
                glCurrZoomTool = id
                ProcessZoomCommands()

            Case Else
                glCurrUserTool = id
                TrackUndo()

        End Select


    End Sub

    Private Sub CAD1_EnterKey() Handles CAD1.EnterKey

        CAD1.ProcessEnterKey()

    End Sub

    Private Sub CAD1_UserToolLButtonDown(ByVal x As Double, ByVal y As Double) Handles CAD1.UserToolLButtonDown

        ' Clicks reach CADMouseDown only while a tool is active, which Escape turns off.
        If glCurrUserTool <> menuID.gNO_TOOL Then
            CADMouseDown(x, y)
        End If

    End Sub

    ''' <summary>
    ''' Setup needs a drawing. If the current layout is unsaved, a Yes answer opens the save
    ''' dialog and returns without setup, so the user must press Set Up again.
    ''' </summary>
    Private Sub btnSetup_ItemClick(sender As Object, e As System.EventArgs) Handles btnSetup.ItemClick

        ' Open Setup form
        If CAD1.IsDrawingEmpty Then
            ' Setup cannot run on an empty drawing.
            sMsg = "Please open a file before proceeding to layout setup"
            CustomBox(sMsg, MsgBoxOk)

        Else
            ' Only Yes opens the save dialog and stops. No and Cancel both erase the walls and
            ' stripe/plaid layers and go on to setup.
            If (gbLayoutSet = True) And (gbStyleSaved = False) Then
                sMsg = "Current layout has not been saved.  Save layout?"
                iResponse = CustomBox(sMsg, MsgBoxYesNoCancel)

                If iResponse = MsgYes Then
                    sMsg = "After saving the layout, press the Set Up button again to change the layout configuration."
                    CustomBox(sMsg, MsgBoxOk)
                    frmSaveLayout.ShowDialog()
                Else
                    'Erase the walls and stripe/plaid layers
                    EraseWalls()
                    EraseStripePlaid()

                    ' CheckForAllBlocks returning True means ungrouped pattern pieces are present,
                    ' and setup is refused.
                    If CheckForAllBlocks() = False Then
                        frmSetup.ShowDialog()
                    Else
                        sMsg = "This file contains patterns that have not been grouped. Please group pattern pieces before proceeding.  See Group Patterns in the help file."
                        CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If

                    ' gbStyleSaved is reset only after the setup dialog returns; the
                    ' ungrouped-pattern exit leaves it as it was.
                    gbStyleSaved = False
                End If
            Else
                ' With no unsaved layout, the same grouping check runs without erasing anything.
                If CheckForAllBlocks() = False Then
                    frmSetup.ShowDialog()
                Else
                    sMsg = "This file contains patterns that have not been grouped. Please group pattern pieces before proceeding.  See Group Patterns in the help file."
                    CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            End If


        End If

    End Sub

    Private Sub btnStripes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStripes.ItemClick

        'Show Stripe/Plaid setup
        frmStripes.ShowDialog()

    End Sub

    Private Sub btnShowStripes_ItemClick(sender As Object, e As System.EventArgs) Handles btnShowStripes.ItemClick
        'Change the gbShowStripePlaid value
        gbShowStripePlaid = Not gbShowStripePlaid

        ' The glyph is updated before ProcessCommands runs command 1082 with the new
        ' gbShowStripePlaid value.
        glCurrUserTool = 1082

        'Change icon to match the show/hide mode
        Select Case gbShowStripePlaid
            Case False
                btnShowStripes.Glyph = My.Resources.HideStripe
            Case True
                btnShowStripes.Glyph = My.Resources.ShowStripe
        End Select

        ProcessCommands()

    End Sub

    Private Sub btnText_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnText.ItemClick

        ' The text tool is the one that CAD1_EscapeKey aborts with AbortOperation.
        glCurrUserTool = 2241
        TrackUndo()

    End Sub

    Private Sub CalculateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.ItemClick

        'Make sure a fabric rectangle has been created before calculating
        If Not gbLayoutSet Then
            sMsg = "Fabric layout setup must be created first."
            CustomBox(sMsg, MsgBoxOk)
        Else
            glCurrUserTool = 2030
            TrackUndo()
        End If

    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReprint.ItemClick

        frmReprint.ShowDialog()

    End Sub

    Private Sub btnOpenFolder_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpenFolder.ItemClick

        ' Opens Windows Explorer on the program's system folder.
        Process.Start("explorer.exe", gsSystemPath)

    End Sub

    Private Sub btnView_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnView.ItemClick

        frmLayoutDetails.ShowDialog()

    End Sub

    Private Sub btnTouchMode_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTouchMode.ItemClick

        ' Only the flag is toggled here; nothing on this form changes.
        udtGlobal.TouchMode = Not udtGlobal.TouchMode

    End Sub

    Private Sub btnSelectMult_CheckedChanged(sender As Object, e As EventArgs) Handles btnSelectMult.CheckedChanged

        ' The check state of the multi-select button becomes the CAD control's add-to-selection
        ' mode.
        gActiveCAD.SetAddToSelection(btnSelectMult.Checked)

    End Sub

    Private Sub btnPan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPan.ItemClick

        ' Pan is sent as a user tool through TrackUndo, not through the zoom slot.
        glCurrUserTool = 2005
        TrackUndo()

    End Sub

End Class
