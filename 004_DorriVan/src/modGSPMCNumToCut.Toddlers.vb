' Builds the toddler pattern's "number to cut" section as HTML, appending one arrow bullet per
' pattern piece to the caller's text. The garment style, lower style and closure code come from
' the shared udtStyleText and udtStyle records, and together they pick which pieces and counts are
' listed. Four Select Case passes run in order over the same style: main body pieces, then skirt
' pieces or straps, then extra bodice seams, then sleeves and collars. A single style can add
' bullets in several of these passes. All of them sit inside one bullet-list row, which is closed
' before pockets and hemlines are appended by the shared helpers in modGSPMBNumToCut.
Partial Module modGSPMCNumToCut

    ''' <summary>
    ''' sBodyText is passed by reference and only ever grows: every helper called here appends to
    ''' it, so anything the caller already holds stays in front of this section.
    ''' </summary>
    Friend Sub GetPMCToddlersNumToCut(ByRef sBodyText As String)

        ' Opens the bullet-list row that EndBulletListRowHTML closes near the end, and every piece
        ' bullet below must fall between those two calls. sColSpan is module-level state set
        ' elsewhere, so its value at call time sets the row's span.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        'append case each bottom style with proper bullet info
        Select Case udtStyleText.UStyle
            ' First pass lists the main front and back pieces. Each branch stops after its own
            ' bullets, so a style named here gets only these pieces from this pass.
            Case "Jumpsuit", "Playsuit", "Overalls", "Sleeper", "Shrug"
                ' GetArrowColor is called afresh for each bullet rather than once per list.
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Classic Pants", "Briefs", "Culottes"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Skort"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skort Panel: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
            Case "Tights", "Sweat Pants"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2", sBodyText)
            Case "Jeans"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front Fly: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
            Case "Bloomers"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2 on fold", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2 on fold", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Panel: Cut 1", sBodyText)
            Case "Panel Pants"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
            ' Skirt has an empty branch so that it skips the front and back bullets of Case Else;
            ' its pieces come only from the skirt pass below.
            Case "Skirt"
            ' Any other style, such as the dresses and tops, takes its front and back counts from
            ' the closure code. Closure 7 gives "Front - Cut 1 on fold" and "Back - Cut 1 on
            ' fold". Closure 6 gives "Front - Cut 2" and "Back - Cut 2". Closure 3 gives "Front -
            ' Cut 2" with a folded back.
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 1 on fold", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 2", sBodyText)
                End Select

                Select Case udtStyle.UClosure
                    Case 6
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 2", sBodyText)
                    Case Else
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 1 on fold", sBodyText)
                End Select
        End Select

        Select Case udtStyleText.UStyle
            ' Second pass: the listed dress styles and Skirt add skirt pieces chosen by LStyle.
            ' Playsuit and Overalls already got their front and back above and add straps here, so
            ' one style can stack bullets across passes.
            Case "Two Piece Dress", "Yoked Dress", "Drop Waist Dress", "Empire Waist Dress", "Skirt"
                'add skirt info
                Select Case udtStyleText.LStyle
                    Case "Circle", "Handkerchief"
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                    Case "Gored"
                        'add top bullet
                        Select Case udtStyle.UClosure
                            Case 0
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 1 on fold", sBodyText)
                            Case 1, 3
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 2", sBodyText)
                        End Select

                        'add side front
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front - Cut 2", sBodyText)

                        'add back
                        Select Case udtStyle.UClosure
                            ' Closure 6 or 100 gives a back cut in two; every other code,
                            ' including 0, 1 and 3, gives a back cut on the fold.
                            Case 6, 100
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 2", sBodyText)
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 1 on fold", sBodyText)
                        End Select
                        'add side back
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Back - Cut 2", sBodyText)
                    Case "Yoked"
                        'add top bullets
                        Select Case udtStyle.UClosure
                            Case 0
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 1 on fold", sBodyText)
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front - Cut 1 on fold", sBodyText)
                            Case 1, 3
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 2", sBodyText)
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front - Cut 2", sBodyText)
                        End Select

                        'add back bullets
                        Select Case udtStyle.UClosure
                            Case 6, 100
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 2", sBodyText)
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back - Cut 2", sBodyText)
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 1 on fold", sBodyText)
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back - Cut 1 on fold", sBodyText)
                        End Select
                    ' Flounced ignores the closure code, so both skirt halves are listed on the
                    ' fold whatever closure is chosen.
                    Case "Flounced"
                        'add top front and back bullet
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 1 on fold", sBodyText)
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 1 on fold", sBodyText)

                        'add flounce bullet
                        Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Flounce - Cut 2", sBodyText)
                    ' Any other lower style, an empty one included, gets a plain skirt front and
                    ' back by the same closure rules as Gored, but without side panels.
                    Case Else
                        'add front bullets
                        Select Case udtStyle.UClosure
                            Case 0
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 1 on fold", sBodyText)
                            Case 1, 3
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front - Cut 2", sBodyText)
                        End Select

                        'add back bullets
                        Select Case udtStyle.UClosure
                            Case 6, 100
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 2", sBodyText)
                            Case Else
                                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back - Cut 1 on fold", sBodyText)
                        End Select
                End Select
            Case "Sundress", "Playsuit", "Overalls"
                'add 2 straps
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2", sBodyText)
        End Select

        Select Case udtStyleText.UStyle

            ' Third pass: extra bodice seams. These styles fall to Case Else in the first pass, so
            ' these bullets follow their closure-based front and back.
            Case "Dress Shirt"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold", sBodyText)
            Case "Princess"
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front - Cut 2", sBodyText)
                Call modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back - Cut 2", sBodyText)
        End Select

        'generate sleeves for each requested style
        Select Case udtStyleText.UStyle
            ' Fourth pass: the styles listed here get neither sleeves nor collars. Shrug, Playsuit
            ' and Overalls are among them even though they got body pieces above. Jumpsuit and
            ' Sleeper are not listed, so they reach Case Else and get both.
            Case "Skirt", "Classic Pants", "Bloomers", "Panel Pants", "Shrug", "Playsuit", "Overalls", "Jeans", "Briefs", "Tights", "Culottes", "Sweat Pants", "Skort"
                ' doesn't need sleeves or collars
            Case "Bolero"
                ' Bolero gets sleeves only.
                Call modGSPMBNumToCut.GetSleevesNumToCut(sBodyText)
            Case "Vest", "Cape", "Capelet"
                ' Vest, Cape and Capelet get collars only.
                Call modGSPMBNumToCut.GetCollarsNumToCut(sBodyText)
            Case Else
                ' Sleeves come before collars, and both helpers append into the row that is still
                ' open.
                Call modGSPMBNumToCut.GetSleevesNumToCut(sBodyText)
                Call modGSPMBNumToCut.GetCollarsNumToCut(sBodyText)
        End Select

        ' Closes the row opened at the start, so that the pocket and hemline output lands after
        ' the bullet list instead of inside it.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        'generate pockets
        Call modGSPMBNumToCut.GetPocketsNumToCut(sBodyText)

        'generate hemlines
        Call modGSPMBNumToCut.GetHemlinesNumToCut(sBodyText)
    End Sub
End Module
