' Builds the sleeve part of a cutting list by appending HTML to the caller's body text, driven by
' the shared style records udtStyle (numeric codes) and udtStyleText (display labels). A single
' piece count is worked out first from the sleeve style and the "One Shoulder" style. That count
' is then reused for sleeve, lining, cuff, placket and treatment lines. Every line sits inside one
' list row, which is opened before the sleeve lines and closed after the treatment lines.
Option Strict Off
Option Explicit On

#Region "Imports"

Imports DevExpress.Utils
Imports DevExpress.XtraBars

#End Region

Partial Module modGSPMBNumToCut

  ''' <summary>
  ''' sBodyText is appended to, not replaced. udtStyle and udtStyleText must already describe the
  ''' current garment before this is called.
  ''' </summary>
  Friend Sub GetSleevesNumToCut(ByRef sBodyText As String)

    Dim Cnt As Integer

    With udtStyleText

      ' With sleeve style 1 and the combined-facing flag set, the sub returns before any row is
      ' opened, so sBodyText is left untouched.
      If udtStyle.SleeveStyle = 1 And gbComboFacing Then

        Exit Sub

      End If

      ' When neither a sleeve style nor a cuff is set, no row is opened and no end call is made,
      ' so nothing is added.
      If udtStyle.SleeveStyle > 0 Or udtStyle.SleeveCuff > 0 Then 'check for sleeve or sleeve cuff

        ' A one-shoulder garment has a single armhole. Style 100 there gives 2, and any other
        ' style gives 1.
        If .UStyle = "One Shoulder" Then

          If udtStyle.SleeveStyle = 100 Then

            Cnt = 2

          Else

            Cnt = 1

          End If

        Else
          ' For other garments, styles 6, 7 and 100 give 4 and the rest give 2. For example, style
          ' 9 gives 2, style 6 gives 4.
          Select Case udtStyle.SleeveStyle

            Case 6, 7, 100

              Cnt = 4

            Case Else

              Cnt = 2

          End Select
        End If

        ' Styles 13, 16 and 100 print no sleeve pieces here. They still open the list row for the
        ' cuff, gusset, placket and treatment lines that follow.
        Select Case udtStyle.SleeveStyle

          Case 13, 16, 100

            Call CreateBulletListRowHTML(sColSpan, sBodyText)

          Case Else

            Call CreateBulletListRowHTML(sColSpan, sBodyText)

            ' Most labels start with the style's display text from udtStyleText. Style 1 lists
            ' front and back armhole facings instead of a sleeve piece.
            Select Case udtStyle.SleeveStyle

              Case 100

                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Upper Front Sleeve: Cut " & Cnt, sBodyText)
                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Lower Front Sleeve: Cut " & Cnt, sBodyText)
                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Upper Back Sleeve: Cut " & Cnt, sBodyText)
                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Lower Back Sleeve: Cut " & Cnt, sBodyText)

              Case 1

                Call AppendBulletItemHTMLArrow("green", "Armhole Facing Front: Cut 2; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow("green", "Armhole Facing Back: Cut 2; Cut 2 interfacing", sBodyText)

              Case 6, 7

                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Sleeve: Cut " & Cnt, sBodyText)

              Case 9

                Call AppendBulletItemHTMLArrow("green", "Two Piece Upper Sleeve: Cut " & Cnt, sBodyText)
                Call AppendBulletItemHTMLArrow("green", "Two Piece Under Sleeve: Cut " & Cnt, sBodyText)

                ' A lining code of 2 adds matching lining pieces at the same count. For example,
                ' style 9 with lining 2 yields four lines of 2 each.
                If udtStyle.Lining = 2 Then

                  Call AppendBulletItemHTMLArrow("green", "Upper Sleeve: Cut " & Cnt & " in lining", sBodyText)

                End If

                If udtStyle.Lining = 2 Then

                  Call AppendBulletItemHTMLArrow("green", "Under Sleeve: Cut " & Cnt & " in lining", sBodyText)

                End If

              Case 5, 10, 14

                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Front Sleeve: Cut " & Cnt, sBodyText)
                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Back Sleeve: Cut " & Cnt, sBodyText)

                If udtStyle.Lining = 2 Then

                  Call AppendBulletItemHTMLArrow("green", "Front Sleeve: Cut " & Cnt & " in lining", sBodyText)

                End If

                If udtStyle.Lining = 2 Then

                  Call AppendBulletItemHTMLArrow("green", "Back Sleeve: Cut " & Cnt & " in lining", sBodyText)

                End If

              Case 12

                ' Only raglan codes 1, 2 and 3 add a line. Any other raglan code lists no sleeve
                ' piece, although the row stays open.
                Select Case udtStyle.RaglanStyle

                  Case 1, 3

                    Call AppendBulletItemHTMLArrow("green", "Raglan Sleeve: Cut " & Cnt, sBodyText)

                  Case 2

                    Call AppendBulletItemHTMLArrow("green", "Raglan Sleeve Front: Cut " & Cnt, sBodyText)
                    Call AppendBulletItemHTMLArrow("green", "Raglan Sleeve Back: Cut " & Cnt, sBodyText)

                End Select

              Case Else

                Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Sleeve: Cut " & Cnt, sBodyText)

                If udtStyle.Lining = 2 Then

                  Call AppendBulletItemHTMLArrow("green", .SleeveStyle & " Sleeve: Cut " & Cnt & " in lining", sBodyText)

                End If

            End Select

        End Select

        ' The gusset count is fixed at 2 and does not follow Cnt.
        If udtStyle.SleeveGusset Then

          Call AppendBulletItemHTMLArrow("green", "Sleeve Gusset: Cut 2", sBodyText)

        End If

        If udtStyle.SleeveCuff > 0 Then

          ' Cuff lines reuse the sleeve count. For example, a non-one-shoulder style 6 with cuff 1
          ' reads Cut 4 for cuff, facing and interfacing. Codes without a statement add nothing.
          Select Case udtStyle.SleeveCuff

            Case 5

            Case 1, 2, 4,
             6, 7, 8,
             9, 11, 100

              Call AppendBulletItemHTMLArrow("green", .SleeveCuff & " Sleeve Cuff: Cut " & Cnt &
                                             "; Sleeve Cuff Facing: Cut " & Cnt & "; Cut " & Cnt & " interfacing", sBodyText)
            Case 3, 10, 15, 16

              Call AppendBulletItemHTMLArrow("green", .SleeveCuff & " Sleeve Cuff: Cut " & Cnt, sBodyText)

            Case 5

            Case 12

            Case 13

            Case 14

          End Select

        End If

        ' The placket line takes its label from the placket display text and its count from Cnt.
        If udtStyle.SleevePlacket > 0 Then

          Call AppendBulletItemHTMLArrow("green", .SleevePlacket & " Sleeve Placket: Cut " & Cnt, sBodyText)

        End If

        ' Treatments are matched on exact display text. Text that matches no case adds no line.
        Select Case udtStyleText.SleeveTreatment

          Case "Back Flounce Inset", "Back Ruffle Inset", "Inset Gathers", "Inset Pleats", "Dart Seam Flounce", "Dart Seam Ruffle"

            Call AppendBulletItemHTMLArrow("green", " Inset: Cut " & Cnt, sBodyText)

          Case "Back Wing Inset"

            ' A back wing inset needs twice the sleeve count, so Cnt 2 prints 4 and Cnt 4 prints
            ' 8.
            Call AppendBulletItemHTMLArrow("green", " Inset: Cut " & Cnt * 2, sBodyText)

          Case "Band with Flounce"

            Call AppendBulletItemHTMLArrow("green", " Lower Sleeve: Cut " & Cnt, sBodyText)
            Call AppendBulletItemHTMLArrow("green", " Flounce: Cut " & Cnt, sBodyText)

          Case "Band with Ruffle"

            Call AppendBulletItemHTMLArrow("green", " Lower Sleeve: Cut " & Cnt, sBodyText)
            Call AppendBulletItemHTMLArrow("green", " Ruffle: Cut " & Cnt, sBodyText)

          Case "Chevron"

            Call AppendBulletItemHTMLArrow("green", "Sections 1 - 5  Cut " & Cnt, sBodyText)

          Case "Diamond Inset", "Teardrop Inset"

            Call AppendBulletItemHTMLArrow("green", " Lower Sleeve: Cut " & Cnt, sBodyText)
            Call AppendBulletItemHTMLArrow("green", " Inset: Cut " & Cnt, sBodyText)

          Case "Flared Slit", "Pointed", "Rounded", "Stepped"

            Call AppendBulletItemHTMLArrow("green", " Lower Sleeve: Cut " & Cnt, sBodyText)

          Case "Low Puff"

            Call AppendBulletItemHTMLArrow("green", " Lower Sleeve: Cut " & Cnt, sBodyText)
            Call AppendBulletItemHTMLArrow("green", " Band: Cut " & Cnt, sBodyText)

          Case "Tie Opening"

            Call AppendBulletItemHTMLArrow("green", " Tie: Cut " & Cnt, sBodyText)

        End Select

        ' Every path past the guard reaches this line, which closes the row opened in either
        ' branch of the earlier style select.
        Call EndBulletListRowHTML(sBodyText)

      End If

    End With

  End Sub

End Module
