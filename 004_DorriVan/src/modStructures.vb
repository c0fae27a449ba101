Module modStructures

#Region "Structures"

#Region "Instances"
    ''' <summary>
    ''' Every instance below is a Structure held in a Module, so there is one of each for the whole
    ''' assembly. Structures are value types, so assigning one to a local variable or passing it
    ''' ByVal gives a copy. Changes to that copy never reach the global unless the copy is assigned
    ''' back.
    ''' </summary>
    Friend udtLicensed As NewInstalledModules               'set of structures for Licensing
    Friend udtGlobal As NewGlobalSetting                    'set of structures for program settings
    Friend udtClient As NewClient                           'set of structures for client settings
    Friend udtPrint As NewPrintSettings                     'set of structures for print settings
    Friend udtSetting As NewStyleSetting                    'set of structures for style settings
    Friend udtStyle As NewStyle                             'set of structures for style
    Friend udtStyleText As NewStyleText                     'set of structures for style text
    Friend udtText As NewTextSetting                        'set of structures for text settings
    Friend udtNotes As NewNotes                             'set of structures for note settings
    Friend udtReminders As NewReminders                     'set of structures for reminder settings
    Friend udtDisplay As NewDisplayRes                      'set of structures for screen resolution 
    Friend udtImagePath As NewImagePath ' set of structures for image paths
    ''' <summary>
    ''' As New on a Structure only runs the default zero-fill, so udtMeas starts exactly like the
    ''' instances declared without New: numbers 0, Booleans False, strings Nothing.
    ''' </summary>
    Friend udtMeas As New Measures                          'set of structures for measurements
    ''' <summary>
    ''' Shares the Measures layout with udtMeas. Writing udtBaseMeas = udtMeas copies every field,
    ''' so later edits to either one do not show in the other.
    ''' </summary>
    Friend udtBaseMeas As New Measures                      'set of structures for base chart measurements
    Friend udtLayout As newLayoutDetails                    'set of structures for layout details
    Friend udtOptionalChart As NewOptionalChart             'set of structures for optional chart measurements
    Friend Obj As NewObjectSetting                          'set of structures for objects
    Friend udtAccess As NewAccessorySetting                 'set of structures for accessories
    Friend udtLength As NewLength                           'set of structures for object length
    Friend udtCount As NewStyleCount                        'set of structures for style counts
    Friend udtSumDetails As NewSummaryDetail                'set of structures for style summary
#End Region

#Region "Declarations"

    ''' <summary>
    ''' All flags start False, so every module reads as not installed until it is set. The last flag
    ''' is spelled PMB010, not PMB10, so name lookups must use that spelling.
    ''' </summary>
    Friend Structure NewInstalledModules
        Friend PMB05 As Boolean                 ' Slopers without seam allowances with grading
        Friend PMB06 As Boolean                 ' Fitting adjustments
        Friend PMB07 As Boolean                 ' Slopers with seam allowances without grading
        Friend PMB08 As Boolean                 ' Automated Pattern Design and Layouts
        Friend PMB09 As Boolean                 ' Grading
        Friend PMB010 As Boolean                ' Layouts
    End Structure

    ' This structure contains English names of measurements and the values for those measurements
    Friend Structure Measures
        Friend ChestCir As Double       ' widest part of the chest
        Friend BWidth As Double     ' back width at the shoulder
        Friend NeckCir As Double        ' circumference at the neck
        Friend WaistCir As Double       ' most narrow part of the waist
        Friend HipCir As Double     ' widest part of the hips
        Friend CrotchLength As Double   ' measured from the high hip curve to the floor
        Friend Height As Double     ' entire height from head to floor at heels
        Friend Weight As Double     ' total weight measured in pounds
        Friend BraCupSize As String     ' bust pt. cir. minus underbust cir. (ie C, D, DD, B?)
        Friend Cf As Double     ' measured from the top edge of the bustline to the waist
        Friend FWidth As Double     ' front width at the shoulder (armscye line)
        Friend FSlope As Double     ' shoulder length minus height
        Friend ShLth As Double      ' start at the side neck and measure to the shoulder
        Friend Cb As Double     ' measured from top edge of bustline to the waist
        Friend BSlope As Double     ' shoulder length minus height
        Friend Bicep As Double      ' widest point of the bicep 
        Friend ShWrist As Double        ' shoulder to wrist with a slight bend at the elbow
        Friend BustDepth As Double      ' distance between the center of bust point and the center of under bust cir.
        Friend BustPoint As Double      ' distance between the left and right bust points
        Friend UnderBust As Double      ' circumference around the body where the underbust tape would go
        Friend BustRadius As Double     ' radius of the bustline
        Friend BraBustPt As Double      ' bra bust point
        Friend BraBustCir As Double     ' bra circumference measured across the bra bust apex
        Friend BustCurve As Double      ' depth of bust curve
        Friend BustMound As Double      ' width across front of bodice
        ''' <summary>
        ''' 0 is also the zero-fill value, so an unset ChartType reads as Standard and cannot be
        ''' told apart from a deliberate Standard choice.
        ''' </summary>
        Friend ChartType As Integer     ' 0 = Standard, 1 = Child, 2 = Doll
        Friend Age As String        ' child's age for child/doll charts (ie. 12mos, 3yrs, 5, 12 yr old)
        ''' <summary>
        ''' 0 is also the zero-fill value, so an unset Gender reads as man.
        ''' </summary>
        Friend Gender As Integer        ' 0 = man, 1 = woman, 2 = Boy, 3 = Girl
        ''' <summary>
        ''' This is a String, not a Date, so two values compare as text rather than as calendar
        ''' dates.
        ''' </summary>
        Friend DateEntered As String        ' date the chart was created
        Friend Notes As String      ' background information, comments, special requirements, changes, etc.
        Friend ChartActive As Boolean       ' stores flag boolean for ChartActive
        ''' <summary>
        ''' The Double measurement fields carry no unit of their own, so this field is the only
        ''' record of which system they are in. An unset value reads as inches.
        ''' </summary>
        Friend Units As Integer     ' stores the unit system 0 = inches, 1 = centimeters
        ''' <summary>
        ''' Only 1 and -1 are listed. A freshly zeroed Measures holds 0 here, which is neither side,
        ''' so this has to be assigned before it is used.
        ''' </summary>
        Friend BodySide As Integer      ' 1 =Right Side, -1 = Left Side
        Friend Program As String        ' Program name
        Friend SeatedFigure As Boolean      ' Standing or sitting form
        Friend Photo1 As String     ' Front
        Friend Photo2 As String     ' Side
        Friend Photo3 As String     ' Back
    End Structure

    ''' <summary>
    ''' Each Boolean here has the same name as a Double in Measures, BustDepth through BustRadius.
    ''' Each pair is stored separately, and nothing in these structures keeps a flag and its value
    ''' in agreement.
    ''' </summary>
    Friend Structure MeasCalculations
        Friend BustDepth As Boolean        ' distance between the center of bust point and the center of under bust cir.
        Friend BustPoint As Boolean        ' distance between the left and right bust points
        Friend BraBustPt As Boolean        ' distance between the left and right bra bust point
        Friend BraBustCir As Boolean       ' circumference across bust measured on the bra bust point
        Friend BustMound As Boolean        ' width across the front of the bodice from underarm to underarm
        Friend BustCurve As Boolean        ' depth of the curve at the bust
        Friend BustRadius As Boolean       ' radius of the bustline
    End Structure
#End Region

    ''' <summary>
    ''' This sits outside the Instances region but is also module level, so it is a single global
    ''' like the udt instances.
    ''' </summary>
    Friend Calc As MeasCalculations        ' stores measurement calcuation flags

