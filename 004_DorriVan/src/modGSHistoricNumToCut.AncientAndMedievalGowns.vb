' Builds the "Patterns to Cut" section of a historic-pattern page as an HTML bullet list, choosing
' which pattern pieces to list, and how many of each, from the selected style. The single routine
' writes a divider, a heading and an opening list row. It then branches on the style name in
' udtStyleText.UStyle and, inside each branch, on numeric option fields of udtStyle such as
' UClosure, BClosure, NeckFinish, HemlineSweep, SleeveSeam, SleeveCuff and CollarStyle. Each
' listed piece is one AppendBulletItemHTMLArrow call that receives the body text, and the row is
' closed once after the branch. The routine reads shared state (udtStyle, udtStyleText, udtGlobal,
' gdFArmLength, sColSpan) that it never assigns.
Partial Module modGSHistoricNumToCut

#Region "Historic Patterns"
    ''' <summary>
    ''' Fills sBodyText with the cut list for the current style. The method never assigns sBodyText
    ''' itself; it passes the string to each HTML helper, so the text the caller gets back is
    ''' whatever those helpers produce. udtStyle and udtStyleText must already describe the chosen
    ''' garment before the call, because every choice below reads them and nothing here sets them.
    ''' </summary>
    Friend Sub HistoricGetPMB01NumToCut(ByRef sBodyText As String)

        ' InsertImageDivider runs first and takes no body-text argument, so unlike the calls after
        ' it, it does not receive sBodyText from this method.
        InsertImageDivider()
        ' The heading is added before the list row is opened, so it sits above the bullets rather
        ' than inside the list.
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        ' Opens the list row that every item below is appended into, passing sColSpan through
        ' unchanged. This call must stay paired with EndBulletListRowHTML at the end of the
        ' method.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The With block supplies only .UStyle. All the numeric options below are read from
        ' udtStyle, a different variable. The one other text field used, SleeveStyle, is written
        ' out in full as udtStyleText.SleeveStyle.
        With udtStyleText
            ' Branches on the whole style name, with one Case per garment; two names share the
            ' sideless-gown case. A name that matches no Case appends nothing, so the output is
            ' the heading followed by an empty list row. Within each branch, bullets appear in the
            ' order of the calls, so moving a call moves its bullet.
            Select Case .UStyle
                ' Front and back counts follow the closures: a value of 0 means the piece is cut
                ' once on the fold, and any other value, including a negative one, means two
                ' separate pieces. Trace with UClosure 0, BClosure 3 and NeckFinish 1: Front cut 1
                ' on fold, Back cut 2, collar, gusset, sash, then Neck Facing cut 2 on fold.
                Case "Egyptian Sheath"

                    ' UClosure alone picks the front wording; this same 0 versus non-zero test
                    ' recurs in every style that has a closure-dependent front.
                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    ' BClosure decides the back independently of UClosure, so a garment can list a
                    ' folded front with a two-piece back, or the reverse.
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    ' In this style the lace facing depends only on UClosure being 7 or 100.
                    ' NeckFinish is not consulted and BClosure plays no part, which differs from
                    ' the test used by the later styles.
                    If udtStyle.UClosure = 7 Or udtStyle.UClosure = 100 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    ' Collar, gusset and sash are listed for every Egyptian sheath regardless of
                    ' options. The "if desired" wording leaves the choice to the sewer; the code
                    ' does not decide it.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 1 on fold, if desired; Cut 1 interfacing on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Gusset: Cut 2, if desired", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sash: Cut rectangle desired length and width or cut from leather, ribbon, braid, or other trim.", sBodyText)

                    ' Three neck finishes are recognised here. Finish 1 follows the front closure:
                    ' a closed front (UClosure 0) gives 2 facings on fold, and an opened front
                    ' gives 4. Finish 2 always gives 2 on fold, even with a split front. Finish 3
                    ' gives one bias binding. Any other value lists no neck piece at all.
                    Select Case udtStyle.NeckFinish
                        Case 1
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        ' Unlike finish 1, finish 2 ignores UClosure here, so UClosure 5 with
                        ' finish 2 still lists "Cut 2 on fold".
                        Case 2
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Uses the same front and back closure rules as the sheath but has no collar, sash
                ' or lace facing; only the gusset is fixed.
                Case "Roman Dalmatic"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    ' The gusset line is unconditional for this style; no field of udtStyle
                    ' suppresses it.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Gusset: Cut 2, if desired", sBodyText)

                    ' Same three-way neck finish as the Egyptian branch, with finish 2 independent
                    ' of the front closure.
                    Select Case udtStyle.NeckFinish
                        Case 1
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 2
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                    ' Only HemlineSweep 3 adds gores; every other sweep value leaves gores off the
                    ' list. The same single-case test appears in the Romanesque, 11th gown and
                    ' 11th tunic branches.
                    Select Case udtStyle.HemlineSweep
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                    End Select

                ' Matches the Roman branch except for the neck finish, where finishes 1 and 2 are
                ' merged.
                Case "Romanesque Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    AppendBulletItemHTMLArrow(GetArrowColor, "Gusset: Cut 2, if desired", sBodyText)

                    ' Finishes 1 and 2 share one rule here: the count follows UClosure, so
                    ' UClosure 0 gives 2 on fold and any other value gives 4. Finish 3 gives the
                    ' bias binding, and any other value gives nothing.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                    Select Case udtStyle.HemlineSweep
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                    End Select

                ' From here on, most styles test for the lace facing the same way: the neck finish
                ' must not be 1, and either UClosure is 100 or BClosure is 7.
                Case "Byzantine Stola"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    ' Trace: NeckFinish 2 with UClosure 100 gives the lace facing and then Neck
                    ' Facing cut 4. NeckFinish 1 with the same UClosure skips the lace facing but
                    ' still lists the four facings. The two closure tests are joined with Or, so
                    ' either one alone is enough.
                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' The neck facing count depends on UClosure only; BClosure never changes it.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' The eleventh-century gown adds closure-dependent sleeves, a measured gather
                ' template and an optional sleeve binding to the shared front, back, lace and neck
                ' rules.
                Case "11th Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' Only sleeve seam values 8 and 9 list sleeve pieces; with any other value
                    ' this gown has no sleeve bullet at all.
                    Select Case udtStyle.SleeveSeam
                        Case 8, 9
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    End Select

                    ' The template length is gdFArmLength doubled and scaled by udtGlobal.dUnits,
                    ' rounded by CInt, then followed by a space and the lower-cased unit
                    ' abbreviation. Example: gdFArmLength 15.3 and dUnits 1 give 30.6, which CInt
                    ' rounds to 31; with abbreviation "CM" the bullet ends "31 cm". CInt rounds
                    ' halves to the even integer, so 15.25 gives 30.5 and prints 30. A result
                    ' outside the Integer range makes CInt throw.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Armhole Gather Template: Cut 8 - grosgrain or twill tape - " & CInt(gdFArmLength * 2 * udtGlobal.dUnits) & " " & udtGlobal.sUnitsAbr.ToLower & String.Empty, sBodyText)

                    ' The binding depends on the text field SleeveStyle matching "Sleeve 5"
                    ' exactly, not on a numeric option, so any other spelling lists no binding.
                    If udtStyleText.SleeveStyle = "Sleeve 5" Then AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Binding: Cut 2", sBodyText)

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                    Select Case udtStyle.HemlineSweep
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                    End Select

                ' The tunic lists gores before the neck pieces, which is the reverse of the gown
                ' branch, so the bullet order differs between the two.
                Case "11th Tunic"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' HemlineSweep 3 is the only value that adds gores.
                    Select Case udtStyle.HemlineSweep
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                    End Select

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' From this style on, the neck facing is split into separate front and back
                ' bullets. The totals still match the combined form used above: UClosure 0 gives 1
                ' front plus 1 back on fold (2 pieces), and any other UClosure gives 2 plus 2 (4
                ' pieces).
                Case "12th Early Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' As in the 11th gown, sleeves appear only for seam values 8 and 9.
                    Select Case udtStyle.SleeveSeam
                        Case 8, 9
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    End Select

                    ' Both the front and the back facing counts follow UClosure. A back-only
                    ' closure (UClosure 0, BClosure non-zero) therefore still lists the back
                    ' facing cut on the fold.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' This bodice-and-skirt style lists a fixed set of sleeve, skirt, belt and two
                ' gather templates between the closure pieces and the neck finish; none of those
                ' fixed items depends on udtStyle.
                Case "12th Bliaut 1"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' Unlike the 11th gown, sleeves are always listed here, with no SleeveSeam
                    ' test.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 4 or cut 2 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Hip Belt: Cut 2", sBodyText)
                    ' These template counts are fixed text with no computed length, in contrast to
                    ' the 11th gown's template.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Armhole Gather Template: Cut 12 - grosgrain or twill tape", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Hip Gather Template: Cut 4 - grosgrain or twill tape", sBodyText)

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Differs from the first bliaut by listing a hip girdle instead of a skirt and by
                ' leaving out the hip gather template.
                Case "12th Bliaut 2"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' Sleeve, template, girdle and belt are listed for this style whatever the
                    ' options.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Armhole Gather Template: Cut 12 - grosgrain or twill tape", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Hip Girdle: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Hip Belt: Cut 2", sBodyText)

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' The corsage has no closure-dependent body pieces: its front is always cut on the
                ' fold and its back always in two, whatever UClosure and BClosure hold. Those
                ' fields still steer the lace facing and the neck facing counts below.
                Case "12th Bliaut Corsage"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Corsage Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Corsage Back: Cut 2", sBodyText)

                    ' Same lace-facing rule as the other later styles, so a corsage can list a
                    ' lace facing even though its own front and back lines never change.
                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Follows the second bliaut without the girdle and belt: sleeves and the 12-piece
                ' template are always listed.
                Case "12th Bliaut 3"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Armhole Gather Template: Cut 12 - grosgrain or twill tape", sBodyText)

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' This branch and "13th Gown" list only the shared closure, lace and neck pieces,
                ' with no garment-specific extras.
                Case "12th Late Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Produces the same list as the late twelfth-century gown for the same options.
                Case "13th Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Adds a fixed side seam facing after the neck pieces, so that facing is always
                ' the last bullet for this style.
                Case "14th Side Lace Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                    ' Listed for every side-lace gown, regardless of closures or neck finish.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sideseam Facing: Cut 4; Cut 4 interfacing", sBodyText)

                ' Two style names share one Case, so both sideless gown variants produce the same
                ' list for the same options.
                Case "14th Sideless Gown 1", "14th Sideless Gown 2"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Adds a sleeve and two facings that are always present, placed between the lace
                ' facing and the neck pieces.
                Case "14th Cotehardie"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' The sleeve here is always cut 2, unlike the SleeveSeam-driven "Cut 4" in the
                    ' earlier styles.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Lappet Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Fitchets Facing: Cut 2; Cut 2 interfacing", sBodyText)

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Adds a sleeve and a cuff-dependent sleeve finish to the shared body and neck
                ' rules.
                Case "14th Kirtle"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)

                    ' SleeveCuff picks one of four finishes. Values 14, 16 and 100 list a finish
                    ' with interfacing; 15 lists it without; 13 lists a bias hem binding; 1 and 3
                    ' list a cuff with fur or lining options. Any other value, including 0, lists
                    ' no sleeve finish. The same table is repeated in the "15th Gown" and "15th
                    ' Kirtle" branches below.
                    Select Case udtStyle.SleeveCuff
                        Case 14, 16, 100
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                        Case 15
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                        Case 13
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                        ' Trace: SleeveCuff 3 lists "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut
                        ' 2 in fur; Cut 2 lining", while SleeveCuff 2 matches no Case and lists
                        ' nothing.
                        Case 1, 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                    End Select

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Adds a sleeve, a collar and a belt, and the belt is always the final bullet.
                Case "15th Houppelande"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)
                    ' The collar is listed for every houppelande, independent of CollarStyle.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 2 on fold; Cut 2 interfacing on fold", sBodyText)

                    ' This neck Select handles finishes 1 and 2 only. Finish 3 lists no bias
                    ' binding for this style, unlike most branches above.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                    End Select

                    ' The belt text is fixed and is added after the neck pieces whatever the neck
                    ' finish.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut rectangle desired length and twice the desired width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)

                ' This gown ignores UClosure and BClosure for its body pieces, always listing
                ' front and back as two pieces each, and it lists no neck facing or binding at
                ' all.
                Case "15th Gown"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)

                    ' Same cuff table as the 14th kirtle branch: 14, 16 and 100 with interfacing,
                    ' 15 without, 13 a bias binding, 1 and 3 a cuff, and other values nothing.
                    Select Case udtStyle.SleeveCuff
                        Case 14, 16, 100
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                        Case 15
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                        Case 13
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                        Case 1, 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                    End Select

                    ' Collar, plastron and skirt are always listed before the lace facing check,
                    ' so any lace facing appears near the end, just before the belt.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 4 or Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Plastron: Cut 1; Cut 1 heavy interfacing or other stiffening", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)

                    ' The lace facing check is the same as in the other later styles, even though
                    ' this branch's front and back lines are fixed.
                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut rectangle desired length and twice the desired width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)

                ' The kirtle lists lined front, back, side front and side back pieces with fixed
                ' counts, plus a sleeve, the cuff table and a belt. Closures affect only the lace
                ' facing, and no neck pieces are listed.
                Case "15th Kirtle"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining", sBodyText)

                    ' The lace facing appears only when the neck finish is not 1 and either
                    ' UClosure is 100 or BClosure is 7.
                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.NeckFinish <> 1 Then
                            If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End If
                    End If

                    ' The side panels come after the lace facing, so a lace facing, when present,
                    ' sits between the back and side front bullets.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)

                    ' Same four-way SleeveCuff table as the other two branches that use it.
                    Select Case udtStyle.SleeveCuff
                        Case 14, 16, 100
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                        Case 15
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                        Case 13
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                        Case 1, 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                    End Select

                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut rectangle desired length and twice the desired width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)

                ' Follows the houppelande's neck rule: finishes 1 and 2 give front and back
                ' facings sized by UClosure, finish 3 gives nothing, and a belt closes the list.
                Case "15th Late Gown"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)

                    ' There is no Case 3 here, so a bias binding never appears for this style.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                    End Select

                    AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut rectangle desired length and twice the desired width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)

                ' Front and back share one pattern piece, so the counts double: UClosure 0 gives
                ' "Cut 2 on fold" and any other value gives "Cut 4". BClosure is not read, and no
                ' lace facing is listed.
                Case "Kalasiris"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 4", sBodyText)
                    End Select

                    AppendBulletItemHTMLArrow(GetArrowColor, "Sash: Cut rectangle desired length and width or cut from leather, ribbon, braid, or other trim.", sBodyText)

                    ' Same three-way neck finish as the Egyptian and Roman branches: finish 1
                    ' depends on UClosure, finish 2 always gives 2 on fold, and finish 3 gives a
                    ' bias binding.
                    Select Case udtStyle.NeckFinish
                        Case 1
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 2
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' The first mantle is a single folded piece with lining and always has a bias neck
                ' binding, whatever NeckFinish holds.
                Case "Mantle 1"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)

                    ' Any CollarStyle above 0 adds a hood; 0 or a negative value leaves it off.
                    If udtStyle.CollarStyle > 0 Then AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 2", sBodyText)

                ' Unlike the first mantle, the body piece follows UClosure: 0 gives one folded
                ' piece with a folded lining, and any other value gives two pieces with two
                ' linings.
                Case "Mantle 2"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2; Cut 2 lining", sBodyText)
                    End Select

                    AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)

                    ' Same hood test as the first mantle.
                    If udtStyle.CollarStyle > 0 Then AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 2", sBodyText)

                ' Uses only the shared later-style rules: closure-driven front and back, the lace
                ' facing test, and split front and back neck facings or a bias binding.
                Case "Cyclas"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' The front is always cut 2 and only the back follows BClosure. No neck, lace or
                ' other pieces are listed, so this list has exactly two bullets.
                Case "Surcote 1"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                ' Every body line is fixed; only the neck binding is optional.
                Case "Surcote 2"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Facing: Cut 2; Cut 2 interfacing", sBodyText)

                    ' Only NeckFinish 3 adds a binding; finishes 1 and 2 list no facing for this
                    ' style.
                    Select Case udtStyle.NeckFinish
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Uses the combined neck facing form: for finishes 1 and 2, UClosure 0 gives "Cut
                ' 2 on fold" and any other value gives "Cut 4".
                Case "Pellison 1"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' Finish 3 gives a bias binding, and other values give nothing.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

                ' Like the first pellison, but with SleeveSeam-driven sleeves and split front and
                ' back neck facings.
                Case "Pellison 2"

                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select

                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    End Select

                    If udtStyle.NeckFinish <> 1 Then
                        If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If

                    ' Sleeves are listed only for seam values 8 and 9.
                    Select Case udtStyle.SleeveSeam
                        Case 8, 9
                            AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 4", sBodyText)
                    End Select

                    ' The split facings follow UClosure for both front and back, as in the
                    ' twelfth-century branches.
                    Select Case udtStyle.NeckFinish
                        Case 1, 2
                            If udtStyle.UClosure = 0 Then
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            End If
                        Case 3
                            AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                    End Select

            End Select

            ' Called after End Select so that every branch, including an unmatched style name,
            ' closes the row opened at the top. Moving it into one branch would leave the row
            ' unclosed for all the others.
            EndBulletListRowHTML(sBodyText)

        End With

    End Sub
#End Region

End Module
