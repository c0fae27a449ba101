#Region " Imports "

Option Strict On

#End Region

''' <summary>
''' The routines keep no state of their own, apart from GetGSHem setting gbGSIsSeamHem, so calling a
''' routine twice on the same state appends its steps twice.
''' </summary>
Friend Module modGSNavigation

#Region " Methods to Build Closure Steps for Guide Sheet "

    ''' <summary>
    ''' Adds the upper-body closure steps, with one path for the exact UStyle text "Jeans" and
    ''' another for every other style. Nothing removes repeats, so one call can list "Sew Upper
    ''' Center Seams" more than once. For example, under a ProgramFlag other than 6, UClosure 3 with
    ''' ZipperType 1 and CbBackStyle 2 adds it once in the zipper checks and again in the
    ''' CbBackStyle check.
    ''' </summary>
    Friend Sub GetGSClosures()

        Select Case modStructures.udtStyleText.UStyle
            Case "Jeans"
                ' For Jeans with UClosure 3 the waistband step comes before the collar step and
                ' the zipper step comes after it. CollarStyle 5 gives three steps (waistband for
                ' zipper, collar, jacket zipper), while CollarStyle 0 or 23 gives only the
                ' waistband and zipper steps.
                Select Case modStructures.udtStyle.UClosure
                    Case 3
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Jeans Jacket Waistband for Zipper"

                        ' CollarStyle 23 is kept out of the collar step on both Jeans branches;
                        ' GetGSCollars gives 23 a "Sew Bound Neckline" step instead.
                        If modStructures.udtStyle.CollarStyle > 0 And modStructures.udtStyle.CollarStyle <> 23 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Collar"
                        End If

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Jeans Jacket Zipper"
                    Case Else
                        If modStructures.udtStyle.CollarStyle > 0 And modStructures.udtStyle.CollarStyle <> 23 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Collar"
                        End If

                        ' CollarStyles 9, 10, 11, 23, 28 and 100 get no neckline step here, which
                        ' is the same list GetGSNecklines skips. Trace: UClosure 4, CollarStyle 0
                        ' and CollarBand False give no collar step (0 fails the > 0 test), then
                        ' "Sew Neckline", then "Sew Jacket Waistband" from the Select below.
                        Select Case modStructures.udtStyle.CollarStyle
                            Case 9, 10, 11, 23, 28, 100
                            ' nothing
                            Case Else
                                If modStructures.udtStyle.CollarBand = False Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Neckline"
                                End If
                        End Select
                End Select

                ' Runs after either UClosure branch above. UClosure 3 matches none of these cases,
                ' so the Jeans zipper path ends with the jacket zipper step.
                Select Case modStructures.udtStyle.UClosure
                    Case 1, 2, 4, 5
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Jacket Waistband"
                    Case 14
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Front Opening"
                End Select

            Case Else
                ' ProgramFlag 6 bases the zipper steps on UClosure 3 or 6 alone, while every other
                ' flag uses UClosure 3 or BClosure 1. The back-closure, neckline and placket
                ' checks after this Select run under both.
                Select Case modStructures.udtGlobal.ProgramFlag
                    Case 6
                        ''''''''' Upper Closure '''''''''
                        If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.UClosure = 6 Then
                            ' ZipperType 2 or 3 drops the center seam and placket steps but not
                            ' the zipper step below. Example: UClosure 6, ZipperType 1 and
                            ' gbSmallPatterns True give center seams, inseam placket, then insert
                            ' zipper.
                            If modStructures.udtSetting.ZipperType <> 2 And modStructures.udtSetting.ZipperType <> 3 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"

                                If gbSmallPatterns = True Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Inseam Placket"
                                End If
                            End If
                        End If

                        If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.UClosure = 6 Then
                            ''''''''' Lower Closure '''''''''
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If

                        ' The comparison runs left to right, so this is (giGarmentType = 5) =
                        ' True, the same test as giGarmentType = 5. For that garment type the
                        ' center seams are added even without UClosure 3 or 6.
                        If giGarmentType = 5 = True Then
                            If modStructures.udtStyle.UClosure <> 3 And modStructures.udtStyle.UClosure <> 6 Then
                                ''''''''' Upper Closure '''''''''
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"

                                If gbSmallPatterns = True Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Inseam Placket"
                                End If
                            End If
                        End If
                    Case Else
                        ' ZipperType 2 or 3 again drops only the center seam step, not the zipper
                        ' step that follows.
                        If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.BClosure = 1 Then
                            If modStructures.udtSetting.ZipperType <> 2 And modStructures.udtSetting.ZipperType <> 3 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                            End If
                        End If

                        ' HemlineTreatment 0 or 100 always adds the zipper here. Any other value
                        ' skips it when ZipperType is 3, and for a positive treatment other than
                        ' 100 GetGSHem adds "Sew Insert Zipper" after the hemline treatment step
                        ' instead. The zipper step therefore moves later in the list rather than
                        ' being lost.
                        Select Case modStructures.udtStyle.HemlineTreatment
                            Case 0, 100
                                If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.BClosure = 1 Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                                End If
                            Case Else
                                If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.BClosure = 1 Then
                                    If modStructures.udtSetting.ZipperType <> 3 Then
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                                    End If
                                End If
                        End Select

                        ' Complements the zipper test above: for garment type 5, a style with
                        ' neither UClosure 3 nor BClosure 1 still gets the center seams step.
                        If giGarmentType = 5 Then
                            If modStructures.udtStyle.UClosure <> 3 And modStructures.udtStyle.BClosure <> 1 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                            End If
                        End If
                End Select

                ' Runs for every non-Jeans style whatever the ProgramFlag, after the flag-specific
                ' zipper steps.
                If modStructures.udtStyle.CbBackStyle = 2 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                End If

                ''''''''' Back Drop Closure All Garments '''''''''
                If modStructures.udtStyle.BClosure = 2 Then
                    ' BClosure 2 and 5 each add one step and exclude each other; any other
                    ' BClosure, including 1, adds nothing here.
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Neck Gusset"
                ElseIf modStructures.udtStyle.BClosure = 5 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Center Placket"
                End If

                ''''''''' Upper Closure '''''''''
                Select Case modStructures.udtStyle.FNeckline
                    ' Only FNeckline 19 or 100 paired with UClosure 0 or 7 adds center seams here.
                    ' The placket and zipper for UClosure 7 come later, from GetGSSideseams.
                    Case 19, 100
                        Select Case modStructures.udtStyle.UClosure
                            Case 0, 7
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End Select
                End Select

                ' ProgramFlag 4 can only hold on the non-6 branch, so this adds center seams for
                ' BNeckline 100 with no back closure under that flag.
                If modStructures.udtStyle.BNeckline = 100 Then
                    If modStructures.udtGlobal.ProgramFlag = 4 Then
                        If modStructures.udtStyle.BClosure = 0 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Upper Center Seams"
                        End If
                    End If
                End If

                ' UClosure 5, 4 and 14 each add one front-opening step at the end, so it follows
                ' any center seam steps above; 14 gives the same step as on the Jeans path.
                Select Case modStructures.udtStyle.UClosure
                    Case 5
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Hidden Placket"
                    Case 4
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Button Placket"
                    Case 14
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Front Opening"
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Sets the order of the lower-body routines: waistline then closure, closure then waistline,
    ''' or waistline and hem with no closure steps. The wrap test reads the text fields and takes
    ''' precedence over the numeric LClosure. There, SkirtWrapShape 100 puts the waist steps first
    ''' and any other shape puts the wrap-front step first. Only LClosure 7 and the Else case call
    ''' GetGSHem, so the wrap path and LClosure 1 or 2 get no hem step from here.
    ''' </summary>
    Friend Sub SetGSLowerClosures()
        If (giGarmentType = 8 And modStructures.udtStyleText.LStyle = "Wrap") Or modStructures.udtStyleText.LClosure = "Wrap Front" Then
            ''''''    DEAL WITH EDGE CASE SKIRT WRAP FRONT STYLE ... NOTE BIZARRE TREATMENT   '''''''
            If modStructures.udtStyle.SkirtWrapShape = 100 Then
                GetGSWaistlines()          ' Lower Waist and Closure
                GetGSLowerClosures()       ' Lower Closure
            Else
                GetGSLowerClosures()       ' Lower Closure
                GetGSWaistlines()          ' Lower Waist and Closure
            End If
        Else
            ' The numeric LClosure chooses only the order here; GetGSLowerClosures then chooses
            ' its steps from the text LClosure and LStyle.
            Select Case modStructures.udtStyle.LClosure
                Case 1
                    GetGSWaistlines()       ' Lower Waist and Closure
                    GetGSLowerClosures()    ' Lower Closure
                Case 2
                    If modStructures.udtStyle.SkirtWrapShape = 100 Then
                        GetGSWaistlines()      ' Lower Waist and Closure
                        GetGSLowerClosures()   ' Lower Closure
                    Else
                        GetGSLowerClosures()   ' Lower Closure
                        GetGSWaistlines()      ' Lower Waist and Closure
                    End If
                Case 7
                    ' LClosure 7 with ZipperType 2 puts a zipper step ahead of the lower-closure
                    ' steps; GetGSLowerClosures itself skips its side-zipper steps for that zipper
                    ' type.
                    If modStructures.udtSetting.ZipperType = 2 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    End If
                    GetGSLowerClosures()    ' Lower Closure
                    GetGSWaistlines()       ' Lower Waist and Closure
                    GetGSHem()              ' Check for Lower Hem
                ' Any other LClosure, including 0, never calls GetGSLowerClosures, so that
                ' routine's zipper and fly steps are reached only through LClosure 1, 2, 7 or the
                ' wrap test.
                Case Else
                    GetGSWaistlines()
                    GetGSHem()                 ' Check for Lower Hem
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Adds skirt closure steps from the text fields. LStyle "Wrap" is tested first and overrides
    ''' LClosure, so "Wrap" with "Back Zipper" gives only "Sew Skirt Wrap Front". Each zipper case
    ''' lists its steps as seam, optional inseam placket, then zipper. An LClosure that matches no
    ''' case adds nothing.
    ''' </summary>
    Friend Sub GetGSLowerClosures()
        If modStructures.udtStyleText.LStyle = "Wrap" Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Skirt Wrap Front"
        Else
            Select Case modStructures.udtStyleText.LClosure
                Case "Button Front", "Button/Snap Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Skirt Button Front"
                Case "Wrap Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Skirt Wrap Front"
                Case "Front Zipper", "Center Front"
                    Select Case modStructures.udtStyleText.LStyle
                        ' Circle and Handkerchief styles get no center front seam step, but the
                        ' placket and zipper steps below still follow.
                        Case "Circle", "Handkerchief"
                        ' do nothing
                        Case Else
                            ' ZipperType 2 drops only the seam step in the front and back cases;
                            ' the zipper step stays.
                            If modStructures.udtSetting.ZipperType <> 2 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Skirt Center Front Seam"
                            End If
                    End Select

                    ' The inseam placket sits between the seam and the zipper whenever
                    ' gbSmallPatterns is True, here and in the back zipper case.
                    If gbSmallPatterns = True Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Inseam Placket"
                    End If

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Case "Back Zipper", "Center Back"
                    Select Case modStructures.udtStyleText.LStyle
                        Case "Circle", "Handkerchief"
                        ' No CB seam
                        Case "Yoked"
                            ' A Yoked skirt with a "Pleated" yoke gets no center back seam step;
                            ' other yokes follow the same ZipperType rule as the default case.
                            If modStructures.udtStyleText.LYoke <> "Pleated" Then
                                If modStructures.udtSetting.ZipperType <> 2 Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Skirt Center Back Seam"
                                End If
                            End If
                        Case Else
                            If modStructures.udtSetting.ZipperType <> 2 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Skirt Center Back Seam"
                            End If
                    End Select

                    If gbSmallPatterns = True Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Inseam Placket"
                    End If

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Case "Side Zipper", "Side Seam"
                    ' Both text tests must match to skip. GetGSSideseams adds "Sew Inset Panel
                    ' Skirt" for this pair, but only when giGarmentType is 3.
                    If modStructures.udtStyleText.LStyle = "Inset Hem" And modStructures.udtStyleText.InsetPleats = "Side Panel" Then
                        'Do nothing Will get Inset Hem in seamline construction
                    Else
                        ' Unlike the front and back cases, ZipperType 2 here removes the placket
                        ' and zipper steps as well, leaving the side closure with no steps.
                        If modStructures.udtSetting.ZipperType <> 2 Then
                            If gbSmallPatterns = True Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Inseam Placket"
                            End If

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    End If
                Case "Zipper Fly", "Fly Front"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"
                ' Button Fly is the only case that also adds the buttons and buttonholes step.
                Case "Button Fly"
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Button Fly"

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Buttons and Buttonholes"
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds pant closure steps in three passes. Styles in the first list return with nothing,
    ''' "Briefs" and "Wrap Over" return after their own steps, and every other style is handled by
    ''' LClosure. No ZipperType test is made anywhere in this routine. Example: "Briefs" with "Side
    ''' Zipper" adds only "Sew Insert Zipper" and no center seams, while "Wrap Over" adds center
    ''' seams whatever LClosure is.
    ''' </summary>
    Friend Sub GetGSPantClosures()
        Select Case modStructures.udtStyleText.LStyle
            Case "Dojo Pants", "Leggings", "Pajamas", "Tights", "Wrap Pants"
                Exit Sub
        End Select

        Select Case modStructures.udtStyleText.LStyle
            Case "Briefs"
                Select Case modStructures.udtStyleText.LClosure
                    Case "Front Zipper", "Back Zipper", "Side Zipper", "Center Back", "Center Front", "Side Seam"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper"
                    Case "Zipper Fly", "Fly Front"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"
                    Case "Button Fly"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Insert Button Fly"
                    Case Else
                End Select
                Exit Sub
            Case "Wrap Over"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"
                Exit Sub
            Case Else
        End Select

        ' Nearly every closure begins with "Sew Pant Center Seams"; an LClosure matching no case
        ' adds no step, not even the seams.
        Select Case modStructures.udtStyleText.LClosure
            Case "No Closure"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"
            Case "Front Zipper", "Back Zipper", "Center Front", "Center Back"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                ' As in the skirt routine, the placket goes between the seams and the zipper only
                ' when gbSmallPatterns is True.
                If gbSmallPatterns = True Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Inseam Placket"
                End If

                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Insert Zipper"
            Case "Side Gusset", "Side Button"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"
            ' Side closures add only the center seams and never a zipper step. Both tests must
            ' differ for the step, so "Culottes" or LDarts "Box Pleats" alone leaves this case
            ' empty.
            Case "Side Zipper", "Side Seam"
                If modStructures.udtStyleText.LStyle <> "Culottes" And modStructures.udtStyleText.LDarts <> "Box Pleats" Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Pant Center Seams"
                End If
            ' Fly closures add the center seams and then the fly step, with no separate zipper
            ' step.
            Case "Fly Front", "Zipper Fly"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Insert Zipper Fly"
            Case "Button Fly"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Pant Center Seams"

                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Insert Button Fly"
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Garment type 11 uses the no-facing collar steps, and every other type uses "Sew Collar";
    ''' both give CollarStyle 23 a bound neckline instead. The binding rule runs opposite ways: type
    ''' 11 adds binding for an unlisted style unless UClosure is 4 or 5, while other types add
    ''' binding only for CollarStyle 100 with UClosure 4 or 5. Example: type 11, CollarStyle 7,
    ''' UClosure 3 gives collar then binding.
    ''' </summary>
    Friend Sub GetGSCollars()
        If giGarmentType = 11 Then
            Select Case modStructures.udtStyle.CollarStyle
                Case 23
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Bound Neckline"
                Case 3, 5, 9, 11, 12, 25, 27, 28, 29, 100
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew No Facing Collar"
                Case Else
                    Select Case modStructures.udtStyle.UClosure
                        Case 4, 5
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew No Facing Collar"
                        Case Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew No Facing Collar"

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew No Facing Collar Binding"
                    End Select
            End Select
        Else
            ' CollarStyle 0 is not excluded and falls to Case Else, so it still gets "Sew Collar";
            ' only 18, 19 and 20 add nothing.
            Select Case modStructures.udtStyle.CollarStyle
                Case 18, 19, 20
                Case 23
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Bound Neckline"
                Case 100
                    ' Example: CollarStyle 100 with UClosure 3 gives only "Sew Collar", while
                    ' UClosure 4 adds the binding after it.
                    Select Case modStructures.udtStyle.UClosure
                        Case 4, 5
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Collar"

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Collar Binding"
                        Case Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Collar"
                    End Select
                Case Else
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Collar"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds hem steps: garment types 5 and 6 read PantsHemline, and every other type reads
    ''' HemlineTreatment and HemShape. A positive HemlineTreatment wins over the hem shape, which is
    ''' read only when the treatment is 0 or less. Where no fixed rule applies, gbGSIsSeamHem
    ''' chooses a clean finish hem over a folded one.
    ''' </summary>
    Friend Sub GetGSHem()
        Select Case giGarmentType
            Case 5, 6
                Select Case modStructures.udtStyleText.LStyle
                    Case "Running Shorts"
                        Exit Sub
                    ' Leggings, tights and pajamas get their own hem step whatever PantsHemline
                    ' is.
                    Case "Leggings", "Tights", "Pajamas"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Tights Hem"
                    Case Else
                        If modStructures.udtStyle.PantsHemline > 0 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Hemline Treatment"

                            ' PantsHemline 100 adds a clean finish step after the treatment step,
                            ' so 100 gives two steps and 3 gives one.
                            If modStructures.udtStyle.PantsHemline = 100 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            End If
                        Else
                            If gbGSIsSeamHem = True Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Folded Hem"
                            End If
                        End If
                End Select

            Case Else
                Select Case modStructures.udtStyleText.LStyle
                    ' Bubble adds its step only for garment type 3 but returns for every type, so
                    ' no hem step follows it; Sarong returns with nothing added.
                    Case "Bubble"
                        If giGarmentType = 3 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Bubble Skirt"
                        End If
                        Exit Sub
                    Case "Sarong"
                        Exit Sub
                    Case "Scarf Hem"
                        ' Nothing here sets the flag back to False, so it stays True after this
                        ' call. It makes the straight-hem default below, and any later reader of
                        ' the same flag, choose the clean finish hem.
                        gbGSIsSeamHem = True
                    Case Else
                End Select

                If modStructures.udtStyle.HemlineTreatment = 100 Then   ' Treatment 100 = Footies
                    ' Tested before the general positive test, so treatment 100 adds only the
                    ' footies step and returns; the treatment, zipper and hem-shape steps below
                    ' never run for it.
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Footies"
                    Exit Sub
                End If

                If modStructures.udtStyle.HemlineTreatment > 0 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Hemline Treatment"

                    If modStructures.udtStyle.HemlineTreatment = 100 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                    End If

                    ' Matches GetGSClosures, which leaves out this zipper step for ZipperType 3
                    ' when a treatment is set; adding it here places the zipper after the
                    ' treatment step.
                    If modStructures.udtStyle.UClosure = 3 Or modStructures.udtStyle.BClosure = 1 Then
                        If modStructures.udtSetting.ZipperType = 3 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    End If

                Else
                    ''''''''' Hem Shape '''''''''
                    If modStructures.udtStyle.HemShape = 100 Then
                        ' HemShape 100 is tested before the Select, so it gets both the fishtail
                        ' step and the clean finish step.
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Fishtail Hem"

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                    Else
                        Select Case modStructures.udtStyle.HemShape
                            Case 2
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                            Case 4 ' Front Round Hem
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Hem Round Front"
                            Case 5 ' Side Round 
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Hem Round Side"
                            Case 3, 100 'Weskit
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Hem Weskit"
                            Case 1 ' Straight Hem
                                ' A straight hem depends on the lower style. Tiered, flounced and
                                ' eight-panel styles get no hem step, and Yoked chooses by yoke
                                ' shape. The shaped styles listed always get a clean finish, and
                                ' all others follow gbGSIsSeamHem. Example: HemShape 1 with "Scarf
                                ' Hem" gets a clean finish because the Select above set the flag.
                                Select Case modStructures.udtStyleText.LStyle
                                    Case "Tiered", "Flounced", "Eight Panel"
                                    ' Tiered hemline has ruffles (always treatment 1) => use hemline treatment
                                    Case "Yoked"
                                        If modStructures.udtStyleText.LYoke = "Circle" Or modStructures.udtStyleText.LYoke = "Handkerchief" Then   'Funky Ruffle
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                        Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Folded Hem"
                                        End If
                                    Case "Slinky", "Panel", "Handkerchief", "Circle", "Chevron"
                                        'Funky Hems that can be clean-finished with no fabric change => hard coded
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                    Case Else
                                        If gbGSIsSeamHem = True Then
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Clean Finish Hem"
                                        Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Folded Hem"
                                        End If
                                End Select
                            ' HemShape 0 or any unlisted value adds no hem step.
                            Case Else
                        End Select
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Adds at most one neckline step. A style listed with no body and no Exit, such as
    ''' "Strapless", continues to the garment-type checks like any other style. Bandeau and Scarf
    ''' Wrap return after a clean finish step.
    ''' </summary>
    Friend Sub GetGSNecklines()
        If modStructures.udtStyle.PanelStyle = 100 Then Exit Sub

        If modStructures.udtStyle.PanelStyle = 100 And modStructures.udtStyleText.InsetPanel = "Front" Then
            Exit Sub
        End If

        Select Case modStructures.udtStyleText.UStyle
            Case "Strapless", "Sari Blouse Strapless"
            Case "Bandeau", "Scarf Wrap"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                Exit Sub
            Case Else
        End Select

        Select Case giGarmentType
            ' Garment type 11 adds a clean finish only when CollarStyle is 0 and then returns, so
            ' the UClosure rules below never apply to it.
            Case Is = 11
                If modStructures.udtStyle.CollarStyle = 0 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                End If
                Exit Sub

            Case Else
                ' UClosure 4 with no collar band and CollarStyle 0 or less gets a clean finish.
                ' Otherwise UClosure 4 or 5 adds no neckline step; for example, UClosure 4 with
                ' CollarBand True and CollarStyle 0 passes the list below, fails the UClosure test
                ' and adds nothing.
                If modStructures.udtStyle.UClosure = 4 And modStructures.udtStyle.CollarBand = False And modStructures.udtStyle.CollarStyle < 1 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Clean Finish Neckline"
                Else
                    Select Case modStructures.udtStyle.CollarStyle
                        Case 9, 10, 11, 23, 28, 100  ' called during sew collar steps 
                        Case Else
                            If modStructures.udtStyle.UClosure <> 4 And modStructures.udtStyle.UClosure <> 5 Then
                                Select Case modStructures.udtStyleText.UStyle
                                    ' An empty UStyle gets a bound neckline when SleeveStyle is
                                    ' positive and the plain neckline otherwise; any named style
                                    ' always gets the plain neckline.
                                    Case String.Empty
                                        If modStructures.udtStyle.SleeveStyle > 0 Then
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Bound Neckline"
                                        Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Neckline"
                                        End If
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Neckline"
                                End Select
                            End If
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Adds the side seam or sleeve seam step, then the casing, zipper and inset-panel steps that
    ''' must follow it. The listed upper styles, "Panel Shirt", FDarts 100 and a Draped garment type
    ''' 3 return before any of these, so they lose the later steps too. With a sleeve style set and
    ''' gbShirtSleeve True, the sleeve seam replaces the side seam. GetGSSleeves then adds only
    ''' cuffs for that case, except for Jeans.
    ''' </summary>
    Friend Sub GetGSSideseams()
        Select Case modStructures.udtStyleText.UStyle
            Case "Diamond Insets", "Kimono Yoke with Pleats", "Oversized Kimono", "Princess Pleats", "Square Hemline Top", "Teardrop Insets"
                Exit Sub
            Case Else
        End Select

        If modStructures.udtStyleText.UStyle = "Panel Shirt" Or modStructures.udtStyle.FDarts = 100 Then
            Exit Sub
        End If

        If giGarmentType = 3 And modStructures.udtStyleText.LStyle = "Draped" Then
            Exit Sub
        End If

        If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Sleeve Seam"
        Else
            Select Case modStructures.udtStyleText.UStyle
                Case "Dolman", "Kimono", "Warm Up"
                    ' Dolman, Kimono and Warm Up use the gusset step in place of side seams only
                    ' for KimonoStyle 2; any other value gives plain side seams.
                    If modStructures.udtStyle.KimonoStyle = 2 Then  ' Cutaway gusset
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Dolman Gusset"
                    Else
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Sideseams"
                    End If
                Case Else
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Sideseams"
            End Select
        End If

        If modStructures.udtStyle.Casing = True Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Waist Casing"
        End If

        ' UClosure 7 gets its placket and zipper here, after the seams and any casing.
        ' GetGSClosures adds no zipper step for that closure.
        If modStructures.udtStyle.UClosure = 7 Then
            If gbSmallPatterns = True Then
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Inseam Placket"
            End If

            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Insert Zipper"
        End If

        ''''''''' Inset Hem ... after sew side seam instruction '''''''
        If giGarmentType = 3 And modStructures.udtStyleText.LStyle = "Inset Hem" Then
            ' Requires garment type 3 and LStyle "Inset Hem" as well. GetGSLowerClosures skips its
            ' side zipper for the same LStyle and InsetPleats pair, whatever the garment type.
            If modStructures.udtStyleText.InsetPleats = "Side Panel" Then
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Inset Panel Skirt"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds sleeve, cuff or armhole steps, or nothing when gbComboFacing is True or the upper style
    ''' is one of the strap styles listed. Jeans adds its own sleeve seam here, while other
    ''' shirt-sleeve styles get that seam from GetGSSideseams and only their cuffs here. SleeveStyle
    ''' 0 adds a clean finish armhole step in place of sleeves.
    ''' </summary>
    Friend Sub GetGSSleeves()
        If gbComboFacing = True Then
            Exit Sub
        End If

        Select Case modStructures.udtStyleText.UStyle
            Case "Ballet", "Bandeau", "Halter", "Sundress", "Spaghetti Strap", "Strapless", "Strapped"
                Exit Sub
            Case "Jeans"
                ' Jeans with shirt sleeves get the seam and, when SleeveCuff is positive, cuffs.
                ' Jeans with SleeveStyle 0 match neither branch and add nothing, since this path
                ' has no armhole step.
                If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Sleeve Seam"

                    If modStructures.udtStyle.SleeveCuff > 0 Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Sleeve Cuffs"
                    End If
                Else
                    If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = False Then
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Sleeves"
                    End If
                End If
                Exit Sub

            Case Else
                Select Case modStructures.udtStyle.SleeveStyle
                    Case 0
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Clean Finish Armholes"
                    ' Sleeve styles 12, 13, 16 and 100 add no step here; Case Is = 12 is the same
                    ' test as Case 12.
                    Case Is = 12, 13, 16, 100
                    Case 15
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Bound Armholes"
                    Case 1
                        ' SleeveStyle 1 gets bound armholes in place of sleeves when FNeckline is
                        ' 100.
                        Select Case modStructures.udtStyle.FNeckline
                            Case 100  ' Bound neckline so adding armholes here
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Bound Armholes"
                            Case Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Sleeves"
                        End Select
                    Case Else
                        ' SleeveStyle here is nonzero and not one of the listed values, so a
                        ' negative value fails the first test: with gbShirtSleeve True it then
                        ' adds nothing, and with False it adds "Sew Sleeves". Example: SleeveStyle
                        ' 4, shirt sleeve, SleeveCuff 0 adds no step.
                        If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
                            If modStructures.udtStyle.SleeveCuff > 0 Then
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Sleeve Cuffs"
                            End If
                        Else
                            If gbShirtSleeve = False Then
                                Select Case modStructures.udtStyle.SleeveStyle
                                    Case 9
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Sleeves - No Vent"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Sleeves"
                                End Select
                            End If
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Adds at most one shoulder or raglan seam step, split by garment type 100, 11 and all others.
    ''' Type 11 reads BodiceStyle for its strap and raglan cases and only then UStyle, while the
    ''' other types read UStyle alone. Wherever UStyle "Leotard" is tested, shoulder seams need a
    ''' sleeve style and gbShirtSleeve True.
    ''' </summary>
    Friend Sub GetGSShoulderSeams()
        ' A Draped garment type 3 returns before the type split, matching the same early return in
        ' GetGSSideseams.
        If giGarmentType = 3 And modStructures.udtStyleText.LStyle = "Draped" Then
            Exit Sub
        End If

        Select Case giGarmentType
            Case 100  ' Sew Dancewear Shoulder Seams

                Select Case modStructures.udtStyleText.UStyle
                    Case "Leotard"
                        If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                        End If
                    Case Else
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                End Select

            Case 11   ' Sew Shirt Shoulder Seams
                ' BodiceStyle is checked before UStyle, so a BodiceStyle of "Raglan" gives raglan
                ' seams even when UStyle is "Leotard".
                Select Case modStructures.udtStyleText.BodiceStyle
                    Case "Bandeau", "Halter", "Spaghetti Strap"
                        Exit Sub
                    Case "Raglan", "Peasant", "Warm Up"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Raglan Seams"
                    Case Else
                        Select Case modStructures.udtStyleText.UStyle
                            Case "Leotard"
                                If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                                End If
                            Case Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                        End Select
                End Select

            Case Else   ' Sew All Other Bodice Shoulder Seams
                Select Case modStructures.udtStyleText.UStyle
                    Case "Kimono Yoke with Pleats", "Oversized Kimono", "Princess Pleats", "Square Hemline Top"
                        Exit Sub
                    Case "Ballet", "Bandeau", "Halter", "Off Shoulder", "Spaghetti Strap", "Strapped", "Strapless", "Sundress", "Skirted Leotard"
                        Exit Sub

                    Case "Raglan", "Peasant", "Warm Up"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Raglan Seams"
                    Case "Leotard"
                        If modStructures.udtStyle.SleeveStyle > 0 And gbShirtSleeve = True Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                        End If
                    Case Else
                        ' Shoulder seams are added unless FNeckline is 100, the value GetGSSleeves
                        ' treats as a bound neckline for SleeveStyle 1.
                        If (modStructures.udtStyle.FNeckline <> 100) And (modStructures.udtStyle.FNeckline <> 100) Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Shoulder Seams"
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Adds waist steps: an optional lining step and belt loops step first, then one waist finish
    ''' chosen by garment type and LWaist. The three LStyles tested first return before lining or
    ''' belt loops. For LWaist 4 or 5, pants (type 6) get "Sew Elastic Back" while other types get
    ''' "Sew Elastic Front Or Back". Drawstring LWaist 7 adds nothing for pants but a drawstring
    ''' step for other types.
    ''' </summary>
    Friend Sub GetGSWaistlines()
        ' Undefined Waistline
        Select Case modStructures.udtStyleText.LStyle
            Case "Paper Bag", "Sarong", "Slash Waist"
                Exit Sub

            Case Else
        End Select

        ' Only Lining 2 adds the lining step, and it is listed before belt loops and the waist
        ' finish.
        If modStructures.udtStyle.Lining = 2 Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Insert Lining"
        End If

        If modStructures.udtStyle.BeltLoops = True Then
            giArrayCounter += 1
            gsStepList(giArrayCounter) = "Sew Belt Loops"
        End If

        ' Defined Waistline
        Select Case giGarmentType
            ' Case Is = 100 is the same test as Case 100; garment type 100 always gets an elastic
            ' waist, whatever LWaist is.
            Case Is = 100
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Elastic Waist"

            Case 6  'Pants
                Select Case modStructures.udtStyleText.LStyle
                    Case "Stretch Yoke", "Yoga Pants"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Waist Yokes"

                    ' Wrap Pants and Dojo Pants add no waist finish, though the lining and belt
                    ' loop steps above may already be listed.
                    Case "Wrap Pants", "Dojo Pants"

                    Case "Sailor"
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Sailor Pants Waist Facing"

                    Case Else
                        ' For pants, an LWaist in no case, including 0, adds no waist finish.
                        Select Case modStructures.udtStyle.LWaist
                            Case 1, 6, 100 'Straight, Yoke or Shaped
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Waistband"
                            ' LWaist 2 on pants gives the button facing only for the two
                            ' button-front closures; "Wrap Front" gets the plain facing here,
                            ' unlike other garment types.
                            Case 2
                                Select Case modStructures.udtStyleText.LClosure
                                    Case "Button Front", "Button/Snap Front"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Button Waist Facing"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waist Facing"
                                End Select
                            Case 3
                                ' LWaist 3 picks the elastic step by style; for example, "Running
                                ' Shorts" gets the knit elastic waistband and unlisted styles get
                                ' the plain elastic waist.
                                Select Case modStructures.udtStyleText.LStyle
                                    Case "Leggings", "Tights", "Pajamas"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Leggings Waist"
                                    Case "Stretch Yoke"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waist Yokes"
                                    Case "Running Shorts"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Knit Elastic Waistband"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Elastic Waist"
                                End Select
                            Case 8 ' Ribbing Waist
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Ribbing Waist"
                            Case 4, 5 ' Elastic Back    
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Elastic Back"
                            Case 9  'Buckle Waist
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Buckle Waistband"
                            Case 10 'Suspenders Waist
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Suspenders Waistband"
                            Case 7 ' Drawstring Waist does not require any waist instructions
                            Case Else
                        End Select

                End Select

            Case Else
                Select Case modStructures.udtStyle.LWaist
                    Case 1, 6, 100 ' Straight, Yoke or Shaped
                        ' For LWaist 1, 6 or 100, a wrap front whose SkirtWrapShape text is
                        ' "Straight" gets the button front waistband and any other shape gets the
                        ' plain waistband. LStyle "Wrap" with a different closure follows the same
                        ' rule, and "Asymmetrical" gets a waist facing.
                        Select Case modStructures.udtStyleText.LClosure
                            Case "Button Front", "Button/Snap Front"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Button Front Waistband"

                            Case "Wrap Front"
                                ' this block of code is used only if the WrapFront closure does not wrap to the back of the garment

                                Select Case modStructures.udtStyleText.SkirtWrapShape
                                    Case "Straight"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waistband"
                                End Select

                            Case Else
                                Select Case modStructures.udtStyleText.LStyle
                                    Case "Wrap"
                                        Select Case modStructures.udtStyleText.SkirtWrapShape
                                            Case "Straight"
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                            Case Else
                                                giArrayCounter += 1
                                                gsStepList(giArrayCounter) = "Sew Waistband"
                                        End Select

                                    Case "Asymmetrical"
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waist Facing"
                                    Case Else
                                        giArrayCounter += 1
                                        gsStepList(giArrayCounter) = "Sew Waistband"
                                End Select

                        End Select
                    Case 9  'Buckle Waist
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Buckle Waistband"
                    Case 10 'Suspenders Waist
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Suspenders Waistband"
                    Case 2
                        ' LWaist 2 on non-pant garments counts "Wrap Front" as a button closure
                        ' for the facing, whatever the wrap shape.
                        Select Case modStructures.udtStyleText.LClosure
                            Case "Button Front", "Wrap Front", "Button/Snap Front"
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Button Waist Facing"
                            Case Else
                                giArrayCounter += 1
                                gsStepList(giArrayCounter) = "Sew Waist Facing"
                        End Select

                    Case 3
                        ' "Pull On" chooses by closure like LWaist 1, but an elastic waistband is
                        ' the default; a wrap front with any shape other than "Straight" also gets
                        ' the elastic waistband. Other styles choose by LStyle instead.
                        If modStructures.udtStyleText.LStyle = "Pull On" Then
                            Select Case modStructures.udtStyleText.LClosure
                                Case "Button Front", "Button/Snap Front"
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                Case "Wrap Front"
                                    Select Case modStructures.udtStyleText.SkirtWrapShape
                                        Case "Straight"
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Button Front Waistband"
                                        Case Else
                                            giArrayCounter += 1
                                            gsStepList(giArrayCounter) = "Sew Elastic Waistband"
                                    End Select
                                Case Else
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Elastic Waistband"
                            End Select
                        Else
                            Select Case modStructures.udtStyleText.LStyle
                                Case "Circle", "Handkerchief"
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Knit Elastic Waistband"
                                Case "Stretch Yoke"
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Waist Yokes"
                                Case Else
                                    giArrayCounter += 1
                                    gsStepList(giArrayCounter) = "Sew Elastic Waist"
                            End Select
                        End If
                    Case 4, 5
                        ' Check to see if Elastic Front or Back is called

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Elastic Front Or Back"

                    Case 7  ' Drawstring Waist
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Drawstring Waist"

                    Case 8 ' Ribbing Waist
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Ribbing Waist"

                    Case Else
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Adds toddler closure steps. "Sundress" and the three one-piece styles return after their own
    ''' UClosure rules, but "Dress Shirt" does not return, so it also gets the general UClosure 3 or
    ''' 6 steps below. Example: "Dress Shirt" with UClosure 3 and ZipperType 1 gives button placket,
    ''' center front seam, insert zipper. ZipperType 2 cuts every zipper case down to the zipper
    ''' step alone, without its center seam.
    ''' </summary>
    Friend Sub GetGSToddlerClosures()
        Select Case modStructures.udtStyleText.UStyle
            Case "Dress Shirt"
                giArrayCounter += 1
                gsStepList(giArrayCounter) = "Sew Button Placket"
            Case "Sundress"
                Select Case modStructures.udtStyle.UClosure
                    ' For a Sundress, UClosure 1 or 100 gives a placket, 3 uses the front seam, 6
                    ' uses the back seam, and any other value adds nothing.
                    Case 1, 100
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Button Placket"
                    Case 3
                        If modStructures.udtSetting.ZipperType = 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Front Seam"

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    Case 6
                        If modStructures.udtSetting.ZipperType = 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Back Seam"

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                End Select
                Exit Sub
            Case "Sleeper", "Jumpsuit", "Playsuit"
                ' The one-piece styles always get a center seams step, except with UClosure 3 or 6
                ' and ZipperType 2. UClosure 1 or 100 adds the placket after the seams.
                Select Case modStructures.udtStyle.UClosure
                    Case 3, 6
                        If modStructures.udtSetting.ZipperType = 2 Then
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        Else
                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Toddler Center Seams"

                            giArrayCounter += 1
                            gsStepList(giArrayCounter) = "Sew Insert Zipper"
                        End If
                    Case 1, 100
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Toddler Center Seams"

                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Button Placket"
                    Case Else
                        giArrayCounter += 1
                        gsStepList(giArrayCounter) = "Sew Toddler Center Seams"
                End Select
                Exit Sub
            Case Else
        End Select

        ' Styles that did not return above get steps only for UClosure 3 (front seam) or 6 (back
        ' seam); any other value adds nothing.
        Select Case modStructures.udtStyle.UClosure
            Case 3
                If modStructures.udtSetting.ZipperType = 2 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Else
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Toddler Center Front Seam"

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End If
            Case 6
                If modStructures.udtSetting.ZipperType = 2 Then
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                Else
                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Toddler Center Back Seam"

                    giArrayCounter += 1
                    gsStepList(giArrayCounter) = "Sew Insert Zipper"
                End If
        End Select
    End Sub

#End Region

End Module
