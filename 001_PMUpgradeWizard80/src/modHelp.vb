' Builds the wizard help page as one HTML string in the module field sBodyText and writes it to a
' file. GenerateHelpHTML clears the field, adds the head and title row, passes the field by
' reference to GetSysMgrHelpItem for the instructions, then closes the table and saves.
' GetSysMgrHelpItem calls PlaceHelpImageBelow, which appends each screenshot found under the
' install folder straight to that same field.
Imports FocusedTextBox
Imports System.IO
Imports System.Data.SqlClient

Module modHelp
    Private sBodyText As String

    Friend Sub GenerateHelpHTML(ByVal sHTMLName As String)

        ' Cleared first so each call writes one page instead of adding to the previous one.
        sBodyText = ""

        sBodyText &= "<html>"
        sBodyText &= "<head>"
        sBodyText &= "<title>Upgrade Wizard Help</b><br /></title>"
        sBodyText &= "<meta http-equiv=""Content-Type"" content=""text/html; charset=iso-8859-1"">"
        ' The relative stylesheet path resolves against the folder the HTML file is written to.
        sBodyText &= "<link href=""css\help.css"" rel=""stylesheet"" type=""text/css"">"

        sBodyText &= "</head>"
        sBodyText &= "<body>"
        sBodyText &= "<table>"
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td class=""textHeader"" colspan=""2"">" & vbNewLine
        sBodyText &= "<div><b>Upgrade Wizard Help</b></div>" & vbNewLine
        sBodyText &= gsBlueDivider & vbNewLine
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td class=""textStepBody"" colspan=""2"">" & vbNewLine
        ' The module field itself goes ByRef, so text appended through the parameter and the
        ' images PlaceHelpImageBelow appends to the field land in one string, in order.
        Call GetSysMgrHelpItem(sBodyText)
        sBodyText &= "</td>" & vbNewLine
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""3"">&nbsp;</td>"
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "<tr>" & vbNewLine
        sBodyText &= "<td colspan=""3"">&nbsp;</td>"
        sBodyText &= "</tr>" & vbNewLine
        sBodyText &= "</table>"
        sBodyText &= "</body>"
        sBodyText &= "</html>"

        ' Append is False, so an existing file at sHTMLName is replaced; Using closes the writer
        ' even if WriteLine throws.
        Using sw As System.IO.StreamWriter = New System.IO.StreamWriter(sHTMLName, False)
            Dim sSend As String = sBodyText
            ' Write to the file using StreamWriter class 
            sw.WriteLine(sSend)
        End Using

    End Sub

    ''' <summary>
    ''' Appends the instructions as an ordered list, then the UpgradeWizard2 screenshot followed by
    ''' UpgradeWizard1.
    ''' </summary>
    Friend Sub GetSysMgrHelpItem(ByRef sBodyText As String)

        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
        sBodyText &= "<div><b>PatternMaster v8 Upgrade Wizard</b></div>" & vbNewLine

        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
        sBodyText &= "<div>The PatternMaster Upgrade Wizard converts data from PatternMaster v6 or v7 to PatternMaster v8.</div>" & vbNewLine
        sBodyText &= "<div>&nbsp;</div>" & vbNewLine
        sBodyText &= "<div>We highly recommend you complete the steps in the order listed below to ensure that your data is upgraded correctly.</div>" & vbNewLine
        sBodyText &= "<ol>" & vbNewLine
        sBodyText &= "<li>Download and install the final PatternMaster v6 or v7 update.</li>" & vbNewLine
        sBodyText &= "<li>Back up the PatternMaster v6 or v7 Databases, Charts, Patterns, and Summaries folders as instructed in the PatternMaster User's Guides.</li>" & vbNewLine
        sBodyText &= "<li>Run the PatternMaster v8 Upgrade Wizard <b>BEFORE</b> adding new styles to PatternMaster v8.</li>" & vbNewLine
        sBodyText &= "<li><b>Be certain PatternMaster v8 is closed prior to running the PatternMaster Upgrade Wizard.</b></li>" & vbNewLine
        sBodyText &= "<li>If the location of your PatternMaster v6 or v7 files are somewhere other than the path showing in the text box, browse to select the location of the previous version where ever you have saved them.</li>" & vbNewLine
        sBodyText &= "<li>Press the Upgrade button.  Depending upon the amount of data, this process may take several minutes.</li>" & vbNewLine
        sBodyText &= "<li>After running the Upgrade Wizard, launch PatternMaster v8 and review clients, measurement charts, defaults, and styles BEFORE adding new items to PatternMaster v8.</li>" & vbNewLine
        sBodyText &= "<li><b>Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in PatternMaster v8.</b></li>" & vbNewLine
        sBodyText &= "</ol>" & vbNewLine

        Dim sReportImage As String = gsSystemPath & "\Help\Images\IndexHelp\UpgradeWizard2.png"
        If Not sReportImage = "" Then PlaceHelpImageBelow(sReportImage)

        sReportImage = gsSystemPath & "\Help\Images\IndexHelp\UpgradeWizard1.png"
        If Not sReportImage = "" Then PlaceHelpImageBelow(sReportImage)


    End Sub
    ''' <summary>
    ''' Appends a divider row and an image row for one file, sized from its pixel dimensions; a
    ''' missing file adds nothing.
    ''' </summary>
    Friend Sub PlaceHelpImageBelow(ByVal sImageName As String)
        ' Scale divisor; it stays 1 so images up to 700 pixels wide keep their size.
        Dim dDIV As Double = 1
        If File.Exists(sImageName) Then
            ' Instantiate a Bitmap from the .png file
            Dim bitMap As New Bitmap(sImageName)

            sBodyText &= "<tr>" & vbNewLine
            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= gsBlueDivider & vbNewLine
            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine
            sBodyText &= "<tr>" & vbNewLine


            ' Reduces to Width / 700, capping display width at 700 with height in proportion: a
            ' 1400 by 900 image gives dDIV 2 and 700 by 450.
            If bitMap.Width > 700 Then dDIV = ((bitMap.Width - 700) / 700) + 1

            sBodyText &= "<td colspan=""3"">" & vbNewLine
            sBodyText &= "<div>" & _
                         "<img src=""" & sImageName & """" & _
                         "class=""center""" & _
                         "alt="""" " & _
                         "width=""" & CInt(bitMap.Width / dDIV) & """ " & _
                         "height=""" & CInt(bitMap.Height / dDIV) & """ /></div>" & vbNewLine
            ' The bitmap is only read for its size, so it is disposed once the dimensions are
            ' written, releasing the file.
            bitMap.Dispose()

            sBodyText &= "</td>" & vbNewLine
            sBodyText &= "</tr>" & vbNewLine

        End If

    End Sub

End Module