#Region "Measurement"
    Friend Structure NewAccessorySetting
        Friend Height As Double     ' height
        Friend Length As Double     ' length
        Friend Width As Double      ' width
        Friend Diameter As Double       ' diameter
        Friend Depth As Double      ' Depth
        Friend Circum As Double     ' circumference
        Friend OpenHeight As Double     'height when open
        Friend OpenWidth As Double      'width when open
        Friend bHeight As Boolean       'Height flag
        Friend bLength As Boolean       'Length flag
        Friend bWidth As Boolean        'Width flag
        Friend bDiameter As Boolean     'Diameter flag
        Friend bDepth As Boolean        'Depth flag
        Friend bCircum As Boolean       'Circumference flag
        Friend bOpenHeight As Boolean       'Height when open flag
        Friend bOpenWidth As Boolean        'Width when open flag
        Friend HandleLength As Double       ' stores handle length
    End Structure

#End Region

#Region "Print, Text and Object Setting"


    ' This New structure is for printer settings
    Friend Structure NewPrintSettings
        Friend PrintScale As Integer        ' print scale
        Friend AllToBlack As Boolean        ' flag for all objects output at black or data color
        Friend LineWidth As Integer         ' print thickness in points for screen object thickness
        Friend PrintScaleOn As Boolean      ' flag for showing print scale
        Friend TileSelectOn As Boolean      ' flag for showing page selection
        Friend PieceSelectOn As Boolean     ' flag for showing layer selection
        ''' <summary>
        ''' Declared Short rather than Boolean, so it holds a numeric style value, not just on or
        ''' off.
        ''' </summary>
        Friend PrintMarkStyle As Short      ' flag for printing marks when output
        Friend PrintSetup As Boolean        ' flag for showing printer setup
        Friend PrintMarks As Boolean        ' flag for showing mark selection
    End Structure

    Friend Structure NewDisplayRes
        ''' <summary>
        ''' Both dimensions are 0 until they are assigned.
        ''' </summary>
        Friend Width As Integer         ' stores the users screen resolution-determines pagescroll
        Friend Height As Integer
    End Structure

    Friend Structure NewOptionalChart
        ''' <summary>
        ''' ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth and SideseamFloor are
        ''' Integer, so they hold whole units only. ElbowLength, WristLength and the other Double
        ''' fields keep fractions.
        ''' </summary>
        Friend ShortLength As Integer       ' length of short pattern
        Friend KneeLength As Integer
        Friend FloorLength As Integer
        Friend InseamLength As Integer
        Friend ElbowLength As Double
        Friend WristLength As Double
        Friend KneeDepth As Integer
        ''' <summary>
        ''' This is a separate field from Measures.UnderBust, so writing one leaves the other
        ''' unchanged.
        ''' </summary>
        Friend UnderBust As Double
        ''' <summary>
        ''' DartPtVert and DartPtHorz here are separate from the fields of the same names in
        ''' NewStyleSetting, and nothing links the two pairs.
        ''' </summary>
        Friend DartPtVert As Double
        Friend DartPtHorz As Double
        Friend HighHipCir As Double
        Friend SideseamFloor As Integer
        ''' <summary>
        ''' Meas, MeasText and DMeasText with the same number hold the value, title and description
        ''' of one optional measurement. There are ten slots, numbered 1 to 10.
        ''' </summary>
        Friend Meas1 As Double      ' optional measurement value
        Friend Meas2 As Double      ' optional measurement value
        Friend Meas3 As Double      ' optional measurement value
        Friend Meas4 As Double      ' optional measurement value
        Friend Meas5 As Double      ' optional measurement value
        Friend Meas6 As Double      ' optional measurement value
        Friend Meas7 As Double      ' optional measurement value
        Friend Meas8 As Double      ' optional measurement value
        Friend Meas9 As Double      ' optional measurement value
        Friend Meas10 As Double     ' optional measurement value
        Friend MeasText1 As String      ' optional measurement title
        Friend MeasText2 As String      ' optional measurement title
        Friend MeasText3 As String      ' optional measurement title
        Friend MeasText4 As String      ' optional measurement title
        Friend MeasText5 As String      ' optional measurement title
        Friend MeasText6 As String      ' optional measurement title
        Friend MeasText7 As String      ' optional measurement title
        Friend MeasText8 As String      ' optional measurement title
        Friend MeasText9 As String      ' optional measurement title
        Friend MeasText10 As String     ' optional measurement title
        Friend DMeasText1 As String     ' optional measurement description
        Friend DMeasText2 As String     ' optional measurement description
        Friend DMeasText3 As String     ' optional measurement description
        Friend DMeasText4 As String     ' optional measurement description
        Friend DMeasText5 As String     ' optional measurement description
        Friend DMeasText6 As String     ' optional measurement description
        Friend DMeasText7 As String     ' optional measurement description
        Friend DMeasText8 As String     ' optional measurement description
        Friend DMeasText9 As String     ' optional measurement description
        Friend DMeasText10 As String        ' optional measurement description
    End Structure

    Friend Structure newLayoutDetails
        Friend LayoutName As String
        ''' <summary>
        ''' Nothing in the structure ties LayoutCount to the length of Layouts, so code that changes
        ''' one has to update the other itself.
        ''' </summary>
        Friend LayoutCount As Integer
        Friend sSpread As String
        Friend FabricDesc As String         ' fabric description
        Friend Swatch As String         ' swatch string
        Friend SpreadType As Integer        ' flag for one or two widths
        ''' <summary>
        ''' Fabric width for the layout, separate from the FWidth body measurement in Measures.
        ''' </summary>
        Friend FWidth As Double         ' fabric width
        Friend FLength As Double        ' fabric length
        Friend TopSelvage As Double         ' top selvage
        Friend BottomSelvage As Double
        ''' <summary>
        ''' The array is a reference inside a value type. Copying a newLayoutDetails copies only
        ''' that reference, so both copies share the same elements. Layouts stays Nothing until it
        ''' is created with ReDim or New, and indexing it before then throws NullReferenceException.
        ''' </summary>
        Friend Layouts() As String
    End Structure

    Friend Structure NewImagePath
        Friend GuideSheets As String        ' guidesheets
        Friend GuideSteps As String     ' guide steps
        Friend ChartPhotos As String        ' chart photos
        Friend WildStyle As String      ' wild style
        Friend Layouts As String        ' layouts
        Friend Temp As String
    End Structure

    Friend Structure NewTextSetting
        Friend TextHeight As Double
        Friend TextAngle As Double
        Friend FontName As String
        ''' <summary>
        ''' The zero-filled value is Color.Empty, whose ARGB value is 0 (fully transparent), not
        ''' Color.Black. Check IsEmpty before treating it as a real color.
        ''' </summary>
        Friend TextColor As Color
        Friend DimTextHeight As Double
        Friend PrintText As Boolean     ' flag for printing text
    End Structure

    Friend Structure NewObjectSetting
        Friend Layer As Integer
        ''' <summary>
        ''' The same zero-fill rule applies as for TextColor: an unset Color is Color.Empty, not
        ''' black.
        ''' </summary>
        Friend Color As Color
        ''' <summary>
        ''' Zero-fill gives a solid line.
        ''' </summary>
        Friend Style As Integer 'Line Style:  0 = Solid line, 1 = dashes, 2 = dots
        Friend Width As Integer
        Friend Type As Integer 'Type of line at start and end of line/curve/circle
    End Structure

    Friend Structure NewLength
        Friend Length1 As Double
        Friend Length2 As Double
        Friend Length3 As Double
        Friend Length4 As Double
        Friend Length5 As Double
        Friend Length6 As Double
        Friend Length7 As Double
        Friend Length8 As Double
        Friend Length9 As Double
        Friend Length10 As Double
        Friend Width1 As Double
        Friend Width2 As Double
    End Structure

    Friend Structure NewNotes
        ''' <summary>
        ''' Note, DNote and NoteText are numbered 1 to 10 in parallel.
        ''' </summary>
        Friend Note1 As String
        Friend Note2 As String
        Friend Note3 As String
        Friend Note4 As String
        Friend Note5 As String
        Friend Note6 As String
        Friend Note7 As String
        Friend Note8 As String
        Friend Note9 As String
        Friend Note10 As String
        Friend DNote1 As String
        Friend DNote2 As String
        Friend DNote3 As String
        Friend DNote4 As String
        Friend DNote5 As String
        Friend DNote6 As String
        Friend DNote7 As String
        Friend DNote8 As String
        Friend DNote9 As String
        Friend DNote10 As String
        Friend NoteText1 As String
        Friend NoteText2 As String
        Friend NoteText3 As String
        Friend NoteText4 As String
        Friend NoteText5 As String
        Friend NoteText6 As String
        Friend NoteText7 As String
        Friend NoteText8 As String
        Friend NoteText9 As String
        Friend NoteText10 As String
        Friend GeneralNotes As String
        Friend CustomNotes As Boolean
    End Structure
