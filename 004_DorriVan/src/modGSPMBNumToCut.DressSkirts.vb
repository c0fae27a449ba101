' Builds the cutting-instruction part of an HTML document for dress and skirt styles by appending
' text to the string passed in ByRef, so each call adds to whatever the caller has already put
' there. GetPMBDressSkirtsNumToCut reads the chosen style from udtStyleText and udtStyle. It works
' in a fixed order: an optional note, then the list row is opened, then items for the main style,
' then items for the inset hem and train, and last the list row is closed. Every bullet item has
' to go between CreateBulletListRowHTML and EndBulletListRowHTML, so any new item must be added
' before the closing call.
Partial Module modGSPMBNumToCut
#Region "DRESSES & SKIRTS"

   '**********************************************************************************************************************************
   '********************************************** GetPMBDressSkirtsNumToCut *********************************************************
   '**********************************************************************************************************************************
   Friend Sub GetPMBDressSkirtsNumToCut(ByRef sBodyText As String)

      ' The note is added before the list row is opened, so it appears above the bullet items and
      ' not inside the list; only the Chevron style gets it.
      Select Case udtStyleText.LStyle
         Case "Chevron"
            InsertGSNoteHTML("If fabric is spread flat (not folded), cut right and left chevrons.", sBodyText)
      End Select

      ' Opens the list row that every later AppendBulletItemHTMLArrow call writes into; sColSpan
      ' is passed through unchanged.
      CreateBulletListRowHTML(sColSpan, sBodyText)

      '***************************
      'CUT TWO
      '***************************
      Select Case udtStyleText.LStyle
         ' These four styles share one rule set, in which the closure codes decide whether each
         ' piece is cut on the fold or as a pair. For example, UClosure 3 with BClosure 0 and
         ' TrainStyle 100 gives "Skirt Front: Cut 2" and "Skirt Back: Cut 2".
         Case "Classic",
            "Pleated",
            "Gathered",
            "Scarf Hem"
            Select Case udtStyle.UClosure
               Case 0, 7 'NO CLOSURE & ELASTIC
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
            End Select

            ' Back closure codes 1 through 5 need two back pieces. Any other code gives a single
            ' back cut on the fold, unless TrainStyle is 100, which also forces two back pieces.
            Select Case udtStyle.BClosure
               Case 1 To 5
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
               Case Else
                  If udtStyle.TrainStyle = 100 Then
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                  Else
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                  End If
            End Select

         ' The wrap dress always lists two fronts and a belt, whatever the closure. Its back
         ' follows the same closure and train test as the classic group, although the label
         ' changes from "Back" to "Skirt Back" in the Case Else branch.
         Case "Wrap Dress"
            AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
            Select Case udtStyle.BClosure
               Case 1 To 5
                  AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
               Case Else
                  If udtStyle.TrainStyle = 100 Then
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                  Else
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                  End If
            End Select
            AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut 2 or Cut 2 Optional Ties", sBodyText)

         ' Yoked styles list the yoke pieces first and then the skirt pieces hung from the yoke,
         ' chosen by LYoke. An LYoke value not matched below adds no skirt lines.
         Case "Yoked"
            Select Case udtStyle.UClosure
               Case 0, 7 'NO CLOSURE & ELASTIC
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Front: Cut 1 on fold", sBodyText)
               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Front: Cut 2", sBodyText)
            End Select

            Select Case udtStyle.BClosure
               Case 1 To 5
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Back: Cut 2", sBodyText)
               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Back: Cut 1 on fold", sBodyText)
            End Select

            ' The LYoke text is written into the bullet label itself. For example, LYoke "Draped"
            ' with UClosure 0 gives "Yoke Skirt Style Draped Front: Cut 1 on fold".
            Select Case udtStyleText.LYoke
               Case "Straight", "Gathered", "Draped"
                  Select Case udtStyle.UClosure
                     Case 0, 7 'NO CLOSURE & ELASTIC
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                  End Select

                  ' In this branch only back closure code 1 gives two back pieces; codes 2 through
                  ' 5 fall to the single piece on the fold, and TrainStyle is not checked here.
                  Select Case udtStyle.BClosure
                     Case 1
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                  End Select

               Case "Gored"
                  ' Gored pieces are listed only when NumGores is 100; any other gore count adds
                  ' nothing under this yoke style.
                  Select Case udtStyle.NumGores
                     Case 100
                        Select Case udtStyle.UClosure
                           Case 0, 7 'NO CLOSURE & ELASTIC
                              AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                           Case Else
                              AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select

                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                        Select Case udtStyle.BClosure
                           Case 1 To 5
                              AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                           Case Else
                              AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select

                        AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

                     Case Else
                  End Select

               ' Pleated and handkerchief yoke skirts get the same fixed line, with no closure
               ' test.
               Case "Pleated"
                  AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or Cut 2 on fold", sBodyText)
               Case "Handkerchief"
                  AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or Cut 2 on fold", sBodyText)
            End Select

         ' Slinky and circle styles list fixed counts with no closure or train test.
         Case "Slinky"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)

         Case "Circle"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)

         ' These are the same gored pieces as the yoked version but without the yoke labels, and
         ' they also add the TrainStyle test on the back. NumGores other than 100 again lists
         ' nothing.
         Case "Gored"
            Select Case udtStyle.NumGores
               Case 100
                  Select Case udtStyle.UClosure
                     Case 0, 7 'NO CLOSURE & ELASTIC
                        AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                  End Select

                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Side Front: Cut 2", sBodyText)

                  Select Case udtStyle.BClosure
                     Case 1 To 5
                        AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                     Case Else
                        If udtStyle.TrainStyle = 100 Then
                           AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                        Else
                           AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                  End Select

                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Side Back: Cut 2", sBodyText)

               Case Else
            End Select

         Case "Knife Pleats"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 4 or Cut 2 on fold", sBodyText)
         Case "Handkerchief"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)

         ' The yoke and the first two tiers are always listed. The third and fourth tiers depend
         ' on NumTiers. For example, NumTiers 4 gives tiers 1 to 3 (8 bullets in all), and
         ' NumTiers 5 gives tiers 1 to 4 (10 bullets).
         Case "Tiered"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Front: Cut 1 on fold", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Back: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 1 Front: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 1 Back: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 2 Front: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 2 Back: Cut 2", sBodyText)
            ' NumTiers values of 3 or fewer, or above 5, still get the first two tiers only.
            If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
               AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 3 Front: Cut 2", sBodyText)
               AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 3 Back: Cut 2", sBodyText)
            End If
            If udtStyle.NumTiers = 5 Then
               AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 4 Front: Cut 2", sBodyText)
               AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Tier 4 Back: Cut 2", sBodyText)
            End If

         ' The asymmetrical style lists each piece as a fixed count, with separate left and right
         ' fronts and facing counts for both yokes.
         Case "Asymmetrical"
            AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Godet: Cut 1", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)

         Case "Flounced"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)

            ' The number of flounce pieces depends on the flounce type. If SkirtFlounce matches
            ' neither case, no flounce line is written.
            Select Case udtStyleText.SkirtFlounce
               Case "Flounce"
                  ' A plain flounce uses NumTiers directly. For example, NumTiers 3 gives
                  ' "Flounce: Cut 3".
                  AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut " & udtStyle.NumTiers, sBodyText)
               Case "Gathered",
                  "Pleated",
                  "Handkerchief",
                  "Petal"
                  ' Shaped flounces add 2 to NumTiers and then double the result. For example,
                  ' NumTiers 3 gives (3 + 2) × 2 = 10, which appears as "Flounce: Cut 10".
                  AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut " & CStr((udtStyle.NumTiers + 2) * 2), sBodyText)
            End Select

         Case "Draped"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Right Back: Cut 2", sBodyText)

         ' The wrap skirt always has two fronts. Its back uses the same closure and train test as
         ' the classic group.
         Case "Wrap"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
            Select Case udtStyle.BClosure
               Case 1 To 5
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
               Case Else
                  If udtStyle.TrainStyle = 100 Then
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                  Else
                     AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                  End If
            End Select

         ' The eight-panel style lists each panel and its facing as eight pieces, with no other
         ' tests.
         Case "Eight Panel"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 8", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Facing: Cut 8", sBodyText)

         ' The Chevron yoke front is always cut on the fold. The count for the skirt pieces comes
         ' from NumTiers, and the back closure decides whether the back pieces are listed on the
         ' fold or without it.
         Case "Chevron"
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Front: Cut 1 on fold", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Skirt Front: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
            Select Case udtStyle.BClosure
               Case 1 To 5
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Back: Cut 2", sBodyText)
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Skirt Backt: Cut " & udtStyle.NumTiers, sBodyText)
               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Yoke Back: Cut 1 on fold", sBodyText)
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Skirt Back: Cut " & udtStyle.NumTiers & " on fold", sBodyText)
            End Select

      End Select

      '**********************************
      Select Case udtStyleText.LStyle
         ' This is a separate Select after the main one, so a style only gets these lines if its
         ' LStyle is "Inset Hem". An InsetPleats value other than 1 or 2 adds nothing.
         Case "Inset Hem"
            Select Case udtStyle.InsetPleats
               Case 1
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Inset Panel: Cut 2", sBodyText)
               Case 2
                  AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Inset Panel: Cut 1", sBodyText)
            End Select
      End Select

      ' The train lines are added for any style whenever TrainStyle is 100, after all the
      ' style-specific items. The same value also turns several back pieces above into two-piece
      ' cuts.
      If udtStyle.TrainStyle = 100 Then
         AppendBulletItemHTMLArrow(GetArrowColor, " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
         AppendBulletItemHTMLArrow(GetArrowColor, " Template: Cut 1 from grosgrain", sBodyText)
      End If

      ' Closes the list row opened earlier, so every item appended above ends up inside it.
      EndBulletListRowHTML(sBodyText)

   End Sub
#End Region

End Module
