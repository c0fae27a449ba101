' Builds the blouse "number to cut" list by appending one HTML bullet item per pattern piece to a
' caller-supplied string. The pieces depend on the shared style state: the style name in
' udtStyleText, and the closure, neckline, dart and belt codes in udtStyle. A bullet-list row is
' opened first, and a large Select on the style name adds the bodice pieces. A second Select on
' the same name then adds straps, ties, a waistband or peplum pieces, and the row is closed. The
' same string then passes to the sleeve, collar, pocket and hemline routines, so the row must be
' closed before they run.
Partial Module modGSPMBNumToCut

    ''' <summary>
    ''' sBodyText is ByRef, and nothing here clears it, so text already in it stays in front. Each
    ''' helper call below extends this same string, and the caller gets the combined HTML back.
    ''' </summary>
    Friend Sub GetPMBBlousesNumToCut(ByRef sBodyText As String)
        ' Opens the list row sized by the module-level sColSpan; every bullet added before
        ' EndBulletListRowHTML falls inside this one row.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Only the styles named below get fixed piece sets; any other name falls to Case Else,
        ' which builds the bodice from numeric codes. Strapless, One Shoulder, Sundress, Halter,
        ' Waistband and Peplum are not listed here, so they all take that path.
        Select Case udtStyleText.UStyle
            Case "Twist"
                ' A BClosure of 0 puts the back on the fold as one piece; any other value,
                ' including negatives, gives two back pieces. The front stays a pair either way.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select
            Case "Mock Wrap"
                ' The closure test is reversed from the other styles: only BClosure 1 through 5
                ' split the back. For example, BClosure 6 gives "Back: Cut 1 on fold" here, while
                ' the same value gives "Back: Cut 2" for Twist.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front: Cut 1", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Upper Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 5
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
            Case "Yoked"
                ' UClosure 0 or 7 puts the front and the front yoke on the fold, and any other
                ' code doubles both. The back and back yoke are then decided separately by
                ' BClosure, so the front and back can differ.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Front:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Front:  Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                End Select
            Case "Criss Cross"
                ' Same rule as Twist: the front is always a pair, and BClosure 0 alone folds the
                ' back.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select
            Case "Dress Shirt"
                ' The front is a pair without any check of UClosure, and only the back gets a
                ' yoke. The yoke back follows the back's fold-or-pair choice.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                End Select
            Case "Bustier", "Victorian"
                ' Eight panels, each cut as a shell pair and a lining pair. No closure, neckline
                ' or dart code is read for these styles.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Center Front:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mid Side Front:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Side Front:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Center Back:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mid Side Back:  Cut 2; Cut 2 lining", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Side Back:  Cut 2; Cut 2 lining", sBodyText)
            Case "Pinafore Vest"
                ' Every piece is a fixed pair; BClosure is not consulted for this vest.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Front:  Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back:  Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Back:  Cut 2", sBodyText)
            Case "Bolero Vest"
                ' The lining back takes the same fold-or-pair choice as the back, and both come
                ' from BClosure 0 versus any other value.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End Select
            Case "Classic Vest"
                ' Produces exactly the same list as the Bolero Vest branch.
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End Select
            Case Else
                ' Neckline codes 100 (except for Strapless) and 19 fix the front count before darts
                ' or closure are checked. A front-dart code of 100 then overrides closure. Only after
                ' both does the front closure decide between one piece on the fold and two pieces.
                Select Case True
                    Case udtStyle.FNeckline = 100 AndAlso udtStyleText.UStyle <> "Strapless"
                        ' This front is listed as a single piece without "on fold", unlike the
                        ' single fronts chosen from the closure code below.
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 1", sBodyText)
                    Case udtStyle.FNeckline = 19
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                    Case Else
                        ' Example: FNeckline 5, FDarts 100 and UClosure 0 give "Front: Cut 2"
                        ' here, even though that closure would otherwise fold the front. The same
                        ' FDarts value also adds the side front pair further down.
                        Select Case udtStyle.FDarts
                            Case 100
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front: Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 7
                                        ' Only the Strapless style adds bra and lining pieces on this
                                        ' path; any other style gets its front alone.
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                ' A Strapless style reaches FNeckline 100 here only
                                                ' because the first neckline case excludes
                                                ' Strapless. That code adds the bra top and bottom
                                                ' pieces, with a lining for each. Any other neckline
                                                ' gets just the front and its lining.
                                                Select Case udtStyle.FNeckline
                                                    Case 100
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Top: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Bottom: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front Lining: Cut 1 on fold", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Top Lining: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Bottom Lining: Cut 2", sBodyText)
                                                    Case Else
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 1 on fold", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front Lining: Cut 1 on fold", sBodyText)
                                                End Select

                                            Case Else
                                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 1 on fold", sBodyText)
                                        End Select
                                    Case Else
                                        ' Mirrors the folded branch above, but every front, bra
                                        ' and lining piece is a pair because the front closure
                                        ' code is neither 0 nor 7.
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                Select Case udtStyle.FNeckline
                                                    Case 100
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Top: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Bottom: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Top Lining: Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bra Bottom Lining: Cut 2", sBodyText)
                                                    Case Else
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                                                End Select
                                            Case Else
                                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front:  Cut 2", sBodyText)
                                        End Select
                                End Select
                        End Select
                End Select
                ' Runs after whichever front was chosen above, so FDarts 100 always adds a side
                ' front pair. Only One Shoulder also gets a side front lining pair, and any other
                ' dart code adds nothing.
                Select Case udtStyle.FDarts
                    Case 100
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Side Front:  Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                            Case Else
                        End Select
                    Case Else
                End Select
                ' BNeckline 100 replaces the closure-based back with a back pair and a knot pair.
                ' On that path BClosure is ignored and Strapless gets no back lining.
                Select Case udtStyle.BNeckline
                    Case 100
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Knot: Cut 2", sBodyText)
                    Case Else
                        ' Otherwise BClosure 0 folds the back, and any other value doubles it.
                        ' Only Strapless adds a back lining, and it is cut the same way as the
                        ' back.
                        Select Case udtStyle.BClosure
                            Case 0
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back:  Cut 1 on fold", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back Lining: Cut 1 on fold", sBodyText)
                                    Case Else
                                End Select
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back:  Cut 2", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back Lining: Cut 2", sBodyText)
                                    Case Else
                                End Select
                        End Select
                End Select
                ' The side back pair depends only on BDarts, so it is added under either back
                ' branch above.
                Select Case udtStyle.BDarts
                    Case 100
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Side Back:  Cut 2", sBodyText)
                    Case Else
                End Select
        End Select
        ' This runs for every style after the bodice pieces. Sundress, Halter, Waistband and
        ' Peplum all went through the code-driven bodice branch above, so their extras follow
        ' those pieces. Any style not named here adds nothing in this block.
        Select Case udtStyleText.UStyle
            Case "Sundress"
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Ties: Cut 4", sBodyText)
            Case "Waistband"
                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Waistband: Cut 1 on fold", sBodyText)
            Case "Peplum"
                ' Flounce, Pleated and Handkerchief give a single "Peplum: Cut 2" item, and the
                ' Waistband peplum style gives only a folded waistband. Any other PeplumStyle
                ' value, including an empty one, builds separate front and back peplum pieces.
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Pleated", "Handkerchief"
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Peplum: Cut 2", sBodyText)
                    Case "Waistband"
                        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Waistband: Cut 1 on fold", sBodyText)
                    Case Else
                        ' UClosure 0 or 7 folds the peplum front, the same test the bodice front
                        ' uses. A belt front, when BeltedFront is set, copies that cut. Example:
                        ' UClosure 3 with BeltedFront True gives "Peplum Front: Cut 2" and "Belt
                        ' Front: Cut 2".
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Peplum Front:  Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedFront Then
                                    Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Belt Front:  Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Peplum Front:  Cut 2", sBodyText)
                                If udtStyle.BeltedFront Then
                                    Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Belt Front:  Cut 2", sBodyText)
                                End If
                        End Select
                        ' The back is decided on its own by BClosure, so UClosure 0 with BClosure
                        ' 2 gives a folded peplum front but two peplum backs. BeltedBack adds a
                        ' belt back cut the same way.
                        Select Case udtStyle.BClosure
                            Case 0
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Peplum Back:  Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack Then
                                    Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Belt Back:  Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Peplum Back:  Cut 2", sBodyText)
                                If udtStyle.BeltedBack Then
                                    Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Belt Back:  Cut 2", sBodyText)
                                End If
                        End Select
                End Select
        End Select
        ' Closes the row opened at the start; this must happen before the routines below add their
        ' own content to sBodyText.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Each of these is called with the same accumulated string after the bodice list is
        ' closed, so anything they add comes after it, in this order: sleeves, collars, pockets,
        ' hemlines.
        Call modGSPMBNumToCut.GetSleevesNumToCut(sBodyText)
        Call modGSPMBNumToCut.GetCollarsNumToCut(sBodyText)
        Call modGSPMBNumToCut.GetPocketsNumToCut(sBodyText)
        Call modGSPMBNumToCut.GetHemlinesNumToCut(sBodyText)
    End Sub
End Module
