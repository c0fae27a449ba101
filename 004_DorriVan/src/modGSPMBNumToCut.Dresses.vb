' Builds the "number to cut" section of a dress pattern's HTML body by appending one bullet per
' pattern piece to the caller's string. The dress style name in udtStyleText picks the set of body
' pieces. The numeric fields of udtStyle (closures, necklines, darts, length) then decide whether
' each piece is cut as two halves or once on the fold, and which extra pieces are listed. Both
' udtStyle and udtStyleText must be filled in before the call. After the dress row is closed, the
' skirt, sleeve, collar, pocket and hemline routines append their own sections to the same string,
' in that order.
Partial Module modGSPMBNumToCut

    ''' <summary>
    ''' sBodyText is passed ByRef and every helper appends to it, so the caller's text grows in
    ''' place. GetArrowColor is called again for each bullet rather than once for the whole list.
    ''' </summary>
    Friend Sub GetPMBDressesNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The style name must match one of these strings exactly. Any other name, such as
        ' "Sundress" or "Halter", falls through to Case Else and gets its body pieces from the
        ' numeric style fields.
        Select Case udtStyleText.UStyle
            Case "Strapless"
                ' For Strapless, UClosure 1 to 5 or 14 cuts the front as two pieces, and any other
                ' value cuts it once on the fold. For example, UClosure 14 with FNeckline 100
                ' lists six items, each "Cut 2".
                Select Case udtStyle.UClosure
                    Case 1 To 5, 14
                        ' FNeckline 100 adds bra top and bra bottom pieces with their linings, so
                        ' that branch lists six items instead of two.
                        Select Case udtStyle.FNeckline
                            Case 100
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Bottom: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top Lining: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Bottom Lining: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 2", sBodyText)
                        End Select
                    Case Else
                        Select Case udtStyle.FNeckline
                            Case 100
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 1 on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Bottom: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top Lining: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Bra Bottom Lining: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 1 on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                        End Select
                End Select
                ' The back is chosen from BClosure independently of the front test above, so a
                ' split front can be paired with a folded back.
                Select Case udtStyle.BClosure
                    Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back Lining: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back Lining: Cut 1 onfold", sBodyText)
                End Select
                ' These four side pieces are listed for every Strapless dress, whatever its
                ' closures or neckline.
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Front Lining: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Back Lining: Cut 2", sBodyText)
            Case "Twist"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 2", sBodyText)
                ' Only BClosure 0 gives a folded back. Every other value, negatives included,
                ' lists "Cut 2".
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back:  Cut 2", sBodyText)
                End Select
            Case "Yoked"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front:  Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front:  Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back:  Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                End Select
            ' One Shoulder lists a single front and a single back with no closure test.
            Case "One Shoulder"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1", sBodyText)
            Case "Asian"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case "Victorian"
                ' Victorian always lists the same eight pieces, and only the center front mentions
                ' lining.
                AppendBulletItemHTMLArrow(GetArrowColor, "Center Front:  Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
            Case "Criss Cross"
                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
            Case Else
                ' The front rule is decided in this order: neckline 12, 13 or 19, then neckline
                ' 100, then FDarts 100, and only then UClosure. For example, FNeckline 5, FDarts
                ' 100 and UClosure 0 give "Front: Cut 1", not the fold, because FDarts is checked
                ' before UClosure.
                Select Case udtStyle.FNeckline
                    Case 12, 13, 19
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                    Case Else
                        Select Case udtStyle.FDarts
                            Case 100
                                AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 7
                                        AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                                End Select
                        End Select
                End Select
                ' This test is separate from the front rule above, so FDarts 100 lists both
                ' "Front: Cut 1" and "Side Front: Cut 2".
                Select Case udtStyle.FDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                End Select
                ' BNeckline 100 takes priority over the back closure and also adds the knot piece.
                Select Case udtStyle.BNeckline
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Knot: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            ' Here only BClosure 1, 3 or 5 splits the back, while the midriff test
                            ' below splits for any value from 1 to 5. For example, BClosure 2 with
                            ' ULength 3 lists "Back: Cut 1 on fold" together with "Midriff Back:
                            ' Cut 2".
                            Case 1, 3, 5
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        End Select
                End Select
                Select Case udtStyle.BDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                End Select
                ' Midriff pieces appear only when ULength is exactly 3. The front and back midriff
                ' repeat the fold-or-split choices made for the bodice front and back.
                If udtStyle.ULength = 3 Then
                    Select Case udtStyle.UClosure
                        Case 0, 7
                            AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.BClosure
                        Case 1 To 5
                            AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Back: Cut 1 on fold", sBodyText)
                    End Select
                End If
        End Select
        ' This second Select runs after the first one for every style. As a result, Strapless gets
        ' its body pieces followed by straps, while Sundress, Strapped and Bib Top get the Case
        ' Else body pieces followed by straps.
        Select Case udtStyleText.UStyle
            Case "Sundress", "Strapped", "Strapless", "Bib Top"
                AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 4", sBodyText)
        End Select
        ' The dress row is closed here, before the other routines run, so their sections come
        ' after a finished list rather than inside it.
        EndBulletListRowHTML(sBodyText)

        ' The order of these calls fixes the order of the sections in the output text.
        GetPMBDressSkirtsNumToCut(sBodyText)
        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

End Module
