' Holds application-wide state as module-level Friend fields that other modules read and write
' directly. gActiveCAD is the control that the drawing wrappers and grid routines target, so it
' must be assigned before any of them runs. The fields are initialized in declaration order, which
' is why gsSystemPath must stay above the path strings built from it. The #Region labels only
' group lines in the editor and have no effect on behavior.
Option Explicit On

Imports CADEngine.NET

Module modGlobals

#Region "Integers"

    Friend gbCommaSep As Boolean
    Friend gbUseUSCulture As Boolean
    Friend gsChartsData As String
    Friend gbProgramClosing As Boolean
    Friend gsBackUpName As String
    ''' <summary>
    ''' Every wrapper in modFunctionCalls that uses a control instance, and every grid routine,
    ''' calls through this field, so reassigning it sends all later drawing to a different control.
    ''' </summary>
    Friend gActiveCAD As CADControl             'Defines the active CADEngine.NETControl
    Friend gDrawCAD As CADControl

#Region "Integers"

    ''' <summary>
    ''' DrawGrid sets this to 1063 before showing the docker when layer 18 holds no grid, and
    ''' DeleteGrid resets it to 0.
    ''' </summary>
    Friend glCurrUserTool As Integer                        'Current User Defined Tool
    Friend glPrevUserTool As Integer
    Friend glCurrSnapTool As Integer = 0                    'Tools the current Transformation Process
    Friend giEntityCount As Integer = 0                     'Keeps track of the number of Points assigned to an Entity
    Friend glCurrZoomTool As Integer = 0                    'Stores the Last Zoom Command
    Friend glClickCount As Integer = 0

    Friend glToolID As Long = 0                             'Tool ID for Transformations
#End Region

#End Region

#Region "Strings"
    Friend gsPieceName As String                          'Current Drawing Name
    Friend gsDrawingName As String
    Friend gsCmdLine As String
    Friend giDemoType As Integer
#End Region

#Region "Booleans"

    Friend gbShowAllFiles As Boolean
    Friend gbTraceMode As Boolean
    Friend gbReleaseMode As Boolean
    Friend gbMFDConvertFlag As Boolean
    Friend gbCancelExit As Boolean
    Friend gbSelectFlag As Boolean
    Friend gbUnAlignSelected As Boolean
    Friend gbDrawingHasChanged As Boolean
    Friend gbShowDocker As Boolean
    Friend gbShowHelp As Boolean


    Friend gbSloperExists As Boolean
    Friend gbShowSloper As Boolean
    Friend gbDockerSelect As Boolean
    Friend gbRetailMode As Boolean 'has the file been printed in retail mode
    Friend gbCustomInstalled As Boolean
    Friend gbConstPoints As Boolean = True


#End Region

#Region "Dimensions"
    Friend gdDimLength As Double = 0

#End Region

#Region "MFC Singles"


#Region "Dimensions"

    Friend gdPasteLength As Double
#End Region

#End Region

#Region "Booleans"

    Friend gbResetDividerColor As Boolean
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
#End Region

#Region "Integers"
    Friend giBodyType As Integer
    ''' <summary>
    ''' This is declared without bounds, so it is Nothing until something ReDims it, and indexing it
    ''' before then throws.
    ''' </summary>
    Friend gTempEHandles() As Long
    Friend giMeasIndex As Integer
    Friend giSloperStyle As Integer
#End Region

#Region "Strings"
    Friend gsFirstName As String
    Friend gsLastName As String
#End Region

#Region "CADEngine Variables"

#Region "Integers"
    Friend giProgramModule As Integer
    Friend giFileType As Integer
#End Region

#Region "Strings"

    Friend gsFileExt As String
#End Region


#End Region

#Region "Measurements"

    Friend gdBodyWidth As Double
    Friend gdSideSeam As Double
    Friend gdHipDepth As Double
    Friend gdFCrotch As Double
    Friend gdBCrotch As Double
    Friend gdCrotchDepth As Double
    Friend gdBShldDiff As Double
    Friend gdCfDart As Double
    Friend gdShWrist As Double
    Friend gdKneeDepth As Double
    Friend gdpBShoulderDtPt As Point2d
    Friend gdpLeftDt As Point2d
    Friend gdpRightDt As Point2d
    Friend gdWristCir As Double
    Friend gdCfl As Double
    Friend gdCbl As Double
    Friend gdInseam As Double
    Friend gdpScaleValues As Point2d
#End Region

#Region "Boolean Variables"
    Friend gbCalcMeasures As Boolean
#End Region

#Region "Show Help File"
    Friend gsHelpFlag As String

#End Region

#Region ""

    Friend gbInternetConnection As Boolean

#End Region

#Region "Constants"

    Friend intMsgReturn As Integer


#End Region

#Region "Arrays"

    Friend giUndoLevel As Integer = 0
    Friend glPrevAlignTool As Integer = 0

    ''' <summary>
    ''' The upper bound is 21, so the array holds 22 entries at indexes 0 through 21. glPrevUndoTool
    ''' likewise holds 26 entries.
    ''' </summary>
    Friend gsRecentFiles(21) As String
    Friend glPrevUndoTool(25) As Integer

#End Region

#Region "Doubles"

    ''' <summary>
    ''' This is computed once, at module initialization, by passing 90 to DEG2RAD.
    ''' </summary>
    Friend gdRAngle As Double = DEG2RAD(90)
    Friend gdNTDist As Double = 0
    Friend gdPrevLocateDist As Double = 0
    Friend gdPrevOffsetDist As Double = 0

#End Region

#Region "Points"

    Friend gdpAlignPt0 As Point2d
    Friend gdpAlignPt1 As Point2d
    Friend gdpAlignPt2 As Point2d
    Friend gdpAlignPt3 As Point2d
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    Friend gdpP4 As Point2d
#End Region

#Region "Long's"

    ''' <summary>
    ''' GetArcDataBP reads its arc handle from glEHandle0, so that routine depends on this field
    ''' being set first.
    ''' </summary>
    Friend glEHandle0 As Long = 0
    Friend glEHandle1 As Long = 0
    Friend glEHandle2 As Long = 0
    Friend glEHandle3 As Long = 0
    Friend glEHandle4 As Long = 0

#End Region

#Region "System Related"

    ''' <summary>
    ''' This is read from the running application at initialization. The path fields below
    ''' concatenate onto it, so it must stay declared above them.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName

#End Region

#Region "Strings"

    ''' <summary>
    ''' The help and article entries are full file paths. The backup, undo and reprint entries end
    ''' with a backslash so a file name can be appended directly.
    ''' </summary>
    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\PMHelp.htm"
    Friend gsPrintHelpHTML As String = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"
    Friend gsBackUpPath As String = gsSystemPath & "\Patterns\BackUp\"
    Friend gsUndoPath As String = gsSystemPath & "\Contents\Undo\"
    Friend gsReprintsPath As String = gsSystemPath & "\Contents\Reprints\PE\"
    Friend gsArticleHTML As String = gsSystemPath & "\Contents\HTML\article.htm"
    Friend gsChartsExt As String = ".sdf"
    Friend gsSendFlag As String = "'"

#End Region
End Module
