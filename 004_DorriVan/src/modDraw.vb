''' <summary>
''' Derives pattern measurements from the body measurements in udtMeas and the settings in
''' udtSetting, and redraws the current garment on the CAD controls. SetInitialMeasurements fills
''' the shared global sloper values and then calls GetWildCut and GetTummyAdjustment. UpdateStyle
''' and UpdateDesignerPatterns reset the per-draw globals and pick draw routines from giGarmentType
''' and giComponentFlag before zooming and redrawing; UpdateStyle also updates labels, drawing lists
''' and summaries. GetPatternCount and GetPatternNames explode the print window's drawing before
''' inspecting its layers or text, and CheckForSleeve reports whether the chosen style carries a
''' sleeve.
''' </summary>
Module modDraw

    ''' <summary>
    ''' Must run before drawing, since the draw routines read the globals set here. The optional
    ''' GetMeasures call comes first so that every later line works in the current number base.
    ''' </summary>
    Friend Sub SetInitialMeasurements()

        If gsFormFlag = "frmMeasure" Then GetMeasures() ' Convert measurements to current number base.

        ' Calculate basic sloper measures.'
        gdSideseam = RoundNum(udtMeas.Height - udtMeas.Cb - 8)
        gdCfl = gdSideseam - 0.125
        gdCbl = gdSideseam - 0.25

        ' Subtracts one eighth of the hip from the crotch length and divides by 1.95; for example
        ' CrotchLength 27 and HipCir 40 give (27 - 5) / 1.95, about 11.28, before RoundNum.
        gdCrotchDepth = RoundNum((udtMeas.CrotchLength - (udtMeas.HipCir * 1 / 8)) / 1.95) ' Front crotch depth.'

        ' The inseam is whatever remains of the side seam below the crotch depth, so 42 and about
        ' 11.28 leave about 30.72.
        giInseam = gdSideseam - gdCrotchDepth  ' Crotch line.'

        ' These four fields of udtMeas are overwritten on every call from Cb and BWidth, so any
        ' values held there before are replaced; Cb 16 gives Cf 14.5, and BSlope and FSlope both
        ' become 17.
        udtMeas.Cf = udtMeas.Cb - 1.5
        udtMeas.BSlope = udtMeas.Cb + 1
        udtMeas.FSlope = udtMeas.BSlope
        udtMeas.FWidth = udtMeas.BWidth - 1

        ' Neck circumference divided by pi gives the neck diameter; NeckCir 15 gives about 4.775.
        Dim dCir As Double = udtMeas.NeckCir / 3.14159265358979 ' Calculate neck diameter.'
        ' Half of what the front width leaves after the neck diameter, minus 0.625; FWidth 13 with
        ' that diameter gives (13 - 4.775) / 2 - 0.625, about 3.49, before rounding.
        udtMeas.shlth = ((udtMeas.FWidth - dCir) / 2) - 0.625 ' Determine shoulder slope length from front width, diameter and d/2 - ease.'
        udtMeas.shlth = RoundNum(udtMeas.shlth)

        ' Thigh, shoulder-to-wrist and wrist values are fixed proportions of other measures;
        ' HipCir 40 gives a thigh of 24, and Bicep 12 gives a wrist of 10.
        gdThighCir = udtMeas.HipCir * 0.6

        gdShWrist = udtMeas.Height * 0.35
        gdWristCir = udtMeas.Bicep - 2

        ' Crotch extensions are fixed amounts and do not depend on the measurements.
        gdFCrotch = 0.25
        gdBCrotch = 0.5

        ' The slopes used for drawing add the shoulder height setting to the udtMeas slopes set
        ' above.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

        ' Both widths are half of chest plus ease; ChestCir 38 with ChestEase 4 gives 21.
        ' UpdateStyle and UpdateDesignerPatterns recompute the same value.
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

        ' Default Values.'
        GetWildCut()

        ' Both helpers read HipCir, WaistCir and ChestCir from udtMeas, so they run after the
        ' conversion at the top of this method.
        GetTummyAdjustment()

    End Sub

    ''' <summary>
    ''' Redraws the current garment and component on gActiveCAD, resets the zoom unless a tool flag
    ''' asks to keep the view, then refreshes the drawing list and summaries. Any exception is
    ''' passed to GeneralError with this method's name.
    ''' </summary>
    Friend Sub UpdateStyle()

        Try

            'Global functions.'
            gdBicepArmDrop = 0
            ' Per-draw accumulators start at zero, so Armdrop below equals ArmDropSetting at the
            ' moment each draw routine is entered.
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

            ' Only ease above 3 counts, spread over eight; ChestEase 5 gives 0.25, and any ease of
            ' 3 or less gives 0.
            If udtSetting.ChestEase > 3 Then
                gdDesignEase = ((udtSetting.ChestEase) - 3) / 8
            Else
                gdDesignEase = 0
            End If

            ' Ensure that there is a style name'
            If Not gbLoadStyle And udtStyle.StyleName = String.Empty Then
                ' The name is built only when no style is being loaded and none is set. Garment
                ' type 6 takes its prefix from LStyle and every other type from UStyle.
                Select Case giGarmentType
                    Case Is = 6
                        udtStyle.StyleName = udtStyleText.LStyle & "_" & GetGarmentTypeForStyleName()
                    Case Else
                        udtStyle.StyleName = udtStyleText.UStyle & "_" & GetGarmentTypeForStyleName()
                End Select

            End If

            ' The case comments name the garment types; within each type, giComponentFlag picks
            ' which pieces are drawn, and a flag value with no matching case draws nothing.
            Select Case giGarmentType

                Case Is = 1 ' Fitting Pattern'

                    Select Case udtStyleText.UStyle

                        Case Is = "Fitting Shirt", "Fitting Leotard", "Fitting Dress"
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                            ' The fit-to-window zoom is skipped while the armhole or neck flag is
                            ' set, so the view stays where it is during that tool's update.
                            If gbArmholeFlag = False And gbNeckFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If
                            ' The armhole drop is stored in base units and multiplied by dUnits
                            ' before display.
                            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString 'Return Armhole Drop'

                        Case Is = "Fitting Pants", "Fitting Skirt"

                            DrawSlopers()
                            If gbCrotchToolFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If

                        Case Else

                    End Select

                Case Is = 2
                    ' Shirt'
                    Select Case giComponentFlag

                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                            ' The sleeve is drawn after the body in the same call, and lblCapEase
                            ' is read after DrawSleeve returns; the label is not touched in full
                            ' screen.
                            DrawSleeve()
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString
                            End If

                        Case Is = 2 ' Collar.'
                            ' For Raglan styles the body and sleeve are redrawn before the collar;
                            ' other styles draw the collar alone.
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawShirt()
                                DrawSleeve()
                            End If
                            DrawCollar()

                        Case Is = 4 ' Pocket.'
                            DrawPocket()

                    End Select
                    If gbArmholeFlag = False And gbNeckFlag = False Then
                        gActiveCAD.ZoomAllTool()
                    End If
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString 'Return Armhole Drop'

                Case Is = 4 ' Jacket.'

                    Select Case giComponentFlag

                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            DrawSleeve()
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString
                            End If

                        Case Is = 2
                            ' Collar.'
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJacket()
                                DrawSleeve()
                            End If
                            DrawCollar()

                        Case Is = 4 ' Pocket.'
                            DrawPocket()

                    End Select
                    If gbArmholeFlag = False And gbNeckFlag = False Then
                        gActiveCAD.ZoomAllTool()
                    End If
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString 'Return Armhole Drop'

                ' Unlike the shirt and jacket branches, the jumpsuit zooms inside each case, and
                ' only cases 1 and 5 honour the tool flags.
                Case Is = 5 ' Jumpsuit.'

                    Select Case giComponentFlag
                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            If gbArmholeFlag = False And gbNeckFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            DrawSleeve()
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString
                            End If
                            gActiveCAD.ZoomAllTool()

                        Case Is = 2 ' Collar.'
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJumpsuit()
                                DrawSleeve()
                            End If
                            DrawCollar()
                            gActiveCAD.ZoomAllTool()

                        Case Is = 4 ' Pocket.'
                            DrawPocket()
                            gActiveCAD.ZoomAllTool()

                        Case Is = 5 ' Crotch Corrections.'
                            DrawJumpsuit()
                            If gbCrotchToolFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If

                        Case Else
                    End Select

                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString 'Return Armhole Drop'

                Case Is = 6 ' Pants.'

                    Select Case giComponentFlag

                        ' Pants react only to flags 5 and 4; any other flag draws nothing, but the
                        ' zoom and redraw below still run.
                        Case Is = 5 ' Crotch Corrections.'
                            DrawPants()

                        Case Is = 4 ' Pocket.'
                            DrawPocket()

                        Case Else
                    End Select

                    If gbCrotchToolFlag = False Then
                        gActiveCAD.ZoomAllTool()
                    End If

                Case Is = 9 ' Accessories.'

                    ' The accessory pocket is drawn on CAD3, after which gActiveCAD goes back to
                    ' CAD1 and the flag returns to 1, so the zoom below acts on CAD1 and the next
                    ' call takes the DrawAccessories path.
                    If giComponentFlag = 4 Then
                        gActiveCAD = CAD3
                        DrawPocket()
                        CAD3.ZoomAllTool()
                        giComponentFlag = 1
                        gActiveCAD = CAD1
                    Else
                        DrawAccessories()
                    End If

                    gActiveCAD.ZoomAllTool()
                Case Else
                    'Do Nothing'
            End Select

            ' The tool flags are cleared after one update, so a skipped zoom lasts for this call
            ' only; gbNeckFlag is not cleared here.
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            gActiveCAD.RedrawTool()

            ' The drawing list is refreshed after the redraw, using the same garment type codes as
            ' the dispatch above.
            Select Case giGarmentType
                Case Is = 9
                    GetAccessoriesDrawing()

                Case Is = 1
                    GetSloperDrawing()

                Case Is = 2
                    GetShirtDrawing()

                Case Is = 4
                    GetJacketDrawing()

                Case Is = 5
                    GetJumpsuitDrawing()

                Case Is = 6
                    GetPantsDrawing()
                Case Else

            End Select

            ' Summary 1 is shown for every garment, and summary 3 for all but accessories.
            DisplaySummaries(1)

            If giGarmentType <> 9 Then
                DisplaySummaries(3)
            End If

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same reset and dispatch as UpdateStyle, but sets no style name and no armhole
    ''' text, and only the shirt sleeve case updates lblCapEase. It zooms to fit once at the end,
    ''' whatever the tool flags say.
    ''' </summary>
    Friend Sub UpdateDesignerPatterns()

        Dim sPath As String = gsSystemPath + "\Contents\HTML\Summary.htm"

        Try

            ' Global functions.'
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

            If udtSetting.ChestEase > 3 Then
                gdDesignEase = ((udtSetting.ChestEase) - 3) / 8
            Else
                gdDesignEase = 0
            End If

            Select Case giGarmentType

                Case Is = 1 ' Fitting Pattern'
                    ' Here only Fitting Pants skips setting Armdrop, while UpdateStyle also skips
                    ' it for Fitting Skirt.
                    Select Case udtStyleText.UStyle
                        Case Is = "Fitting Pants"
                            DrawSlopers()
                        Case Else
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                    End Select

                Case Is = 2
                    ' Shirt'
                    Select Case giComponentFlag

                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                            DrawSleeve()
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString
                            End If

                        Case Is = 2
                            ' Collar.'
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawShirt()
                                DrawSleeve()
                            End If
                            DrawCollar()

                        Case Is = 4
                            ' Pocket.'
                            DrawPocket()

                    End Select

                Case Is = 4
                    ' Jacket'
                    Select Case giComponentFlag

                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            DrawSleeve()

                        Case Is = 2
                            ' Collar.'
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJacket()
                                DrawSleeve()
                            End If
                            DrawCollar()

                        Case Is = 4
                            ' Pocket.'
                            DrawPocket()

                    End Select

                Case Is = 5
                    ' Jumpsuit'
                    Select Case giComponentFlag

                        Case Is = 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()

                        Case Is = 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            DrawSleeve()

                        Case Is = 2
                            ' Collar.'
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJumpsuit()
                                DrawSleeve()
                            End If
                            DrawCollar()
                            gActiveCAD.ZoomAllTool()

                        Case Is = 4
                            ' Pocket.'
                            DrawPocket()
                            gActiveCAD.ZoomAllTool()

                        Case Is = 5
                            DrawJumpsuit()

                    End Select

                Case Is = 6
                    ' Pants'
                    Select Case giComponentFlag

                        Case Is = 5
                            DrawPants()

                        Case Is = 4
                            DrawPocket()

                    End Select

                Case Is = 9
                    ' Accessories'
                    If giComponentFlag = 4 Then
                        gActiveCAD = CAD3
                        DrawPocket()
                        CAD3.ZoomAllTool()
                        giComponentFlag = 1
                        gActiveCAD = CAD1
                    Else
                        DrawAccessories()
                    End If
                Case Else

            End Select

            ' A single zoom and redraw follow any branch, including garment types that match no
            ' case.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ' Common piece to all drawings.'
    Friend Function GetPatternCount() As Integer

        ' Counts the layers of frmPrint.CADAll that hold data, after exploding everything and
        ' unloading unused symbols. The drawing in that control is changed by the call, and the
        ' result ranges from 0 to 201.
        Dim bResult As Boolean
        Dim iLayer As Integer
        Dim iTemp As Integer

        With My.Forms.frmPrint.CADAll

            ' Select and explode everything in the drawing.'
            .SelectAll()
            .ExplodeTool()

            ' Unload unused symbol definitions.'
            .UnloadUnusedSymbolDefinitions()
            .DeSelectAll()
            iLayer = 0

            ' The test sits at the bottom of the loop, so layers 0 through 200 inclusive are
            ' checked.
            Do

                bResult = .GetLayerHasData(iLayer)

                If bResult = True Then
                    iTemp += 1
                End If

                iLayer += 1

            Loop While iLayer <= 200

        End With

        Return iTemp

    End Function

    ''' <summary>
    ''' Explodes the print window's drawing and purges erased entities, then walks every selected
    ''' entity looking for text that contains "Pattern:", and finally builds blocks through
    ''' CreateBlocks on the same control.
    ''' </summary>
    Friend Sub GetPatternNames()

        ' Used in plotting
        Dim bResult As Boolean
        Dim iLayer As Integer '"Layer Number"'
        Dim lEntity As Long
        Dim iKind As Long
        Dim sLayerText As String
        Dim sStr As String
        Dim oCAD As CADEngine.NET.CADControl = My.Forms.frmPrint.CADAll

        With oCAD

            Try

                ' Select and explode everything in the Plotting window.'
                .SelectAll()
                .ExplodeTool()

                ' Unload unused symbol definitions.'
                .UnloadUnusedSymbolDefinitions()

                .PurgeErased()
                ' Selecting again after the purge means the walk covers only entities that still
                ' exist. FirstSelected and NextSelected return False once the selection is used
                ' up, which ends the loop.
                bResult = .SelectAll()
                bResult = .FirstSelected(lEntity)
                iLayer = 0

                Do While bResult
                    ' Loop through all the entities in the window to find text kinds.'
                    iKind = .GetKind(lEntity)

                    ' Is it a text entity?'
                    If iKind = 7 Then
                        ' The match uses CompareMethod.Text, so "pattern:" in any letter case is
                        ' accepted.
                        sLayerText = .GetTextString(lEntity)

                        ' Search the text for the word "Pattern:"'
                        If InStr(sLayerText, "Pattern:", CompareMethod.Text) > 0 Then
                            ' Reversing the text makes the last colon the first one found, so the
                            ' name is the text after the last colon minus one character; "Pattern:
                            ' Front" reversed has its colon at 7, Left takes 5 characters, and
                            ' reversing again gives "Front". If the text ends right at the colon,
                            ' Left is passed -1, and the resulting exception lands in the Catch
                            ' block.
                            sStr = StrReverse(sLayerText)
                            Dim sName As String = StrReverse(Left(sStr, InStr(1, sStr, ":") - 2))
                            iLayer = iLayer + 1
                            sLayerText = String.Empty
                        End If
                    End If
                    bResult = .NextSelected(lEntity)

                Loop

                ' Create the blocks for each piece.'
                CreateBlocks(oCAD)

            Catch ex As Exception

                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
                GeneralError(sProcName, ex)

            End Try

        End With

    End Sub

    ''' <summary>
    ''' Sets both the default and the working tummy adjustment; only the working value is rounded,
    ''' to three decimals.
    ''' </summary>
    Friend Sub GetTummyAdjustment()

        ' This is the tummy adjustment for flat waist measure.'
        If udtMeas.WaistCir > udtMeas.ChestCir Then
            ' Half of the amount by which the waist exceeds the chest; WaistCir 40 and ChestCir 36
            ' give 2. A waist equal to or below the chest gives 0.
            udtDefault.TummyAdj = (udtMeas.WaistCir - udtMeas.ChestCir) / 2
            udtSetting.TummyAdj = Math.Round(udtDefault.TummyAdj, 3) ' Round Tummy Adjustment.'
        Else
            udtDefault.TummyAdj = 0
            udtSetting.TummyAdj = udtDefault.TummyAdj
        End If

    End Sub

    ''' <summary>
    ''' Chooses the angle from hip bands five wide: under 35 gives 4, 35 to under 40 gives 5, and so
    ''' on, with 50 or more giving 8.25; HipCir 42 falls in the 40 to 45 band and gives 6.
    ''' </summary>
    Friend Sub GetWildCut()

        ' Wild Cut.'
        If udtMeas.HipCir < 35 Then
            gdWildCutAngle = 4
        ElseIf udtMeas.HipCir >= 35 And udtMeas.HipCir < 40 Then
            gdWildCutAngle = 5
        ElseIf udtMeas.HipCir >= 40 And udtMeas.HipCir < 45 Then
            gdWildCutAngle = 6
        ElseIf udtMeas.HipCir >= 45 And udtMeas.HipCir < 50 Then
            gdWildCutAngle = 7
        ElseIf udtMeas.HipCir >= 50 Then
            gdWildCutAngle = 8.25
        End If

    End Sub

    ' Check for sleeve.'
    Friend Function CheckForSleeve() As Boolean

        ' Returns False only for the listed shirt, jacket and jumpsuit styles when SleeveStyle is
        ' below 1; every other style and garment type, including pants and accessories, returns
        ' True.
        Select Case giGarmentType

            Case Is = 2
                Select Case udtStyleText.UStyle

                    Case Is = "Classic", "Dress Shirt"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If

                    Case Else
                        CheckForSleeve = True

                End Select

            Case Is = 4
                Select Case udtStyleText.UStyle

                    Case Is = "Classic", "Box", "Blazer", "Bolero", "Panel", "Peplum"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If

                    Case Else
                        CheckForSleeve = True
                End Select

            Case Is = 5
                Select Case udtStyleText.UStyle

                    Case Is = "Classic"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If

                    Case Else
                        CheckForSleeve = True

                End Select

            Case Else
                CheckForSleeve = True

        End Select

    End Function

End Module
