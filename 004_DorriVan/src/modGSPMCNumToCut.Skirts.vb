' Builds the skirt part of a cutting list as HTML, appending text to the caller's sBodyText string
' in a fixed order. GetPMCSkirtsNumToCut reads the shared style, length, setting and global
' records and chooses bullet lines through several independent Select Case passes: the main skirt
' style, extra pieces for a few styles, a button fly closure, and the waistband type. Every skirt
' bullet is written between CreateBulletListRowHTML and EndBulletListRowHTML, so any new bullet
' must be added inside that pair. After the row is closed, GetPocketsNumToCut and
' GetHemlinesNumToCut append their own output after the skirt pieces.
Partial Module modGSPMCNumToCut

        ''' <summary>
        ''' Takes sBodyText ByRef because every helper call writes into it; the caller gets back its
        ''' own text extended with the note, the bullet row, and the pocket and hemline output. Both
        ''' the text labels in udtStyleText and the numeric codes in udtStyle are read, so the two
        ''' must describe the same selection for the branches to agree.
        ''' </summary>
        Friend Sub GetPMCSkirtsNumToCut(ByRef sBodyText As String)

            ' The chevron note is emitted before CreateBulletListRowHTML, so it comes ahead of the
            ' bullet row rather than inside it; Chevron is matched again in the main style pass
            ' below for its pieces.
            Select Case udtStyleText.LStyle
                Case "Chevron"
                    InsertGSNoteHTML("If fabric is spread flat (not folded), cut right and left chevrons.", sBodyText)
            End Select
            ' Opens the bullet row using the module-level sColSpan; all the
            ' AppendBulletItemHTMLArrow calls that follow come between this call and
            ' EndBulletListRowHTML.
            CreateBulletListRowHTML(sColSpan, sBodyText)

            ' Main style pass: exactly one branch runs per call. Any style not named here,
            ' including Paper Bag, Jeans and Inset Hem, falls to Case Else and gets the basic
            ' Front and Back lines before the extra pieces added in the next pass.
            Select Case udtStyleText.LStyle

                ' Yoked skirts list the yoke pieces first, chosen by the closure label string,
                ' then the lower skirt, chosen by the yoke style text in udtStyleText.LYoke.
                Case "Yoked"

                    ' The closure decides which yoke piece is split: a back zipper gives two yoke
                    ' backs, a side zipper cuts both pieces on the fold, and any other closure
                    ' splits the yoke front instead.
                    Select Case udtStyleText.LClosure
                        Case "Back Zipper"
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                        Case "Side Zipper"
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                    End Select

                    ' Each label embeds the LYoke text, so a Draped choice reads "Yoke Skirt Style
                    ' - Draped Front: Cut 1". An LYoke value not listed here adds no lower-skirt
                    ' line.
                    Select Case udtStyleText.LYoke
                        Case "Draped"
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Right Back: Cut 1", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Left Back: Cut 1", sBodyText)
                        Case "Straight", "Gathered"
                            ' This test uses the numeric closure code, not the label. Codes 0 and
                            ' 7 keep the front whole on the fold, and any other code splits it
                            ' into two pieces.
                            Select Case udtStyle.LClosure
                                Case 0, 7 '# 0 = Back Zipper, 7 = SnapTab
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                            End Select
                            ' Only code 6 splits the back into two pieces; every other closure
                            ' code cuts it on the fold.
                            Select Case udtStyle.LClosure
                                Case 6 '# Eyelets with Cord
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                            End Select

                        Case "Gored"
                            ' The gore count sets the number of panels. A value of 1 gives front,
                            ' side front, back and side back (four lines). A value of 2 adds
                            ' center front and center back (six lines). Any other NumGores value
                            ' adds no lower-skirt lines.
                            Select Case udtStyle.NumGores
                                Case 1
                                    Select Case udtStyle.LClosure
                                        Case 0, 7 '# 0 = Back Zipper
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                    End Select
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                    Select Case udtStyle.LClosure
                                        Case 6 '# Eyelets with Cord
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                        Case Else
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                    End Select
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

                                Case 2
                                    Select Case udtStyle.LClosure
                                        Case 0, 7 '# 0 = Back Zipper
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                    End Select
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                    Select Case udtStyle.LClosure
                                        Case 6 '# Eyelets with Cord
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                        Case Else
                                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                    End Select
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

                            End Select

                        Case "Pleated"
                            ' The pleated lower skirt is a single line with a fixed count of 4,
                            ' independent of closure.
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & ": Cut 4", sBodyText)

                        ' Handkerchief and Circle yokes share one line, and the LYoke text names
                        ' which one, e.g. "Yoke Skirt Style - Circle: Cut 2".
                        Case "Handkerchief", "Circle"
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style - " & udtStyleText.LYoke & ": Cut 2", sBodyText)

                    End Select

                ' Uses the same gore and closure logic as the yoked Gored branch, but with plain
                ' labels and no yoke pieces. A NumGores value other than 1 or 2 lists nothing for
                ' this style.
                Case "Gored"

                    Select Case udtStyle.NumGores
                        Case 1
                            Select Case udtStyle.LClosure
                                Case 0, 7 '# 0 = Back Zipper, 7 = SnapTab
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                            End Select
                            AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                            Select Case udtStyle.LClosure
                                Case 6 '# Eyelets with Cord
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                            End Select
                            AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)

                        Case 2
                            Select Case udtStyle.LClosure
                                Case 0, 7 '# 0 = Back Zipper
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                            End Select
                            AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 2", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                            Select Case udtStyle.LClosure
                                Case 6 '# Eyelets with Cord
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                            End Select
                            AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 2", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                    End Select

                Case "Eight Panel"

                    ' Eight Panel lists a fixed count of 8 for both the skirt and its facing, with
                    ' no closure test.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 8", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Facing: Cut 8", sBodyText)

                Case "Circle"

                    ' Circle here is the whole skirt, which is separate from the Circle yoke style
                    ' handled in the Yoked branch.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Circle Skirt: Cut 2", sBodyText)

                Case "Knife Pleats", "Handkerchief"

                    ' String.Empty & LStyle puts the selected style name into the label, so the
                    ' line reads "Knife Pleats: Cut 2" or "Handkerchief: Cut 2".
                    AppendBulletItemHTMLArrow(GetArrowColor, String.Empty & udtStyleText.LStyle & ": Cut 2", sBodyText)

                Case "Slinky"

                    ' Slinky splits both front and back into two pieces whatever the closure, so
                    ' udtStyle.LClosure is not consulted.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)

                Case "Tiered"

                    ' Tiered always lists the yoke and tiers 1 and 2. Higher tiers depend on
                    ' NumTiers below.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Tier 1 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Tier 1 Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Tier 2 Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Tier 2 Back: Cut 2", sBodyText)
                    ' NumTiers 4 or 5 adds tier 3, and only 5 adds tier 4. So a value of 3 stops
                    ' at tier 2, and a value of 5 gives four front/back tier pairs.
                    If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                        AppendBulletItemHTMLArrow(GetArrowColor, "Tier 3 Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Tier 3 Back: Cut 2", sBodyText)
                    End If
                    If udtStyle.NumTiers = 5 Then
                        AppendBulletItemHTMLArrow(GetArrowColor, "Tier 4 Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor, "Tier 4 Back: Cut 2", sBodyText)
                    End If

                Case "Side Panel"

                    ' Side Panel reuses the front and back closure rules (codes 0 and 7 fold the
                    ' front, code 6 splits the back), then adds two side panels.
                    Select Case udtStyle.LClosure
                        Case 0, 7 '# 0 = Back Zipper
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.LClosure
                        Case 6 '# Eyelets with Cord
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    End Select
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)


                Case "Asymmetrical"

                    ' Asymmetrical pieces are fixed counts with their own yoke and facing lines.
                    ' Waist codes 1 and 2 later skip this style, so those codes add no waistband
                    ' or facing for it.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Godet: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
                Case "Flounced"
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    ' The flounce count is NumTiers itself, turned into text by the &
                    ' concatenation; NumTiers 3 gives "Flounce: Cut 3".
                    AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut " & udtStyle.NumTiers & String.Empty, sBodyText)

                Case "Sarong"
                    ' Sarong lists a lining cut next to each body piece. Waist code 1 later skips
                    ' its waistband.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1; Cut 1 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1; Cut 1 lining", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Tie End: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)

                Case "Chevron"
                    AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                    ' In VB, + binds tighter than &, so NumTiers + 2 is added before it is joined
                    ' to the text. NumTiers 3 gives "Front Chevrons: Cut 5 on fold".
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                    ' Eyelets with cord split the back, so the back chevrons are doubled instead
                    ' of cut on the fold. NumTiers 3 gives (3 + 2) * 2 = 10 back chevrons; any
                    ' other closure gives 5 on fold.
                    Select Case udtStyle.LClosure
                        Case 6 '# Eyelets with Cord
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & String.Empty, sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                    End Select

                Case "Slash Waist"
                    AppendBulletItemHTMLArrow(GetArrowColor, "Slash Waist Skirt - Cut 1", sBodyText)

                Case "Puzzle"
                    ' Puzzle has six numbered sections, each cut twice, with no dependence on
                    ' closure or measurements.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 1 - Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 2 - Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 3 - Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 4 - Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 5 - Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Section 6 - Cut 2", sBodyText)

                Case "Crinoline"
                    ' Crinoline lists its fixed panels and two waistbands first. It then adds four
                    ' boning lines and four bias tape lines, one of each for Length1 through
                    ' Length4.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1", sBodyText)
                    ' Each boning length is the measured length minus 0.25, scaled by
                    ' udtGlobal.dUnits and passed through RoundNum. The unit abbreviation is then
                    ' joined with a non-breaking space. With Length1 = 10 and dUnits = 1, the
                    ' value before RoundNum is 9.75.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length1 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length3 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length4 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)

                    ' Bias tape adds a seam allowance at both ends. With Length1 = 10, SeamAll =
                    ' 0.5 and dUnits = 1, (10 + 0.5 * 2) * 1 gives 11.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length1 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length3 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length4 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                Case "Petticoat"

                    ' Petticoat lists four fixed panels, then six gathered rectangles sized from
                    ' the measured lengths and the ruffle settings.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                    ' Ruffle length is doubled and multiplied by RuffleGathers, and CInt rounds it
                    ' to a whole number; the width goes through RoundNum instead. With Length1 =
                    ' 10, RuffleGathers = 1.5 and dUnits = 1, the length is 30. With Width1 = 3
                    ' and SeamAll = 0.5, the width is 3 * 2 + 1 = 7.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 1: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length1 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtLength.Width1 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 2: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length2 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtLength.Width1 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 3: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length3 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtLength.Width1 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 4: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length4 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtLength.Width1 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    ' Ruffle 5 takes its width from Width2, while ruffles 1 to 4 all use Width1.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle 5: Cut 1 rectangle on straight grain at " & CInt(udtLength.Length5 * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtLength.Width2 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    ' The bottom ruffle's length comes from gdRuffleLength and its width from
                    ' udtSetting.RuffleWidth, using the same formula as the numbered ruffles.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bottom Ruffle: Cut 1 rectangle on straight grain at " & CInt(gdRuffleLength * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtSetting.RuffleWidth * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)

                Case "Hoop Skirt"
                    ' Hoop skirt adds a bias casing for the whole waist, plus four boning lengths
                    ' and four matching bias tape lengths from Length1 to Length4.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    ' The casing covers the front and back waist lengths doubled, plus two seam
                    ' allowances. With gdFWaistLength 7, gdBWaistLength 8, SeamAll 0.5 and dUnits
                    ' 1, (15 * 2 + 1) gives 31.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Waist Casing: Cut 1 at " & RoundNum(((gdFWaistLength + gdBWaistLength) * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    ' Unlike Crinoline, these lengths are doubled before 0.25 is subtracted.
                    ' Length1 = 10 gives 19.75 of boning, and with SeamAll 0.5 the matching bias
                    ' tape line gives 21.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length1 * 2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length2 * 2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length3 * 2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Boning: Cut 1 at " & RoundNum((udtLength.Length4 * 2 - 0.25) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)

                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length1 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length2 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length3 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Bias Tape for Boning: Cut 1 at " & RoundNum((udtLength.Length4 * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)
                Case "Dirndl"

                    AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back Cut 2:", sBodyText)
                    ' The Dirndl ruffle uses the same gdRuffleLength and RuffleWidth formula as
                    ' the petticoat's bottom ruffle.
                    AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle: Cut 1 rectangle on straight grain at " & CInt(gdRuffleLength * 2 * udtSetting.RuffleGathers * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & " by " & RoundNum((udtSetting.RuffleWidth * 2 + udtSetting.SeamAll * 2) * udtGlobal.dUnits) & "&nbsp;" & udtGlobal.sUnitsAbr & String.Empty, sBodyText)

                Case Else
                    ' This default front rule differs from the named styles because it also folds
                    ' the front for code 6. Eyelets with cord therefore give a folded front and a
                    ' split back here.
                    Select Case udtStyle.LClosure
                        Case 0, 6, 7 '# 0 = Back Zipper., 6 = Eyelets With Cord
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.LClosure
                        Case 6 '# Eyelets with Cord
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    End Select
            End Select

            ' The second pass adds extra pieces only for three styles, which already received the
            ' default Front and Back lines above. Every other style adds nothing here.
            Select Case udtStyleText.LStyle
                Case "Paper Bag"
                    AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front and Pocket: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Upper Side Front and Pocket: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                    AppendBulletItemHTMLArrow(GetArrowColor, "Waist Tab: Cut 4", sBodyText)

                Case "Jeans"
                    ' Jeans choose by the closure label: a back zipper splits the yoke in two, and
                    ' anything else cuts it on the fold.
                    Select Case udtStyleText.LClosure
                        Case "Back Zipper"
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 2", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold", sBodyText)
                    End Select

                Case "Inset Hem"
                    ' InsetPleats 1 gives two inset panels and 2 gives one. Any other value adds
                    ' no inset line.
                    Select Case udtStyle.InsetPleats
                        Case 1
                            AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 2", sBodyText)
                        Case 2
                            AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 1", sBodyText)
                    End Select
            End Select

            ' The button fly depends only on the closure label, so it is added for any skirt style
            ' with that closure.
            Select Case udtStyleText.LClosure
                Case "Button Fly"
                    AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
            End Select

            ' The waistband pass is keyed on the numeric LWaist code. Codes that are not listed,
            ' and codes 3, 7 and 8, add no waistband line.
            Select Case udtStyle.LWaist
                Case 1
                    Select Case udtStyleText.LStyle
                        ' These three styles have an empty case, so waist code 1 adds nothing for
                        ' them.
                        Case "Sarong", "Paper Bag", "Asymmetrical"
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                    End Select
                ' Both drawstring codes produce the same single waistband line.
                Case 9, 10 '# Drawstring with Casing/Drawstring with Self Casing
                    AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
                Case 2
                    Select Case udtStyleText.LStyle
                        ' Asymmetrical is excluded from waist code 2, so it gets no facings.
                        Case "Asymmetrical"
                        Case Else
                            Select Case udtStyle.LClosure
                                ' Facings follow the default-style closure rule: codes 0, 6 and 7
                                ' fold the front facing, and only code 6 splits the back facing.
                                Case 0, 6, 7 '# 0 = Back Zipper, 6 = Eyelets With Cord, 7 = SnapTab
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            End Select
                            Select Case udtStyle.LClosure
                                Case 6 '# Eyelets with Cord
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                Case Else
                                    AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            End Select

                    End Select

                Case 5 '# 1-Piece Straight Waistband
                    ' The front waistband is cut on the fold for codes 0 and 7 and split
                    ' otherwise. The back waistband line is the same for every closure.
                    Select Case udtStyle.LClosure
                        Case 0, 7 '# 0 = Back Zipper, 7 = SnapTab
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1 on fold", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2", sBodyText)
                    End Select
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)

                Case 4
                    ' The front is chosen the same way as for code 5, but here the interfacing
                    ' count follows it (1 on fold, 2 when split), and the back line lists no
                    ' interfacing.
                    Select Case udtStyle.LClosure
                        Case 0, 7 '# 0 = Back Zipper, 7 = SnapTab
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                        Case Else
                            AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select
                    AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2", sBodyText)

                Case 100 '# 1-Piece Straight Waistband
                    AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

                Case 6 '# 1-Piece with Belt Loops
                    AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                    ' Belt loops are listed only when the BeltLoops flag is True. The text states
                    ' a fixed yield of 7 loops from the one piece.
                    If udtStyle.BeltLoops = True Then
                        AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                    End If
                Case 3 '# Contoured 2-piece
                Case 7 '# Straight 2-piece
                Case 8 '# Straight 2-piece

            End Select

            ' Closes the row opened by CreateBulletListRowHTML; every skirt bullet must be
            ' appended before this call.
            EndBulletListRowHTML(sBodyText)
            ' Pockets and then hemlines are appended after the row is closed, so their output
            ' follows the skirt pieces in sBodyText in that order.
            GetPocketsNumToCut(sBodyText)
            GetHemlinesNumToCut(sBodyText)

        End Sub

    End Module
