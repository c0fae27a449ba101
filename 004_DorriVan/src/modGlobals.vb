' Holds program-wide state as Friend fields of one module, so every form and routine in the
' assembly reads and writes the same values with no object to pass around. Most fields start at
' their type defaults and are filled in by other code. The file paths are built once, when the
' module initializes, by appending fixed relative folders to the executable's directory. Data
' paths with no initializer, such as gsLanguageData, stay Nothing until assigned, so anything that
' uses them must run after that assignment. Option Strict Off allows implicit narrowing
' conversions and late binding within this file.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Data.SqlServerCe
Imports System.IO

Module modGlobals


    '----------------
    'Program File and Folder Variables
    '----------------
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' .sdf is the file extension used by SQL Server Compact databases, whose ADO.NET provider is
    ''' imported above; the chart data path on the next line has no default.
    ''' </summary>
    Friend gsChartsExt As String = ".sdf"
    Friend gsChartsData As String
    ''' <summary>
    ''' Each of these paths is fixed at initialization; assigning gsSystemPath later does not
    ''' rebuild them, because the concatenation has already run.
    ''' </summary>
    Friend gsCollectionsStyles As String = gsSystemPath & "\Drawings\Collections\"
    Friend gsCollectionsHTML As String = gsSystemPath & "\Contents\HTML\collections.htm"
    Friend gsSummaryRTF As String = gsSystemPath & "\Contents\Summary\summary.docx"
    Friend gsDimensionsRTF As String = gsSystemPath & "\Contents\Summary\dimensions.docx"
    Friend gsDefaultsRTF As String = gsSystemPath & "\Contents\Summary\defaults.docx"
    Friend gsDesignerImagesPath As String = gsSystemPath & "\Drawings\Designer\"
    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\PMHelp.htm"
    Friend gsArticleHTML As String = gsSystemPath & "\Contents\HTML\article.htm"
    Friend gsPrintHelpHTML As String = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"
    Friend gsMeasHelpHTML As String = gsSystemPath & "\Contents\HTML\PMMeasHelp.htm"
    Friend gsMeasChartHTML As String = gsSystemPath & "\Contents\HTML\Chart.htm"
    Friend gsWildStylesHTML As String = gsSystemPath & "\Contents\HTML\wildstyles.htm"
    Friend gsPhotosData As String
    Friend gsStylesData As String
    Friend gsDesignerData As String
    Friend gsDrawingsPath As String
    ''' <summary>
    ''' modLanguages passes this value straight to a SqlCeConnection as its connection string, so it
    ''' must hold a usable SQL Server Compact connection string before GetTranslation is first
    ''' called; until then it is Nothing.
    ''' </summary>
    Friend gsLanguageData As String
    Friend gsReprintsPath As String = gsSystemPath & "\Contents\Reprints\SE\"

    '--------------
    'Design Variables
    '--------------
    Friend gbShowBorders As Boolean

    '---------------
    'Location Variables
    '---------------
    Friend gsCurrentNav As String
    ''' <summary>
    ''' VB array bounds are upper indexes, so this declares five flags (0 to 4) and the next line
    ''' four (0 to 3); indexing with the count instead of the last index falls out of range.
    ''' </summary>
    Friend gbUpdateStylePhoto(4) As Boolean
    Friend gbUpdateMeasPhoto(3) As Boolean
    ''' <summary>
    ''' Declared As String with 21 slots, indexes 0 to 20; Option Strict Off lets numeric values be
    ''' stored here through implicit conversion to text.
    ''' </summary>
    Friend giNavigation(20) As String
    Friend gsSummariesData As String
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until some code assigns or ReDims it, and reading
    ''' its Length or an element before that throws NullReferenceException. The same holds for
    ''' gTempEHandles, gsPatternNames and the two import name arrays further down.
    ''' </summary>
    Friend gsCollectionList() As String
    Friend gsCollection As String
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
    Friend gbShowAllFiles As Boolean
    Friend gsPrintChartRTF As String
    Friend iRecursiveCnt As Integer
    ''' <summary>
    ''' Both lists hold 22 strings each, indexes 0 to 21, and every entry is Nothing until filled.
    ''' </summary>
    Friend gsPERecentFiles(21) As String
    Friend gsYCRecentFiles(21) As String

    Friend gbCommaSep As Boolean
    Friend gbUseUSCulture As Boolean
    ''' <summary>
    ''' Read once at module initialization from My.Computer.Info.OSFullName and never refreshed
    ''' here.
    ''' </summary>
    Friend gsWinVer As String = My.Computer.Info.OSFullName

    '---------------
    'Form Variables
    '---------------
    Friend giMenuFlag As Integer ' 1 = cascade, 2 = printing, 3 = seam allowance
    Friend gdLeftExt As Double
    Friend gdRightExt As Double
    Friend gdNecklineElastic As Double
    Friend gdTopElastic As Double
    Friend gdBottomElastic As Double
    Friend gdUFWaistLength As Double
    Friend gdUBWaistLength As Double
    Friend gdFLTopBand As Double
    Friend gdBLTopBand As Double
    Friend gdBRTopBand As Double
    Friend gdBLBottomBand As Double
    Friend gdBMidBottomBand As Double
    Friend gdBRBottomBand As Double
    Friend gdFBottomBand As Double
    Friend gdFLBottomBand As Double
    Friend gdFRBottomBand As Double
    Friend gsPreviousNav As String
    Friend gbSortAlphabet As Boolean
    Friend giNavFlag As Integer 'Flag indicates whether to allow transition on navigation
    Friend gsHelpFlag As String
    Friend gbSetFrontNeck As Boolean
    Friend gbSetBackNeck As Boolean
    Friend gbSetFrontClosure As Boolean
    Friend gbSetBackClosure As Boolean
    Friend gbSetFrontDarts As Boolean
    Friend gbSetBackDarts As Boolean
    Friend gbSetCollars As Boolean
    Friend gbSetHemShape As Boolean
    Friend gbSetHemTreatment As Boolean
    Friend gbResetShoulderLength As Boolean
    ''' <summary>
    ''' Long is 64-bit in VB.NET; like the other unsized arrays, this must be ReDimmed before
    ''' elements are stored.
    ''' </summary>
    Friend gTempEHandles() As Long  'Used to delete customizing points in drafting mode
    Friend gbUpload As Boolean
    Friend gbLandscapeMode As Boolean
    Friend gdCFLength As Double   'Temp variable used in customizing pattern
    Friend gdCBLength As Double   'Temp variable used in customizing pattern
    Friend gbShowUpdate As Boolean
    Friend gbShowQuickStart As Boolean
    Friend gbShowSystemMessage As Boolean
    Friend giSystemMessage As Integer
    Friend gdTummyAdjAngle As Double
    Friend gbShowCollections As Boolean
    Friend gsSendFlag As String
    Friend gbShowNotes As Boolean
    Friend gbFlap As Boolean
    ''' <summary>
    ''' In VB.NET a single As clause applies to every name in the list, so all four of these are
    ''' Point2d; the same rule makes both chart names on the later String line Strings and all six
    ''' file flags Boolean.
    ''' </summary>
    Friend gdpP0, gdpP1, gdpP2, gdpP3 As Point2d
    Friend gbStyleNameExists As Boolean
    Friend gbShowMovies As Boolean
    Friend gbShirtSleeve As Boolean
    Friend gbSaveStyle As Boolean
    Friend gbOpenStyle As Boolean
    Friend gbWildStyle As Boolean
    Friend gbPrintStyle As Boolean
    Friend gbOpenWithStyle As Boolean
    Friend gbOpenFromDesigner As Boolean
    Friend gsOpenStyleName As String
    Friend gsReportName As String
    Friend gsFooter As String
    Friend gdpRollLineTop As Point2d
    Friend gbShoulderEase As Boolean
    Friend gbShoulderGathers As Boolean
    Friend giGlossaryStepCounter As Integer
    Friend gsPatternNames() As String

    Friend gbShowAllGlossaryEntries As Boolean
    Friend gbShowAllHandbookEntries As Boolean
    Friend gbShowAllMeasuresEntries As Boolean

    '-----------------
    'General Measure Variables
    '-----------------
    Friend gdWristCir As Double
    Friend gdSideseam As Double
    Friend gdShWrist As Double
    Friend gdThighCir As Double
    Friend gdCrotchDepth As Double
    Friend gdFSlope As Double
    Friend gdBSlope As Double
    Friend gdObjLength As Double


    '------
    'Form variables
    '-----
    Friend gsFormFlag As String 'Flag for form to be loaded
    Friend gsPrevFormLoadedFlag As String 'Flag for previous form loaded
    Friend gbHideForm As Boolean 'Flag for hiding unauthorized forms
    Friend gbOpenChart As Boolean 'Flag for opening form with chart
    Friend gbReprint As Boolean 'Flag for reprinting pattern


    '---------
    'Garment Type
    '--------
    Friend giGarmentType As Integer
    Friend giTempGarmentType As Integer


    '--------
    'License Variables
    '-------
    Friend gbInternetConnection As Boolean
    Friend gbRetailMode As Boolean
    Friend gbReleaseMode As Boolean

    '-----------
    'Program Module Flag
    '----------
    Friend giModuleFlag As Integer
    Friend gbShowHelp As Boolean
    Friend gbPrint As Boolean
    Friend gbShowAllClients As Boolean

    '---------
    'Untitled Case Names
    '--------
    Friend gsChartFirstName, gsChartLastName As String
    Friend giLoadChart As Integer
    Friend gsLastName As String
    Friend gsFirstName As String
    Friend giPrintMarks As Integer
    Friend giPrintSettings As Integer
    Friend gsUpdateSetting As String
    Friend gbSaveClickedFlag As Boolean
    Friend gsPathName As String
    Friend gsFileName As String
    ''' <summary>
    ''' Three fields of different types share one Friend statement, and each name takes the type
    ''' written right after it.
    ''' </summary>
    Friend gsErrMsg As String, gsPieceName As String, gdWildCutAngle As Double
    Friend gbTorsoFile, gbCollarFile, gbSleeveFile, gbLowerFile, gbFacingFile, gbPocketFile As Boolean
    Friend gbStyleSaved As Boolean, gbPatternsSaved As Boolean
    ''' <summary>
    ''' These two start True, unlike every other Boolean in the module, which is False until
    ''' assigned.
    ''' </summary>
    Friend gbPrintImages As Boolean = True
    Friend gbSeparatePieces As Boolean = True


    '-------------------
    'Client Archive variables
    '-------------------
    Friend giClientCount As Integer
    Friend giClientCounter As Integer
    Friend gsImportLastName() As String
    Friend gsImportFirstName() As String
    ''' <summary>
    ''' Held as text rather than a Date, so any date comparison or arithmetic needs a conversion
    ''' first.
    ''' </summary>
    Friend gdDateEntered As String

    '------------
    'Load Flags
    '-----------
    Friend gbLoadCatalogStyle As Boolean
    Friend gbLoadStyle As Boolean
    Friend gbCalcMeasures As Boolean
    Friend giMeasIndex As Integer

    '---------
    'Print Flag
    '--------
    Friend giPrintSaveFlag As Integer 'Indicates style was saved/printed when user chose bodyside
    Friend giShowWelcomeFlag As Integer
    Friend giMovieFlag As Integer

    '----------
    'Draw Function Flags
    '----------
    Friend gbArmholeFlag As Boolean
    Friend gbNeckFlag As Boolean
    Friend gbCrotchToolFlag As Boolean
    Friend giComponentFlag As Integer
    Friend giTempComponentFlag As Integer
    Friend giTextChangeFlag As Integer

    '---------
    'Chart Loaded Flag (used for Empire Dress)
    '---------
    Friend gbChartLoadedFlag As Boolean

    '------------
    'Flag for Flared Center Front
    '------------
    Friend gbFlareCf As Boolean

    ''' <summary>
    ''' Flags and piece-type integers are grouped per line; Integer fields start at 0, so 0 is what
    ''' readers see for any piece type or body side that has not been set.
    ''' </summary>
    Friend gbBackShoulderDart As Boolean, gbLengthChanged As Boolean, giArmPieceType As Integer, giNeckPieceType As Integer
    Friend giPantPieceType As Integer
    Friend giFBodySide As Integer, giBBodySide As Integer
    Friend gbFullScreenFlag As Boolean

    '--------
    'Pattern Variables
    '--------
    Friend gbAsymmetry As Boolean
    Friend gbComboFacing As Boolean
    Friend gdFrontChest As Double
    Friend gdBackChest As Double
    Friend gdFrontHip As Double
    Friend gdBackHip As Double
    Friend gdFrontWaist As Double
    Friend gdBackWaist As Double
    Friend gdFKneeWidth As Double
    Friend gdBKneeWidth As Double
    Friend gdFYokeLength As Double
    Friend gdBYokeLength As Double
    Friend gdBicepWidth As Double
    Friend gdFCrotchLength As Double
    Friend gdBCrotchLength As Double
    Friend gdSleeveOverarmLength As Double
    Friend gdFWaistLength As Double
    Friend gdBWaistLength As Double
    Friend gdFinWrist As Double
    Friend gdFNeckLength As Double
    Friend gdBNeckLength As Double
    Friend gdSideButtonNeckLength As Double
    Friend gdFCapLength As Double
    Friend gdBCapLength As Double
    Friend gdFLegLength As Double
    Friend gdBLegLength As Double
    Friend gdTempLength As Double
    Friend gdCfl As Double
    Friend gdCbl As Double
    Friend gdCbIndent As Double
    Friend gbShelfBra As Boolean
    Friend gbSaveDefaults As Boolean
    Friend gbSaveSlopers As Boolean
    Friend gbSaveTops As Boolean
    Friend gbSaveDresses As Boolean
    Friend gbSaveJackets As Boolean
    Friend gbSaveJumpsuits As Boolean
    Friend gbSavePants As Boolean
    Friend gbSaveSheaths As Boolean
    Friend gbSaveSkirts As Boolean
    Friend gbSaveHistoric As Boolean
    Friend gbSaveSwimwear As Boolean
    Friend gbSaveInfants As Boolean
    Friend gbSaveToddlers As Boolean
    Friend gbSaveFoundation As Boolean
    Friend gbSaveActivewear As Boolean
    Friend gbInfantChart As Boolean
    Friend gbToddlerChart As Boolean
    Friend gbChildChart As Boolean
    Friend gbDollsChart As Boolean
    Friend gbToddlerStyleChanged As Boolean
    Friend gbInfantStyleChanged As Boolean
    Friend gdpNeckTop As Point2d, gdpNeckBottom As Point2d, gdpCfNeckPt As Point2d, gdpCenterTop As Point2d, gdpCenterBottom As Point2d
    Friend gdpSideTop As Point2d, gdpSideBottom As Point2d
    Friend gdpRightDartInt1 As Point2d, gdpLeftDartInt1 As Point2d, gdpRightDartInt2 As Point2d, gdpLeftDartInt2 As Point2d
    Friend gdpFSkirtDartPtHemInt As Point2d, gdpBSkirtDartPtHemInt As Point2d
    Friend gdpCfHem As Point2d, gdpCbHem As Point2d
    Friend gdpFSideHem As Point2d, gdpBSideHem As Point2d
    Friend gdpCbNeck As Point2d
    Friend gdpBDartMidNeck As Point2d
    Friend gdpMidFSideWaist As Point2d, gdpMidBSideWaist As Point2d, gdpMidCbWaist As Point2d
    Friend gdpFSideWaist As Point2d, gdpBSideWaist As Point2d, gdpCfWaistPt As Point2d, gdpCbWaistPt As Point2d
    Friend gdpDrapedFNeckPt As Point2d, gdpLeftBackDt As Point2d, gdpRightBackDt As Point2d, gdpFShldPt As Point2d, gdpBShldPt As Point2d
    Friend gdpBShoulderDtPt As Point2d
    Friend gdpCfPleatAtNeck As Point2d
    Friend gdpCbPleatAtNeck As Point2d
    Friend gdpMidFNeckPt As Point2d
    Friend gdpMidFCenterPt As Point2d
    Friend gdpFacingFShldPt As Point2d
    Friend gdpFNeckPt As Point2d
    Friend gdpBNeckPt As Point2d
    Friend gdpEmpireFRDart As Point2d
    Friend gdpEmpireFLDart As Point2d
    Friend gdpEmpireBRDart As Point2d
    Friend gdpEmpireBLDart As Point2d
    Friend gdpEmpireFSideWaist As Point2d
    Friend gdpEmpireBSideWaist As Point2d
    Friend giStretchFactor As Integer
    Friend gdFSideseamLength As Double, gdEmpireSideLength As Double, gdFLowerSideLength As Double, gdEmpireFWaistLength As Double
    Friend gdEmpireBWaistLength As Double, gdEmpireSideseamLength As Double, gdEmpireBSideWaistLength As Double
    Friend gdEmpireFWaistLen As Double
    Friend gdEmpireBWaistLen As Double
    Friend gdEmpireFDartWidth As Double, gdEmpireBDartWidth As Double, gdBodyWidth As Double, gdDesignEase As Double
    Friend gdFStWaistLen As Double
    Friend gdBStWaistLen As Double
    Friend gdFHemlineExt As Double, gdBHemlineExt As Double

    Friend gbFDartHemInt As Boolean, gbBDartHemInt As Boolean

    Friend gdHemLength As Double, gdFHemline As Double, gdBHemline As Double
    Friend gdpFFlareAtHem As Point2d
    Friend gdpBFlareAtHem As Point2d
    Friend gdFacingLength As Double
    Friend gdFacingWidth As Double
    Friend gdBeltLength As Double
    Friend gdDartLength As Double
    Friend gdFCapDiff As Double, gdBCapDiff As Double, gdCapDiff As Double
    Friend gdBicepArmDrop As Double
    Friend gdCapIncrement As Double
    Friend gbCapEase As Boolean
    Friend gdF2DartPosition As Double, gdB2DartPosition As Double, gdDF2DartPosition As Double, gdDB2DartPosition As Double
    Friend gdF3DartPosition As Double, gdB3DartPosition As Double, gdDF3DartPosition As Double, gdDB3DartPosition As Double
    Friend gdpNotchPt1 As Point2d
    Friend gdpNotchPt2 As Point2d
    Friend gdpNotchPt3 As Point2d
    Friend gdFShLth As Double
    Friend gdBShldDiff As Double 'Difference betwwen back and front shoulder length
    Friend gdStartButton As Double
    Friend gdBStartButton As Double
    Friend gdFinCFLength As Double
    Friend gdFinCBLength As Double
    Friend gdFCrotch As Double ' half of front crotch dimension
    Friend gdBCrotch As Double ' half of back crotch dimension
    Friend gdYokeLength As Double
    Friend gdYokeJeansWaist As Double
    Friend gdGussetLength As Double
    Friend gdRuffleLength As Double
    Friend gdPantSsLength As Double
    Friend giInseam As Integer
    Friend gdpFArmscyeInt As Point2d
    Friend gdpBArmscyeInt As Point2d
    Friend gdFBodArcLen As Double
    Friend gdBBodArcLen As Double
    Friend gdBRaglanUpperLength As Double, gdBRaglanLowerLength As Double, gdFRaglanUpperLength As Double, gdFRaglanLowerLength As Double
    Friend gdRaglanBNeckLength As Double, gdRaglanFNeckLength As Double
    Friend gdpRaglanFMidNeck As Point2d, gdpRaglanFMidNeck2 As Point2d
    Friend gdpRaglanBMidNeck As Point2d, gdpRaglanBMidNeck2 As Point2d
    Friend gdpBArmDepth As Point2d
    Friend gdpBLowerArm As Point2d
    Friend gdpBMidArm As Point2d
    Friend gdpBMidChest As Point2d
    Friend gdpFArmDepth As Point2d
    Friend gdpFLowerArm As Point2d
    Friend gdpFMidArm As Point2d
    Friend gdpFMidChest As Point2d
    Friend gdBLowerArmLength As Double
    Friend gdFLowerArmLength As Double
    Friend gdFUpperArmLength As Double
    Friend gdBUpperArmLength As Double
    Friend gdpLBNeckPt As Point2d
    Friend gdpLBShoulderPt As Point2d
    Friend gdpLBArmDepth As Point2d
    Friend gdpLBSideWaist As Point2d
    Friend gdFArmLength As Double
    Friend gdBArmLength As Double
    Friend gdBArmTop As Double
    Friend gdFArmTop As Double
    Friend gdBArmBot As Double
    Friend gdFArmBot As Double
    Friend gdFArmLine As Double
    Friend gdBArmLine As Double
    Friend gdSloperXOffset As Double
    Friend gdSloperYOffset As Double
    Friend gdSktSloperYOffset As Double
    Friend gdSloperFArmLength As Double
    Friend gdSloperBArmLength As Double
    Friend gdSloperBArmTop As Double
    Friend gdSloperFArmTop As Double
    Friend gdSloperBArmBot As Double
    Friend gdSloperFArmBot As Double
    Friend gdSloperFArmLine As Double
    Friend gdSloperBArmLine As Double
    Friend gdSleeveSloperXOffset As Double
    Friend gdSleeveSloperYOffset As Double
    Friend gdSloperBodyWidth As Double
    Friend gdBackXOffset As Double
    Friend gdSideBackXOffset As Double
    Friend gdpFMidNeck As Point2d
    Friend gdpBMidNeck As Point2d
    Friend gdpInt1 As Point2d
    Friend gdSideFrontXOffset As Double
    Friend gbFBSplit As Boolean
    Friend gdFInseamLen As Double

    '------------
    'Flag to add points in top panel
    '------------
    Friend gbConstPoints As Boolean

    '----------
    'TOOLHANDLE GLOBALS
    '----------
    Friend glToolID As Long
    Friend glCurrUserTool As Long
    Friend glPrevUserTool As Long
    Friend glEHandle0 As Long


    '------------
    'Global Point variables
    '-----------
    Friend dpMin As Point2d
    Friend dpMax As Point2d
    Friend PlacePoint As Point2d

    '---------------
    'Pattern Delivery Options Flags
    '---------------
    Friend giOptClickedFlag As Integer 'print delivery options flag
    Friend SidePanelFlag As Integer 'Flag for current panel flag

    '------------
    'Global Drawing Area
    '-----------
    Friend gActiveCAD As CADEngine.NET.CADControl
    ''' <summary>
    ''' These fields only hold references to CAD controls, and nothing in this module creates them.
    ''' Each is Nothing until code assigns a control, and gActiveCAD may refer to the same instance
    ''' as one of the other two.
    ''' </summary>
    Friend gsDrawFrontCAD As CADEngine.NET.CADControl
    Friend gsDrawBackCAD As CADEngine.NET.CADControl

    '-----------
    'Global Message Response
    '-----------
    Friend intMsgReturn As Integer

    '----------
    'Current Body Type
    '---------
    Friend giBodyType As Integer
    ''' <summary>
    ''' Starts at 207 rather than 0; as a module field, any code in the assembly can change it.
    ''' </summary>
    Friend giBodySideXData As Integer = 207


    '-----------
    'Global Angle
    '-----------
    Friend gdRAngle As Double = DEG2RAD(90)
    Friend gd45Angle As Double = DEG2RAD(45)


    'Exception Table Global Variables
    ''--------------
    Friend gdClientMeasures(22) As Double

End Module
