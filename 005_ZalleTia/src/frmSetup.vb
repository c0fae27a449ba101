Imports DevExpress.XtraBars

''' <summary>
''' Layout setup: fabric width, goal length, top and bottom selvage and the spread type. Apply draws
''' the fabric rectangle to the goal length and turns on the layout tools.
''' </summary>
Public Class frmSetup
    Private sMsg As String

    Private Sub frmSetup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            lblUnits.Text = udtGlobal.sUnits
            'Show the current layout in the display units
            If udtLayout.FWidth > 0 Then
                txtFabricWidth.Text = RoundNum(udtLayout.FWidth * udtGlobal.dUnits).ToString
                txtGoalLength.Text = RoundNum(udtLayout.FLength * udtGlobal.dUnits).ToString
                txtTopSelvage.Text = RoundNum(udtLayout.TopSelvage * udtGlobal.dUnits).ToString
                txtBottomSelvage.Text = RoundNum(udtLayout.BottomSelvage * udtGlobal.dUnits).ToString
            End If
            ' Any spread type other than spreadFolded shows as Flat.
            optFolded.Checked = (udtLayout.SpreadType = spreadFolded)
            optFlat.Checked = Not optFolded.Checked
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Values are entered in the display units and kept in inches, e.g. 150 cm is stored as 59.06.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click
        Dim dWidth, dLength, dTop, dBottom As Double
        Try
            ' Width and goal length must each parse to a number above 0. Each failure focuses its
            ' own box, and nothing is stored.
            If Not Double.TryParse(txtFabricWidth.Text, dWidth) OrElse dWidth <= 0 Then
                sMsg = "Please enter the fabric width."
                CustomBox(sMsg, MsgBoxOk)
                txtFabricWidth.Focus()
                Exit Sub
            End If
            If Not Double.TryParse(txtGoalLength.Text, dLength) OrElse dLength <= 0 Then
                sMsg = "A goal length greater than 0 must be entered."
                CustomBox(sMsg, MsgBoxOk)
                txtGoalLength.Focus()
                Exit Sub
            End If
            ' The selvages are optional: text that does not parse leaves them at 0.
            Double.TryParse(txtTopSelvage.Text, dTop)
            Double.TryParse(txtBottomSelvage.Text, dBottom)

            ' Both forms are kept: the Display values exactly as typed, and the plain ones
            ' converted to inches by dividing by dUnits.
            With udtLayout
                .DisplayWidth = dWidth
                .DisplayLength = dLength
                .DisplayTopSelvage = dTop
                .DisplayBottomSelvage = dBottom
                .FWidth = dWidth / udtGlobal.dUnits
                .FLength = dLength / udtGlobal.dUnits
                .TopSelvage = dTop / udtGlobal.dUnits
                .BottomSelvage = dBottom / udtGlobal.dUnits
                If optFolded.Checked Then
                    .SpreadType = spreadFolded
                    .sSpread = "Folded"
                Else
                    .SpreadType = spreadFlat
                    .sSpread = "Flat"
                End If
            End With

            'Redraw the fabric rectangle and its stripes
            EraseWalls()
            ' The old walls and stripes are cleared before the rectangle is redrawn, so a changed
            ' width or length does not leave the previous outline behind. Stripes come back only
            ' while gbShowStripePlaid is on.
            EraseStripePlaid()
            DrawRectangle()
            AddSpreadText()
            If gbShowStripePlaid Then
                ShowStripePlaidOnLayout()
            End If
            ' gbLayoutSet records that a fabric rectangle now exists, and gbDrawingHasChanged
            ' marks the drawing as changed.
            gbLayoutSet = True
            gbDrawingHasChanged = True

            'Layout tools and the status bar
            frmYardage.btnCalculate.Enabled = True
            ' These layout tools are turned on once the width and length have passed the checks
            ' above.
            frmYardage.btnText.Enabled = True
            frmYardage.btnShowStripes.Enabled = True
            EnableToolbox(True)
            Dim dShownWidth As Double = RoundNum(udtLayout.FWidth * udtGlobal.dUnits)
            ' With cm shown, the length goes back into display units and its hundredth follows,
            ' e.g. 59.06 in at 2.54 gives 150 and 1.5. With inches, the stored value is used and
            ' divided by 36, so 72 reads 72 and 2.
            If udtGlobal.iUnits = unCM Then
                frmYardage.lblCurrLengthIns.Caption = "Current Length: " & RoundNum(udtLayout.FLength * udtGlobal.dUnits) & " " & udtGlobal.sUnits & " / " & RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01) & " " & udtGlobal.sYdUnits
            Else
                frmYardage.lblCurrLengthIns.Caption = "Current Length: " & RoundNum(udtLayout.FLength) & " " & udtGlobal.sUnits & " / " & RoundNum(udtLayout.FLength / 36) & " " & udtGlobal.sYdUnits
            End If
            frmYardage.lblCurrWidth.Caption = "Current Width: " & dShownWidth & " " & udtGlobal.sUnits
            frmYardage.lblSpreadType.Caption = "Spread Type: " & udtLayout.sSpread
            ' The three status labels are made visible each time a layout is applied.
            frmYardage.lblCurrLengthIns.Visibility = BarItemVisibility.Always
            frmYardage.lblCurrWidth.Visibility = BarItemVisibility.Always
            frmYardage.lblSpreadType.Visibility = BarItemVisibility.Always
            gActiveCAD.ZoomAllTool()
            Me.Dispose()
        Catch ex As Exception
            ' Any exception is reported through GeneralError, and the form stays open because
            ' Dispose is never reached.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
