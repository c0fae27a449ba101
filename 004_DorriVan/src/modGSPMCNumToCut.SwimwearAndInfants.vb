' Builds the HTML cutting list for swimwear and infant garments by appending to the caller's
' sBodyText string, which is passed ByRef. Each procedure opens a bulleted row with
' CreateBulletListRowHTML and appends one arrow bullet per pattern piece, saying how many to cut.
' It then closes the row with EndBulletListRowHTML. The pieces are chosen from the shared
' udtStyleText text fields (UStyle, BodiceStyle, LStyle) and the numeric udtStyle fields
' (Styleline, UClosure), so these must be filled before either procedure runs. The infant
' procedure then passes the same string to modGSPMBNumToCut for sleeves, collars, pockets and
' hemlines.
Partial Module modGSPMCNumToCut

    ''' <summary>
    ''' Selects first by UStyle and then by BodiceStyle. An unmatched UStyle or bodice style adds no
    ''' bullets, so the row is still opened and closed but is empty.
    ''' </summary>
    Friend Sub GetPMCSwimwearNumToCut(ByRef sBodyText As String)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle

            Case "Maillot"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        ' Only the Maillot Tank case reads Styleline. A value of 2 adds the side
                        ' pieces and 3 adds the lower pieces; any other value adds nothing extra.
                        ' For example, Styleline 3 gives four bullets: Front, Back, Lower Front
                        ' and Lower Back.
                        Select Case udtStyle.Styleline
                            Case 2
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
                            Case 3
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 2", sBodyText)
                        End Select
                    ' The Bandeau maillot adds a front lining and straps to the front and back
                    ' pieces. The Halter adds only the lining.
                    Case "Bandeau"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                    Case "Cut Out"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                    Case "Flounced"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Flounce: Cut 2", sBodyText)
                End Select
            ' In every Bikini case the back is cut 1 on fold, not 2 as in the maillot, and each
            ' case lists separate lower front and lower back pieces.
            Case "Bikini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                    Case "Bandeau"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        ' Bikini Bandeau lists no Back piece, only a Knot cut 1, along with the
                        ' front, lower pieces and straps.
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Knot: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                End Select
            ' Tankini Tank gives the same four bullets as Bikini Tank. Bandeau and Halter add a
            ' front lining as a fifth bullet.
            Case "Tankini"
                Select Case udtStyleText.BodiceStyle
                    Case "Tank"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                    Case "Bandeau"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                    Case "Halter"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                End Select
        End Select

        ' Closes the row only after every bullet is appended, so all pieces stay inside one list
        ' row.
        Call EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Builds the main infant row from two Select blocks in sequence: the first lists body pieces
    ''' and the second adds skirts or straps. Once that row is closed, it appends the sleeve,
    ''' collar, pocket and hemline sections.
    ''' </summary>
    Friend Sub GetPMCInfantsNumToCut(ByRef sBodyText As String)

        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Kimono"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
            Case "Skirt"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2 on fold", sBodyText)
            Case "Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2", sBodyText)
            Case "Bloomers"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1", sBodyText)
            Case "Panel Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
            Case "Playsuit", "Overalls", "Sleeper", "Shrug"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            ' Any UStyle not named above, such as Two Piece Dress, Yoked Dress or Sundress, gets
            ' its front and back from the closure code. These bullets use a hyphen where the
            ' others use a colon.
            Case Else
                ' Front and back are decided separately. A UClosure of 0 or 7 cuts the front on
                ' fold; any other value cuts 2.
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                End Select
                ' Only a UClosure of 6 cuts the back as 2; every other value cuts it on fold. For
                ' example, UClosure 6 gives Front - Cut 2 and Back - Cut 2, while UClosure 0 gives
                ' both on fold.
                Select Case udtStyle.UClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                End Select
        End Select

        ' Runs after the first Select whatever it matched, so styles can collect bullets from
        ' both. A dress gets its front and back from the closure branch and its skirt here.
        ' Playsuit and Overalls get Front, Back and then Straps.
        Select Case udtStyleText.UStyle
            Case "Two Piece Dress"
                ' A Two Piece Dress whose LStyle is neither Gathered nor Circle gets no skirt
                ' bullet at all.
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2 on fold", sBodyText)
                    Case "Circle"
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)
                End Select
            Case "Yoked Dress"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2 on fold", sBodyText)
            Case "Sundress", "Playsuit", "Overalls"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2", sBodyText)
        End Select

        ' The row is closed before the modGSPMBNumToCut calls, which append their own content to
        ' the same string after this list.
        Call EndBulletListRowHTML(sBodyText)

        ' The first Case has no body and exists only to skip sleeves and collars for the styles it
        ' lists. Every other style, including Kimono, Sleeper and the dresses, gets sleeves and
        ' then collars.
        Select Case udtStyleText.UStyle
            Case "Skirt", "Pants", "Bloomers", "Panel Pants", "Shrug", "Playsuit", "Overalls", "Sundress"
            Case Else
                Call modGSPMBNumToCut.GetSleevesNumToCut(sBodyText)
                Call modGSPMBNumToCut.GetCollarsNumToCut(sBodyText)
        End Select
        ' Pockets and then hemlines are appended for every infant style, after any sleeve and
        ' collar content.
        Call modGSPMBNumToCut.GetPocketsNumToCut(sBodyText)
        Call modGSPMBNumToCut.GetHemlinesNumToCut(sBodyText)

    End Sub

End Module
