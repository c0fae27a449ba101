Option Explicit On

Module Constants
    'Reminder constants
    Friend Const remSaveFiles = 1
    ''' <summary>
    ''' Reminder ids run 1 to 9; remPrintMarks and remPrintPDF exist only in editions that print
    ''' markers.
    ''' </summary>
    Friend Const remReviewSummary = 2
    Friend Const remSeams = 3
    Friend Const remReviewGuideSheet = 4
    Friend Const remSetDefaults = 5
    Friend Const remAddNotes = 6
    Friend Const remCheckUpdates = 7
    Friend Const remPrintMarks = 8 'not included in the edition that does not print markers
    Friend Const remPrintPDF = 9 'not included in the edition that does not print marker PDF's

    ''' <summary>
    ''' This is a separate numbering from the ids above. remReminder1 to remReminder3 reuse the
    ''' values 7 to 9 of remCheckUpdates, remPrintMarks and remPrintPDF, so never compare a value
    ''' from one set against the other.
    ''' </summary>
    Friend Const remReminder1 = 7
    Friend Const remReminder2 = 8
    Friend Const remReminder3 = 9
    Friend Const remReminder4 = 10
    Friend Const remReminder5 = 11

    Friend Const remShowSave = 0
    Friend Const remShowDefaults = 1
    Friend Const remShowMeasures = 2
    Friend Const remShowGarments = 3

    'EZ-Design Line Style constants in the cboLineStyle combo box
    Friend Const LineStyle0 = 0
    Friend Const LineStyle1 = 18
    Friend Const LineStyle2 = 38
    Friend Const LineStyle3 = 41
    Friend Const LineStyle4 = 44
    Friend Const LineStyle5 = 47
    Friend Const LineStyle6 = 37
    Friend Const LineStyle7 = 26

    'Define MsgBox style constants
    Friend Const MsgBoxOk = 1
    ''' <summary>
    ''' Style codes and the result codes below share the numbers 1 to 3 but mean different things.
    ''' MoveDartPoint passes MsgBoxOk to CustomBox as a style.
    ''' </summary>
    Friend Const MsgBoxYesNo = 2
    Friend Const MsgBoxYesNoCancel = 3

    ''' <summary>
    ''' Results use this program's own numbering, not the MsgBoxResult values of Visual Basic, where
    ''' Yes is 6 and No is 7.
    ''' </summary>
    Friend Const MsgCancel = 3 'Help button clicked in common dialog
    Friend Const MsgYes = 2
    Friend Const MsgNo = 1

    'Seam Layer constants
    Friend Const giFront = 1
    Friend Const giBack = 2

    'Index's into the UseBlock Scale factor's array
    Friend Const XIndex0 = 0
    ''' <summary>
    ''' Valid indexes run 0 to 5, giving six scale factors.
    ''' </summary>
    Friend Const XIndex1 = 1
    Friend Const XIndex2 = 2
    Friend Const XIndex3 = 3
    Friend Const XIndex4 = 4
    Friend Const XIndex5 = 5

    'Class Types
    Friend Const objArcs = 8
    Friend Const objCircles = 3
    Friend Const objCurve = 102
    ''' <summary>
    ''' BreakSlashLines tests kinds 1 and 8 as literal numbers, so objLines and objArcs must keep
    ''' these values.
    ''' </summary>
    Friend Const objLines = 1
    Friend Const objPoints = 2
    Friend Const objRectangles = 4
    Friend Const objText = 7
    Friend Const objSymbols = 14 'CAMEO doesn't have a symbol class type; they use "USE" class types that auto increment starting with this value.
    Friend Const objSpecs = 103
    Friend Const objBitmap = 125
    Friend Const objKnit = 126

    'linestyleindex for performance PLT criteria
    Friend Const SewLineType = 0
    Friend Const CutLineType = 1
    Friend Const InternalLineType = 2
    Friend Const InternalCutOutType = 3
    Friend Const DartLegType = 4
    Friend Const GrainlineType = 5
    Friend Const FoldlineType = 6
    Friend Const NotchesType = 7 'all lines will be sew line style===15.67

    'Miscellaneous constants
    Friend Const PI = 3.14159265358979
    Friend Const Epsilon = 0.005

    'Units constants
    Friend Const unInch = 0
    Friend Const unCM = 1

    'divider variables
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>" '50 characters in length
    ''' <summary>
    ''' The length in each trailing comment counts only the run of = signs, not the surrounding
    ''' markup.
    ''' </summary>
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>" '50 characters in length
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>" '50 characters in length
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>" '50 characters in length
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>" '50 characters in length
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>" '35 characters in length
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>" '35 characters in length
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>" '35 characters in length
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>" '35 characters in length
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>" '35 characters in length
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>" '21 characters in length

    'required star for measurements tab
    Friend gsBlueStar As String = "<span class=""blue-star"">*</span>"
    Friend gsRedStar As String = "<span class=""red-star"">*</span>"
    Friend gsGreenStar As String = "<span class=""green-star"">*</span>"
    Friend gsOrangeStar As String = "<span class=""orange-star"">*</span>"
    Friend gsGrayStar As String = "<span class=""gray-star"">*</span>"

    'lineStyle Array
    Friend LineStyleArray(8) As Integer

    'PM and Cameo constants for revisions
    Friend programPM As Integer = 1 'PM is being run
    Friend programCameo As Integer = 2 'pm's print routine or other cameo calls are needed
    Friend programDFP As Integer = 3 'create marker's dfp file
    Friend programDemo As Integer = 4 'Demo's created from content manager

End Module
