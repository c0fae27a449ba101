Partial Friend Module modStructures
    ''' <summary>
    ''' Until assigned, each Color field holds the default Color, which is Color.Empty and is not
    ''' the same as Color.Black.
    ''' </summary>
    Friend colBoundary As Color
    Friend colSewLine As Color
    Friend colInternalLine As Color
    Friend colInternalCutOut As Color
    Friend colDartLeg As Color
    Friend colFoldline As Color
    Friend colNotches As Color
    ''' <summary>
    ''' Every udt field below is a Structure, which is a value type. Assigning one to a local copies
    ''' all its members, so edits to the copy take effect only after being written back to the
    ''' field.
    ''' </summary>
    Friend udtDisplay As NewDisplayRes
    Friend udtStyle As NewUserStyle
    Friend udtSetting As NewSettings
    Friend udtGlobal As NewGlobalSetting
    Friend udtText As NewTextSetting
    Friend udtObj As NewObjectSetting
    ''' <summary>
    ''' udtTempObj has the same members as udtObj but is a different type, so one cannot be assigned
    ''' to the other. Members have to be copied one at a time.
    ''' </summary>
    Friend udtTempObj As NewTempObjectSetting
    Friend udtSelFilter As NewSelectionFilter
    Friend udtobjCameo As NewCameoObjectSettings
    Friend udtPrint As NewPrintSettings
    Friend udtReminders As NewReminders

    ''' <summary>
    ''' Dim members of a Structure are Public. Each prefix from CE to FE carries a Style, Width and
    ''' Color set, while NE has only Width and Color.
    ''' </summary>
    Friend Structure NewCameoObjectSettings
        Dim CEStyle As Integer
        Dim CEWidth As Integer
        Dim CEColor As Color
        Dim SEStyle As Integer
        Dim SEWidth As Integer
        Dim SEColor As Color
        Dim OEStyle As Integer
        Dim OEWidth As Integer
        Dim OEColor As Color

        Dim IEStyle As Integer
        Dim IEWidth As Integer
        Dim IEColor As Color
        Dim GEStyle As Integer
        Dim GEWidth As Integer
        Dim GEColor As Color

        Dim DEWidth As Integer
        Dim DEStyle As Integer
        Dim DEColor As Color

        Dim FEWidth As Integer
        Dim FEStyle As Integer
        Dim FEColor As Color

        Dim NEWidth As Integer
        Dim NEColor As Color
    End Structure

    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    Friend Structure NewGlobalSetting
        ''' <summary>
        ''' String members are Nothing, not an empty string, until assigned, so reads before
        ''' settings load should allow for Nothing.
        ''' </summary>
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramExt As String          ' (.pmp)  ect. need to save in user settings
        Dim ProgramShortName As String    'PP., PM, Vt, ect.
        Dim ProgramFlag As Integer
        Dim FileExt As String         ' pp is .pmw, pm is .pmu
        Dim LastUpdate As String
        Dim SkinName As String
        'Application     'move to user setting file
        Dim iUnits As Integer                ' 1 = INCH, 2 = MM, 3 = CM Units(), sUnits() array
        Dim dUnits As Double           ' 1, 1, and 10 - so 1000 mm = 40 inches/yds/whatever
        Dim sUnits As String
        Dim sUnitsAbr As String
        Dim WindowState As Integer
        Dim LaunchInstance As Boolean
        Dim UngroupOnOpenFlag As Boolean
        Dim ShowSloper As Boolean
        Dim LastOpenPath As String
        Dim LastSavePath As String
        Dim RoundUnits As Integer             ' user set - number of the decimal points to round to - used by all programs
        Dim ShowAllCharts As Boolean            ' don't see use for anything else
        Dim OpenStyleName As String
        Dim OpenPE As Boolean
        Dim OpenYC As Boolean
        Dim CurrPath As String
        Dim LicenseID As Integer
        Dim LicensePW As String
        Dim sComputerID As String
        Dim ResetPEToolbar As Boolean
        Dim TouchMode As Boolean
        Dim ShowToolbars As Boolean
        Dim ComputerID As Integer
        Dim ShowSuperTips As Boolean
        Dim DefaultUserStyle As String
        Dim Offset As Double
        Dim SeamAll As Double
        Dim Name As String
        Dim Telephone As String
        Dim Email As String 'do I need PW? Called PW in program bar, here just to store the data.

        ''' <summary>
        ''' Size and Point hold whole-number values, and an unassigned member is zero in both of its
        ''' fields.
        ''' </summary>
        Dim formMainSize As Size
        Dim formMainPt As Point
        Dim formHelpSize As Size
        Dim formHelpPt As Point
        Dim formTextPt As Point
        Dim formDockerPt As Point
        Dim formTapeMeasPt As Point

    End Structure

    Friend Structure NewObjectSetting
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer  'Dash Lines
        Dim Width As Integer  'line Widths
        Dim Type As Integer  'Line Types, lt arrays
    End Structure

    Friend Structure NewPrintSettings
        Dim PrintScale As Integer       ' 100, 50, 25
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer             ' 1 = thin, 2 = med, 3 = thick - set the width of the print lines
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean        'ver 5.2. print pieces that have a aO layer set
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean
    End Structure

    Friend Structure NewReminders   'help with controlling what reminders come up for user - see also August 2007 EnforcePMMarks function
        Dim SaveFiles As Boolean
        Dim ReviewSummary As Boolean
        Dim PrintNoSeams As Boolean
        Dim ReviewGuideSheet As Boolean
        Dim SetDefaults As Boolean  'not functioning at this time?
        Dim AddNotes As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim SetPrefs As Boolean
        Dim TakeMeas As Boolean
        'new
        Dim RemOn1 As Boolean
        Dim RemOn2 As Boolean
        Dim RemOn3 As Boolean
        Dim RemOn4 As Boolean
        Dim RemOn5 As Boolean

        Dim RemShow1 As Integer
        Dim RemShow2 As Integer
        Dim RemShow3 As Integer
        Dim RemShow4 As Integer
        Dim RemShow5 As Integer

        Dim RemText1 As String
        Dim RemText2 As String
        Dim RemText3 As String
        Dim RemText4 As String
        Dim RemText5 As String
        Dim Reminder As Integer
    End Structure

    Friend Structure NewSelectionFilter
        Dim Kind As Integer
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer   ' dash lines not supported for this filter
        Dim Width As Integer  ' 4/15/2009 is line Widths used on this filter?
        Dim Type As Integer  ' 4/15/2009 is line Types used on this filter?
    End Structure

    Friend Structure NewSettings
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
    End Structure

    Friend Structure NewTempObjectSetting   ' created in changeObjectDefaults.bas function use for temp settings
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer  'Dash Lines
        Dim Width As Integer  'line Widths
        Dim Type As Integer  'Line Types, lt arrays
    End Structure

    Friend Structure NewTextSetting
        Dim TextHeight As Double                      ' ie .125
        Dim TextAngle As Double                       ' ie 0
        Dim FontName As String                                ' "tms-r" "stamp f"
        Dim TextColor As Color
        Dim Justify As Short             ' left, right, center text
        Dim DimTextHeight As Double                  ' large - shows on screen
    End Structure

    Friend Structure NewUserStyle   'PME style variable
        Dim Name As String
        Dim Color As Color
        Dim LineType As Integer      'cameoHIDDEN, cameoDASHED
        Dim Width As Integer
    End Structure

    ''' <summary>
    ''' Coordinates are Double so fractional values such as 0.125 are kept, whereas
    ''' System.Drawing.Point holds only whole numbers.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure

End Module
