' Builds the number-to-cut section of an HTML body for dress and skirt styles, adding one arrow
' bullet per pattern piece with how many to cut. The routine reads the shared style records
' udtStyleText (style and yoke names) and udtStyle (closure codes and gore, tier and inset-pleat
' counts), and writes everything into the caller's sBodyText string. Control runs as a GoTo
' dispatch: there is one labelled block per skirt style, and each block jumps to a common tail.
' That tail adds inset-hem panels and closes the bullet row opened at the start. The opening and
' closing calls must stay paired, so every block has to end at DressSkirtEnd.
Imports System.Math
Imports Microsoft.VisualBasic.Strings
Imports DorriVan.modStructures

Partial Friend Module modGSPMCNumToCut
#Region "Dress and Skirt Num to Cut"
   ''' <summary>
   ''' sBodyText is passed by reference, so the caller's text grows in place. Output order is the
   ''' optional note, the opening of the bullet row, the style bullets, the inset-hem bullets, then
   ''' the closing of the row.
   ''' </summary>
   Friend Sub GetPMCDressSkirtsNumToCut(ByRef sBodyText As String)
      ' The chevron note is inserted before the bullet row is created, so it appears above the
      ' list rather than as one of its items.
      Select Case udtStyleText.LStyle
         Case "Chevron"
            InsertGSNoteHTML("If fabric is spread flat (not folded), cut right and left chevrons.", sBodyText)
      End Select

      ' Opens the row with the shared sColSpan value. EndBulletListRowHTML at the end of the
      ' routine must run on every path to close it.
      CreateBulletListRowHTML(sColSpan, sBodyText)

      ' Each label below ends with GoTo DressSkirtEnd (Chevron simply falls into it), so exactly
      ' one style block runs. Removing a GoTo would let control drop into the next style and add
      ' its pieces too. Unlisted names, including "Inset Hem", jump straight to the tail and get a
      ' row with no style bullets.
      Select Case udtStyleText.LStyle
         Case "Classic", "Pleated", "Gathered", "Scarf Hem"
            GoTo DressSkirtCommon
         Case "Yoked"
            GoTo DressSkirtYoke
         Case "Slinky"
            GoTo DressSkirtSlinky
         Case "Circle"
            GoTo DressSkirtCircle
         Case "Gored"
            GoTo DressSkirtGored
         Case "Knife Pleats"
            GoTo DressSkirtKnifePleats
         Case "Handkerchief"
            GoTo DressSkirtHandkerchief
         Case "Tiered"
            GoTo DressSkirtTiered
         Case "Asymmetrical"
            GoTo DressSkirtAsymmetrical
         Case "Flounced"
            GoTo DressSkirtFlounced
         Case "Draped"
            GoTo DressSkirtDraped
         Case "Wrap"
            GoTo DressSkirtWrap
         Case "Eight Panel"
            GoTo DressSkirtEightPanel
         Case "Chevron"
            GoTo DressSkirtChevron
         Case Else
            GoTo DressSkirtEnd
      End Select
' The closure codes decide fold versus pair in every block that checks them. UClosure 0 or 7 cuts
' the front as one piece on the fold, and any other value cuts two. BClosure 1 through 5 cuts two
' back pieces, and any other value cuts the back on the fold. For example, UClosure 3 with
' BClosure 0 yields "Skirt Front: Cut 2" then "Skirt Back: Cut 1 on fold".
DressSkirtCommon:
      Select Case udtStyle.UClosure
         Case 0, 7
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

      End Select

      Select Case udtStyle.BClosure
         Case 1, 2, 3, 4, 5
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

      End Select
      GoTo DressSkirtEnd
' Yoke pieces come first, then the skirt below the yoke, whose pieces depend on LYoke. A yoke name
' not listed in that Select adds only the two yoke bullets.
DressSkirtYoke:
      Select Case udtStyle.UClosure
         Case 0, 7
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1 on fold", sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 2", sBodyText)

      End Select

      Select Case udtStyle.BClosure
         Case 1, 2, 3, 4, 5
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 2", sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 1 on fold", sBodyText)

      End Select
      ' The LYoke value is written into the label text, so the bullets carry the chosen yoke skirt
      ' name.
      Select Case udtStyleText.LYoke
         Case "Straight", "Gathered", "Draped"
            Select Case udtStyle.UClosure
               Case 0, 7
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)

            End Select

            ' In this branch BClosure 1 to 5 gives two back pieces, the same as the other back
            ' checks.
            Select Case udtStyle.BClosure
               Case 1, 2, 3, 4, 5
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)

            End Select

         ' Gored yoke skirts mirror the plain Gored block with a yoke prefix. Worked case:
         ' NumGores 2, UClosure 3 and BClosure 0 give yoke front Cut 2 and yoke back on fold, then
         ' Front Cut 2, Center Front, Side Front, Back on fold, Center Back and Side Back, for
         ' eight bullets in all. A NumGores other than 1 or 2 adds no skirt pieces.
         Case "Gored"
            Select Case udtStyle.NumGores
               Case 1
                  Select Case udtStyle.UClosure
                     Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)

                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)

                  End Select
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                  Select Case udtStyle.BClosure
                     Case 1, 2, 3, 4, 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)

                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)

                  End Select
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

               Case 2
                  Select Case udtStyle.UClosure
                     Case 0, 7
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)

                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)

                  End Select
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Front: Cut 2", sBodyText)

                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)

                  Select Case udtStyle.BClosure
                     Case 1, 2, 3, 4, 5
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)

                     Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)

                  End Select
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Center Back: Cut 2", sBodyText)

                  AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style - " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)

            End Select
         ' Pleated and Handkerchief yoke skirts take a fixed count with no closure check.
         Case "Pleated"
            AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 4 or Cut 2 on fold", sBodyText)

         Case "Handkerchief"
            AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style " & udtStyleText.LYoke & ": Cut 2", sBodyText)

      End Select
      GoTo DressSkirtEnd
' Slinky always gives front and back in pairs, whatever the closure codes.
DressSkirtSlinky:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

      GoTo DressSkirtEnd
' Circle lists a single fixed bullet with no closure check.
DressSkirtCircle:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)

      GoTo DressSkirtEnd
' NumGores 1 adds side front and side back panels to the front and back. NumGores 2 also adds
' center front and center back, so 1 gives four bullets and 2 gives six. Any other count leaves
' this block empty.
DressSkirtGored:
      Select Case udtStyle.NumGores
         Case 1
            Select Case udtStyle.UClosure
               Case 0, 7
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

            End Select
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)

            Select Case udtStyle.BClosure
               Case 1, 2, 3, 4, 5
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

            End Select
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Back: Cut 2", sBodyText)

         Case 2
            Select Case udtStyle.UClosure
               Case 0, 7
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

            End Select
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Center Front: Cut 2", sBodyText)

            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)

            Select Case udtStyle.BClosure
               Case 1, 2, 3, 4, 5
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

               Case Else
                  AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

            End Select
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Center Back: Cut 2", sBodyText)

            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Back: Cut 2", sBodyText)

      End Select
      GoTo DressSkirtEnd
' Knife Pleats lets the cutter choose four loose pieces or two on the fold.
DressSkirtKnifePleats:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 4 or Cut 2 on fold", sBodyText)

      GoTo DressSkirtEnd
DressSkirtHandkerchief:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 2", sBodyText)

      GoTo DressSkirtEnd
' Tiered ignores the closure codes: the yoke front is always on the fold and the yoke back always
' cut as two. Tiers 1 and 2 are always listed. NumTiers 4 adds tier 3, and NumTiers 5 adds tiers 3
' and 4. So NumTiers 5 yields ten bullets, and any value other than 4 or 5 yields six.
DressSkirtTiered:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1 on fold", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 1 Front: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 1 Back: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 2 Front: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 2 Back: Cut 2", sBodyText)

      If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
         AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 3 Front: Cut 2", sBodyText)

         AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 3 Back: Cut 2", sBodyText)

      End If
      If udtStyle.NumTiers = 5 Then
         AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 4 Front: Cut 2", sBodyText)

         AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Tier 4 Back: Cut 2", sBodyText)
      End If

      GoTo DressSkirtEnd
' Asymmetrical fronts are cut singly as left and right pieces, plus a single godet. Closure codes
' are not consulted here.
DressSkirtAsymmetrical:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Left Front: Cut 1", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Right Front: Cut 1", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing Front: Cut 1", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Godet: Cut 1", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing Back: Cut 2", sBodyText)

      GoTo DressSkirtEnd
' The flounce count is taken directly from NumTiers, so NumTiers 3 yields a flounce bullet with
' Cut 3.
DressSkirtFlounced:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Flounce: Cut " & udtStyle.NumTiers & String.Empty, sBodyText)

      GoTo DressSkirtEnd
DressSkirtDraped:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Right Back: Cut 2", sBodyText)

      GoTo DressSkirtEnd
' Wrap fronts are always two pieces; only the back follows BClosure.
DressSkirtWrap:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)

      Select Case udtStyle.BClosure
         Case 1, 2, 3, 4, 5
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)

      End Select
      GoTo DressSkirtEnd
' Eight Panel gives a fixed eight skirt pieces and eight facing pieces.
DressSkirtEightPanel:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)

      GoTo DressSkirtEnd
' Chevron uses NumTiers as the count for the front and back skirt pieces. With BClosure 1 to 5,
' the back pieces are cut loose; otherwise they are cut on the fold. For NumTiers 3 and BClosure
' 2, the back bullets read "Skirt Yoke Back: Cut 2" and "Skirt Back: Cut 3".
DressSkirtChevron:
      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Front: Cut 1 on fold", sBodyText)

      AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Skirt Front: Cut " & udtStyle.NumTiers & " on fold", sBodyText)

      Select Case udtStyle.BClosure
         Case 1, 2, 3, 4, 5
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 2", sBodyText)

            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut " & udtStyle.NumTiers & String.Empty, sBodyText)

         Case Else
            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Yoke Back: Cut 1 on fold", sBodyText)

            AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut " & udtStyle.NumTiers & " on fold", sBodyText)

      End Select
' Every style block reaches this tail, which is the only place the bullet row is closed.
DressSkirtEnd:

      ' "Inset Hem" is not in the dispatch above, so it arrives here with no style bullets.
      ' InsetPleats 1 lists a panel cut 2, and 2 lists a panel cut 1. Any other value adds nothing
      ' and leaves the row empty.
      Select Case udtStyleText.LStyle
         Case "Inset Hem"
            Select Case udtStyle.InsetPleats
               Case 1
                  AppendBulletItemHTMLArrow(GetArrowColor(), "SkirtInset Panel: Cut 2", sBodyText)

               Case 2
                  AppendBulletItemHTMLArrow(GetArrowColor(), "SkirtInset Panel: Cut 1", sBodyText)

            End Select
      End Select
      ' Closes the row opened before the dispatch. This runs on every path, so opening and closing
      ' stay balanced.
      EndBulletListRowHTML(sBodyText)
   End Sub
#End Region
End Module
