' Builds the "number to cut" section of a pants pattern's HTML instructions by adding bullet lines
' to a string passed by reference. It opens a bullet-list row and lists the pattern pieces chosen
' by the style name. It then adds extra pieces driven by the skort panel, closure, waist and
' gusset settings, and closes the row. Pocket and hemline routines then add to the same string.
' All choices come from the shared udtStyle and udtStyleText records, and the column span comes
' from sColSpan, so these must be filled before the call. Every piece line has to fall between the
' open and close calls.
Imports DorriVan.modStructures
Imports DorriVan.modHTML
Partial Module modGSPMCNumToCut

    ''' <summary>
    ''' sBodyText is passed ByRef so that this routine and the pocket and hemline routines it calls
    ''' can each extend the same HTML text in turn. Nothing is returned apart from that text.
    ''' </summary>
    Friend Sub GetPMCPantsNumToCut(ByRef sBodyText As String)

        '   the number to cut cells  (these next 6 lines must stay together, in this oreder)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each style name lists its own pieces. A name that matches no case, including an empty
        ' one, falls to Case Else and gets the default front and back lines.
        Select Case udtStyleText.LStyle
            Case "Dojo Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Leg Gusset: Cut 1", sBodyText)
            Case "Stretch Yoke"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
            Case "Inset Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 2", sBodyText)
            Case "Sailor"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                ' For "Sailor" the back pieces depend on LDarts. "Darts" gives one back line and
                ' "Princess" gives back and side back. Any other value adds no back line at all,
                ' because this inner Select has no Case Else.
                Select Case udtStyleText.LDarts
                    Case "Darts"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case "Princess"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select
            Case "No Sideseam"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2", sBodyText)
            Case "Convertible"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
            Case "Contoured"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Yoked Jeans"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back - Cut 2", sBodyText)
            Case "Puzzle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back - Cut 2", sBodyText)
            Case "Bloomers"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Panel - Cut 2", sBodyText)
            Case "Tiered"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front - Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back - Cut 2", sBodyText)
            Case "Boxers"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
            Case "Tights"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front and Back - Cut 2", sBodyText)
            Case "Wrap Over Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            ' The default pieces are front and back. Side pieces are added only when LDarts is
            ' "Princess". For example, an unlisted style with princess darts yields four lines:
            ' Front, Back, Side Front and Side Back.
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                If udtStyleText.LDarts = "Princess" Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End If
        End Select
        ' The skort side panel does not depend on the style, so it is added after whichever style
        ' branch ran.
        If udtStyle.SkortPanel = True Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 1", sBodyText)
        End If
        ' Only closure code 9 adds a piece here. Every other closure value adds nothing at this
        ' point.
        Select Case udtStyle.LClosure
            Case 9
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining", sBodyText)
        End Select
        ' Waist codes pick the waistband or facing pieces. A code not listed here, such as 0, adds
        ' nothing, the same as codes 3, 7 and 8.
        Select Case udtStyle.LWaist
            Case 9, 10
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
            Case 1
                ' Under waist code 1 the style name is checked again. "Wrap Pants" is not the same
                ' string as "Wrap Over Pants" in the first Select. So a "Wrap Over Pants" style
                ' with waist 1 gets the plain waistband line, not the waist tie.
                Select Case udtStyleText.LStyle
                    Case "Wrap Pants"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waist Tie: Cut 4", sBodyText)
                    Case "Sailor"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        ' Closure code 6 splits the Sailor back waistband into two pieces with two
                        ' interfacings. Any other closure cuts it as one piece on the fold.
                        Select Case udtStyle.LClosure
                            Case 6
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        ' Under waist code 1, belt loops are listed only in this default branch.
                        ' Wrap Pants and Sailor never get them here, even when BeltLoops is True.
                        If udtStyle.BeltLoops = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 1 - makes 7 belt loops", sBodyText)
                        End If
                End Select
            ' Code 2 lists facings instead of a waistband. Sailor adds a side front facing, giving
            ' three facing lines instead of two.
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
            ' Code 5 lists the front and back waistband pieces separately, and only the back piece
            ' gets interfacing.
            Case 5
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)
            ' For Sailor, code 4 repeats the code 1 Sailor lines, including the closure 6 choice
            ' for the back waistband. For other styles the interfacing moves to the front
            ' waistband.
            Case 4
                Select Case udtStyleText.LStyle
                    Case "Sailor"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        Select Case udtStyle.LClosure
                            Case 6
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        End Select
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Waistband: Cut 2", sBodyText)
                End Select
            ' Code 100 gives the same single waistband line as the default branch of code 1, but
            ' it never adds belt loops.
            Case 100
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            ' Code 6 cuts the waistband as two pieces with one interfacing. It is the only waist
            ' code besides code 1 that can add belt loops.
            Case 6
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                If udtStyle.BeltLoops = True Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 1 - makes 7 belt loops", sBodyText)
                End If
            ' This empty case keeps codes 3, 7 and 8 explicit as having no waistband pieces.
            Case 3, 7, 8
                'no wasitband
        End Select
        ' The crotch gusset line is the last item before the row is closed. It is added whenever
        ' PantGusset is True, whatever the style or waist.
        If udtStyle.PantGusset = True Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
        End If

        '  and  now ending these six lines
        Call EndBulletListRowHTML(sBodyText)

        '   have to do Front and Back for these cells
        '   get the pocket NumToCut strings
        Call GetPocketsNumToCut(sBodyText)

        '   get the hemline numtocut strings
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

End Module
