' Builds the HTML body for a GS document by appending table fragments to a string that the caller
' passes by reference and keeps between calls. The helpers that emit whole rows open and close
' their own tr and td. The Start/End table, row and column helpers, and the label, data and
' blank-line helpers, emit partial markup that the caller must nest and balance in order. The
' globals gbPrintDoc and giStepCounter shape the output, and text arguments are inserted without
' HTML escaping.
Imports System.IO

Module modGSHTML

    'Purpose: Writes a GS heading to the HTML render file
    'Inputs: Heading, body of document
    'Outputs:
    '        Appends to the HTML body a GS heading
    Friend Sub InsertGSHeadingHTML(ByVal sHeader As String, ByRef sBodyText As String)

        ' Emits a complete table row, so it must be called between rows, not inside an open cell;
        ' it spans two columns where the other full-width rows here span three.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<div><span class=" & Chr(34) & "textGSHeading" & Chr(34) & ">" & sHeader & "</span></div>" & vbCrLf
        ' In the print version an extra non-breaking-space div adds vertical space under the
        ' heading; the screen version omits it.
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertStepTitleHTML(ByVal sStepTitle As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' The step number is read from the global giStepCounter, which this routine never changes,
        ' so the caller must set it before each call; a counter of 4 and title Wiring renders as
        ' Step: 4 followed by Wiring.
        sBodyText = sBodyText & "<div><span class=" & Chr(34) & "textGSStep" & Chr(34) & ">" & _
                                "Step: &nbsp;" & giStepCounter & "&nbsp;&nbsp;" & sStepTitle & "</span></div>" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertStepLabelHTML(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<div><span class=" & Chr(34) & "textGSStepLabel" & Chr(34) & ">" & sLabel & "</span></div>" & vbCrLf
        ' Print output gets the same trailing spacer div as the GS heading.
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertGSDataLabelHTML(ByVal sLabel As String, ByRef sBodyText As String)

        ' Emits only a div, with no row or cell, so the caller must already have a td open, as
        ' InsertGSNotesHTML does.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textGSLabel" & Chr(34) & ">" & sLabel & "</div>" & vbCrLf

    End Sub
    Friend Sub InsertGSDataHTML(ByVal sText As String, ByRef sBodyText As String)

        ' Like the label helper, this needs an open cell; sText is inserted as-is, so any markup
        ' it carries renders as HTML.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textGSData" & Chr(34) & ">" & sText & "</div>" & vbCrLf

    End Sub
    Friend Sub InsertBlankLineHTML(ByRef sBodyText As String)

        ' A bare line break, which belongs inside an open cell, not between rows.
        sBodyText = sBodyText & "<br />" & vbCrLf

    End Sub
    Friend Sub InsertGSNoteHTML(ByVal sNote As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        ' The NOTE prefix sits in its own span so only it takes the dark red bold style, while the
        ' note text uses the step body style.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textGSStepBody" & Chr(34) & "><span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE: " & _
                                "</span>" & sNote & "</div>" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertGSNotesHTML(ByVal sLabel As String, ByVal sData As String, ByRef sBodyText As String)

        'Notes must add a new row to the table
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf

        ' The order is the label div, a line break, then the data div, all inside the single cell
        ' opened above; the colon and two spaces are added here, so a label of Wire renders as
        ' Wire: followed by two spaces.
        InsertGSDataLabelHTML(sLabel & ":  ", sBodyText)
        sBodyText = sBodyText & "<br />" & vbCrLf
        InsertGSDataHTML(sData, sBodyText)

        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub StartTableHTML(ByRef sBodyText As String)

        ' The Start/End table, row and column helpers each open or close one tag, so callers must
        ' pair them: StartTableHTML, StartTableRowHTML, StartTableColumnHTML, the content, then
        ' the three End calls in reverse order.
        sBodyText = sBodyText & "<table>" & vbCrLf

    End Sub
    Friend Sub EndTableHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</table>" & vbCrLf

    End Sub
    Friend Sub StartTableRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf

    End Sub
    Friend Sub EndTableRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub StartTableColumnHTML(ByVal sColSpan As String, ByRef sBodyText As String)

        ' sColSpan is placed verbatim inside the quotes, so it is passed as text such as 3.
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & sColSpan & Chr(34) & ">" & vbCrLf

    End Sub
    Friend Sub EndTableColumnHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</td>" & vbCrLf

    End Sub
    Friend Sub InsertGlossaryLineHTML(ByVal sText As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' Same full-width row shape as the note rows, but the text uses the help body style.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHelpBody" & Chr(34) & ">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertGSFooterHTML(ByRef sBodyText As String)

        ' Builds its own complete one-cell table, so it goes outside any table that is still open;
        ' the divider markup comes from the global gsGrayDivider.
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & gsGrayDivider & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">without the express written consent of BrivoMex Software, Inc.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "</table>" & vbCrLf

    End Sub

End Module
