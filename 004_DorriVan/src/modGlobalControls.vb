' Holds program-wide references to controls that live on many different forms, so shared code can
' reach "the current" pattern canvas, rich edit box, print link or option list without knowing
' which form owns it. Each Load…Arrays routine copies control references from one form's default
' instance into these fields. Several routines write the same fields (CAD2, CAD3, rtfSummary,
' ctrlPrintLink, ctrlPrintSys, picPhoto(1), ClickedTextBox(0)), so the loader called most recently
' decides which form those names point at. That loader must run before code uses the fields.
' SetFormControls walks a form's whole control tree with an explicit stack to restyle every
' ComboBoxEdit drop-down, then hides horizontal scrollbars on whichever summary, defaults and
' dimensions rich edit fields are currently set.
Imports CADEngine.NET

Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraNavBar

Imports FocusedTextBox

''' <summary>
''' Every field here is Friend and lives as long as the application. It holds Nothing until some
''' code assigns it. A field stores a reference to a form's control, not a copy, so changes made
''' through it show on that form at once.
''' </summary>
Module modGlobalControls
    'used to create global arrays for all controls used on more than one form
    Friend ClickedTextBox(15) As FocusedTextBox.FocusedTextBox
#Region "********* Object arrays ********"

    Friend tabAll As DevExpress.XtraTab.XtraTabControl
    ''' <summary>
    ''' In VB.NET a comma list before one As clause gives every name that type, so all three are
    ''' BarCheckItem references, each starting as Nothing.
    ''' </summary>
    Friend chkOverlay, chkFlip, chkSquare As DevExpress.XtraBars.BarCheckItem
    Friend tbBack As DevExpress.XtraBars.BarButtonItem
    Friend tbCalc As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' Each name on this line is its own BarButtonItem reference. None of them is assigned by the
    ''' loaders in this module.
    ''' </summary>
    Friend tbCancel, tbPrintPatterns, tbPrintSummary, tbPrintGuideSheet, tbPatterns, tbUpdate, tbDelete, tbEditor, tbEmail, tbPE, tbYC, tbReprint As DevExpress.XtraBars.BarButtonItem
    Friend tbHome, tbCharts, tbDefaults, tbSave, tbPrint, tbGuideSheet, tbSloper, tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend tbZoomAll, tbZoomWin, tbFullScreen, tbDecimal, tbEase As DevExpress.XtraBars.BarButtonItem
    Friend tbReset, tbPrevious, tbNext As DevExpress.XtraBars.BarButtonItem
    Friend tbPreview, tbDraft As DevExpress.XtraBars.BarButtonItem
    Friend tbNew, tbOpen, tbNotes, tbSend, tbDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' LoadDesignerControlArrays fills the four galleries from frmDesigner.
    ''' </summary>
    Friend galleryStyle As GalleryControl, galleryOptions1 As GalleryControl, galleryOptions2 As GalleryControl, galleryOptions3 As GalleryControl
    ''' <summary>
    ''' ctrlPrintLink is written by the Help, Print, Catalog, Clients, GuideSheet and Report
    ''' loaders, so printing through it targets the form loaded last. For Print and Catalog it is
    ''' the summary link. ctrlYCPrintLink is set only by LoadCatalogArrays. ctrlGSPrintLink is set
    ''' by the Print and Catalog loaders.
    ''' </summary>
    Friend ctrlPrintLink, ctrlYCPrintLink, ctrlGSPrintLink As PrintableComponentLink
    ''' <summary>
    ''' This printing system is always swapped by the same loaders that set ctrlPrintLink, so the
    ''' link and the system come from one form. A caller that replaces one of them by hand should
    ''' replace the other as well.
    ''' </summary>
    Friend ctrlPrintSys As PrintingSystem
    ''' <summary>
    ''' navFrame and both pages are taken from frmDesigner by LoadDesignerControlArrays.
    ''' </summary>
    Friend navFrame As NavigationFrame
    Friend navPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend navPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    ''' <summary>
    ''' LoadDesignerControlArrays points navNext, navBack and navDraft at the same objects as
    ''' tbNext, tbPrevious and tbDraft. Setting Enabled or Caption through either name changes the
    ''' one shared item.
    ''' </summary>
    Friend navNext As BarButtonItem
    Friend navBack As BarButtonItem
    Friend navDraft As BarButtonItem
    Friend chkSort As DevExpress.XtraBars.BarCheckItem

    Friend seBArmLeftRight, seBArmUpDown, seFArmLeftRight, seFArmUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFArmReset, btnBArmReset As DevExpress.XtraEditors.SimpleButton
    Friend seBNeckLeftRight, seBNeckUpDown, seFNeckLeftRight, seFNeckUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFNeckReset, btnBNeckReset As DevExpress.XtraEditors.SimpleButton
    Friend seBPantLeftRight, seBPantUpDown, seFPantLeftRight, seFPantUpDown As DevExpress.XtraEditors.SpinEdit
    Friend btnFPantReset, btnBPantReset As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' CAD1 is set by the Catalog, WildStyles and Designer loaders. CAD2 and CAD3 are set by those
    ''' three and also by Print and Save. CADAll, CADTorso, CADCollar, CADSleeve, CADPocket,
    ''' CADLower and CADFacing are set by the Print, Save, FullScreen and PatternPreview loaders.
    ''' Drawing through these names reaches the form whose loader ran last.
    ''' </summary>
    Friend CAD1, CAD2, CAD3, CADAll, CADTorso, CADCollar, CADSleeve, CADLower, CADPocket, CADFacing As CADControl
    Friend picStyle As PictureBox 'mug shot on designer and catalog forms
    ''' <summary>
    ''' The Catalog and WildStyles loaders both assign this field, so it follows whichever of them
    ''' ran last.
    ''' </summary>
    Friend navbarGarments As NavBarControl 'in Catalog, WildStyles and Designer forms
    Friend chkSeatedFigure As DevExpress.XtraEditors.CheckEdit

    'corset layout controls
    Friend lblCapEase As FocusedTextBox.FocusedTextBox 'bust cup low boy cups adjustment label
    ''' <summary>
    ''' CheckEdit reference for lacing adjustment; no loader here assigns it.
    ''' </summary>
    Friend chkLacingAdj As DevExpress.XtraEditors.CheckEdit 'lacing adjustment

    ''' <summary>
    ''' LoadHelpControlArrays fills these tree views from frmHelp.
    ''' </summary>
    Friend tvContents, tvGlossary, tvIndex, tvSettings, tvArticles, tvVideos, tvClasses, tvFit As TreeView
    Friend rtfHelp As RichEditControl
    ''' <summary>
    ''' The Clients, GuideSheet and Report loaders each assign this field along with ctrlPrintLink
    ''' and ctrlPrintSys, so all three stay on one form.
    ''' </summary>
    Friend rtfEdit As RichEditControl 'used to print or preview--same in all forms
    ''' <summary>
    ''' Written by the Print, Catalog, Save and Designer loaders. SetFormControls hides its
    ''' horizontal scrollbar unless gsFormFlag is "frmDefaults".
    ''' </summary>
    Friend rtfSummary As RichEditControl 'pattern requirements/collection summary
    ''' <summary>
    ''' SetFormControls hides this box's horizontal scrollbar only when the field is not Nothing, so
    ''' it can stay unset on forms that lack such a box.
    ''' </summary>
    Friend rtfDefaults As RichEditControl 'defaults e.g. short garments provided by Sloper
    ''' <summary>
    ''' SetFormControls touches this box only when gsFormFlag is neither "frmDefaults" nor
    ''' "frmAccessories", and only when the field is set.
    ''' </summary>
    Friend rtfDimensions As RichEditControl 'collection dimensions (e.g. length, width)
    ''' <summary>
    ''' rtfYardage is set only by LoadCatalogArrays. rtfGS is set by the Print and Catalog loaders.
    ''' </summary>
    Friend rtfYardage, rtfGS As RichEditControl 'guide sheets
    Friend rtfNotes As RichTextBox 'individual client notes

    ''' <summary>
    ''' Set by LoadStyleNameArrays and LoadSaveArrays; the later call wins.
    ''' </summary>
    Friend lstStyles As ImageListBoxControl 'detailed style description common to Designer, Catalog and StyleName forms

#End Region

    ''' <summary>
    ''' Upper bound 25 gives 26 slots, 0 to 25, so a measurement numbered 25 has its own slot.
    ''' </summary>
    Friend txtMeasure(25) As FocusedTextBox.FocusedTextBox 'array elements here refer directly to the individual measurements as numbered in BMV
    Friend txtSleeveLength As FocusedTextBox.FocusedTextBox
    Friend txtSleeveHemCir As FocusedTextBox.FocusedTextBox
    Friend txtTrainLength As FocusedTextBox.FocusedTextBox

    'individual controls below
    Friend lstMainStyles As ImageListBoxControl 'designer style classes
    ''' <summary>
    ''' Like the other style-list fields below, this is a single ImageListBoxControl reference with
    ''' no loader in this module.
    ''' </summary>
    Friend lstSkirtStyles As ImageListBoxControl 'designer style classes
    Friend lstFNeckStyles As ImageListBoxControl
    Friend lstBNeckStyles As ImageListBoxControl
    Friend lstCollarStyles As ImageListBoxControl 'designer style classes
    Friend lstSleeveStyles As ImageListBoxControl 'designer style classes
    Friend lstSleeveCuffStyles As ImageListBoxControl 'designer style classes
    Friend lstSleeveTreatments As ImageListBoxControl 'designer style classes
    Friend lstFrontDarts As ImageListBoxControl 'designer style options
    Friend lstBackDarts As ImageListBoxControl 'designer style options
    Friend lstLength As ImageListBoxControl 'designer pants & skirts, upper lower garments
    Friend chkDetachableSleeve As CheckEdit
    Friend chkSleeveGusset As CheckEdit, chkPantGusset As CheckEdit
    Friend chkKneePleat As CheckEdit
    Friend chkShoulderPlacket As CheckEdit

    Friend chkCfBoxPleat, chkCbBoxPleat, chkSfBoxPleat As DevExpress.XtraEditors.CheckEdit
    Friend chkFKickPleat, chkBKickPleat As DevExpress.XtraEditors.CheckEdit
    Friend chkBeltFront, chkBeltBack As DevExpress.XtraEditors.CheckEdit
    Friend chkWildCut As DevExpress.XtraEditors.CheckEdit, chkBeltLoops As DevExpress.XtraEditors.CheckEdit


    Friend cmbLayouts As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBustCupAdj As DevExpress.XtraEditors.ComboBoxEdit 'add in inches after bust circumference
    Friend cmbBraSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbFNeckDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbBNeckDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbNeckPoint, cmbNeckWidth, cmbNeckSplit, cmbButton As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbZipperType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCfLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBodiceGathers As DevExpress.XtraEditors.ComboBoxEdit, cmbTorsoCir As DevExpress.XtraEditors.ComboBoxEdit, cmbStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbStrapWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBodiceLength As DevExpress.XtraEditors.ComboBoxEdit, cmbSkirtLength As DevExpress.XtraEditors.ComboBoxEdit, cmbPantLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbAge As DevExpress.XtraEditors.ComboBoxEdit, cmbGender As DevExpress.XtraEditors.ComboBoxEdit, cmbChartType As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Upper bound 10 gives 11 slots. cmbPocketWidth and cmbPocketHeight on the next line use the
    ''' same bound, so one index from 0 to 10 is valid in all three arrays.
    ''' </summary>
    Friend cmbPocket(10) As DevExpress.XtraEditors.ComboBoxEdit 'acts as a label for pocket widths and heights
    Friend cmbPocketWidth(10) As DevExpress.XtraEditors.ComboBoxEdit, cmbPocketHeight(10) As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSideDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbShoulderDartPos As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Several ComboBoxEdit references share this line; each needs its own As clause here, but they
    ''' behave the same as the comma-list form.
    ''' </summary>
    Friend cmbBShoulderDartLen As DevExpress.XtraEditors.ComboBoxEdit, cmbFLDartLength As DevExpress.XtraEditors.ComboBoxEdit, cmbBLDartLength As DevExpress.XtraEditors.ComboBoxEdit, cmbFUDartLength As DevExpress.XtraEditors.ComboBoxEdit, cmbBUDartLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbFDartPosition As DevExpress.XtraEditors.ComboBoxEdit, cmbBDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBTorsoDartPosition, cmbFTorsoDartPosition As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' These three combos concern pant sides, as the line's own note says. They are separate fields
    ''' from the dart and shoulder combos above.
    ''' </summary>
    Friend cmbSideArmPoint As DevExpress.XtraEditors.ComboBoxEdit, cmbSideWaistPoint As DevExpress.XtraEditors.ComboBoxEdit, cmbSideHipPoint As DevExpress.XtraEditors.ComboBoxEdit 'pant sides
    Friend cmbShoulderHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderLength As DevExpress.XtraEditors.ComboBoxEdit, cmbShoulderPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbArmhole As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbTummyAdj As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbDartOverride As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbDartPtVert As DevExpress.XtraEditors.ComboBoxEdit, cmbDartPtHorz As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbFYokeDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBYokeDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbLYokeDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbCfWaistDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbCbWaistDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbDartWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCasingWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbBlousing As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHipDepth, cmbHipShape, cmbKickPleat, cmbBeltWidth, cmbWaistband As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbKneeWidth, cmbKneeDepth, cmbPantFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbLPocketHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbPktDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbPktOpen As DevExpress.XtraEditors.ComboBoxEdit, cmbPktBag As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveCuffWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbSleeveCuffLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveCapHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveLength As DevExpress.XtraEditors.ComboBoxEdit, cmbSleeveHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveGathers As DevExpress.XtraEditors.ComboBoxEdit, cmbSleeveFlare As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSleeveElbowCir As DevExpress.XtraEditors.ComboBoxEdit, cmbSleeveElbowDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbSleevePleatWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCollarBandWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbCollarBandHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbCollar As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCollarPoints As DevExpress.XtraEditors.ComboBoxEdit, cmbCollarSpread As DevExpress.XtraEditors.ComboBoxEdit, cmbNotchWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbNotchDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbNotchPoint As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbLapelAngle As DevExpress.XtraEditors.ComboBoxEdit, cmbLapelWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbPeakDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbNotchAngle As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSsMove As DevExpress.XtraEditors.ComboBoxEdit, cmbPantHemMove As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbCfDrop As DevExpress.XtraEditors.ComboBoxEdit, cmbCbDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSsDrop As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbFCrotchExt As DevExpress.XtraEditors.ComboBoxEdit, cmbBCrotchExt As DevExpress.XtraEditors.ComboBoxEdit, cmbLowWaist As DevExpress.XtraEditors.ComboBoxEdit, cmbCfExtension As DevExpress.XtraEditors.ComboBoxEdit, cmbCbExtension As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbFlare As DevExpress.XtraEditors.ComboBoxEdit, cmbFlareDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSkirtPleatWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbPleatWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbNumPleats As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbSkirtGathers As DevExpress.XtraEditors.ComboBoxEdit, cmbPanelWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbGodetHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbGodetWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbRuffleWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbRuffleGathers As DevExpress.XtraEditors.ComboBoxEdit, cmbCuffWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbTrainLength As DevExpress.XtraEditors.ComboBoxEdit, cmbFHemDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit, cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit, cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit, cmbCrotchEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbYokeGathers As DevExpress.XtraEditors.ComboBoxEdit, cmbSeams As DevExpress.XtraEditors.ComboBoxEdit, cmbFacings As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHemWidth As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Six general-purpose dimension combos, length through circumference, each a separate
    ''' ComboBoxEdit reference.
    ''' </summary>
    Friend cmbALength As DevExpress.XtraEditors.ComboBoxEdit, cmbAWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbADepth As DevExpress.XtraEditors.ComboBoxEdit, cmbAHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbADiameter As DevExpress.XtraEditors.ComboBoxEdit, cmbACircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbOpenHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbOpenWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbShellSleeveLength As DevExpress.XtraEditors.ComboBoxEdit, cmbShellSleeveHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbShellKneeDepth As DevExpress.XtraEditors.ComboBoxEdit, cmbShellKneeWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbShellPantLength As DevExpress.XtraEditors.ComboBoxEdit, cmbShellPantHemCir As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbShellLength As DevExpress.XtraEditors.ComboBoxEdit

    'designer pattern length options and guide sheet measurements
    Friend DcmbTopWaistLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbTopHighHipLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbTopHipLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbTopMidThighLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbTopKneeLen As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' These D-prefixed combos, like those on the line above, carry designer length choices and
    ''' guide sheet measurements. They are kept apart from the non-prefixed length combos such as
    ''' cmbSkirtLength.
    ''' </summary>
    Friend DcmbSheathBlouseLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSheathMiniLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSheathKneeLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSheathMidiLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSheathMaxiLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSheathFloorLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbSleeveShortLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveThreeQtrLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveElbowLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveWristLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbSleeveShortHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveThreeQtrHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveElbowHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbSleeveWristHem As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbSkirtMiniLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSkirtKneeLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSkirtMidiLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSkirtMaxiLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbSkirtFloorLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbPantShortsLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantBermudaLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantKneeLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantCapriLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantAnkleLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbShirtShortLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbShirtThighLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbShirtKneeLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbShirtCalfLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbShirtAnkleLen As DevExpress.XtraEditors.ComboBoxEdit, DcmbShirtFloorLen As DevExpress.XtraEditors.ComboBoxEdit
    Friend DcmbPantShortsHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantBermudaHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantKneeHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantCapriHem As DevExpress.XtraEditors.ComboBoxEdit, DcmbPantAnkleHem As DevExpress.XtraEditors.ComboBoxEdit

    'bra, panty layout combos and buttons
    Friend cmbBraHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbUnderarmHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbCfHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbCfWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbCbHeight As DevExpress.XtraEditors.ComboBoxEdit, cmbBraBand As DevExpress.XtraEditors.ComboBoxEdit 'bra tops
    ''' <summary>
    ''' Front and back strap offsets are two separate combos, so each side can be adjusted on its
    ''' own.
    ''' </summary>
    Friend cmbFStrapOffset As DevExpress.XtraEditors.ComboBoxEdit, cmbBStrapOffset As DevExpress.XtraEditors.ComboBoxEdit 'strap adjustment
    Friend cmbPantyStretch As DevExpress.XtraEditors.ComboBoxEdit 'stretch
    Friend cmbCrotchWidth As DevExpress.XtraEditors.ComboBoxEdit, cmbRaiseWaist As DevExpress.XtraEditors.ComboBoxEdit, cmbFootLength As DevExpress.XtraEditors.ComboBoxEdit


    'collar band checkbox is common across many styles
    Friend chkWaistCasing, chkLapShoulder, chkSnapCrotch, chkFYoke, chkBYoke, chkSkortPanel, chkCollarBand, chkFWaistPleats, chkBWaistPleats, chkFGathers, chkRuching As DevExpress.XtraEditors.CheckEdit
    'cup buttons
    Friend cmdCapReset, cmdCapUp, cmdCapDown As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Six CheckEdit references on one line, each Nothing until assigned.
    ''' </summary>
    Friend chkMastectomy, chkNursing, chkZeroEase, chkCasing, chkPrincessCut, chkCrotchPanel As DevExpress.XtraEditors.CheckEdit

    ' general lists
    Friend lstFClosures, lstBClosures As ImageListBoxControl 'all garments
    ''' <summary>
    ''' Single-list fields like this one start as Nothing. Any code that reads them must first have
    ''' them assigned to a form's list.
    ''' </summary>
    Friend lstWaistFit As ImageListBoxControl
    Friend lstHemSweep As ImageListBoxControl
    Friend lstKimonoDolman As ImageListBoxControl
    Friend lstYokeStyles As ImageListBoxControl
    Friend lstYokeSeams As ImageListBoxControl
    Friend lstInsetPanel As ImageListBoxControl
    Friend lstNumGores As ImageListBoxControl
    Friend lstNumTiers As ImageListBoxControl
    Friend lstYokeSkirtStyles As ImageListBoxControl
    Friend lstFlounceStyles As ImageListBoxControl
    Friend lstWrapShape As ImageListBoxControl
    Friend lstArmscyeStyle As ImageListBoxControl
    Friend lstPanelStyle As ImageListBoxControl
    Friend lstCorsetTabs As ImageListBoxControl

    'upper garments
    Friend lstNeckFinish As ImageListBoxControl
    ''' <summary>
    ''' This list holds sleeve length choices as well as seam choices, as its note says. It sits
    ''' beside lstSleeveLength, so the two lists can overlap in meaning.
    ''' </summary>
    Friend lstSleeveSeam As ImageListBoxControl 'contains sleeve length as well
    Friend lstBodiceStyle As ImageListBoxControl
    Friend lstPantStyle As ImageListBoxControl
    Friend lstPantCrotchCut As ImageListBoxControl
    Friend lstPantLegStyle As ImageListBoxControl
    Friend lstPantHemline As ImageListBoxControl
    Friend lstPantDartStyle As ImageListBoxControl
    Friend lstWaistline As ImageListBoxControl
    Friend lstLClosures As ImageListBoxControl
    Friend lstSkortShape As ImageListBoxControl
    Friend lstTrainStyle As ImageListBoxControl
    Friend lstTrainWaist As ImageListBoxControl
    Friend lstTrainHem As ImageListBoxControl
    Friend lstCBackStyle As ImageListBoxControl
    Friend lstLining As ImageListBoxControl
    Friend lstStyleline As ImageListBoxControl
    Friend lstMidriffStyle As ImageListBoxControl
    Friend lstBodiceLength As ImageListBoxControl
    Friend lstFWaistStyle As ImageListBoxControl
    Friend lstBWaistStyle As ImageListBoxControl
    Friend lstSkirtLength As ImageListBoxControl
    Friend lstSheathLength As ImageListBoxControl
    Friend lstPantLength As ImageListBoxControl
    Friend lstFDartStyles As ImageListBoxControl
    Friend lstBDartStyles As ImageListBoxControl
    Friend lstFTorsoDarts As ImageListBoxControl
    Friend lstBTorsoDarts As ImageListBoxControl
    Friend lstFWaistDarts As ImageListBoxControl
    Friend lstBWaistDarts As ImageListBoxControl
    Friend lstRaglan As ImageListBoxControl
    Friend lstSleeveGodet As ImageListBoxControl
    Friend lstSleeveUnderarm As ImageListBoxControl
    Friend lstSleeveHemline As ImageListBoxControl
    Friend lstSleeveLength As ImageListBoxControl
    Friend lstSleevePlacket As ImageListBoxControl
    Friend lstCollarStyleline As ImageListBoxControl
    Friend lstCollarShawl As ImageListBoxControl
    Friend lstCollarShawlNotch As ImageListBoxControl
    Friend lstCollarRollType As ImageListBoxControl
    Friend lstCollarNotchShape As ImageListBoxControl
    Friend lstCollarLapelStyle As ImageListBoxControl
    Friend lstCollarLapelShape As ImageListBoxControl
    Friend lstHemShape As ImageListBoxControl
    Friend lstHemTreatment As ImageListBoxControl
    Friend lstPeplumStyle As ImageListBoxControl
    Friend lstBeltStyle As ImageListBoxControl
    Friend lstHemGodetStyle As ImageListBoxControl
    Friend lstPocketIntegrated As ImageListBoxControl

