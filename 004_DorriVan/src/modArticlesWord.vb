' Builds help articles as HTML files and maps video indexes to relative clip paths. CreateArticle
' clears the module-level buffer sBodyText, chooses a stylesheet by print mode, then calls helpers
' in a fixed order: table heading, logo, article content through GetArticleName, table end, footer
' and document end. It then writes the buffer to gsArticleHTML. GetArticleName picks the content
' routine from the exact title text, and some titles also branch on udtGlobal.ProgramFlag.
' GetVideoName is a separate lookup from an index number to a clip path.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit

Module modArticlesWord

    ''' <summary>
    ''' Relative stylesheet path chosen on each CreateArticle call and passed to the heading helper.
    ''' </summary>
    Private sCSSFile As String
    ''' <summary>
    ''' Shared buffer that every helper and article routine appends to. GetArticleName writes here
    ''' too, so calling it without CreateArticle adds to whatever the last build left behind.
    ''' </summary>
    Private sBodyText As String

    ''' <summary>Build the body text for an article to be displayed in the webview or to print.</summary>
    Friend Sub CreateArticle(ByVal sArticleName As String, ByVal bPrintMode As Boolean)

        Try

            ' Cleared first so the text of the previous article does not carry into this one.
            sBodyText = String.Empty
            ' Set before any helper runs, so code that reads gbPrintDoc during this build sees the
            ' current mode.
            gbPrintDoc = bPrintMode

            'link to the CSS style definitions
            If bPrintMode _
                Then sCSSFile = "css\helpprintdoc.css" _
                Else sCSSFile = "css\help.css"

            'start the HTML and Table structure
            InsertArticleTableHeadingHTML("", sCSSFile, sBodyText)

            'Insert a logo picture and heading if printing
            PlaceLogoImageHTML(sBodyText)

            ' Must come after the table heading and before EndHTMLTableHTML so the article content
            ' lands inside the table structure.
            GetArticleName(sArticleName)

            EndHTMLTableHTML(sBodyText)

            InsertHelpFooterHTML(sBodyText, gsGrayDivider)

            'end the HTML coding
            EndHTMLDoc(sBodyText)

            ' Passing False means the file is overwritten, not appended to. The Using block closes
            ' the file even if the write fails.
            Using outfile As New StreamWriter(gsArticleHTML, False)
                Dim sBody = sBodyText
                outfile.WriteLine(sBody)
            End Using

        Catch ex As Exception
            ' The error goes to GeneralError with the name of this method and is not rethrown, so
            ' the caller gets no signal. If the failure happens before the writer opens, the
            ' previous file stays as it was.
            Dim sProc As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Titles are matched as exact strings, including trailing spaces. "Measurements  ", "Welcome
    ''' " and "Fit Guides " only match when the caller sends those spaces too. Any unmatched title
    ''' falls through to the introduction article.
    ''' </summary>
    Friend Sub GetArticleName(ByVal sSelection As String)

        Select Case sSelection

            Case "Intro to Measurements" : MeasuresIntroArticle(sBodyText)
            Case "Marking the Body" : MarkBodyArticle(sBodyText)
            Case "Bra Cup Size" : BraCupArticle(sBodyText)
            Case "Optional Data" : OptionalDataArticle(sBodyText)

            Case "Taking Measurements"
                ' There is no Case Else here. A program flag other than these five adds no
                ' content, and the page ends up with only its frame.
                Select Case udtGlobal.ProgramFlag
                    Case EnumProgramFlag.PMB : PMBMeasuresArticle(sBodyText)
                    Case EnumProgramFlag.PMC : PMCMeasuresArticle(sBodyText)
                    Case EnumProgramFlag.PMK : PMKMeasuresArticle(sBodyText)
                    Case EnumProgramFlag.PMT : PMTMeasuresArticle(sBodyText)
                    Case EnumProgramFlag.PMV : PMVMeasuresArticle(sBodyText)
                End Select

            Case "Measurements  " : Measurements(sBodyText)
            Case "Draft Fit Garments  " : DraftFitGarments(sBodyText)
            Case "Fit Guides " : FitGuides(sBodyText)

            ' Learning more
            Case "Welcome  " : IntroductionToPM(sBodyText)
            Case "Getting Help" : GettingHelp(sBodyText)
            Case "Exploring PatternMaster" : LearningPM(sBodyText)
            Case "Terms and Definitions" : ProgramTerms(sBodyText)
            Case "Style Catalog" : LearningStyleCatalog(sBodyText)


            ' Get your individualized fit
            Case "Get Fit ", "Get Fit" : GetFitArticle(sBodyText)
            Case "Get Fit Support" : GetFitSupportArticle(sBodyText)
            Case "Picture Your Fit" : PictureYourFitArticle(sBodyText)
            Case "Fit Garment Photos" : FitGarmentPhotosArticle(sBodyText)
            Case "Style Defaults" : SettingDefaultsArticle(sBodyText)

            ' Individualizing garments
            Case "Fitting Dress" : FittingDressArticle(sBodyText)

            ' Fitting Top
            Case "Fitting Top"
                ' PMC has its own top-fitting article, and every other flag uses the general one.
                Select Case udtGlobal.ProgramFlag
                    Case EnumProgramFlag.PMC : PMCFittingTopArticle(sBodyText)
                    Case Else : FittingTopArticle(sBodyText)
                End Select

            Case "Fitting Shirt" : PMTFittingShirtArticle(sBodyText)

            ' Fitting Pants
            Case "Fitting Pants"
                Select Case udtGlobal.ProgramFlag
                    Case EnumProgramFlag.PMC : PMCFittingPantsArticle(sBodyText)
                    ' PMK and PMV share the knit pants article. PMC has its own article, and every
                    ' other flag gets the standard pants article.
                    Case EnumProgramFlag.PMK, EnumProgramFlag.PMV : FittingKnitPantsArticle(sBodyText)
                    Case Else : FittingPantsArticle(sBodyText)
                End Select

            Case "Fitting Leotard" : FittingLeotardArticle(sBodyText)

            'Fitting FG
            Case "Fitting Bra" : FittingBrasArticle(sBodyText)
            Case "Abdomen" : FGAbdomenArticle(sBodyText)
            Case "Armscye, Sleeves, Biceps" : FGArmscyesArticle(sBodyText)
            Case "Bras" : FGBrasArticle(sBodyText)
            Case "Bust and Bust Darts" : FGBustArticle(sBodyText)
            Case "Buttocks" : FGButtocksArticle(sBodyText)
            Case "Chest and Shoulder Blades" : FGChestArticle(sBodyText)
            Case "Crotch" : FGCrotchArticle(sBodyText)
            Case "Hips and Thighs" : FGHipsArticle(sBodyText)
            Case "Neck" : FGNeckArticle(sBodyText)
            Case "Shoulders" : FGShouldersArticle(sBodyText)
            Case "Tummy" : FGTummyArticle(sBodyText)
            Case "Upper Back" : FGUpperBackArticle(sBodyText)
            Case "Waist" : FGWaistArticle(sBodyText)

            ' Extras
            Case "Fit and Flatter a Tummy" : FGTummyArticle(sBodyText)

            ' Program --------------------------------------------------
            Case "Upgrading Your Program" : UpgradingArticle(sBodyText)
            Case "Email Support" : EmailArticle(sBodyText)
            Case "Frequently Asked Questions" : FAQArticle(sBodyText)
            Case "Move Your Program" : MoveProgramArticle(sBodyText)
            Case "Common Error Messages" : ErrorsArticle(sBodyText)

            'printing
            Case "Custom Paper Sizes" : CustomPaperSizesArticle(sBodyText)
            Case "Printing to PDF" : PrintingPDFArticle(sBodyText)
            Case "Projecting Your Patterns" : ProjectorPrintingArticle(sBodyText)
            Case "Installing a PDF Driver" : PDFDriversArticle(sBodyText)  ' getting patterns printed

            'Utilities
            Case "Adaptive Clothing" : AdaptiveClothingArticle(sBodyText)
            Case "Color Blocking" : ColorBlockingArticle(sBodyText)
            Case "Editing Digital Photos" : EditPhotosArticle(sBodyText)
            Case "Tracing Digital Patterns" : TracingPatternsArticle(sBodyText)
            Case "Adjusting for Knits" : KnitsArticle(sBodyText)
            Case "Specialty Fabrics" : FabricCalcArticle(sBodyText)


            'Styles
            Case "Anatomy of the Sloper" : AnatomySlopersArticle(sBodyText)
            Case "Anatomy of the Collar" : AnatomyCollarsArticle(sBodyText)
            Case "Anatomy of the Sleeve" : AnatomySleevesArticle(sBodyText)
            Case "Anatomy of the Pocket" : AnatomyPocketsArticle(sBodyText)
            Case "Anatomy of the Dart" : AnatomyDartsArticle(sBodyText)
            Case "Understanding Ease" : UnderstandingEaseArticle(sBodyText)
            Case "Understanding Darts" : UnderstandingDartsArticle(sBodyText)
            Case "Understanding Pants" : UnderstandingPantsArticle(sBodyText)
            Case "Power Tee" : PowerTeeArticle(sBodyText)

            ' Pattern Editor-------------------------------------------------------
            Case "PatternMaster Help Guide"
            Case "PatternMaster Measuring and Fit Guide"
            Case "PatternMaster Pattern Editor Help Guide"
            Case "PatternMaster Pattern Editor Tutorials"
            Case "PatternMaster Pattern Editor Project"

            ' For example, "Welcome" without its two trailing spaces ends up here and still shows
            ' the introduction.
            Case Else : IntroductionToPM(sBodyText)

        End Select

    End Sub

    ''' <summary>
    ''' Indexes are grouped by folder, not listed in numeric order. Every index from 0 to 40 maps to
    ''' a clip except 21 and 22. For example, 19 returns "Measures\Cf.mp4" and 36 returns
    ''' "Intro\PMPrinting.mp4". The returned paths are relative and use backslashes, so the caller
    ''' must combine them with a base folder.
    ''' </summary>
    Friend Function GetVideoName(iMovieIndex As Integer) As String

        Select Case iMovieIndex

            'Program Intro
            Case 0 : Return "Intro\IntroToPM.mp4"
            Case 1 : Return "Intro\PMMeasFit.mp4"
            Case 2 : Return "Intro\PMClassicMode.mp4"
            Case 3 : Return "Intro\PMDefaults.mp4"
            Case 4 : Return "Intro\PMYardageCalculator.mp4"
            Case 37 : Return "Intro\PMStyleCatalog.mp4"
            Case 38 : Return "Intro\PMDesignerMode.mp4"
            Case 36 : Return "Intro\PMPrinting.mp4"
            Case 39 : Return "Intro\PaperSizes.mp4"
            Case 40 : Return "Intro\ProjectorPrinting.mp4"

            'Measures
            Case 5 : Return "Measures\IntroMeasures.mp4"
            Case 6 : Return "Measures\MarkBody.mp4"
            Case 7 : Return "Measures\LocateWaist.mp4"
            Case 8 : Return "Measures\Chest.mp4"
            Case 19 : Return "Measures\Cf.mp4"
            Case 9 : Return "Measures\Cb.mp4"
            Case 20 : Return "Measures\FWidth.mp4"
            Case 10 : Return "Measures\BWidth.mp4"
            Case 11 : Return "Measures\Neck.mp4"
            Case 12 : Return "Measures\Waist.mp4"
            Case 13 : Return "Measures\Hip.mp4"
            Case 14 : Return "Measures\CrotchLength.mp4"
            Case 15 : Return "Measures\Height.mp4"
            Case 16 : Return "Measures\Bicep.mp4"
            Case 17 : Return "Measures\BraSize.mp4"
            Case 18 : Return "Measures\Weight.mp4"
            Case 29 : Return "Measures\BraBust.mp4"
            Case 30 : Return "Measures\BraBustPt.mp4"
            Case 31 : Return "Measures\BustDepth.mp4"
            Case 32 : Return "Measures\BustPt.mp4"
            Case 33 : Return "Measures\BustMound.mp4"
            Case 34 : Return "Measures\BustCurve.mp4"
            Case 35 : Return "Measures\BustRadius.mp4"

            'Quick Start
            Case 23 : Return "QuickStart\PMQuickStart1.mp4"
            Case 24 : Return "QuickStart\PMQuickStart2.mp4"
            Case 25 : Return "QuickStart\PMQuickStart3.mp4"
            Case 26 : Return "QuickStart\PMQuickStart4.mp4"
            Case 27 : Return "QuickStart\PMQuickStart5.mp4"
            Case 28 : Return "QuickStart\PMQuickStart6.mp4"
            ' Indexes 21 and 22, negatives and anything above 40 return an empty string, which the
            ' caller has to check before using it as a path.
            Case Else : Return String.Empty

        End Select

    End Function

End Module
