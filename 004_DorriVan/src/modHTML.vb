Imports System.IO

Module modHTML


    'Purpose: Creates a new ordered list for step body text
    'Inputs: bStepLabel - if this is the start of the first list after the step label
    '        sColSpan - the colspan required for the table row  
    '        sBodyText - the current html body text
    'Outputs:
    '        Returns a string with the HTML for the new list 
    Friend Sub CreateNumberedListRowHTML(Optional ByVal bStepLabel As Boolean = False, Optional ByVal sColSpan As String = "", Optional ByRef sBodyText As String = "")

        'Start new row
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & sColSpan & Chr(34) & ">" & vbCrLf
        ' A spacer div separates this list from the content above it, except for the first list
        ' directly under a step label.
        If Not bStepLabel Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "<ol>" & vbCrLf

    End Sub
    
    'Purpose: Ends an ordered list for step body text
    'Inputs: sBodyText - the current html body text
    'Outputs: sBodyText by reference
    Friend Sub EndNumberedListRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</ol>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    
    'Purpose: Creates a new unordered list for step body text
    'Inputs: sColSpan - the colspan required for the table row
    '        sBodyText - the current html body text
    'Outputs:
    '        Returns a string with the HTML for the new list
    Friend Sub CreateBulletListRowHTML(ByVal sColSpan As String, ByRef sBodyText As String)

        'Start new row
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' Leaves the row, cell and list open; EndBulletListRowHTML closes them after the items.
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & sColSpan & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<ul class=" & Chr(34) & "list-body" & Chr(34) & ">" & vbCrLf

    End Sub
    
    'Purpose: Ends an unordered list for step body text.  Resets the arrow color for the next list start
    'Inputs: sBodyText - the current html body text
    'Outputs: sBodyText by reference
    Friend Sub EndBulletListRowHTML(ByRef sBodyText As String)

        sBodyText = sBodyText & "</ul>" & vbCrLf
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        ' This flag makes the next GetArrowColor call restart its count, so the next list begins
        ' again from the first colour.
        gbResetArrowColor = True

    End Sub
    
    'Purpose: Appends another row to the current step body text ordered list
    'Inputs: sText - the new row text  
    '        sBodyText - the current html body text
    'Outputs:
    '        Returns a string with the HTML for the new row (container)
    Friend Sub AppendNumberedListItemHTML(ByVal sText As String, ByRef sBodyText As String)

        ' Must be called between CreateNumberedListRowHTML and EndNumberedListRowHTML. Item text
        ' is written unescaped and may carry inline markup.
        sBodyText = sBodyText & "<li>" & sText & "</li>" & vbCrLf

    End Sub
    
    'Purpose: Appends another row to the current step body text unordered list
    'Inputs: sText - the new row text
    '        sBodyText - the current html body text
    'Outputs:
    '        Returns a string with the HTML for the new row (container)
    Friend Sub AppendBulletItemHTMLArrow(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        'for use with the arrow style lists ONLY
        'Requires dump of arrow list first as coded
        sBodyText = sBodyText & "<li class=" & Chr(34) & sColor & "-arrow" & Chr(34) & "><span class=" & Chr(34) & "textListBody" & Chr(34) & ">" & sText & "</span></li>" & vbCrLf

    End Sub
    
    'Purpose: Appends another row to the current step body text unordered list
    'Inputs: sText - the new row text
    '        sBodyText - the current html body text
    'Outputs:
    '        Returns a string with the HTML for the new row (container)
    Friend Sub AppendBulletItemHTMLArrowIndented(ByVal sColor As String, ByVal sText As String, ByRef sBodyText As String)

        'for use with the arrow style lists ONLY
        'Requires dump of arrow list first as coded
        sBodyText = sBodyText & "<li class=" & Chr(34) & " ident-left-20 " & sColor & "-arrow" & Chr(34) & "><span class=" & Chr(34) & "textListBody" & Chr(34) & ">" & sText & "</span></li>" & vbCrLf

    End Sub
    
    'Purpose: Inserts the html header for a new file to be written
    '         sTitle - the title to be placed in the title area of the header
    '        sCSS - the file and path of the CSS file to use
    'Inputs: sBodyText as String
    Friend Sub InsertHTMLHeadHTML(ByVal sTitle As String, ByVal sCSS As String, ByRef sBodyText As String)

        ' Opens html and body but closes neither; EndHTMLDoc must be the last call so the document
        ' ends with both closing tags.
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf

        'write the head out
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbCrLf
        ' Asks Internet Explorer based renderers to use their newest document mode rather than a
        ' compatibility mode.
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >"
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf

        'place the link to the css file
        sBodyText = sBodyText & "<link href=" & Chr(34) & sCSS & Chr(34) & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " style type=" & Chr(34) & "text/css" & Chr(34) & " />" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf

        'place the body tag
        sBodyText = sBodyText & "<body>" & vbCrLf  'this is closed at end of gs or tp

    End Sub
    
    'Purpose: Inserts the html header for a new file to be written
    '         sTitle - the title to be placed in the title area of the header
    '        sCSS - the file and path of the CSS file to use
    'Inputs: sBodyText as String
    Friend Sub InsertArticleTableHeadingHTML(ByVal sTitle As String, ByVal sCSS As String, ByRef sBodyText As String)

        ' Writes the same head as InsertHTMLHeadHTML, plus a page table that stays open for the
        ' rest of the document.
        sBodyText = sBodyText & "<!doctype html>" & vbCrLf
        sBodyText = sBodyText & "<html>" & vbCrLf

        'write the head out
        sBodyText = sBodyText & "<head>" & vbCrLf
        sBodyText = sBodyText & "<title>" & sTitle & "</title>" & vbCrLf
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >"
        sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf

        'place the link to the css file
        sBodyText = sBodyText & "<link href=" & Chr(34) & sCSS & Chr(34) & " rel=" & Chr(34) & "stylesheet" & Chr(34) & " style type=" & Chr(34) & "text/css" & Chr(34) & " />" & vbCrLf
        sBodyText = sBodyText & "</head>" & vbCrLf

        'place the body tag
        sBodyText = sBodyText & "<body>" & vbCrLf

        'place the beginning of a table for the page
        sBodyText = sBodyText & "<table>" & vbCrLf 'this table is closed at end of gs or tp

    End Sub
    ''' <summary>
    ''' Opens a page table and writes a title row. The table stays open until EndHTMLTableHTML. An
    ''' empty sDivider writes no divider.
    ''' </summary>
    Friend Sub InsertTableHeadingHTML(ByVal sTitle As String, ByVal sDivider As String, ByVal sColSpan As String, ByRef sBodyText As String)

        'place the beginning of a table for the page
        sBodyText = sBodyText & "<table>" & vbCrLf 'this table is closed at end of gs or tp

        'place intro with page title
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & sColSpan & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">" & sTitle & "</div>" & vbCrLf
        If sDivider <> String.Empty Then
            sBodyText = sBodyText & sDivider & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    ''' <summary>
    ''' Closes a cell and a row before the table, so the caller is expected to leave one row and one
    ''' cell still open.
    ''' </summary>
    Friend Sub EndHTMLTableHTML(ByRef sBodyText As String)

        'place the end of the table for the page
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf
        sBodyText = sBodyText & "</table>"

    End Sub

    ''' <summary>
    ''' Writes both closing tags with no line breaks. Call it once, after every table is closed.
    ''' </summary>
    Friend Sub EndHTMLDoc(ByRef sBodyText As String)

        'place the end tag of the body for the page
        sBodyText = sBodyText & "</body>"

        'place the end tag of the html for the page
        sBodyText = sBodyText & "</html>"    'this closes the first tag in the doc

    End Sub
    
    'Purpose: Writes the logo image to the HTML body
    'Inputs: none
    'Outputs: sBodyText by reference  
    Friend Sub PlaceLogoImageHTML(ByRef sBodyText As String)

        Dim myBitmapData As System.Drawing.Bitmap
        Dim nScaleFactor As Double = 1
        ' The file name is built from gsSystemPath and udtGlobal.ProgramExt. If that file is
        ' missing, nothing at all is written.
        Dim sBuildImgName As String = gsSystemPath & "\Help\Images\misc\WGLogo" & udtGlobal.ProgramExt & ".png"

        'Check for file
        If Not System.IO.File.Exists(sBuildImgName) Then
            Exit Sub
        End If

        'Need to resize for script
        myBitmapData = New System.Drawing.Bitmap(sBuildImgName)

        'Check if the image is larger than the allowed width  
        If myBitmapData.Width > 700 Then
            'resize the image and write it out
            nScaleFactor = ((myBitmapData.Width - 700) / 700) + 1
        End If

        'place the blank row
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' nScaleFactor works out to width / 700, so a wider logo is drawn exactly 700 px wide. For
        ' example, 1050x300 gives 1.5 and is written as 700x200. Unlike article images, the limit
        ' stays 700 when printing.
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        ' CInt rounds halves to even, so a scaled size of 212.5 is written as 212.
        sBodyText = sBodyText & "<div>" & _
                                "<img src=" & Chr(34) & sBuildImgName & Chr(34) & "alt=" & Chr(34) & Chr(34) & _
                                " width=" & Chr(34) & CStr(CInt(myBitmapData.Width / nScaleFactor)) & Chr(34) & _
                                " height=" & Chr(34) & CStr(CInt(myBitmapData.Height / nScaleFactor)) & Chr(34) & " />" & _
                                "</div>" & vbCrLf
        myBitmapData.Dispose()
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

    End Sub
    
    'Purpose: Places an image on the HTML body below the intro text
    'Inputs: sImageName - the name of the image
    '        sBodyText - the current html body text
    'Outputs:
    '        Adds the centered image to the Html body
    Friend Sub PlaceArticleImageBelow(ByRef sBodyText As String, ByVal sImageName As String, ByVal sCaption As String)

        'Notes:
        'Place the new row in the current table
        'Based on table width of 700 px 
        '700 px total page width with no margin
        'Image centered at 600px with no margin when it is printed  

        Dim myBitmapData As System.Drawing.Bitmap
        Dim nScaleFactor As Double = 1
        ' The limit is 700 px on screen and 600 px when printing.
        Dim nWidthLimit As Integer = 700

        'change the page width if printing
        If gbPrintDoc Then
            nWidthLimit = 600
        End If

        'Check for file
        If Not System.IO.File.Exists(sImageName) Then
            ' A missing image writes nothing, not even the spacer row or the caption, because this
            ' check comes before any output.
            Exit Sub
        End If

        'Need to resize for script
        myBitmapData = New System.Drawing.Bitmap(sImageName)

        'place the blank row for a line break
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & "<br />" & vbCrLf
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Check if the image is larger than the allowed width  
        If myBitmapData.Width > nWidthLimit Then
            'resize the image and write it out
            nScaleFactor = ((myBitmapData.Width - nWidthLimit) / nWidthLimit) + 1
        End If

        'place the new table row with the picture
        sBodyText = sBodyText & "<tr>" & vbCrLf
        ' An oversized image is scaled to exactly nWidthLimit. For example, a 900x450 image gets
        ' factor 1.5 and is written as 600x300 when printing. On screen it gets about 1.2857 and
        ' is written as 700x350.
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        'check if printing to reset margins
        If gbPrintDoc Then
            'use a centered division for the pic in the print file
            sBodyText = sBodyText & "<div class=" & Chr(34) & "textCenter" & Chr(34) & ">" & _
                                    "<img src=" & Chr(34) & sImageName & Chr(34) & "alt=" & Chr(34) & Chr(34) & _
                                    " width=" & Chr(34) & CStr(CInt(myBitmapData.Width / nScaleFactor)) & Chr(34) & _
                                    " height=" & Chr(34) & CStr(CInt(myBitmapData.Height / nScaleFactor)) & Chr(34) & " />" & _
                                    "</div>" & vbCrLf
        Else
            'use the default formatting
            'related to the CSS class .img-center
            'The img positions this img within it's restriciton
            'Display:block is positive and negative margins for centering
            'Block works best
            sBodyText = sBodyText & "<div>" & _
                                    "<img src=" & Chr(34) & sImageName & Chr(34) & "class=" & Chr(34) & "center" & Chr(34) & "alt=" & Chr(34) & Chr(34) & _
                                    " width=" & Chr(34) & CStr(CInt(myBitmapData.Width / nScaleFactor)) & Chr(34) & _
                                    " height=" & Chr(34) & CStr(CInt(myBitmapData.Height / nScaleFactor)) & Chr(34) & " />" & _
                                    "</div>" & vbCrLf
        End If
        myBitmapData.Dispose()
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'Check for document caption - all image captions to the image must be in one table cell 
        If sCaption <> String.Empty Then

            'place the new table row with the picture
            sBodyText = sBodyText & "<tr>" & vbCrLf
            ' The caption gets its own row only when it is non-empty, with a line break above and
            ' below it.
            sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf

            'place the image caption
            sBodyText = sBodyText & "<br />" & vbCrLf
            sBodyText = sBodyText & "<div class=" & Chr(34) & "textCaption" & Chr(34) & ">" & sCaption & "</div>" & vbCrLf
            sBodyText = sBodyText & "<br />" & vbCrLf

            sBodyText = sBodyText & "</td>" & vbCrLf
            sBodyText = sBodyText & "</tr>" & vbCrLf

        End If


    End Sub

    'Purpose: Inserts a formatted divider between images to be included in Help Doc
    'Inputs: ByRef sBodyText As String - the body text string to be modified
    'Outputs: sBodyText by reference - the value passed into the call is modified to
    '         include the text required to render the divider needed
    Friend Sub InsertHelpImageDivider(ByRef sBodyText As String)

        ' Static keeps the count across calls for the life of the process. Only
        ' gbResetDividerColor returns it to 0.
        Static nDividerCount As Integer
        Dim sDrawDivider As String

        'reset if needed - flag
        If gbResetDividerColor Then
            nDividerCount = 0
            gbResetDividerColor = False
        End If

        'Based on the count of dividers inserted since the row was created 
        'select the appropriate row to draw - 
        'each divider takes the next of the five colors in turn
        Select Case nDividerCount
            ' The count is raised after the divider is chosen, so the first divider after a reset
            ' is blue, then red, green, gold and gray, repeating every five. From 30 on, Case Else
            ' keeps every divider blue.
            Case Is = 0, 5, 10, 15, 20, 25
                sDrawDivider = gsBlueDivider
            Case Is = 1, 6, 11, 16, 21, 26
                sDrawDivider = gsRedDivider
            Case Is = 2, 7, 12, 17, 22, 27
                sDrawDivider = gsGreenDivider
            Case Is = 3, 8, 13, 18, 23, 28
                sDrawDivider = gsGoldDivider
            Case Is = 4, 9, 14, 19, 24, 29
                sDrawDivider = gsGrayDivider
            Case Else
                sDrawDivider = gsBlueDivider
        End Select

        'place the divider on the page
        sBodyText = sBodyText & "<tr>" & vbCrLf
        sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">" & vbCrLf
        sBodyText = sBodyText & sDrawDivider & vbCrLf
        'place a blank line
        If gbPrintDoc Then
            sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
        End If
        sBodyText = sBodyText & "</td>" & vbCrLf
        sBodyText = sBodyText & "</tr>" & vbCrLf

        'increment the count for the static var
        nDividerCount += 1

    End Sub
    
    'Purpose: Determines the arrow color to use for bullet lists
    'Inputs: None
    'Outputs:
    '        Returns a string with the color name
    'Assumptions: Called every time a new bullet list is being rendered for HTML Doc
    Friend Function GetArrowColor() As String

        ' Static keeps the count between lists. EndBulletListRowHTML sets gbResetArrowColor to
        ' restart it.
        Static nArrowCount As Integer

        'reset as needed
        If gbResetArrowColor Then
            nArrowCount = 0
            gbResetArrowColor = False
        End If

        ' The count is raised before the Select, so it is never 0 there. The first list after a
        ' reset gets "blue", and "pink" first appears on the fifth list. From 30 on, every list
        ' gets "blue".
        nArrowCount += 1

        'Based on the count of arrow lists drawn since the row was created 
        'select the appropriate row to draw
        Select Case nArrowCount
            ' These names are passed to AppendBulletItemHTMLArrow, which appends "-arrow" to form
            ' the CSS class, e.g. "gold" becomes "gold-arrow".
            Case Is = 0, 5, 10, 15, 20, 25
                Return "pink"
            Case Is = 1, 6, 11, 16, 21, 26
                Return "blue"
            Case Is = 2, 7, 12, 17, 22, 27
                Return "green"
            Case Is = 3, 8, 13, 18, 23, 28
                Return "gold"
            Case Is = 4, 9, 14, 19, 24, 29
                Return "purple"
            Case Else
                Return "blue"
        End Select

    End Function

End Module