#Region "button arrays"
    'buttons
    'repeating use of these buttons means that have to check which style is active
    'and then direct the control appropriately
    'array elements match button numbers to facilitate clarity--lots of wasted elements but simplifies debugging and error checking
    Friend DTopLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' The number in parentheses is the upper bound, not the count. DSheathLengthBtns(6) has seven
    ''' slots, 0 to 6, so buttons numbered 1 to 6 each sit at their own index.
    ''' </summary>
    Friend DSheathLengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend DSleeveLengthBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend DSkirtLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend DPantLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend DFTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend DBTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend DFWaistDartBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend DBWaistDartBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend DBDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend DCrotchCutBtns(4) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Upper bound 15 gives 16 slots. FDartBtns uses the same bound, so a front-dart button number
    ''' from 1 to 15 fits either array.
    ''' </summary>
    Friend DFDartBtns(15) As DevExpress.XtraEditors.CheckEdit
    Friend DWaistFitBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BikiniStyleBtns(5) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' This is an array of ComboBoxEdit, not CheckEdit, even though it sits among the button
    ''' arrays. Slots run 0 to 5.
    ''' </summary>
    Friend cmbBraStretch(5) As DevExpress.XtraEditors.ComboBoxEdit

    Friend FDartBtns(15) As DevExpress.XtraEditors.CheckEdit
    Friend UClosureBtns(25) As DevExpress.XtraEditors.CheckEdit, BClosureBtns(25) As DevExpress.XtraEditors.CheckEdit, LClosureBtns(25) As DevExpress.XtraEditors.CheckEdit 'allows for larger replacement array
    Friend FDartStyleBtns(3) As DevExpress.XtraEditors.CheckEdit, BDartStyleBtns(3) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' FNeckBtns has 51 slots, 0 to 50, against 26 for BNeckBtns. An index valid for the front
    ''' array can therefore be out of range for the back array.
    ''' </summary>
    Friend FNeckBtns(50) As DevExpress.XtraEditors.CheckEdit, BNeckBtns(25) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' UFDartBtns (upper bound 30) and UBDartBtns (upper bound 12) have different sizes, so front
    ''' and back indexes are not interchangeable.
    ''' </summary>
    Friend UFDartBtns(30) As DevExpress.XtraEditors.CheckEdit
    Friend UBDartBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend DressSkirtBtns(12) As DevExpress.XtraEditors.CheckEdit 'dresses
    Friend PanelStyleBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend InsetPanelBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend YokeStyleBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend YokeSeamBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend HemSweepBtns(12) As DevExpress.XtraEditors.CheckEdit
    Friend WaistFitBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend LDartBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend ULengthBtns(6) As DevExpress.XtraEditors.CheckEdit

    Friend MidriffBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend FWaistShapeBtns(3) As DevExpress.XtraEditors.CheckEdit, BWaistShapeBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BodiceStyleBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend PeplumBtns(11) As DevExpress.XtraEditors.CheckEdit 'bustier peplum (split skirt)
    Friend CbStyleBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend LiningBtns(2) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Upper bound 15 gives 16 slots. The note says it serves both pant leg and skirt styles, so
    ''' the same index can mean different styles depending on which garment is active.
    ''' </summary>
    Friend PantStyleBtns(15) As DevExpress.XtraEditors.CheckEdit 'pant leg styles, skirt styles
    Friend PantLegStyleBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtYokeBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtFlounceBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtCircleBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend InsetBtns(4) As DevExpress.XtraEditors.CheckEdit, PanelBtns(3) As DevExpress.XtraEditors.CheckEdit, TierBtns(3) As DevExpress.XtraEditors.CheckEdit, GoreBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend WrapShapeBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend TrimBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend SkirtLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend JacketLengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend SheathLengthBtns(6) As DevExpress.XtraEditors.CheckEdit
    Friend PantLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend JumpsuitLengthBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend CrotchCutBtns(4) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' WaistBtns has 21 slots, 0 to 20, the largest of the waist-related arrays here.
    ''' </summary>
    Friend WaistBtns(20) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveSeamBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveHemShapeBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveLengthBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend SleeveGodetBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend SleevePlacketBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend CorsetTabBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend NeckFinishBtns(4) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Upper bound 23 gives 24 slots for collar style buttons.
    ''' </summary>
    Friend CollarStyleBtns(23) As DevExpress.XtraEditors.CheckEdit
    Friend CollarShawlNotchBtns(3) As DevExpress.XtraEditors.CheckEdit, CollarShawlBtns(3) As DevExpress.XtraEditors.CheckEdit, CollarNotchBtns(3) As DevExpress.XtraEditors.CheckEdit, CollarRollBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend LapelBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend LapelShapeBtns(3) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' LPockets has 13 slots, 0 to 12, while cmbPocket and its width and height arrays stop at 10.
    ''' Pocket numbers 11 and 12 have a button slot but no combo slot.
    ''' </summary>
    Friend LPockets(12) As DevExpress.XtraEditors.CheckEdit
    Friend FTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit, BTorsoDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend FWaistDartBtns(5) As DevExpress.XtraEditors.CheckEdit, BWaistDartBtns(5) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' HemBtns and PantHemBtns both have 15 slots, 0 to 14, so one hem number indexes either array.
    ''' </summary>
    Friend HemBtns(14) As DevExpress.XtraEditors.CheckEdit
    Friend PantHemBtns(14) As DevExpress.XtraEditors.CheckEdit
    Friend HemShapeBtns(10) As DevExpress.XtraEditors.CheckEdit
    Friend GodetStyleBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend TrainStyleBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend TrainHemBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend TrainWaistBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BraCupShapeBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend SilhouetteBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend LeotardLegCutBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend PantyBtns(8) As DevExpress.XtraEditors.CheckEdit
    Friend PantyLegBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BraStyleBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BraLowerBandBtns(2) As DevExpress.XtraEditors.CheckEdit
    Friend StrapBtns(5) As DevExpress.XtraEditors.CheckEdit
    Friend BraUpperCupBtns(4) As DevExpress.XtraEditors.CheckEdit
    Friend BraNumSeamsBtns(3) As DevExpress.XtraEditors.CheckEdit
    Friend BraSeamBtns(3) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Upper bound 7 gives eight slots for bra closure buttons.
    ''' </summary>
    Friend BraClosureBtns(7) As DevExpress.XtraEditors.CheckEdit
    Friend BraBackBtns(3) As DevExpress.XtraEditors.CheckEdit