#End Region

#Region "Global, Client and Reminder Settings"
    ' This structure is for the program's user settings
    Friend Structure NewGlobalSetting
        ' Application
        Friend Program As String            ' program name 
        Friend ProgramTitle As String           ' full program title
        Friend SkinName As String           ' skin name
        Friend Language As String           ' language setting
        Friend LastUpdate As String         ' last update date
        Friend ProgramFlag As Integer           ' flag for progam type
        Friend ProgramShortName As String       ' used in titlebar
        Friend ProgramExt As String         ' program extension
        Friend Assembly As String           ' program assembly name
        ' Client
        Friend Name As String               ' user name of the license  
        Friend Telephone As String          ' user phone
        Friend Email As String              ' user email
        ' License
        Friend ComputerID As Integer            ' computer serial number
        Friend LicenseID As Integer         ' customer number
        Friend LicensePW As String          ' license password
        Friend SessionCode As String        ' disposable password
        Friend Upgraded As Boolean          ' flag for upgraded version
        ' Program settings
        Friend iUnits As Integer            ' integer units
        ''' <summary>
        ''' dUnits, iUnits, sUnits and sUnitsAbr are separate fields, and nothing in this structure
        ''' keeps them in agreement.
        ''' </summary>
        Friend dUnits As Double             ' unit of measure (10 or 1....)
        Friend sYdUnits As String           ' number of yards per unit (each)
        Friend sUnits As String             ' units (inches or cm)
        Friend sUnitsAbr As String          ' units abbreviation (" or cm)
        Friend WindowState As Integer           ' current window state
        Friend ShowAllCharts As Boolean         ' show all charts in dialog
        Friend ShowAllStyles As Boolean         ' show all styles in dialog
        Friend UngroupOnOpenFlag As Boolean     ' flag to ungroup the style on open
        Friend RotateFlag As Boolean        ' flag to rotate the figure on save
        Friend OpenFitDefaultsFlag As Boolean       ' flag to set fit defaults when opening a style file
        Friend OptionalDataFlag As Boolean      ' flag to call OptionalData window on save
        Friend LastOpenPath As String           ' last path used for opening
        Friend LastSavePath As String           ' last path used for saving
        Friend LastSavedGarmentType As Integer      ' last garment type created by user
        Friend Borders As Boolean           ' document borders or margins
        Friend InterfaceStyle As Integer        ' interface style
        Friend BackUpPath As String         ' backup location
        Friend RoundUnits As Integer        ' select round units
        Friend OpenStyleName As String          ' current style name
        Friend PrintSquare As Boolean           ' Flag for printing a square
        Friend OpenPE As Boolean                ' flag to call Pattern Editor when open
        Friend OpenYC As Boolean                ' flag to call Yard Chart on open
        Friend IsLayout As Boolean              ' flag to open Layout window on opening
        Friend ShowSloper As Boolean            ' flag to call pattern blocks on open
        Friend OpenExpand As Boolean            ' flag for navbar open
        Friend SaveExpand As Boolean            ' flag for navbar save
        Friend HomeNavExpand As Boolean         ' flag for navbar home
        Friend LabelDefaults As Boolean         ' flag for default labeling
        Friend MeasLabelDefaults As Boolean         ' flag for default measurement labeling
        Friend LaunchInstance As Boolean            ' flag to launch another instance
        Friend UpdateCollections As Boolean         ' flag to update collections
        Friend NumCollections As Integer            ' total number of collections
        ''' <summary>
        ''' Size and Point are integer types from System.Drawing. A zeroed record gives a 0 by 0
        ''' size at the screen origin, so these have to be filled in before a form is placed from
        ''' them.
        ''' </summary>
        Friend formMainSize As Size             ' form size
        Friend formMainPt As Point              ' form point
        Friend formHelpSize As Size         ' form size
        Friend formHelpPt As Point          ' form point
        Friend formTextPt As Point          ' form point
        Friend formDockerPt As Point            ' form point
        Friend formTapeMeasPt As Point          ' form point
        Friend ShowSuperTips As Boolean          ' show new or old style supertips
        Friend ResetPEToolbar As Boolean        ' reset PE toolbar
        Friend TouchMode As Boolean             ' touch mode
    End Structure
    ' This structure is for the Client Setting
    Friend Structure NewClient
        Friend DateEntered As String            ' date brought in
        Friend CompanyName As String            ' company name
        Friend FirstName As String
        Friend LastName As String
        Friend Title As String          ' job title (ie. Owner, teacher)
        Friend Address1 As String           ' first address line
        Friend Address2 As String           ' second address line
        Friend City As String               ' city
        ''' <summary>
        ''' Kept as a String so postal codes keep leading zeros and letters. Telephone and Fax are
        ''' Strings for the same reason.
        ''' </summary>
        Friend Zip As String                ' zip.postal code
        Friend State As String              ' state, province
        Friend Country As String            ' us or country of registration
        Friend Telephone As String          ' telephone number
        Friend Fax As String                ' fax number
        Friend Email As String              ' email address
        Friend URL As String                ' web address
        Friend Notes As String              ' background information, comments, special requirements, changes, etc.
        Friend Photo As String          ' client's photo
        ''' <summary>
        ''' Separate from Measures.ChartActive, so setting one flag does not set the other.
        ''' </summary>
        Friend ChartActive As Boolean           ' stores flag boolean for ChartActive
    End Structure

    ' This structure is for the Reminder settings
    Friend Structure NewReminders
        Friend SaveFiles As Boolean         ' flag to save files
        Friend ReviewSummary As Boolean         ' flag to review summary
        Friend PrintNoSeams As Boolean      ' flag to print without seam allowances
        Friend ReviewGuideSheet As Boolean      ' flag to review guidesheet
        Friend AddNotes As Boolean          ' flag to add notes
        Friend PrintMarks As Boolean        ' flag to check marks
        Friend CheckUpdate As Boolean       ' flag to check updates
        Friend PrintPDF As Boolean          ' flag to print PDF
        Friend SetFitDefaults As Boolean        ' flag to set fitting defaults on new style
        Friend TakeMeas As Boolean          ' flag to take measurements
        Friend NewCollections As Boolean        ' flag to check new collections
        ''' <summary>
        ''' RemOn, RemShow and RemText with the same number make up one reminder slot. This
        ''' structure has five slots, 1 to 5.
        ''' </summary>
        Friend RemOn1 As Boolean            ' flag to turn reminder notice on
        Friend RemOn2 As Boolean
        Friend RemOn3 As Boolean
        Friend RemOn4 As Boolean
        Friend RemOn5 As Boolean
        Friend RemShow1 As Integer          ' which reminder to show
        Friend RemShow2 As Integer
        Friend RemShow3 As Integer
        Friend RemShow4 As Integer
        Friend RemShow5 As Integer
        Friend RemText1 As String           ' text for reminder
        Friend RemText2 As String
        Friend RemText3 As String
        Friend RemText4 As String
        Friend RemText5 As String
        Friend Reminder As Integer          ' reminder number
    End Structure
#End Region

