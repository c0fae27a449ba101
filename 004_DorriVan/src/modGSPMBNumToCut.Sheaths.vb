' Builds the cutting list for sheath-style dresses by appending arrow bullet items of HTML to a
' string passed by reference. The style name in udtStyleText.UStyle picks the pieces: named styles
' get fixed lists, and any other name gets pieces derived from the numeric options in udtStyle,
' such as neckline, darts, closures and train. The bodice pieces come first, then straps, ties or
' belt, then an optional train. All of these sit between CreateBulletListRowHTML and
' EndBulletListRowHTML, so they land inside one bullet row. The sleeve, collar, pocket and hemline
' helpers are called only after that row is closed, and they append their own sections to the same
' string. udtStyle, udtStyleText and sColSpan are module-level state read here and must be filled
' in before the call.
Partial Module modGSPMBNumToCut

    ''' <summary>
    ''' sBodyText is only ever appended to, so whatever the caller already holds stays in front of
    ''' this section; the order of the calls below is the order the lines appear in the output.
    ''' </summary>
    Friend Sub GetPMBSheathsNumToCut(ByRef sBodyText As String)

        'print bullet item
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Only the exact names listed get a fixed piece list; any other name, including Sundress,
        ' Halter, Strapped, Strapless and Off Shoulder, drops to Case Else and has its pieces
        ' worked out from the style options.
        Select Case udtStyleText.UStyle

            ' One piece dresses with vintage inspired shapes
            Case "Kimono Robe"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 4; Cut 2 interfacing", sBodyText)
                ' The sleeve line passes the fixed colour "green" instead of GetArrowColor, unlike
                ' every other line in this method.
                AppendBulletItemHTMLArrow("green", "Sleeves: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sash: Cut rectangle to desired length and width", sBodyText)

            Case "Wrap Dress"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                ' A back closure value from 1 to 5 splits the back into two pieces; any other
                ' value, including 0, gives a single back on the fold. For example, BClosure 3
                ' prints "Back: Cut 2" and BClosure 0 or 7 prints "Back: Cut 1 on fold".
                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                ' The belt line is printed whatever the closure value is.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut 2 or Cut 2 Optional Ties", sBodyText)

                'Vintage Dress Shapes
            Case "Asian"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1", sBodyText)

                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Yoked"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)

                ' The yoke back follows the same 1 to 5 split as the back, so the two pieces are
                ' always both halved or both on the fold.
                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                End Select

            ' Both names share the same four on-fold pieces and ignore closures; Empire Sundress
            ' also gets a strap line in the second style switch below.
            Case "Empire Sundress", "Empire Peasant"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

            Case "Inset Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)

                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Belted"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Pleated"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText) ' Pleated

                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select


            Case "Bias Cut Slip"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 2; Cut 2 Lining: optional", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Back: Cut 2; Cut 2 Lining: optional", sBodyText)

            Case "Camisole"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Panel: Cut 2", sBodyText)

            Case "Criss Cross"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                ' Unlike the other styles, only a back closure of exactly 0 gives a folded back
                ' here; any non-zero value, including 6 or 7, prints "Back:  Cut 2".
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back:  Cut 1 on fold", sBodyText) 'inset yoke dress
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back:  Cut 2", sBodyText)
                End Select

            Case "One Shoulder"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)

            ' This branch assembles the bodice in independent passes: front, side front, back,
            ' side back, and an extra Sundress lining. Each pass looks at different udtStyle
            ' fields, so a piece list can combine results from several of them.
            Case Else
                ' Front neckline 100 gives a single front and skips the dart and closure checks,
                ' except for Strapless. Value 19 gives two fronts.
                Select Case True
                    ' Select Case True tests the cases in order and stops at the first true one.
                    ' Strapless is kept out of the first case, so a Strapless style with FNeckline
                    ' 100 falls through to the darts and closure checks. For example, Halter with
                    ' FNeckline 19 prints "Front: Cut 2" and no front lining line.
                    Case udtStyle.FNeckline = 100 AndAlso udtStyleText.UStyle <> "Strapless" 'Not Selected
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Case udtStyle.FNeckline = 19
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                    Case Else

                        ' When FDarts is 100 the front is halved and no front lining line is
                        ' written here; the side front pieces for that case are added in the pass
                        ' after this block.
                        Select Case udtStyle.FDarts
                            Case 100 'Not Selected
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                            Case Else
                                ' A front closure of 0 or 7 gives fronts cut on the fold; any
                                ' other value halves the front and its lining. A style name not
                                ' listed in the inner switches gets no front line at all from this
                                ' path.
                                Select Case udtStyle.UClosure
                                    Case 0, 7 ' No Closure or
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                ' Strapless with FNeckline 100 only reaches this
                                                ' test when FDarts is not 100. It adds the bra top
                                                ' and bottom pieces and their linings around the
                                                ' front; other neckline values get just the front
                                                ' and the front lining.
                                                If udtStyle.FNeckline = 100 Then 'Not Selected Is a straight strapless without a bra? 
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 1 on fold", sBodyText)


                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top: Cut 2", sBodyText)
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom: Cut 2", sBodyText)


                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 1 on fold", sBodyText)

                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top Lining: Cut 2", sBodyText)
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom Lining: Cut 2", sBodyText)
                                                Else
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 1 on fold", sBodyText)

                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 1 on fold", sBodyText)
                                                End If
                                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder"
                                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)

                                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 1 on fold", sBodyText)
                                        End Select
                                    Case Else
                                        Select Case udtStyleText.UStyle
                                            Case "Strapless"
                                                ' The same Strapless split as the folded case, but
                                                ' every front and front lining piece is cut in two
                                                ' because the front closure value is not 0 or 7.
                                                If udtStyle.FNeckline = 100 Then 'Not Selected Is a straight strapless without a bra? 
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 2", sBodyText)


                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top: Cut 2", sBodyText)
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom: Cut 2", sBodyText)


                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)

                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top Lining: Cut 2", sBodyText)
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Bottom Lining: Cut 2", sBodyText)
                                                Else
                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front:  Cut 2", sBodyText)

                                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                                                End If
                                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder"
                                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)
                                        End Select
                                End Select
                        End Select
                End Select

                ' Side fronts are printed only when FDarts is 100, the same value that made the
                ' front "Cut 2" above. The lining line is added only for the listed style names.
                Select Case udtStyle.FDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                        Select Case udtStyleText.UStyle
                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                        End Select
                End Select

                ' BNeckline 100 gives a halved back plus a knot piece and ignores the back closure
                ' and train settings completely.
                Select Case udtStyle.BNeckline
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)

                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1 To 5
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)

                                Select Case udtStyleText.UStyle
                                    Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Lining: Cut 2", sBodyText)
                                End Select

                            Case Else
                                ' Without a back closure, a TrainStyle of 100 still splits the
                                ' back into two pieces. The back lining line below stays on the
                                ' fold whichever way the back itself is cut.
                                If udtStyle.TrainStyle = 100 Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                End If

                                Select Case udtStyleText.UStyle
                                    Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Lining: Cut 1 on fold", sBodyText)
                                End Select

                        End Select
                End Select

                ' Side backs depend only on BDarts being 100, independently of the front darts and
                ' the back neckline.
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                        Select Case udtStyleText.UStyle
                            Case "Sundress", "Halter", "Strapped", "Off Shoulder", "One Shoulder", "Strapless"
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back Lining: Cut 2", sBodyText)
                        End Select
                End Select

                ' For Sundress, a further "Side Back Lining: Cut 2" line is tied to the front
                ' darts, not the back darts. With both FDarts and BDarts at 100, the line is
                ' printed twice.
                Select Case udtStyleText.UStyle
                    Case "Sundress"
                        Select Case udtStyle.FDarts
                            Case 100
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back Lining: Cut 2", sBodyText)
                        End Select
                End Select

        End Select

        ' This switch runs for every style after the bodice pieces, including the named ones. For
        ' example, Camisole and Bias Cut Slip get the strap line, Halter gets ties, and Belted
        ' gets front and back belt pieces.
        Select Case udtStyleText.UStyle

            Case "Sundress", "Empire Sundress", "Strapped", "Strapless", "Bias Cut Slip", "Camisole"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)

            Case "Belted"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 4", sBodyText)
            Case Else
                'Nothing to print
        End Select

        ' A TrainStyle of 100 adds the train, its lining and a grosgrain template for any style.
        ' Both texts start with a space, so they render with a leading space inside the bullet.
        If udtStyle.TrainStyle = 100 Then
            AppendBulletItemHTMLArrow(GetArrowColor(), " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor(), " Template: Cut 1 from grosgrain", sBodyText)
        End If

        'end print bullet item
        EndBulletListRowHTML(sBodyText)

        'sleeve section
        GetSleevesNumToCut(sBodyText)

        'collars section
        GetCollarsNumToCut(sBodyText)

        'pocket section
        GetPocketsNumToCut(sBodyText)

        'hem or compare hems pages section
        GetHemlinesNumToCut(sBodyText)


    End Sub

End Module
