' Builds the "number to cut" part of the blouse and dress instructions as HTML, adding one bullet
' item for each pattern piece to a string supplied by the caller. Each routine opens a bullet-list
' row and chooses pieces by the style name in udtStyleText and by the closure, neckline, dart and
' yoke settings in udtStyle. It then closes the row and passes the same string to the sleeve,
' collar, pocket and hemline routines, in that order. Both routines take their inputs from the
' shared udtStyle, udtStyleText and sColSpan rather than from parameters, so those must be filled
' before either is called. The text only ever grows by appending.
Partial Module modGSPMCNumToCut

#Region "Blouses"

    ''' <summary>
    ''' sBodyText is passed ByRef, so the caller's string collects every item written here and by
    ''' the four helpers at the end. Named styles get fixed piece lists, and any other style is
    ''' assembled piece by piece from its settings.
    ''' </summary>
    Friend Sub GetPMCBlousesNumToCut(ByRef sBodyText As String)

        ' Items appended from here up to EndBulletListRowHTML form this one row, whose width comes
        ' from the shared sColSpan.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Only one case of this Select runs. Styles with no case of their own, such as Sundress,
        ' Halter, Peplum or One Shoulder, fall to Case Else and can pick up extra pieces from the
        ' second Select further down.
        Select Case udtStyleText.UStyle
            Case "Formal Vest"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt - Cut 2; Cut 2 interfacing", sBodyText)
            Case "Twist"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)

                ' A BClosure of 0 gives one back cut on the fold, and any other value gives two
                ' back pieces. Criss Cross, Deco, Puzzle and the generic back all use this same
                ' test.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case "Criss Cross"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)

                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case "Ballerina"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1", sBodyText)
            Case "Dress Shirt"

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)

                ' The back yoke follows the same BClosure test as the back, so the two are either
                ' both folded or both cut in two.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Yoke - Cut 2", sBodyText)
                End Select
            ' Bolero Vest and Classic Vest produce identical lists.
            Case "Bolero Vest"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back - Cut 1 on fold", sBodyText)
            Case "Classic Vest"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back - Cut 1 on fold", sBodyText)
            ' This list differs from the Classic Vest list only in cutting the back and the back
            ' lining as two pieces instead of on the fold.
            Case "Pinafore Vest"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining Back - Cut 2", sBodyText)
            Case "Deco"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)

                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case "Puzzle"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Top Section: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Middle Left Section: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Middle Right Section: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Left Section: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Right Section: Cut 1", sBodyText)

                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case "Ribbing Inset"
                ' UClosure 0 or 7 folds both the front and the lower front, and any other value
                ' splits both into two.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front - Cut 2", sBodyText)
                End Select

                ' This back test checks BClosure 1 through 5 instead of 0. For example, a BClosure
                ' of 6 gives folded backs here, but the other styles give "Back: Cut 2" for 6.
                Select Case udtStyle.BClosure
                    Case 1, 2, 3, 4, 5
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                End Select

                ' The ribbing count does not depend on either closure.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbing: Cut 2", sBodyText)
            Case Else

                ' FNeckline is checked before UClosure, so FNeckline 100 gives a single front not
                ' on the fold, and 14 gives two fronts, even when UClosure is 0 or 7. With
                ' FNeckline 5 and UClosure 7, the result is "Front - Cut 1 on fold".
                Select Case udtStyle.FNeckline
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1", sBodyText)
                    Case 14
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                        End Select
                End Select

                ' Only the three princess dart names add side fronts. A One Shoulder style gets
                ' the side front lining only when it also has one of those darts.
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)

                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Lining: Cut 2", sBodyText)
                        End Select
                End Select

                ' A Sundress doubles the front yoke count compared with other styles: 2 on fold
                ' instead of 1 on fold, or 4 instead of 2.
                If udtStyle.FYoke Then
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            Select Case udtStyle.UClosure
                                Case 0, 7
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 4", sBodyText)
                            End Select
                        Case Else
                            Select Case udtStyle.UClosure
                                Case 0, 7
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
                            End Select
                    End Select
                End If

                ' A BNeckline of 100 forces two back pieces, even when BClosure is 0.
                Select Case udtStyle.BNeckline
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        End Select
                End Select

                ' Side backs depend only on BDarts. There is no lining branch here like the One
                ' Shoulder case on the front.
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
                End Select

                ' A Sundress blouse gets no back yoke line, even when BYoke is set. Other styles
                ' use the usual BClosure 0 fold test.
                If udtStyle.BYoke Then
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            'skip it
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 0
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back - Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                            End Select
                    End Select
                End If
        End Select

        ' This Select runs after whichever case above was taken and adds trims by style name. None
        ' of these names has a fixed list above, so the bodice pieces for these styles always come
        ' from Case Else.
        Select Case udtStyleText.UStyle
            Case "Sundress"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps - Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties - Cut 4", sBodyText)
            Case "Peplum"
                ' Flounce and Handkerchief produce a single peplum line and ignore both closures
                ' and both belt flags. Any other peplum style lists the front and back peplums,
                ' each followed by its own belt when that belt flag is set.
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Handkerchief"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Front - Cut 1 on fold", sBodyText)

                                If udtStyle.BeltedFront Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Front - Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Front - Cut 2", sBodyText)

                                If udtStyle.BeltedFront Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Front - Cut 2", sBodyText)
                                End If
                        End Select

                        ' Here is an example with UClosure 7, BClosure 2, BeltedFront true and
                        ' BeltedBack false. The lines added are "Peplum Front - Cut 1 on fold",
                        ' "Belt Front - Cut 1 on fold" and "Peplum Back - Cut 2".
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Back - Cut 1 on fold", sBodyText)

                                If udtStyle.BeltedBack Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Back - Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Peplum Back - Cut 2", sBodyText)

                                If udtStyle.BeltedBack Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Back - Cut 2", sBodyText)
                                End If
                        End Select

                End Select
        End Select

        ' The bodice row is closed before the helper calls, so whatever they append comes after it
        ' in sBodyText.
        Call EndBulletListRowHTML(sBodyText)

        ' The four helpers get the same string and read the same shared style state. Their output
        ' appears in this order: sleeves, collars, pockets, hemlines.
        Call GetSleevesNumToCut(sBodyText)

        Call GetCollarsNumToCut(sBodyText)

        Call GetPocketsNumToCut(sBodyText)

        Call GetHemlinesNumToCut(sBodyText)

    End Sub

#End Region

#Region "Dresses"

    ''' <summary>
    ''' Works like the blouse routine but has fewer named styles and a wider set of neckline values
    ''' that give two fronts. It also adds an optional skirt section before the sleeves.
    ''' </summary>
    Friend Sub GetPMCDressesNumToCut(ByRef sBodyText As String)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Pinafore"
                ' A Pinafore dress always cuts the front and the back in two pieces and ignores
                ' both closure settings.
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)

                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
            ' Yoked uses a fixed list that ignores the closures: two fronts and front yokes, and a
            ' back and back yoke on the fold.
            Case "Yoked"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
            Case "Criss Cross"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)

                ' A BClosure of 0 gives one back on the fold, and any other value gives two back
                ' pieces.
                Select Case udtStyle.BClosure
                    Case 0
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                End Select
            Case Else
                ' FNeckline values 12, 13 and 14 all give two fronts here, while the blouse
                ' routine treats only 14 that way. A value of 100 gives a single front not on the
                ' fold.
                Select Case udtStyle.FNeckline
                    Case 12, 13, 14
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                        End Select
                End Select

                ' The side front lining is added only for a One Shoulder style that also has
                ' princess front darts.
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)

                        Select Case udtStyleText.UStyle
                            Case "One Shoulder"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Lining: Cut 2", sBodyText)
                        End Select
                End Select

                ' The Sundress front yoke doubles the usual counts, as it does in the blouse
                ' routine.
                If udtStyle.FYoke Then
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            Select Case udtStyle.UClosure
                                Case 0, 7
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 4", sBodyText)
                            End Select

                            ' For a Sundress, the back yoke is listed inside the FYoke branch.
                            ' BClosure 1 through 5 gives "Cut 4", and any other value gives "Cut 2
                            ' on fold". Because of this, the BYoke branch below skips Sundress so
                            ' the yoke is not listed twice.
                            Select Case udtStyle.BClosure
                                Case 1, 2, 3, 4, 5
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 4", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2 on fold", sBodyText)
                            End Select
                        Case Else
                            Select Case udtStyle.UClosure
                                Case 0, 7
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
                            End Select
                    End Select
                End If

                ' A BNeckline of 100 gives two back pieces whatever BClosure is. Otherwise a
                ' BClosure of 0 gives one back on the fold.
                Select Case udtStyle.BNeckline
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                        End Select
                End Select

                ' Side backs are added only for the three princess dart names.
                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
                End Select

                ' A Sundress with BYoke set but FYoke not set gets no back yoke line, because its
                ' back yoke is only written in the FYoke branch above.
                If udtStyle.BYoke Then
                    Select Case udtStyleText.UStyle
                        Case "Sundress"
                            'skip it
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 0
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back - Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                            End Select
                    End Select
                End If
        End Select

        ' Sundress and Bib Top share one strap line. Unlike the blouse routine, there is no Peplum
        ' case here.
        Select Case udtStyleText.UStyle
            Case "Sundress", "Bib Top"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 4", sBodyText)
        End Select

        ' Closing the bodice row before the skirt call keeps the skirt pieces out of this list.
        ' Those pieces are added only when ULength evaluates true, and they come before the
        ' sleeves.
        Call EndBulletListRowHTML(sBodyText)

        'added section for dress skirts 2/14/23
        If udtStyle.ULength Then GetPMCDressSkirtsNumToCut(sBodyText)

        ' The same four helpers as in the blouse routine run after any skirt pieces, in the same
        ' order.
        Call GetSleevesNumToCut(sBodyText)

        Call GetCollarsNumToCut(sBodyText)

        Call GetPocketsNumToCut(sBodyText)

        Call GetHemlinesNumToCut(sBodyText)

    End Sub

#End Region


End Module
