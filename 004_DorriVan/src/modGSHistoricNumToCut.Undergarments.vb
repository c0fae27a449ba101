Partial Module modGSHistoricNumToCut

#Region "Documentation"
#End Region

#Region "Constants"
#End Region

#Region "Variables"
#End Region

#Region "Methods"

    ''' <summary>
    ''' Appends the "Patterns to Cut" section for the current style to sBodyText, which is passed
    ''' ByRef so the caller's string grows. Which pieces appear depends on udtStyleText.UStyle and
    ''' on the codes in udtStyle. Measured lengths come from udtLength, udtMeas, udtAccess,
    ''' udtSetting and the gd values, and are shown in the unit set in udtGlobal.
    ''' </summary>
    Friend Sub HistoricGetPMB03NumToCut(ByRef sBodyText As String)

        'Patterns to Cut

        Call InsertImageDivider()

        ' The heading and list row are appended before any item. Items go to the end of sBodyText
        ' in call order, so moving these calls would place items above their heading.
        Call InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' The Select Case below appends items while the row opened here is still open. The row is
        ' closed only by the EndBulletListRowHTML call after End Select. No branch in this method
        ' returns or exits early, so that closing call runs for every style, including one that
        ' matches no Case. A branch that gained a Return or Exit Sub would skip the closing call
        ' and leave sBodyText with an opened row and no matching end.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Style names must match these literals. A style with no matching Case still gets the
        ' heading and list row but no items, so a new style needs its own Case here.
        Select Case udtStyleText.UStyle
            ' Each Case label is compared with the whole string in UStyle. Under the default
            ' Option Compare Binary the match is exact and case sensitive, so "classic chemise",
            ' or the name with a trailing space, falls through every Case. The Classic Chemise
            ' list is built from five independent decisions, appended in this order: front, back,
            ' the fixed sleeve pieces, gores, and neck finish.
            Case "Classic Chemise"

                ' Select Case False takes the branch whose value converts to False, so this one is
                ' taken only when UClosure is 0. Any nonzero closure code splits the front into 2
                ' pieces.
                Select Case False
                    ' In this comparison False converts to 0, so only a code of 0 lands here.
                    ' Negative codes are treated like every other nonzero code and go to Case
                    ' Else. For example, UClosure 0 gives "Front: Cut 1 on fold" and UClosure 2
                    ' gives "Front: Cut 2".
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    ' Case Else catches every code without an explicit label. A new closure code
                    ' therefore gives a two-piece front unless it is 0.
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                ' This is the same test on BClosure. 0 gives one back on the fold, and any other
                ' code gives two backs.
                Select Case False
                    ' The front and back decisions are independent, so their lines need not match.
                    ' UClosure 0 with BClosure 5 gives a folded front followed by "Back: Cut 2".
                    ' UClosure 4 with BClosure 0 gives two fronts and a folded back.
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' The sleeve and its gusset are appended for every Classic Chemise without reading
                ' any code. They always sit between the back line and any gores line.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Gusset: Cut 2", sBodyText)

                ' This is a double negative. The Case value is False only when HemlineSweep equals
                ' 3, so gores are listed only for sweep 3, and no line is added for any other
                ' sweep.
                Select Case False
                    ' With HemlineSweep 3 the expression HemlineSweep <> 3 evaluates to False and
                    ' matches the Select value. With 2 it evaluates to True and nothing matches.
                    ' There is no Case Else, so no placeholder line is written for any other
                    ' sweep.
                    Case udtStyle.HemlineSweep <> 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                End Select

                ' NeckFinish 1 and 2 both give a facing, 3 gives a bias binding, and any other
                ' value adds no neck line. The facing count follows UClosure, not BClosure. With
                ' UClosure 0 the facings are cut on the fold (2 pieces), otherwise 4.
                Select Case udtStyle.NeckFinish
                    ' Codes 1 and 2 share this Case, so both produce identical text. The inner If
                    ' reads UClosure, which was already used for the front. UClosure 0 therefore
                    ' gives a folded front and folded facings, while UClosure 5 gives a two-piece
                    ' front and four facings, whatever BClosure holds.
                    Case 1, 2
                        If udtStyle.UClosure = 0 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                        End If
                    ' Code 3 always gives one bias strip, and UClosure is not read in this branch.
                    ' NeckFinish 0, 4 or any other value matches no Case and adds no neck line.
                    Case 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                End Select

            ' Dolman Chemise repeats the Classic front, back, gores and neck logic. It replaces
            ' the two sleeve lines with one optional gusset line and adds the SleeveCuff block at
            ' the end, so any sleeve finish line follows the neck line.
            Case "Dolman Chemise"

                ' This closure test is written out again here rather than shared. A change to the
                ' fold rule must be repeated in each chemise, partlet and corset case that uses
                ' Select Case False on UClosure.
                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' The gusset is listed for every Dolman Chemise. "optional" is only wording in the
                ' bullet and depends on no code.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Gusset: Cut 2 (optional)", sBodyText)

                Select Case False
                    ' Gores appear only with HemlineSweep 3, by the same double-negative test as
                    ' in Classic Chemise.
                    Case udtStyle.HemlineSweep <> 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                End Select

                Select Case udtStyle.NeckFinish
                    Case 1, 2
                        ' As in Classic Chemise, the facing count follows UClosure even when
                        ' BClosure puts the back on the fold.
                        If udtStyle.UClosure = 0 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                        End If
                    Case 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                End Select

                ' SleeveCuff codes 14, 16 and 100 give an interfaced finish, and 15 gives the same
                ' finish without interfacing. 13 gives a bias hem binding, and 1 and 3 give a cuff
                ' with a fur alternative. Any other code adds no sleeve line. This block is
                ' repeated word for word in the Yoked, Raglan and Shift cases, so a change to the
                ' codes must be made in all four.
                Select Case udtStyle.SleeveCuff
                    ' Select Case takes the first Case that lists a value, and each code appears
                    ' in only one Case here. A code added to a second Case would never reach it.
                    ' For example, SleeveCuff 100 gives the interfaced finish and SleeveCuff 2
                    ' adds nothing.
                    Case 14, 16, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    ' Code 15 gives the same two finish pieces as 14, 16 and 100, but the bullet
                    ' omits interfacing.
                    Case 15
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    ' Codes 1 and 3 produce one bullet that offers interfacing or fur as
                    ' alternatives. The cuff and lining counts in the text are the same either
                    ' way.
                    Case 1, 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            ' Neck and shoulder bands are always listed for this style, and NeckFinish is not
            ' read.
            Case "Yoked Chemise"

                ' Yoked Chemise uses the same two closure tests for front and back. Its list then
                ' goes sleeves, gores, the two bands and the sleeve finish, in that order.
                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' This one folded sleeve line replaces both the Classic "Sleeve: Cut 2" and its
                ' gusset. No gusset line exists for this style.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeves: Cut 2 on fold", sBodyText)

                ' Gores follow the HemlineSweep 3 rule, as in the other chemise cases, and are
                ' placed before the bands.
                Select Case False
                    Case udtStyle.HemlineSweep <> 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Gores: Cut desired number", sBodyText)
                End Select

                ' The two band lines stand where the neck finish block sits in Classic and Dolman.
                ' A NeckFinish setting therefore has no effect on this style's cut list.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Bands: Cut 4; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Shoulder Bands: Cut 4; Cut 2 interfacing", sBodyText)

                ' The SleeveCuff block comes last, so any sleeve finish line is the final item for
                ' Yoked Chemise.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            ' No gores and no neck finish lines are produced for this style.
            Case "Raglan Chemise"

                ' Raglan Chemise produces at most four items: front, back, one folded sleeve line
                ' and an optional sleeve finish line. HemlineSweep, NeckFinish and CollarStyle are
                ' never read in this case.
                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' The folded sleeve line is unconditional and always sits between the back line
                ' and any sleeve finish line.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2 on fold", sBodyText)

                ' This SleeveCuff block is identical to the one in Dolman Chemise. An unlisted
                ' code adds nothing, leaving the sleeve line as the last item.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            Case "Shift"

                ' Shift takes both front and back from UClosure, and BClosure is not read in this
                ' case. The front is on the fold for codes 0, 3, 6 and 7, and the back for 0, 1
                ' and 100. Code 0 gives both pieces on the fold, while code 3 gives a folded front
                ' with a 2-piece back.
                Select Case udtStyle.UClosure
                    ' Every UClosure not in 0, 3, 6 or 7 goes to Case Else, including negative
                    ' values. For example, UClosure 1 gives "Front: Cut 2" here and then a folded
                    ' back in the next block.
                    Case 0, 3, 6, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                ' This block reads UClosure a second time, with a different set of fold codes.
                ' UClosure 6 gives a folded front and "Back: Cut 2". UClosure 100 gives "Front:
                ' Cut 2" and a folded back. UClosure 2 gives a two-piece front and a two-piece
                ' back.
                Select Case udtStyle.UClosure
                    Case 0, 1, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' Shift lists a plain two-piece sleeve with no gusset, and it writes no gores or
                ' neck finish lines.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)

                ' The sleeve finish codes here are the same as in the other three chemise cases,
                ' and this block is the last item for Shift.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Finish: Cut 2", sBodyText)
                    Case 13
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            ' Chemisette puts the lining count in the same bullet as the fabric, so the fold
            ' decision changes both counts together. No sleeve, gores or neck finish code is read,
            ' so the list is front, back and an optional collar.
            Case "Chemisette"

                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 Lining on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 Lining", sBodyText)
                End Select

                ' BClosure 0 gives a folded back with a folded lining. Any other code gives two
                ' backs and two linings.
                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold; Cut 1 Lining on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 Lining", sBodyText)
                End Select

                ' Chemisette matches the collar by name in udtStyleText.CollarStyle, while the
                ' partlets below match numeric codes in udtStyle.CollarStyle. A collar name not
                ' listed here adds no collar line.
                Select Case udtStyleText.CollarStyle
                    ' Under the default binary comparison, "Sewn On Stand" must match in exact
                    ' case, including the capital O and S. This collar is two folded pieces with
                    ' one folded interfacing.
                    Case "Sewn On Stand"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    ' The three flat-type names share one Case and therefore one line: four collar
                    ' pieces with two interfacings.
                    Case "Flat", "Peter Pan", "Scalloped"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    ' The ruffle collar is a single folded piece with no interfacing line.
                    Case "Ruffle"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 1 on fold", sBodyText)
                End Select

            ' Both names enter the same branch, so "Sleeveless Partlet" gets exactly the Partlet
            ' list. No code here tells them apart, and neither style lists a sleeve.
            Case "Partlet", "Sleeveless Partlet"

                ' The partlet front and back use the same zero-means-fold tests as the chemises.
                ' Their bullets carry no lining counts, unlike the Chemisette's.
                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' The neck finish comes before the collar and follows the Classic Chemise rule:
                ' codes 1 and 2 give facings counted by UClosure, and code 3 gives a bias binding.
                Select Case udtStyle.NeckFinish
                    Case 1, 2
                        If udtStyle.UClosure = 0 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 2 on fold; Cut 2 interfacing", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Facing: Cut 4; cut 4 interfacing", sBodyText)
                        End If
                    Case 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on BIAS", sBodyText)
                End Select

                ' Numeric collar codes give the same lines as the Chemisette names. 2 matches
                ' "Sewn On Stand", 3 to 5 match the flat group, and 6 matches "Ruffle". Any other
                ' code adds nothing.
                Select Case udtStyle.CollarStyle
                    ' The collar here is chosen by the numeric udtStyle.CollarStyle. The
                    ' Chemisette case uses the text field of udtStyleText instead, so the two
                    ' styles are driven by different variables. Codes 0, 1 and anything above 6
                    ' add no collar line.
                    Case 2
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case 3, 4, 5
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar: Cut 1 on fold", sBodyText)
                End Select

            ' The neck binding is always listed here, whatever NeckFinish holds.
            Case "Gathered Partlet"

                ' Gathered Partlet uses the two closure tests and then always appends the bias
                ' binding. It writes no facing and no collar line.
                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select

                ' This binding line is unconditional. A NeckFinish of 1 or 2 does not swap it for
                ' a facing here, unlike in the other partlet case.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Binding: Cut 1 on bias", sBodyText)

            ' The two early corset cases produce identical lists.
            Case "16th Early Corset 1"

                ' 16th Early Corset 1 reads no udtStyle code, so all six lines are fixed text. The
                ' center front is folded in fabric, lining and interfacing alike.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                ' Tabs are always listed for this corset. In Renaissance Stay, by contrast,
                ' CorsetTabs decides whether they appear.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                ' The binding line carries no computed length. Its text leaves the size to be
                ' measured after construction.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)

            ' The six lines are identical to those of Corset 1. A change to either list has to be
            ' copied to the other to keep them equal.
            Case "16th Early Corset 2"

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)

            ' 16th Late Corset has three fixed lines and no straps, tabs or bias binding.
            Case "16th Late Corset"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)

            ' These are the same six lines as the 16th early corsets, except that the first piece
            ' is named "Front" rather than "Center Front".
            Case "17th Early Corset"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)

            ' 17th Late Corset has four fixed lines, adding a side back to the 16th Late list,
            ' with no straps, tabs or binding.
            Case "17th Late Corset"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)

            ' 18th Corset is the longest fixed list, with eight lines and no code read. The only
            ' folded pieces are the front and the optional busk pocket.
            Case "18th Corset"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                ' The busk pocket is always listed, and "OPTIONAL" is only text in the bullet.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Busk Pocket: Cut 1 on fold - OPTIONAL", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)

            ' The Bliaut Corset linings are marked "if desired" in the bullet, but their counts
            ' still follow the same fold decision as the fabric.
            Case "Bliaut Corset"

                Select Case False
                    Case udtStyle.UClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold, if desired", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining if desired", sBodyText)
                End Select

                Select Case False
                    Case udtStyle.BClosure
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold; Cut 1 lining on fold, if desired", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining if desired", sBodyText)
                End Select

                ' The lace closure facing is listed only when NeckFinish is not 1 and either
                ' UClosure is 100 or BClosure is 7.
                If udtStyle.NeckFinish <> 1 Then
                    ' Or evaluates both comparisons. Neither has side effects, so the result
                    ' matches OrElse. NeckFinish 2 with UClosure 0 and BClosure 7 lists the
                    ' facing. NeckFinish 3 with UClosure 100 and BClosure 0 also lists it.
                    ' NeckFinish 1 with UClosure 100 does not.
                    If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If
                End If

            ' The stay is one folded piece in fabric, lining and interfacing, optionally followed
            ' by tabs. No closure code is read.
            Case "Renaissance Stay"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Stay: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                ' This is the same double negative. Tabs are listed only when CorsetTabs equals 1.
                Select Case False
                    ' CorsetTabs 1 makes the expression False and lists the tabs. CorsetTabs 0 or
                    ' 2 makes it True, which matches nothing.
                    Case udtStyle.CorsetTabs <> 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                End Select

            ' Waist Cincher writes eight fixed lines. Every piece is cut 2 with 2 linings and none
            ' is on a fold, and no code or measurement is read.
            Case "Waist Cincher"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Front: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Back: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining", sBodyText)

            ' Wheel Farthingale is the first case in this Select to print measured lengths. They
            ' come from gdFWaistLength, udtAccess.Circum and udtSetting.SeamAll, are scaled by
            ' udtGlobal.dUnits, and are labelled with udtGlobal.sUnitsAbr.
            Case "Wheel Farthingale"
                ' The fabric piece is fixed text and precedes the three measured lines.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Farthingale: Cut 1 on fold", sBodyText)

                ' Lengths are held in the stored unit and multiplied by udtGlobal.dUnits only at
                ' display, so every allowance here (SeamAll, the 0.25 trim) is added in stored
                ' units first. The waist casing is twice gdFWaistLength plus a seam at each end.
                ' With gdFWaistLength 14 and SeamAll 0.5 that is 29 before conversion. The
                ' "&nbsp;" keeps the number and its unit abbreviation on one line in the HTML.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Waist Casing: Cut 1 at " & _
                                                RoundNum(((gdFWaistLength * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' CInt gives a whole number and rounds halves to even, so 36.5 becomes 36 and 37.5
                ' becomes 38. It acts on the already converted value, so the rounding is to whole
                ' display units. The casing is the full udtAccess.Circum with no seam allowance.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Center Casing: Cut 1 at " & _
                                                CInt(udtAccess.Circum * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Boning is 0.25 stored units shorter than the circumference. Circum 90 gives
                ' 89.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 2 at " & _
                                                RoundNum((udtAccess.Circum - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' The Panier writes two fixed pieces, the waist casing, a blank line, five boning
            ' lines, another blank line, then five tape lines. Both groups run Length1 to Length5
            ' in the same order, so the Nth boning line pairs with the Nth tape line.
            Case "Panier"

                ' The front/back and yoke counts are fixed and read no code.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 4", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back Yoke: Cut 4", sBodyText)

                ' The Panier casing uses four times gdFWaistLength, where the Wheel Farthingale
                ' uses two. 14 and SeamAll 0.5 give 57 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Waist Casing: Cut 1 at " & _
                                                RoundNum(((gdFWaistLength * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Blank lines separate the fabric pieces, the boning and the bias tape groups.
                Call InsertBlankLineHTML(sBodyText)
                ' Each hoop's boning is four times its LengthN less 0.25. Length1 12 gives 47.75.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The formula is the same as for Length1. Length2 10 gives 10 × 4 - 0.25 = 39.75
                ' before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 8 gives 31.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 6 gives 23.75 before conversion. This is the last bone that is
                ' multiplied by 4.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 is used as is, not multiplied by 4. Its bias tape below is also based on
                ' the single length and is cut 4 times.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length5 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This second blank line starts the bias tape group, which mirrors the boning
                ' group line for line.
                Call InsertBlankLineHTML(sBodyText)

                ' The tape for each bone is four times LengthN plus a seam at each end, so it runs
                ' 0.25 + 2 × SeamAll longer than its boning. Length1 12 and SeamAll 0.5 give 49,
                ' against 47.75 of boning.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 10 and SeamAll 0.5 give 41 before conversion, against 39.75 for its
                ' bone.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 8 and SeamAll 0.5 give 33 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 6 and SeamAll 0.5 give 25 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 20 and SeamAll 0.5 give 21 before conversion for each of the four
                ' pieces.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 4 at " & _
                                                RoundNum((udtLength.Length5 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Hoop Skirt writes one fixed piece and the waist casing, then six boning lines and
            ' six matching tape lines. The groups are separated by blank lines, with Length6 last
            ' in each group.
            Case "Hoop Skirt"

                ' This is the only fabric line for Hoop Skirt, with a fixed count.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 4", sBodyText)

                ' The waist casing uses the same formula as the Panier, four times gdFWaistLength
                ' plus a seam at each end. gdFWaistLength 14 and SeamAll 0.5 give 57 before
                ' conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Waist Casing: Cut 1 at " & _
                                                RoundNum(((gdFWaistLength * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line separates the waist casing from the boning group.
                Call InsertBlankLineHTML(sBodyText)

                ' These follow the Panier formulas with six lengths. Length1 to Length5 are
                ' multiplied by 4, and Length6 is not.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 10 gives 39.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 9 gives 35.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 8 gives 31.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 7 gives 27.75 before conversion. This is the last bone multiplied by 4.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 4) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length6 is used as is, not multiplied by 4, in the same way as Length5 in the
                ' Panier.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length6 - 0.25) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line starts the tape group, in the same Length1 to Length6 order as
                ' the boning.
                Call InsertBlankLineHTML(sBodyText)

                ' Each tape here runs 0.25 + 2 × SeamAll longer than its bone. Length1 12 and
                ' SeamAll 0.5 give 49 against 47.75.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 10 and SeamAll 0.5 give 41 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 9 and SeamAll 0.5 give 37 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 8 and SeamAll 0.5 give 33 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 7 and SeamAll 0.5 give 29 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 4) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The Length6 tape is cut 4 times at the single length plus seam allowances.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 4 at " & _
                                                RoundNum(((udtLength.Length6 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Pocket Hoop writes two fixed pieces, one bullet offering two waist options, then
            ' three tapes and three bones, all from Length1. Unlike the Panier and Hoop Skirt, the
            ' tape comes before the boning and no blank lines are written.
            Case "Pocket Hoop"
                ' Both pocket pieces are fixed counts and read no code.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pocket Hoop: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pocket Base: Cut 2", sBodyText)
                ' This one bullet offers two options: two waist casings of gdFWaistLength + 2 ×
                ' SeamAll each, or one waistband. The waistband is WaistCir + WaistEase + 2 ×
                ' SeamAll long and twice WaistbandWidth + 2 × SeamAll wide. WaistCir 28, WaistEase
                ' 1, SeamAll 0.5 and WaistbandWidth 1.5 give 30 by 4 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Waist Casing: Cut 2 at " & _
                                                RoundNum((gdFWaistLength + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " OR Waistband: Cut 1 rectangle on straight grain at " & _
                                                RoundNum(((udtMeas.WaistCir + udtSetting.WaistEase + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.WaistbandWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' All three bones share Length1. The tape is Length1 + 2 × SeamAll and the boning
                ' is Length1 - 0.25.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 3 at " & _
                                                RoundNum(((udtLength.Length1 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The bone is 0.25 shorter than Length1. Length1 18 gives 17.75 before conversion,
                ' against a tape of 19 with SeamAll 0.5.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 3 at " & _
                                                RoundNum((udtLength.Length1 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Crinoline writes six fixed pieces, including two waistbands and no waist casing
            ' line. It then writes four boning lines and four tapes from Length1 to Length4, with
            ' no multiplier. Length5 and Length6 are not read.
            Case "Crinoline" 'same as hoop skirt but uses 4 gores

                ' The four skirt pieces have fixed counts, with only the front on a fold.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1", sBodyText)
                ' This blank line separates the fabric pieces from the boning group.
                Call InsertBlankLineHTML(sBodyText)
                ' Unlike the Hoop Skirt, these four lengths are not multiplied, so each bone is
                ' LengthN - 0.25. Length1 30 gives 29.75.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length1 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length2 26 gives 25.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length3 22 gives 21.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length3 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length4 18 gives 17.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length4 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)

                ' This blank line starts the tape group, in the same Length1 to Length4 order.
                Call InsertBlankLineHTML(sBodyText)
                ' The tape for each bone is LengthN + 2 × SeamAll, and Length5 and Length6 are not
                ' used.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length1 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length2 26 and SeamAll 0.5 give 27 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length2 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length3 22 and SeamAll 0.5 give 23 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length3 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length4 18 and SeamAll 0.5 give 19 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum((udtLength.Length4 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)

            ' Petticoat writes five fixed pieces, then five tier ruffles, then one bottom ruffle,
            ' with blank lines between the groups. Each ruffle length passes through CInt, which
            ' throws an OverflowException if the converted value falls outside the Integer range.
            ' The width goes through RoundNum instead.
            Case "Petticoat"

                ' The front and back are folded and the sides are cut 2. No code is read.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                ' The waistband line carries counts only, with no computed size.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' This blank line separates the fabric pieces from the tier ruffles.
                Call InsertBlankLineHTML(sBodyText)
                ' The ruffle length is LengthN × 2 × RuffleGathers, whole-numbered by CInt with
                ' halves to even. The width is twice the tier width plus a seam at each edge and
                ' goes through RoundNum. Length1 40, RuffleGathers 1.5, Width1 3 and SeamAll 0.5
                ' give 120 by 7 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 1: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length1 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length2 50, RuffleGathers 1.5, Width1 3 and SeamAll 0.5 give 150 by 7 before
                ' conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 2: Cut 1 rectangle On straight grain at " & _
                                                CInt((udtLength.Length2 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length3 60 with the same settings gives 180 by 7.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 3: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length3 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Length4 70 gives 210 by 7, and Width1 still sets the width.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 4: Cut 1 rectangle On straight grain at " & _
                                                CInt((udtLength.Length4 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' Ruffles 1 to 4 share Width1, and ruffle 5 uses Width2.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 5: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length5 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width2 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)
                ' This blank line sets the bottom ruffle apart from the tiers.
                Call InsertBlankLineHTML(sBodyText)
                ' The bottom ruffle takes gdRuffleLength and udtSetting.RuffleWidth instead of the
                ' per-tier lengths and widths.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bottom Ruffle Cut 1 rectangle On straight grain at " & _
                                                CInt((gdRuffleLength * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)

            ' Dirndl writes only two lines: a fixed front/back count and one ruffle computed as in
            ' the Petticoat bottom ruffle.
            Case "Dirndl" 'based on Historic Sewing Technique pg. 71

                ' The piece line is fixed and reads no code.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back Cut 2:", sBodyText)
                ' The single ruffle is sized like the Petticoat's bottom ruffle, from
                ' gdRuffleLength and RuffleWidth.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle Cut 1 rectangle On straight grain at " & _
                                                CInt((gdRuffleLength * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr, sBodyText)

            ' Ruffled Petticoat writes the same groups as Petticoat, fabric, five tiers and a
            ' bottom ruffle, using the same formulas. A formula change must be made in both cases
            ' to keep them alike.
            Case "Ruffled Petticoat"

                ' The fabric pieces match the Petticoat's apart from the back count.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' This blank line separates the fabric pieces from the tier ruffles.
                Call InsertBlankLineHTML(sBodyText)
                ' These use the same ruffle formulas as "Petticoat". The piece list differs only
                ' in the back, which is cut 2 on fold here.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 1: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length1 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 50, RuffleGathers 1.5, Width1 3 and SeamAll 0.5 give 150 by 7 before
                ' conversion, as in Petticoat.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 2: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length2 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 60 gives 180 by 7 with the same settings.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 3: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length3 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 70 gives 210 by 7 with the same settings.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 4: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length4 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Ruffle 5 takes its width from Width2. Width2 4 and SeamAll 0.5 give a width of
                ' 9.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 5: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length5 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtLength.Width2 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line sets the bottom ruffle apart.
                Call InsertBlankLineHTML(sBodyText)
                ' gdRuffleLength 60, RuffleGathers 2, RuffleWidth 5 and SeamAll 0.5 give 240 by 11
                ' before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bottom Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((gdRuffleLength * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Petticoat Bustle writes four fixed pieces, three ruffles, three bones and three
            ' tapes. Length1 and Length2 size the back ruffles, gdFHemline sizes the front ruffle,
            ' and Length3 to Length5 size the bones and tapes, so Length6 is not read.
            Case "Petticoat Bustle"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Petticoat Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Petticoat Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bustle: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' This blank line separates the fabric pieces from the ruffles.
                Call InsertBlankLineHTML(sBodyText)
                ' The back top ruffle is 1 stored unit narrower before doubling. Its width is
                ' (RuffleWidth - 1) × 2 + 2 × SeamAll. RuffleWidth 5 and SeamAll 0.5 give 9,
                ' against 11 for the bottom ruffles. A RuffleWidth of 1 leaves only the seam
                ' allowances, and below 1 the width shrinks further and can go negative.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Top Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length1 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum((((udtSetting.RuffleWidth - 1) * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 30 and RuffleGathers 1.5 give a length of 90. RuffleWidth 5 and SeamAll
                ' 0.5 give a width of 11 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Bottom Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((udtLength.Length2 * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The front ruffle length comes from gdFHemline rather than a LengthN value.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Bottom Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((gdFHemline * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line separates the ruffles from the boning.
                Call InsertBlankLineHTML(sBodyText)
                ' Bustle boning is twice LengthN less 0.25, where the hoops use four times. It
                ' draws on Length3 to Length5, since Length1 and Length2 size the ruffles above.
                ' Length3 10 gives 19.75.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 8 gives 15.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 6 gives 11.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line starts the tape group, in the same Length3 to Length5 order.
                Call InsertBlankLineHTML(sBodyText)
                ' The tape is twice LengthN + 2 × SeamAll, for the same three lengths as the
                ' boning.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 8 and SeamAll 0.5 give 17 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 6 and SeamAll 0.5 give 13 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Ruffled Bustle reads no udtLength, udtMeas or udtSetting value in this method. All
            ' three of its lines are fixed apart from the text that SetUnitTextPositions returns.
            Case "Ruffled Bustle"

                ' The bustle and waistband counts are fixed.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bustle: Cut 2 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' The ruffle size is fixed text handed to SetUnitTextPositions. It is not computed
                ' from measurements and is not multiplied by dUnits.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle: Cut 8 rectangles on straight grain at " & SetUnitTextPositions("45", "115") & " " & SetUnitTextPositions("10", "25") & String.Empty, sBodyText)

            ' Ruched Bustle writes two fixed pieces, one ruffle and three bias bindings.
            ' gdRuffleLength sizes the ruffle and two of the bindings, so a change to it moves all
            ' three of those lines.
            Case "Ruched Bustle"

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bustle Base: Cut 2 on fold; Cut 1 on fold interfacing or other stiffener", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bustle Top: Cut 1", sBodyText)
                ' gdRuffleLength 40, RuffleGathers 2, RuffleWidth 5 and SeamAll 0.5 give 160 by 11
                ' before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((gdRuffleLength * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The bias bindings are a fixed 1 stored unit wide, converted with dUnits. The top
                ' binding is twice Length1 and the others twice gdRuffleLength, with no seam
                ' allowance.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Top Bias Binding: Cut 1 rectangle on BIAS at " & _
                                                RoundNum(((udtLength.Length1 * 2) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum((1 * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' gdRuffleLength 40 gives 80 by 1 before conversion, with no gathering factor
                ' applied.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut 1 rectangle on BIAS at " & _
                                                RoundNum(((gdRuffleLength * 2) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum((1 * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' The size matches the binding above. "OPTIONAL" is only wording and does not
                ' depend on any code.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding for Ruffle (OPTIONAL): Cut 1 rectangle on BIAS at " & _
                                                RoundNum(((gdRuffleLength * 2) * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum((1 * udtGlobal.dUnits)) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' Half Bustle writes four fixed pieces, one ruffle, six bones and six tapes, separated
            ' by three blank lines. It reads all six LengthN values, each doubled.
            Case "Half Bustle"

                ' The four fabric pieces are fixed counts.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bustle: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' This blank line separates the fabric pieces from the ruffle.
                Call InsertBlankLineHTML(sBodyText)
                ' This uses the same formula as the Petticoat bottom ruffle: gdRuffleLength 40 and
                ' RuffleGathers 2 give 160, by 11 with RuffleWidth 5 and SeamAll 0.5.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle: Cut 1 rectangle on straight grain at " & _
                                                CInt((gdRuffleLength * 2 * udtSetting.RuffleGathers) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & " by " & _
                                                RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line separates the ruffle from the boning.
                Call InsertBlankLineHTML(sBodyText)
                ' There are six bones, each twice LengthN less 0.25. The tapes that follow are
                ' twice LengthN + 2 × SeamAll.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 9 gives 17.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 8 gives 15.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 7 gives 13.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 6 gives 11.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length6 5 gives 9.75 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length6 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' This blank line starts the tape group, in the same Length1 to Length6 order.
                Call InsertBlankLineHTML(sBodyText)
                ' Length1 10 and SeamAll 0.5 give 21 before conversion, against 19.75 for its
                ' bone.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length2 9 and SeamAll 0.5 give 19 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length2 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length3 8 and SeamAll 0.5 give 17 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length3 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length4 7 and SeamAll 0.5 give 15 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length4 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length5 6 and SeamAll 0.5 give 13 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length5 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                    udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                ' Length6 5 and SeamAll 0.5 give 11 before conversion.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & _
                                                RoundNum(((udtLength.Length6 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & _
                                                udtGlobal.sUnitsAbr & String.Empty, sBodyText)

            ' All five stomacher shapes share this one line.
            Case "Triangle Stomacher", "Square Stomacher", "Shaped Stomacher", "Arrow Stomacher", "Tabbed Stomacher"

                ' Every layer is a single folded piece, and no code or measurement is read.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold, Cut 1 interlining (stiffener) on fold", sBodyText)

            ' Butterfly Stomacher has its own Case because its layers are cut 2 each and none is
            ' on a fold.
            Case "Butterfly Stomacher" 'source: Civil War Sewing Kit, p. 86

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining; Cut 2 interlining (stiffener)", sBodyText)

            ' Drawers writes two fixed lines, with no measured length and no code read.
            Case "Drawers"

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)

            ' Combination writes four fixed lines and reads no code.
            Case "Combination"

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Sleeve: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Panel: Cut 1", sBodyText)

            ' All six pad styles share this one line.
            Case "Pad 1", "Pad 2", "Pad 3", "Pad 4", "Pad 5", "Pad 6"
                ' Every pad name gets the same folded two-piece line.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pad: Cut 2 on fold", sBodyText)

            ' Roll Pad is kept apart from the numbered pads because it is a single piece not on a
            ' fold.
            Case "Roll Pad"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pad: Cut 1", sBodyText)

        End Select

        ' This call runs after End Select on every path, including a style that matched no Case.
        ' The row opened before the Select is therefore always followed by this call, once the
        ' last item has been appended.
        Call EndBulletListRowHTML(sBodyText)

    End Sub

#End Region

End Module
