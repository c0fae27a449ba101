''' <summary>
''' Routes toolbar button presses to screen changes and drawing tools, and uses shared global flags
''' to decide which form opens next. Most navigation cases follow the same order: they may offer a
''' save reminder, then record the current form in gsPrevFormLoadedFlag, unload or hide that form,
''' set gsFormFlag to the target form name and call ShowForm. Save and Print each set gbSaveStyle,
''' gbOpenStyle and gbPrintStyle so that only their own flag is True before the next form opens.
''' DisplayCustomReminders shows up to five user-defined reminders in turn. GetCollectionsFilePath
''' maps a collection code to its drawings folder under the system path.
''' </summary>
Module modMenuItems

    ''' <summary>
    ''' Holds the result of the latest Reminders or CustomBox call; both subs share this
    ''' module-level value.
    ''' </summary>
    Private iResponse As Integer
    Private sMsg As String
    Private sMsg1 As String

    ''' <summary>
    ''' sButton is the toolbar button name; a name that matches no case does nothing, and any
    ''' exception not caught by an inner handler goes to GeneralError.
    ''' </summary>
    Friend Sub GarmentToolbars(ByVal sButton As String)
        Try
            Select Case sButton
                Case "tbHome"
                    ' The save reminder is offered only when retail mode, release mode and the
                    ' SaveFiles reminder setting are all on and GetStyleScreenFlag returns True.
                    If gbRetailMode And gbReleaseMode And udtReminders.SaveFiles Then
                        If GetStyleScreenFlag() Then
                            udtReminders.Reminder = 1
                            iResponse = Reminders(2)
                            ' A response of 2 cancels the navigation, so the current form stays
                            ' loaded; the cursor is reset to default before leaving.
                            If iResponse = 2 Then
                                sMsg = "Press Save on the top toolbar to save your style."
                                CustomBox(sMsg, 1)
                                frmMain.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    End If

                    ' The current form name is saved before the form is unloaded, because
                    ' gsFormFlag is overwritten with the new target just after.
                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()

                    gsFormFlag = "frmWelcome"
                    ShowForm()

                Case "tbCharts"
                    If gbRetailMode And gbReleaseMode And udtReminders.SaveFiles Then
                        If GetStyleScreenFlag() Then
                            udtReminders.Reminder = 1
                            iResponse = Reminders(2)
                            If iResponse = 2 Then
                                sMsg = "Press the Save button on the top toolbar to save your style."
                                CustomBox(sMsg, 1)
                                frmMain.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    End If

                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()

                    gsFormFlag = "frmMeasure"
                    ShowForm()

                Case "tbDefaults"
                    ' Unlike Home and Charts, this reminder does not depend on retail mode,
                    ' release mode or the style screen flag, and a response of 2 exits without any
                    ' message.
                    If udtReminders.SaveFiles Then
                        udtReminders.Reminder = 1
                        iResponse = Reminders(2)
                        If iResponse = 2 Then Exit Sub
                    End If

                    DisplayCustomReminders()
                    ' Lets pending window messages from the reminder dialogs be processed before
                    ' the current form is unloaded.
                    Application.DoEvents()

                    gsPrevFormLoadedFlag = gsFormFlag
                    UnloadPrevFormLoaded()

                    gsFormFlag = "frmDefaults"
                    ShowForm()
                Case "tbSave"
                    'Evaluation mode disable saving
                    If gbRetailMode = False Then
                        ' Saving is blocked whenever gbRetailMode is False.
                        sMsg = "This program is running in evaluation mode.  Saving patterns has been disabled."
                        CustomBox(sMsg, 1)
                        frmMain.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' Any first name that contains "Sample" at least once blocks saving.
                    If modUtilties.InstrCount(gsFirstName, "Sample") > 0 Then
                        sMsg = "A sample measurement chart is currently loaded.  Patterns drafted from sample measurements cannot be saved.  Please load another measurement chart."
                        iResponse = CustomBox(sMsg, MsgBoxOk)
                        Exit Sub
                    End If

                    Try
                        ' Garment type 9 skips the sleeve check and the fit-defaults reminder;
                        ' every other type must have a sleeve before the save form opens.
                        If giGarmentType = 9 Then
                            HideForm()
                            DisplayCustomReminders()
                            gsPrevFormLoadedFlag = gsFormFlag
                            gbSaveStyle = True
                            gbOpenStyle = False
                            gbPrintStyle = False
                            gsFormFlag = "frmSave"
                            ShowForm()
                        ElseIf CheckForSleeve() Then
                            HideForm()
                            ' Reminder 5 appears only when no fit-defaults record matches and the
                            ' SetFitDefaults reminder is on; its response does not change what
                            ' happens next.
                            If Not CheckforFitDefaultsRecord() And udtReminders.SetFitDefaults Then
                                udtReminders.Reminder = 5      '"Show a reminder that current sleeve doesn't match fit defaults"
                                iResponse = Reminders(1)
                            End If

                            DisplayCustomReminders()
                            gsPrevFormLoadedFlag = gsFormFlag
                            gbSaveStyle = True
                            gbOpenStyle = False
                            gbPrintStyle = False
                            gsFormFlag = "frmSave"
                            ShowForm()
                        Else
                            ' Without a sleeve, the current form stays hidden from neither branch
                            ' and no form switch happens; only this message is shown.
                            sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to saving the style."
                            iResponse = CustomBox(sMsg1, MsgBoxOk)
                        End If
                    Catch ex As Exception
                        ' This inner handler reports the error under this method's name and ends
                        ' the case without reaching the outer handler.
                        Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                        GeneralError(MethodName, ex)
                    End Try

                Case "tbPrint"

                    ' Both size values are passed to SaveBitmap as 0.
                    Dim lWidth As Long = 0
                    Dim lHeight As Long = 0
                    Dim sTempPath As String = ""

                    Try

                        Application.DoEvents()

                        ' For garment types other than 9, printing stops here unless a sleeve is
                        ' chosen, before any image is written.
                        If giGarmentType <> 9 Then
                            If Not CheckForSleeve() Then
                                sMsg1 = "The style of sleeve determines the size and shape of the armhole. You must choose a sleeve for this style prior to printing the style."
                                iResponse = CustomBox(sMsg1, MsgBoxOk)
                                Exit Sub
                            End If
                        End If

                        sTempPath = udtImagePath.Temp & "Temp_Front.png"
                        ' If the file is in use, the snapshot is skipped and the file already on
                        ' disk stays in place.
                        If Not FileInUse(sTempPath) Then
                            CAD2.SaveBitmap(sTempPath, lWidth, lHeight)
                        End If
                        ' The front view comes from CAD2 for every garment type, while the back
                        ' view from CAD3 is written only for types other than 9.
                        If giGarmentType <> 9 Then
                            sTempPath = udtImagePath.Temp & "Temp_Back.png"
                            If Not FileInUse(sTempPath) Then
                                CAD3.SaveBitmap(sTempPath, lWidth, lHeight)
                            End If
                        End If

                        If giGarmentType <> 9 Then
                            ' Same fit-defaults reminder as Save, again skipped for garment type
                            ' 9.
                            If Not CheckforFitDefaultsRecord() And udtReminders.SetFitDefaults Then
                                udtReminders.Reminder = 5      '"Show a reminder that current sleeve doesn't match fit defaults"
                                iResponse = Reminders(1)
                            End If
                        End If

                        DisplayCustomReminders()
                        HideForm()
                        gsPrevFormLoadedFlag = gsFormFlag

                        gbPrintStyle = True
                        gbSaveStyle = False
                        gbOpenStyle = False

                        ' Print goes on to frmStyleName, while Save goes to frmSave.
                        gsFormFlag = "frmStyleName"
                        ShowForm()

                    Catch ex As Exception
                        'Show error details in general error routine
                        Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                        GeneralError(MethodName, ex)
                    End Try

                Case "tbGuideSheet"
                    'Reload temp image files because of zooming tools
                    If gbRetailMode Then
                        ' In retail mode the temporary drawing images are rewritten before the
                        ' guide sheet opens.
                        SaveTempTechDrawings()
                    End If

                    ' The current form is neither hidden nor unloaded here; only its name is
                    ' recorded.
                    gsPrevFormLoadedFlag = gsFormFlag

                    gsFormFlag = "frmGuideSheet"
                    ShowForm()

                Case "tbSloper"

                    ' The caption and glyph set below describe the action the next press will
                    ' take, so "Hide Overlay" means the overlay is now shown.
                    udtGlobal.ShowSloper = Not (udtGlobal.ShowSloper)

                    If Not udtGlobal.ShowSloper Then
                        tbSloper.Caption = "Show Overlay"
                        tbSloper.Glyph = My.Resources.Resources.ShowSloper
                    ElseIf udtGlobal.ShowSloper Then
                        tbSloper.Caption = "Hide Overlay"
                        tbSloper.Glyph = My.Resources.Resources.HideSloper
                    End If

                    ' In full-screen mode or on the print form, the pattern files are rebuilt and
                    ' the style is reopened; on other forms SetStyleOptions is called with an
                    ' empty string.
                    If gbFullScreenFlag Then
                        CreatePatternFiles()
                        OpenStyle()
                    Else
                        Select Case gsFormFlag
                            Case "frmPrint"
                                CreatePatternFiles()
                                OpenStyle()
                            Case Else
                                SetStyleOptions(String.Empty)
                        End Select
                    End If

                Case "tbZoomAll"
                    ' Zoom All applies to the active canvas and to both front and back drawing
                    ' canvases.
                    gActiveCAD.ZoomAllTool()
                    gsDrawFrontCAD.ZoomAllTool()
                    gsDrawBackCAD.ZoomAllTool()

                Case "tbZoomWin"
                    gActiveCAD.ZoomWindowTool()
                    ' Outside release mode the zoom window tool is also applied to the front and
                    ' back drawing canvases.
                    If gbReleaseMode = False Then
                        gsDrawFrontCAD.ZoomWindowTool()
                        gsDrawBackCAD.ZoomWindowTool()
                    End If

                Case "tbFullScreen"

                    ' The active drawing is saved to Temp.las under the Contents folder before the
                    ' form switch.
                    Dim sTempLASPath As String = gsSystemPath & "\Contents\Temp.las"

                    HideForm()
                    gActiveCAD.SaveLAS(sTempLASPath)
                    gsPrevFormLoadedFlag = gsFormFlag
                    gsFormFlag = "frmFullScreen"
                    ShowForm()

                    ' The flag and the active canvas change only after ShowForm returns, so later
                    ' tools act on the full-screen canvas CADAll.
                    gbFullScreenFlag = True
                    gActiveCAD = frmFullScreen.CADAll

                Case "tbDecimal"
                    ' Decimal and Ease open as modal dialogs, while Help opens modeless and is
                    ' brought to the front.
                    frmDecimal.ShowDialog()

                Case "tbEase"
                    frmEase.ShowDialog()

                Case "tbHelp"
                    frmHelp.Show()
                    frmHelp.BringToFront()


            End Select
        Catch ex As Exception
            'Show error details in general error routine
            Dim MethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the five custom reminders is shown when its RemShow value is 0 and its RemOn flag is
    ''' set, as reminder numbers 12 to 16 in order; for example RemShow2 = 0 with RemOn2 True shows
    ''' reminder 13. Responses are stored but not acted on.
    ''' </summary>
    Private Sub DisplayCustomReminders()

        If udtReminders.RemShow1 = 0 And udtReminders.RemOn1 Then
            udtReminders.Reminder = 12
            iResponse = Reminders(1)
        End If
        If udtReminders.RemShow2 = 0 And udtReminders.RemOn2 Then
            udtReminders.Reminder = 13
            iResponse = Reminders(1)
        End If
        If udtReminders.RemShow3 = 0 And udtReminders.RemOn3 Then
            udtReminders.Reminder = 14
            iResponse = Reminders(1)
        End If
        If udtReminders.RemShow4 = 0 And udtReminders.RemOn4 Then
            udtReminders.Reminder = 15
            iResponse = Reminders(1)
        End If
        If udtReminders.RemShow5 = 0 And udtReminders.RemOn5 Then
            udtReminders.Reminder = 16
            iResponse = Reminders(1)
        End If

    End Sub

    ''' <summary>
    ''' sImagePath is ByRef and is left unchanged for an unknown code. For example "PMB03" gives
    ''' gsSystemPath &amp; "\Drawings\Collections\Historic\Foundation\"; the trailing backslash lets
    ''' a file name be appended directly.
    ''' </summary>
    Friend Sub GetCollectionsFilePath(ByVal sCollection As String, ByRef sImagePath As String)

        'determine look up path of image file
        'this works because the image file prefix is the same as the
        'collection directory in the Collections Directory
        Select Case sCollection
            Case "MainStyles"
                sImagePath = gsSystemPath & "\Drawings\Collections\Main\"
            ' PMB01 and PMB02 share the same Historic MainStyles folder.
            Case "PMB01"
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\MainStyles\"
            Case "PMB02"
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\MainStyles\"
            Case "PMB03"
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\Foundation\"
            Case "PMB04"
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\Accessories\"
            Case "PMB05"
                ' PMB05 to PMB08 each map to a folder named after the code itself.
                sImagePath = gsSystemPath & "\Drawings\Collections\PMB05\"
            Case "PMB06"
                sImagePath = gsSystemPath & "\Drawings\Collections\PMB06\"
            Case "PMB07"
                sImagePath = gsSystemPath & "\Drawings\Collections\PMB07\"
            Case "PMB08"
                sImagePath = gsSystemPath & "\Drawings\Collections\PMB08\"

        End Select

    End Sub

End Module
