''' <summary>
''' Runs the main window and its toolbar, keeping most state in shared globals rather than on the
''' form. On load it applies the saved skin, window state, title, icon, size and position. On close
''' it records the window state, closes help, saves settings, deletes temp files and runs backups.
''' Toolbar handlers toggle seam allowance and piece separation and redraw, refresh drawings and
''' symbol files, and show scaled measurements. An admin handler unlocks hidden buttons and saves
''' the active drawing to a .las file named from the garment type, component flag and style text;
''' another saves CAD2 and CAD3 the same way.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Set True while frmMain_Load runs; the Finally block clears it even when loading throws.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        Try
            'Save the settings to the registry.
            udtGlobal.WindowState = CInt(Me.WindowState)
            ' The help window is closed before settings are written so it is not left open after
            ' the main form goes away.
            If gbShowHelp = True Then frmHelp.Close()

            ' Settings and config are saved before temp files are removed and backups run; an
            ' exception in any step skips the remaining steps and is logged without a dialog so
            ' closing is not blocked.
            UpdateSettings()
            Call UpdateConfigSettings()
            KillTempFiles()
            AutoBackupFiles()

        Catch ex As Exception
            ' The handler's own name is passed to the error logger to identify where the failure
            ' happened.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) _
        Handles Me.Load

        'Initialize the form settings.
        Try
            bIsLoading = True

            'Initialize the title bars.
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' The window state is stored as an Integer in the settings and cast back to
            ' FormWindowState here.
            Me.WindowState = CType(udtGlobal.WindowState, System.Windows.Forms.FormWindowState)
            Me.Text = udtGlobal.ProgramTitle

            'Initialize the icon.
            Dim iconRomFile As Icon
            ' If the icon file cannot be opened, the exception skips the sizing and placement
            ' below, leaving the form at its designer size.
            iconRomFile = New Icon(GetIconFile())
            Me.Icon = iconRomFile

            'Place the window on the screen.
            If udtGlobal.WindowState = FormWindowState.Normal Then
                ' Saved size and location are applied only for a normal window; maximized or
                ' minimized windows keep their system placement.
                Me.Size = udtGlobal.formMainSize
                Me.Location = udtGlobal.formMainPt
                ' Small displays shrink the window to leave a margin, e.g. a 1024-wide display
                ' gives a 924-wide window; the saved location is not adjusted.
                If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
                If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100
            End If

            ' The defaults button stays hidden until the admin handler reveals it.
            sbDefaults.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub mdiMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Minimizing the main window also closes the help window.
        If Me.WindowState = FormWindowState.Minimized Then
            If gbShowHelp = True Then frmHelp.Close()
        End If
    End Sub

    Private Sub btnSeams_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeams.ItemClick
        ' Any positive seam allowance is switched off; zero or a negative value is set to 0.5. The
        ' style is rebuilt before the redraw so the drawing uses the new value.
        If udtSetting.SeamAll > 0 Then
            udtSetting.SeamAll = 0
        Else
            udtSetting.SeamAll = 0.5
        End If
        Call UpdateStyle()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub sbRefresh_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles sbRefresh.ItemClick
        Try
            ' Both the active drawing and gsDrawBackCAD recompute construction points before
            ' redrawing.
            gActiveCAD.SetConstructionPoint(True)
            gsDrawBackCAD.SetConstructionPoint(True)

            gActiveCAD.RedrawTool()
            gsDrawBackCAD.RedrawTool()

            LoadDrawingSymbolFiles()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub

    Private Sub btnSeparate_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeparate.ItemClick
        ' Flips the separate-pieces flag, then rebuilds the style and redraws as the seam toggle
        ' does.
        If gbSeparatePieces = True Then
            gbSeparatePieces = False
        Else
            gbSeparatePieces = True
        End If
        Call UpdateStyle()
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub sbDefaults_ItemClick(sender As System.Object, e As System.EventArgs) Handles sbDefaults.ItemClick

        Call ResetDefaults()

    End Sub

    Private Sub sbAdmin_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles sbAdmin.ItemClick
        Dim i As Integer
        Dim iResponse As Integer
        Dim sInFile As String
        Dim sGarmentName As String

        Try

            ' In release mode a code prompt guards access; a wrong number exits, and empty or
            ' non-numeric input makes CInt throw, so nothing is unlocked and the error is logged.
            If gbReleaseMode = True Then
                iResponse = CInt(InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle))
                If iResponse <> 1961 Then Exit Sub
            End If
            ' Release mode is turned off so later clicks skip the prompt.
            gbReleaseMode = False
            gbUpload = True
            gbSaveClickedFlag = True

            'Show all the toolbar icons.
            btnSeparate.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnSeams.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            sbDefaults.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            sbRefresh.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            sbPics.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            btnX2.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnX4.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            'Always allow active components to be saved.
            sGarmentName = GetGarmentType(giGarmentType)

            'Show all measurement buttons.
            If frmMeasure.Visible = True Then
                frmMeasure.btnInCM.Visible = True
                frmMeasure.btnCmIn.Visible = True
                frmMeasure.btnUnits.Visible = True
                frmMeasure.btnDB.Visible = True
                frmMeasure.btnSave1.Visible = True
                frmMeasure.btnSave2.Visible = True
                frmMeasure.btnSave3.Visible = True

            Else

                'Is the active CAD blank.
                If gActiveCAD IsNot Nothing Then
                    gActiveCAD.SetPreviewMode(False)
                    ' Garment types 8, 6 and gtPMB06 name the file from the lower style, or from
                    ' the pocket text when the component flag is 4; e.g. LStyle "A" with garment
                    ' name "B" gives Contents\A_B.las.
                    Select Case giGarmentType

                        Case 8, gtPMB06, 6

                            If giComponentFlag = 4 Then

                                sInFile = gsSystemPath & "\Contents\" & udtStyleText.LPocket & "_Pocket.las"

                            Else
                                sInFile = gsSystemPath & "\Contents\" & udtStyleText.LStyle & "_" & sGarmentName & ".las"
                            End If

                        Case Else

                            ' Other garment types pick the name by component flag: 5 lower style,
                            ' 3 sleeve style and treatment, 2 neckline or collar with closure, and
                            ' any other flag the full upper style combination.
                            Select Case giComponentFlag

                                Case 5
                                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.LStyle & "_" & sGarmentName & ".las"

                                Case 3
                                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.SleeveStyle & "_" & _
                                       udtStyleText.SleeveTreatment & ".las"

                                Case 2
                                    ' A collar style of 0 uses the front neckline text in the name
                                    ' instead of the collar text.
                                    If udtStyle.CollarStyle = 0 Then
                                        sInFile = gsSystemPath & "\Contents\" & udtStyleText.FNeckline & "_" & _
                                           udtStyleText.UClosure & ".las"
                                    Else
                                        sInFile = gsSystemPath & "\Contents\" & udtStyleText.CollarStyle & "_" & _
                                           udtStyleText.UClosure & ".las"
                                    End If
                                Case Else
                                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.UStyle & "_" & udtStyleText.FNeckline & "_" & _
                                               udtStyleText.BNeckline & "_" & udtStyleText.UClosure & ".las"
                            End Select

                    End Select

                    'Save the active components to a seperate file.
                    gActiveCAD.SaveLAS(sInFile)

                End If
            End If
            i += 1

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub


    Private Sub sbPics_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles sbPics.ItemClick
        Dim sInFile As String
        Dim sGarmentName As String

        'Is this the tops or bottoms
        Select Case giComponentFlag
            Case 1, 2, 3, 5
                'continue
            Case Else
                Exit Sub
        End Select

        sGarmentName = ""

        If CAD2 IsNot Nothing Then
            CAD2.SetPreviewMode(False)

            ' The front file is named from the lower style for types 8, 6 and gtPMB06, otherwise
            ' from the upper style plus the front darts text.
            Select Case giGarmentType
                Case 8, gtPMB06, 6
                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.LStyle & "_Front_" & sGarmentName & ".las"
                Case Else
                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.UStyle & "_Front_" & udtStyleText.FDarts & sGarmentName & ".las"
            End Select

            'Save the active components to a seperate file.
            CAD2.SaveLAS(sInFile)
        End If

        If CAD3 IsNot Nothing Then
            CAD3.SetPreviewMode(False)

            ' The back file follows the same rule as the front, using the back darts text.
            Select Case giGarmentType
                Case 8, gtPMB06, 6
                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.LStyle & "_Back_" & sGarmentName & ".las"
                Case Else
                    sInFile = gsSystemPath & "\Contents\" & udtStyleText.UStyle & "_Back_" & udtStyleText.BDarts & sGarmentName & ".las"
            End Select

            'Save the active components to a seperate file.
            CAD3.SaveLAS(sInFile)
        End If

    End Sub

    Private Sub btnX2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnX2.ItemClick
        ' Shows twice the current object length, rounded by RoundNum, in the status caption; e.g.
        ' 3.2 becomes 6.4 before rounding.
        sbShowMeas.Caption = RoundNum(gdObjLength * 2).ToString()
    End Sub

    Private Sub btnX4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnX4.ItemClick
        ' Same as the doubling button but multiplies the length by four.
        sbShowMeas.Caption = RoundNum(gdObjLength * 4).ToString()
    End Sub

End Class