#Region "Style Structures"

    ' This structure is the setting that stores the measurement for a style sloper
    Friend Structure NewStyleSetting
        Friend SeamAll As Double            ' all sides around 
        Friend FacingWidth As Double        ' current facing width
        Friend HemWidth As Double           ' stores value for hem width
        Friend ChestEase As Double          ' inches added to the bodice
        Friend WaistEase As Double          ' inches added to the waist
        Friend HipEase As Double            ' inches added to the hip
        Friend CrotchEase As Double         ' inches added to the crotch
        ''' <summary>
        ''' This is Integer, unlike SkirtFinLength, so it and the other Integer FinLength fields
        ''' hold whole units only. A Double stored here through CInt rounds half to even, so 24.5
        ''' becomes 24 and 25.5 becomes 26.
        ''' </summary>
        Friend FinLength As Integer         ' height of the sloper
        Friend SheathFinLength As Integer           ' length of the sheath sloper
        Friend PantsFinLength As Integer        ' length of the pant sloper
        Friend SkirtFinLength As Double         ' length of the skirt sloper
        Friend ShirtFinLength As Integer        ' length of the shirt sloper
        Friend ShoulderHeight As Double        ' height of the shoulder sloper
        Friend ShoulderLength As Double        ' length of the shoulder sloper
        Friend ShoulderPoint As Double        ' increment value multiplied to the shoulder length, ex. 2.5" horizontal increased per inch
        Friend FShoulderPoint As Double        ' increment value multiplied to the shoulder length, ex. 2.5" horizontal increased per inch
        Friend BShoulderPoint As Double        ' increment value multiplied to the shoulder length, ex. 2.5" horizontal increased per inch
        Friend FYokeDepth As Double        ' vertical depth of the top yoke
        Friend BYokeDepth As Double        ' vertical depth of the top yoke
        Friend YokeGathers As Double         ' amount of fullness added to the yokes
        Friend LYokeDepth As Double         ' vertical depth of the bottom yoke
        Friend CollarBandWidth As Double     ' vertical length of the collar band
        Friend CollarBandHeight As Double     ' height of the collarband
        Friend CollarSpread As Double        ' horizontal width of the collar when laid flat
        Friend CollarPoint As Double        ' height of the collar's front edge
        Friend CollarWidth As Double        ' collar width from neckline to tip
        Friend NotchDepth As Double         ' vertical distance from corner of notch to bustline
        Friend NotchAngle As Double         ' angle of the notch collar front
        Friend NotchWidth As Double         ' width of the collar
        Friend PeakDepth As Double          ' vertical distance at the corner of a peaked lapel to the bustline
        Friend LapelWidth As Double         ' width of the lapel
        Friend LapelAngle As Double         ' angle of the front edge of the lapel
        Friend NotchPoint As Double         ' location of the peak
        Friend Armdrop As Double            ' user setting for setting armdrop to sdi or seam
        ''' <summary>
        ''' Armdrop and ArmDropSetting are two separate fields, so writing one leaves the other
        ''' unchanged.
        ''' </summary>
        Friend ArmDropSetting As Double     ' user setting for setting armdrop to sdi or seam
        Friend SleeveGathers As Double      ' fullness added to the sleeve
        Friend SleeveHemCir As Double       ' sleeve hem seam circumference
        Friend SleeveLength As Double          ' length from armhole to hem
        Friend SleeveCapHeight As Double      ' length of the sleeve cap
        Friend SleeveHemWidth As Double      ' width of the sleeve hem
        Friend SleeveElbowCir As Double     ' sleeve elbow circumference
        Friend SleeveElbowDepth As Double   ' vertical distance from armhole to elbow
        Friend SleevePleatWidth As Double   ' width of the inset pleat
        Friend SleeveCapEase As Double      ' amount of ease added to the sleevecap
        Friend SleeveFlare As Integer       ' number of tiers to flare
        Friend SleeveCuffWidth As Double     ' vertical width of the sleeve cuff
        Friend SleeveCuffLength As Double    ' horizontal length of the sleeve cuff
        Friend DartPtVert As Double         ' height  of dart point vertically on the bustline relative to SE measurement
        Friend DartPtHorz As Double         ' distance  of dart point horizontally on the bustline relative to armhole placement
        Friend FDartPosition As Double      ' bust dart location (bust pt or underbust cir.)
        Friend BDartPosition As Double      ' bust dart location (bust pt or underbust cir.)
        Friend FTorsoDartPosition As Double      ' bust dart location (bust pt or underbust cir.)
        Friend BTorsoDartPosition As Double      ' bust dart location (bust pt or underbust cir.)
        Friend LFDartLength As Double       ' vertical distance from waist to bust dart point for front
        Friend LBDartLength As Double       ' vertical distance from waist to bust dart point for back
        Friend UFDartLength As Double       ' vertical distance from armhole to bust dart point for front
        Friend UBDartLength As Double       ' vertical distance from armhole to bust dart point for back
        Friend ShoulderDartPos As Double    ' Length from armhole to shoulder dart point
        Friend BShoulderDartLength As Double    ' Length of the back shoulder dart
        Friend DartOverride As Double       ' amount Dart end point is above the dart point
        Friend BustCupAdj As Double         ' bust cup adjustment
        Friend DartWidth As Double          ' dart width
        Friend SideDartPos As Double        ' Length from side to side bust dart point 
        Friend CrotchWidth As Double        ' width in inches of the crotch area
        Friend SideArmPoint As Double       ' length from center to point of the side at the armhole
        Friend SideWaistPoint As Double     ' length from center to point of the side at the waistline
        Friend SideHipPoint As Double       ' length from center to point of the side at the hip
        Friend SSMove As Double             ' amount the side seam is moved
        Friend SsDrop As Double             ' amount each line is dropped
        Friend CfDrop As Double             ' amount each line is dropped
        Friend CbDrop As Double             ' amount each line is dropped
        Friend FChestWidth As Double        ' length from center front across the chest
        Friend FChestLevel As Double        ' horizontal line where front chest width is plotted horizontally
        Friend BChestWidth As Double        ' length from center back across the back
        Friend BChestLevel As Double        ' horizontal line where Back chest width is plotted horizontally
        Friend FNeckDepth As Double         ' depth of the center front neckline at the center front
        Friend BNeckDepth As Double         ' depth of the center back neckline at the center back
        Friend NeckWidth As Double          ' length from center to point of the side at the neck
        Friend NeckPoint As Double         ' length from center to point of the side at the neck
        Friend FNeckSplit As Double         ' length from center front neck circumference to shoulder point
        Friend BNeckSplit As Double         ' length from center back neck circumference to shoulder point
        ''' <summary>
        ''' NeckSplit is separate from BNeckSplit and FNeckSplit, so each must be written on its
        ''' own.
        ''' </summary>
        Friend NeckSplit As Double         ' length from center back neck circumference to shoulder point
        Friend FNeckHeight As Double       ' front neck height
        Friend BNeckHeight As Double       ' back neck height
        Friend FNeckWidth As Double        ' front neck width
        Friend BNeckWidth As Double        ' back neck width
        Friend FNeckPoint As Double        ' front neck point
        Friend BNeckPoint As Double        ' back neck point
        Friend FCrotchExt As Double         ' user setting for Front Crotch Extension measurement
        Friend BCrotchExt As Double         ' user setting for Back Crotch Extension measurement
        Friend FCrotchHeight As Double       ' front crotch height
        Friend FCrotchWidth As Double         ' front crotch width
        Friend BCrotchHeight As Double       ' back crotch height
        Friend BCrotchWidth As Double         ' back crotch width
        Friend PantCuffWidth As Double         ' cuff width
        ''' <summary>
        ''' Whole inches only. A circumference of 15.75 stored through CInt becomes 16, and 14.5
        ''' becomes 14.
        ''' </summary>
        Friend PantHemCir As Integer         ' pant hem circumference in inches
        Friend KneeCir As Double         ' knee circumference
        Friend PantPanelWidth As Integer
        Friend PantFlare As Integer         ' amount to increase pant hemline
        Friend KneeDepth As Double         ' proportion of Length where knee is primary affects position of Knee line
        Friend ShortsInseamLength As Double         ' Inseam length of short pattern
        Friend PantHemMove As Double         ' adjust for hemline
        Friend SkirtGathers As Double         ' amount of fullness added to skirt
        Friend SkirtYokeDepth As Double         ' depth of the skirt yoke
        Friend HemFlare As Integer         ' number of flares added to the hemline
        Friend FlareDepth As Integer          ' distance between each flare in inches
        Friend CfExtension As Double           ' amount to lengthen the center front
        Friend CbExtension As Double          ' amount to lengthen the center back
        Friend WaistbandWidth As Double         ' height of the waist band
        Friend HipDepth As Double          ' distance from waistline to center of the hips
        Friend PleatWidth As Double          ' length and width, not depth, so it describes whether the pleat cuts across grain or parallel
        ''' <summary>
        ''' SkirtPleatWidth and PleatWidth are separate fields, so setting one does not set the
        ''' other.
        ''' </summary>
        Friend SkirtPleatWidth As Double          ' length and width, not depth, so it describes whether the pleat cuts across grain or parallel
        Friend KickPleatHeight As Double         ' Height of kick pleat
        Friend BeltWidth As Double
        Friend HipShape As Double
        Friend LowWaist As Double
        Friend ZipperType As Integer
        Friend StrapWidth As Double
        Friend RuffleLength As Double
        Friend RuffleWidth As Double
        Friend RuffleGathers As Double
        Friend GodetHeight As Double         ' height of a godet
        Friend GodetWidth As Double         ' width of a godet
        Friend FrontHemDepth As Integer
        Friend BackHemDepth As Integer
        Friend TrainLength As Integer
        Friend CfLength As Double          ' Horizontal length from the center front fold to the cut
        Friend CfWaistDepth As Double          ' vertical distance of the waist going down in relation to the CF Bustline
        Friend CbWaistDepth As Double          ' vertical distance of the waist going down in relation to the CB bustline
        Friend ButtonWidth As Double          ' Width of the button stand
        Friend Blousing As Integer         ' amount to blouse the bodice over the waist extension
        Friend RaiseWaist As Double          ' amount to raise the waistline
        Friend TummyAdj As Double          ' tummy adjustment
        Friend BodiceGathers As Double          ' amount of fullness added to bodice
        Friend TorsoCir As Double          ' torso circumference
        Friend CasingWidth As Double          ' width
        Friend FootLength As Double          ' Length of footie
        Friend PktDepth As Double          ' vertical distance from the front crotch to the top of front hip (not hip curve, but top) in inches
        Friend PktOpen As Double          ' horizontal distance from CF to the opening for hand of front side seam pocket
        Friend BagDepth As Double          ' length from pocket opening to bottom
        Friend LPocketHeight As Double  ' height of large pocket
        Friend LPocketWidth As Double   ' width of large pocket
        Friend UPocketHeight As Double   ' height of upper pocket
        Friend UPocketWidth As Double   ' width of upper pocket
        Friend UFLapHeight As Double    ' height of upper flap
        Friend UFlapWidth As Double     ' width of upper flap
        ''' <summary>
        ''' The eight numbered pocket height and width pairs use the same numbering, 1 to 8, as
        ''' Pocket1 to Pocket8 in NewStyle.
        ''' </summary>
        Friend PktHeight1 As Double     ' Height of first pocket
        Friend PktWidth1 As Double      ' Width of first pocket
        Friend PktHeight2 As Double     ' Height of second pocket
        Friend PktWidth2 As Double      ' Width of second pocket
        Friend PktHeight3 As Double     ' Height of third pocket
        Friend PktWidth3 As Double      ' Width of third pocket
        Friend PktHeight4 As Double     ' Height of fourth pocket
        Friend PktWidth4 As Double      ' Width of fourth pocket
        Friend PktHeight5 As Double     ' Height of fifth pocket
        Friend PktWidth5 As Double      ' Width of fifth pocket
        Friend PktHeight6 As Double     ' Height of sixth pocket
        Friend PktWidth6 As Double      ' Width of sixth pocket
        Friend PktHeight7 As Double     ' Height of seventh pocket
        Friend PktWidth7 As Double      ' Width of seventh pocket
        Friend PktHeight8 As Double     ' Height of eighth pocket
        Friend PktWidth8 As Double      ' Width of eighth pocket
        Friend BraHeight As Double      ' Height of bra's cup
        Friend BraCfWidth As Double     ' intake cfused for bra shaping patterns with straps
        Friend BraCfHeight As Double    ' intake height used for bra end bust developments
        Friend BraCbHeight As Double     ' height of cbof the bra
        Friend BraBand As Double        ' vertical length of the band
        Friend BraUnderarmHeight As Double      ' vertical length above the waist for front strap loop
        Friend FStrapOffset As Double       ' distance in which the straps are set apart
        Friend BStrapOffset As Double       ' distance in which the straps are set apart
        Friend FStrapLength As Double       ' length from the bust point to the bottom edge of the strap
        Friend BStrapLength As Double       ' length from the bust point to the bottom edge of the strap
        ''' <summary>
        ''' The five BraStretchType fields and the five BraStretchReduction fields share the
        ''' trailing digits 0 to 4. The type fields are Integer codes, while the reductions are
        ''' Double.
        ''' </summary>
        Friend BraStretchType0 As Integer       ' percent of stretch fabric is required to achieve the desired result
        Friend BraStretchType1 As Integer       ' percent of stretch fabric is required to achieve the desired result
        Friend BraStretchType2 As Integer       ' percent of stretch fabric is required to achieve the desired result
        Friend BraStretchType3 As Integer       ' percent of stretch fabric is required to achieve the desired result
        Friend BraStretchType4 As Integer       ' percent of stretch fabric is required to achieve the desired result
        Friend StretchReduction As Double       ' plotted foundation reductions due to the fabric stretch factor
        Friend FourWayStretchReduction As Double    ' 4-way stretch factor
        Friend PantyStretchReduction As Double      ' plotted foundation reductions due to the fabric stretch factor
        ''' <summary>
        ''' StretchType and PantyStretchType are Integer codes, held apart from the Double reduction
        ''' fields of the same family.
        ''' </summary>
        Friend StretchType As Integer       ' stretch factor or amount of stretch
        Friend PantyStretchType As Integer      ' stretch factor or amount of stretch
        Friend BraStretchReduction0 As Double      ' plotted foundation reductions due to the fabric stretch factor
        Friend BraStretchReduction1 As Double      ' plotted foundation reductions due to the fabric stretch factor
        Friend BraStretchReduction2 As Double      ' plotted foundation reductions due to the fabric stretch factor
        Friend BraStretchReduction3 As Double      ' plotted foundation reductions due to the fabric stretch factor
        Friend BraStretchReduction4 As Double      ' plotted foundation reductions due to the fabric stretch factor
    End Structure

    ''' <summary>
    ''' Integer style choices here are stored as numeric codes, and the codes are listed only in
    ''' some field comments. For each such field the first listed code is 0, which is also what an
    ''' unset record holds.
    ''' </summary>
    Friend Structure NewStyle
        Friend StyleName As String ' Stylename of the current garment
        ''' <summary>
        ''' This is a String like the other DateEntered fields, so sorting by it orders by
        ''' characters, not by date.
        ''' </summary>
        Friend DateEntered As String            ' date style was created
        ''' <summary>
        ''' An unset GarmentType reads as 0, the bodice. Every Integer style code in this structure
        ''' defaults to 0 in the same way, which is the first listed option wherever codes are
        ''' given.
        ''' </summary>
        Friend GarmentType As Integer           ' 0 = bodice,  1 = skirt, 2 = 1/2 slip, 3 = Dress, 4 = pants, 5 = overskirt & pants, 6 = Sleeve with split line
        Friend sGarmentType As String          ' string form of the garment type
        Friend StyleActive As Boolean           ' stores flag boolean for StyleActive
        Friend Description As String            ' general description
        Friend ShortDesc As String          ' brief title
        Friend WildStyle As Boolean         ' flag for wild patterns (fantasy)
        Friend LayoutSaved As Boolean       ' flag for saved layouts
        Friend Program As String            ' origination
        Friend Gender As Integer            ' gender
        Friend Notes As String              ' notes
        Friend FrontView As String          ' front view photo
        Friend SideView As String           ' side view photo
        Friend BackView As String           ' back view photo
        Friend StylePic As String           ' under construction photo
        Friend UStyle As Integer            ' upper bodice style
        Friend LStyle As Integer            ' lower skirt or pants style
        Friend ULength As Integer           ' upper length style
        Friend LWaist As Integer            ' lower waistline style
        Friend FNeckline As Integer             ' front neckline style : 0 = Round 1; Vneck 2: Square 3:Decolletage 4: Scoop
        Friend BNeckline As Integer             ' back neckline style: 0 = Round 1, shallow Vneck 2: Square 3:Decolletage 4: Scoop
        Friend UClosure As Integer              ' upper closure style: 0 = Dart, 1 = Exposed Zip, 2 = Lapped Zipper, 3 = button
        Friend BClosure As Integer              ' Back closure style: 0 = Dart, 1 = Exposed Zip, 2 = Lapped Zipper, 3 = button
        Friend LClosure As Integer              ' lower closure style 
        Friend FDarts As Integer                ' front dart
        Friend FBustDartLength As Integer       ' front bust dart length option
        Friend BDarts As Integer                ' back dart
        Friend LDarts As Integer                ' lower dart
        Friend NumFTorsoDarts As Integer        ' number of front torso darts 
        Friend NumBTorsoDarts As Integer        ' number of back torso darts 
        Friend NumFWaistDarts As Integer        ' number of front waist darts
        Friend NumBWaistDarts As Integer        ' number of back waist darts
        Friend FWaistStyle As Integer           ' front waistline line style 
        Friend BWaistStyle As Integer           ' back waistline line style 
        Friend UYoke As Integer         ' upper yoke style
        Friend LYoke As Integer         ' lower yoke style
        Friend YokeSeam As Integer          ' yoke to bodice seam
        Friend YokeStyle As Integer         ' yoke style
        Friend FYoke As Boolean
        Friend BYoke As Boolean
        Friend CollarStyleLine As Integer       ' collar style line
        Friend CollarStyle As Integer           ' collar style
        Friend CollarRollType As Integer            ' collar roll type
        Friend ShawlType As Integer         ' shawl collar type
        Friend NotchShape As Integer        ' notch shape 0 = point, 1 = square
        Friend LapelStyle As Integer' lapel style
        Friend LapelShape As Integer' lapel shape
        Friend Lining As Integer            ' lining
        Friend CollarBand As Boolean            ' collar band
        Friend SleeveStyle As Integer           ' sleeve style
        Friend SleeveCuff As Integer            ' sleeve cuff
        Friend SleevePlacket As Integer
        Friend SleeveHemShape As Integer        ' sleeve hemline shape
        Friend SleeveGodetStyle As Integer      ' sleeve godet
        Friend SleevePleat As Integer           ' sleeve  pleat
        Friend SleeveSeam As Integer            ' sleeve location  0 = sleeve over the shoulder, 1 = sleeve under shoulder
        Friend SleeveDetachable As Boolean      ' detachable sleeve case or fabric foundation
        Friend SleeveTreatment As Integer       ' sleeve style line
        Friend RaglanStyle As Integer ' raglan
        Friend ArmholeType As Integer
        Friend PeplumStyle As Integer           ' peplum style 0 = Bodice, peplum pieces,  1 = skirt
        Friend KimonoStyle As Integer           ' Kimono sleeve style (overarm, round sleeve)
        Friend PantDartStyle As Integer         ' Pant dart style practical, decorative
        Friend SkirtWrapShape As Integer ' skirt shapes: wrap
        Friend MidriffStyle As Integer      ' length for dress Midriff and girls style
        Friend CbBackStyle As Integer   ' back style for lower sheath skirt or panels 
        Friend InsetPleats As Integer   ' inset pleat
        Friend NumGores As Integer      ' number of gores
        Friend NumTiers As Integer
        Friend NumPleats As Integer
        Friend SkirtFlounce As Integer
        Friend TrimType As Integer
        Friend StrapStyle As Integer
        Friend CasingStyle As Integer
        Friend CircleType As Integer            ' circle type
        Friend WaistFit As Integer          ' Waistline fit
        Friend HemlineSweep As Integer          ' hem shape
        Friend HemlineTreatment As Integer      ' hem shape  integer
        Friend HemShape As Integer          ' hem shape
        Friend GodetStyle As Integer
        Friend FWaistPleats As Boolean
        Friend BWaistPleats As Boolean
        Friend BeltedFront As Boolean
        Friend BeltedBack As Boolean
        Friend CFBoxPleat As Boolean
        Friend CbBoxPleat As Boolean
        Friend SsBoxPleat As Boolean
        Friend FKickPleat As Boolean
        Friend BKickPleat As Boolean
        Friend BeltLoops As Boolean
        Friend SkortPanel As Boolean
        Friend LPocket As Integer
        Friend Pocket1 As Integer
        Friend Pocket2 As Integer
        Friend Pocket3 As Integer
        Friend Pocket4 As Integer
        Friend Pocket5 As Integer
        Friend Pocket6 As Integer
        Friend Pocket7 As Integer
        Friend Pocket8 As Integer
        Friend TrainStyle As Integer            ' train
        Friend TrainWaist As Integer            ' drape waistline style 
        Friend TrainHemline As Integer          ' train hemline
        Friend CrotchCut As Integer         ' pant crotch
        Friend PantLegStyle As Integer      ' pant leg style
        Friend WildCut As Boolean           ' wild Cut
        Friend PantsHemline As Integer          ' pant hemline
        Friend LeotardLegStyle As Integer       ' leotard leg style
        Friend Silhouette As Integer         ' silhouette
        Friend TopLenOption As Integer          ' Top and bodice punch length lookup table
        Friend SkirtLenOption As Integer        ' Skirt length lookup table
        Friend SheathLenOption As Integer       ' Sheath length lookup table
        Friend PantLenOption As Integer             ' Pant length lookup table
        Friend SleeveLenOption As Integer       ' Sleeve punch length lookup table
        Friend CorsetTabs As Integer        ' Corset tabs
        Friend FDartShape As Integer            ' front dart shape
        Friend BDartShape As Integer            ' back dart shape
        Friend DolmanSleeveStyle As Integer     ' Dolman sleeve shapes
        Friend LacingAdj As Boolean         ' Lacing adjustment shapes
        Friend NeckFinish As Integer        ' Neck finish integer used for style descriptions
        Friend InsetPanel As Integer        ' Inset panel integer used for style descriptions
        Friend Ruching As Boolean           ' ruching flag
        Friend GloveStyle As Integer        ' glove  integer used for style descriptions
        Friend Casing As Boolean            ' casing flag
        Friend LappedShoulder As Boolean        ' Camisole lapped shoulder flag
        Friend Footies As Boolean           ' footies option
        Friend SnapCrotch As Boolean        ' Crotch shape
        Friend NursingStyle As Boolean      ' Nursing Style
        Friend BraCupCut As Integer             'Cup cut for bras. (Cut on Bias or Grain)
        Friend BraNumCupSeams As Integer        'Number of cup seams
        Friend BraLowerBand As Integer      'Lower band flag. (Overlock means that offsets are at CF/CB. Drop-Drop means that they are about Long/short
        Friend Mastectomy As Boolean        'Mastectomy opening flag
        Friend ShelfBra As Boolean      'Shelf bra flag
        Friend BraClosure As Integer        'Closure style for bra
        Friend BraCupShape As Integer       ' bra cup shape
        Friend BraUpperCupStyle As Integer      ' strap placement 1 = Over bust, 2 = underarm seam
        Friend BraCupSeam As Integer            ' Bra Seamless style
        Friend BraBackStyle As Integer      ' Bra Back (On bias, on straight) shape
        Friend CrotchPanel As Boolean       ' Crotch panel flag
        Friend PantyStyle As Integer                ' Panty shape  :    Underwear (Brief, bikini, full cut)
        Friend LeotardStyle As Integer             ' leotard style : Shapes (One piece, one and half, legs only, arms only)
        Friend PanelStyle As Integer        ' Placement  : Dog leg, vertical, horizontal (4 panels only)
        Friend PantGusset As Boolean        ' Pant gusset flag
        Friend SleeveGusset As Boolean      ' Sleeve gusset flag
        Friend KneePleat As Boolean     ' Knee pleat flag
        Friend ShoulderPlacket As Boolean        ' Shoulder placket flag
        Friend CollectionName As String
        Friend CollectionDescription As String
        Friend IsCollectionStyle As Boolean
        Friend Styleline As Integer
        Friend DartStyle As Integer
        Friend BodiceStyle As Integer
        Friend UnderarmPlacket As Boolean       ' Flag for underarm placket
    End Structure

    ''' <summary>
    ''' Apart from StyleName and GarmentType, every field is a Boolean named after a NewStyle
    ''' option, but the spellings differ in places. FNeck and BNeck here correspond to FNeckline and
    ''' BNeckline there, and UCupStyle stands alongside BraUpperCupStyle.
    ''' </summary>
    Friend Structure NewStyleCount
        Friend StyleName As String  ' style name

        Friend GarmentType As Integer
        Friend UStyle As Boolean    ' flag
        Friend LStyle As Boolean    ' flag
        Friend ULength As Boolean   ' flag
        Friend LWaist As Boolean    ' flag
        Friend FNeck As Boolean         ' flag
        Friend BNeck As Boolean         ' flag
        Friend UClosure As Boolean      ' flag
        Friend LClosure As Boolean      ' flag
        Friend BClosure As Boolean      ' flag
        Friend UYoke As Boolean         ' flag

        Friend NumFTorsoDarts As Boolean    ' flag
        Friend NumBTorsoDarts As Boolean    ' flag
        Friend NumFWaistDarts As Boolean    ' flag
        Friend NumBWaistDarts As Boolean    ' flag

        Friend FDarts As Boolean        ' flag
        Friend BDarts As Boolean            ' flag
        Friend LDarts As Boolean            ' flag
        Friend FWaistStyle As Boolean
        Friend BWaistStyle As Boolean
        Friend CollarStyle As Boolean       ' flag
        Friend CollarStyleline As Boolean       ' flag
        Friend CollarShawlType As Boolean       ' flag
        Friend CollarLapelStyle As Boolean  ' flag
        Friend CollarRollType As Boolean    ' flag
        Friend CollarBand As Boolean        ' flag
        Friend SleeveStyle As Boolean       ' flag
        Friend SleeveSeam As Boolean        ' flag
        Friend SleeveHemShape As Boolean    ' flag
        Friend SleevePlacket As Boolean     ' flag
        Friend SleeveCuff As Boolean        ' flag
        Friend SleeveGodetStyle As Boolean  ' flag
        Friend SleevePleat As Boolean       ' flag
        Friend SleeveDetachable As Boolean  ' flag
        Friend SleeveGusset As Boolean      ' flag
        Friend SleeveRaglanStyle As Boolean ' Flag for raglan style
        Friend SkirtLenOption As Boolean    ' flag
        Friend SheathLenOption As Boolean   ' flag
        Friend PantLenOption As Boolean     ' flag
        Friend SleeveLenOption As Boolean   ' flag
        Friend DartStyle As Boolean ' flag indicating how many darts
        Friend CbBackStyle As Boolean ' flag indicating a back style
        Friend InsetPleats As Boolean ' flag indicating inset pleats
        Friend LPocket As Boolean ' flag indicating pockets
        Friend HemlineTreatment As Boolean ' flag indicating hemline style
        Friend HemlineSweep As Boolean
        Friend HemShape As Boolean ' flag indicating hem shapes
        Friend PantLegStyle As Boolean ' flag indicating pant leg style
        Friend PantsHemline As Boolean ' flag indicating pant hemline style
        Friend CrotchCut As Boolean ' flag indicating pant crotch style
        Friend WildCut As Boolean ' flag indicating wild cut style
        Friend SkortPanel As Boolean ' flag indicating skort panels
        Friend TrainStyle As Boolean ' flag indicating train style
        Friend FWaistDartStyle As Boolean ' flag indicating number of front waist darts
        Friend BWaistDartStyle As Boolean ' flag indicating number of back waist darts
        Friend LeotardLegStyle As Boolean ' flag indicating leotard leg length
        Friend Silhouette As Boolean ' flag indicating silhouette
        Friend ShoulderPlacket As Boolean ' flag indicating shoulder placket
        Friend Linings As Boolean ' flag indicating linings
        Friend KimonoStyle As Boolean ' flag for kimono style
        Friend WaistFit As Boolean ' flag for casual waistline
        Friend BraAccessibility As Boolean ' flag for bra accessibility
        Friend BraCupCut As Boolean            'Cup cut for bras. (Cut on Bias or Grain)

        ''' <summary>
        ''' NumCupSeams and BraNumCupSeams are two separate flags.
        ''' </summary>
        Friend NumCupSeams As Boolean
        Friend BraLowerBand As Boolean         'Lower band flag. (Overlock means that offsets are at CF/CB. Drop-Drop means that they are about Long/short
        Friend BraClosure As Boolean ' flag for bra closure style
        Friend BraCupShape As Boolean ' flag for bra cup shape
        Friend UCupStyle As Boolean ' flag for upper cup style
        Friend BraBackStyle As Boolean ' flag for bra back style
        Friend PantyStyle As Boolean ' flag for panty style
        Friend LeotardStyle As Boolean ' flag for leotard style
        Friend CrotchPanel As Boolean            ' Crotch panel flag
        Friend Pleats As Boolean ' flag for side pleats
        Friend Yoke As Boolean ' flag for yoke options
        Friend PanelStyle As Boolean ' flag for corset panel options
        Friend BodiceStyle As Boolean ' flag for corset style
        Friend BraUpperCupStyle As Boolean      ' strap placement 1 = Over bust, 2 = underarm seam
        Friend BraNumCupSeams As Boolean        'Number of cup seams
        Friend BraCupSeamline As Boolean ' flag for seam line 
        Friend BraStrapStyle As Boolean ' flag for bra strap 
        Friend BraStyleline As Boolean ' flag for bra band 
        Friend BraCorsetTabs As Boolean ' flag for corset tabs 
    End Structure

    ''' <summary>
    ''' These fields hold the text for each style choice and mostly share a name with a NewStyle
    ''' field. LWaistline corresponds to LWaist there. WaistDart, StretchFactor, SleeveLength and
    ''' BHemShape have no NewStyle field of the same name.
    ''' </summary>
    Friend Structure NewStyleText  ' Style Text
        ''' <summary>
        ''' Every field starts as Nothing, so calling a String member such as Length or Trim on an
        ''' unset field throws NullReferenceException.
        ''' </summary>
        Friend UStyle As String
        Friend LStyle As String
        Friend FNeckline As String
        Friend BNeckline As String
        Friend UClosure As String
        Friend BClosure As String
        Friend LClosure As String
        Friend FDarts As String
        Friend BDarts As String
        Friend LWaistline As String
        Friend LDarts As String
        Friend ULength As String
        Friend Styleline As String
        Friend NeckFinish As String
        Friend CollarStyle As String
        Friend CollarRollType As String
        Friend CollarStyleLine As String
        Friend ShawlType As String
        Friend NotchShape As String
        Friend LapelStyle As String
        Friend LapelShape As String
        Friend Lining As String
        Friend SleeveStyle As String
        Friend SleeveCuff As String
        Friend SleeveLenOption As String
        Friend SleeveGodetStyle As String
        Friend SleevePlacket As String
        Friend SleeveHemShape As String
        Friend RaglanStyle As String
        Friend SleevePleat As String
        Friend SleeveSeam As String
        Friend SleeveTreatment As String
        Friend TopLenOption As String
        Friend SkirtLenOption As String
        Friend SheathLenOption As String
        Friend PantLenOption As String
        Friend LPocket As String
        Friend Pocket1 As String
        Friend Pocket2 As String
        Friend Pocket3 As String
        Friend Pocket4 As String
        Friend Pocket5 As String
        Friend Pocket6 As String
        Friend Pocket7 As String
        Friend Pocket8 As String
        Friend WaistFit As String
        Friend HemlineSweep As String
        Friend HemlineTreatment As String
        Friend HemShape As String
        Friend GodetStyle As String
        Friend InsetPleats As String
        Friend MidriffStyle As String
        Friend KimonoStyle As String
        Friend FWaistStyle As String
        Friend BWaistStyle As String
        Friend UYoke As String
        Friend LYoke As String
        Friend YokeSeam As String
        Friend YokeStyle As String
        Friend PantsHemline As String
        Friend PantLegStyle As String
        Friend CrotchCut As String
        Friend NumTiers As String
        Friend NumGores As String
        Friend CircleType As String
        Friend CbBackStyle As String
        Friend PeplumStyle As String
        Friend SkirtWrapShape As String
        Friend SkirtFlounce As String
        Friend TrimType As String
        Friend LeotardLegStyle As String
        Friend Silhouette As String
        Friend TrainStyle As String
        Friend TrainWaist As String
        Friend TrainHemline As String
        Friend StretchFactor As String
        Friend PantDartStyle As String
        Friend FDartShape As String
        Friend BDartShape As String
        Friend WaistDart As String
        Friend PantyStretch As String
        Friend BraStretch0 As String
        Friend BraStretch1 As String
        Friend BraStretch2 As String
        Friend BraStretch3 As String
        Friend BraStretch4 As String
        Friend BraLowerBand As String
        Friend BraClosure As String
        Friend BraCupCut As String
        Friend StrapStyle As String
        Friend UCupStyle As String
        Friend BraBackStyle As String
        Friend BraCupShape As String
        Friend BodiceStyle As String
        Friend BraCupSeam As String
        Friend BraNumCupSeams As String
        Friend BraUpperCupStyle As String
        Friend PantyStyle As String
        Friend LeotardStyle As String
        Friend CorsetTabs As String
        Friend InsetPanel As String
        Friend PanelStyle As String
        Friend DartStyle As String
        Friend SleeveLength As String
        Friend BHemShape As String
    End Structure

    ''' <summary>
    ''' These Booleans are named after many NewStyleSetting fields, but not every spelling matches.
    ''' FLDartLength, FUDartLength, BLDartLength and BUDartLength here correspond to LFDartLength,
    ''' UFDartLength, LBDartLength and UBDartLength there. BShoulderDartLen here corresponds to
    ''' BShoulderDartLength there. Any lookup by name must use the exact spelling in each structure.
    ''' </summary>
    Friend Structure NewSummaryDetail
        Friend UClosure As Boolean
        Friend BClosure As Boolean
        Friend HemSweep As Boolean
        Friend CorsetTabs As Boolean
        Friend FNeckline As Boolean
        Friend NeckFinish As Boolean
        Friend Collar As Boolean
        Friend Sleeve As Boolean
        Friend SleeveSeam As Boolean
        Friend SleeveCuff As Boolean
        Friend LacingAdj As Boolean
        Friend ArmShape As Boolean
        Friend NeckShape As Boolean
        Friend NumFWaistDarts As Boolean
        Friend NumBWaistDarts As Boolean
        Friend Waistline As Boolean
        Friend Seams As Boolean
        Friend Facings As Boolean
        Friend HemWidth As Boolean
        Friend ChestEase As Boolean
        Friend WaistEase As Boolean
        Friend HipEase As Boolean
        Friend CrotchEase As Boolean
        Friend FNeckDepth As Boolean
        Friend BNeckDepth As Boolean
        Friend NeckWidth As Boolean
        Friend NeckPoint As Boolean
        Friend NeckSplit As Boolean
        Friend CollarWidth As Boolean
        Friend CollarBandWidth As Boolean
        Friend CollarBandHeight As Boolean
        Friend CollarSpread As Boolean
        Friend CollarPoint As Boolean
        Friend NotchDepth As Boolean
        Friend NotchAngle As Boolean
        Friend NotchWidth As Boolean
        Friend PeakDepth As Boolean
        Friend LapelWidth As Boolean
        Friend LapelAngle As Boolean
        Friend NotchPoint As Boolean
        Friend ShoulderHeight As Boolean
        Friend ShoulderLength As Boolean
        Friend ShoulderPoint As Boolean
        Friend SideArmPoint As Boolean
        Friend SideWaistPoint As Boolean
        Friend SideHipPoint As Boolean
        Friend Armhole As Boolean
        ''' <summary>
        ''' RaiseWaistline and RaiseWaist are two separate flags in this structure.
        ''' </summary>
        Friend RaiseWaistline As Boolean
        Friend Button As Boolean
        Friend Waistband As Boolean
        Friend BodiceGathers As Boolean
        Friend SkirtGathers As Boolean
        Friend BodiceLength As Boolean
        Friend CfLength As Boolean
        Friend SkirtLength As Boolean
        Friend PantLength As Boolean
        Friend LowWaist As Boolean
        Friend HipDepth As Boolean
        Friend Flare As Boolean
        Friend FlareDepth As Boolean
        Friend WaistbandWidth As Boolean
        Friend PleatWidth As Boolean
        Friend NumPleats As Boolean
        Friend KickPleatHeight As Boolean
        Friend BeltWidth As Boolean
        Friend HipShape As Boolean
        Friend ButtonWidth As Boolean
        Friend Blousing As Boolean
        Friend RaiseWaist As Boolean
        Friend TummyAdj As Boolean
        Friend TorsoCir As Boolean
        Friend CasingWidth As Boolean
        Friend FootLength As Boolean
        Friend CfWaistDepth As Boolean
        Friend CbWaistDepth As Boolean
        Friend CfExtension As Boolean
        Friend CbExtension As Boolean
        Friend StrapWidth As Boolean
        Friend RuffleLength As Boolean
        Friend RuffleWidth As Boolean
        Friend RuffleGathers As Boolean
        Friend GodetHeight As Boolean
        Friend GodetWidth As Boolean
        Friend FrontHemDepth As Boolean
        Friend BackHemDepth As Boolean
        Friend TrainLength As Boolean
        Friend DartOverride As Boolean
        Friend BustCupAdj As Boolean
        Friend FLDartLength As Boolean
        Friend FUDartLength As Boolean
        Friend BUDartLength As Boolean
        Friend BLDartLength As Boolean
        Friend FDartPosition As Boolean
        Friend BDartPosition As Boolean
        Friend FTorsoDartPosition As Boolean
        Friend BTorsoDartPosition As Boolean
        Friend BShoulderDartLen As Boolean
        Friend ShoulderDartPos As Boolean
        Friend DartWidth As Boolean
        Friend SideDartPos As Boolean
        Friend DartPtVert As Boolean
        Friend DartPtHorz As Boolean
        Friend CfDrop As Boolean
        Friend CbDrop As Boolean
        Friend SsDrop As Boolean
        Friend SsMove As Boolean
        Friend SleeveHemCir As Boolean
        Friend SleeveHemAll As Boolean
        Friend SleeveLength As Boolean
        Friend SleeveCuffWidth As Boolean
        Friend SleeveCuffLength As Boolean
        Friend SleeveCapHeight As Boolean
        Friend SleeveGathers As Boolean
        Friend SleeveFlare As Boolean
        Friend SleeveElbowCir As Boolean
        Friend SleeveElbowDepth As Boolean
        Friend SleevePleatWidth As Boolean
        Friend FYokeDepth As Boolean
        Friend BYokeDepth As Boolean
        Friend YokeGathers As Boolean
        Friend LYokeDepth As Boolean
        Friend CrotchWidth As Boolean
        Friend FCrotchExt As Boolean
        Friend BCrotchExt As Boolean
        Friend PantCuffWidth As Boolean
        Friend PantHemCir As Boolean
        Friend KneeCir As Boolean
        Friend PantPanelWidth As Boolean
        Friend PantFlare As Boolean
        Friend KneeDepth As Boolean
        Friend PantHemMove As Boolean
    End Structure

    ' Standard value that's used to store X, Y values for new coordinates
    Friend Structure Point2d
        Friend X As Double
        Friend Y As Double
    End Structure

#End Region
    
#End Region

End Module
