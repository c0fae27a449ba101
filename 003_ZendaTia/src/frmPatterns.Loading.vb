' Sets up the pattern editing form when it opens. It applies the skin, title, saved toolbar layout
' and window geometry from global settings, builds the tooltips and status bar, and pushes the
' current drawing defaults into the active CAD control. In retail mode it then opens a style or
' starts a blank drawing; otherwise it loads a bundled example. bIsLoading stays True through all
' of this and is reset in Finally even when a step throws.
Imports System.IO

Partial Friend Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmPatterns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bResult = True

        ' Set before any control is touched, so the flag already holds while the settings below
        ' are being applied.
        bIsLoading = True
        Try

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            Text = udtGlobal.ProgramTitle

            Dim sLayoutPath As String = gsSystemPath & "\Contents\Toolbars\PEToolbarLayout.xml"
            ' When the layout file is missing, the toolbars keep their design-time arrangement.
            If File.Exists(sLayoutPath) Then
                BarManager1.RestoreLayoutFromXml(sLayoutPath)
            End If

            WindowState = udtGlobal.WindowState
            ' Size and position are applied only for a normal window. They are then shrunk to fit
            ' small displays; for example, a display 1024 wide gives a width of 924.
            If udtGlobal.WindowState = FormWindowState.Normal Then
                Size = udtGlobal.formMainSize
                Location = udtGlobal.formMainPt
                If udtDisplay.Width < 1200 Then
                    Width = udtDisplay.Width - 100
                End If
                If udtDisplay.Height < 825 Then
                    Height = udtDisplay.Height - 100
                End If
            End If

            barNumberPad.Visible = udtGlobal.TouchMode
            barTouchMode.Visible = udtGlobal.TouchMode
            btnTS.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

            LoadPatternsControlArrays()
            If udtGlobal.ShowSuperTips = True Then
                LoadSuperToolTips()
            End If
            LoadStatusBar()

            ' The layer is forced to 14 before the current udtObj settings are passed to the CAD
            ' control.
            udtObj.Layer = 14
            With gActiveCAD
                .ShowScrollBars(True)
                .SetConstructionPoint(True)
                .SetHandlePoint(True)
                .SetLayer(-1, udtObj.Layer)
                .SetColor(-1, udtObj.Color)
                .SetLineWidth(-1, udtObj.Width)
                .SetLineType(-1, udtObj.Style)
                .SetAutoFocus(False)
                .InterceptCommand(True)
                .DelayZoomAllTool(100)
            End With

            Select Case udtGlobal.iUnits
                Case 1 : btnUnits.Caption = "Units: CM"
                Case Else : btnUnits.Caption = "Units: IN"
            End Select

            ' bResult is always True here, so this branch runs when gbRetailMode is True.
            Select Case gbRetailMode
                Case bResult
                    If udtGlobal.OpenPE Then
                        OpenStyle()
                    Else
                        gsDrawingName = "Drawing 1"
                    End If
                Case Else
                    ' This path runs outside retail mode: the demo file is loaded and zoomed to
                    ' fit.
                    Dim sFile As String = gsSystemPath & "\Examples\PEDemo_Blouse.las"
                    bReturnVal = CAD1.LoadLAS(sFile)
                    CAD1.ZoomAllTool()
            End Select

            btnPrintMarks.Caption = "Print Registration Marks - " & GetOnOff(udtPrint.PrintMarks)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            lblCmd.Text = String.Empty
            bIsLoading = False
        End Try

    End Sub

    Private Sub LoadStatusBar()
        Try
            ' The list is cleared first so that repeated calls do not duplicate entries.
            ' sbcboLineType below picks its entry by index, so GetLineStyle must follow this exact
            ' order, with the plain underscore line at index 0.
            ricboType.Items.Clear()
            ricboType.Items.Add("_____________________________")
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(18))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(38))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(41))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(44))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(47))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(37))
            ricboType.Items.Add(gActiveCAD.GetLineTypeDescription(26))
            sbColorEdit.EditValue = udtObj.Color
            sbcboWidth.EditValue = udtObj.Width
            sbcboLineType.EditValue = ricboType.Items(GetLineStyle())

            Settings.LoadStatusBarSylesListBox()
            sbcboStyles.EditValue = udtGlobal.DefaultUserStyle
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

End Class
