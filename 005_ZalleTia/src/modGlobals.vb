Imports CADEngine.NET
''' <summary>
''' Application-wide state shared by all modules. Field initialisers run top to bottom, so
''' gsSystemPath must stay above the path fields built from it.
''' </summary>
Module modGlobals

    ''' <summary>
    ''' DirectoryPath has no trailing separator, which is why every path built from it starts with a
    ''' backslash.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    ''' <summary>
    ''' All file and geometry routines act through this reference, so it must point to a control
    ''' before any of them run.
    ''' </summary>
    Friend gActiveCAD As CADControl    'CADControl object used as a pointer to the active cad control when multiple cadcontrols are in memory
    Friend gDrawCAD As CADControl  'CADControl object used to draw the mesurement (body) chart on the chart form
    Friend glCurrUserTool As Integer    'variable holds the current active user tool or menu that is open at any given time
    Friend glPrevUserTool As Integer 'holds the number for the previous user tool selected
    ''' <summary>
    ''' Starts False, which means evaluation mode until set. In that mode printing is disabled and
    ''' exit skips the save prompt.
    ''' </summary>
    Friend gbRetailMode As Boolean = False
    'Patch: NASDOC - Changed extension to ".sdf" - 9/3/07
    Friend gsChartsExt As String = ".sdf"
    Friend gsChartsData As String

    Friend gsSendFlag As String = ""
    Friend gbInternetConnection As Boolean = False
    Friend giScaleDirection As Integer = 1

    'general file paths for the cadcontrol
    Friend gsBackUpName As String    'dofus paramater drawing name passed to app by modelcreator
    ''' <summary>
    ''' Built once at start-up, so a later change to gsSystemPath does not move these folders.
    ''' </summary>
    Friend gsBackUpPath As String = gsSystemPath & "\Layouts\BackUp\"
    Friend gsUndoPath As String = gsSystemPath & "\Contents\Undo\"

    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\PMHelp.htm"
    Friend gsPrintHelpHTML As String = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"

    Friend gsPieceName As String   'holds the current selected pieces name selected from the current piece container.Plaindesign name
    ''' <summary>
    ''' Starts as Nothing. ExitProgram treats Nothing, empty and "Drawing 1" as unnamed.
    ''' </summary>
    Friend gsDrawingName As String    'holds the current layout in DESIGN

    'this is the system command line that is passed into the main program when a user sends a style through the portal
    Friend gsCmdLine As String
    Friend giDemoType As Integer    'determines if user is running a demo of program, 0 = no, 1 = yes
    ''' <summary>
    ''' A bound of 21 gives 22 slots, indices 0 to 21.
    ''' </summary>
    Friend gsRecentFiles(21) As String   'holds the path & file names of the recently opened style files
    ''' <summary>
    ''' This array is Nothing until it is first ReDim'd.
    ''' </summary>
    Friend gsLayoutsSaved() As String    'array holds the newly created patterns saved by the user
    Friend giGarmentType As Integer 'holds the type of garment being designed, ex, jacket, pants, shirt etc..
    Friend gbShowAllFiles As Boolean = False

    Friend gbTraceMode As Boolean = False    'turned on if user has selected to trace placed styles on the next pattern or of the previous pattern is current pattern selected is not the first pattern created

    Friend gbStyleNameExists As Boolean = False  'turned on if the current design style name already exists
    Friend giNumLayouts As Integer = 0 'holds the current number of patterns saved under a particular customer
    Friend gbLayoutSaved As Boolean = False  'indicates whether the active layout has been saved or not
    Friend gbReleaseMode As Boolean = False  'indicates whether the program is running in debug mode or release mode
    Friend gbLayoutSet As Boolean = False  'indicates whether or not a layout has been selected from the tempcartons combobox
    Friend gbStyleSaved As Boolean = False   'indicates whether a style has been saved to the application database


    Friend gbProgramClosing As Boolean = False   'indicates whether or not the program is in the process of closing down (not used program is always closeing)
    ''' <summary>
    ''' OpenDrawing and ExitProgram prompt to save only while this is True, and a save clears it.
    ''' </summary>
    Friend gbDrawingHasChanged As Boolean = False    'indicates whether or not the active layout has changed (new fabric rectangle, a grainline, text, etc...
    Friend gbShowDocker As Boolean = False
    Friend gbShowHelp As Boolean = False
    Friend gbDockerSelect As Boolean = False 'indicates whether or not both docker and grainline tools are active
    Friend gbSelectFlag As Boolean = False
    Friend gbUnAlignSelected As Boolean = False
    ''' <summary>
    ''' GetArcDataBP always reads the arc in glEHandle0.
    ''' </summary>
    Friend glEHandle0 As Long = 0
    Friend glEHandle1 As Long = 0
    Friend glEHandle2 As Long = 0
    Friend glEHandle3 As Long = 0
    Friend glEHandle4 As Long = 0


    'point data structures to be used in various procedure argument lists throughout the application
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    Friend gdpP4 As Point2d

    Friend gdDimLength As Double = 0.0

    ''' <summary>
    ''' OpenDrawing and SaveCADFile reset this to 0 after each save.
    ''' </summary>
    Friend giUndoLevel As Integer = 0     'used as an index for the private variables in the cadcontrol for managing undo data files

    Friend glPrevAlignTool As Long = 0 'keeps track of the previously clicked alignment tool used for aligning grainlines to design lines (works like mutually exclusive)
    ''' <summary>
    ''' Set when the user cancels the exit prompt.
    ''' </summary>
    Friend gbCancelExit As Boolean 'Used to cancel the program closing if user hits the cancel button on custom exit searches YY45

    ''' <summary>
    ''' A bound of 25 gives 26 slots, indices 0 to 25.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long   'keeps track of the tools that created objects so that the tool can be removed when undo is selected

    Friend glClickCount As Long = 0   'keeps track of the number of times the mouse is clicked to create lines,curves, etc... twice for lines,mutiple times for curves,polys

    Friend giConstPoints As Integer = 0   'keeps track of the number of construction points on the active layout

    ''' <summary>
    ''' Holds DEG2RAD(90), computed once when the module initialises.
    ''' </summary>
    Friend gdRAngle As Double = DEG2RAD(90)
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
    Friend gbResetDividerColor As Boolean
    Friend gbOverride As Boolean
    Friend gbCustomInstalled As Boolean
    'Handles of Graded Master Entities Currently Being Used in YY - Patch: R67Y - 3/4/09
    Friend gTempEHandles() As Long

    'MOVE SLOPER TO CLASS LEVEL VARIABLE - YY4.0 PATCH
    Friend gbSloperExists As Boolean
    Friend gbShowSloper As Boolean
    

    Friend gsHelpFlag As String
    Friend giEntityCount As Integer = 0
    Friend giBodyType As Integer
    Friend giMeasIndex As Integer
    Friend gsFirstName As String
    Friend gsLastName As String

    Friend glCurrSnapTool As Long = 0
    Friend glCurrZoomTool As Long = 0

    Friend glToolID As Long = 0

    Friend gbShowStripePlaid As Boolean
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
    Friend giProgramModule As Integer

    Friend gdPrevLocateDist As Double = 0.0   'keeps track of the distance inches a given notch/divider is from the closest end point/pt of the target line/curve
    Friend gdPrevOffsetDist As Double = 0.0   'keeps track of the offset distance that a line or curve is from a selected base line or curve

    Friend gdNTDist As Double = 0   'variable holds the increment distance that a new notch or divider is placed on the ln/arc

    Friend giFileType As Integer 'Added giFileType for implementation of MFlow - 3/5/07
    Friend gsFileExt As String  'Changed gsFileType to gsFileExt - 3/5/07
    Friend gdpAlignPt0 As Point2d    'data structure holds the x and y value for the first alignment
    Friend gdpAlignPt1 As Point2d    'data structure holds the x and y value for the second alignment
    Friend gdpAlignPt2 As Point2d    'data structure holds the x and y value for the third alignment
    Friend gdpAlignPt3 As Point2d    'data structure holds the x and y value for the fourth alignment
    Friend intMsgReturn As Integer   'holds the button pressed by the user for save before closing dialog YY45

End Module
