' Builds the skirt part of a cutting list as HTML: for the chosen skirt style, closure, waistband
' and train, it says how many of each pattern piece to cut. One routine appends everything to a
' string the caller owns and passes ByRef. It adds an optional fabric note, then one bullet-list
' row of piece lines, then pocket and hemline sections from other routines. Two records are read
' together: udtStyleText holds style names as text, and udtStyle holds enum choices such as
' closure, waistband, gores, tiers and train. The list row must be opened before any bullet is
' added and closed before the pocket and hemline routines run.
Partial Module modGSPMBNumToCut
#Region " Variables "

#End Region

#Region " Get PMB Skirts Num To Cut "
    ''' <summary>
    ''' sBodyText is extended in place by every helper, so the text appears in the order of the
    ''' calls. Running this twice on the same string appends a second copy rather than replacing the
    ''' first.
    ''' </summary>
    Friend Sub GetPMBSkirtsNumToCut(ByRef sBodyText As String)
        With udtStyleText
            Select Case .LStyle
                Case "Chevron"
                    ' The note goes in before the bullet-list row is opened, so it sits above the
                    ' piece list and not inside it. The Chevron piece counts themselves come
                    ' later, in the main style Select.
                    Call InsertGSNoteHTML("If fabric is spread flat (not folded), cut right and left chevrons.", sBodyText)
            End Select
        End With

        ' Opens the row that holds every piece bullet below. Each AppendBulletItemHTMLArrow call
        ' must come after this and before EndBulletListRowHTML, or the bullets fall outside the
        ' list markup.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        With udtStyle
            ' The inner With wins for dotted names: .LStyle, .LClosure, .LYoke and .SkirtFlounce
            ' all read udtStyleText, the text record. Enum fields are reached by writing udtStyle
            ' in full, as the branches below do.
            With udtStyleText
                Select Case .LStyle
                    Case "Yoked"
                        ' Here .LClosure is the text field on udtStyleText, so it is matched
                        ' against display strings such as "Back Zipper". The enum form,
                        ' udtStyle.LClosure, is what the later branches test against eClose
                        ' values.
                        Select Case .LClosure
                            Case "Back Zipper"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                            Case "Side Zipper"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                            ' Any closure text other than the two zipper strings splits the yoke
                            ' front into two pieces and keeps the back yoke whole on the fold.
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 2", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                        End Select

                        'if yoke and gathered, draped or pleated skirts
                        Select Case .LYoke
                            Case "Draped"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Front: Cut 1", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Right Back: Cut 1", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Left Back: Cut 1", sBodyText)
                            ' Straight and Gathered share one rule. The front is cut on the fold
                            ' for None, NaturalFit or BackZip and in two otherwise. The back is
                            ' cut in two only for BackZip.
                            Case "Straight", "Gathered"
                                Select Case udtStyle.LClosure
                                    Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                Select Case udtStyle.LClosure
                                    Case eClose.BackZip
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                            Case "Gored"
                                ' Gore pieces are listed only for a single-skirt gore count. Any
                                ' other NumGores value adds no yoke skirt lines in this branch.
                                If udtStyle.NumGores = eGores.SingleSkirt Then
                                    Select Case udtStyle.LClosure
                                        Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Front: Cut 2", sBodyText)
                                    End Select
                                    ' The side front and side back gores are always cut in pairs.
                                    ' Only the centre front and centre back switch between fold
                                    ' and two pieces, following the same closure rule as the
                                    ' Straight case.
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Side Front: Cut 2", sBodyText)
                                    Select Case udtStyle.LClosure
                                        Case eClose.BackZip
                                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Back: Cut 2", sBodyText)
                                        Case Else
                                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Back: Cut 1 on fold", sBodyText)
                                    End Select
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & " Side Back: Cut 2", sBodyText)

                                End If
                            Case "Pleated"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & ": Cut 4", sBodyText)
                            ' The Circle name shown here is the yoke skirt choice. A plain
                            ' "Circle" style without a yoke is handled separately below and yields
                            ' a different label.
                            Case "Handkerchief", "Circle"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & .LYoke & ": Cut 2", sBodyText)
                        End Select
                    Case "Gored"
                        ' As in the yoked gored case, a gore count other than single skirt lists
                        ' no pieces at all for this style.
                        If udtStyle.NumGores = eGores.SingleSkirt Then
                            Select Case udtStyle.LClosure
                                Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                            End Select
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                            Select Case udtStyle.LClosure
                                Case eClose.BackZip
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                                Case Else
                                    ' For any closure but BackZip, a full-closure train still
                                    ' forces the back into two pieces. For example, NaturalFit
                                    ' with FullClosure gives "Back: Cut 2", while NaturalFit
                                    ' without it gives "Back: Cut 1 on fold".
                                    If udtStyle.TrainStyle = eBackLining.FullClosure Then
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                                    Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                                    End If
                            End Select
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                        End If
                    Case "Swirl"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 8 pieces separately", sBodyText)
                    Case "Eight Panel"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 8", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Facing: Cut 8", sBodyText)
                    Case "Circle"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Circle Skirt: Cut 2", sBodyText)
                    Case "Knife Pleats"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Knife Pleats: Cut 4 or Cut 2 on fold", sBodyText)
                    Case "Slinky"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    ' Tiered always lists a yoke with a two-piece back, whatever the closure, and
                    ' then adds tiers by count.
                    Case "Tiered"
                        'if yoke tiered
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)

                        'always add tier 1 and 2 front and back pieces.  
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 1 Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 1 Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 2 Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 2 Back: Cut 2", sBodyText)

                        ' The tier count widens the list step by step. Tier4 adds tier 3, and
                        ' Tier5 adds tiers 3 and 4. Any other NumTiers value stops at tiers 1 and
                        ' 2, so Tier5 gives ten bullets in all, counting the yoke.
                        If udtStyle.NumTiers = eTier.Tier4 Or udtStyle.NumTiers = eTier.Tier5 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 3 Front: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 3 Back: Cut 2", sBodyText)
                        End If

                        If udtStyle.NumTiers = eTier.Tier5 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 4 Front: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Tier 4 Back: Cut 2", sBodyText)
                        End If
                    Case "Princess with Inset Panel"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 1 on fold", sBodyText)
                    Case "Asymmetrical"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Godet: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
                    Case "Flounced"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        ' The flounce kind is read from the text record. A SkirtFlounce value not
                        ' listed adds only the front and back lines.
                        Select Case .SkirtFlounce
                            Case "Flounce"
                                ' In VB, + binds tighter than &, so NumTiers + 2 is added before
                                ' it is joined to the text. If NumTiers held 1, this would read
                                ' "Flounce: Cut 3".
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut " & udtStyle.NumTiers + 2, sBodyText)
                            Case "Gathered", "Pleated", "Handkerchief", "Petal"
                                ' The gathered-type flounces need twice the plain count. With
                                ' NumTiers at 1, (1 + 2) * 2 gives "Flounce: Cut 6".
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut " & (udtStyle.NumTiers + 2) * 2, sBodyText)
                        End Select
                    Case "Sarong"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1; Cut 1 lining", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1; Cut 1 lining", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Tie End: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                    Case "Chevron"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 on fold", sBodyText)

                        ' The front chevrons are always cut on the fold, and their count follows
                        ' the flounce formula NumTiers + 2. Only the back changes with the
                        ' closure.
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                        Select Case udtStyle.LClosure
                            Case eClose.BackZip
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2", sBodyText)
                                ' A back zipper splits each back chevron into two, so the back
                                ' count doubles. With NumTiers at 1, the front says 3 on fold and
                                ' the back says 6.
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2, sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                        End Select

                    Case "Handkerchief"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)
                    Case Else
                        ' Default rule for styles with no branch of their own: None, NaturalFit
                        ' and BackZip keep the front whole on the fold, and every other closure
                        ' splits it in two.
                        Select Case udtStyle.LClosure
                            Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                        End Select

                        ' The back is split for BackZip, or for any closure when the train is
                        ' FullClosure. Otherwise it is a single piece cut on the fold.
                        If udtStyle.LClosure = eClose.BackZip Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Else
                            If udtStyle.TrainStyle = eBackLining.FullClosure Then
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                            Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                            End If
                        End If

                End Select
                ' A second pass adds extra pieces for styles that also took the default Case Else
                ' above. Paper Bag, Jeans and Inset Hem therefore get front and back lines first
                ' and then their own extras.
                Select Case .LStyle
                    Case "Paper Bag"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front and Pocket: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Side Front and Pocket: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waist Tab: Cut 4", sBodyText)
                    Case "Jeans"
                        ' This tests the text closure again, so only the exact string "Back
                        ' Zipper" splits the jeans yoke in two.
                        Select Case .LClosure
                            Case "Back Zipper"
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold", sBodyText)
                        End Select
                    Case "Inset Hem"
                        ' Inset Hem adds a panel only for the Form and Doll pleat choices. Any
                        ' other InsetPleats value adds nothing here.
                        Select Case udtStyle.InsetPleats
                            Case ePleat.Form
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 2", sBodyText)
                            Case ePleat.Doll
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Inset Panel: Cut 1", sBodyText)
                        End Select

                End Select

                ' The fly is decided by closure alone, so it is added after any style that uses a
                ' button fly.
                If udtStyle.LClosure = eClose.Buttonfly Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining " & _
                    "(can be fashion fabric or lining, as desired)", sBodyText)
                End If

                ' Waistband lines come after all style pieces and depend on the enum waistband
                ' choice. Some choices are also muted for particular styles.
                Select Case udtStyle.LWaist
                    Case eWaistBand.Casing1
                        Select Case .LStyle
                            ' The empty Case lists no waistband for these three styles. Every
                            ' other style with Casing1 gets one waistband and its interfacing.
                            Case "Sarong", "Paper Bag", "Asymmetrical"
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        End Select

                    Case eWaistBand.FlatCasing
                        Select Case .LStyle
                            Case "Asymmetrical"
                            Case Else
                                ' The front facing follows the same fold rule as the skirt front.
                                ' The back facing is split only for BackZip, so it matches how the
                                ' back piece was cut.
                                Select Case udtStyle.LClosure
                                    Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                End Select
                                Select Case udtStyle.LClosure
                                    Case eClose.BackZip
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                                    Case Else 'all others are single piece so have to be cut on fold
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                End Select
                        End Select

                    Case eWaistBand.PullOnWaistband
                        ' A pull-on waistband is listed only when the style text is exactly "Pull
                        ' On". For any other style this choice adds nothing.
                        If .LStyle = "Pull On" Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                        End If
                    Case eWaistBand.Contoured
                        ' Only the front waistband follows the closure. The back waistband line
                        ' below is the same for every closure.
                        Select Case udtStyle.LClosure
                            Case eClose.None, eClose.NaturalFit, eClose.BackZip
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2", sBodyText)
                        End Select

                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2; Cut 1 interfacing", sBodyText)

                    Case eWaistBand.Straight30
                        Select Case udtStyle.LClosure
                            ' Unlike the other fold rules, BackZip is kept apart here. It keeps
                            ' the front on the fold but splits the back, while all other closures
                            ' split the front and keep the back whole.
                            Case eClose.None, eClose.NaturalFit
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold", sBodyText)
                            Case eClose.BackZip
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2; Cut 2 interfacing", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 1 on fold", sBodyText)
                        End Select

                    Case eWaistBand.Tall30
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        'belt loops - 20050317
                        If udtStyle.BeltLoops = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                        End If

                    Case eWaistBand.Contoured1Inch 'new style for 1 inch waistband - 20160120
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

                    Case eWaistBand.TallContouredSummerSaleMulti, eWaistBand.TallContouredSummerSaleOneST 'tall contoured text for multi summer sale and one size fits all summer sale
                        ' Both summer-sale choices share one line of text.
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)

                    Case eWaistBand.ExtendTall 'extend tall - like tall contoured but twice the waistband pieces preprinted 
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 2 interfacing", sBodyText)

                    Case eWaistBand.Minimal 'style 7 Minimal Waistband (doesn't come with a pattern from the factory)
                        'skip this step

                    Case eWaistBand.Preprinted 'Style 8 Preprinted - 20090513

                End Select

                ' A front-wrap closure adds a gusset whatever the style.
                If udtStyle.LClosure = eClose.FrontWrap Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Gusset: Cut 1", sBodyText)
                End If

                ' A full-closure train adds the train, its lining and a grosgrain template at the
                ' end of the list. This is the same flag that split the back piece into two in the
                ' gored and default branches.
                If udtStyle.TrainStyle = eBackLining.FullClosure Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), " Template: Cut 1 from grosgrain", sBodyText)
                End If

            End With
        End With


        ' Closes the row opened before the style Select. It must come before the pocket and
        ' hemline routines, which append to the same string after the list.
        Call EndBulletListRowHTML(sBodyText)

        ' Pocket counts and then hemline text are appended in that order, below the piece list.
        Call GetPocketsNumToCut(sBodyText)

        'get hemlines
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

#End Region

End Module
