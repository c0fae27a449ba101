' Appends the "Patterns to Cut" section for a headwear style to an HTML body string. The method
' adds a divider, a heading and an open bullet-list row, then one arrow bullet per pattern piece
' for the current style, then closes the row. It reads shared state set elsewhere:
' udtStyleText.UStyle, sColSpan and GetArrowColor. A style name that matches no case adds no
' bullets but still gets the heading and an empty, closed row.
Partial Module modGSHistoricNumToCut

    ''' <summary>
    ''' sBodyText is ByRef, so whatever the helpers add reaches the caller's own string.
    ''' </summary>
    Friend Sub HistoricGetPMB04NumToCut(ByRef sBodyText As String)
        'open a table and row to draw a line
        'needed because bullet list elements are wrapped as <li> <p> so <table> is used as secondary container
        'this allows for a div to clear floaters as a further container
        'row (as opposed to start of table etc) needed for alignment of elements
        InsertImageDivider()
        InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        ' The row opened here must be matched by EndBulletListRowHTML after the Select, whichever
        ' case runs.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Each case is an exact match on the style name, and each AppendBulletItemHTMLArrow call
        ' adds one bullet in the order written.
        Select Case udtStyleText.UStyle
            Case Is = "Coif 1"
                AppendBulletItemHTMLArrow(GetArrowColor, "Crown - Cut 2; Cut 1 interfacing", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Coif - Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)

            Case Is = "Coif 2"
                AppendBulletItemHTMLArrow(GetArrowColor, "Coif Side - Cut 2", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Coif Center Panel - Cut 1", sBodyText)

            Case Is = "Coif 3"
                AppendBulletItemHTMLArrow(GetArrowColor, "Coif: Cut 1", sBodyText)

            ' Coif 4 gives the same single bullet as Coif 3.
            Case Is = "Coif 4"
                AppendBulletItemHTMLArrow(GetArrowColor, "Coif: Cut 1", sBodyText)

            Case Is = "Tailed Cap"
                AppendBulletItemHTMLArrow(GetArrowColor, "Tailed Cap: Cut 1 on fold", sBodyText)

            Case Is = "Liripipe Hood"
                AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 2", sBodyText)

            Case Is = "Hennin"
                AppendBulletItemHTMLArrow(GetArrowColor, "Crown: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Veil: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Frontlet: Cut 1", sBodyText)

            Case Is = "Templers"
                AppendBulletItemHTMLArrow(GetArrowColor, "Templer Side: Cut 2; Cut 2 buckram; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Templer Base: Cut 2; Cut 2 buckram; Cut 2 lining", sBodyText)

            ' Bucket Templers gives the same two bullets as Templers.
            Case Is = "Bucket Templers"
                AppendBulletItemHTMLArrow(GetArrowColor, "Templer Side: Cut 2; Cut 2 buckram; Cut 2 lining", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Templer Base: Cut 2; Cut 2 buckram; Cut 2 lining", sBodyText)

            Case Is = "Snood 1"
                AppendBulletItemHTMLArrow(GetArrowColor, "Snood: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Outside Binding: Cut 1 on bias", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Top Binding: Cut 1 on bias", sBodyText)

            Case Is = "Snood 2"
                AppendBulletItemHTMLArrow(GetArrowColor, "Snood: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Inset: Cut 1", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Top Binding: Cut 1 on bias", sBodyText)

            Case Is = "Barbette"
                AppendBulletItemHTMLArrow(GetArrowColor, "Barbette: Cut 1 on fold", sBodyText)

            Case Is = "Fillet"
                AppendBulletItemHTMLArrow(GetArrowColor, "Fillet: Cut 1 on fold", sBodyText)

            ' Both style names share this case, so each gives the one combined Wimple/Gorget
            ' bullet.
            Case Is = "Wimple", "Gorget"
                AppendBulletItemHTMLArrow(GetArrowColor, "Wimple/Gorget: Cut 1", sBodyText)

        End Select
        ' Closes the row even when no case matched, so the HTML stays balanced.
        EndBulletListRowHTML(sBodyText)
    End Sub
End Module