#End Region

    ''' <summary>
    ''' The loaders here fill only slots 1 to 4: Catalog fills 1 to 4, WildStyles and Clients fill
    ''' 1, and Save clears 1 to 3. Slots 0 and 5 are never written by this module.
    ''' </summary>
    Friend picPhoto(5) As PictureBox 'avoid duplicate loading on Designer, Catalog and StyleName forms
    ''' <summary>
    ''' Upper bound 3 gives four PictureBox slots.
    ''' </summary>
    Friend picMeasPhoto(3) As PictureBox 'avoid duplicate loading on Catalog and StyleName forms
    ''' <summary>
    ''' Sixteen NavBarGroup slots, 0 to 15.
    ''' </summary>
    Friend navCollections(15) As NavBarGroup 'facilitate global use of navbar group arrays

#Region "********** Load Complete Control Arrays ********"

    ''' <summary>
    ''' Reading a My.Forms property returns the form's default instance. It creates a new instance
    ''' if none exists or the old one was disposed. So each loader here can bring a form into being
    ''' without showing it.
    ''' </summary>
    Friend Sub LoadStyleNameArrays()
        lstStyles = My.Forms.frmStyleName.lstStyles
    End Sub
    ''' <summary>
    ''' Fills the help tree views, help text box and print link and system from frmHelp. After this
    ''' call, ctrlPrintLink and ctrlPrintSys print the help text until another loader replaces them.
    ''' </summary>
    Friend Sub LoadHelpControlArrays()
        tvContents = My.Forms.frmHelp.tvContents
        tvIndex = My.Forms.frmHelp.tvIndex
        tvSettings = My.Forms.frmHelp.tvSettings
        tvArticles = My.Forms.frmHelp.tvArticles
        tvVideos = My.Forms.frmHelp.tvVideos
        tvGlossary = My.Forms.frmHelp.tvGlossary
        tvFit = My.Forms.frmHelp.tvFit
        rtfHelp = My.Forms.frmHelp.rtfHelp
        ' ctrlPrintLink is pointed at the help form's link. Print actions that go through this
        ' field now act on frmHelp.
        ctrlPrintLink = My.Forms.frmHelp.PrintableComponentLink1
        ctrlPrintSys = My.Forms.frmHelp.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Points the canvas fields, summary, guide sheet box and both print links at frmPrint. CAD1
    ''' and rtfYardage keep whatever they held before.
    ''' </summary>
    Friend Sub LoadFormPrintArrays()
        CADAll = My.Forms.frmPrint.CADAll
        CADTorso = My.Forms.frmPrint.CADTorso
        CADCollar = My.Forms.frmPrint.CADCollar
        CADSleeve = My.Forms.frmPrint.CADSleeve
        CADPocket = My.Forms.frmPrint.CADPocket
        CADLower = My.Forms.frmPrint.CADLower
        CADFacing = My.Forms.frmPrint.CADFacing
        CAD2 = My.Forms.frmPrint.CAD2
        CAD3 = My.Forms.frmPrint.CAD3
        rtfSummary = My.Forms.frmPrint.rtfSummary
        rtfGS = My.Forms.frmPrint.rtfGS
        ctrlGSPrintLink = My.Forms.frmPrint.GSPrintableComponentLink1
        ' Here the general print link is the summary link, while the guide sheet gets its own link
        ' in ctrlGSPrintLink.
        ctrlPrintLink = My.Forms.frmPrint.SummaryPrintableComponentLink1
        ctrlPrintSys = My.Forms.frmPrint.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Gives the Catalog form three canvases, three text boxes in ClickedTextBox slots 0 to 2, four
    ''' pictures in picPhoto slots 1 to 4, the layouts combo and navbar, and three rich edit boxes.
    ''' Each rich edit box has its own print link; the yardage, summary and guide sheet links share
    ''' one printing system.
    ''' </summary>
    Friend Sub LoadCatalogArrays()
        CAD1 = My.Forms.frmCatalog.CAD1
        CAD2 = My.Forms.frmCatalog.CAD2
        CAD3 = My.Forms.frmCatalog.CAD3
        ' Slot order matters here: 0 is the style description, 1 the notes and 2 the fabrics box,
        ' and anything indexing ClickedTextBox relies on that mapping.
        ClickedTextBox(0) = My.Forms.frmCatalog.txtStyleDescription
        ClickedTextBox(1) = My.Forms.frmCatalog.txtNotes
        ClickedTextBox(2) = My.Forms.frmCatalog.txtFabrics
        ' Picture slots run front, back, side, swatch for indexes 1 to 4, matching the 1-based
        ' numbering used in this module.
        picPhoto(1) = My.Forms.frmCatalog.picFront
        picPhoto(2) = My.Forms.frmCatalog.picBack
        picPhoto(3) = My.Forms.frmCatalog.picSide
        picPhoto(4) = My.Forms.frmCatalog.picSwatch
        cmbLayouts = My.Forms.frmCatalog.cmbLayouts
        navbarGarments = My.Forms.frmCatalog.navbarGarments
        rtfYardage = My.Forms.frmCatalog.rtfYardage
        rtfSummary = My.Forms.frmCatalog.rtfSummary
        rtfGS = My.Forms.frmCatalog.rtfGS
        ctrlPrintLink = My.Forms.frmCatalog.SummaryPrintableComponentLink
        ctrlYCPrintLink = My.Forms.frmCatalog.YardagePrintableComponentLink
        ctrlGSPrintLink = My.Forms.frmCatalog.GuideSheetPrintableComponentLink
        ctrlPrintSys = My.Forms.frmCatalog.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Used for the save form. It also swaps lstStyles and rtfSummary to frmSave, which replaces
    ''' any references set earlier by the StyleName, Print, Catalog or Designer loaders.
    ''' </summary>
    Friend Sub LoadSaveArrays()
        ' Setting slots 1 to 3 to Nothing stops them from referring to picture boxes of whichever
        ' form last filled them. Slot 4 is not touched here.
        picPhoto(1) = Nothing
        picPhoto(2) = Nothing
        picPhoto(3) = Nothing
        CADAll = My.Forms.frmSave.CADAll
        CADTorso = My.Forms.frmSave.CADTorso
        CADCollar = My.Forms.frmSave.CADCollar
        CADSleeve = My.Forms.frmSave.CADSleeve
        CADPocket = My.Forms.frmSave.CADPocket
        CADLower = My.Forms.frmSave.CADLower
        CADFacing = My.Forms.frmSave.CADFacing
        CAD2 = My.Forms.frmSave.CAD2
        CAD3 = My.Forms.frmSave.CAD3
        lstStyles = My.Forms.frmSave.lstStyles
        rtfSummary = My.Forms.frmSave.rtfSummary
    End Sub
    ''' <summary>
    ''' Swaps only the seven piece canvases to frmFullScreen. CAD1 to CAD3 and every text or print
    ''' field keep their earlier targets.
    ''' </summary>
    Friend Sub LoadFullScreenArrays()
        CADAll = My.Forms.frmFullScreen.CADAll
        CADTorso = My.Forms.frmFullScreen.CADTorso
        CADCollar = My.Forms.frmFullScreen.CADCollar
        CADSleeve = My.Forms.frmFullScreen.CADSleeve
        CADPocket = My.Forms.frmFullScreen.CADPocket
        CADLower = My.Forms.frmFullScreen.CADLower
        CADFacing = My.Forms.frmFullScreen.CADFacing
    End Sub
    ''' <summary>
    ''' Sets the three canvases, the front picture in slot 1 and the garment navbar from
    ''' frmWildStyles. Picture slots 2 to 4 keep any Catalog references.
    ''' </summary>
    Friend Sub LoadWildStylesStyleArrays()
        CAD1 = My.Forms.frmWildStyles.CAD1
        CAD2 = My.Forms.frmWildStyles.CAD2
        CAD3 = My.Forms.frmWildStyles.CAD3
        picPhoto(1) = My.Forms.frmWildStyles.picFront
        navbarGarments = My.Forms.frmWildStyles.navbarGarments
    End Sub
    ''' <summary>
    ''' Gives the client form the photo in picPhoto(1), the rich edit box with its print link and
    ''' system, and its notes box in ClickedTextBox(0).
    ''' </summary>
    Friend Sub LoadClientControlArrays()
        picPhoto(1) = My.Forms.frmClients.picPhoto
        rtfEdit = My.Forms.frmClients.rtfEdit
        ctrlPrintLink = My.Forms.frmClients.PrintableComponentLink1
        ctrlPrintSys = My.Forms.frmClients.PrintingSystem1
        ' Only slot 0 is replaced. Slots 1 and 2 still point at whatever an earlier Catalog load
        ' put there.
        ClickedTextBox(0) = My.Forms.frmClients.txtNotes
    End Sub
    ''' <summary>
    ''' Points rtfEdit and the print pair at frmGuideSheet. Any printing through ctrlPrintLink
    ''' afterwards uses this form's link.
    ''' </summary>
    Friend Sub LoadGuideSheetControlArrays()
        rtfEdit = My.Forms.frmGuideSheet.rtfEdit
        ctrlPrintLink = My.Forms.frmGuideSheet.PrintableComponentLink1
        ctrlPrintSys = My.Forms.frmGuideSheet.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Same three assignments as the guide sheet loader, taken from frmReport instead.
    ''' </summary>
    Friend Sub LoadReportControlArrays()
        rtfEdit = My.Forms.frmReport.rtfEdit
        ctrlPrintLink = My.Forms.frmReport.PrintableComponentLink1
        ctrlPrintSys = My.Forms.frmReport.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Swaps the seven piece canvases to frmPatternPreview, the same set that the FullScreen loader
    ''' uses.
    ''' </summary>
    Friend Sub LoadPatternPreviewArrays()
        CADAll = My.Forms.frmPatternPreview.CADAll
        CADTorso = My.Forms.frmPatternPreview.CADTorso
        CADCollar = My.Forms.frmPatternPreview.CADCollar
        CADSleeve = My.Forms.frmPatternPreview.CADSleeve
        CADPocket = My.Forms.frmPatternPreview.CADPocket
        CADLower = My.Forms.frmPatternPreview.CADLower
        CADFacing = My.Forms.frmPatternPreview.CADFacing
    End Sub
    ''' <summary>
    ''' Maps frmDesigner's ribbon and navigation items onto the shared names. The tb field names do
    ''' not match the form's control names: tbReset is btnReset, tbPrevious is btnBack, and so on.
    ''' Three items are stored under two names each.
    ''' </summary>
    Friend Sub LoadDesignerControlArrays()
        tbHome = My.Forms.frmDesigner.tbHome
        tbCharts = My.Forms.frmDesigner.tbCharts
        ' The shared names tbReset, tbPrevious, tbNext, tbPreview and tbDraft are taken from
        ' controls named btn… on frmDesigner.
        tbReset = My.Forms.frmDesigner.btnReset
        tbPrevious = My.Forms.frmDesigner.btnBack
        tbNext = My.Forms.frmDesigner.btnNext
        tbPreview = My.Forms.frmDesigner.btnPreview
        tbDraft = My.Forms.frmDesigner.btnDraft
        tbHelp = My.Forms.frmDesigner.tbHelp
        galleryStyle = My.Forms.frmDesigner.galleryStyle
        galleryOptions1 = My.Forms.frmDesigner.galleryOptions1
        galleryOptions2 = My.Forms.frmDesigner.galleryOptions2
        galleryOptions3 = My.Forms.frmDesigner.galleryOptions3
        navFrame = My.Forms.frmDesigner.navFrame
        navPage1 = My.Forms.frmDesigner.navPage1
        navPage2 = My.Forms.frmDesigner.navPage2
        ' These three reuse the same controls just assigned to tbNext, tbPrevious and tbDraft, so
        ' both names see one object.
        navNext = My.Forms.frmDesigner.btnNext
        navBack = My.Forms.frmDesigner.btnBack
        navDraft = My.Forms.frmDesigner.btnDraft
        chkSort = My.Forms.frmDesigner.chkSort
        CAD1 = My.Forms.frmDesigner.CAD1
        CAD2 = My.Forms.frmDesigner.CAD2
        CAD3 = My.Forms.frmDesigner.CAD3
        rtfSummary = My.Forms.frmDesigner.rtfSummary
    End Sub
#End Region

#Region "********** Recursive Form Setup *************"
    ''' <summary>
    ''' Restyles every ComboBoxEdit at any depth under frm, then hides horizontal scrollbars on the
    ''' module's rich edit fields. The choice depends on gsFormFlag. Those rich edit fields may
    ''' belong to another form if the matching loader has not been called for frm.
    ''' </summary>
    Friend Sub SetFormControls(ByVal frm As Form)

        ' Declared outside the loop and reassigned for each combo found. It refers only to the
        ' control currently being styled.
        Dim cmbTemp As ComboBoxEdit
        ' The tree walk and the scrollbar step share one Try. If either throws partway, later
        ' combos and all scrollbar settings are skipped.
        Try

            'query all comboboxes on a form; tried to go parent by parent to reduce stack size
            ' but did not work--called the same instance of cmbTemp that way
            'fetch all of the parent controls (only direct children though so have to recurse)
            Dim crlStack = New Stack(Of Control)() ' note push newly found children, not the root parent

            ' Only the form's direct children are pushed first; the form itself is not, and its
            ' deeper descendants arrive as the loop pushes each popped control's children.
            For Each ctrl As Control In frm.Controls
                crlStack.Push(ctrl)
            Next

            ' loop over stack contents
            While crlStack.Count > 0
                ' Pop takes the most recently pushed control, so the walk goes deep first.
                ' Example: a form with panel P, holding combos C1 and C2, and button B. The stack
                ' gets P then B. B pops first. P pops next and pushes C1 and C2. C2 pops before
                ' C1. Every control in the tree is visited once.
                Dim crlTemp As Control = crlStack.Pop

                ' TypeOf also matches types derived from ComboBoxEdit, so those are restyled too.
                If TypeOf crlTemp Is ComboBoxEdit Then
                    ' DirectCast cannot fail here because the TypeOf test just confirmed the type.
                    cmbTemp = DirectCast(crlTemp, ComboBoxEdit)
                    'change dropdown list settings
                    cmbTemp.Properties.DropDownRows = 15

                    ' Each combo gets its own new Font object: 9-point regular Verdana measured in
                    ' points.
                    cmbTemp.Properties.AppearanceDropDown.Font = New Font("Verdana", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                End If

                'check for children of the current control
                If crlTemp.Controls IsNot Nothing AndAlso crlTemp.Controls.Count > 0 Then
                    'recurse children and add the new parent to the stack

                    For Each crlChild As Control In crlTemp.Controls
                        ' Children are pushed, not handled in a recursive call, so deep nesting
                        ' grows the stack collection instead of the call stack. A ComboBoxEdit's
                        ' own child controls are walked as well.
                        crlStack.Push(crlChild)
                    Next
                End If
            End While

            'set default options
            '*****************
            If gsFormFlag = "frmDefaults" Then
                ' When gsFormFlag is "frmDefaults", only rtfDefaults is changed; rtfSummary and
                ' rtfDimensions keep their current scrollbar setting.
                If rtfDefaults IsNot Nothing Then
                    rtfDefaults.Options.HorizontalScrollbar.Visibility = RichEditScrollbarVisibility.Hidden
                End If

            ElseIf gsFormFlag = "frmAccessories" Then
                ' When gsFormFlag is "frmAccessories", only the summary box is changed.
                If rtfSummary IsNot Nothing Then
                    rtfSummary.Options.HorizontalScrollbar.Visibility = RichEditScrollbarVisibility.Hidden
                End If


            Else 'all other forms
                ' Any other flag value, for example "frmDesigner", hides the scrollbar on every
                ' one of the three fields that is set. After LoadDesignerControlArrays, rtfSummary
                ' is the designer's box, while rtfDefaults and rtfDimensions are skipped if still
                ' Nothing.
                If rtfDefaults IsNot Nothing Then
                    rtfDefaults.Options.HorizontalScrollbar.Visibility = RichEditScrollbarVisibility.Hidden
                End If
                If rtfSummary IsNot Nothing Then
                    rtfSummary.Options.HorizontalScrollbar.Visibility = RichEditScrollbarVisibility.Hidden
                End If
                If rtfDimensions IsNot Nothing Then
                    rtfDimensions.Options.HorizontalScrollbar.Visibility = RichEditScrollbarVisibility.Hidden
                End If
            End If
        Catch ex As Exception
            ' The method name is read by reflection and passed with the exception to GeneralError.
            ' After that, the method returns normally with whatever styling was done before the
            ' failure.
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try

    End Sub
#End Region

End Module
