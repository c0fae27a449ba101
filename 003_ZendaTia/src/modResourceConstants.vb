''' <summary>
''' Defines fixed integer command IDs for the ribbon and pattern-editor tools, one Const per tool,
''' grouped by ribbon group. Being Consts in a Module, each value is inlined at compile time
''' wherever it is used, and the module holds no state and runs no code. Hex and decimal literals
''' are mixed, but every value falls in one of three bands: 1048–1091, 2001–2277 and 4000–4004. No
''' two constants here share a value, so adding one means checking all three bands first.
''' </summary>
Friend Module modResourceConstants

    'DO NOT CHANGE - break Registration on client machines, and other files
    '**MUST SYNC UP WITH PatternMaker.INI FILE

    'Ribbon Edit Tools -- CreatePatternEditorMenu
    '   Name values should follow VB6 DISPInt Names
    '   value per Ribbon.rtf file
    Friend Const SXTool As Integer = &H441           'StdEdit Group
    ''' <summary>
    ''' &amp;H442 is 1090, between SXTool (1089) and StyleTool (1091), just past UnMarryTool's 1088.
    ''' These three and the PE tools therefore form one unbroken run from 1079 to 1091.
    ''' </summary>
    Friend Const SymCreate As Integer = &H442        'StdEdit Group
    Friend Const StyleTool As Integer = &H443        'StdEdit Group
    'PE TOOLS
    Friend Const SizeSelectTool As Integer = 1079    ' "PE_Toolbar_IndivSizeSelect"
    Friend Const StyleSelectTool As Integer = 1080     '"PE_Toolbar_StyleSelect"
    'CameoNameForTool relates to IDVALUE in ribbonInt.rtf (was in ribbon.rtf version) in RibbonResource
    Friend Const ClientSelectTool As Integer = 1081                           '"PE_Toolbar_ClientSelect"
    Friend Const ShowPlaid As Integer = 1082                           '"PE_Toolbar_SelectChart"
    Friend Const TiltPlusTool As Integer = 1083                                 '"PE_Toolbar_Tilt"
    ''' <summary>
    ''' TiltMinusTool, ScaleUDownTool and UnMarryTool have no label comment. Each is one above its
    ''' partner: 1083/1084, 1085/1086 and 1087/1088.
    ''' </summary>
    Friend Const TiltMinusTool As Integer = 1084
    Friend Const ScaleUpTool As Integer = 1085
    Friend Const ScaleUDownTool As Integer = 1086
    Friend Const MarryTool As Integer = 1087                               '"PE_Toolbar_Marry"
    Friend Const UnMarryTool As Integer = 1088

    'Objects Group
    Friend Const ERObjects As Integer = 1071
    ''' <summary>
    ''' Listed out of numeric order. By value its neighbours are RSTool (&amp;H42A = 1066) and
    ''' RePrintTool (&amp;H42C = 1068).
    ''' </summary>
    Friend Const SymSelectTool As Integer = 1067
    ''' <summary>
    ''' &amp;H420 is 1056, between PVTool (&amp;H41F = 1055) and OVTool (1057).
    ''' </summary>
    Friend Const NGTool As Integer = &H420           'Objects Group, "NewLine"

    'Points Group
    Friend Const ResetObjectsTool As Integer = 1078

    'Names Group
    Friend Const PVTool As Integer = &H41F

    'Sizes Group
    Friend Const SizeMgrTool As Integer = 1073
    ''' <summary>
    ''' &amp;H42C is 1068. CSTool takes 1069, and 1070 is not assigned in this module.
    ''' </summary>
    Friend Const RePrintTool As Integer = &H42C

    'Draw Group
    Friend Const ALTool As Integer = &H7D1           ' 2001
    Friend Const AHTool As Integer = &H7D2           ' 2002
    Friend Const AVTool As Integer = &H7D3           ' 2003
    Friend Const ARTool As Integer = &H7D4           ' 2004
    ''' <summary>
    ''' BFTool sits in the 4000 band with TFTool (4000), YFTool (4001) and WFTool (4002), so 4003 is
    ''' free.
    ''' </summary>
    Friend Const BFTool As Integer = 4004                                       '"BackgroundTemplate" '&HFA4
    Friend Const BRTool As Integer = &H7E4
    ''' <summary>
    ''' Most drawing IDs cluster in blocks by the name's first letter. For example, most C tools run
    ''' &amp;H7EE–&amp;H7F8 (2030–2040) and the D tools run &amp;H802–&amp;H806 (2050–2054).
    ''' </summary>
    Friend Const CITool As Integer = &H7F1           ' 2033
    Friend Const CLTool As Integer = &H7F8           ' 2040
    Friend Const CATool As Integer = &H7EE
    Friend Const COTool As Integer = &H7F3
    Friend Const CPTool As Integer = &H7F2           ' 2034
    Friend Const CHTool As Integer = &H7F0           ' 2032
    ''' <summary>
    ''' CSTool and CTTool fall outside the C block, using 1069 and 1072 from the low band.
    ''' </summary>
    Friend Const CSTool As Integer = 1069            ' &H42D Centimeter Size Select Tool
    Friend Const CTTool As Integer = 1072
    Friend Const CCTool As Integer = &H7EF           ' 2031
    Friend Const CVTool As Integer = &H7F7           ' 2039
    Friend Const DCTool As Integer = &H802
    Friend Const DSTool As Integer = &H804
    Friend Const DTTool As Integer = &H805
    Friend Const DXTool As Integer = &H806
    Friend Const ERTool As Integer = &H816
    Friend Const FATool As Integer = &H820
    Friend Const FCTool As Integer = &H821
    Friend Const FDTool As Integer = &H822
    Friend Const FHTool As Integer = &H823
    Friend Const FITool As Integer = &H426
    Friend Const FMTool As Integer = &H824
    Friend Const FOTool As Integer = &H826
    Friend Const FPTool As Integer = &H827
    Friend Const FSTool As Integer = &H828
    Friend Const FTTool As Integer = &H82B
    Friend Const FVTool As Integer = &H829
    Friend Const FXTool As Integer = &H82A
    Friend Const GPTool As Integer = &H834
    Friend Const GXTool As Integer = &H835
    ''' <summary>
    ''' &amp;H427 is 1063. Along with GDTool (1077), it comes from the low band rather than the G
    ''' block at 2100–2101.
    ''' </summary>
    Friend Const GRTool As Integer = &H427           ' not in ribbon.rtf -get from INI
    Friend Const GVTool As Integer = 1076
    Friend Const GDTool As Integer = 1077            ' not in ribbon.rtf
    Friend Const INTool As Integer = &H83E
    Friend Const LITool As Integer = &H848
    Friend Const LMTool As Integer = &H84C
    Friend Const LPTool As Integer = &H849
    Friend Const MATool As Integer = &H852
    Friend Const MDTool As Integer = &H853
    Friend Const MITool As Integer = &H855
    Friend Const MOTool As Integer = &H856
    Friend Const MPTool As Integer = &H857
    Friend Const MSTool As Integer = &H858
    Friend Const MTTool As Integer = &H859
    Friend Const MVTool As Integer = &H85B
    ''' <summary>
    ''' &amp;H83F is 2111, next to INTool (2110), not in the M block where MVTool is &amp;H85B =
    ''' 2139.
    ''' </summary>
    Friend Const MV2Tool As Integer = &H83F          ' this is a temp tool...
    Friend Const MXTool As Integer = &H85A
    Friend Const NTTool As Integer = &H866
    Friend Const OPTool As Integer = &H874           ' 2164
    Friend Const OFTool As Integer = &H870
    Friend Const OITool As Integer = &H871
    Friend Const OMTool As Integer = &H872
    Friend Const OOTool As Integer = &H873
    ''' <summary>
    ''' Declared Public, but a member cannot be more accessible than its Friend module, so this
    ''' constant is still limited to the assembly.
    ''' </summary>
    Public Const OVTool As Integer = 1057
    Friend Const POTool As Integer = &H885
    Friend Const PSTool As Integer = &H886
    Friend Const PATool As Integer = &H7D5                 ' 2005
    Friend Const RATool As Integer = &H88E
    ''' <summary>
    ''' Declared Short, unlike its neighbours. It widens implicitly to Integer, so comparing it with
    ''' Integer IDs still works.
    ''' </summary>
    Friend Const RCTool As Short = &H7F9                   ' 2041
    Friend Const RDTool As Integer = &H88F
    Friend Const RETool As Integer = &H890
    Friend Const RLTool As Integer = &H891
    Friend Const ROTool As Integer = &H892
    Friend Const RNTool As Integer = &H893           ' 2195
    Friend Const RUTool As Integer = &H896
    Friend Const SATool As Integer = &H8A2
    Friend Const SBTool As Integer = &H8A3
    Friend Const SCTool As Integer = &H8A4
    Friend Const SETool As Integer = &H8A5
    Friend Const SFTool As Integer = &H8A6
    Friend Const SGTool As Integer = &H8A7
    Friend Const SJTool As Integer = &H8A9
    Friend Const SKTool As Integer = &H8AA
    Friend Const SLTool As Integer = &H8AB
    Friend Const S2Tool As Integer = &H8B7
    Friend Const SMTool As Integer = &H8AC
    Friend Const SOTool As Integer = &H8AD
    Friend Const SPTool As Integer = &H8AE
    Friend Const RSTool As Integer = &H42A
    Friend Const SSTool As Integer = &H8AF
    Friend Const SYTool As Integer = &H8B4
    Friend Const SVTool As Integer = &H8B2
    Friend Const SQTool As Integer = &H8B6
    Friend Const SZTool As Integer = &H8B5
    ''' <summary>
    ''' Declared Long. Assigning it to an Integer is a narrowing conversion, which Option Strict On
    ''' rejects without an explicit CInt.
    ''' </summary>
    Friend Const STTool As Long = &H8B0
    Friend Const TDTool As Integer = &H8C0
    Friend Const TETool As Integer = &H8C1
    Friend Const TEChangeTool As Integer = 1048
    Friend Const TFTool As Integer = 4000                                  'Transformation 'FA0"
    Friend Const TMTool As Integer = &H8C2
    Friend Const TPTool As Integer = &H8C3
    Friend Const TRTool As Integer = &H8C4
    Friend Const TSTool As Integer = 1074
    Friend Const UATool As Integer = &H8D4
    Friend Const UXTool As Integer = 1075
    Friend Const WFTool As Integer = 4002                                  ' "TWIGS/WFP File" &HFA2"
    Friend Const YFTool As Integer = 4001                                                                 '"Pdm file,  "Open a PDM File"
    Friend Const ZATool As Integer = &H8DE           ' 2270
    Friend Const ZITool As Integer = &H8DF           ' 2271
    Friend Const ZOTool As Integer = &H8E0           ' 2272
    Friend Const ZPTool As Integer = &H8E2           ' 2274
    Friend Const ZSTool As Integer = &H8E5           ' 2277
    ''' <summary>
    ''' Listed last, but by value it sits between ZOTool (2272) and ZPTool (2274). Values 2275 and
    ''' 2276 are unassigned.
    ''' </summary>
    Friend Const ZWTool As Integer = &H8E1           ' 2273

End Module
