Imports System.IO

Partial Module modHelp
    Private sBodyText As String
    Private ReadOnly sCSSFile As String = "css\help.css"
    Private ReadOnly sColSpan As String = "3"

    '-----------------------------------------------------------------------
    '	SUB:	GenerateHelpHTML

    ' DESCRIPTION:	Generate the help HTML file and populate it with
    '               header, logo image, top nav, and heading info.
    '-----------------------------------------------------------------------
    Friend Sub GenerateHelpHTML(sHelpItem As String)
        Dim swHelp As StreamWriter
        Const sHeading As String = "PatternMaster Help"

        ' The buffer is module-level and outlives each call, so it is cleared here so each page
        ' starts empty.
        sBodyText = String.Empty

        ' Insert HTML header for help HTML file
        InsertHTMLHeadHTML(sHeading, sCSSFile, sBodyText)

        ' Place logo image where indicated
        PlaceLogoImageHTML(sBodyText)

        ' Insert section heading and image
        InsertTableHeadingHTML(sHeading, gsBlueDivider, sColSpan, sBodyText)

        ' Insert help specific information
        Select Case sHelpItem
            ' Topic names must match exactly, case included; any other name goes to the index
            ' lookup.
            Case "Pattern Editor"
                PatternEditor(sBodyText)
            Case "Yardage Calculator"
                YardageCalculator(sBodyText)
            Case "Getting Started"
                GettingHelp(sBodyText)
            Case Else
                GetIndexHelpItem(sHelpItem, sBodyText)
        End Select

        ' Insert end of table and footer
        EndHTMLTableHTML(sBodyText)
        InsertHelpFooterHTML(sBodyText, gsGrayDivider)

        ' End HTML
        EndHTMLDoc(sBodyText)

        ' Create help HTML doc
        swHelp = New StreamWriter(gsHelpHTML, False)

        ' Using closes the writer even if the write fails; False overwrites the previous help
        ' file.
        Using swHelp
            swHelp.WriteLine(sBodyText)
        End Using
    End Sub

End Module
