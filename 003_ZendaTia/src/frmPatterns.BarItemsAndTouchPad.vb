' Handles the pattern form's toolbar and touch-pad buttons, turning each click into a change of
' shared state or a call on the CAD control. Most tool buttons write a number to glCurrUserTool
' and then call TrackUndo or ShowDocker. The style, color, width and line-type editors write
' udtObj and apply it to the control at once, and each does nothing while bIsLoading is True. The
' number pad builds a direct distance entry in lblCmd and sends each character to the control
' through TypeToCAD, so Enter then completes it. Toolbar visibility, touch mode and form positions
' are kept in udtGlobal, and several handlers call UpdateSettings after changing them.
Imports System.IO

Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The command-line text as it stood before the latest number-pad key; ProcessNumberKeys resets
    ''' it on the first key of a new entry.
    ''' </summary>
    Private sEntryText As String

    Private Sub ShowSloperMenu_Click(sender As Object, e As EventArgs) Handles btnShowSloper.ItemClick
        ' The tool number is set before the sloper check, so it changes even when the file has no
        ' sloper.
        glCurrUserTool = 1089

        If gbSloperExists = False Then
            sMsg = "A sloper was not saved with this pattern file."
            CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If
        ' The flag and the button glyph flip together, so the glyph always matches the state that
        ' the layer loop below applies.
        If gbShowSloper = False Then
            gbShowSloper = True
            btnShowSloper.Glyph = My.Resources.ShowSloper
        ElseIf gbShowSloper = True Then
            gbShowSloper = False
            btnShowSloper.Glyph = My.Resources.HideSloper
        End If

        ' The five layers 43 to 47 are shown or hidden together, following gbShowSloper, and the
        ' redraw after the loop makes the change visible.
        For i As Integer = 43 To 47
            If gbShowSloper = True Then
                gActiveCAD.SetLayerDisplay(i, True)
            Else
                gActiveCAD.SetLayerDisplay(i, False)
            End If
        Next

        gActiveCAD.RedrawTool()
    End Sub

    Private Sub CopyRadialMenu_Click(sender As Object, e As EventArgs) Handles btnCopyRadial.ItemClick
        ' Each tool button here sets its tool number first and only then calls TrackUndo.
        glCurrUserTool = 2041
        TrackUndo()
    End Sub

    Private Sub SetGridMenu_Click(sender As Object, e As EventArgs) Handles btnSetGrid.ItemClick
        glCurrUserTool = 1063
        ShowDocker()
    End Sub

    Private Sub ViewGridMenu_Click(sender As Object, e As EventArgs) Handles btnViewGrid.ItemClick
        DrawGrid()
    End Sub

    Private Sub DeleteGridMenu_Click(sender As Object, e As EventArgs) Handles btnDeleteGrid.ItemClick
        sMsg = "This command cannot be undone.  Remove grid from drawing?"
        ' Only a Yes reply removes the grid; any other answer leaves the drawing unchanged.
        iResponse = CustomBox(sMsg, MsgBoxYesNo)

        If iResponse = MsgYes Then
            DeleteGrid()
        End If
    End Sub

    Private Sub ObjectPropertiesMenu_Click(sender As Object, e As EventArgs) Handles btnObjectSettings.ItemClick
        glCurrUserTool = 2164
        ShowDocker()
    End Sub

    Private Sub sbcboWidth_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboWidth.EditValueChanged
        If bIsLoading = True Then Exit Sub

        ' The combo value is the 0 to 4 width index, as udtObj.Width holds it.
        udtObj.Width = CInt(sbcboWidth.EditValue)
        ' The -1 passed here and in the other Set calls below is the same first argument each
        ' time.
        CAD1.SetLineWidth(-1, udtObj.Width)
    End Sub

    Private Sub sbColorEdit_EditValueChanged(sender As Object, e As EventArgs) Handles sbColorEdit.EditValueChanged
        If bIsLoading = True Then Exit Sub
        udtObj.Color = CType(sbColorEdit.EditValue, Color)

        ' Color equality in .NET also compares whether a color is named, so an unnamed 255,255,255
        ' is not equal to Color.White; the RGB test catches it, ignoring alpha.
        If udtObj.Color = Color.White Or (udtObj.Color.R = 255 And udtObj.Color.G = 255 And udtObj.Color.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", MsgBoxOk)
            udtObj.Color = Color.Black
            ' Writing Black back to the editor can raise this handler again, and that run finds
            ' black and passes it to SetColor.
            sbColorEdit.EditValue = Color.Black
        End If
        CAD1.SetColor(-1, udtObj.Color)
    End Sub

    Private Sub sbcboLineType_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboLineType.EditValueChanged
        Try
            If bIsLoading = True Then Exit Sub
            ' If the edit value is not in the list, IndexOf returns -1, reading LineStyleArray
            ' throws, and the Catch logs the error without showing a dialog.
            Dim i As Integer = ricboType.Items.IndexOf(sbcboLineType.EditValue)

            udtObj.Style = LineStyleArray(i)
            CAD1.SetLineType(-1, udtObj.Style)

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub sbcboStyles_EditValueChanged(sender As Object, e As EventArgs) Handles sbcboStyles.EditValueChanged
        Try
            If bIsLoading = True Then Exit Sub

            ' The name must be set before LoadPEStyleRecord runs, because the line type, color and
            ' width read next come from udtStyle.
            udtStyle.Name = sbcboStyles.EditValue.ToString()
            LoadPEStyleRecord()

            udtObj.Style = udtStyle.LineType
            udtObj.Color = udtStyle.Color
            udtObj.Width = udtStyle.Width

            udtGlobal.DefaultUserStyle = sbcboStyles.EditValue.ToString()
            ' Setting these editors can raise their own EditValueChanged handlers, which also
            ' write udtObj and the control; the three Set calls below apply the whole style in one
            ' place anyway.
            sbColorEdit.EditValue = udtObj.Color
            sbcboWidth.EditValue = udtObj.Width

            sbcboLineType.EditValue = ricboType.Items(GetLineStyle)

            CAD1.SetLineType(-1, udtObj.Style)
            CAD1.SetLineWidth(-1, udtObj.Width)
            CAD1.SetColor(-1, udtObj.Color)

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub btnReprint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReprint.ItemClick
        ' Reprinting opens only in retail mode; in evaluation mode a message is shown instead.
        Select Case gbRetailMode
            Case False
                sMsg = "This program is running in evaluation mode.  This feature has been disabled."
                CustomBox(sMsg, 1)
            Case True
                frmReprint.ShowDialog()
        End Select
    End Sub

    Private Sub btnYC_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYC.ItemClick
        Try
            ' An empty drawing, or one still named "Drawing 1", is not saved; both open flags are
            ' cleared so the other program starts without a layout.
            If CAD1.IsDrawingEmpty Or gsDrawingName = "Drawing 1" Then
                udtGlobal.OpenPE = False
                udtGlobal.OpenYC = False
            Else
                sFileName = gsSystemPath & "\Contents\TempLayout.las"
                ' The layout is saved to TempLayout.las in the Contents folder, and LastSavePath
                ' and OpenStyleName point there so the launched program can find it; evaluation
                ' mode names a demo style instead.
                bReturnVal = gActiveCAD.SaveLAS(sFileName)
                udtGlobal.LastSavePath = gsSystemPath & "\Contents"
                udtGlobal.OpenPE = False
                udtGlobal.OpenYC = True

                Select Case gbRetailMode
                    Case False
                        udtGlobal.OpenStyleName = "YCDemoBlouse"
                    Case True
                        udtGlobal.OpenStyleName = "TempLayout"
                End Select
            End If

            ' Settings are written before the other program starts, and then temporary files are
            ' removed and End stops this process; if the executable is missing, the open flags are
            ' still changed but nothing is launched.
            If File.Exists(gsSystemPath & "\ZalleTia.exe") Then
                UpdateSettings()
                Process.Start((gsSystemPath & "\ZalleTia.exe").Replace("\"c, Path.DirectorySeparatorChar))
                KillTempFiles()
                End
            End If

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Private Sub btnOpenFolder_ItemClick(sender As Object, e As EventArgs) Handles btnOpenFolder.ItemClick
        Process.Start("explorer.exe", gsSystemPath)
    End Sub

    Private Sub btnErase_ItemClick(sender As Object, e As EventArgs) Handles btnErase.ItemClick
        glCurrUserTool = 2070
        TrackUndo()
    End Sub

    Private Sub btnObjectSelect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnObjectSelect.ItemClick
        glCurrUserTool = 4004
        TrackUndo()
    End Sub

    Private Sub btnTouchMode_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTS.ItemClick
        ' Touch mode shows or hides the number pad and touch bar together.
        udtGlobal.TouchMode = Not (udtGlobal.TouchMode)

        barNumberPad.Visible = udtGlobal.TouchMode
        barTouchMode.Visible = udtGlobal.TouchMode
    End Sub

    Private Sub btnEraseInvalid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEraseInvalid.ItemClick
        glCurrUserTool = 1071
        TrackUndo()
    End Sub

    Private Sub btnResetDocker_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetDocker.ItemClick
        Dim ptResetDocker As New Point

        ' All five floating forms are moved to 400,400. Only the docker, tape-measure and text
        ' positions are written to udtGlobal before UpdateSettings is called.
        ptResetDocker.X = 400       'assign new coordinates for forms
        ptResetDocker.Y = 400

        udtGlobal.formDockerPt.X = ptResetDocker.X      'save structures
        udtGlobal.formDockerPt.Y = ptResetDocker.Y
        udtGlobal.formTapeMeasPt.X = ptResetDocker.X
        udtGlobal.formTapeMeasPt.Y = ptResetDocker.Y
        udtGlobal.formTextPt.X = ptResetDocker.X
        udtGlobal.formTextPt.Y = ptResetDocker.Y

        With frmDocker
            .Location = ptResetDocker      'move form
        End With

        With frmTextEditor
            .Location = ptResetDocker
        End With

        With frmTapeMeas
            .Location = ptResetDocker
        End With

        With frmDockerMS
            .Location = ptResetDocker
        End With

        With frmDockerOB
            .Location = ptResetDocker
        End With

        UpdateSettings()
    End Sub

    Private Sub btnCalcScale_ItemClick(sender As Object, e As EventArgs) Handles btnCalcScale.ItemClick
        glCurrUserTool = 1072
        TrackUndo()
    End Sub

    Private Sub btnStyles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStyles.ItemClick
        glCurrUserTool = 1091
        TrackUndo()
    End Sub

    Private Sub btnSelect_CheckedChanged(sender As Object, e As EventArgs) Handles btnSelectMulti.CheckedChanged
        ' While multi-select is checked, the control is told to add each new pick to the current
        ' selection.
        CAD1.SetAddToSelection(btnSelectMulti.Checked)
    End Sub

    Private Sub btnPan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPan.ItemClick
        gActiveCAD.AutoPanTool()
    End Sub

    Private Sub chkTR_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkTR.CheckedChanged
        If chkTR.Checked Then
            ' Trace mode can turn on only when layer 89 already holds data.
            If Not gActiveCAD.GetLayerHasData(89) Then
                sMsg = "Please open a raster image (PNG, BMP, or JPG) to trace."
                CustomBox(sMsg, MsgBoxOk)
                gbTraceMode = False
                ' Clearing Checked here raises this handler again, and that second run finds trace
                ' mode already off below.
                chkTR.Checked = False
                chkTR.Caption = "Trace Mode - OFF"
                Exit Sub
            End If
        End If

        ' Only a change of state goes on: turning off a trace mode never turned on would restore
        ' settings that SetTraceMode never saved.
        If gbTraceMode = chkTR.Checked Then Exit Sub
        gbTraceMode = chkTR.Checked
        glCurrUserTool = 2244
        ' For example, turning trace mode on sets the caption to "Trace Mode - " followed by
        ' GetOnOff(True).
        chkTR.Caption = "Trace Mode - " & GetOnOff(gbTraceMode)
        TrackUndo()
    End Sub

    Private Sub ProcessNumberKeys(sKey As String)
        If bDirectDistanceEntry = False Then
            ' This is the first character in a new DDE
            sEntryText = String.Empty
        End If

        ' Stays True for every later key, so sEntryText is emptied only on the first character.
        bDirectDistanceEntry = True

        ' After the command line has been cleared elsewhere, the first pad key empties the label
        ' before appending, so the old prompt is not kept.
        If bCmdLineCleared = True Then
            lblCmd.Text = String.Empty
            bCmdLineCleared = False
        End If
        sEntryText = lblCmd.Text
        ' Example: with "12" in the label and key "5", sEntryText becomes "12" and the label shows
        ' "125".
        lblCmd.Text = sEntryText & sKey
        ' The key goes to the CAD control's command line as a typed one does, so Enter enters it.
        TypeToCAD(&H102, AscW(sKey))
    End Sub

    ''' <summary>
    ''' Hands a key to the CAD control as the keyboard does: iMsg &amp;H102 (WM_CHAR) a character,
    ''' reaching its KeyPress, or &amp;H100 (WM_KEYDOWN) a key, reaching its KeyDown.
    ''' </summary>
    Private Sub TypeToCAD(iMsg As Integer, iKey As Integer)
        ' wParam carries the character or virtual-key code and lParam stays zero, so no repeat
        ' count or scan code is passed; OnMessage delivers the message at once instead of posting
        ' it to the queue.
        Dim m As Message = Message.Create(CAD1.Handle, iMsg, New IntPtr(iKey), IntPtr.Zero)
        CAD1.WindowTarget.OnMessage(m)
    End Sub

    Private Sub btnHide_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHide.ItemClick
        udtGlobal.ShowToolbars = Not (udtGlobal.ShowToolbars)

        ' This flag and touch mode both drive barNumberPad and barTouchMode, so whichever button
        ' was pressed last decides whether those two bars show.
        Select Case udtGlobal.ShowToolbars
            Case True
                btnHide.Caption = "Hide Toolbars"
            Case Else
                btnHide.Caption = "Show Toolbars"
        End Select

        barNumberPad.Visible = udtGlobal.ShowToolbars
        barTouchMode.Visible = udtGlobal.ShowToolbars
        barZooms.Visible = udtGlobal.ShowToolbars
        barFile.Visible = udtGlobal.ShowToolbars
        barTools.Visible = udtGlobal.ShowToolbars
        barCreate.Visible = udtGlobal.ShowToolbars
        barDesign.Visible = udtGlobal.ShowToolbars

        ' ZoomAllTool is called after the bars are shown or hidden, when the area left for the
        ' drawing has changed.
        CAD1.ZoomAllTool()
    End Sub

    Private Sub btn1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn1.ItemClick
        ' Each of the twelve pad buttons (ten digits, decimal point and comma) passes its single
        ' character to ProcessNumberKeys.
        ProcessNumberKeys("1")

    End Sub

    Private Sub btn2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn2.ItemClick
        ProcessNumberKeys("2")
    End Sub

    Private Sub btn3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn3.ItemClick
        ProcessNumberKeys("3")
    End Sub

    Private Sub btn4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn4.ItemClick
        ProcessNumberKeys("4")
    End Sub

    Private Sub btn5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn5.ItemClick
        ProcessNumberKeys("5")
    End Sub

    Private Sub btn6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn6.ItemClick
        ProcessNumberKeys("6")
    End Sub

    Private Sub btn7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn7.ItemClick
        ProcessNumberKeys("7")
    End Sub

    Private Sub btn8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn8.ItemClick
        ProcessNumberKeys("8")
    End Sub

    Private Sub btn9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn9.ItemClick
        ProcessNumberKeys("9")
    End Sub

    Private Sub btn0_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btn0.ItemClick
        ProcessNumberKeys("0")
    End Sub

    Private Sub btnDec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDec.ItemClick
        ProcessNumberKeys(".")
    End Sub

    Private Sub btnComma_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnComma.ItemClick
        ProcessNumberKeys(",")
    End Sub

    ''' <summary>
    ''' The touch bar's Enter, Repeat and Escape buttons do what the CAD control's Enter, Space and
    ''' Escape keys do.
    ''' </summary>
    Private Sub btnEnter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEnter.ItemClick
        ' Keys.Enter is sent as a virtual-key code in a key-down message, unlike the pad's
        ' characters, which go as WM_CHAR.
        TypeToCAD(&H100, Keys.Enter)
    End Sub

    Private Sub btnSpace_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSpace.ItemClick
        ' Space and Escape call the form's own key handlers directly instead of sending a message
        ' through TypeToCAD.
        CAD1_SpaceBar()
    End Sub

    Private Sub btnEscape_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEscape.ItemClick
        CAD1_EscapeKey()
    End Sub

End Class
