''' <summary>
''' Appends rows for help pages to a body string that the caller carries by reference. It produces
''' h1 to h4 heading rows, plain and header-styled text rows, a NOTE row and a standalone footer
''' table. Each row helper writes a full tr and td, so these calls go between rows of a table the
''' caller already has open, while the footer opens and closes its own table. The global gbPrintDoc
''' adds spacer divs only in print output.
''' </summary>
Module modHelpHTML

    'Purpose: Writes a H1 row to the HTML render file
    'Inputs: Label, body of document
    'Outputs:
    '        Appends to the HTML body a H1 label
    Friend Sub InsertHelpH1(ByVal sLabel As String, ByRef sBodyText As String)

        ' These heading cells have no colspan, so they take one column, unlike the note and
        ' header-styled rows, which span three.
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' H1 and H2 get spacer divs both before and after the heading in print output, while H3
        ' and H4 get one only after.
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<h1>" & sLabel & "</h1>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpH2(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<h2>" & sLabel & "</h2>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    
    Friend Sub InsertHelpH3(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' With no leading spacer at this level, a printed H3 sits closer to the content above it
        ' than an H1 or H2.
        sBodyText = sBodyText & "<h3>" & sLabel & "</h3>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpH4(ByVal sLabel As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & "<h4>" & sLabel & "</h4>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf


    End Sub
    Friend Sub InsertHelpRow(ByVal sText As String, ByRef sBodyText As String)

        'adds a row to the table
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        ' sText is inserted as-is, so any markup it carries renders as HTML; like the heading
        ' rows, this cell spans one column.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHelpBody" & Chr(34) & ">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpNoteHTML(ByVal sNote As String, ByRef sBodyText As String)

        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' Uses the same NOTE prefix styling as the GS note, but with the help body class and, in
        ' print, a trailing spacer in place of line breaks on both sides.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHelpBody" & Chr(34) & "><span class=" & Chr(34) & "txt-dkredbold" & Chr(34) & ">NOTE: " & _
                                "</span>" & sNote & "</div>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    Friend Sub InsertHelpFooterHTML(ByRef sBodyText As String, ByVal sDivider As String)

        ' The caller supplies the divider markup, so the footer can use any of the colored
        ' dividers; the table is self-contained and goes outside any table still open.
        sBodyText = sBodyText & "<table>" & vbCrLf
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td>" & vbCrLf
        sBodyText = sBodyText & sDivider & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">Copyright: 1995-Present BrivoMex Software, Inc.  All rights reserved.</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">No part of this document may be reproduced or distributed in any form or format</div>" & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">without the express written consent of BrivoMex Software, Inc.</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "</table>" & vbCrLf

    End Sub
    Friend Sub InsertCenteredLineHTML(ByVal sText As String, ByRef sBodyText As String)

        'adds a row to the table
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' Reuses the textHeader class from the page title, so this text is styled like the title
        ' rather than like help body text.
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">" & sText & "</div>" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub

End Module
