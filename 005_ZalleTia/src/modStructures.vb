' Declares the value-type records that hold program, layout, stripe, text, drawing, print and
' reminder settings, along with one module-level instance of each and fixed arrays of editor
' controls for stripe entry. Each instance lives for the whole run and any code in the assembly
' can reach it, so these fields act as shared global state rather than being passed between
' methods. Because every record is a Structure, assigning one to a local variable copies it, so
' edits must go through the module field itself to last.
Imports DevExpress.XtraEditors

Module modStructures
    Structure NewStyle
        Public StyleName As String
        Public LayoutSaved As Boolean
    End Structure
    Structure NewDisplayRes
        Public Width As Integer
        Public Height As Integer
    End Structure
    Structure NewLayoutSettings
        Public LayoutName As String
        Public LayoutCount As Integer
        Public sSpread As String
        Public FabricDesc As String
        Public Swatch As String
        Public SpreadType As Integer
        Public FWidth As Double
        Public FLength As Double
        Public DisplayLength As Double
        Public DisplayWidth As Double
        Public TopSelvage As Double
        Public BottomSelvage As Double
        Public DisplayTopSelvage As Double
        Public DisplayBottomSelvage As Double
        Public Direction As Integer
        Public MaxX As Double
    End Structure
    ''' <summary>
    ''' The four array fields are Nothing until code creates them, so indexing StripeWidth,
    ''' StripeLength, LengthColor or WidthColor before that throws; nothing here ties their lengths
    ''' to NumHorzStripes or NumVertStripes.
    ''' </summary>
    Structure NewStripePlaid
        Public StripePlaidName As String
        Public StripeRepeatWidth As Double
        Public StripeRepeatLength As Double
        Public StripeFWidth As Double
        Public StripeFLength As Double
        Public StripeWidth As Double()
        Public StripeLength As Double()
        Public LengthColor As Color()
        Public WidthColor As Color()
        Public NumHorzStripes As Integer
        Public NumVertStripes As Integer
    End Structure
    ''' <summary>
    ''' The numbered fields form five parallel slots, where RemOn, RemShow and RemText with the same
    ''' suffix belong together.
    ''' </summary>
    Structure NewReminders
        Public SaveFiles As Boolean
        Public ReviewSummary As Boolean
        Public PrintNoSeams As Boolean
        Public ReviewGuideSheet As Boolean
        Public SetDefaults As Boolean
        Public AddNotes As Boolean
        Public PrintMarks As Boolean
        Public CheckUpdate As Boolean
        Public PrintPDF As Boolean
        Public SetPrefs As Boolean
        Public TakeMeas As Boolean
        Public RemOn1 As Boolean
        Public RemOn2 As Boolean
        Public RemOn3 As Boolean
        Public RemOn4 As Boolean
        Public RemOn5 As Boolean
        Public RemShow1 As Integer
        Public RemShow2 As Integer
        Public RemShow3 As Integer
        Public RemShow4 As Integer
        Public RemShow5 As Integer
        Public RemText1 As String
        Public RemText2 As String
        Public RemText3 As String
        Public RemText4 As String
        Public RemText5 As String
        Public Reminder As Integer
    End Structure
    ''' <summary>
    ''' Until assigned, the String fields are Nothing and the Point and Size fields are zero, so
    ''' code reading a saved window position must handle an unset 0,0 value. GetSubNodes in
    ''' modUtilities calls ToLower on LastOpenPath and appends a backslash to it, so that field must
    ''' be set before that call.
    ''' </summary>
    Structure NewGlobalSetting
        Public Program As String
        Public ProgramTitle As String
        Public FileExt As String
        Public LastUpdate As String
        Public SkinName As String
        Public iUnits As Integer
        Public dUnits As Double
        Public sUnits As String
        Public sYdUnits As String
        Public WindowState As Integer
        Public RotateOnOpenFlag As Boolean
        Public LastOpenPath As String
        Public LastSavePath As String
        Public RoundUnits As Integer
        Public ShowAllCharts As Boolean
        Public OpenStyleName As String
        Public OpenYC As Boolean
        Public IsLayout As Boolean
        Public CurrPath As String
        Public LicenseID As Integer
        Public LicensePW As String
        Public sComputerID As String
        Public ProgramShortName As String
        Public LaunchInstance As Boolean
        Public ProgramExt As String
        Public Telephone As String
        Public Name As String
        Public Email As String
        Public TextPt As System.Drawing.Point
        Public DockerPt As System.Drawing.Point
        Public TouchMode As Boolean
        Public ShowSuperTips As Boolean
        Public formMainSize As System.Drawing.Size
        Public formMainPt As System.Drawing.Point
        Public formHelpSize As System.Drawing.Size
        Public formHelpPt As System.Drawing.Point
        Public formTextPt As System.Drawing.Point
        Public formDockerPt As System.Drawing.Point
        Public formTapeMeasPt As System.Drawing.Point
    End Structure
    Structure NewTextSetting
        Public TextHeight As Double
        Public TextAngle As Double
        Public FontName As String
        Public Justify As Short
        Public TextColor As Color
    End Structure
    ''' <summary>
    ''' Double precision coordinate pair, unlike System.Drawing.Point, which holds integers.
    ''' </summary>
    Structure Point2d
        Public X As Double
        Public Y As Double
    End Structure
    Structure NewObjectSetting
        Public Layer As Integer
        Public Color As Color
        Public Style As Integer
        Public Width As Integer
        Public Type As Integer

    End Structure
    Structure NewPrintSettings
        Public PrintScale As Integer
        Public AllToBlack As Boolean
        Public LineWidth As Integer
        Public PrintScaleOn As Boolean
        Public TileSelectOn As Boolean
        Public PieceSelectOn As Boolean
        Public PrintMarkStyle As Short
        Public PrintSetup As Boolean
        Public PrintMarks As Boolean
    End Structure
    ''' <summary>
    ''' An upper bound of 10 gives eleven slots, indices 0 through 10, each Nothing until a control
    ''' is stored in it.
    ''' </summary>
    Friend txtStripeLength(10) As FocusedTextBox.FocusedTextBox
    Friend txtStripeWidth(10) As FocusedTextBox.FocusedTextBox
    Friend cboLengthColor(10) As ColorEdit
    Friend cboWidthColor(10) As ColorEdit
    Friend udtStyle As NewStyle
    Friend udtDisplay As NewDisplayRes
    Friend udtLayout As NewLayoutSettings
    Friend udtStripe As NewStripePlaid
    Friend udtGlobal As NewGlobalSetting
    Friend udtText As NewTextSetting
    ''' <summary>
    ''' GetLineStyle in modUtilities reads Obj.Style and maps it to an index from 0 to 7, falling
    ''' back to 0 for any other value.
    ''' </summary>
    Friend Obj As NewObjectSetting
    ''' <summary>
    ''' Declared Public while its neighbours are Friend, so it is visible outside the assembly as
    ''' well.
    ''' </summary>
    Public udtPrint As NewPrintSettings
    Friend udtReminders As NewReminders

End Module
