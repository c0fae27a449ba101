Module modHemlines

    ''' <summary>
    ''' WaistLeftDart and WaistRightDart are the two waist ends of a torso dart, placed dDartWidth
    ''' either side of the dart position on the waist line (Y 0); the gored routines join each one
    ''' to LDartPoint, one leg per panel layer.
    ''' </summary>
    Private WaistLeftDart As modStructures.Point2d, WaistRightDart As modStructures.Point2d, dDartWidth As Double

    ''' <summary>
    ''' FSideHip and BSideHip are assigned only by the side-pleat sheath routines; ShirtTailFront,
    ''' ShirtTailBack and WeskitHemlineFront pass them to their own vent calls as those routines
    ''' left them. dpP0, dpP1 and dpP2 are scratch points reused call after call, and several
    ''' branches rely on a value set a few statements earlier, so reordering assignments changes the
    ''' geometry.
    ''' </summary>
    Private FSideHip As modStructures.Point2d, BSideHip As modStructures.Point2d, dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' LegLength holds a distance that LinePt keeps while turning a point. HemAllowance comes from
    ''' GetShirtFinLength, but SheathStraightSkirtSidePleatBack (angled hem) and
    ''' WeskitGoredHemlineFront replace it with SeamAll.
    ''' </summary>
    Private LDartPoint As modStructures.Point2d, HemAllowance As Double, LegLength As Double, CbHem As modStructures.Point2d, dAngle As Double
    ''' <summary>
    ''' FChest and BChest are fetched by GetChest only in FlaredHemlineFront; FlaredHemlineBack's
    ''' back A-line reads BChest from here, while the shirt-tail routines take chest values as
    ''' parameters that hide these fields.
    ''' </summary>
    Private FSideHem As modStructures.Point2d, BSideHem As modStructures.Point2d, CenterHem As modStructures.Point2d, FChest As Double, BChest As Double, BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' FinLength is the hem-level Y that every hem point is measured from; ShirtTailFront and
    ''' GoredShirtTailFront subtract CfExtension and ShirtTailBack subtracts CbExtension from it
    ''' right after reading it. P0, P1 and P2 are construction points, such as C, E and F in the
    ''' A-line and shirt-tail hems.
    ''' </summary>
    Private FSideWaist As modStructures.Point2d, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, FinLength As Double, FHip As Double, BHip As Double
    ''' <summary>
    ''' Builds the front hem for straight styles on layer 100. The side hem starts at (-FHip,
    ''' FinLength), the tummy adjustment may swing it, and WaistFit 3 adds the side seam from
    ''' FArmDepth to it. HemShape 4 joins the side hem to a point 3 off center front, 5 moves the
    ''' side hem 3 off hem level and arcs into a level hem, and any other value draws the curved
    ''' hem, stores its length in gdFHemline and may add hem-allowance lines.
    ''' </summary>
    Friend Sub StraightHemlineFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)

        ' Side Placket styles go to the sheath routine with the same layer 100 and front color
        ' used below, and the early exit keeps every step of this method from running for them.
        If modStructures.udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtSidePleatFront(FArmDepth, ArmscyeTop, 100, modLayerConstants.colUFront)
            Exit Sub
        End If

        ' This method sets no other layer, so every entity it draws itself goes to layer 100.
        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' GetShirtFinLength fills the module fields FinLength and HemAllowance through its
        ' arguments; every later Y in this method is measured from FinLength.
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        Dim dSideHipDepth As Double, dBackHipDepth As Double
        modDartCalculations.GetWaist(dSideHipDepth, dBackHipDepth)
        modDartCalculations.GetHip(FHip, BHip)

        Dim dpTemp As modStructures.Point2d, dpHip As modStructures.Point2d

        Select Case modStructures.udtStyle.WaistFit

            Case Is = 3
                dpTemp.X = FArmDepth.X
                dpTemp.Y = -modStructures.udtSetting.HipDepth
            Case Else
                dpTemp.X = -FHip
                dpTemp.Y = -modStructures.udtSetting.HipDepth

        End Select
        dpHip.X = dpTemp.X
        dpHip.Y = dpTemp.Y + 0.25

        FSideWaist.X = -dSideHipDepth
        FSideWaist.Y = 0

        Select Case modStructures.udtStyle.HemShape

            Case Is = 4  'angle hem
                FSideHem.X = -FHip
                FSideHem.Y = FinLength
                ' The tummy adjustment turns the line from ArmscyeTop to the side hem by
                ' -gdTummyAdjAngle while keeping its length, then Locate re-places the side hem
                ' gdFSideseamLength from FArmDepth along the new direction, so the side seam keeps
                ' its set length whatever the angle.
                If modStructures.udtSetting.TummyAdj > 0 Then
                    LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                    modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                    modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
                End If

                ' Only WaistFit 3 draws the side seam line from FArmDepth to the side hem in this
                ' method.
                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If

                ' A positive CfExtension or any tummy adjustment makes the angled hem an arc that
                ' starts 3 off center front at FinLength - CfExtension, has a guide point 0.25
                ' farther toward the side at the same height, and ends at the side hem. Otherwise
                ' a straight line joins the side hem to (-3, FinLength).
                If modStructures.udtSetting.CfExtension > 0 Or modStructures.udtSetting.TummyAdj > 0 Then
                    dpP0.X = -3
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                    dpP1.X = -3.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                Else
                    dpP1.X = -3
                    dpP1.Y = FinLength

                    modFunctionCalls.AddLineBP(FSideHem, dpP1)
                End If

            Case Is = 5  'arced hem
                ' The arced branch is the only one in this method that copies FArmDepth into the
                ' global gdpFArmDepth.
                modGlobals.gdpFArmDepth.X = FArmDepth.X
                modGlobals.gdpFArmDepth.Y = FArmDepth.Y

                ' The side hem moves to FinLength + 3. The arc leaves hem level 3 in from the
                ' side, with a guide at 2.75 in, and ends at the side hem, and a level line runs
                ' from center front to the arc start. With FHip 10 the arc starts at X -7 and its
                ' guide is at X -7.25.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3
                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If

                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)

                dpP0.X = 0
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(dpP0, dpP1)

                ' The rectangle marker goes on the moved side hem at FinLength + 3, the same
                ' height at which the back arced hems place theirs.
                modMarkings.RectangleMarking(FSideHem)


            Case Else  'curved hem 

                FSideHem.X = -FHip
                FSideHem.Y = FinLength
                If modStructures.udtSetting.TummyAdj > 0 Then
                    ' Banded Tank uses gdFSideseamLength - 2, so its side hem lands 2 short of the
                    ' side seam length that every other style uses here.
                    If modStructures.udtStyleText.UStyle = "Banded Tank" Then
                        LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                        modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                        modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength - 2, FSideHem)
                    Else
                        LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                        modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                        modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
                    End If
                End If

                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If

                ' With a positive CfExtension or a tummy adjustment the curved hem runs from
                ' center front at FinLength - CfExtension to the side hem, with a guide 0.25
                ' toward the side at center-front height. HemlineTreatment 0 or 6 sends it to
                ' DrawHemlineCurve, any other value to AddArcBP.
                If modStructures.udtSetting.CfExtension > 0 Or modStructures.udtSetting.TummyAdj > 0 Then
                    dpP0.X = 0
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                    dpP1.X = -0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    If modStructures.udtStyle.HemlineTreatment = 0 Or modStructures.udtStyle.HemlineTreatment = 6 Then
                        modMarkings.DrawHemlineCurve(dpP0, dpP1, FSideHem)
                    Else
                        modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                    End If
                    ' gdFHemline is the arc length from the side hem through the guide to center
                    ' front plus gdFHemlineExt; in this method only the curved branch writes
                    ' gdFHemline.
                    gdFHemline = modCalculations.LENGTHOFARC(FSideHem, dpP1, dpP0) + modGlobals.gdFHemlineExt
                Else
                    ' Without extension or adjustment the hem is one level line at FinLength, so
                    ' its length is FHip: with FHip 9, gdFHemline becomes 9 plus gdFHemlineExt.
                    dpP1.X = 0
                    dpP1.Y = FinLength
                    modMarkings.DrawHemline(FSideHem, dpP1)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + modGlobals.gdFHemlineExt
                End If

                If giGarmentType <> 1 Then ' no seams on cut fabric
                    ' The front side allowance sits at FSideHem.X - SeamAll, away from center
                    ' front, while the back routines add SeamAll, so front and back allowances
                    ' reach across the side line from opposite directions.
                    If modStructures.udtSetting.SeamAll > 0 Then
                        ' With an extension or tummy adjustment the turn-back curve runs from the
                        ' side allowance point, HemAllowance from the side hem's Y, through X
                        ' -0.25 to center front HemAllowance from the extended hem; a short
                        ' vertical then closes the side allowance from the side hem down to that
                        ' curve.
                        If modStructures.udtSetting.CfExtension > 0 Or modStructures.udtSetting.TummyAdj > 0 Then
                            dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y - HemAllowance

                            dpP1.X = -0.25
                            dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance

                            dpP2.X = 0
                            dpP2.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                            modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, dpP2)

                            dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y

                            dpP1.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - HemAllowance
                            modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        Else
                            ' Otherwise the allowance is an L: a vertical at the side allowance
                            ' from FinLength through HemAllowance, then a line to center front.
                            ' This branch also runs for a negative CfExtension, and then the
                            ' center-front end sits at FinLength - CfExtension - HemAllowance
                            ' while the side end stays at FinLength - HemAllowance, so the line
                            ' slopes.
                            dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP0.Y = FinLength

                            dpP1.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            modMarkings.DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance

                            dpP1.X = 0
                            dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                            modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        End If

                    End If
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Builds the back hem for straight styles with center back at (-gdBodyWidth, FinLength) and
    ''' the side at (-(gdBodyWidth - BHip), FinLength). HemShape 4 draws a straight hem, 5 an arced
    ''' hem with center back moved to FinLength - 3, and anything else a line or arc chosen by
    ''' CbExtension; the kick pleat follows whatever the shape.
    ''' </summary>
    Friend Sub StraightHemlineBack(BArmDepth As modStructures.Point2d)
        If modStructures.udtStyleText.UStyle = "Side Placket" Then
            ' The delegate always gets layer 104 and the back color, whatever giComponentFlag
            ' holds.
            SheathStraightSkirtSidePleatBack(BArmDepth, 104, modLayerConstants.colUBack)
            Exit Sub
        End If

        ' The local CbHem hides the module field of the same name, so this method leaves the
        ' module-level CbHem as SheathStraightSkirtSidePleatBack set it.
        Dim CbHem As modStructures.Point2d, dpHip As modStructures.Point2d

        ' giComponentFlag 2 draws on layer 139 in the back-facing color; any other value uses
        ' layer 104 in the back color.
        Select Case giComponentFlag

            Case Is = 2
                modGlobals.gActiveCAD.SetLayer(-1, 139)
                modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

            Case Else
                modGlobals.gActiveCAD.SetLayer(-1, 104)
                modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        End Select

        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        ' BHip is measured from center back toward the side: with gdBodyWidth 20 and BHip 9 the
        ' side hem sits at X -11 and center back at X -20.
        CbHem.X = -modGlobals.gdBodyWidth
        CbHem.Y = FinLength

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                dpHip.X = BArmDepth.X
                dpHip.Y = -modStructures.udtSetting.HipDepth
            Case Else
                dpHip.X = -(modGlobals.gdBodyWidth - BHip)
                dpHip.Y = -modStructures.udtSetting.HipDepth
        End Select

        Select Case modStructures.udtStyle.HemShape

            Case Is = 4  'angled
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                End If

                ' The angled back hem is one straight line, and gdBHemline gets its plain length
                ' with no extension term, unlike the front's gdFHemline.
                modMarkings.DrawHemline(BSideHem, CbHem)
                gdBHemline = modCalculations.LINELENGTH(CbHem, BSideHem)

                ' The angled branch draws its allowance whenever SeamAll is positive, without the
                ' giGarmentType test the curved branch applies: a vertical at BSideHem.X +
                ' SeamAll, then a line at FinLength - HemAllowance to center back.
                If modStructures.udtSetting.SeamAll > 0 Then
                    dpP0.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance

                    dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength
                    modMarkings.DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance

                    dpP1.X = -modGlobals.gdBodyWidth
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End If

            Case Is = 5  'arced hem 
                ' As in the front arced branch, BArmDepth is copied into the global gdpBArmDepth
                ' only here.
                modGlobals.gdpBArmDepth.X = BArmDepth.X
                modGlobals.gdpBArmDepth.Y = BArmDepth.Y

                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                ' Center back moves 3 off hem level to FinLength - 3. The arc leaves that level 3
                ' in from the side, guide 2.75 in, and ends at the side hem; a line joins the
                ' moved center back to the arc start. With the side at X -11 the arc starts at X
                ' -14.
                CbHem.Y = FinLength - 3

                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                End If

                dpP0.X = BSideHem.X - 3
                dpP0.Y = FinLength - 3

                dpP1.X = BSideHem.X - 2.75
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddArcBP(dpP0, dpP1, BSideHem)

                dpP1.X = BSideHem.X - 3
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddLineBP(CbHem, dpP1)

                ' The marker sits 3 from the side hem at FinLength + 3, the same height as the
                ' front arced hem's marker.
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 3
                modMarkings.RectangleMarking(dpP0)

            Case Else  'curves
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                End If

                ' A nonzero CbExtension moves center back to FinLength - CbExtension and makes the
                ' hem an arc from there, guide 0.25 toward the side, to the side hem, and
                ' gdBHemline is the arc length. CbExtension 0 gives a level line whose length is
                ' exactly BHip.
                If modStructures.udtSetting.CbExtension <> 0 Then
                    CbHem.Y = FinLength - modStructures.udtSetting.CbExtension

                    dpP1.X = CbHem.X + 0.25
                    dpP1.Y = CbHem.Y
                    modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)
                    gdBHemline = modCalculations.LENGTHOFARC(BSideHem, dpP1, CbHem)
                Else
                    modMarkings.DrawHemline(BSideHem, CbHem)
                    gdBHemline = modCalculations.LINELENGTH(CbHem, BSideHem)
                End If

                If giGarmentType <> 1 Then ' no seams on cut fabric
                    If modStructures.udtSetting.SeamAll > 0 Then
                        ' Back allowance lines are drawn only for CbExtension 0; an extended
                        ' center back gets none from this method.
                        If modStructures.udtSetting.CbExtension = 0 Then
                            dpP0.X = BSideHem.X + modStructures.udtSetting.SeamAll
                            dpP0.Y = FinLength

                            dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            modMarkings.DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = -modGlobals.gdBodyWidth
                            dpP0.Y = FinLength - HemAllowance

                            dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If

        End Select

        ' The kick pleat is drawn for every HemShape using FinLength, even where CbHem was moved
        ' off that level.
        If modStructures.udtStyle.BKickPleat Then
            modMarkings.DrawBackKickPleat(FinLength)
        End If
    End Sub

    ''' <summary>
    ''' Front hem for Side Placket styles on the layer and color passed in. It places FSideHip on
    ''' the hip line at FArmDepth.X, draws the hem for the chosen shape without any WaistFit 3 side
    ''' seam, and always ends with DrawMarkings and DrawFrontSideVent between FArmDepth and the side
    ''' hem.
    ''' </summary>
    Friend Sub SheathStraightSkirtSidePleatFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d, iLayerNum As Integer, LayerColor As Color)
        modGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modGlobals.gActiveCAD.SetColor(-1, LayerColor)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)

        ' FSideHip is the module field that ShirtTailFront and WeskitHemlineFront later pass to
        ' their own vent calls without setting it.
        FSideHip.X = FArmDepth.X
        FSideHip.Y = -modStructures.udtSetting.HipDepth
        Select Case modStructures.udtStyle.HemShape

            Case Is = 4  'angle hem
                FSideHem.X = -FHip
                FSideHem.Y = FinLength

                If modStructures.udtSetting.TummyAdj > 0 Then
                    LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                    modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                    modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
                End If

                ' Any nonzero CfExtension, negative values included, turns the angled hem into an
                ' arc here, where StraightHemlineFront needs a positive one.
                If modStructures.udtSetting.CfExtension <> 0 Or modStructures.udtSetting.TummyAdj > 0 Then
                    dpP0.X = -3
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                    dpP1.X = -3.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                Else
                    dpP1.X = -3
                    dpP1.Y = FinLength

                    modFunctionCalls.AddLineBP(FSideHem, dpP1)
                End If

            Case Is = 5  'arced hem 
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3

                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)

                dpP0.X = 0
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(dpP0, dpP1)

                modMarkings.RectangleMarking(FSideHem)

            Case Else  'curved hem
                FSideHem.X = -FHip
                FSideHem.Y = FinLength

                ' The curved hem here always uses AddArcBP, never looks at HemlineTreatment, and
                ' applies no tummy adjustment; only a nonzero CfExtension turns the level line
                ' into an arc.
                If modStructures.udtSetting.CfExtension <> 0 Then
                    dpP0.X = 0
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                    dpP1.X = -0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                    ' gdFHemline is the arc length plus gdFHemlineExt, measured from the side hem
                    ' through the guide to the extended center front.
                    gdFHemline = modCalculations.LENGTHOFARC(FSideHem, dpP1, dpP0) + modGlobals.gdFHemlineExt

                Else
                    dpP1.X = 0
                    dpP1.Y = FinLength
                    modMarkings.DrawHemline(FSideHem, dpP1)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + modGlobals.gdFHemlineExt
                End If

                'center front cut edge in pleat

                If modStructures.udtSetting.SeamAll > 0 Then
                    If modStructures.udtSetting.CfExtension = 0 Then
                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance

                        dpP1.X = 0
                        dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                        modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select

        ' Markings and the vent are drawn after the Select for every hem shape, and the vent
        ' always goes to layer 100 in the front color, whatever layer was passed in.
        modMarkings.DrawMarkings(FArmDepth, FSideHem)
        modMarkings.DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, modLayerConstants.colUFront)
    End Sub

    ''' <summary>
    ''' Back hem for Side Placket styles: it assigns the module fields CbHem and BSideHip, draws the
    ''' hem for the chosen shape, then adds one turn-back line for any shape, markings, the back
    ''' vent on layer 104 and, if set, the kick pleat at the side hem's height.
    ''' </summary>
    Friend Sub SheathStraightSkirtSidePleatBack(BArmdepth As modStructures.Point2d, iLayerNum As Integer, LayerColor As Color)
        modGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modGlobals.gActiveCAD.SetColor(-1, LayerColor)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        CbHem.X = -modGlobals.gdBodyWidth
        CbHem.Y = FinLength
        BSideHip.X = BArmdepth.X
        BSideHip.Y = -modStructures.udtSetting.HipDepth
        Select Case modStructures.udtStyle.HemShape

            Case Is = 4  'angle hem
                ' The angled hem replaces HemAllowance with SeamAll, so the shared allowance line
                ' after the Select sits SeamAll from the hem rather than at the GetShirtFinLength
                ' allowance; with SeamAll 0.625 it lands at FinLength - 0.625.
                HemAllowance = modStructures.udtSetting.SeamAll
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                modFunctionCalls.AddLineBP(BSideHem, CbHem)
                gdBHemline = modCalculations.LINELENGTH(CbHem, BSideHem)

            Case Is = 5  'arced hem 
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength
                ' As in StraightHemlineBack, the arced hem moves center back to FinLength - 3 and
                ' arcs from 3 in from the side to the side hem.
                CbHem.Y = FinLength - 3

                dpP0.X = BSideHem.X - 3
                dpP0.Y = FinLength - 3

                dpP1.X = BSideHem.X - 2.75
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddArcBP(dpP0, dpP1, BSideHem)

                dpP1.X = BSideHem.X - 3
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddLineBP(CbHem, dpP1)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 3
                modMarkings.RectangleMarking(dpP0)


            Case Else  'curves
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength

                ' A nonzero CbExtension arcs from the moved center back, guide 0.25 toward the
                ' side, to the side hem; gdBHemline takes the arc length, or the straight length
                ' BHip when there is no extension.
                If modStructures.udtSetting.CbExtension <> 0 Then
                    CbHem.Y = FinLength - modStructures.udtSetting.CbExtension

                    dpP1.X = CbHem.X + 0.25
                    dpP1.Y = CbHem.Y
                    modFunctionCalls.AddArcBP(CbHem, dpP1, BSideHem)
                    gdBHemline = modCalculations.LENGTHOFARC(BSideHem, dpP1, CbHem)
                Else
                    modMarkings.DrawHemline(BSideHem, CbHem)
                    gdBHemline = modCalculations.LINELENGTH(CbHem, BSideHem)
                End If

        End Select
        ' This allowance block sits outside the Select, so it runs for every hem shape including
        ' the arced one; it is a single line from center back to SeamAll past the side hem, with
        ' no verticals.
        If modStructures.udtSetting.SeamAll > 0 Then
            If modStructures.udtSetting.CbExtension = 0 Then
                dpP0.X = -modGlobals.gdBodyWidth
                dpP0.Y = FinLength - HemAllowance

                dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                dpP1.Y = FinLength - HemAllowance
                modMarkings.DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

        modMarkings.DrawMarkings(BArmdepth, BSideHem)
        modMarkings.DrawBackSideVent(BSideHem.Y, BArmdepth, BSideHip, BSideHem, 104, modLayerConstants.colUBack)
        If modStructures.udtStyle.BKickPleat Then
            ' The kick pleat uses BSideHem.Y, which is FinLength in every branch above.
            modMarkings.DrawBackKickPleat(BSideHem.Y)
        End If
    End Sub

    ''' <summary>
    ''' Flared front on layer 100. The side hem starts at FArmDepth.X on FinLength and is turned
    ''' about FArmDepth by an angle derived from HemFlare; HemShape then picks a three-dart A-line,
    ''' A-line, angled or curved hem. The GetChest call here also supplies the BChest that
    ''' FlaredHemlineBack reads.
    ''' </summary>
    Friend Sub FlaredHemlineFront(FArmDepth As modStructures.Point2d)
        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)

        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetHip(FHip, BHip)

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FinLength
        ' INCHtoRAD converts HemFlare into the angle dAngle against a vertical reference line from
        ' (0, 0) to (0, Cf); the front turns by -dAngle and FlaredHemlineBack by +dAngle,
        ' mirroring the two halves.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = modStructures.udtMeas.Cf
        dAngle = modCalculations.INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.HemFlare)

        ' LegLength is the distance from FArmDepth to the unflared hem point, so LinePt re-places
        ' FSideHem at that same distance from FArmDepth, turned by -dAngle.
        LegLength = modCalculations.LINELENGTH(FArmDepth, FSideHem)

        modCalculations.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

        Select Case modStructures.udtStyle.HemShape

            Case Is = 2    'front A-line - 3 Front Torso Darts
                ' A level line runs from center front to one third of FChest; with FChest 12 it
                ' ends at X -4.
                dpP0.X = 0
                dpP0.Y = FinLength

                dpP1.X = -(FChest / 3)
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(dpP0, dpP1)

                ' C is the midpoint of the one-third point and a point 0.5 inside FChest at
                ' FSideHem.Y + 2. With FChest 12 those are X -4 and X -11.5, putting C at X -7.75,
                ' 1 from FSideHem.Y. One arc joins C to the one-third point with a guide 0.25 past
                ' it; the other joins C to the point at FArmDepth.X, FSideHem.Y + 2, with a guide
                ' 0.5 before it.
                dpP0.X = -(FChest / 3)
                dpP0.Y = FSideHem.Y

                dpP1.X = -(FChest - 0.5)
                dpP1.Y = FSideHem.Y + 2

                modCalculations.LocateMid(dpP0, dpP1, P0)    'C

                dpP1.X = -(FChest / 3 + 0.25)
                dpP1.Y = FinLength

                dpP2.X = -(FChest / 3)
                dpP2.Y = FinLength

                modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

                dpP1.X = FArmDepth.X + 0.5
                dpP1.Y = FSideHem.Y + 2
                dpP2.X = FArmDepth.X
                dpP2.Y = FSideHem.Y + 2

                modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

                ' P0 is 2 along from the flared side hem toward FArmDepth; the side seam ends
                ' there, and a short line links it to the end of the second arc.
                modCalculations.Locate(FSideHem, FArmDepth, 2, P0)
                modFunctionCalls.AddLineBP(FArmDepth, P0)
                dpP2.X = FArmDepth.X
                dpP2.Y = FSideHem.Y + 2

                modFunctionCalls.AddLineBP(dpP2, P0)

            ' The A-line turns at the torso dart position at FinLength - 1.5: a line runs to
            ' center front at FinLength, and an arc leaves with a guide 0.25 toward the side and
            ' 0.125 toward FinLength, ending at the flared side hem.
            Case Is = 3    'A-line
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5

                dpP1.X = 0
                dpP1.Y = FinLength

                modFunctionCalls.AddLineBP(dpP0, dpP1)

                dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5

                dpP1.X = -(modStructures.udtSetting.FTorsoDartPosition + 0.25)
                dpP1.Y = FinLength - 1.375

                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
            ' The angled and curved cases place the center-front hem at -(udtSetting.FinLength +
            ' CfExtension), taken from the setting rather than from the FinLength field filled by
            ' GetShirtFinLength.
            Case Is = 4   'angle hem
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                CenterHem.X = -3
                CenterHem.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.CfExtension)
                modFunctionCalls.AddLineBP(CenterHem, FSideHem)

            Case Else 'curved hem
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                ' The curved hem runs from the flared side hem through a guide 3 from center front
                ' to center front; gdFHemline is that arc length plus gdFHemlineExt, and a
                ' positive SeamAll hands the allowance to DrawFlaredFrontHemline.
                CenterHem.X = 0
                CenterHem.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.CfExtension)
                dpP1.X = -3
                dpP1.Y = -(modStructures.udtSetting.FinLength + modStructures.udtSetting.CfExtension)

                modMarkings.DrawHemlineCurve(FSideHem, dpP1, CenterHem)
                gdFHemline = modCalculations.LENGTHOFARC(FSideHem, dpP1, CenterHem) + modGlobals.gdFHemlineExt

                If modStructures.udtSetting.SeamAll > 0 Then
                    modPantLengths.DrawFlaredFrontHemline(FArmDepth, FSideHem, CenterHem)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Flared back hem mirroring FlaredHemlineFront: the same HemFlare angle turned by +dAngle, on
    ''' layer 139 or 104 by giComponentFlag. Its back A-line uses BChest, which this method does not
    ''' fetch; it holds what the GetChest call in FlaredHemlineFront left.
    ''' </summary>
    Friend Sub FlaredHemlineBack(BArmDepth As modStructures.Point2d)
        Select Case giComponentFlag

            Case Is = 2
                modGlobals.gActiveCAD.SetLayer(-1, 139)
                modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)

            Case Else
                modGlobals.gActiveCAD.SetLayer(-1, 104)
                modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        End Select
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        BSideHem.X = BArmDepth.X
        BSideHem.Y = FinLength

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = modStructures.udtMeas.Cf
        dAngle = modCalculations.INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.HemFlare)

        LegLength = modCalculations.LINELENGTH(BArmDepth, BSideHem)

        modCalculations.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        ' CenterHem and a guide 3 from center back on the hem line are set before the Select; the
        ' A-line, angled and curved cases use them, and the back A-line overwrites dpP1 first.
        CenterHem.X = -modGlobals.gdBodyWidth
        CenterHem.Y = FinLength
        dpP1.X = -(modGlobals.gdBodyWidth - 3)
        dpP1.Y = FinLength

        Select Case modStructures.udtStyle.HemShape

            Case Is = 2   ' back A-line - 3 Back Torso Darts
                ' In the back A-line, center back sits at FinLength - 2; a level line runs to one
                ' third of BChest from center back, and DrawCB marks center back between FinLength
                ' - 2 and FinLength.
                dpP0.X = -modGlobals.gdBodyWidth
                dpP0.Y = FinLength - 2
                dpP1.X = -(modGlobals.gdBodyWidth - (BChest / 3))
                dpP1.Y = FinLength - 2
                modFunctionCalls.AddLineBP(dpP0, dpP1)

                dpP0.X = -modGlobals.gdBodyWidth
                dpP0.Y = FinLength - 2

                dpP1.X = -modGlobals.gdBodyWidth
                dpP1.Y = FinLength
                modMarkings.DrawCB(dpP0, dpP1)

                ' C is the midpoint of a point 0.5 past BArmDepth.X toward center back at
                ' FinLength + 2 and the one-third point at FinLength - 2, so C lies on FinLength.
                ' With gdBodyWidth 20, BChest 12 and BArmDepth.X -10 those points are X -10.5 and
                ' X -16, and C is at X -13.25.
                dpP0.X = BArmDepth.X - 0.5
                dpP0.Y = FinLength + 2

                dpP1.X = -(modGlobals.gdBodyWidth - (BChest / 3))
                dpP1.Y = FinLength - 2

                modCalculations.LocateMid(dpP0, dpP1, P0)  'C

                dpP0.X = BArmDepth.X
                dpP0.Y = FinLength + 2

                dpP1.X = BArmDepth.X - 0.5
                dpP1.Y = FinLength + 2
                modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

                dpP0.X = -(modGlobals.gdBodyWidth - (BChest / 3))
                dpP0.Y = FinLength - 2

                dpP1.X = -(modGlobals.gdBodyWidth - ((BChest / 3) + 0.25))
                dpP1.Y = FinLength - 2
                modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

                ' P1 is 2 along from the flared side hem toward BArmDepth; the side seam ends
                ' there, and a line joins it to the first arc's end at BArmDepth.X, FinLength + 2.
                modCalculations.Locate(BSideHem, BArmDepth, 2, P1)
                modFunctionCalls.AddLineBP(BArmDepth, P1)
                dpP0.X = BArmDepth.X
                dpP0.Y = FinLength + 2
                modFunctionCalls.AddLineBP(dpP0, P1)
                ' A positive SeamAll extends the center-back mark a further SeamAll beyond the
                ' FinLength - 2 hem.
                If modStructures.udtSetting.SeamAll > 0 Then
                    dpP0.X = -modGlobals.gdBodyWidth
                    dpP0.Y = FinLength - 2
                    dpP1.X = -modGlobals.gdBodyWidth
                    dpP1.Y = FinLength - 2 - modStructures.udtSetting.SeamAll
                    modMarkings.DrawCB(dpP0, dpP1)
                End If

            ' A-line and angled shapes share one arc from center back through the guide 3 from it
            ' to the flared side hem, and neither sets gdBHemline.
            Case 3, 4  'A-line, angle hem
                modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                modFunctionCalls.AddArcBP(CenterHem, dpP1, BSideHem)

            Case Else    'curved hem
                modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                ' The curved hem uses the same three points through DrawHemlineCurve; gdBHemline
                ' is its arc length with no extension term, and a positive SeamAll hands the
                ' allowance to DrawFlaredBackHemline.
                modMarkings.DrawHemlineCurve(CenterHem, dpP1, BSideHem)
                gdBHemline = modCalculations.LENGTHOFARC(CenterHem, dpP1, BSideHem)
                If modStructures.udtSetting.SeamAll > 0 Then
                    modPantLengths.DrawFlaredBackHemline(BArmDepth, BSideHem, CenterHem)
                End If
        End Select
        ' The kick pleat is drawn at FinLength for every shape, including the back A-line whose
        ' center back sits at FinLength - 2.
        If modStructures.udtStyle.BKickPleat Then
            modMarkings.DrawBackKickPleat(FinLength)
        End If
    End Sub

    ''' <summary>
    ''' Gored straight front: the front torso dart splits the hem into a center panel on layer 100
    ''' and a side panel on layer 102. Both dart legs start on the waist line dDartWidth either side
    ''' of FTorsoDartPosition and meet at LDartPoint, which the CfExtension moves off FinLength.
    ''' Each panel gets its own stretch of hem, and gdFHemline adds the side-panel hem to the
    ''' center-panel width.
    ''' </summary>
    Friend Sub GoredStraightHemlineFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        Dim dpHemSeam As modStructures.Point2d, dpSideSeam As modStructures.Point2d, dpSideHemSeam As modStructures.Point2d
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        ' With FTorsoDartPosition 4 and dDartWidth 0.5 the center-panel leg starts at X -3.5, the
        ' side-panel leg at X -4.5, and both meet at the dart point at X -4.
        dDartWidth = modDartCalculations.GetFrontDartWidth()

        WaistRightDart.X = -(modStructures.udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modStructures.udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -modStructures.udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength - modStructures.udtSetting.CfExtension

        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        ' NumFTorsoDarts 0 draws each leg straight; any other count bows it through a guide at the
        ' dart point's X, 0.25 off its Y.
        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        modMarkings.FilledRectangleMarking(WaistRightDart)
        Select Case modStructures.udtStyle.HemShape

            ' The center panel's hem runs to the dart point: from 3 off center front for the
            ' angled shape, otherwise a hem line from center front. With SeamAll positive, a
            ' vertical at LDartPoint.X - SeamAll and a line to center front HemAllowance from the
            ' hem outline the allowance, which reaches SeamAll past the dart point.
            Case Is = 4
                dpP0.X = -3
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                modFunctionCalls.AddLineBP(dpP0, LDartPoint)

            Case Else

                dpP0.X = 0
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                modMarkings.DrawHemline(dpP0, LDartPoint)
                If modStructures.udtSetting.SeamAll > 0 Then

                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)

                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)
                End If
        End Select

        ' Everything from here to the end goes on layer 102 for the side panel.
        modGlobals.gActiveCAD.SetLayer(-1, 102)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        modMarkings.FilledRectangleMarking(WaistLeftDart)

        Select Case modStructures.udtStyle.HemShape

            ' The arced side panel moves the side hem to FinLength + 3, arcs to hem level 3 in
            ' from the side, and runs a line from the dart point to that arc start.
            Case Is = 5    'arced hem
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3
                Select Case modStructures.udtStyle.WaistFit
                    Case Is = 3
                        modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End Select
                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength
                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength
                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(LDartPoint, dpP1)

                modMarkings.RectangleMarking(FSideHem)

            Case Is = 4
                ' The angled and curved side panels apply the tummy adjustment to FSideHem exactly
                ' as StraightHemlineFront does.
                If modStructures.udtSetting.TummyAdj > 0 Then
                    LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                    modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                    modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
                End If
                Select Case modStructures.udtStyle.WaistFit
                    Case Is = 3
                        modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End Select
                ' For the angled shape, a nonzero CfExtension or a tummy adjustment gives an arc
                ' from the side hem to the dart point with a guide 0.25 toward the side.
                ' gdFHemline adds the straight distance from the side hem to that guide, the
                ' center-panel width -LDartPoint.X and gdFHemlineExt: a 6-long side stretch with
                ' FTorsoDartPosition 4 gives 10 plus the extension.
                If modStructures.udtSetting.CfExtension <> 0 Or modStructures.udtSetting.TummyAdj > 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength
                    modFunctionCalls.AddLineBP(FSideHem, dpP1)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt
                End If

            Case Else

                If modStructures.udtSetting.TummyAdj > 0 Then
                    LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
                    modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
                    modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
                End If

                If modStructures.udtStyle.WaistFit = 3 Then
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If

                ' A nonzero CfExtension arcs the curved side panel into the dart point, using the
                ' same gdFHemline sum as the angled shape.
                If modStructures.udtSetting.CfExtension <> 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(FSideHem, dpP1, dpP0)

                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt

                Else

                    ' With no CfExtension but a tummy adjustment, the side panel gets a hem curve
                    ' and a full allowance outline built along the swung side seam.
                    If modStructures.udtSetting.TummyAdj > 0 Then
                        dpP0.X = LDartPoint.X
                        dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                        dpP1.X = LDartPoint.X - 0.25
                        dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                        modMarkings.DrawHemlineCurve(FSideHem, dpP1, dpP0)

                        gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt

                        dpP1.X = LDartPoint.X - 3
                        dpP1.Y = LDartPoint.Y
                        ' LocatePtArc takes the side hem, a guide 3 past the dart point and the
                        ' dart point, and yields dpHemSeam from HemAllowance; LinePt then
                        ' re-places it HemAllowance from FSideHem, turned by -gdRAngle.
                        modFunctionCalls.LocatePtArc(FSideHem, dpP1, LDartPoint, HemAllowance, dpHemSeam)
                        modCalculations.LinePt(FSideHem, dpHemSeam, HemAllowance, -modGlobals.gdRAngle, dpHemSeam)
                        ' The next four calls shift FArmDepth and FSideHem by SeamAll, turning by
                        ' gdRAngle in opposite senses, onto the side seam allowance. FArmDepth is
                        ' a ByVal structure parameter, so the caller's point is not changed, but
                        ' the module field FSideHem keeps the shifted value after this method
                        ' returns.
                        modCalculations.Locate(FArmDepth, FSideHem, modStructures.udtSetting.SeamAll, dpSideSeam)
                        modCalculations.Locate(FSideHem, FArmDepth, modStructures.udtSetting.SeamAll, dpSideHemSeam)

                        modCalculations.LinePt(FArmDepth, dpSideSeam, modStructures.udtSetting.SeamAll, -modGlobals.gdRAngle, FArmDepth)
                        modCalculations.LinePt(FSideHem, dpSideHemSeam, modStructures.udtSetting.SeamAll, modGlobals.gdRAngle, FSideHem)

                        ' The negative distance places dpSideSeam HemAllowance beyond the shifted
                        ' side hem, on the side away from FArmDepth, and that stretch becomes the
                        ' side edge of the allowance.
                        modCalculations.Locate(FSideHem, FArmDepth, -HemAllowance, dpSideSeam)
                        modMarkings.DrawHemlineSeam(FSideHem, dpSideSeam)

                        ' The turn-back curve starts SeamAll past the dart point toward center
                        ' front, HemAllowance from the dart point's Y, runs through a guide 3 past
                        ' the dart point and ends at dpHemSeam; a line then continues to
                        ' dpSideSeam, and a vertical at the dart end closes it.
                        dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP0.Y = LDartPoint.Y - HemAllowance
                        dpP1.X = LDartPoint.X - 3
                        dpP1.Y = LDartPoint.Y - HemAllowance
                        modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, dpHemSeam)
                        modMarkings.DrawHemline(dpHemSeam, dpSideSeam)

                        dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP0.Y = LDartPoint.Y
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = LDartPoint.Y - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                    Else

                        ' With neither extension nor adjustment the side panel hem is a straight
                        ' line, so gdFHemline reduces to the side-to-dart distance plus the dart
                        ' position: FHip 10 and FTorsoDartPosition 4 give 6 + 4 = 10 plus
                        ' gdFHemlineExt.
                        modMarkings.DrawHemline(FSideHem, LDartPoint)

                        gdFHemline = modCalculations.LINELENGTH(FSideHem, LDartPoint) + -LDartPoint.X + modGlobals.gdFHemlineExt
                    End If

                End If

                If modStructures.udtSetting.SeamAll > 0 Then
                    ' The side panel's straight-hem allowance is drawn only when both CfExtension
                    ' and TummyAdj are 0: a vertical at the side allowance, a turn-back line to
                    ' SeamAll past the dart point toward center front, and a vertical there.
                    If modStructures.udtSetting.CfExtension = 0 And modStructures.udtSetting.TummyAdj = 0 Then
                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                        dpP0.X = FSideHem.X - modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)

                        dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        modMarkings.DrawHemline(dpP0, dpP1)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Gored straight back: the center-back panel goes on layer 104 and the side panel on layer
    ''' 105. LDartPoint takes the center back hem's Y, FinLength or FinLength - 3 for the arced hem.
    ''' The center panel's hem length is stored in gdHemLength and added to the side panel's in
    ''' gdBHemline, so the two halves must run in this order.
    ''' </summary>
    Friend Sub GoredStraightHemlineBack(BArmDepth As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
        BSideHem.Y = FinLength
        CbHem.X = -modGlobals.gdBodyWidth

        Select Case modStructures.udtStyle.HemShape

            Case Is = 5
                CbHem.Y = FinLength - 3
            Case Else
                CbHem.Y = FinLength
        End Select

        dDartWidth = modDartCalculations.GetBackDartWidth()

        ' Back dart legs are measured from center back: with gdBodyWidth 20, BTorsoDartPosition 4
        ' and dDartWidth 0.5, WaistLeftDart (center-back leg) is at X -16.5, WaistRightDart at X
        ' -15.5, and the dart point at X -16.
        WaistRightDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        LDartPoint.X = -(modGlobals.gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
        LDartPoint.Y = CbHem.Y

        modGlobals.gActiveCAD.SetLayer(-1, 104)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        dpP1.X = LDartPoint.X
        dpP1.Y = CbHem.Y + 0.25
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        modMarkings.FilledRectangleMarking(WaistLeftDart)

        Select Case modStructures.udtStyle.HemShape

            ' The arced hem's center panel is a plain line from center back to the dart point and
            ' sets no gdHemLength.
            Case Is = 5 'arced hem
                modFunctionCalls.AddLineBP(CbHem, LDartPoint)
            Case Else
                modMarkings.DrawHemline(CbHem, LDartPoint)
                ' gdHemLength equals BTorsoDartPosition here, since center back and dart point
                ' share one Y; with position 4 it is 4.
                gdHemLength = modCalculations.LINELENGTH(CbHem, LDartPoint)
                If modStructures.udtSetting.SeamAll > 0 Then
                    ' The center panel allowance is a vertical SeamAll past the dart point toward
                    ' the side and a turn-back line at FinLength - HemAllowance to center back.
                    dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)

                    dpP0.X = LDartPoint.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = -modGlobals.gdBodyWidth
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)
                End If
        End Select
        ' The kick pleat is drawn at FinLength while layer 104 is still active, so it belongs to
        ' the center-back panel.
        If modStructures.udtStyle.BKickPleat Then
            modMarkings.DrawBackKickPleat(FinLength)
        End If

        modGlobals.gActiveCAD.SetLayer(-1, 105)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        dpP1.X = LDartPoint.X
        dpP1.Y = CbHem.Y + 0.25
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select
        modMarkings.FilledRectangleMarking(WaistRightDart)

        Select Case modStructures.udtStyle.HemShape

            ' The arced side panel arcs from 3 in from the side at FinLength - 3 to the side hem
            ' at FinLength, joins the dart point to the arc start with a line, and marks a point 3
            ' from the side hem.
            Case Is = 5   'arced hem
                BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
                BSideHem.Y = FinLength
                Select Case modStructures.udtStyle.WaistFit
                    Case Is = 3
                        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                End Select
                dpP0.X = BSideHem.X - 3
                dpP0.Y = FinLength - 3

                dpP1.X = BSideHem.X - 2.75
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddArcBP(dpP0, dpP1, BSideHem)

                dpP1.X = BSideHem.X - 3
                dpP1.Y = FinLength - 3
                modFunctionCalls.AddLineBP(LDartPoint, dpP1)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y + 3
                modMarkings.RectangleMarking(dpP0)

            Case Else

                Select Case modStructures.udtStyle.WaistFit
                    Case Is = 3
                        modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                End Select
                modMarkings.DrawHemline(LDartPoint, BSideHem)
                ' gdBHemline is the side panel hem plus gdHemLength from the first half: with the
                ' side at X -11 and the dart at X -16 that is 5 + 4 = 9, which equals BHip.
                gdBHemline = modCalculations.LINELENGTH(LDartPoint, BSideHem) + gdHemLength

                If modStructures.udtSetting.SeamAll > 0 Then
                    ' The side panel allowance is a vertical SeamAll past the dart point toward
                    ' center back, a turn-back line to SeamAll past the side hem, and a vertical
                    ' there.
                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength

                    dpP1.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)

                    dpP0.X = LDartPoint.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance

                    dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)

                    dpP0.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = FinLength

                    dpP1.X = BSideHem.X + modStructures.udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    modMarkings.DrawHemline(dpP0, dpP1)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Gored flared front: center panel on layer 100, side panel on layer 102, with the side hem
    ''' turned by the HemFlare angle as in FlaredHemlineFront. FSideHem starts from the module FHip
    ''' as the last GetHip call left it, since this method makes none. For the curved shape, the
    ''' center panel's length goes into gdHemLength before the side panel adds it to gdFHemline.
    ''' </summary>
    Friend Sub GoredFlaredHemlineFront(FArmDepth As modStructures.Point2d)
        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)

        FSideWaist.X = FArmDepth.X + 0.5
        FSideWaist.Y = 0
        dDartWidth = modDartCalculations.GetFrontDartWidth()

        WaistRightDart.X = -(modStructures.udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modStructures.udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -modStructures.udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength - modStructures.udtSetting.CfExtension


        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = modStructures.udtMeas.Cf
        dAngle = modCalculations.INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.HemFlare)

        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select

        modMarkings.FilledRectangleMarking(WaistRightDart)

        Select Case modStructures.udtStyle.HemShape

            ' The front A-line center panel is one line from center front at FinLength -
            ' CfExtension to the dart's X at FinLength.
            Case Is = 2  'front A-line
                dpP0.X = 0
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                dpP1.X = LDartPoint.X
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(dpP0, dpP1)

            Case Is = 3 'A-line
                ' The A-line center panel turns at the dart position at FinLength - 1.5: one line
                ' runs to center front at FinLength and another to the dart point.
                dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5

                dpP1.X = 0
                dpP1.Y = FinLength

                modFunctionCalls.AddLineBP(dpP0, dpP1)

                modFunctionCalls.AddLineBP(dpP0, LDartPoint)

            Case Is = 4 'angle hem
                dpP0.X = -3
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                modFunctionCalls.AddLineBP(dpP0, LDartPoint)

            Case Else  'curved hem
                dpP0.X = 0
                dpP0.Y = FinLength - modStructures.udtSetting.CfExtension

                modMarkings.DrawHemline(dpP0, LDartPoint)
                ' gdHemLength holds the curved center panel's length, which equals
                ' FTorsoDartPosition when CfExtension is 0; the curved side panel below adds it to
                ' gdFHemline.
                gdHemLength = modCalculations.LINELENGTH(dpP0, LDartPoint)

        End Select

        modGlobals.gActiveCAD.SetLayer(-1, 102)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25
        Select Case modStructures.udtStyle.NumFTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistLeftDart, dpP1, LDartPoint)
        End Select
        modMarkings.FilledRectangleMarking(WaistLeftDart)

        ' The flare turn is applied only after the center panel is drawn, so center-panel points
        ' use unflared values; LegLength is the FSideHem-to-FArmDepth distance, the same radius
        ' whichever way it is measured.
        LegLength = modCalculations.LINELENGTH(FSideHem, FArmDepth)
        modCalculations.LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)


        Select Case modStructures.udtStyle.HemShape

            Case Is = 2  'front A-line
                ' E (P0) lies a third of the way from the hem point under FSideWaist toward
                ' FSideWaist and is then moved to FArmDepth.X; F (P1) is half the hem-to-E
                ' distance from the hem toward FSideWaist. With 18 between hem and waist, E is 6
                ' from the hem and F about 3.
                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength

                LegLength = modCalculations.LINELENGTH(FSideWaist, dpP1)
                modCalculations.Locate(dpP1, FSideWaist, LegLength / 3, P0)
                P0.X = FArmDepth.X    'E
                LegLength = modCalculations.LINELENGTH(dpP1, P0)
                modCalculations.Locate(dpP1, FSideWaist, LegLength / 2, P1)    'F
                ' P2 lies on the hem midway between the dart point's X and FSideWaist.X, and dpP2
                ' takes P2's X at F's height; the two arcs meet there, one from the dart point
                ' with a guide 0.25 toward the side, the other from E with a guide 0.25 inward.
                dpP0.X = LDartPoint.X
                dpP0.Y = FinLength

                dpP1.X = FSideWaist.X
                dpP1.Y = FinLength

                LegLength = modCalculations.LINELENGTH(dpP0, dpP1)
                modCalculations.Locate(dpP0, dpP1, LegLength / 2, P2)
                dpP2.X = P2.X
                dpP2.Y = P1.Y

                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = FinLength

                modFunctionCalls.AddArcBP(dpP2, dpP1, LDartPoint)

                dpP0.X = P0.X + 0.25
                dpP0.Y = P0.Y
                modFunctionCalls.AddArcBP(P0, dpP0, dpP2)

                ' P1 is reused as the point 2 from the flared side hem toward FArmDepth, then
                ' levelled with E; the side seam ends there and a short line joins it to E.
                modCalculations.Locate(FSideHem, FArmDepth, 2, P1)
                P1.Y = P0.Y
                modFunctionCalls.AddLineBP(FArmDepth, P1)
                modFunctionCalls.AddLineBP(P1, P0)

            Case Is = 3  'A-line
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
                dpP0.Y = FinLength - 1.5

                dpP1.X = -(modStructures.udtSetting.FTorsoDartPosition + 0.25)
                dpP1.Y = FinLength - 1.375

                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
                modFunctionCalls.AddLineBP(dpP0, LDartPoint)

            Case Is = 5   'arced hem
                ' The arced hem resets FSideHem to the unflared point at FinLength + 3, discarding
                ' the flare turn made above.
                FSideHem.X = -FHip
                FSideHem.Y = FinLength + 3
                modFunctionCalls.AddLineBP(FSideHem, FArmDepth)

                dpP0.X = FSideHem.X + 3
                dpP0.Y = FinLength

                dpP1.X = FSideHem.X + 2.75
                dpP1.Y = FinLength

                modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)

                dpP1.X = FSideHem.X + 3
                dpP1.Y = FinLength
                modFunctionCalls.AddLineBP(LDartPoint, dpP1)

                modMarkings.RectangleMarking(FSideHem)

            Case Is = 4
                modFunctionCalls.AddLineBP(FSideHem, FArmDepth)

                ' A nonzero CfExtension arcs the angled side panel into the dart point, guide 0.25
                ' toward the side; either way gdFHemline adds the side-to-guide distance, the dart
                ' position and gdFHemlineExt.
                If modStructures.udtSetting.CfExtension <> 0 Then
                    dpP0.X = LDartPoint.X
                    dpP0.Y = FinLength - modStructures.udtSetting.CfExtension
                    dpP1.X = LDartPoint.X - 0.25
                    dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
                    modFunctionCalls.AddArcBP(FSideHem, dpP1, dpP0)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt
                Else
                    dpP1.X = LDartPoint.X
                    dpP1.Y = FinLength

                    modFunctionCalls.AddLineBP(FSideHem, dpP1)
                    gdFHemline = modCalculations.LINELENGTH(FSideHem, dpP1) + -LDartPoint.X + modGlobals.gdFHemlineExt
                End If

            Case Else  'curved hem
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)

                ' The curved side panel runs from the flared side hem through a guide 0.25 past
                ' the dart point; gdFHemline is that arc length plus the gdHemLength stored by the
                ' center panel plus gdFHemlineExt, and a positive SeamAll hands the allowance to
                ' DrawFlaredGoredFrontHemline.
                dpP1.X = LDartPoint.X - 0.25
                dpP1.Y = LDartPoint.Y
                modMarkings.DrawHemlineCurve(FSideHem, dpP1, LDartPoint)
                gdFHemline = modCalculations.LENGTHOFARC(FSideHem, dpP1, LDartPoint) + gdHemLength + modGlobals.gdFHemlineExt
                If modStructures.udtSetting.SeamAll > 0 Then
                    modPantLengths.DrawFlaredGoredFrontHemline(FArmDepth, LDartPoint, FSideHem)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Gored flared back: center panel and kick pleat on layer 104, side panel on layer 105, with
    ''' the side hem turned by +dAngle. BSideHem is built from the module BHip without a GetHip call
    ''' here. gdHemLength, the center back to dart point length, is added to the side arc length in
    ''' gdBHemline.
    ''' </summary>
    Friend Sub GoredFlaredHemlineBack(BArmDepth As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        dDartWidth = modDartCalculations.GetBackDartWidth()
        WaistRightDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0
        LDartPoint.X = -(modGlobals.gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
        ' The CbExtension moves the dart point off FinLength, and center back below gets the same
        ' Y, so the center panel hem stays level.
        LDartPoint.Y = FinLength - modStructures.udtSetting.CbExtension
        BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
        BSideHem.Y = FinLength
        BSideWaist.X = BArmDepth.X - 0.5
        BSideWaist.Y = 0

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = modStructures.udtMeas.Cf
        dAngle = modCalculations.INCHtoRAD(dpP0, dpP1, modStructures.udtSetting.HemFlare)

        modGlobals.gActiveCAD.SetLayer(-1, 104)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumBTorsoDarts

            Case Is = 0
                modFunctionCalls.AddLineBP(WaistLeftDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistLeftDart, dpP1, LDartPoint)

        End Select

        modMarkings.FilledRectangleMarking(WaistLeftDart)

        dpP0.X = -modGlobals.gdBodyWidth
        dpP0.Y = FinLength - modStructures.udtSetting.CbExtension
        ' Back A-line and A-line draw the center panel hem with AddLineBP, every other shape with
        ' DrawHemline, and gdHemLength is set for all of them.
        Select Case modStructures.udtStyle.HemShape

            Case 2, 3  ' back A-line, A-line
                modFunctionCalls.AddLineBP(dpP0, LDartPoint)

            Case Else
                modMarkings.DrawHemline(dpP0, LDartPoint)
        End Select
        gdHemLength = modCalculations.LINELENGTH(dpP0, LDartPoint)

        ' The kick pleat is drawn at FinLength while layer 104 is active, before the switch to the
        ' side panel.
        If modStructures.udtStyle.BKickPleat Then
            modMarkings.DrawBackKickPleat(FinLength)
        End If
        modGlobals.gActiveCAD.SetLayer(-1, 105)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        dpP1.X = LDartPoint.X
        dpP1.Y = LDartPoint.Y + 0.25

        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case Is = 0
                modFunctionCalls.AddLineBP(WaistRightDart, LDartPoint)
            Case Else
                modFunctionCalls.AddArcBP(WaistRightDart, dpP1, LDartPoint)
        End Select

        modMarkings.FilledRectangleMarking(WaistRightDart)

        ' As in the front, the flare turn happens after the center panel is drawn, keeping the
        ' distance from BArmDepth and turning by +dAngle.
        LegLength = modCalculations.LINELENGTH(BSideHem, BArmDepth)
        modCalculations.LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        Select Case modStructures.udtStyle.HemShape

            Case Is = 2   ' back A-line
                ' This mirrors the front A-line, but F is located toward BArmDepth and dpP2 sits
                ' two thirds of the way from center back to BSideWaist. With gdBodyWidth 20 and
                ' BSideWaist.X -10.5 that span is 9.5, putting dpP2 near X -13.67.
                dpP1.X = BSideWaist.X
                dpP1.Y = FinLength
                LegLength = modCalculations.LINELENGTH(BSideWaist, dpP1)
                modCalculations.Locate(dpP1, BSideWaist, LegLength / 3, P0)
                P0.X = BArmDepth.X
                LegLength = modCalculations.LINELENGTH(dpP1, P0)
                modCalculations.Locate(dpP1, BArmDepth, LegLength / 2, P1)
                dpP0.X = -modGlobals.gdBodyWidth
                dpP0.Y = FinLength

                dpP1.X = BSideWaist.X
                dpP1.Y = FinLength

                LegLength = modCalculations.LINELENGTH(dpP0, dpP1)
                modCalculations.Locate(dpP0, dpP1, LegLength / 3 * 2, P2)
                dpP2.X = P2.X
                dpP2.Y = P1.Y

                dpP1.X = LDartPoint.X + 0.25
                dpP1.Y = FinLength
                modFunctionCalls.AddArcBP(LDartPoint, dpP1, dpP2)

                dpP0.X = P0.X - 0.25
                dpP0.Y = P0.Y
                modFunctionCalls.AddArcBP(P0, dpP0, dpP2)

                ' P1 is reused as the point 2 from the flared side hem toward BArmDepth, levelled
                ' with E; the side seam ends there and a line joins it to E.
                modCalculations.Locate(BSideHem, BArmDepth, 2, P1)
                P1.Y = P0.Y
                modFunctionCalls.AddLineBP(BArmDepth, P1)
                modFunctionCalls.AddLineBP(P1, P0)

            Case Else
                modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
                ' The side panel hem runs from the flared side hem through a guide 0.25 past the
                ' dart point toward the side: AddArcBP for the A-line, DrawHemlineCurve otherwise,
                ' with DrawFlaredGoredBackHemline adding the allowance when SeamAll is positive.
                dpP1.X = LDartPoint.X + 0.25
                dpP1.Y = FinLength - modStructures.udtSetting.CbExtension

                Select Case modStructures.udtStyle.HemShape

                    Case Is = 3
                        modFunctionCalls.AddArcBP(BSideHem, dpP1, LDartPoint)
                    Case Else
                        modMarkings.DrawHemlineCurve(BSideHem, dpP1, LDartPoint)
                        If modStructures.udtSetting.SeamAll > 0 Then
                            modPantLengths.DrawFlaredGoredBackHemline(BArmDepth, LDartPoint, BSideHem)
                        End If

                End Select
                ' gdBHemline is written for every shape except the back A-line, as the side arc
                ' length plus gdHemLength.
                gdBHemline = modCalculations.LENGTHOFARC(LDartPoint, dpP1, BSideHem) + gdHemLength
        End Select
    End Sub

    ''' <summary>
    ''' Shirt-tail front: FinLength is reduced by CfExtension first, so every point uses the
    ''' extended center front. The side hem sits at FinLength + 2; a level hem runs from center
    ''' front to FChest/3, and two arcs meet at C to carry it to the side hem.
    ''' </summary>
    Friend Sub ShirtTailFront(FArmDepth As modStructures.Point2d, FChest As Double, ArmscyeTop As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        ' The reduced FinLength stays in the module field after this method returns.
        FinLength = FinLength - modStructures.udtSetting.CfExtension
        FSideHem.X = -FHip
        FSideHem.Y = FinLength + 2
        If modStructures.udtSetting.TummyAdj > 0 Then
            LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
            modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
            ' gdFSideseamLength - 2 matches the 2 by which the side hem was set off FinLength
            ' before the tummy adjustment.
            modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength - 2, FSideHem)
        End If

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                ' With WaistFit 3, Side Placket draws DrawMarkings between FArmDepth and the side
                ' hem instead of a side seam line.
                If modStructures.udtStyleText.UStyle = "Side Placket" Then
                    modMarkings.DrawMarkings(FArmDepth, FSideHem)
                Else
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If
        End Select

        dpP0.X = 0
        dpP0.Y = FinLength

        dpP1.X = -(FChest / 3)
        dpP1.Y = FinLength
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' C is the midpoint of (-FChest/3, FinLength) and (-(FChest - 0.5), FinLength + 2): with
        ' FChest 12 those are X -4 and X -11.5, so C is at X -7.75 and FinLength + 1.
        dpP0.X = -(FChest / 3)
        dpP0.Y = FinLength

        dpP1.X = -(FChest - 0.5)
        dpP1.Y = FinLength + 2
        modCalculations.LocateMid(dpP0, dpP1, P0)    'C

        dpP1.X = -(FChest / 3 + 0.25)
        dpP1.Y = FinLength

        dpP2.X = -(FChest / 3)
        dpP2.Y = FinLength
        modFunctionCalls.AddArcBP(P0, dpP1, dpP2)

        ' The second arc runs from C to the side hem, with its guide 0.25 from the side hem toward
        ' center front at the side hem's height.
        dpP1.X = FSideHem.X + 0.25

        dpP1.Y = FSideHem.Y
        modFunctionCalls.AddArcBP(P0, dpP1, FSideHem)

        ' The vent uses FSideHip as SheathStraightSkirtSidePleatFront last set it.
        If modStructures.udtStyleText.UStyle = "Side Placket" Then
            modMarkings.DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, modLayerConstants.colUFront)
        End If
    End Sub

    ''' <summary>
    ''' Shirt-tail back: FinLength is reduced by CbExtension, center back sits FrontHemDepth below
    ''' that at FinLength - FrontHemDepth, and the side hem at FinLength + 2. A level hem runs from
    ''' center back to BChest/3, two arcs meet at C, and DrawCB marks center back.
    ''' </summary>
    Friend Sub ShirtTailBack(BArmDepth As modStructures.Point2d, BChest As Double)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        FinLength = FinLength - modStructures.udtSetting.CbExtension

        BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
        ' BSideHem.Y starts at the center back level and is reset to FinLength + 2 before the vent
        ' call; only its X is used for the arcs.
        BSideHem.Y = FinLength - modStructures.udtSetting.FrontHemDepth
        dpP1.X = BArmDepth.X
        ' The side seam for WaistFit 3 ends at BArmDepth.X, FinLength + 2, or Side Placket draws
        ' markings to that point instead.
        dpP1.Y = FinLength + 2

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                If modStructures.udtStyleText.UStyle = "Side Placket" Then
                    modMarkings.DrawMarkings(BArmDepth, dpP1)
                Else
                    modFunctionCalls.AddLineBP(BArmDepth, dpP1)
                End If
        End Select

        dpP0.X = -modGlobals.gdBodyWidth
        dpP0.Y = FinLength - modStructures.udtSetting.FrontHemDepth
        dpP1.X = -(modGlobals.gdBodyWidth - (BChest / 3))
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' C is the midpoint of a point 0.5 past the side hem toward center back at FinLength + 2
        ' and the one-third point at FinLength - FrontHemDepth. With gdBodyWidth 20, BChest 12,
        ' BSideHem.X -11 and FrontHemDepth 2, those are (-11.5, FinLength + 2) and (-16, FinLength
        ' - 2), so C is (-13.75, FinLength).
        dpP0.X = BSideHem.X - 0.5
        dpP0.Y = FinLength + 2
        dpP1.X = -(modGlobals.gdBodyWidth - (BChest / 3))
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        modCalculations.LocateMid(dpP0, dpP1, P0)

        dpP0.X = BSideHem.X
        dpP0.Y = FinLength + 2
        dpP1.X = BSideHem.X - 0.5
        dpP1.Y = FinLength + 2
        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        dpP0.X = -(modGlobals.gdBodyWidth - (BChest / 3))
        dpP0.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        dpP1.X = -(modGlobals.gdBodyWidth - ((BChest / 3) + 0.25))
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth
        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        ' The center-back mark runs from FinLength past the hem by a further SeamAll, to FinLength
        ' - FrontHemDepth - SeamAll.
        dpP0.X = -modGlobals.gdBodyWidth
        dpP0.Y = FinLength

        dpP1.X = -modGlobals.gdBodyWidth
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth - modStructures.udtSetting.SeamAll
        modMarkings.DrawCB(dpP0, dpP1)

        ' The reset puts the vent's hem height at FinLength + 2; the vent uses BSideHip as
        ' SheathStraightSkirtSidePleatBack last set it.
        BSideHem.Y = FinLength + 2
        If modStructures.udtStyleText.UStyle = "Side Placket" Then
            modMarkings.DrawBackSideVent(BSideHem.Y, BArmDepth, BSideHip, BSideHem, 104, modLayerConstants.colUBack)
        End If
    End Sub

    ''' <summary>
    ''' Gored shirt-tail front: FinLength is reduced by CfExtension, straight dart legs
    ''' (NumFTorsoDarts is not tested) meet at the dart point on that level, the center panel gets a
    ''' level hem on layer 100, and the side panel on layer 102 gets two arcs meeting midway between
    ''' the dart point and the side hem at FinLength + 2.
    ''' </summary>
    Friend Sub GoredShirtTailFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        FinLength = FinLength - modStructures.udtSetting.CfExtension
        dDartWidth = modDartCalculations.GetFrontDartWidth()

        WaistRightDart.X = -(modStructures.udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modStructures.udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -modStructures.udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength

        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        modFunctionCalls.AddLineBP(LDartPoint, WaistRightDart)
        modMarkings.FilledRectangleMarking(WaistRightDart)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FinLength
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        modGlobals.gActiveCAD.SetLayer(-1, 102)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        modFunctionCalls.AddLineBP(LDartPoint, WaistLeftDart)
        modMarkings.FilledRectangleMarking(WaistLeftDart)
        FSideHem.X = -FHip
        FSideHem.Y = FinLength + 2
        ' The tummy adjustment uses gdFSideseamLength - 2, as in ShirtTailFront, because the side
        ' hem was set 2 off FinLength.
        If modStructures.udtSetting.TummyAdj > 0 Then
            LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
            modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
            modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength - 2, FSideHem)
        End If

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
        End Select

        dpP0.X = LDartPoint.X
        dpP0.Y = FinLength
        ' P2 is the midpoint of the dart point and the side hem: with the dart at X -4 and the
        ' side at X -10 it is X -7, FinLength + 1. The arcs meet there, each with a guide 0.25
        ' from its outer end toward the other.
        modCalculations.LocateMid(dpP0, FSideHem, P2)
        dpP1.X = LDartPoint.X - 0.25
        dpP1.Y = FinLength

        modFunctionCalls.AddArcBP(P2, dpP1, LDartPoint)

        dpP0.X = FSideHem.X + 0.25
        dpP0.Y = FSideHem.Y
        modFunctionCalls.AddArcBP(FSideHem, dpP0, P2)

    End Sub

    ''' <summary>
    ''' Gored shirt-tail back: unlike ShirtTailBack, FinLength is not reduced by CbExtension. The
    ''' center panel on layer 104 has a level hem at FinLength - FrontHemDepth, and the side panel
    ''' on layer 105 arcs from the side hem at FinLength + 2 to the dart point through a midpoint C.
    ''' </summary>
    Friend Sub GoredShirtTailBack(BArmDepth As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        dDartWidth = modDartCalculations.GetBackDartWidth()

        WaistRightDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition + dDartWidth))
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modGlobals.gdBodyWidth - (modStructures.udtSetting.BTorsoDartPosition - dDartWidth))
        WaistLeftDart.Y = 0

        LDartPoint.X = -(modGlobals.gdBodyWidth - modStructures.udtSetting.BTorsoDartPosition)
        ' The gored back dart point sits FrontHemDepth below FinLength, level with the
        ' center back hem.
        LDartPoint.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        modGlobals.gActiveCAD.SetLayer(-1, 104)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        modFunctionCalls.AddLineBP(WaistLeftDart, LDartPoint)
        modMarkings.FilledRectangleMarking(WaistLeftDart)
        dpP0.X = -modGlobals.gdBodyWidth
        dpP0.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        modFunctionCalls.AddLineBP(dpP0, LDartPoint)

        dpP0.X = -modGlobals.gdBodyWidth
        dpP0.Y = FinLength

        dpP1.X = -modGlobals.gdBodyWidth
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth - modStructures.udtSetting.SeamAll
        ' As in ShirtTailBack, the center-back mark runs from FinLength to FinLength -
        ' FrontHemDepth - SeamAll.
        modMarkings.DrawCB(dpP0, dpP1)

        modGlobals.gActiveCAD.SetLayer(-1, 105)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        modFunctionCalls.AddLineBP(WaistRightDart, LDartPoint)
        modMarkings.FilledRectangleMarking(WaistRightDart)

        BSideHem.X = -(modGlobals.gdBodyWidth - BHip)
        BSideHem.Y = FinLength + 2
        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                modFunctionCalls.AddLineBP(BArmDepth, BSideHem)
        End Select

        ' C is the midpoint of a point 0.5 past the side hem toward center back at FinLength + 2
        ' and the dart point: with the side at X -11, the dart at X -16 and FrontHemDepth 2 it is
        ' (-13.75, FinLength). The arcs meet there, one from the side hem and one from the dart
        ' point with a guide 0.25 toward the side.
        dpP0.X = BSideHem.X - 0.5
        dpP0.Y = FinLength + 2
        dpP1.X = LDartPoint.X
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth
        modCalculations.LocateMid(dpP0, dpP1, P0)

        dpP0.X = BSideHem.X
        dpP0.Y = FinLength + 2
        dpP1.X = BSideHem.X - 0.5
        dpP1.Y = FinLength + 2

        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        dpP0.X = LDartPoint.X
        dpP0.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = FinLength - modStructures.udtSetting.FrontHemDepth

        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

    End Sub

    ''' <summary>
    ''' Weskit front on layer 100: the hem turns at FinLength - 1.5 below the front torso dart
    ''' position, with a line to center front and an arc to the side hem; the side hem takes the
    ''' usual tummy adjustment, and Side Placket adds markings and a vent.
    ''' </summary>
    Friend Sub WeskitHemlineFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        modDartCalculations.GetHip(FHip, BHip)
        FSideHem.X = -FHip
        FSideHem.Y = FinLength
        If modStructures.udtSetting.TummyAdj > 0 Then
            LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
            modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)

            modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
        End If

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                If modStructures.udtStyleText.UStyle = "Side Placket" Then
                    modMarkings.DrawMarkings(FArmDepth, FSideHem)
                Else
                    modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
                End If
        End Select

        ' With FTorsoDartPosition 4 the turn sits at X -4 and the arc guide at (-4.25, FinLength -
        ' 1.375): 0.25 toward the side and 0.125 toward FinLength, so the arc leaves the turn with
        ' a slope of 0.5.
        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5

        dpP1.X = 0
        dpP1.Y = FinLength

        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5

        dpP1.X = -(modStructures.udtSetting.FTorsoDartPosition + 0.25)
        dpP1.Y = FinLength - 1.375
        modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)
        If modStructures.udtStyleText.UStyle = "Side Placket" Then
            ' The vent uses FSideHip as SheathStraightSkirtSidePleatFront last set it.
            modMarkings.DrawFrontSideVent(FSideHem.Y, FArmDepth, FSideHip, FSideHem, 100, modLayerConstants.colUFront)
        End If
    End Sub

    ''' <summary>
    ''' Gored weskit front: both dart legs run straight from the waist to the weskit turn at
    ''' (-FTorsoDartPosition, FinLength - 1.5) rather than to LDartPoint. The center panel on layer
    ''' 100 adds a line to center front at FinLength - CfExtension, and the side panel on layer 102
    ''' adds the arc to the side hem.
    ''' </summary>
    Friend Sub WeskitGoredHemlineFront(FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d)
        modGarmentLengths.GetShirtFinLength(FinLength, HemAllowance)
        modDartCalculations.GetHip(FHip, BHip)
        ' HemAllowance becomes SeamAll, and the module field keeps that value after this method
        ' returns.
        HemAllowance = modStructures.udtSetting.SeamAll
        FSideHem.X = -FHip
        FSideHem.Y = FinLength

        dDartWidth = modDartCalculations.GetFrontDartWidth()
        WaistRightDart.X = -(modStructures.udtSetting.FTorsoDartPosition - dDartWidth)
        WaistRightDart.Y = 0
        WaistLeftDart.X = -(modStructures.udtSetting.FTorsoDartPosition + dDartWidth)
        WaistLeftDart.Y = 0

        LDartPoint.X = -modStructures.udtSetting.FTorsoDartPosition
        LDartPoint.Y = FinLength - modStructures.udtSetting.CfExtension

        modGlobals.gActiveCAD.SetLayer(-1, 100)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        modFunctionCalls.AddLineBP(dpP0, WaistRightDart)
        modMarkings.FilledRectangleMarking(WaistRightDart)
        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5

        dpP1.X = 0
        dpP1.Y = FinLength - modStructures.udtSetting.CfExtension
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        modGlobals.gActiveCAD.SetLayer(-1, 102)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        modFunctionCalls.AddLineBP(dpP0, WaistLeftDart)
        modMarkings.FilledRectangleMarking(WaistLeftDart)
        If modStructures.udtSetting.TummyAdj > 0 Then
            LegLength = modCalculations.LINELENGTH(ArmscyeTop, FSideHem)
            modCalculations.LinePt(ArmscyeTop, FSideHem, LegLength, -modGlobals.gdTummyAdjAngle, FSideHem)
            modCalculations.Locate(FArmDepth, FSideHem, modGlobals.gdFSideseamLength, FSideHem)
        End If

        Select Case modStructures.udtStyle.WaistFit
            Case Is = 3
                modFunctionCalls.AddLineBP(FArmDepth, FSideHem)
        End Select

        ' The side panel arc uses the same turn point and guide as WeskitHemlineFront, ending at
        ' the tummy-adjusted side hem.
        dpP0.X = -modStructures.udtSetting.FTorsoDartPosition
        dpP0.Y = FinLength - 1.5
        dpP1.X = -(modStructures.udtSetting.FTorsoDartPosition + 0.25)
        dpP1.Y = FinLength - 1.375
        modFunctionCalls.AddArcBP(dpP0, dpP1, FSideHem)

    End Sub

    ''' <summary>
    ''' Draws hem-allowance outlines for a back divided at BCenterHem, with HemWidth as the depth
    ''' instead of HemAllowance. The center-back panel's outline goes on layer 104 and the side
    ''' panel's on layer 105, and the side part is skipped when CbExtension is nonzero. The three
    ''' ByRef points are only read.
    ''' </summary>
    Friend Sub DrawStraightActionPleatBackHemline(ByRef CbHem As modStructures.Point2d, ByRef BSideHem As modStructures.Point2d, ByRef BCenterHem As modStructures.Point2d)
        Dim HemDepth As Double, SeamAllow As Double
        SeamAllow = modStructures.udtSetting.SeamAll

        modGlobals.gActiveCAD.SetLayer(-1, 104)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        HemDepth = modStructures.udtSetting.HemWidth
        ' The center-back panel allowance is a vertical SeamAll from BCenterHem toward the side,
        ' then a turn-back line HemWidth from CbHem's Y to center back; with BCenterHem.X -16 and
        ' SeamAll 0.625 the vertical sits at X -15.375.
        dpP0.X = BCenterHem.X + modStructures.udtSetting.SeamAll
        dpP0.Y = BCenterHem.Y

        dpP1.X = BCenterHem.X + modStructures.udtSetting.SeamAll
        dpP1.Y = BCenterHem.Y - HemDepth
        modMarkings.DrawHemline(dpP0, dpP1)

        dpP0.X = BCenterHem.X + modStructures.udtSetting.SeamAll
        dpP0.Y = CbHem.Y - HemDepth

        dpP1.X = CbHem.X
        dpP1.Y = CbHem.Y - HemDepth
        modMarkings.DrawHemline(dpP0, dpP1)

        modGlobals.gActiveCAD.SetLayer(-1, 105)
        modGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        ' The exit comes after the switch, so layer 105 and its color stay active for the caller
        ' either way.
        If modStructures.udtSetting.CbExtension <> 0 Then Exit Sub

        ' The side panel outline is a vertical SeamAll past the side hem toward center back, a
        ' vertical SeamAll from BCenterHem toward center back, and a turn-back line between them
        ' HemWidth from BSideHem's Y.
        dpP0.X = BSideHem.X + SeamAllow
        dpP0.Y = BSideHem.Y

        dpP1.X = BSideHem.X + SeamAllow
        dpP1.Y = BSideHem.Y - HemDepth
        modMarkings.DrawHemline(dpP0, dpP1)

        dpP0.X = BCenterHem.X - modStructures.udtSetting.SeamAll
        dpP0.Y = BSideHem.Y

        dpP1.X = BCenterHem.X - modStructures.udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemDepth
        modMarkings.DrawHemline(dpP0, dpP1)

        dpP0.X = BCenterHem.X - modStructures.udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - HemDepth

        dpP1.X = BSideHem.X + SeamAllow
        dpP1.Y = BSideHem.Y - HemDepth
        modMarkings.DrawHemline(dpP0, dpP1)
    End Sub

End Module
