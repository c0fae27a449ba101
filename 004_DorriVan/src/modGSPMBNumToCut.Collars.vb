' Builds the "how many to cut" bullet rows for collar and neckline facing pieces and appends them
' as HTML to the caller's body text. It reads the shared style selections in udtStyle and their
' display names in udtStyleText, and it passes sBodyText by reference to every HTML helper so all
' output accumulates in one string. When a collar is chosen, one bullet row is opened, the collar
' pieces are listed, and then the neck facings are listed or left out depending on the collar and
' closures. With no collar, a facing-only row is written unless the upper closure or the style
' name rules it out. Each path that calls CreateBulletListRowHTML reaches exactly one
' EndBulletListRowHTML before it returns.
Partial Friend Module modGSPMBNumToCut

    ''***************************************************************
    ''* Purpose:
    ''*   Gets the text string for how many of the collar pattern
    ''*   pieces to cut.
    ''***************************************************************
    Friend Sub GetCollarsNumToCut(ByRef sBodyText As String)

        ' Facing labels come out as "Front Neck Facing" and similar, or as "Front Neck/Armhole
        ' Facing" when the global combo-facing flag is set, so every facing line below shares this
        ' one prefix choice.
        Dim sNeckArm As String = "Neck"

        'Need to change "Neck" to "Neck/Armhole" if it is a Set-in garment
        If gbComboFacing Then sNeckArm = "Neck/Armhole"

        ' Zero or a negative value means no collar was chosen, so control falls to the ElseIf
        ' branch, which lists only neckline facings.
        If udtStyle.CollarStyle > 0 Then

            ' Detached collars get a note written into the body text before the bullet row is
            ' opened, so the note sits above the list and not inside it.
            Select Case udtStyle.CollarStyle
                Case 22
                    InsertGSNoteHTML("The " & udtStyleText.CollarStyle & " collar is a detached collar.", sBodyText)
            End Select

            ' Opens the single bullet row that both selects below append to; it is closed inside
            ' the facing select that follows.
            CreateBulletListRowHTML(sColSpan, sBodyText)

            Select Case udtStyle.CollarStyle
                Case 23, 25    'Hood - Pattern
                    ' A bias-cut collar is doubled only when the garment opens at both front and
                    ' back (both closure codes above zero); if either is zero, one piece is cut on
                    ' the bias.
                    If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on bias", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 on bias", sBodyText)
                    End If

                ' The revere facing count is fixed, and only the back facing depends on the back
                ' closure: a back opening needs two mirrored halves, while a closed back is cut
                ' once on the fold.
                Case 19 'Notched Collar - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Revere Facing: Cut 2; Cut 1 interfacing", sBodyText)
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                Case 18 'Notched Collar & Lapel - Pattern
                    ' For each piece type, a back closure doubles the count. Example: with
                    ' BClosure 0 and LapelStyle 3 the collar is "Cut 2 on fold; Cut 1 interfacing
                    ' on fold", and with BClosure 1 it becomes "Cut 4; Cut 2 interfacing". The
                    ' collar facing stays at Cut 2 in all four combinations.
                    If udtStyle.BClosure > 0 Then
                        Select Case udtStyle.LapelStyle
                            Case 3
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar Facing: Cut 4; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Upper Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Under Collar: Cut 4", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        ' Any lapel style other than 3 splits the collar into upper and under
                        ' pieces, and only the upper piece carries interfacing.
                        Select Case udtStyle.LapelStyle
                            Case 3
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Upper Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Under Collar: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                ' The shawl facing is fixed at two pieces, and only the back facing follows the
                ' back closure, the same way the notched-collar case does.
                Case 20 'Shawl Collar - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Shawl Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                Case 7, 26        'Band Collar, Band Collar - 3pc - Patterns
                    ' A back opening turns the fold pieces into separate halves, so "Cut 2 on
                    ' fold; Cut 1 interfacing on fold" becomes "Cut 4; Cut 2 interfacing" for both
                    ' the collar and the stand.
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Collar Stand: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Collar Stand: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                ' A single piece is listed regardless of closures, with the ribbing-grain warning
                ' added to the line text.
                Case 100 'Ribbing - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)

                ' Same fold-versus-halves rule, but only one count per line and no interfacing:
                ' Cut 1 on fold with no back closure, Cut 2 with one.
                Case 8, 9, 11 'Shirt Collar, Tuxedo Collar, Convertible Collar - Patterns
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 on fold - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    End If

                Case 12 'Hood - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)

                ' The collar display name is used as a prefix for all three hood pieces, and none
                ' of these counts depends on a closure.
                Case 27 'Hood, One Piece - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Hood Center: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Hood Visor: Cut 2; Cut 1 interfacing", sBodyText)

                ' The tab placket is listed first and always once; the collar count after it
                ' follows the back-closure doubling rule.
                Case 10 'Tab Collar - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Tab Placket: Cut 1; Cut 1 interfacing", sBodyText)
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

                ' These collar codes always list four collar pieces, whatever the closures.
                Case 13, 14, 30 'Peter Pan Collar, Cowl Collar Cap Back - Patterns
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)

                Case 15 'Nehru Collar - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Inset: Cut 1; Cut 1 interfacing", sBodyText)

                Case 22 'Detached Collar - Pattern
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)

                ' Testing BClosure for exactly 0 gives the same split as the "> 0" tests elsewhere
                ' only while closure codes are never negative.
                Case 3 'Chadwick Collar - Pattern
                    Select Case udtStyle.BClosure
                        Case 0
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select

                ' Any collar code not named above uses the generic back-closure rule: Cut 2 on
                ' fold with one interfacing on fold, or Cut 4 with two interfacing.
                Case Else
                    If udtStyle.BClosure > 0 Then
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If

            End Select 'udtStyle.CollarStyle

            'This collar patterns are not sewn within the neck facing, so we don't want to itemize all of the facing pieces
            Select Case udtStyle.CollarStyle
                ' For these codes the collar pieces already listed complete the row, so the row is
                ' closed with no front or back facing lines.
                Case 3, 7, 9, 10, 11, 18, 19, 20, 23, 25, 26, 100
                    'Nothing specific for these collar patterns
                    EndBulletListRowHTML(sBodyText)

                ' These codes always add front and back facings, even when the upper closure is 4
                ' or 5. Front facings come in two when UClosure is 1, 2, 3 or 14, and back facings
                ' in two when BClosure is 1, 2, 3 or 5. Code 2 also adds a neck gusset.
                Case 4, 5, 6, 35
                    Select Case udtStyle.UClosure
                        Case 1, 2, 3, 14
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                    Select Case udtStyle.BClosure
                        Case 1, 3, 5
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case 2
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Neck Gusset: Cut 1", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                    EndBulletListRowHTML(sBodyText)

                Case Else
                    ' For every other collar code, upper closure 4 or 5 closes the row with no
                    ' facing lines at all.
                    Select Case udtStyle.UClosure
                        Case 4, 5
                            EndBulletListRowHTML(sBodyText)
                        Case Else
                            ' The front and back facing rules here match those used for codes 4,
                            ' 5, 6 and 35 above.
                            Select Case udtStyle.UClosure
                                Case 1, 2, 3, 14
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select
                            Select Case udtStyle.BClosure
                                Case 1, 3, 5
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                Case 2
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Neck Gusset: Cut 1", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select

                            EndBulletListRowHTML(sBodyText)
                    End Select 'udtStyle.UClosure

            End Select 'udtStyle.CollarStyle

        ElseIf udtStyle.UClosure <> 4 And udtStyle.UClosure <> 5 Then

            ' This branch runs only when no collar is chosen and the upper closure is neither 4
            ' nor 5; in every other no-collar case nothing is appended. The style is matched by
            ' its display text, so a name that differs from the listed strings in any way does not
            ' exit.
            Select Case udtStyleText.UStyle
                Case "Formal Vest", "Wrap Shirt", "Banded Tank", "Leotard", "Skirted Leotard", "Kimono Robe",
                     "Bolero Vest", "Bolero", "Pinafore Vest", "Bustier", "Victorian", "Scarf Wrap", "Strapped",
                     "Strapless", "Bias Cut Slip", "Off Shoulder", "One Shoulder", "Twist", "Shrug", "Hoodie",
                     "Hooded Wrap", "Bib Top", "Overalls", "Poncho"
                    ' Returning before CreateBulletListRowHTML leaves sBodyText untouched, so no
                    ' empty or unclosed row is left behind for these styles.
                    Exit Sub

                Case "Bandeau", "Shoulder Cut Out", "Sweatshirt", "Ballerina", "Shoulder Drape", "Yoga Top", "Deco", "Sports Top", "Infinity"
                    Exit Sub

                Case Else

            End Select

            ' Opens the facing-only row, which is closed once at the end of this branch after the
            ' front and back lines are added.
            CreateBulletListRowHTML(sColSpan, sBodyText)

            ' Closure codes 1, 2, 3, 10, 12, 14 and 16 always give two front facing halves. Codes
            ' 0, 6, 7 and 100 let the front neckline decide. The codes in the empty case, and any
            ' code not listed, add no front facing line here.
            Select Case udtStyle.UClosure
                Case 1, 2, 3, 10, 12, 14, 16

                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                Case 0, 6, 7, 100
                    ' Front neckline 19 needs two halves even on a closed front. Neckline 100 adds
                    ' nothing here, and any other value gets one piece on the fold.
                    Select Case udtStyle.FNeckline
                        Case 100
                            'Nothing specific for Ribbing
                        Case 19
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                Case 4, 5, 8, 9, 11, 13, 15
            End Select

            ' This check runs whatever the upper closure, so front neckline 100 always gets a Cut
            ' 2 front facing line at this point. For example, UClosure 0 with FNeckline 100
            ' produces only this line from the front-facing steps.
            Select Case udtStyle.FNeckline
                Case 100
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Front " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
            End Select

            ' Unlike the collar branch, back closures 6 and 100 also count as openings here and
            ' give two back facing halves. Closure 2 adds the neck gusset as well.
            Select Case udtStyle.BClosure
                Case 1, 3, 5, 6, 100
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                Case 2
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Neck Gusset: Cut 1", sBodyText)
                Case Else
                    ' For any other back closure, back neckline 100 adds no back facing line, and
                    ' all other back necklines get one facing cut on the fold.
                    Select Case udtStyle.BNeckline
                        Case 100
                            'Nothing specific for Ribbing
                        Case Else
                            Select Case udtStyle.UClosure
                                Case 4, 5
                                Case Else
                                    AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Back " & sNeckArm & " Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                            End Select
                    End Select
            End Select

            ' Every path that reaches this point opened the row at the CreateBulletListRowHTML
            ' call above, so the row is closed here even if no bullet items were added to it.
            EndBulletListRowHTML(sBodyText)

        End If 'udtStyle.CollarStyle > 0

    End Sub


End Module
