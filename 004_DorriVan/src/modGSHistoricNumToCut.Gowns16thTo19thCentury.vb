' Appends the "Patterns to Cut" section of the manual's body HTML to sBodyText. It adds a heading,
' opens a bullet-list row and then picks one branch by matching the style name in
' udtStyleText.UStyle. Each branch appends one arrow bullet per pattern piece, stating how many to
' cut in fabric, lining or interfacing. Several branches change the pieces or counts using the
' numeric codes in udtStyle (front and back closure, neck finish, sleeve cuff, collar) or the
' sleeve style text. The sub reads these shared style records and sColSpan but never sets them, so
' the caller must fill them first. The list row is always closed at the end.
Partial Module modGSHistoricNumToCut

    ' getting number to cut on manual cutting data
    ' ==========================================================================
    ' lace closure: more complicted because it depends on closureand plain button closure
    Friend Sub HistoricGetPMB02NumToCut(ByRef sBodyText As String)
        ' 5/19/2024
        InsertImageDivider()
        ' The heading is appended to sBodyText before the list row is opened, so it appears above
        ' the bullets; InsertImageDivider is not passed sBodyText.
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        ' 9/5/2025
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each Case compares against the whole style string. A style not listed here matches no
        ' Case, so it produces an empty list row. Bullets appear in the order the calls run, so
        ' reordering calls reorders the printed list. GetArrowColor is called again for each
        ' bullet.
        Select Case udtStyleText.UStyle
            ' gowns
            ' ==========================================================================
            Case "16th Empire Gown"
                ' Empire pieces that are always listed, whatever closure or neck finish is chosen.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cut Out Facing: Cut 4; Cut 4 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Armhole Binding: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)

                ' 1 FO, 2 TTSJ
                If udtStyle.NeckFinish <> 1 Then
                   ' The lace closure facing is added only when NeckFinish is not 1 and either the
                   ' front closure code is 100 or the back closure code is 7. Example: NeckFinish
                   ' 2, UClosure 0, BClosure 7 adds the facing. NeckFinish 1 never adds it,
                   ' whatever the closures. VB's Or evaluates both sides, which is harmless here
                   ' because both are plain field reads.
                   If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If
                End If

                ' The & and line continuation build a single string, so the belt is one bullet. It
                ' is always the last Empire item.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut rectangle desired length and twice the desired " & _
                        "width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)
            ' Front and back counts follow the closure codes. Code 0 gets a single piece cut on
            ' the fold, and any other code gets two pieces.
            Case "16th Early Gown"
                'bold in original manual
                Select Case udtStyle.UClosure
                    ' Example: UClosure 0 gives "Front: Cut 1 on fold". UClosure 7, 100 or any
                    ' other non-zero value gives "Front: Cut 2".
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select

                ' The back is decided on its own from BClosure. A gown can list a folded front and
                ' a two-piece back, or the reverse.
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                End Select

                ' Unlike the Empire test, this one checks only the front closure, for code 7 or
                ' 100, and ignores NeckFinish. Example: UClosure 7 lists "Front: Cut 2" and then
                ' the lace closure facing.
                If udtStyle.UClosure = 7 Or udtStyle.UClosure = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End If

                ' The sleeve pieces and the false sleeve are listed for every closure and neck
                ' finish.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "False Sleeve: Cut 2 on fold", sBodyText)
                ' Neck facings are listed only for NeckFinish 1 or 2. Any other value adds no
                ' facing bullets.
                Select Case udtStyle.NeckFinish
                    Case 1, 2
                        ' Both the front and back facings follow UClosure alone; BClosure is not
                        ' consulted here. Example: NeckFinish 1, UClosure 0, BClosure 5 lists both
                        ' facings as "Cut 1 on fold".
                        If udtStyle.UClosure = 0 Then
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                        Else
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Front Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                            AppendBulletItemHTMLArrow(GetArrowColor(), "Back Neck Facing: Cut 2; cut 2 interfacing", sBodyText)
                        End If
                End Select

                ' The belt is always the closing item for this style.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut rectangle desired length and twice the desired " & _
                        "width plus twice the desired seam allowance or cut from leather, ribbon, braid, or other trim.", sBodyText)

             ' mid serviceable
            Case "16th Mid Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Sleeve: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "False Under Sleeve: Cut 4 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Overskirt: Cut 2; Underskirt: Cut 2 (or cut 1 with CF on fold)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)

            ' The fixed pieces come first. The optional lace facing follows, using the same
            ' NeckFinish and closure test as the Empire gown.
            Case "16th Late Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Overskirt: Cut 2; Underskirt: Cut 2 (or cut 1 with CF on fold)", sBodyText)

                ' 1 FO, 2 TTSJ
                If udtStyle.NeckFinish <> 1 Then
                    ' Same rule as the Empire branch. NeckFinish 1 suppresses the facing.
                    ' Otherwise it is added when UClosure is 100 or BClosure is 7.
                    If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If
                End If

            ' The listed pieces do not depend on any style code. Only the lace closure facing at
            ' the end is conditional.
            Case "17th Early Gown 1"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stomacher: Cut 1 on fold; Cut 1 lining on fold; Cut 1 very heavy interfacing " & _
                                                           "(or other stiffener) on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Hanging Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Skirt: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)

                ' 1 FO, 2 TTSJ
                If udtStyle.NeckFinish <> 1 Then
                    ' Same guarded lace facing test as the Empire and 16th Late branches. The
                    ' facing is placed after the waistband in the list.
                    If udtStyle.UClosure = 100 Or udtStyle.BClosure = 7 Then
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    End If
                End If

            ' Every piece here is unconditional. This style never lists a lace closure facing,
            ' whatever the closure codes.
            Case "17th Early Gown 2"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stomacher: Cut 1 on fold; Cut 1 lining on fold; Cut 1 very heavy interfacing " & _
                                                           "(or other stiffener) on fold", sBodyText)
                ' The collar is cut twice on the fold in fabric but only once in interfacing.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2", sBodyText)

            ' Fixed list. The skirt is a single folded piece, and no closure or collar code is
            ' read.
            Case "17th Mid Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Front/Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 1 on fold", sBodyText)

            ' Fixed list for this style. The stomacher is listed last here, while other branches
            ' list it among the bodice pieces.
            Case "17th Mantua"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Mantua Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Mantua Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Mantua Skirt: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Underskirt: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stomacher: Cut 1 on fold; Cut 1 lining on fold; Cut 1 very heavy interfacing " & _
                                                            "(or other stiffener) on fold", sBodyText)

            ' Fixed list. The bodice lining pieces are listed as separate bullets, not as "lining"
            ' counts on the front and back lines.
            Case "18th Early Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stomacher: Cut 1 on fold; Cut 1 lining on fold; Cut 1 very heavy interfacing " & _
                                                            "(or other stiffener) on fold", sBodyText)

            ' Fixed list. The stomacher is cut twice on the fold with one interfacing, and no
            ' extra stiffener is named, unlike the 17th century stomachers above.
            Case "18th Late Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Stomacher: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Underskirt: Cut 2", sBodyText)

            ' Fixed list. Both bindings are bias pieces, and the casing binding has no count; its
            ' amount depends on the marked casings.
            Case "18th Chemise Reine"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Shoulder Strap: Cut 4", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Binding: Cut 1 on BIAS", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Binding: Cut for marked casings", sBodyText)

                'jackets
            Case "19th Early Gown"
                ' Marmion jacket
                'bold in original manual
                Select Case udtStyle.UClosure
                    ' A front closure code of 0 puts both the bodice front and its lining on the
                    ' fold. Any other code gives two of each.
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Front: Cut 2", sBodyText)
                End Select

                ' The back follows BClosure in the same way, again switching the bodice and lining
                ' pieces together.
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lining Back: Cut 2", sBodyText)
                End Select

                ' The lace closure facing depends only on UClosure being 7 or 100, as in the 16th
                ' Early branch.
                If udtStyle.UClosure = 7 Or udtStyle.UClosure = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End If

                ' The sleeve pieces come from the sleeve style text, not a numeric code.
                ' "Gathered", "Shirred" and "Cut on Cuff" share one single-piece sleeve. Any
                ' unlisted text adds no sleeve bullet. Example: "Winged" adds a plain sleeve plus
                ' a winged sleeve, two bullets in all.
                Select Case udtStyleText.SleeveStyle
                    Case "Gathered", "Shirred", "Cut on Cuff"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)
                    Case "Juliet"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Sleeve: Cut 2", sBodyText)
                    Case "Split"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Front Sleeve: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Back Sleeve: Cut 2", sBodyText)
                    Case "Winged"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Winged Sleeve: Cut 2", sBodyText)
                End Select

                ' Cuff codes are grouped by the kind of finish. Codes 14, 16 and 100 need
                ' interfacing, 15 is a plain facing, 13 is a bias hem binding, and 1 and 3 give
                ' the cuff line with a fur alternative. Any other code adds nothing. The same
                ' mapping is repeated in both 19th Mid branches, so a new code must be added in
                ' all three places.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100 ' 2 layer sleeve cuffs
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15 ' faced
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2", sBodyText)
                    Case 13 ' hem bound
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3 ' plain and fur
                        ' One bullet offers both choices: four fabric pieces with two
                        ' interfacings, or two fur pieces with two linings.
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

                ' Skirt, ruffle collar and belt are always listed, after the conditional pieces.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle Collar: Cut 1 on fold OR use lace or other trim", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut 1", sBodyText)

            ' The front closure decides the bodice front and the skirt together. Example: UClosure
            ' 0 puts both on the fold; any other code makes both "Cut 2".
            Case "19th Mid Gown 1" ' overdress

                'bold in original manual
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2", sBodyText)
                End Select

                ' The side back is listed for every closure combination.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Back: Cut 2 ", sBodyText)

                ' Here each neck facing follows its own side's closure code. Example: UClosure 0,
                ' BClosure 5 lists a folded front facing and a two-piece back facing.
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Front: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Front: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Back: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Back: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                ' Lace closure facing when UClosure is 7 or 100, with no neck finish check.
                If udtStyle.UClosure = 7 Or udtStyle.UClosure = 100 Then
                    AppendBulletItemHTMLArrow(GetArrowColor(), "Lace Closure Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End If

                ' The collar and sleeve are always listed for this style. The underdress branch
                ' instead decides its collar from CollarStyle.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)

                ' Same cuff code groups as the 19th Early branch. Codes outside them add no sleeve
                ' finish bullet.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100 ' 2 layer sleeve cuffs
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15 ' faced
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2", sBodyText)
                    Case 13 ' hem bound
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3 ' plain and fur
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            ' The underdress adds a flounce whose fold or two-piece cut follows the front closure,
            ' together with the bodice front and skirt.
            Case "19th Mid Gown 2"
                ' underdress
                'bold in original manual
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 1 on fold", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 2", sBodyText)
                End Select

                ' The back bodice follows BClosure alone. The side piece below is always listed.
                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back Cut 1 on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 2", sBodyText)
                End Select

                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side: Cut 2 ", sBodyText)

                ' As in the overdress, the front and back neck facings each follow their own
                ' closure code.
                Select Case udtStyle.UClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Front: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Front: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                Select Case udtStyle.BClosure
                    Case 0
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Back: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Facing Back: Cut 2; Cut 2 interfacing", sBodyText)
                End Select

                ' Collar pieces come from CollarStyle. Code 100 is two pieces with two
                ' interfacings, code 4 is one folded piece with folded interfacing, and any other
                ' code lists no collar.
                Select Case udtStyle.CollarStyle
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 4
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                End Select

                ' The sleeve is always listed; its finish depends on SleeveCuff below.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2", sBodyText)

                ' The same sleeve finish mapping as the two earlier 19th century branches.
                Select Case udtStyle.SleeveCuff
                    Case 14, 16, 100 ' 2 layer sleeve cuffs
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 15 ' faced
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Finish: Cut 2", sBodyText)
                    Case 13 ' hem bound
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Hem Binding: Cut 2 on BIAS", sBodyText)
                    Case 1, 3 ' plain and fur
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Cuff: Cut 4; Cut 2 interfacing OR Cut 2 in fur; Cut 2 lining", sBodyText)
                End Select

            ' The bodice pieces do not depend on closure codes. The bodice back is always cut on
            ' the fold.
            Case "19th Late Gown"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Back: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Center Panel: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Bodice Side Back: Cut 2", sBodyText)

                ' The same CollarStyle rule as the underdress: 100, 4, or no collar bullet for
                ' other codes.
                Select Case udtStyle.CollarStyle
                    Case 100
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    Case 4
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                End Select

                ' The sleeve, skirt and waistband pieces are fixed. The ruffles are listed last
                ' and marked optional, with no count.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Overskirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Overskirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front/Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffles: Cut length and width as desired for overskirt and skirt hemlines (OPTIONAL)", sBodyText)

                ' cape
            Case "Cloak"
                ' Two fixed bullets; the cloak body is one combined front/back piece with lining.
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Binding: Cut 1 on BIAS", sBodyText)

            ' Fixed list. The front gets a separate facing and lining bullet instead of a lining
            ' count on the front line.
            Case "Surcote 3"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)

            ' Fixed list. Unlike the other surcote, the back and back yoke are folded single
            ' pieces, and epaulettes replace the lower sleeve.
            Case "Surcote 4"
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Collar: Cut 2 on fold", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Sleeve: Cut 2; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Sleeve Epaulettes: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Front Lining: Cut 2", sBodyText)
        End Select
        ' Closes the row opened before the Select. It runs for every style, including unmatched
        ' ones, so the HTML row always ends.
        Call EndBulletListRowHTML(sBodyText)
    End Sub
End Module
