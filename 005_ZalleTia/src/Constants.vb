''' <summary>
''' Collects the program's shared numeric codes, HTML snippets and a few mutable settings in one
''' module, whose Friend members are visible across the assembly without qualification. Most entries
''' are Const integers grouped under a heading comment. Values repeat from one group to the next, so
''' a code is only meaningful when compared with members of its own group. The HTML strings, program
''' codes, docking flag and marking colour are ordinary fields, so any code can overwrite them at
''' run time and every later reader sees the change. LineStyleArray holds zeros until other code
''' fills it.
''' </summary>
Module Constants
    ''' <summary>
    ''' An upper bound of 8 gives 9 elements, one more than the eight LineStyle constants.
    ''' </summary>
    Friend LineStyleArray(8) As Integer
    ''' <summary>
    ''' The LineStyle values are neither ascending nor consecutive, so they cannot index
    ''' LineStyleArray directly; only the digits 0 to 7 in their names fall inside its 0 to 8 range.
    ''' </summary>
    Friend Const LineStyle0 As Integer = 0
    Friend Const LineStyle1 As Integer = 18
    Friend Const LineStyle2 As Integer = 38
    Friend Const LineStyle3 As Integer = 41
    Friend Const LineStyle4 As Integer = 44
    Friend Const LineStyle5 As Integer = 47
    Friend Const LineStyle6 As Integer = 37
    Friend Const LineStyle7 As Integer = 26

    '***** Spread (0 Flat, 1 Folded)
    Friend Const spreadFlat As Integer = 0
    ''' <summary>
    ''' An Integer that has never been assigned is 0, so it reads as spreadFlat.
    ''' </summary>
    Friend Const spreadFolded As Integer = 1

    '* Dialog Box Button Constants
    Friend Const MsgBoxOk As Integer = 1
    ''' <summary>
    ''' The MsgBox codes pick a button set and the Msg codes name the answer. MsgBoxYesNo and MsgYes
    ''' are both 2, so a variable of one kind must never be tested against the other.
    ''' </summary>
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    ''' <summary>
    ''' MsgOk is 0, not 1 like MsgBoxOk. No is 1 and Yes is 2.
    ''' </summary>
    Friend Const MsgOk As Integer = 0
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const MsgCancel As Integer = 3

    ''' <summary>
    ''' The garment codes run 1 to 13 without gaps, so a loop from gtSloper to gtInfants visits each
    ''' once.
    ''' </summary>
    Friend Const gtSloper As Integer = 1
    Friend Const gtTop As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 4
    Friend Const gtJumpsuit As Integer = 5
    Friend Const gtPants As Integer = 6
    Friend Const gtSheath As Integer = 7
    Friend Const gtSkirt As Integer = 8
    Friend Const gtAccessories As Integer = 9
    Friend Const gtFoundation As Integer = 10
    Friend Const gtActivewear As Integer = 11
    Friend Const gtSwimwear As Integer = 12
    Friend Const gtInfants As Integer = 13

    'figure
    Friend Const XIndex0 As Integer = 0
    ''' <summary>
    ''' Six consecutive indexes, 0 to 5.
    ''' </summary>
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    '* Cameo Layer Numbers
    Friend Const lyStripes As Integer = 41           '* Stripes layer in no color palette (gray)
    Friend Const lyLayout As Integer = 48   '* Sets layer constant to 48
    ''' <summary>
    ''' The layers from lyText on are Long, while lyStripes and lyLayout are Integer; in a mixed
    ''' comparison the Integer side widens to Long, so matches still hold on value.
    ''' </summary>
    Friend Const lyText As Long = 15
    Friend Const lyPrintLayer As Long = 88
    Friend Const lyPNGLayer As Long = 89
    Friend Const lyTraceLayer As Long = 90

    ' ****************************************************************************
    ' Figurines
    ' ****************************************************************************
    Friend Const figWomen As Integer = 0
    ''' <summary>
    ''' figWomen is 0, so an unassigned Integer already selects it.
    ''' </summary>
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2

    '*****Cameo Object Constants
    Friend Const objArcs As Integer = 8   '* Arcs
    ''' <summary>
    ''' The object codes are scattered, so each must be tested by name rather than over a range.
    ''' </summary>
    Friend Const objCircles As Integer = 3   '* Circles
    Friend Const objParabola As Integer = 102  '* Parabola
    Friend Const objLines As Integer = 1   '* Lines
    Friend Const objPoints As Integer = 2   '* Points
    Friend Const objRectangles As Integer = 4   '* Rectangles
    Friend Const objText As Integer = 7   '* Text
    Friend Const objSymbols As Integer = 14  '* Symbols/Groups
    Friend Const objSpecs As Integer = 103  '* Specs
    Friend Const objBitmap As Integer = 125  '* Bitmaps
    Friend Const objKnit As Integer = 126  '* Knit

    '*****Math constants
    Friend Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' Epsilon is a fixed absolute amount and does not scale with the values it is used with. The
    ''' PI above has 15 significant digits and differs from Math.PI in the last places.
    ''' </summary>
    Friend Const Epsilon As Double = 0.005

    '*****Units Constants
    Friend Const unInch As Short = 0
    ''' <summary>
    ''' The unit codes are Short, so storing one in an Integer widens silently, while the reverse
    ''' needs a narrowing conversion under Option Strict.
    ''' </summary>
    Friend Const unCM As Short = 1

    '******************************************************************************
    '* HTML style constants 
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    ''' <summary>
    ''' Each divider wraps a run of equals signs in a div whose class must be defined in the page's
    ''' stylesheet for the dashed colour to show. The SM and Meas variants only shorten the run. The
    ''' gold variants use the style-orange-dashed class.
    ''' </summary>
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

    ''' <summary>
    ''' The stars differ only by class name, so their colour comes entirely from the stylesheet.
    ''' </summary>
    Friend gsBlueStar As String = "<span class=""blue-star"">*</span>"
    Friend gsRedStar As String = "<span class=""red-star"">*</span>"
    Friend gsGreenStar As String = "<span class=""green-star"">*</span>"
    Friend gsOrangeStar As String = "<span class=""orange-star"">*</span>"
    Friend gsGrayStar As String = "<span class=""gray-star"">*</span>"

    '***** For Program Changes ******************************************
    Friend programPM As Short = 1    'Pattern Making
    'Cameo User - is also PM, but Sign and Graphic
    Friend programCameo As Short = 2
    ''' <summary>
    ''' The program codes are fields rather than Const, so they can be reassigned and cannot appear
    ''' where a constant expression is required.
    ''' </summary>
    Friend programDFP As Short = 3    'Design for Print
    Friend programDemo As Short = 4    'PM Demo
    Friend programCS As Short = 5    'Cut Smart

    ''' <summary>
    ''' Shared flag that starts False and can be changed by any code in the assembly.
    ''' </summary>
    Friend formDocker As Boolean = False

    ''' <summary>
    ''' Shared Color from System.Drawing. It starts as Black and can be reassigned.
    ''' </summary>
    Friend colMarking As Color = Color.Black
    ''' <summary>
    ''' The reminder-action codes run 1 to 9.
    ''' </summary>
    Friend Const remSaveFiles As Integer = 1
    Friend Const remReviewSummary As Integer = 2
    Friend Const remSeams As Integer = 3
    Friend Const remReviewGuideSheet As Integer = 4
    Friend Const remSetDefaults As Integer = 5
    Friend Const remAddNotes As Integer = 6
    Friend Const remCheckUpdates As Integer = 7
    Friend Const remPrintMarks As Integer = 8
    Friend Const remPrintPDF As Integer = 9

    ''' <summary>
    ''' The values 7 to 9 collide with remCheckUpdates, remPrintMarks and remPrintPDF. Compare only
    ''' within one group.
    ''' </summary>
    Friend Const remReminder1 As Integer = 7
    ''' <summary>
    ''' remReminder n equals n plus 6; for example, remReminder3 is 9.
    ''' </summary>
    Friend Const remReminder2 As Integer = 8
    Friend Const remReminder3 As Integer = 9
    Friend Const remReminder4 As Integer = 10
    Friend Const remReminder5 As Integer = 11

    ''' <summary>
    ''' The display codes start at 0, so their values 1 to 3 overlap remSaveFiles through remSeams.
    ''' </summary>
    Friend Const remShowSave As Integer = 0
    Friend Const remShowDefaults As Integer = 1
    Friend Const remShowMeasures As Integer = 2
    Friend Const remShowGarments As Integer = 3
End Module
