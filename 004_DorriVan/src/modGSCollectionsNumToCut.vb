''' <summary>
''' Builds the "Patterns to Cut" part of a generated HTML page for several garment families by
''' appending text to a string that is passed ByRef through every helper. Each routine reads the
''' shared udtStyle and udtStyleText values and picks bullet items with nested Select Case blocks on
''' style names and numeric codes. It places those items between CreateBulletListRowHTML and
''' EndBulletListRowHTML. Most routines first call InsertImageDivider and InsertGSHeadingHTML, then
''' close their list and pass sBodyText on to some of the sleeve, collar, pocket and hemline
''' routines in a fixed order. GetPMB05SkirtsNumToCut and GetPMB08PantsNumToCut are called from
''' GetPMB05NumToCut and GetPMB08NumToCut, and each writes its own list row.
''' </summary>
Module modGSCollectionsNumToCut
    ''' <summary>
    ''' Column-span text handed to every CreateBulletListRowHTML call in this module, so changing it
    ''' alters each list row these routines open, including the nested skirt row opened by
    ''' GetPMB05SkirtsNumToCut.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ' Garment: Haute Couture Technique
    Friend Sub GetPMB05NumToCut(ByRef sBodyText As String)
        ' Insert divider graphic
        InsertImageDivider()

        ' GS section heading
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' This first block adds the bodice pieces for styles that have their own pattern set. A
        ' UStyle not named here, such as Flapper, Camisole or Princess Pleats, adds nothing at
        ' this step and gets its front and back from the shared blocks further down. Those blocks
        ' test UStyle again, so one style can collect lines from several blocks. For example,
        ' Chevron gets Front and Sections here and then a Back line from the back-neckline block.
        Select Case udtStyleText.UStyle
            ' Chevron lists only front and section pieces here. Its Back line comes later because
            ' Chevron is in the back-neckline block's style list.
            Case "Chevron"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sections 1 - 6: Cut 1 each on fold", sBodyText)

            ' Curved Yokes, Deep Plunge, Diamond Chemise, Princess with Inset Panel and Scoop and
            ' Swoop name their own back pieces in this block. They are not in the back-neckline
            ' block's list, so they receive no second Back line from it.
            Case "Curved Yokes"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

            ' Deep Vee is also in the back-neckline block, so its main Back and any Side Back are
            ' decided there by BNeckline, BClosure and BDarts rather than here.
            Case "Deep Vee"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side : Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

            ' These counts are fixed: no neckline, closure or dart code is read for Deep Plunge.
            Case "Deep Plunge"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)

            ' All six Diamond Chemise counts are fixed, with on-fold center and lower pieces at
            ' the front only. Every back piece is cut in pairs whatever the back closure.
            Case "Diamond Chemise"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)

            ' Only the front and the three insets are listed here. The main Back for Diamond
            ' Insets is added later by the back-neckline block, which includes this style.
            Case "Diamond Insets"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Inset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Inset: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Inset: Cut 1", sBodyText)

            ' The combined Front/Back label covers both sides in one line, so this style and
            ' Oversized Kimono are left out of the back-neckline block. Oversized Kimono repeats
            ' these two lines and adds a belt.
            Case "Kimono Yoke with Pleats"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front/Back: Cut 2 on fold", sBodyText)

            Case "Oversized Kimono"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front/Back: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: 2", sBodyText)

            ' Pie Wedge Top gets only front-side pieces here. Its Back and optional Side Back come
            ' from the back-neckline block.
            Case "Pie Wedge Top"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Wedge: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Wedge: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

            ' The left and right fronts are cut once each because they are separate patterns. The
            ' back for Pleated Crossover is decided by the back-neckline block.
            Case "Pleated Crossover"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Vestee: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Pleated Panel: Cut 1", sBodyText)

            ' The Front count depends on two codes. FNeckline 19 or 100 gives two fronts whatever
            ' the closure. Any other neckline gives one front on the fold when UClosure is 0 or 7,
            ' and two otherwise. For example, FNeckline 5 with UClosure 7 yields "Front: Cut 1 on
            ' fold", while FNeckline 5 with UClosure 2 yields "Front: Cut 2". The four side pieces
            ' and the back after this test are the same in every case.
            Case "Princess with Inset Panel"
                ' Front neckline with Side cut
                Select Case udtStyle.FNeckline
                    Case 19, 100 ' Front Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Side Back: Cut 2", sBodyText)

            ' Each Scoop and Swoop piece is cut once and no code is read. Because the style is not
            ' in the back-neckline block, these are its only bodice lines.
            Case "Scoop and Swoop"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1", sBodyText)

            ' A single combined pattern is listed. Sleeves, collars, pockets and hemlines are
            ' still appended after the list closes, as for every style.
            Case "Square Hemline Top"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2 on fold", sBodyText)

            ' Teardrop Insets lists only front-side pieces here. It is in the back-neckline block,
            ' which supplies its Back.
            Case "Teardrop Insets"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Inset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Inset: Cut 2", sBodyText)

            ' X Yoke gets its front yoke and panels here and its back from the back-neckline block
            ' further down.
            Case "X Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

            ' Both Yoked styles are in the back-neckline block, so only front pieces are named in
            ' their branches.
            Case "Yoked with Shirring"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)

            ' The placket pieces are cut singly with the printed side up on face-up fabric, so
            ' left and right are produced as separate patterns rather than as mirrored pairs.
            Case "Yoked with Placket"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Yoke Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Yoke Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 printed side up with fabric face up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Left Front: Cut 1 printed side up with fabric face up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Right Front: Cut 1 printed side up with fabric face up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Godet: Cut 1 printed side up with fabric face up", sBodyText)

        End Select

        ' Waist finishes
        Select Case udtStyleText.UStyle
            ' Flapper, Camisole and Princess Pleats get their front pieces only from this block.
            ' Here only FNeckline 100 forces two fronts. A value of 19, which the Princess with
            ' Inset Panel branch treats like 100, goes on to the closure test instead. Camisole
            ' alone also gets an optional lining line whose count matches the front's, which is
            ' why the Camisole check sits inside each closure branch.
            Case "Flapper", "Camisole", "Princess Pleats"
                Select Case udtStyle.FNeckline
                    Case 100 ' Front Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            ' UClosure 0 or 7 makes a one-piece front cut on the fold. For
                            ' example, a Camisole with FNeckline 4 and UClosure 0 gets "Front: Cut
                            ' 1 on fold" followed by "Front Lining: Cut 1 on fold - Optional".
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Camisole"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 1 on fold - Optional", sBodyText)
                                End Select
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Camisole"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2 - Optional", sBodyText)
                                End Select
                        End Select
                End Select
                ' The side-front test runs after the front test whatever neckline branch was
                ' taken. FDarts 100 adds Side Front and, for Camisole, its optional lining. Any
                ' other FDarts value adds no side piece.
                Select Case udtStyle.FDarts
                    Case 100 ' Side Cut
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle ' Lining Pattern
                            Case "Camisole"
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2 - Optional", sBodyText)
                        End Select
                End Select
        End Select

        ' Back neckline with Side Cut
        Select Case udtStyleText.UStyle
            ' This block decides the main back for twelve styles. Three of them get nothing from
            ' the first block, and the other nine list no plain Back line there, so each style
            ' reaching this point receives exactly one Back line.
            Case "Flapper", "Camisole", "Chevron", "Deep Vee", "Diamond Insets", "Pie Wedge Top", "Princess Pleats", "Pleated Crossover", "Teardrop Insets", "X Yoke", "Yoked with Shirring", "Yoked with Placket"
                ' BNeckline 100 gives two backs whatever BClosure is. Otherwise BClosure 1 or 3
                ' gives two backs and any other value gives one back on the fold. For example, a
                ' Camisole with BNeckline 4 and BClosure 0 gets "Back: Cut 1 on fold" plus "Back
                ' Lining: Cut 1 on fold - Optional".
                Select Case udtStyle.BNeckline
                    Case 100 ' Back Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 3 ' Back Closure: Invisible Zipper, Slide Fastener
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Camisole"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Lining: Cut 2 - Optional", sBodyText)
                                End Select
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                Select Case udtStyleText.UStyle
                                    Case "Camisole"
                                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Lining: Cut 1 on fold - Optional", sBodyText)
                                End Select
                        End Select
                End Select

                ' Side Cut
                Select Case udtStyle.BDarts
                    ' This mirrors the FDarts rule for the front: BDarts 100 adds two Side Back
                    ' pieces plus, for Camisole only, an optional lining. Other values add no side
                    ' back.
                    Case 100 ' Side Cut
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                        Select Case udtStyleText.UStyle ' Lining Pattern
                            Case "Camisole"
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back Lining: Cut 2 - Optional", sBodyText)
                        End Select
                End Select
        End Select

        ' Straps and Ties
        Select Case udtStyleText.UStyle
            ' Straps apply only to these two styles and are always listed with both counts, so the
            ' reader chooses between straps and ties.
            Case "Camisole", "Princess Pleats"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
        End Select

        ' Dress Lengths
        Select Case udtStyle.ULength
            ' ULength 4 sends every dress to the skirt routine regardless of LStyle. Any other
            ' length calls it only for Classic, Gathered Side and Side Drape, so a Gathered or
            ' Circle LStyle at another length adds no skirt pieces. The call is made while this
            ' routine's row is still open. The skirt routine opens and ends a row of its own, then
            ' control returns here to end the outer row and append sleeves, collars, pockets and
            ' hemlines, in that order.
            Case 4 ' Dress Length
                GetPMB05SkirtsNumToCut(sBodyText)
            Case Else ' City/Jean
                Select Case udtStyleText.LStyle
                    Case "Classic", "Gathered Side", "Side Drape"
                        GetPMB05SkirtsNumToCut(sBodyText)
                End Select
        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

        ' Get Sleeves
        GetSleevesNumToCut(sBodyText)

        ' Get Collars
        GetCollarsNumToCut(sBodyText)

        ' Get Pockets
        GetPocketsNumToCut(sBodyText)

        ' Get Hemlines
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Appends skirt pieces chosen by udtStyleText.LStyle, with udtStyle closure codes deciding
    ''' between one piece on the fold and a cut pair. It writes no divider or heading of its own,
    ''' because it runs inside a section its caller has already started. It does open and end its
    ''' own list row.
    ''' </summary>
    Friend Sub GetPMB05SkirtsNumToCut(ByRef sBodyText As String)
        ' Only the Trimmed style with Fringe trim gets these notes. They are written before this
        ' routine's list row opens, so they appear above the skirt bullets.
        Select Case udtStyleText.LStyle
            Case "Trimmed"
                Select Case udtStyleText.TrimType
                    Case "Fringe"
                        InsertGSNoteHTML("The template can be used to cut fringe, beads or other trim, as desired.", sBodyText)
                        InsertGSNoteHTML("Trim placement and number of trim pieces to cut may vary based on the length of the fringe or beaded trim.", sBodyText)
                End Select
        End Select

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.LStyle

            ' These four lower styles share the same front and back rules. UClosure 0, 3 or 7
            ' gives one skirt front on the fold, and 1, 2, 4, 5, 12 or 100 gives two.
            Case "Classic", "Gathered", "Gathered Side", "Side Drape"
                Select Case udtStyle.UClosure
                    Case 0, 3, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case 1, 2, 4, 5, 12, 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                    Case 6
                    Case 8
                    Case 9
                    Case 10
                    Case 11
                End Select

                ' The back test uses a range: BClosure 1, 2, 3 or 4 gives two backs, and any other
                ' value, including 0, gives one on the fold. This is wider than the bodice back
                ' block in GetPMB05NumToCut, where only 1 and 3 split the back.
                Select Case udtStyle.BClosure
                    Case 1 To 4
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                End Select

            ' Circle and Handkerchief skirts read no closure code and always list two skirt
            ' pieces.
            Case "Circle", "Handkerchief"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)

                ' Chevrons
            Case "Chevron"
                ' The piece count is derived from NumTiers. Because & binds more loosely than +,
                ' NumTiers + 2 is computed before it is joined into the label. With NumTiers 3 and
                ' UClosure 0 the line reads "Front Chevrons: Cut 5 on fold". With UClosure 2 each
                ' tier is cut in pairs, so (3 + 2) * 2 gives "Cut 10".
                Select Case udtStyle.UClosure ' Skirt Front Closure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & " ", sBodyText)
                End Select
                ' The back uses only BClosure 0 for on-fold pieces, while the front uses 0 or 7.
                ' With NumTiers 3, a BClosure of 7 therefore gives "Back Chevrons: Cut 10" even
                ' though the same value folds the front.
                Select Case udtStyle.BClosure ' Skirt Back Closure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & " ", sBodyText)
                End Select

                ' Flared Hip Yoke
            Case "Flared Hip Yoke"
                ' Flared Hip Yoke pieces are all cut singly and no closure code is read.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1", sBodyText)

            ' Only the inset is listed for this style. No skirt front or back lines are added
            ' here.
            Case "Front Inset Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front Inset: Cut 1 on fold", sBodyText)

            ' The center godet is cut on the fold and four side godets are cut separately. No
            ' closure code is read.
            Case "Godet Insert"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Center Godet: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Godet: Cut 4", sBodyText)

            ' Pieces are produced only when NumGores is 100. Within that case, UClosure 0 or 7
            ' gives one front on the fold and 1 through 4 gives two. BClosure 1 or 3 splits the
            ' back. Side Front and Side Back are always listed as pairs.
            Case "Gored"
                Select Case udtStyle.NumGores
                    Case 100 ' All Other Skirts
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                            Case 1 To 4
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                        End Select

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.BClosure
                            Case 1, 3
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                        End Select

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Back: Cut 2", sBodyText)
                End Select

            ' Both options are written into one line, so the cutter chooses between four separate
            ' pieces and two on the fold.
            Case "Knife Pleats"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 4 or Cut 2 on fold", sBodyText)

            ' One line covers the inset panels. No skirt front or back is listed for this style.
            Case "Side Inset Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Inset Panel: Cut 2 on fold", sBodyText)

            ' Stepped Yoke
            Case "Stepped Yoke"
                ' The yoke and the skirt beneath it follow the same front decision, so they always
                ' agree: UClosure 0 or 7 folds both, and any other value cuts both in pairs.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select

                ' Only BClosure 1 splits the back yoke and back. A value of 3, which splits the
                ' back in the Classic group and in Gored, gives on-fold pieces here.
                Select Case udtStyle.BClosure
                    Case 1
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                End Select

            ' The front and back are decided separately: UClosure 0 or 7 folds the front, and only
            ' BClosure 0 folds the back. The Overlay line is added after both whatever the codes
            ' are.
            Case "W Overlay"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Overlay: Cut 2 on fold", sBodyText)

            ' The skirt is made only from eight godet pieces, so no front, back or closure line is
            ' listed.
            Case "Eight Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Godet: Cut 8", sBodyText)

            ' Side Pleats and side train
            Case "Side Pleats", "Side Train"
                ' Side Pleats and Side Train share the W Overlay closure rules without the
                ' overlay. For example, UClosure 7 with BClosure 0 gives one front and one back,
                ' both on the fold.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                End Select

            ' Trimmed
            Case "Trimmed"
                ' Fringe gets a template line cut on the fold. Any other trim type builds its
                ' label from TrimType itself, so a TrimType of Beads yields "Beads: Cut number as
                ' desired.".
                Select Case udtStyleText.TrimType
                    Case "Fringe"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Template: Cut number of templates as desired ON FOLD", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "" & udtStyleText.TrimType & ": Cut number as desired.", sBodyText)
                End Select

                ' Wrap Around Skirt
            Case "Wrap Around"
                ' The wrap skirt halves are cut once each with the printed side up, so they are
                ' not mirrored and no closure code is read.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 - printed side UP on fabric RIGHT side up", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 - printed side UP on fabric RIGHT side up", sBodyText)

                ' Zig Zag Yoke
            Case "Zig Zag Yoke"
                ' All four Zig Zag Yoke pieces are cut on the fold whatever the front or back
                ' closure is.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

    End Sub

    ' Garment: PMB06 Patterns
    Friend Sub GetPMB06NumToCut(ByRef sBodyText As String)
        ' Insert divider graphic
        InsertImageDivider()

        ' GS section heading
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Top side Patterns - Which Pattern is being used for the top?
        Select Case udtStyleText.LStyle
            ' Pieces are chosen by udtStyleText.LStyle. For twelve of the styles,
            ' udtStyle.LClosure decides the back: 6 gives two backs and any other value gives one
            ' on the fold. After the style pieces, the routine adds waist pieces from LWaist, ends
            ' the list and appends only the pocket section. It does not call the sleeve, collar or
            ' hemline routines.
            Case "Double U Yoke" ' Pants Yoke starts at waist level
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            ' Zig Zag Yoke reads no closure code, so its back yokes and back are always cut on the
            ' fold.
            Case "Zig Zag Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            ' The front and lower skirt pieces are cut singly while both yokes are cut on the
            ' fold. LClosure is not consulted.
            Case "Flared Hip Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Skirt Back: Cut 1", sBodyText)

            Case "Front Inset Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 1 on fold", sBodyText)

            Case "Gathered Side"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            ' Godet Insert lists a folded front and back with no LClosure test, then two center
            ' godets on the fold and four side godets.
            Case "Godet Insert"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Godet: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Godet: Cut 4", sBodyText)

            Case "Inverted Yoke" ' Pants Yoke starts at hip level
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            Case "Side Drape"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Side Inset Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 2 on fold", sBodyText)

            ' Stained Glass One lists six paired sections and no separate front or back line.
            Case "Stained Glass One"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 1: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 2: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 3: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 4: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 5: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Section 6: Cut 2", sBodyText)

            ' The five front panels have fixed counts. Only the back follows LClosure.
            Case "Stained Glass Two"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front Panel: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Front Panel: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front Side Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Front Side Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front Side Panel: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            ' Stepped Panel lists both front and back panel sets with fixed counts. Its backs stay
            ' on the fold even when LClosure is 6.
            Case "Stepped Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center front Panel: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Front Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back Panel: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Back Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back Panel: Cut 2", sBodyText)

            Case "Steeple"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            ' LClosure 6 splits both the back yoke and the back, so the two back lines always
            ' agree.
            Case "Stepped Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "Sunburst"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            Case "U Yoke with Pleat"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

            ' This style has no front or back body pieces. Its lower part is eight godets below
            ' folded front and back yokes.
            Case "Yoked Eight Panel"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Godet: Cut 8", sBodyText)

            Case "Yoked with Side Pleats"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            Case "Yoked with Side Train"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            ' Only the back yoke count changes with LClosure. The back line is the same in both
            ' branches and is cut once, printed side up, like the front.
            Case "Yoked Wrap Around"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 - printed side UP on fabric RIGHT side up", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 - printed side UP on fabric RIGHT side up", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 - printed side UP on fabric RIGHT side up", sBodyText)
                End Select

            ' X Yoke pairs its side fronts and lets LClosure choose between a folded back and two
            ' backs.
            Case "X Yoke"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

        End Select

        ' Front Waistline
        Select Case udtStyle.LWaist
            ' LWaist 1 and 6 share one waistband with interfacing and no front/back split. LWaist
            ' values with no Case here add no waist line.
            Case 1, 6 ' Finished and Tied respectively
                ' Waistband
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

            ' The front and back facings are chosen from the same LClosure code with different
            ' groupings. LClosure 6 gives "Front Facing: Cut 1 on fold" but "Back Facing: Cut 2".
            ' LClosure 1 gives "Front Facing: Cut 2" and "Back Facing: Cut 1 on fold". A code in
            ' neither front list adds only the back facing.
            Case 2  ' Faced
                ' Front
                Select Case udtStyle.LClosure ' Back Closure Style
                    Case 0, 6, 7 ' No Fold, Tied and Elastic respectively
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case 1, 2, 3 ' Front Center Closure
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                ' Back
                Select Case udtStyle.LClosure ' Back Closure Style
                    Case 6 ' Back Center Closure
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select

            ' A separate waistband uses the same front grouping as the facing above. The back
            ' waistband line that follows is always two pieces, with no interfacing, whatever
            ' LClosure is.
            Case 4 ' Separate
                ' Front
                Select Case udtStyle.LClosure ' Back Closure Style
                    Case 0, 6, 7 ' No Fold, Tied and Elastic respectively
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case 1, 2, 3 ' Front Center Closure
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                ' Back
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 2", sBodyText)

        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

        ' Get Pockets
        GetPocketsNumToCut(sBodyText)

    End Sub

    ' Garment: PMB07 Patterns
    Friend Sub GetPMB07NumToCut(ByRef sBodyText As String)
        ' Insert divider graphic
        InsertImageDivider()

        ' GS section heading
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' This note is written before the list row opens, so it appears above every bullet. It is
        ' built with & across three source lines, and each fragment except the last ends with a
        ' space so the words stay apart when joined.
        InsertGSNoteHTML("ALL patterns should be cut with either the printed side up or printed side down.  " &
        "If using fabric with a right and a wrong side, place the patterns printed side up on the WRONG " &
        "side of the fabric.", sBodyText)

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Top side Patterns - Which Pattern is being used for the top?
        Select Case udtStyleText.UStyle
            ' Pieces come from UStyle. For the styles that test it, BClosure 0 gives one back on
            ' the fold and any other value gives two backs. After the list ends, the routine
            ' appends sleeves, collars, pockets and hemlines in that order. Arcs 1 names each
            ' front and back piece singly and reads no code.
            Case "Arcs 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front Arc Inset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front Arc Inset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Left Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Skirt Back: Cut 1", sBodyText)

            ' Every Asymmetry 1 piece is cut once and its back is split into four named parts, so
            ' BClosure is not read.
            Case "Asymmetry 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Center Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Left Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Back: Cut 1", sBodyText)

            ' Asymmetry 2 uses three single front pieces. Only the back count depends on BClosure.
            Case "Asymmetry 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Asymmetry 3 always folds the back regardless of BClosure.
            Case "Asymmetry 3"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)

            ' The circle pieces have fixed counts. The back follows the BClosure 0 rule shared by
            ' most styles in this routine.
            Case "Circles 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Small Circle: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Medium Circle: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Large Circle: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            Case "Crossover 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' The band lines include interfacing marked as optional. The back follows the BClosure
            ' 0 rule.
            Case "Crossover 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front Band: Cut 2; Cut 2 interfacing, if desired", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front Band: Cut 2; Cut 2 interfacing, if desired", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Diamonds 1 mixes folded center pieces with a paired middle front. Only the back
            ' depends on BClosure.
            Case "Diamonds 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Top Diamond: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bottom Diamond: Cut 1 on fold", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Flower Power 1 splits the back into left and right pieces and reads no closure code.
            Case "Flower Power 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Flower Center: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Flower Petals: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Flower Center: Cut 1", sBodyText)

            Case "Flower Power 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Petal: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Petal: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Petal: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Flower Stem: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Unlike the note above the list, this note is inserted while the list row is open,
            ' after the back line, so it appears among the Flower Power 3 bullets.
            Case "Flower Power 3"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Band Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select
                InsertGSNoteHTML("The center front seam allowances cut be cut off and the patterns cut on the fold, if desired.", sBodyText)

            Case "Lightning"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lightning Bolt: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), ": Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), ": Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Each Mondrian line covers a numbered range of sections with one shared count. No
            ' closure code is read.
            Case "Mondrian 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Sections 1-12: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Sections 1-3: Cut 2", sBodyText)

            Case "Mondrian 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Sections 1-7: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Sections 1-3: Cut 2", sBodyText)

            ' Rectangles 1 lists every front and back piece singly, with no closure test.
            Case "Rectangles 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Skirt Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front Square: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front Square: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Skirt Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Skirt Back: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Back Square: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back Square: Cut 1", sBodyText)

            Case "Rectangles 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Squared Away has fixed single front pieces. Only its back depends on BClosure.
            Case "Squared Away"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

            ' Triangles 1 follows the same pattern: single fronts, then a back decided by BClosure
            ' 0.
            Case "Triangles 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Front: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1", sBodyText)
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

        ' Get Sleeves
        GetSleevesNumToCut(sBodyText)

        ' Get Collars
        GetCollarsNumToCut(sBodyText)

        ' Get Pockets
        GetPocketsNumToCut(sBodyText)

        ' Get Hemlines
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ' Garment: Indian Fashions
    Friend Sub GetPMB08NumToCut(ByRef sBodyText As String)
        ' Pants
        Select Case udtStyleText.UStyle
            ' Thirteen lower-body styles, Lehenga Skirt among them, are sent to
            ' GetPMB08PantsNumToCut. That routine writes its own divider, heading and list and
            ' appends pockets and hemlines itself.
            Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings",
                 "Patiala Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants",
                 "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                GetPMB08PantsNumToCut(sBodyText)
                ' Returning here keeps this routine from adding a second heading, an empty list
                ' and its sleeve, pocket and hemline sections for the styles just handed off.
                Return
        End Select

        ' Insert divider graphic
        InsertImageDivider()

        ' GS section heading
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Top side Patterns - Which Pattern is being used for the top?
        Select Case udtStyleText.UStyle
            ' For these seven tops, FNeckline 19 or 100 gives two fronts. Any other neckline gives
            ' one front on the fold for UClosure 0 or 7, and two fronts otherwise. The side front
            ' is then added only when FDarts is 100.
            Case "Sari Blouse Classic", "Sari Blouse Off Shoulder", "Anarkali",
                 "Sari Blouse Halter", "Sari Blouse Overlapped", "Sari Blouse Sundress", "Kaftan 1"
                ' Front neckline with Side cut
                Select Case udtStyle.FNeckline
                    Case 19, 100 ' Front Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select
                End Select

                ' Side Cut
                Select Case udtStyle.FDarts
                    Case 100 ' Side Cut
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select

            ' The strapless blouse skips the neckline test and always adds two side fronts.
            ' UClosure 0 or 7 still decides whether the front is folded.
            Case "Sari Blouse Strapless"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold;", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2;", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2;", sBodyText)

            ' The pinafore lists its lining count on the same line as the front. Its back is
            ' handled the same way further down.
            Case "Sari Blouse Pinafore"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 for lining", sBodyText)

            ' These asymmetric styles use one whole front cut once and read no code.
            Case "Sari Blouse One Shoulder", "Kaftan Asymmetrical", "Kaftan One Shoulder"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)

                ' Katori blouse - single, double and center
            Case "Katori Blouse Single", "Katori Blouse Center"
                ' Katori Single and Center share this rule: UClosure 0 or 7 folds the front, and
                ' two side fronts follow in every case.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

            ' Both upper and right front pieces follow the same closure decision. FDarts 100 then
            ' adds only a side front, while any other value adds a left front pair before the side
            ' front. For example, UClosure 3 with FDarts 0 gives Upper Front and Right Front cut 2
            ' each, then Left Front and Side Front cut 2 each.
            Case "Katori Blouse Double"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.FDarts
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                End Select

            ' Kaftan 2 folds its front for UClosure 0 or 7. Its side front is a combined side and
            ' sleeve piece, always cut as a pair.
            Case "Kaftan 2"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front/Sleeve: Cut 2", sBodyText)

                ' Kameez Tunic
            Case "Kameez Tunic"
                ' Front with Side Cut
                Select Case udtStyle.FNeckline
                    ' Kameez Tunic uses the same neckline and closure rule as the seven-style
                    ' group above, but always adds the side front without testing FDarts.
                    Case 19, 100 ' Front Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select
                End Select

                ' Side Cut
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
        End Select

        ' Back neckline with Side Cut
        Select Case udtStyleText.UStyle
            ' This back block covers the same top group plus the three Katori blouses. BNeckline
            ' 100 gives two backs. Otherwise BClosure 1, 3 or 6 gives two and any other value one
            ' on the fold. For example, BNeckline 2 with BClosure 6 gives "Back: Cut 2", while the
            ' same neckline with BClosure 0 gives "Back: Cut 1 on fold".
            Case "Sari Blouse Classic", "Anarkali", "Sari Blouse Halter", "Sari Blouse Off Shoulder", "Sari Blouse Overlapped",
                 "Sari Blouse Sundress", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", "Kaftan 1"
                Select Case udtStyle.BNeckline
                    Case 100 ' Back Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 3, 6 ' Back Closure:  Invisible Zipper, Slide Fastener, Tie
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End Select
                End Select

                ' Side Cut
                Select Case udtStyle.BDarts
                    ' BDarts 100 adds two side backs for this group. Other values add no side
                    ' back.
                    Case 100 ' Side Cut
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select

            ' The strapless back has no neckline test and always includes two side backs, matching
            ' its front handling.
            Case "Sari Blouse Strapless"
                Select Case udtStyle.BClosure
                    Case 1, 3, 6 ' Back Closure: Invisible Zipper, Slide Fastener, Tie
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

            ' The pinafore back mirrors its front line, including the lining count.
            Case "Sari Blouse Pinafore"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 for lining", sBodyText)

            ' The asymmetric styles use a single whole back cut once, with no closure test.
            Case "Sari Blouse One Shoulder", "Kaftan Asymmetrical", "Kaftan One Shoulder"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)

            ' Kaftan 2 uses the closure rule without a neckline test. Its combined side back and
            ' sleeve piece is always two.
            Case "Kaftan 2"
                Select Case udtStyle.BClosure
                    Case 1, 3, 6 ' Back Closure:  Invisible Zipper, Slide Fastener, Tie
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back/Sleeve: Cut 2", sBodyText)

            ' Kameez Tunic applies the full neckline and closure rule to the back. It also lists
            ' sleeve and gusset patterns in this bodice list, separate from the sleeve section
            ' appended after the list ends.
            Case "Kameez Tunic"
                Select Case udtStyle.BNeckline
                    Case 100 ' Back Neckline:  Open Front or Straight
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 3, 6 ' Back Closure:  Invisible Zipper, Slide Fastener, Tie
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End Select
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Gusset: Cut 2", sBodyText)

        End Select

        ' Fastenings
        Select Case udtStyleText.UStyle
            ' Only three blouse styles get fastening pieces: the sundress and strapless blouses
            ' get the straps-or-ties line, and the halter gets four ties.
            Case "Sari Blouse Sundress", "Sari Blouse Strapless" ' Straps
                AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Sari Blouse Halter"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select

        ' Dress Lengths
        Select Case udtStyleText.UStyle
            ' Only Anarkali reaches this block, and its skirt pieces are picked by LStyle. An
            ' LStyle outside the four cases adds nothing. Classic, Gathered and Gored use the same
            ' closure rules as the bodice: UClosure 0 or 7 folds the front, and BClosure 1, 3 or 6
            ' splits the back.
            Case "Anarkali"
                Select Case udtStyleText.LStyle
                    Case "Classic", "Gathered" ' Gathered & Classic
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select

                        Select Case udtStyle.BClosure
                            Case 1, 3, 6
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End Select

                    ' Circle and Handkerchief use one combined skirt line with no closure test.
                    Case "Circle", "Handkerchief" ' Circle and Handkerchief
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front/Back: Cut 2", sBodyText)

                    ' Gored adds paired center and side pieces at both front and back. Only the
                    ' main front and back follow the closure codes.
                    Case "Gored" ' Gored
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.BClosure
                            Case 1, 3, 6
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End Select

                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)

                    ' Panel lists eight skirt pieces and eight facings, with no closure test.
                    Case "Panel"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)

                End Select
        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

        ' Get Sleeves
        Select Case udtStyleText.UStyle
            ' Exit Select leaves the Select at once, so Sari Blouse Strapless gets no sleeve
            ' section while every other style reaching this point does. Pockets and hemlines
            ' follow for all of them. This routine adds no collar section.
            Case "Sari Blouse Strapless"
                Exit Select
            Case Else
                GetSleevesNumToCut(sBodyText)
        End Select

        'Get Pockets
        GetPocketsNumToCut(sBodyText)

        ' Get Hemlines
        GetHemlinesNumToCut(sBodyText)

    End Sub

    ' PMB08: Pants
    Friend Sub GetPMB08PantsNumToCut(ByRef sBodyText As String)
        ' Insert divider graphic
        InsertImageDivider()

        ' GS section heading
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        ' Create bulleted list HTML
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Top side Patterns - Which Pattern is being used for the top?
        Select Case udtStyleText.UStyle
            ' Called from GetPMB08NumToCut for its lower-body styles, this routine writes the
            ' whole section itself: divider, heading, list, waist pieces, then pockets and
            ' hemlines. Lehenga Skirt's pieces depend on LStyle, and the pants styles have fixed
            ' counts.
            Case "Lehenga Skirt"
                Select Case udtStyleText.LStyle
                    ' Unlike the Anarkali skirt, Lehenga Classic and Gathered read no closure
                    ' code, so front and back are always cut on the fold.
                    Case "Classic", "Gathered" ' Gathered & Classic
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    ' An LStyle outside these four cases gives Lehenga Skirt no skirt pieces,
                    ' though the waist block below may still add a waistband.
                    Case "Circle", "Handkerchief" ' Circle and Handkerchief
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front/Back: Cut 2", sBodyText)
                    Case "Gored" ' Gored
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                    Case "Panel"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)
                End Select

            ' These three styles share one combined front/back pattern cut four times.
            Case "Afghan Pants", "Harem Pants", "Pegged Harem Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 4", sBodyText)

            Case "Churidaar Pants", "Leggings", "Patiala Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)

            ' Yoked Harem Pants adds a waist yoke cut 2 on the fold. Dhoti and Salwaar below cut
            ' only 1.
            Case "Yoked Harem Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Yoke: Cut 2 on Fold", sBodyText)

            Case "Dhoti Pants", "Salwaar Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Yoke: Cut 1 on Fold", sBodyText)

            Case "Slim Harem Pants", "Tulip Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2", sBodyText)

            ' Wrap Over Pants adds a single right front on top of the paired front and back.
            Case "Wrap Over Pants"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)

        End Select

        ' Waist finishes
        Select Case udtStyle.LWaist
            ' Waist pieces are added after the style pieces. Codes 3 and 7 add a waistband only
            ' when LStyle is Circle, Panel or Handkerchief. Because this test reads LStyle rather
            ' than UStyle, it applies to the pants styles as well: Harem Pants with LWaist 3 and
            ' LStyle Classic gets no waistband line.
            Case 3, 7 ' Seperate and basic respectively
                Select Case udtStyleText.LStyle
                    Case "Circle", "Panel", "Handkerchief"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
                End Select

            ' LWaist 100 always adds one waistband, with no interfacing line and no LStyle test.
            Case 100 ' Elastic
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)

            ' LWaist 1 adds the waistband with interfacing. Any other LWaist value adds no waist
            ' line.
            Case 1 ' Finished
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

        End Select

        ' End bulleted list HTML
        EndBulletListRowHTML(sBodyText)

        ' Get Pockets
        GetPocketsNumToCut(sBodyText)

        ' Get Hemlines
        GetHemlinesNumToCut(sBodyText)

    End Sub

End Module
