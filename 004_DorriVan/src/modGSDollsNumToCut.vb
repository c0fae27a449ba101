' Builds the pattern-cutting part of a guide sheet as HTML, appending all output to the sBodyText
' string that each routine receives ByRef. GetWTDNumToCut writes a heading and then picks one
' garment routine by giGarmentType. That routine opens a bullet-list row, adds one item per
' pattern piece chosen from udtStyle and udtStyleText, closes the row, and then calls the shared
' sleeve, collar, pocket and hemline routines in a fixed order. No choice comes from a parameter,
' so udtStyle, udtStyleText, udtLength, udtSetting and udtGlobal must hold the current garment's
' values before any call. FillGSWTDArrays and DollsConstructionNotes route the same garment and
' note choices to step and note writers.
Option Explicit On

Module modGSDollsNumToCut
    ''' <summary>
    ''' Column span passed, as a string, to every CreateBulletListRowHTML call in this module, so
    ''' every pieces row is opened with the same span of 3.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Picks the step array and the step writer for the current giGarmentType. Types 2, 3, 4, 5 and
    ''' 7 share the top-garment path, 6 uses pants and 8 uses skirts. Type 9 goes straight to its
    ''' accessories writer with no Fill call, and any other value writes nothing.
    ''' </summary>
    Friend Sub FillGSWTDArrays(ByRef sBodyText As String)
        Select Case giGarmentType
            Case 2, 3, 4, 5, 7
                ' Each Fill call runs before its matching GuideSheetSteps call on the same path.
                ' Keep that order when adding a garment type.
                FillTopStepsArray()
                SheathGuideSheetSteps(sBodyText)
            Case 6
                FillPantsStepsArray()
                PantGuideSheetSteps(sBodyText)
            Case 8
                FillSkirtsStepsArray()
                SkirtGuideSheetSteps(sBodyText)
            Case 9
                ' Only this branch has no Fill call before its writer.
                WTDAccessoriesGarmentGuide(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the "Patterns to Cut" section for the current garment type.
    ''' </summary>
    Friend Sub GetWTDNumToCut(ByRef sBodyText As String)
        ' The divider and heading are written before the type switch, so type 9 still gets them
        ' before its Exit Sub.
        InsertImageDivider()
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' Type 7 has no case here, so it gets the heading and no pieces list. Types not listed,
        ' including 1, behave the same way.
        Select Case giGarmentType
            Case 3
                GetDressesNumToCut(sBodyText)
            Case 2
                GetBlousesNumToCut(sBodyText)
            Case 4
                GetJacketsNumToCut(sBodyText)
            Case 5
                GetJumpsuitsNumToCut(sBodyText)
            Case 6
                GetPantsNumToCut(sBodyText)
            Case 8
                GetSkirtsNumToCut(sBodyText)
            Case 9
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Lists the body pieces of a top for the current udtStyleText.UStyle. The first Select writes
    ''' the main pieces. The second Select adds extras for a few named styles, which take their body
    ''' pieces from the first Select's Case Else. After the row is closed, every style except "Bra
    ''' Top" also gets sleeves, collars, pockets and hemlines.
    ''' </summary>
    Private Sub GetBlousesNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Only styles named here get their own body pieces. Any other name, including
        ' "Sweatshirt", "Sundress", "Halter" and "Peplum", falls to the Case Else default below.
        Select Case udtStyleText.UStyle
            Case "Formal Vest"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut 2; Cut 2 interfacing", sBodyText)
            Case "Bra Top"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bra Top:  Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps - OPTIONAL: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Ballerina"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            ' For "Dress Shirt", only UClosure 0 puts the back and back yoke on the fold. Any
            ' other UClosure value cuts each of them as 2.
            Case "Dress Shirt"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
                End Select
            Case "Bolero Vest"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 2 lining, if desired", sBodyText)
            Case "Classic Vest"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 1 lining on fold, if desired", sBodyText)
            Case "Pinafore Vest"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining, if desired", sBodyText)
            ' The front pieces and the back pieces are chosen by two separate Selects with
            ' different value sets. For example, UClosure 0 gives the front and lower front on
            ' fold, with the back and lower back also on fold. UClosure 1 gives all four pieces as
            ' Cut 2. The ribbing line is written for every UClosure value.
            Case "Ribbing Inset"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 1, 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 1 on fold", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbing: Cut 2", sBodyText)
            ' The four Selects treat UClosure independently. With 0, every piece is on the fold.
            ' With 2, the front and yoke front are Cut 2 while the back and yoke back stay on
            ' fold. With a value above 3, no front line is written, and the back, yoke front and
            ' yoke back are all Cut 2.
            Case "Yoked"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                End Select
            ' Default body pieces. For the front, UClosure 0 gives one on fold, 1 to 3 give Cut 2,
            ' and any other value writes no front line. For the back, 1 to 3 give one on fold and
            ' every other value, including 0, gives Cut 2. So UClosure 0 yields a folded front
            ' with a Cut 2 back.
            Case Else
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                ' An FDarts or BDarts value of exactly 100 adds the matching side panel, Cut 2.
                ' Any other value adds nothing.
                If udtStyle.FDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End If

                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                If udtStyle.BDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If
        End Select

        ' This Select runs after the body Select and writes into the same open row. Its styles
        ' therefore add their extra pieces below the default front and back pieces.
        Select Case udtStyleText.UStyle
            Case "Sweatshirt"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbing: Cut 1 on fold", sBodyText)
            Case "Sundress"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
            ' "Flounce" and "Handkerchief" peplums get one combined line. Every other PeplumStyle
            ' splits into front and back pieces, and only UClosure 0 puts them on the fold.
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Handkerchief"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 1 on fold", sBodyText)
                                ' A belt piece is written only when the matching BeltedFront or
                                ' BeltedBack flag is True. It follows the same fold-or-2 rule as
                                ' the peplum piece above it.
                                If udtStyle.BeltedFront = True Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 2", sBodyText)
                                If udtStyle.BeltedFront = True Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 2", sBodyText)
                                End If
                        End Select
                        Select Case udtStyle.UClosure
                            Case 0
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 2", sBodyText)
                                If udtStyle.BeltedBack = True Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 2", sBodyText)
                                End If
                        End Select
                End Select
        End Select
        ' The row must be closed here, because each routine called below opens and closes its own
        ' row.
        EndBulletListRowHTML(sBodyText)

        ' "Bra Top" stops after its own pieces, with no sleeve, collar, pocket or hemline rows.
        If udtStyleText.UStyle <> "Bra Top" Then
            GetSleevesNumToCut(sBodyText)
            GetCollarsNumToCut(sBodyText)
            GetPocketsNumToCut(sBodyText)

            GetHemlinesNumToCut(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Lists dress bodice pieces, then strap or tie extras. If udtStyle.ULength is non-zero it adds
    ''' a separate skirt row. Sleeves, collars, pockets and hemlines are then added for every dress
    ''' style.
    ''' </summary>
    Private Sub GetDressesNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            ' The front is lined to match its cut. The back is Cut 2 for UClosure 0, 1 or 100 and
            ' on fold otherwise. So UClosure 0 gives a folded front with a Cut 2 back, and
            ' UClosure 2 folds both.
            Case "Bib Top"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0, 1, 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                End Select
            ' "Strapless" always adds side front and side back pieces, whatever the FDarts and
            ' BDarts values are.
            Case "Strapless"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            ' "Pinafore Apron" writes a fixed list and ignores every udtStyle value.
            Case "Pinafore Apron"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bib Front: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bib Back: Cut 4", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband and Tie: Cut 1 on fold", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Pocket: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pocket Ruffle: Cut 2", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Bib Ruffle: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Ruffle: Cut 2 on fold", sBodyText)
            Case "Pinafore"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining, if desired", sBodyText)
            ' Unlike "Yoked", the front here is Cut 2 for any UClosure other than 0, including
            ' 100. The neck and shoulder bands are written for every UClosure value.
            Case "Yoked Shift"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Bands: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Shoulder Bands: Cut 4; Cut 2 interfacing", sBodyText)
            Case "Kimono"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeves: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 4", sBodyText)
            Case "Yoked"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                End Select
            ' The dress default uses wider value sets than the top default. The front is on fold
            ' for UClosure 0, 1 or 100, is Cut 2 for 2, 3 or 13, and has no line for other values.
            ' The back is on fold for 1 to 3 or 13 and Cut 2 otherwise. So UClosure 1 folds both,
            ' and 100 folds the front only.
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 1, 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 2, 3, 13
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End If

                Select Case udtStyle.UClosure
                    Case 1 To 3, 13
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                If udtStyle.BDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If
        End Select

        Select Case udtStyleText.UStyle
            ' This empty case keeps the shift styles from matching anything else in this Select.
            ' They add no straps or ties.
            Case "Classic Shift", "Dolman Shift", "Raglan Shift", "Yoked Shift"

            Case "Sundress", "Bib Top"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select

        EndBulletListRowHTML(sBodyText)

        ' A ULength of 0 skips the skirt row entirely. Any other value, negative included, writes
        ' it.
        If udtStyle.ULength <> 0 Then
            GetDressSkirtsNumToCut(sBodyText)
        End If

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)

        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists dress skirt pieces by udtStyleText.LStyle, in a separate row. Every line uses the
    ''' fixed colour "gold" instead of GetArrowColor. Most branches decide fold or Cut 2 from the
    ''' bodice's udtStyle.UClosure, while "Bubble Skirt" reads udtStyle.LClosure.
    ''' </summary>
    Private Sub GetDressSkirtsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Classic", "Pleated", "Gathered", "Scarf Hem"
                ' Front: on fold for UClosure 0 or 100, Cut 2 for 1, 2, 3 or 12, and no line for
                ' other values. Back: Cut 2 for 1 or 100, and on fold for everything else. So
                ' UClosure 100 gives a folded front with a Cut 2 back.
                Select Case udtStyle.UClosure
                    Case 0, 100
                        AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case 1, 2, 3, 12
                        AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 1, 100
                        AppendBulletItemHTMLArrow("gold", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow("gold", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
            ' The yoke front is on fold only for UClosure 0. The yoke back is Cut 2 only for 1 or
            ' 100. The skirt under the yoke is then chosen by udtStyleText.LYoke, and its name is
            ' built into each line's text.
            Case "Yoked"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 1, 100
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                End Select

                Select Case udtStyleText.LYoke
                    Case "Straight", "Gathered", "Draped"
                        Select Case udtStyle.UClosure
                            Case 0
                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case 1 To 3
                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select

                        ' Only UClosure 1 cuts this back as 2. Here 100 still falls to the on-fold
                        ' line, unlike the yoke back above.
                        If udtStyle.UClosure = 1 Then
                            AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End If
                    ' Only NumGores 1 or 2 write gore pieces. A value of 2 adds centre front and
                    ' centre back panels to the pieces that 1 writes. Any other NumGores value
                    ' writes no gored skirt lines under the yoke.
                    Case "Gored"
                        Select Case udtStyle.NumGores
                            Case 1
                                Select Case udtStyle.UClosure
                                    Case 0
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case 1 To 3
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                                Select Case udtStyle.UClosure
                                    Case 1, 100
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                            Case 2
                                Select Case udtStyle.UClosure
                                    Case 0
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case 1 To 3
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                                Select Case udtStyle.UClosure
                                    Case 1, 100
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    ' "Handkerchief" gives one line that offers both cutting options, whatever the
                    ' UClosure value.
                    Case "Handkerchief"
                        AppendBulletItemHTMLArrow("gold", "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or Cut 2 on fold", sBodyText)
                End Select
            Case "Pinafore Apron"
                AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Side: Cut 2", sBodyText)
            Case "Circle", "Gathered Circle"
                AppendBulletItemHTMLArrow("gold", "Skirt: Cut 2", sBodyText)
            Case "Gored", "Trumpet"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemHTMLArrow("gold", "Skirt Side Front: Cut 2", sBodyText)

                Select Case udtStyle.UClosure
                    Case 1, 100
                        AppendBulletItemHTMLArrow("gold", "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow("gold", "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemHTMLArrow("gold", "Skirt Side Back: Cut 2", sBodyText)
            Case "Waist Pleats"
                AppendBulletItemHTMLArrow("gold", "Skirt: Cut 4 or Cut 2 on fold", sBodyText)
            Case "Handkerchief"
                AppendBulletItemHTMLArrow("gold", "Skirt: Cut 4 or Cut 2 on fold", sBodyText)
            ' The tier count comes from NumTiers. Tiers 1 and 2 are always written. Tier 3 is
            ' added for 4 or 5, and tier 4 only for 5. So NumTiers 3 gives 2 tiers, 5 gives 4, and
            ' any other value, such as 6, gives 2.
            Case "Tiered"
                AppendBulletItemHTMLArrow("gold", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Yoke Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Tier 2 Back: Cut 2", sBodyText)
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    AppendBulletItemHTMLArrow("gold", "Skirt Tier 3 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow("gold", "Skirt Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    AppendBulletItemHTMLArrow("gold", "Skirt Tier 4 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow("gold", "Skirt Tier 4 Back: Cut 2", sBodyText)
                End If
            ' Each shell piece is paired with a lining piece cut the same way. LClosure 0 folds
            ' the front, and 1 to 3 give Cut 2. Only LClosure 1 makes the back Cut 2.
            Case "Bubble Skirt"
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow("gold", "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "Lining Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow("gold", "Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "Lining Front: Cut 2", sBodyText)
                End Select
                If udtStyle.LClosure = 1 Then
                    AppendBulletItemHTMLArrow("gold", "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow("gold", "Lining Back: Cut 2", sBodyText)
                Else
                    AppendBulletItemHTMLArrow("gold", "Back: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow("gold", "Lining Back: Cut 1 on fold", sBodyText)
                End If
            ' The flounce count is NumTiers written as text, so NumTiers 3 gives "Cut 3".
            Case "Flounced"
                AppendBulletItemHTMLArrow("gold", "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Flounce: Cut " & udtStyle.NumTiers & "", sBodyText)
            Case "Eight Panel"
                AppendBulletItemHTMLArrow("gold", "Skirt: Cut 8", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Facing: Cut 8", sBodyText)
            ' The dress chevron count is NumTiers itself. For example, NumTiers 3 gives "Cut 3 on
            ' fold" for the front.
            Case "Chevron"
                AppendBulletItemHTMLArrow("gold", "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Skirt Skirt Front: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
                Select Case udtStyle.UClosure
                    Case 1, 100
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "Skirt Skirt Backt: Cut " & udtStyle.NumTiers & "", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow("gold", "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "Skirt Skirt Back: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
                End Select
        End Select

        ' "Inset Hem" matches no case in the Select above, so its only pieces are this panel:
        ' InsetPleats 1 gives Cut 2 and 2 gives Cut 1. Any other value writes an empty row.
        Select Case udtStyleText.LStyle
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        AppendBulletItemHTMLArrow("gold", "SkirtInset Panel: Cut 2", sBodyText)
                    Case 2
                        AppendBulletItemHTMLArrow("gold", "SkirtInset Panel: Cut 1", sBodyText)
                End Select
        End Select

        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists jacket and outerwear body pieces, then hood, facing or lining extras for a few styles.
    ''' After the row is closed, sleeves, collars, pockets and hemlines are always added.
    ''' </summary>
    Private Sub GetJacketsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            ' Both poncho styles write one unlabelled body line.
            Case "Vee Poncho", "Square Poncho"
                AppendBulletItemHTMLArrow(GetArrowColor(), " Cut 2 on fold", sBodyText)
            Case "Scarf Wrap"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
            Case "Bolero"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
            Case "Jeans"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Yoke: Cut 2", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
            Case "Layered Cape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 1: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 2: Cut 1 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cape Layer 3: Cut 1 on fold in fashion fabric; cut 1 on fold in lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2 on fold in fashion fabric", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Bow: Cut 1 on fold in fashion fabric or complimentary ribbon", sBodyText)
            ' "Peplum" and "Tail Coat" share the top default's front, side and back rules. They
            ' differ only in the tails or peplum pieces that follow.
            Case "Peplum", "Tail Coat"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End If

                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                If udtStyle.BDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If

                If udtStyleText.UStyle = "Tail Coat" Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tails: Cut 2; Cut 2 lining", sBodyText)
                Else
                    ' For "Circle" or "Handkerchief" peplums, the label is UStyle itself. That is
                    ' always "Peplum" in this branch, so the line reads "Peplum: Cut 2".
                    Select Case udtStyleText.PeplumStyle
                        Case "Circle", "Handkerchief"
                            AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.UStyle & ": Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 2", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 1 on fold", sBodyText)
                    End Select
                End If
            ' The jacket default folds the back only for UClosure 0. Every other value gives Cut
            ' 2, which is the reverse of the top default, where 1 to 3 fold the back.
            Case Else
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                If udtStyle.FDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End If

                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                If udtStyle.BDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If
        End Select

        ' Extras run after the body Select, so "Hoodie", "Hooded Wrap", "Cape" and "Shrug" get the
        ' default front and back pieces first.
        Select Case udtStyleText.UStyle
            Case "Hoodie", "Hooded Wrap"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hood: Cut 2", sBodyText)
            Case "Cape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Slit Facing: Cut 2", sBodyText)
            Case "Shrug"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2, if desired", sBodyText)
        End Select

        EndBulletListRowHTML(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)

        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists jumpsuit bodice pieces, straps or ties, and then either a leotard skirt or the pants
    ''' pieces, all before this routine's row is closed. Sleeves, collars, pockets and hemlines
    ''' follow as separate rows.
    ''' </summary>
    Private Sub GetJumpsuitsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            ' Same fold and lining rules as the dress "Bib Top".
            Case "Bib Top"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0, 1, 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                End Select
                Exit Select
            ' Here the back and yoke back are on fold only for UClosure 1 to 3. The dress and top
            ' "Yoked" styles also fold them for 0.
            Case "Yoked"
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                End Select
            ' Only UClosure 3 cuts the front as 2. The back is Cut 2 for every UClosure value.
            Case "Leotard", "Skirted Leotard"
                Select Case udtStyle.UClosure
                    Case 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                ' Leotards test the dart style names in udtStyleText, while the other branches
                ' test the numeric udtStyle.FDarts and BDarts against 100.
                Select Case udtStyleText.FDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyleText.BDarts
                    Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select

                ' Only a ULength of 2 adds lower pieces. They follow the same UClosure 3 rule as
                ' the upper front, with the lower back always Cut 2.
                Select Case udtStyle.ULength
                    Case 2
                        Select Case udtStyle.UClosure
                            Case 3
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                        End Select
                End Select
            ' Every other jumpsuit style cuts front and back as 2, whatever the UClosure value.
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)

                If udtStyle.FDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End If

                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)

                If udtStyle.BDarts = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If
        End Select

        Select Case udtStyleText.UStyle
            Case "Sundress", "Overalls"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 4", sBodyText)
            Case "Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select

        ' "Leotard" adds nothing here. "Skirted Leotard" adds its skirt. Every other style gets
        ' pants pieces, unless ULength is 0.
        Select Case udtStyleText.UStyle
            Case "Leotard"
            Case "Skirted Leotard"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
            Case Else
                If udtStyle.ULength <> 0 Then
                    ' This call opens and closes its own row while this routine's row is still
                    ' open, so the pants HTML lands between this row's items and the
                    ' EndBulletListRowHTML below.
                    GetJumpsuitPantsNumToCut(sBodyText)
                End If
        End Select

        EndBulletListRowHTML(sBodyText)

        GetSleevesNumToCut(sBodyText)
        GetCollarsNumToCut(sBodyText)
        GetPocketsNumToCut(sBodyText)

        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the pants half of a jumpsuit in its own row. "Princess" adds side front and side back
    ''' pieces, and every other LStyle gets front and back only.
    ''' </summary>
    Private Sub GetJumpsuitPantsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Princess"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
        End Select

        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists pants pieces by udtStyleText.LStyle, then a skort panel, fly and waist finish. Pants
    ''' skip sleeves and collars, so only pockets and hemlines follow.
    ''' </summary>
    Private Sub GetPantsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' These body pieces ignore every closure value. Each style writes a fixed list, and an
        ' unnamed style gets front and back, Cut 2.
        Select Case udtStyleText.LStyle
            Case "Yoga Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke: Cut 1 on fold: in stretch fabric such as rib knit", sBodyText)
            Case "No Sideseam"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2", sBodyText)
            Case "Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Chevron"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
            Case "Princess"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Panties"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front and Back: Cut 1", sBodyText)
            Case "Tights", "Pajamas", "Bloomers"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front and Back: Cut 2", sBodyText)
            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
        End Select

        ' The skort panel is added for any LStyle when SkortPanel is True.
        If udtStyle.SkortPanel = True Then
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skort Panel: Cut 1", sBodyText)
        End If

        ' For pants, only LClosure 9 adds a fly. Skirts add one for 8 or 9.
        Select Case udtStyle.LClosure
            Case 9
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining", sBodyText)
        End Select

        ' LWaist 1 adds a waistband, except for "Wrap Pants", which gets ties instead. LWaist 2
        ' adds front and back facings. Any other LWaist value adds no waist piece.
        Select Case udtStyle.LWaist
            Case 1
                Select Case udtStyleText.LStyle
                    Case "Wrap Pants"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Tie: Cut 4", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                End Select
            Case 2
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
        End Select

        EndBulletListRowHTML(sBodyText)

        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Lists skirt pieces by udtStyleText.LStyle. It adds computed lengths for the crinoline,
    ''' petticoat, hoop and dirndl styles, then the inset panel, fly and waist finish. Most fold
    ''' choices read udtStyle.LClosure, and an LClosure of 6 is the value that turns backs into Cut
    ''' 2.
    ''' </summary>
    Private Sub GetSkirtsNumToCut(ByRef sBodyText As String)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle
            Case "Waist Pleats"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 4 or Cut 2 on fold", sBodyText)
            Case "One Seam"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 1 on fold", sBodyText)
            Case "Yoked"
                ' The yoke has three fixed pairs. LClosure 6 folds the front and cuts the back as
                ' 2. LClosure 7 folds both. Any other value, 0 included, cuts the front as 2 and
                ' folds the back.
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                    Case 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                End Select

                ' The skirt under the yoke follows LClosure like the plain skirt pieces. The front
                ' is on fold for 0, Cut 2 for 1 to 3, and has no line for other values. The back
                ' is Cut 2 only for LClosure 6.
                Select Case udtStyleText.LYoke
                    Case "Straight", "Gathered"
                        Select Case udtStyle.LClosure
                            Case 0
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case 1 To 3
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select

                        If udtStyle.LClosure = 6 Then
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                        Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End If
                    Case "Gored"
                        ' As with dress skirts, only NumGores 1 or 2 write gored pieces, and 2
                        ' adds centre front and centre back panels. Other NumGores values write
                        ' nothing here.
                        Select Case udtStyle.NumGores
                            Case 1
                                Select Case udtStyle.LClosure
                                    Case 0
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case 1 To 3
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                                If udtStyle.LClosure = 6 Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End If

                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                            Case 2
                                Select Case udtStyle.LClosure
                                    Case 0
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case 1 To 3
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select

                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                                If udtStyle.LClosure = 6 Then
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                Else
                                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End If

                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    Case "Handkerchief", "Circle"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select
            ' The side front and side back are always Cut 2. Only the front and back follow
            ' LClosure.
            Case "Gored", "Trumpet"
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                If udtStyle.LClosure = 6 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Else
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End If

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            ' Each shell piece has a matching lining line. The back and lining back are Cut 2 only
            ' for LClosure 6.
            Case "Bubble Skirt"
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                End Select

                If udtStyle.LClosure = 6 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                Else
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 1 on fold", sBodyText)
                End If
            Case "Eight Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)
            Case "Circle", "Gathered Circle"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Circle Skirt: Cut 2", sBodyText)
            Case "Knife Pleats", "Handkerchief"
                AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.LStyle & ": Cut 2", sBodyText)
            Case "Slinky"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            ' Same tier rule as the dress "Tiered" style: NumTiers 4 adds tier 3, and 5 adds tiers
            ' 3 and 4.
            Case "Tiered"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Back: Cut 2", sBodyText)
                End If
            Case "Side Panel"
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                If udtStyle.LClosure = 6 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Else
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End If

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
            ' The flounce count is NumTiers written directly, so NumTiers 2 gives "Cut 2".
            Case "Flounced"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut " & udtStyle.NumTiers & "", sBodyText)
            ' The chevron count is NumTiers plus 2. For example, NumTiers 3 gives "Cut 5 on fold"
            ' in front. For LClosure 6 the back doubles that count and drops the fold, giving "Cut
            ' 10". Otherwise it gives "Cut 5 on fold".
            Case "Chevron"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Chevrons: Cut " & (udtStyle.NumTiers + 2) & " on fold", sBodyText)
                If udtStyle.LClosure = 6 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & ((udtStyle.NumTiers + 2) * 2) & "", sBodyText)
                Else
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) & " on fold", sBodyText)
                End If
            Case "Slash Waist"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Slash Waist Skirt: Cut 1", sBodyText)
            ' "Crinoline" writes six fixed pieces, then one boning line and one bias tape line for
            ' each of udtLength.Length1 to Length4, in that order.
            Case "Crinoline"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 1", sBodyText)

                ' Boning length is the stored tier length less 0.25. It is multiplied by dUnits
                ' only at the end, so the 0.25 is in the same units as udtLength. Example: Length1
                ' = 4 with dUnits = 1 gives 3.75, and with dUnits = 2 gives 7.5, before RoundNum.
                ' The &nbsp; keeps the number and the unit abbreviation on one line in the
                ' rendered HTML.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum((udtLength.Length1 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum((udtLength.Length2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum((udtLength.Length3 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum((udtLength.Length4 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)

                ' Bias tape is the tier length plus two seam allowances, converted at the end. For
                ' example, Length1 = 4 and SeamAll = 0.5 give 5 before dUnits and RoundNum.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length1 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length2 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length3 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length4 + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
            ' "Petticoat" writes five fixed pieces, then six ruffle rectangles. Each ruffle's
            ' first size is the stored length doubled and scaled by RuffleGathers. Its second size
            ' is a width doubled plus two seam allowances.
            Case "Petticoat"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                ' Trace: Length1 = 10, RuffleGathers = 1.5, dUnits = 1 give CInt(30) = 30. Width1
                ' = 2 and SeamAll = 0.5 give RoundNum(5). The first size uses CInt, so it is
                ' always a whole number, and half values round to the nearest even integer, as in
                ' CInt(2.5) = 2. The second size goes through RoundNum.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle 1: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length1 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle 2: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length2 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle 3: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length3 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle 4: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length4 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtLength.Width1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                ' Ruffles 1 to 4 use Width1, while ruffle 5 switches to Width2.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle 5: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length5 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtLength.Width2 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                ' The bottom ruffle takes its length from gdRuffleLength and its width from
                ' udtSetting.RuffleWidth instead of udtLength.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bottom Ruffle: Cut 1 rectangle on straight grain at " & CInt(gdRuffleLength * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
            Case "Hoop Skirt"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                ' The casing is twice the front plus back waist, plus two seam allowances. For
                ' example, 5 and 4 with SeamAll 0.5 give (18 + 1) = 19 before dUnits and RoundNum.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Waist Casing: Cut 1 at " & RoundNum((((gdFWaistLength + gdBWaistLength) * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)

                ' Unlike the crinoline, hoop boning doubles the stored length before taking off
                ' 0.25. For example, Length1 = 10 gives 19.75 before dUnits and RoundNum.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum(((udtLength.Length1 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum(((udtLength.Length2 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum(((udtLength.Length3 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Boning: Cut 1 at " & RoundNum(((udtLength.Length4 * 2) - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)

                ' Doubled length plus two seam allowances. For example, Length1 = 10 with SeamAll
                ' = 0.5 gives 21.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum(((udtLength.Length1 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum(((udtLength.Length2 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum(((udtLength.Length3 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Tape for Boning: Cut 1 at " & RoundNum(((udtLength.Length4 * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
            Case "Dirndl"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back Cut 2:", sBodyText)
                ' Same ruffle formula as the petticoat's bottom ruffle, built from gdRuffleLength
                ' and RuffleWidth.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle: Cut 1 rectangle on straight grain at " & CInt(gdRuffleLength * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum(((udtSetting.RuffleWidth * 2) + (udtSetting.SeamAll * 2)) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & "", sBodyText)
            ' The skirt default handles "Inset Hem" too, so unlike the dress skirt it gets front
            ' and back pieces before the inset panel.
            Case Else
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
        End Select

        ' InsetPleats 1 gives Cut 2 and 2 gives Cut 1. Any other value adds no panel.
        Select Case udtStyleText.LStyle
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 2", sBodyText)
                    Case 2
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 1", sBodyText)
                End Select
        End Select

        ' Skirts add the fly for LClosure 8 or 9, with a longer lining note than the pants fly.
        Select Case udtStyle.LClosure
            Case 8, 9
                AppendBulletItemHTMLArrow(GetArrowColor(), "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
        End Select

        ' LWaist 1 adds a waistband for every style except "Sarong", "Paper Bag" and
        ' "Asymmetrical". LWaist 2 adds facings that follow the same fold rules as the skirt front
        ' and back.
        Select Case udtStyle.LWaist
            Case 1
                Select Case udtStyleText.LStyle
                    Case "Sarong", "Paper Bag", "Asymmetrical"
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                End Select
            Case 2
                Select Case udtStyle.LClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case 1 To 3
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
        End Select

        EndBulletListRowHTML(sBodyText)

        ' Skirts, like pants, get pockets and hemlines only.
        GetPocketsNumToCut(sBodyText)
        GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the sleeve row. iCut is the per-piece count shared by the sleeve, cuff and placket
    ''' lines. A SleeveStyle of 0 or less exits before any row is opened. Otherwise, the row is
    ''' always closed at the end.
    ''' </summary>
    Private Sub GetSleevesNumToCut(ByRef sBodyText As String)
        Dim iCut As Integer

        If udtStyle.SleeveStyle <= 0 Then Exit Sub

        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyle.SleeveStyle
            ' Sleeve styles 13 and 16 write no sleeve piece and leave iCut at 0.
            Case 13, 16

            Case Else
                ' iCut doubles for SleeveStyle 100 and halves for "One Shoulder". So a regular
                ' style gets 2 and 100 gets 4, while "One Shoulder" gets 1 and 2.
                If udtStyleText.UStyle = "One Shoulder" Then
                    If udtStyle.SleeveStyle = 100 Then
                        iCut = 2
                    Else
                        iCut = 1
                    End If
                Else
                    If udtStyle.SleeveStyle = 100 Then
                        iCut = 4
                    Else
                        iCut = 2
                    End If
                End If

                ' Some sleeve lines ignore iCut: 100 always writes "Cut 2 on fold", and 6 and 7
                ' always write "Cut 4". Case 1 writes armhole facings instead of a sleeve. Only 5,
                ' 10, 14, 12, 18 and the default print iCut.
                Select Case udtStyle.SleeveStyle
                    ' Although this line is fixed, the cuff and placket lines below still use the
                    ' iCut of 4 or 2 set for style 100.
                    Case 100
                        AppendBulletItemHTMLArrow("green", "Cape Sleeve: Cut 2 on fold", sBodyText)
                    Case 1
                        AppendBulletItemHTMLArrow("green", "Armhole Facing Front: Cut 2; Cut 2 interfacing", sBodyText)
                        AppendBulletItemHTMLArrow("green", "Armhole Facing Back: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 6, 7
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveStyle & " Sleeve: Cut 4", sBodyText)
                    Case 18
                        AppendBulletItemHTMLArrow("green", "Mock Two Piece Sleeve: Cut " & iCut, sBodyText)
                    ' These styles are split into front and back sleeve pieces, each cut iCut
                    ' times. So a regular garment with style 5 writes two lines of "Cut 2".
                    Case 5, 10, 14
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveStyle & " Front Sleeve: Cut " & iCut, sBodyText)
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveStyle & " Back Sleeve: Cut " & iCut, sBodyText)
                    ' Only the "Raglan Shift" and "Yoked Shift" upper styles mark the raglan
                    ' sleeve as cut on fold.
                    Case 12
                        Select Case udtStyleText.UStyle
                            Case "Raglan Shift", "Yoked Shift"
                                AppendBulletItemHTMLArrow("green", "Raglan Sleeve: Cut " & iCut & " on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow("green", "Raglan Sleeve: Cut " & iCut, sBodyText)
                        End Select

                    Case Else
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveStyle & " Sleeve: Cut " & iCut, sBodyText)
                End Select
        End Select

        ' A cuff line is written only for a positive SleeveCuff other than 5. Values 1, 2, 4, 6 to
        ' 9 and 100 add facing and interfacing counts equal to iCut. Values 3, 10, 15 and 16 write
        ' the cuff alone. Values 11 to 14, and any value not listed, add no cuff line.
        If udtStyle.SleeveCuff > 0 Then
            If Not udtStyle.SleeveCuff = 5 Then
                Select Case udtStyle.SleeveCuff
                    Case 1, 2, 4, 6, 7, 8, 9, 100
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveCuff & " Sleeve Cuff: Cut " & iCut & "; Sleeve Cuff Facing: Cut " & iCut & "; Cut " & iCut & " interfacing", sBodyText)
                    Case 3, 10
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveCuff & " Sleeve Cuff: Cut " & iCut, sBodyText)
                    Case 15, 16
                        AppendBulletItemHTMLArrow("green", udtStyleText.SleeveCuff & " Sleeve Cuff: Cut " & iCut, sBodyText)
                    Case 5

                    Case 11

                    Case 12

                    Case 13

                    Case 14

                End Select
            End If
        End If

        ' Any positive SleevePlacket adds one placket line, cut iCut times and labelled with
        ' udtStyleText.SleevePlacket.
        If udtStyle.SleevePlacket > 0 Then
            AppendBulletItemHTMLArrow("green", udtStyleText.SleevePlacket & " Sleeve Placket: Cut " & iCut, sBodyText)
        End If

        EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' With a positive CollarStyle, writes the collar pieces and then neck facings in one row. With
    ''' no collar, writes only front and back neck facings in their own row, except for the listed
    ''' upper styles, which get no row at all.
    ''' </summary>
    Private Sub GetCollarsNumToCut(ByRef sBodyText As String)
        If udtStyle.CollarStyle > 0 Then
            CreateBulletListRowHTML(sColSpan, sBodyText)

            ' Most collar branches check UClosure > 0. A positive value gives separate pieces, and
            ' 0 or a negative value gives pieces cut on fold.
            Select Case udtStyle.CollarStyle
                Case 23, 25
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Binding: Cut 2 on bias", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Binding: Cut 1 on bias", sBodyText)
                    End If
                Case 19
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Revere Facing: Cut 2; Cut 1 interfacing", sBodyText)
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' Lapel style 3 uses a single collar piece with its facing. Any other lapel splits
                ' the collar into upper and under collars. Both branches add a back neck facing
                ' cut by the same UClosure rule.
                Case 18
                    If udtStyle.UClosure > 0 Then
                        Select Case udtStyle.LapelStyle
                            Case 3
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar Facing: Cut 4; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Upper Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Under Collar: Cut 4", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        Select Case udtStyle.LapelStyle
                            Case 3
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Upper Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Under Collar: Cut 2", sBodyText)
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                Case 20
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Shawl Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' The collar and stand are listed together. Only the positive-UClosure branch cuts
                ' the stand as 4.
                Case 7, 26
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar Stand: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar Stand: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' These collar styles carry a bias note in the same line, and they differ only in
                ' fold or Cut 2.
                Case 8, 9, 11, 24
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2; <b>NOTE: </b> If using ribbing fabric, do not cut on the bias.", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 on fold; <b>NOTE: </b> If using ribbing fabric, do not cut on the bias.", sBodyText)
                    End If
                Case 100
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1", sBodyText)
                Case 12
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                Case 27
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Hood Center: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Hood Visor: Cut 2; Cut 1 interfacing", sBodyText)
                Case 10
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Tab Placket: Cut 1; Cut 1 interfacing", sBodyText)
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                ' These collars, and 15 and 22 below, are Cut 4 whatever the UClosure value. Style
                ' 15 adds an inset.
                Case 13, 14, 30
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                Case 15
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Inset: Cut 1; Cut 1 interfacing", sBodyText)
                Case 22
                    AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                ' Style 3 tests UClosure against 0 exactly, rather than using > 0 like the other
                ' branches.
                Case 3
                    Select Case udtStyle.UClosure
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select
                Case Else
                    If udtStyle.UClosure > 0 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
            End Select

            ' The neck facing is chosen in a second pass over CollarStyle. The styles in the first
            ' case, which already carry their own facings or bindings above, add none here.
            Select Case udtStyle.CollarStyle
                Case 3, 7, 9, 10, 11, 18, 19, 20, 23, 26, 100
                ' No facings
                Case 4, 5, 6, 35
                    ' Neck Facing of the blouse
                    Select Case udtStyle.UClosure
                        ' For collar styles 4, 5, 6 and 35, the back facing is Cut 2 for UClosure
                        ' 0, 1 or 100. The Case Else below uses only 1 or 100.
                        Case 1 To 3
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select

                    Select Case udtStyle.UClosure
                        Case 0, 1, 100
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                ' Every other collar style gets a front facing that is Cut 2 for UClosure 1 to 3,
                ' and on fold otherwise. The back facing is Cut 2 only for 1 or 100.
                Case Else
                    Select Case udtStyle.UClosure
                        Case 1 To 3
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select

                    Select Case udtStyle.UClosure
                        Case 1, 100
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
            End Select

            EndBulletListRowHTML(sBodyText)
        Else
            ' No-collar path, where CollarStyle is 0 or negative. The listed upper styles write
            ' nothing. Any other style gets a neck facing row.
            Select Case udtStyleText.UStyle
                Case "Bolero Vest", "Bolero", "Pinafore Vest", "Scarf Wrap", "Strapless", "One Shoulder", "Shrug", "Bib Top", "Overalls", "Square Poncho", "Vee Poncho", "Pinafore Apron", "Sweatshirt", "Bra Top", "Layered Cape", "Kimono", "Robe", "Yoked Shift"
                ' No Neckline Facings

                Case Else
                    CreateBulletListRowHTML(sColSpan, sBodyText)

                    ' Neck Facing of the blouse
                    Select Case udtStyle.UClosure
                        ' Here the front facing line is written only for UClosure 0 to 3, while
                        ' the back facing line is always written. So UClosure 100 gives a row with
                        ' a Cut 2 back facing and no front facing.
                        Case 0
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        Case 1 To 3
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select

                    Select Case udtStyle.UClosure
                        Case 1, 100
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    End Select
                    EndBulletListRowHTML(sBodyText)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds one fixed construction note for the key in sNote. A key that matches no case adds
    ''' nothing to sBodyText.
    ''' </summary>
    Friend Sub DollsConstructionNotes(sNote As String, ByRef sBodyText As String)
        Select Case sNote
            ' Only UClosure 3 and 6 add a zipper note, about the centre front and centre back
            ' seams respectively. Other values add nothing.
            Case "Insert Upper Zippers"
                Select Case udtStyle.UClosure
                    Case 3
                        InsertGSNoteHTML("The center front seam can be clean finished or finished with decorative trim instead of inserting a zipper.", sBodyText)
                    Case 6
                        InsertGSNoteHTML("The center back seam can be clean finished or finished with decorative trim instead of inserting a zipper.", sBodyText)
                End Select
            Case "Bound Armholes"
                InsertGSNoteHTML("We highly recommend attaching the armhole facing to the armhole before sewing the sideseams.", sBodyText)
            Case "Clean Finish Armholes"
                InsertGSNoteHTML("We highly recommend finishing the armholes before sewing the sideseams.", sBodyText)
            Case "Sleeves"
                InsertGSNoteHTML("We highly recommend attaching the sleeve cap to the armhole and finishing the sleeve hem before sewing the sideseams and sleeve underarms.", sBodyText)
            Case "Doll Sleeves"
                InsertGSNoteHTML("We highly recommend attaching the sleeves to the armholes or finishing the armhole seam allowances prior to sewing the sideseams.  All sleeves in this program can be attached to the armhole prior to sewing the garment sideseams and the sleeve underarm seams.", sBodyText)
            Case "Upper Sideseams"
                InsertGSNoteHTML("We highly recommend hemming the garment or applying any hemline treatments such as ruffles or flounces before sewing both sideseams.", sBodyText)
            Case "WTD Pant Sideseams"
                InsertGSNoteHTML("We highly recommend hemming the pants or applying any hemline treatments such as ruffles or flounces before sewing the inseams.", sBodyText)
            Case "Shoulder Seams"
                InsertGSNoteHTML("We highly recommend clean finishing the neckline before sewing both shoulde seams.", sBodyText)
            Case "WTD Skirt Sideseams"
                InsertGSNoteHTML("We highly recommend finishing the waistline and hemline before sewing both sideseams.", sBodyText)
            ' "Bloomers" and "Panties" share one note about leg elastic and the order of the
            ' sideseams.
            Case "Bloomers", "Panties"
                InsertGSNoteHTML("We highly recommend attaching elastic to the legs before sewing the sideseams.  We also recommend sewing one sideseam and then attaching the waistline elastic before sewing the second sideseam.", sBodyText)
            Case "Tights"
                InsertGSNoteHTML("We highly recommend attaching elastic to the waistline, hemming the pants, or applying any hemline treatments such as ruffles or flounces before sewing the inseams.", sBodyText)
            Case "Lined Vest"
                InsertGSNoteHTML("For smaller dolls or infants, it may not be possible to line the vest as shown below or you may need to attach the lining by hand.", sBodyText)
            Case "Center Seams"
                ' "Center Seams" and "Hemline Treatment" write the same text, so changing one does
                ' not change the other.
                InsertGSNoteHTML("We highly recommend that you leave one vertical seam (center front, center back, or sideseam) open, attach any hemline treatments such as ruffles or flounces, and then close the last vertical seam.", sBodyText)
            Case "Waistband"
                InsertGSNoteHTML("We highly recommend that you leave one vertical seam (center front, center back, or sideseam) open, attach the waistband, and then close the last vertical seam.", sBodyText)
            Case "Elastic Waist"
                InsertGSNoteHTML("We highly recommend that you leave one vertical seam (center front, center back, or sideseam) open, attach the elastic, and then close the last vertical seam.", sBodyText)
            Case "Ribbing Waist"
                InsertGSNoteHTML("We highly recommend that you leave one vertical seam (center front, center back, or sideseam) open, attach the ribbing, and then close the last vertical seam.", sBodyText)
            ' Unlike the open-seam notes above, this one tells the reader to sew one sideseam
            ' before attaching the yoke.
            Case "Waist Yoke"
                InsertGSNoteHTML("We highly recommend sewing one sideseam and then attaching the yoke before sewing the second sideseam.", sBodyText)
            Case "Hemline Treatment"
                InsertGSNoteHTML("We highly recommend that you leave one vertical seam (center front, center back, or sideseam) open, attach any hemline treatments such as ruffles or flounces, and then close the last vertical seam.", sBodyText)
        End Select
    End Sub
End Module
