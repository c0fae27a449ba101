''' <summary>
''' Builds one customer help article as an HTML page and writes it to the file named by
''' gsArticleHTML. CreateArticle clears the module-level sBodyText, then passes it in turn to the
''' heading, logo, article body, table end, footer and document end helpers before writing it out.
''' GetArticleName picks which body helper adds to sBodyText, based on the article title.
''' GetArticleName relies on CreateArticle having reset sBodyText and written the heading first, so
''' it belongs inside CreateArticle's sequence rather than being called alone.
''' </summary>
Module modArticlesWord

    ' CUSTOMER HELP ARTICLES
    '
    '
    '   V6 updated 7-5-07
    '       V7 updated 7-2-08
    '           V8 updated 01-01-13
    '   8.0 2018

    ' *******************************************************************************************************
    '  CREATES WORD ARTICLE FOR SELECTION - BUILD TEMP HTML FIRST
    ' *******************************************************************************************************
    Dim sCSSFile As String
    ''' <summary>
    ''' Shared text buffer for both methods; whatever it holds after every step in CreateArticle is
    ''' exactly what gets written to the article file.
    ''' </summary>
    Dim sBodyText As String     'INTEGRATED PATTERN DRAFTER VARIABLES

    ''' <summary>
    ''' bPrintMode does two things: it sets the global gbPrintDoc and it chooses the stylesheet
    ''' named in the page heading.
    ''' </summary>
    Friend Sub CreateArticle(ByVal sArticleName As String, ByVal bPrintMode As Boolean)
        Try

            'INITIALIZE VARIABLE
            sBodyText = String.Empty        ' HTML BODYTEXT STRING

            '1. SET doc PROPERTIES
            gbPrintDoc = bPrintMode

            ' Print mode uses helpprintdoc.css and screen mode uses help.css; both are relative
            ' paths under a css folder.
            If bPrintMode = True Then
                sCSSFile = "css\helpprintdoc.css"
            Else
                sCSSFile = "css\help.css"
            End If

            '2. INSERT HMTL HEADING RECORDS
            'CREATE DOCUMENT HEADER AND PLACE TITLE
            InsertArticleTableHeadingHTML("", sCSSFile, sBodyText)


            '3LOGO
            PlaceLogoImageHTML(sBodyText)       'PLACE LOGO IMAGE

            '4. ADD TEXT TO doc
            '4a ARTICLES SELECTED IN LB LIST BOX ON FORM

            '-------------ADD SELECTED ARTICLE-------------------------
            GetArticleName(sArticleName)

            '4b. END TEXT TABLE          
            EndHTMLTableHTML(sBodyText)              'END TABLE

            'ADD DEVICES FOOTER  GRAY DIVIDER
            InsertHelpFooterHTML(sBodyText, gsGrayDivider)   'ADD FOOTER WITH LINKS
            EndHTMLDoc(sBodyText)
            ' Passing False overwrites the file on each call, so the file only ever holds the most
            ' recently created article.
            Using swArticle As New System.IO.StreamWriter(gsArticleHTML, False)  'WRITE HTML TEXT TO FILE
                Dim sText As String = sBodyText
                swArticle.WriteLine(sText)
            End Using

        Catch ex As System.Exception
            ' An exception in any step is reported through GeneralError with this method's name.
            ' If it happens before the file is opened, the earlier article file is left as it was.
            Dim sFunctionName As String
            sFunctionName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Matches the title exactly against each case and calls one helper that fills sBodyText. A
    ''' title that matches no case adds nothing, so the page still gets its heading, logo and footer
    ''' but has an empty body.
    ''' </summary>
    Friend Sub GetArticleName(ByVal sSelection As String)
        ' INTRODUCTION
        Select Case sSelection
            Case "Introduction" : PEHelp.PEIntro(sBodyText)
            Case "Navigation" : PEHelp.PENavigation(sBodyText)
            Case "Essential Concepts" : PEHelp.PEConcepts(sBodyText)
            Case "Program Folders" : PEHelp.PEFolders(sBodyText)
            Case "Managing Objects" : PEHelp.PEObjects(sBodyText)
            Case "Creating Objects" : PEHelp.PECreateObjects(sBodyText)
            Case "Editing Objects" : PEHelp.PEEditObjects(sBodyText)
            Case "Measuring Objects" : PEHelp.PEMeasureObjects(sBodyText)
            Case "Transforming Objects" : PEHelp.PETransformObjects(sBodyText)
            Case "Designing Styles" : PEHelp.PEDesign(sBodyText)

            ' These two titles are matched but add no body text, so they produce the same page as
            ' an unknown title.
            Case "Printing Patterns"
            Case "Reprint Patterns"

            Case "Custom Paper Sizes" : CustomPaperSizesArticle(sBodyText)
            Case "Printing to PDF" : PrintingPDFArticle(sBodyText)
            Case "Projecting Your Patterns" : ProjectorPrintingArticle(sBodyText)
            Case "Installing a PDF Driver" : PDFDriversArticle(sBodyText)

                ' TUTORIALS
                'Tutorial for Drawing Tools section
            Case "Tutorials  "
                ' This case only matches when the title includes the two trailing spaces, since
                ' "Tutorials" without them matches nothing.
                PETutorialIntro(sBodyText)
            Case "Click and Snap"
                PETutorialClickSnap(sBodyText)
            Case "Direct Distance"
                PETutorialDirectDistance(sBodyText)
            Case "Selecting"
                PETutorialSelecting(sBodyText)
            Case "Measuring"
                PETutorialMeasuring(sBodyText)
            Case "Zooms"
                PETutorialZooms(sBodyText)
            Case "Grouping"
                PETutorialGrouping(sBodyText)
                'Tutorial for EditingSection
            Case "Align"
                PETutorialAlign(sBodyText)
            Case "Copy"
                PETutorialCopy(sBodyText)
            Case "Rotate"
                PETutorialRotate(sBodyText)
            Case "Scale"
                PETutorialScale(sBodyText)
            Case "Intersect"
                PETutorialIntersect(sBodyText)
            Case "Locate Points"
                PETutorialLocate(sBodyText)
            Case "Mirror"
                PETutorialMirror(sBodyText)
            Case "Move Points"
                PETutorialMovePoint(sBodyText)
            Case "Offset"
                PETutorialOffset(sBodyText)
            Case "Scissors"
                PETutorialScissors(sBodyText)

                ' LESSONS
            Case "Designing a Style"
                ' The title "Designing a Style" maps to the lesson numbered 0, ahead of Lesson 1
                ' through Lesson 10.
                PELesson0(sBodyText)
            Case "Lesson 1"
                PELesson1(sBodyText)
            Case "Lesson 2"
                PELesson2(sBodyText)
            Case "Lesson 3"
                PELesson3(sBodyText)
            Case "Lesson 4"
                PELesson4(sBodyText)
            Case "Lesson 5"
                PELesson5(sBodyText)
            Case "Lesson 6"
                PELesson6(sBodyText)
            Case "Lesson 7"
                PELesson7(sBodyText)
            Case "Lesson 8"
                PELesson8(sBodyText)
            Case "Lesson 9"
                PELesson9(sBodyText)
            Case "Lesson 10"
                PELesson10(sBodyText)

            ' Both titles lead to the same tracing article, so either list entry shows identical
            ' text.
            Case "Tracing Patterns in PE", "Tracing Patterns"
                TracingPatternsArticle(sBodyText)
            Case "Adjusting for Knits"
                KnitsArticle(sBodyText)
        End Select
    End Sub

End Module
