''' <summary>
''' Points one set of shared control names at the controls of whichever screen is about to be worked
''' on, so common drafting, display and printing code can use fixed names without knowing which form
''' is showing. Each loader reads fields straight off one form (sloper, shirt, jacket, jumpsuit,
''' pants, accessories, measurement chart or defaults) and copies them into the shared names and
''' into fixed slots of shared arrays. The loaders overlap only in part. After a call, the names
''' that loader sets point at its form, and every other name still points wherever the last loader
''' that set it left it. A screen's loader therefore has to run before shared code touches that
''' screen's controls, and running it again after another loader brings its references back. Every
''' loader catches any exception, passes it to GeneralError with its own method name and returns
''' without rethrowing.
''' </summary>
Module modControlArrays

    '---------------------------------------------------------------------------------
    Friend Sub LoadSloperControlArrays()
        '---------------------------------------------------------------------------------
        Try

            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmSlopers.tbHome
            ' Points the shared references at the sloper screen. Each assignment replaces whatever
            ' an earlier loader stored. Names this loader never touches, such as lstFNeckStyles or
            ' the pocket lists, keep pointing at the previous screen's controls. If a line throws,
            ' the Catch skips every later assignment, which leaves a mix of old and new
            ' references.
            tbCharts = frmSlopers.tbCharts
            ' tbDefaults here is the toolbar button. The defaults loader never assigns tbDefaults,
            ' so this reference stays on the sloper's button even after the defaults screen is
            ' loaded.
            tbDefaults = frmSlopers.tbDefaults
            ' tbGuideSheet is set by the six garment and accessory loaders but not by the
            ' measurement or defaults loaders.
            tbGuideSheet = frmSlopers.tbGuideSheet
            tbSave = frmSlopers.tbSave
            ' tbSave, tbPrint and tbHelp are the names that every loader in this module assigns,
            ' the measurement and defaults ones included. They always follow the last screen
            ' loaded.
            tbPrint = frmSlopers.tbPrint
            tbHelp = frmSlopers.tbHelp
            ' tbCalc appears only in this first group and not in the repeated group below. The
            ' same holds in each of the other garment and accessory loaders.
            tbCalc = frmSlopers.tbCalc
            ' The measurement and defaults loaders leave tbFullScreen, tbZoomAll and tbZoomWin
            ' alone, so these three keep pointing at the last garment or accessory screen.
            tbFullScreen = frmSlopers.tbFullScreen
            tbZoomAll = frmSlopers.tbZoomAll
            tbZoomWin = frmSlopers.tbZoomWin
            ' tbEase and tbDecimal are shared by the same six loaders as the zoom buttons. Neither
            ' the measurement loader nor the defaults loader replaces them.
            tbEase = frmSlopers.tbEase
            tbDecimal = frmSlopers.tbDecimal
            ' Of the style lists, only the main one comes from this screen. The sleeve, cuff and
            ' collar lists are filled only by the shirt, jacket and jumpsuit loaders.
            lstMainStyles = frmSlopers.lstMainStyles
            ' chkSort is set by the same six loaders that set lstMainStyles, so the sort box and
            ' the list it goes with always come from the same screen.
            chkSort = frmSlopers.chkSort
            ' The defaults loader also sets tabAll, to its own tab control. After a visit there,
            ' tabAll stays on the defaults screen until a garment loader runs again.
            tabAll = frmSlopers.tabAll

            ' This group reassigns twelve of the toolbar names above to the same controls, so
            ' those references end up as they already were. A line dropped from one group still
            ' takes effect through the other.
            tbHome = frmSlopers.tbHome
            tbCharts = frmSlopers.tbCharts
            tbDefaults = frmSlopers.tbDefaults
            tbSave = frmSlopers.tbSave
            tbPrint = frmSlopers.tbPrint
            tbGuideSheet = frmSlopers.tbGuideSheet
            ' tbSloper is set only in this second group, and the first group above does not
            ' include it.
            tbSloper = frmSlopers.tbSloper
            tbHelp = frmSlopers.tbHelp
            tbZoomAll = frmSlopers.tbZoomAll
            tbZoomWin = frmSlopers.tbZoomWin
            tbFullScreen = frmSlopers.tbFullScreen
            tbEase = frmSlopers.tbEase
            tbDecimal = frmSlopers.tbDecimal


            ' CAD1 to CAD3 are replaced together, so the shared drafting code works on this
            ' screen's three views.
            CAD1 = frmSlopers.CAD1
            CAD2 = frmSlopers.CAD2
            CAD3 = frmSlopers.CAD3
            ' rtfSummary is set by every loader except the defaults one. rtfDimensions is set only
            ' by the five garment loaders, and rtfDefaults by those five plus the defaults loader.
            rtfSummary = frmSlopers.rtfSummary
            rtfDimensions = frmSlopers.rtfDimensions
            rtfDefaults = frmSlopers.rtfDefaults
            ' The neck lists are replaced by the sloper, shirt, jacket, jumpsuit and defaults
            ' loaders. The pants loader leaves all five as they were.
            cmbFNeckDepth = frmSlopers.cmbFNeckDepth
            cmbBNeckDepth = frmSlopers.cmbBNeckDepth
            cmbNeckPoint = frmSlopers.cmbNeckPoint
            cmbNeckWidth = frmSlopers.cmbNeckWidth
            cmbNeckSplit = frmSlopers.cmbNeckSplit
            ' All four ease lists are replaced here. The pants loader sets waist, hip and crotch
            ' ease only, and the shirt and jacket loaders set every ease list except crotch ease.
            cmbChestEase = frmSlopers.cmbChestEase
            cmbWaistEase = frmSlopers.cmbWaistEase
            cmbHipEase = frmSlopers.cmbHipEase
            cmbCrotchEase = frmSlopers.cmbCrotchEase
            ' chkWildCut is shared only by the sloper, pants and defaults loaders.
            chkWildCut = frmSlopers.chkWildCut
            ' cmbSeams is replaced by every loader except the measurement one, so it nearly always
            ' points at the screen loaded last.
            cmbSeams = frmSlopers.cmbSeams
            ' The five garment loaders set cmbStretch, but the defaults loader does not.
            cmbStretch = frmSlopers.cmbStretch
            ' cmbCfExtension comes from this screen, but cmbCbExtension is not assigned here. Only
            ' the shirt, jacket and defaults loaders set it.
            cmbCfExtension = frmSlopers.cmbCfExtension
            ' cmbTummyAdj is set by the sloper, shirt, jacket and defaults loaders. The jumpsuit
            ' and pants loaders leave it pointing at an earlier screen.
            cmbTummyAdj = frmSlopers.cmbTummyAdj
            ' The front and back dart position lists are set only by the sloper, pants and
            ' defaults loaders.
            cmbFDartPosition = frmSlopers.cmbFDartPosition
            cmbBDartPosition = frmSlopers.cmbBDartPosition
            ' The pants and defaults loaders replace these same side-seam, drop, crotch extension
            ' and low-waist lists. The jumpsuit loader touches only the pant hem move and the two
            ' crotch extensions from this group.
            cmbSsMove = frmSlopers.cmbSsMove
            cmbPantHemMove = frmSlopers.cmbPantHemMove
            cmbCfDrop = frmSlopers.cmbCfDrop
            cmbCbDrop = frmSlopers.cmbCbDrop
            cmbSsDrop = frmSlopers.cmbSsDrop
            cmbFCrotchExt = frmSlopers.cmbFCrotchExt
            cmbBCrotchExt = frmSlopers.cmbBCrotchExt
            cmbLowWaist = frmSlopers.cmbLowWaist
            ' cmbHipShape and cmbHipDepth are set by the sloper, jumpsuit, pants and defaults
            ' loaders.
            cmbHipShape = frmSlopers.cmbHipShape
            cmbDartWidth = frmSlopers.cmbDartWidth
            ' cmbCrotchWidth comes only from the sloper, jumpsuit and pants screens. The defaults
            ' loader does not assign it.
            cmbCrotchWidth = frmSlopers.cmbCrotchWidth
            cmbHipDepth = frmSlopers.cmbHipDepth
            ' These shoulder, armhole and side arm lists use the same names as on the shirt,
            ' jacket, jumpsuit and defaults screens, and each of those loaders replaces all six.
            cmbBShoulderDartLen = frmSlopers.cmbBShoulderDartLen
            cmbArmhole = frmSlopers.cmbArmhole
            cmbSideArmPoint = frmSlopers.cmbSideArmPoint
            cmbShoulderHeight = frmSlopers.cmbShoulderHeight
            cmbShoulderLength = frmSlopers.cmbShoulderLength
            cmbShoulderPoint = frmSlopers.cmbShoulderPoint
            ' The torso dart position lists come from this screen, but this loader fills no
            ' FTorsoDartBtns or BTorsoDartBtns slots. Those slots are set only by the shirt,
            ' jacket and jumpsuit loaders.
            cmbFTorsoDartPosition = frmSlopers.cmbFTorsoDartPosition
            cmbBTorsoDartPosition = frmSlopers.cmbBTorsoDartPosition

            ' Only slots 0 to 4 are filled here. The shirt, jacket and jumpsuit loaders fill up to
            ' 9, so slots 5 to 9 can still hold their buttons.
            UBDartBtns(0) = frmSlopers.optBDarts0
            UBDartBtns(1) = frmSlopers.optBDarts1
            UBDartBtns(2) = frmSlopers.optBDarts2
            UBDartBtns(3) = frmSlopers.optBDarts3
            UBDartBtns(4) = frmSlopers.optBDarts4
            ' All four upper and lower dart length lists are taken from this screen. The pants
            ' loader replaces only the two lower ones.
            cmbFUDartLength = frmSlopers.cmbFUDartLength
            cmbFLDartLength = frmSlopers.cmbFLDartLength
            cmbBUDartLength = frmSlopers.cmbBUDartLength
            cmbBLDartLength = frmSlopers.cmbBLDartLength
            ' FWaistDartBtns gets slot 0 here but BWaistDartBtns starts at 1. BWaistDartBtns(0)
            ' keeps whatever the pants loader stored there.
            FWaistDartBtns(0) = frmSlopers.optFWaistDarts0
            FWaistDartBtns(1) = frmSlopers.optFWaistDarts1
            FWaistDartBtns(2) = frmSlopers.optFWaistDarts2
            FWaistDartBtns(3) = frmSlopers.optFWaistDarts3
            BWaistDartBtns(1) = frmSlopers.optBWaistDarts1
            BWaistDartBtns(2) = frmSlopers.optBWaistDarts2
            BWaistDartBtns(3) = frmSlopers.optBWaistDarts3
            ' The neck spin edits and reset buttons are set by the sloper, shirt, jacket and
            ' jumpsuit loaders. The defaults loader assigns none of them.
            seBNeckUpDown = frmSlopers.seBNeckUpDown
            seBNeckLeftRight = frmSlopers.seBNeckLeftRight
            seFNeckUpDown = frmSlopers.seFNeckUpDown
            seFNeckLeftRight = frmSlopers.seFNeckLeftRight
            btnFNeckReset = frmSlopers.btnFNeckReset
            btnBNeckReset = frmSlopers.btnBNeckReset
            ' The defaults loader replaces the four arm spin edits but not btnFArmReset or
            ' btnBArmReset. After the defaults screen, those two buttons still belong to the last
            ' garment screen.
            seBArmUpDown = frmSlopers.seBArmUpDown
            seBArmLeftRight = frmSlopers.seBArmLeftRight
            seFArmUpDown = frmSlopers.seFArmUpDown
            seFArmLeftRight = frmSlopers.seFArmLeftRight
            btnFArmReset = frmSlopers.btnFArmReset
            btnBArmReset = frmSlopers.btnBArmReset
            ' Only this loader and the jumpsuit loader set the neck, arm and pant adjust controls
            ' all together.
            seBPantUpDown = frmSlopers.seBPantUpDown
            seBPantLeftRight = frmSlopers.seBPantLeftRight
            seFPantUpDown = frmSlopers.seFPantUpDown
            seFPantLeftRight = frmSlopers.seFPantLeftRight
            btnFPantReset = frmSlopers.btnFPantReset
            btnBPantReset = frmSlopers.btnBPantReset

        Catch ex As Exception
            ' GetCurrentMethod returns this routine's own name, so the error report names it
            ' without a hard-coded string.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The Catch does not rethrow. The caller carries on as if the load had finished, with
            ' only the assignments made before the failure in place.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADSLOPERCONTROLARRAYS

    '---------------------------------------------------------------------------------
    Friend Sub LoadShirtControlArrays()
        '---------------------------------------------------------------------------------
        Try

            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmShirts.tbHome
            ' Points the shared references at the shirt screen. The jacket and jumpsuit loaders
            ' follow much the same list, so a new shared control usually needs a line in each of
            ' them.
            tbCharts = frmShirts.tbCharts
            tbDefaults = frmShirts.tbDefaults
            tbGuideSheet = frmShirts.tbGuideSheet
            tbSave = frmShirts.tbSave
            tbPrint = frmShirts.tbPrint
            tbHelp = frmShirts.tbHelp
            tbCalc = frmShirts.tbCalc
            tbFullScreen = frmShirts.tbFullScreen
            tbZoomAll = frmShirts.tbZoomAll
            tbZoomWin = frmShirts.tbZoomWin
            tbEase = frmShirts.tbEase
            tbDecimal = frmShirts.tbDecimal
            ' Unlike the sloper loader, this one also replaces the front neck, sleeve, cuff and
            ' collar style lists.
            lstMainStyles = frmShirts.lstMainStyles
            lstFNeckStyles = frmShirts.lstFNeckStyles
            lstSleeveStyles = frmShirts.lstSleeveStyles
            ' The shared cuff name maps to lstSleeveCuffs on the screen.
            lstSleeveCuffStyles = frmShirts.lstSleeveCuffs
            ' lstCollarStyles and the other secondary style lists are set only by this loader and
            ' the jacket and jumpsuit loaders.
            lstCollarStyles = frmShirts.lstCollarStyles
            chkSort = frmShirts.chkSort
            ' tabAll points at this screen's tab control until another loader that sets tabAll
            ' runs.
            tabAll = frmShirts.tabAll

            ' As in the other loaders, this group repeats the toolbar names above and adds
            ' tbSloper, while tbCalc stays only in the first group.
            tbHome = frmShirts.tbHome
            tbCharts = frmShirts.tbCharts
            tbDefaults = frmShirts.tbDefaults
            tbSave = frmShirts.tbSave
            tbPrint = frmShirts.tbPrint
            tbGuideSheet = frmShirts.tbGuideSheet
            tbSloper = frmShirts.tbSloper
            tbHelp = frmShirts.tbHelp
            tbZoomAll = frmShirts.tbZoomAll
            tbZoomWin = frmShirts.tbZoomWin
            tbFullScreen = frmShirts.tbFullScreen
            tbEase = frmShirts.tbEase
            tbDecimal = frmShirts.tbDecimal


            ' The three drawing views are replaced as a set, so shared drawing code never mixes
            ' views from two screens after a full load.
            CAD1 = frmShirts.CAD1
            CAD2 = frmShirts.CAD2
            CAD3 = frmShirts.CAD3
            ' All three rich text boxes come from this screen, as they do in each garment loader.
            rtfSummary = frmShirts.rtfSummary
            rtfDimensions = frmShirts.rtfDimensions
            rtfDefaults = frmShirts.rtfDefaults
            ' chkBKickPleat is set only by the shirt, jacket and jumpsuit loaders.
            chkBKickPleat = frmShirts.chkBKickPleat
            ' Here cmbRuffleWidth comes from a list of the same name. The jumpsuit and pants
            ' loaders feed it their flounce width list instead.
            cmbRuffleWidth = frmShirts.cmbRuffleWidth
            ' cmbPleatWidth is shared by the shirt, jacket, jumpsuit and pants screens.
            cmbPleatWidth = frmShirts.cmbPleatWidth
            ' cmbFHemDepth is set only by this loader and the jacket loader.
            cmbFHemDepth = frmShirts.cmbFHemDepth
            cmbFNeckDepth = frmShirts.cmbFNeckDepth
            cmbBNeckDepth = frmShirts.cmbBNeckDepth
            cmbNeckPoint = frmShirts.cmbNeckPoint
            cmbNeckWidth = frmShirts.cmbNeckWidth
            cmbNeckSplit = frmShirts.cmbNeckSplit
            ' cmbCasingWidth is set by the shirt, jacket and jumpsuit loaders. The check box
            ' chkCasing comes only from the shirt and jacket screens.
            cmbCasingWidth = frmShirts.cmbCasingWidth
            cmbFTorsoDartPosition = frmShirts.cmbFTorsoDartPosition
            cmbBTorsoDartPosition = frmShirts.cmbBTorsoDartPosition
            ' cmbButton is shared by the shirt, jacket and jumpsuit loaders. cmbZipperType is also
            ' set by the pants loader.
            cmbButton = frmShirts.cmbButton
            cmbZipperType = frmShirts.cmbZipperType
            ' cmbShoulderDartPos is set only by the shirt, jacket and jumpsuit loaders. The sloper
            ' and defaults screens never replace it.
            cmbShoulderDartPos = frmShirts.cmbShoulderDartPos
            cmbBShoulderDartLen = frmShirts.cmbBShoulderDartLen
            cmbFLDartLength = frmShirts.cmbFLDartLength
            cmbBLDartLength = frmShirts.cmbBLDartLength
            cmbFUDartLength = frmShirts.cmbFUDartLength
            cmbBUDartLength = frmShirts.cmbBUDartLength
            cmbSideArmPoint = frmShirts.cmbSideArmPoint
            cmbTummyAdj = frmShirts.cmbTummyAdj
            cmbShoulderLength = frmShirts.cmbShoulderLength
            cmbShoulderPoint = frmShirts.cmbShoulderPoint
            cmbShoulderHeight = frmShirts.cmbShoulderHeight
            cmbArmhole = frmShirts.cmbArmhole
            cmbDartWidth = frmShirts.cmbDartWidth
            ' The front and back yoke depth lists are shared by the shirt, jacket and jumpsuit
            ' loaders. The pants loader uses cmbLYokeDepth instead.
            cmbFYokeDepth = frmShirts.cmbFYokeDepth
            cmbBYokeDepth = frmShirts.cmbBYokeDepth
            ' cmbLength is set by the shirt, jacket, jumpsuit and pants loaders. The accessories
            ' loader puts its length list into cmbALength, so cmbLength is not touched there.
            cmbLength = frmShirts.cmbLength
            cmbStretch = frmShirts.cmbStretch
            ' These four pocket lists are shared with the jacket, jumpsuit and pants screens. The
            ' defaults loader replaces the depth, opening and bag lists but not cmbLPocketHeight.
            cmbLPocketHeight = frmShirts.cmbLPocketHeight
            cmbPktDepth = frmShirts.cmbPktDepth
            cmbPktOpen = frmShirts.cmbPktOpen
            cmbPktBag = frmShirts.cmbPktBag
            ' The defaults loader replaces eight of these ten sleeve lists, leaving the flare and
            ' pleat width lists, and points some of those eight at lists with different names.
            cmbSleeveHemCir = frmShirts.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmShirts.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmShirts.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmShirts.cmbSleeveCapHeight
            cmbSleeveLength = frmShirts.cmbSleeveLength
            cmbSleeveHemWidth = frmShirts.cmbSleeveHemWidth
            cmbSleeveFlare = frmShirts.cmbSleeveFlare
            cmbSleeveElbowCir = frmShirts.cmbSleeveElbowCir
            cmbSleeveElbowDepth = frmShirts.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmShirts.cmbSleevePleatWidth
            ' The collar and lapel lists are set by the shirt, jacket and jumpsuit loaders. The
            ' defaults loader replaces only cmbCollar.
            cmbCollar = frmShirts.cmbCollar
            cmbCollarBandWidth = frmShirts.cmbCollarBandWidth
            cmbCollarBandHeight = frmShirts.cmbCollarBandHeight
            cmbCollarPoints = frmShirts.cmbCollarPoints
            cmbCollarSpread = frmShirts.cmbCollarSpread
            cmbNotchWidth = frmShirts.cmbNotchWidth
            cmbNotchDepth = frmShirts.cmbNotchDepth
            cmbNotchPoint = frmShirts.cmbNotchPoint
            cmbLapelAngle = frmShirts.cmbLapelAngle
            cmbLapelWidth = frmShirts.cmbLapelWidth
            cmbPeakDepth = frmShirts.cmbPeakDepth
            cmbNotchAngle = frmShirts.cmbNotchAngle
            ' The front and back extension lists are also set by the jacket and defaults loaders.
            ' The jumpsuit loader sets neither.
            cmbCfExtension = frmShirts.cmbCfExtension
            cmbCbExtension = frmShirts.cmbCbExtension
            ' The front and back box pleat boxes are shared by the shirt, jacket and jumpsuit
            ' loaders. chkSfBoxPleat comes only from the jacket screen.
            chkCfBoxPleat = frmShirts.chkCfBoxPleat
            chkCbBoxPleat = frmShirts.chkCbBoxPleat
            ' cmbFlare is set by the shirt, jacket, jumpsuit, pants and defaults loaders. On the
            ' defaults screen it points at the pant flare list.
            cmbFlare = frmShirts.cmbFlare
            ' The shirt screen supplies chest, waist and hip ease, so cmbCrotchEase keeps whatever
            ' an earlier loader stored.
            cmbChestEase = frmShirts.cmbChestEase
            cmbWaistEase = frmShirts.cmbWaistEase
            cmbHipEase = frmShirts.cmbHipEase
            cmbSeams = frmShirts.cmbSeams
            ' cmbFacings is set by every garment loader except the sloper, and by the defaults
            ' loader.
            cmbFacings = frmShirts.cmbFacings
            ' cmbHemWidth takes the screen's cmbHem list.
            cmbHemWidth = frmShirts.cmbHem
            chkCasing = frmShirts.chkCasing

            ' Most option arrays here start at slot 1. Slot 0 is used only where a loader assigns
            ' it, as with UClosureBtns and UFDartBtns.
            BNeckBtns(1) = frmShirts.optBNeck1
            BNeckBtns(2) = frmShirts.optBNeck2
            BNeckBtns(3) = frmShirts.optBNeck3
            BNeckBtns(4) = frmShirts.optBNeck4
            BNeckBtns(5) = frmShirts.optBNeck5
            ' UClosureBtns gets slots 0 to 5 and 14 from this screen. The jacket and jumpsuit
            ' loaders fill exactly the same slots.
            UClosureBtns(0) = frmShirts.optClosure0
            UClosureBtns(1) = frmShirts.optClosure1
            UClosureBtns(2) = frmShirts.optClosure2
            UClosureBtns(3) = frmShirts.optClosure3
            UClosureBtns(4) = frmShirts.optClosure4
            UClosureBtns(5) = frmShirts.optClosure5
            ' UClosureBtns jumps from 5 to 14, and slots 6 to 13 are not set by this loader.
            UClosureBtns(14) = frmShirts.optClosure14
            ' BClosureBtns slots 0 to 4 are filled by the shirt, jacket and jumpsuit loaders.
            BClosureBtns(0) = frmShirts.optBClosure0
            BClosureBtns(1) = frmShirts.optBClosure1
            BClosureBtns(2) = frmShirts.optBClosure2
            BClosureBtns(3) = frmShirts.optBClosure3
            BClosureBtns(4) = frmShirts.optBClosure4
            ' UFDartBtns slots 0 to 4 come from the shirt, jacket and jumpsuit screens. The sloper
            ' loader fills none of them.
            UFDartBtns(0) = frmShirts.optFDarts0
            UFDartBtns(1) = frmShirts.optFDarts1
            UFDartBtns(2) = frmShirts.optFDarts2
            UFDartBtns(3) = frmShirts.optFDarts3
            UFDartBtns(4) = frmShirts.optFDarts4
            ' All ten UBDartBtns slots are replaced, so this also overwrites the five the sloper
            ' loader stored in slots 0 to 4.
            UBDartBtns(0) = frmShirts.optBDarts0
            UBDartBtns(1) = frmShirts.optBDarts1
            UBDartBtns(2) = frmShirts.optBDarts2
            UBDartBtns(3) = frmShirts.optBDarts3
            UBDartBtns(4) = frmShirts.optBDarts4
            UBDartBtns(5) = frmShirts.optBDarts5
            UBDartBtns(6) = frmShirts.optBDarts6
            UBDartBtns(7) = frmShirts.optBDarts7
            UBDartBtns(8) = frmShirts.optBDarts8
            UBDartBtns(9) = frmShirts.optBDarts9
            ' The yoke check boxes, with YokeStyleBtns 1 to 4 and YokeSeamBtns 1 to 5 below, are
            ' set by the shirt, jacket and jumpsuit loaders.
            chkFYoke = frmShirts.chkFYoke
            chkBYoke = frmShirts.chkBYoke
            YokeStyleBtns(1) = frmShirts.optYokeStyle1
            YokeStyleBtns(2) = frmShirts.optYokeStyle2
            YokeStyleBtns(3) = frmShirts.optYokeStyle3
            YokeStyleBtns(4) = frmShirts.optYokeStyle4
            YokeSeamBtns(1) = frmShirts.optYokeSeam1
            YokeSeamBtns(2) = frmShirts.optYokeSeam2
            YokeSeamBtns(3) = frmShirts.optYokeSeam3
            YokeSeamBtns(4) = frmShirts.optYokeSeam4
            YokeSeamBtns(5) = frmShirts.optYokeSeam5
            ' HemSweepBtns is filled only by this loader and the jacket loader.
            HemSweepBtns(1) = frmShirts.optHemSweep1
            HemSweepBtns(2) = frmShirts.optHemSweep2
            ' chkCollarBand and the collar, lapel and sleeve option arrays that follow are set by
            ' the shirt, jacket and jumpsuit loaders.
            chkCollarBand = frmShirts.chkCollarBand
            CollarStyleBtns(1) = frmShirts.optCollarLine1
            CollarStyleBtns(2) = frmShirts.optCollarLine2
            ' The three collar notch and roll arrays start at slot 1 and fill 3, 2 and 4 slots,
            ' with the same counts on the jacket and jumpsuit screens.
            CollarShawlNotchBtns(1) = frmShirts.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmShirts.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmShirts.optShawlNotchType3
            CollarNotchBtns(1) = frmShirts.optNotchType1
            CollarNotchBtns(2) = frmShirts.optNotchType2
            CollarRollBtns(1) = frmShirts.optRollType1
            CollarRollBtns(2) = frmShirts.optRollType2
            CollarRollBtns(3) = frmShirts.optRollType3
            CollarRollBtns(4) = frmShirts.optRollType4
            ' The lapel shape buttons come before the lapel buttons here, and the jacket loader
            ' uses the reverse order. They are separate arrays, so the order has no effect.
            LapelShapeBtns(1) = frmShirts.optLapelShape1
            LapelShapeBtns(2) = frmShirts.optLapelShape2
            LapelBtns(1) = frmShirts.optLapel1
            LapelBtns(2) = frmShirts.optLapel2
            LapelBtns(3) = frmShirts.optLapel3
            ' SleeveSeamBtns uses slots 1 to 4, taken from this screen's underarm seam buttons.
            SleeveSeamBtns(1) = frmShirts.optUnderarmSeam1
            SleeveSeamBtns(2) = frmShirts.optUnderarmSeam2
            SleeveSeamBtns(3) = frmShirts.optUnderarmSeam3
            SleeveSeamBtns(4) = frmShirts.optUnderarmSeam4
            SleeveHemShapeBtns(1) = frmShirts.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmShirts.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmShirts.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmShirts.optSleeveHemShape4
            ' The defaults loader puts its own sleeve length buttons into DSleeveLengthBtns. These
            ' SleeveLengthBtns slots are not overwritten by a visit to the defaults screen.
            SleeveLengthBtns(1) = frmShirts.optSlvLength1
            SleeveLengthBtns(2) = frmShirts.optSlvLength2
            SleeveLengthBtns(3) = frmShirts.optSlvLength3
            SleeveLengthBtns(4) = frmShirts.optSlvLength4
            ' The three sleeve cap buttons are set by the shirt, jacket and jumpsuit loaders.
            cmdCapReset = frmShirts.cmdCapReset
            cmdCapDown = frmShirts.cmdCapDown
            cmdCapUp = frmShirts.cmdCapUp
            ' SleevePlacketBtns fills slots 0 to 2, unlike most arrays here, which start at 1.
            SleevePlacketBtns(0) = frmShirts.optPlacket0
            SleevePlacketBtns(1) = frmShirts.optPlacket1
            SleevePlacketBtns(2) = frmShirts.optPlacket2
            ' chkSleeveGusset is the sleeve gusset box. The jumpsuit and pants loaders also set a
            ' separate chkPantGusset.
            chkSleeveGusset = frmShirts.chkSleeveGusset
            ' chkDetachableSleeve takes the screen's chkDetachable box.
            chkDetachableSleeve = frmShirts.chkDetachable
            ' chkDetachableSleeve and chkShoulderPlacket are shared by the shirt, jacket and
            ' jumpsuit loaders.
            chkShoulderPlacket = frmShirts.chkShoulderPlacket
            ' All eleven LPockets slots, 0 to 10, are replaced here, as they are in the jacket,
            ' jumpsuit and pants loaders.
            LPockets(0) = frmShirts.optLPocket0
            LPockets(1) = frmShirts.optLPocket1
            LPockets(2) = frmShirts.optLPocket2
            LPockets(3) = frmShirts.optLPocket3
            LPockets(4) = frmShirts.optLPocket4
            LPockets(5) = frmShirts.optLPocket5
            LPockets(6) = frmShirts.optLPocket6
            LPockets(7) = frmShirts.optLPocket7
            LPockets(8) = frmShirts.optLPocket8
            LPockets(9) = frmShirts.optLPocket9
            LPockets(10) = frmShirts.optLPocket10
            ' The torso dart arrays use slots 0 to 2. The defaults loader fills DFTorsoDartBtns
            ' and DBTorsoDartBtns instead, so these stay in place.
            FTorsoDartBtns(0) = frmShirts.optFTorsoDarts0
            FTorsoDartBtns(1) = frmShirts.optFTorsoDarts1
            FTorsoDartBtns(2) = frmShirts.optFTorsoDarts2
            BTorsoDartBtns(0) = frmShirts.optBTorsoDarts0
            BTorsoDartBtns(1) = frmShirts.optBTorsoDarts1
            BTorsoDartBtns(2) = frmShirts.optBTorsoDarts2
            ' WaistFitBtns slots 1 to 3 are shared by the shirt, jacket, jumpsuit and pants
            ' loaders.
            WaistFitBtns(1) = frmShirts.optWaistFit1
            WaistFitBtns(2) = frmShirts.optWaistFit2
            WaistFitBtns(3) = frmShirts.optWaistFit3
            ' HemShapeBtns slots 1 to 5 are set by the shirt, jacket and jumpsuit loaders.
            HemShapeBtns(1) = frmShirts.optHemShape1
            HemShapeBtns(2) = frmShirts.optHemShape2
            HemShapeBtns(3) = frmShirts.optHemShape3
            HemShapeBtns(4) = frmShirts.optHemShape4
            HemShapeBtns(5) = frmShirts.optHemShape5
            ' Shirts and jackets feed optHem buttons into HemBtns, while the pants and jumpsuit
            ' loaders send the same names to PantHemBtns.
            HemBtns(0) = frmShirts.optHem0
            HemBtns(1) = frmShirts.optHem1
            HemBtns(2) = frmShirts.optHem2
            HemBtns(3) = frmShirts.optHem3
            HemBtns(4) = frmShirts.optHem4
            HemBtns(5) = frmShirts.optHem5
            ' lblCapEase is a label on this screen. It is set by the shirt, jacket and jumpsuit
            ' loaders.
            lblCapEase = frmShirts.lblCapEase
            ' Pocket lists use slots 1 to 8, and each width and height pair shares the pocket's
            ' index. For example, cmbPocketWidth(3) and cmbPocketHeight(3) belong with
            ' cmbPocket(3).
            cmbPocket(1) = frmShirts.cmbPocket1
            cmbPocket(2) = frmShirts.cmbPocket2
            cmbPocket(3) = frmShirts.cmbPocket3
            cmbPocket(4) = frmShirts.cmbPocket4
            cmbPocket(5) = frmShirts.cmbPocket5
            cmbPocket(6) = frmShirts.cmbPocket6
            cmbPocket(7) = frmShirts.cmbPocket7
            cmbPocket(8) = frmShirts.cmbPocket8
            ' Each width and height pair is assigned together for one index. The order within a
            ' pair does not matter, because each slot is written once.
            cmbPocketWidth(1) = frmShirts.cmbPktWidth1
            cmbPocketHeight(1) = frmShirts.cmbPktHeight1
            cmbPocketWidth(2) = frmShirts.cmbPktWidth2
            cmbPocketHeight(2) = frmShirts.cmbPktHeight2
            cmbPocketWidth(3) = frmShirts.cmbPktWidth3
            cmbPocketHeight(3) = frmShirts.cmbPktHeight3
            cmbPocketWidth(4) = frmShirts.cmbPktWidth4
            cmbPocketHeight(4) = frmShirts.cmbPktHeight4
            cmbPocketWidth(5) = frmShirts.cmbPktWidth5
            cmbPocketHeight(5) = frmShirts.cmbPktHeight5
            cmbPocketWidth(6) = frmShirts.cmbPktWidth6
            cmbPocketHeight(6) = frmShirts.cmbPktHeight6
            cmbPocketWidth(7) = frmShirts.cmbPktWidth7
            cmbPocketHeight(7) = frmShirts.cmbPktHeight7
            cmbPocketWidth(8) = frmShirts.cmbPktWidth8
            cmbPocketHeight(8) = frmShirts.cmbPktHeight8
            ' This loader sets the neck and arm nudges but not the pant ones, which keep whatever
            ' an earlier loader stored.
            seBNeckUpDown = frmShirts.seBNeckUpDown
            seBNeckLeftRight = frmShirts.seBNeckLeftRight
            seFNeckUpDown = frmShirts.seFNeckUpDown
            seFNeckLeftRight = frmShirts.seFNeckLeftRight
            btnFNeckReset = frmShirts.btnFNeckReset
            btnBNeckReset = frmShirts.btnBNeckReset
            ' This loader also sets both arm reset buttons, which the defaults loader leaves on
            ' the last garment screen.
            seBArmUpDown = frmShirts.seBArmUpDown
            seBArmLeftRight = frmShirts.seBArmLeftRight
            seFArmUpDown = frmShirts.seFArmUpDown
            seFArmLeftRight = frmShirts.seFArmLeftRight
            btnFArmReset = frmShirts.btnFArmReset
            btnBArmReset = frmShirts.btnBArmReset
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' As in every loader here, the error is reported and the method returns normally with
            ' a partial set of references.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADSHIRTCONTROLARRAYS

    '---------------------------------------------------------------------------------
    Friend Sub LoadJacketControlArrays()
        '---------------------------------------------------------------------------------
        Try

            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmJackets.tbHome
            ' Points the shared references at the jacket screen. Names it does not assign, such as
            ' the pant nudge controls, keep an earlier screen's controls.
            tbCharts = frmJackets.tbCharts
            tbDefaults = frmJackets.tbDefaults
            tbGuideSheet = frmJackets.tbGuideSheet
            tbSave = frmJackets.tbSave
            tbPrint = frmJackets.tbPrint
            tbHelp = frmJackets.tbHelp
            tbCalc = frmJackets.tbCalc
            tbFullScreen = frmJackets.tbFullScreen
            tbZoomAll = frmJackets.tbZoomAll
            tbZoomWin = frmJackets.tbZoomWin
            tbEase = frmJackets.tbEase
            tbDecimal = frmJackets.tbDecimal
            ' The jacket screen supplies the same five style lists as the shirt screen.
            lstMainStyles = frmJackets.lstMainStyles
            lstFNeckStyles = frmJackets.lstFNeckStyles
            lstSleeveStyles = frmJackets.lstSleeveStyles
            lstSleeveCuffStyles = frmJackets.lstSleeveCuffs
            lstCollarStyles = frmJackets.lstCollarStyles
            chkSort = frmJackets.chkSort
            tabAll = frmJackets.tabAll

            ' The repeated toolbar group sets the same controls a second time and adds tbSloper.
            tbHome = frmJackets.tbHome
            tbCharts = frmJackets.tbCharts
            tbDefaults = frmJackets.tbDefaults
            tbSave = frmJackets.tbSave
            tbPrint = frmJackets.tbPrint
            tbGuideSheet = frmJackets.tbGuideSheet
            tbSloper = frmJackets.tbSloper
            tbHelp = frmJackets.tbHelp
            tbZoomAll = frmJackets.tbZoomAll
            tbZoomWin = frmJackets.tbZoomWin
            tbFullScreen = frmJackets.tbFullScreen
            tbEase = frmJackets.tbEase
            tbDecimal = frmJackets.tbDecimal


            ' The three drawing views and the three rich text boxes below all move to the jacket
            ' screen.
            CAD1 = frmJackets.CAD1
            CAD2 = frmJackets.CAD2
            CAD3 = frmJackets.CAD3
            rtfSummary = frmJackets.rtfSummary
            rtfDimensions = frmJackets.rtfDimensions
            rtfDefaults = frmJackets.rtfDefaults
            ' Among these loaders, only the jacket loader sets cmbRaiseWaist.
            cmbRaiseWaist = frmJackets.cmbRaiseWaist
            ' cmbCasingWidth is set here, and chkCasing is set further down, so both casing
            ' controls come from this screen.
            cmbCasingWidth = frmJackets.cmbCasingWidth
            cmbFHemDepth = frmJackets.cmbFHemDepth
            cmbPleatWidth = frmJackets.cmbPleatWidth
            ' As on shirts, cmbRuffleWidth comes from a list of the same name, not from a flounce
            ' list.
            cmbRuffleWidth = frmJackets.cmbRuffleWidth
            cmbFNeckDepth = frmJackets.cmbFNeckDepth
            cmbBNeckDepth = frmJackets.cmbBNeckDepth
            cmbNeckPoint = frmJackets.cmbNeckPoint
            cmbNeckWidth = frmJackets.cmbNeckWidth
            cmbNeckSplit = frmJackets.cmbNeckSplit
            ' The button and zipper lists are shared with the shirt and jumpsuit screens.
            cmbButton = frmJackets.cmbButton
            cmbZipperType = frmJackets.cmbZipperType
            ' The shoulder dart position and dart length lists use the same names as on the shirt
            ' screen.
            cmbShoulderDartPos = frmJackets.cmbShoulderDartPos
            cmbBShoulderDartLen = frmJackets.cmbBShoulderDartLen
            cmbFLDartLength = frmJackets.cmbFLDartLength
            cmbBLDartLength = frmJackets.cmbBLDartLength
            cmbFUDartLength = frmJackets.cmbFUDartLength
            cmbBUDartLength = frmJackets.cmbBUDartLength
            cmbSideArmPoint = frmJackets.cmbSideArmPoint
            cmbTummyAdj = frmJackets.cmbTummyAdj
            ' The torso dart position lists are set by the sloper, shirt, jacket, jumpsuit and
            ' defaults loaders.
            cmbFTorsoDartPosition = frmJackets.cmbFTorsoDartPosition
            cmbBTorsoDartPosition = frmJackets.cmbBTorsoDartPosition
            cmbShoulderLength = frmJackets.cmbShoulderLength
            cmbShoulderPoint = frmJackets.cmbShoulderPoint
            cmbArmhole = frmJackets.cmbArmhole
            cmbShoulderHeight = frmJackets.cmbShoulderHeight
            cmbDartWidth = frmJackets.cmbDartWidth
            ' The front and back yoke depth lists match the shirt loader's.
            cmbFYokeDepth = frmJackets.cmbFYokeDepth
            cmbBYokeDepth = frmJackets.cmbBYokeDepth
            cmbLength = frmJackets.cmbLength
            cmbStretch = frmJackets.cmbStretch
            ' Pocket placement lists are shared with the shirt, jumpsuit and pants screens.
            cmbLPocketHeight = frmJackets.cmbLPocketHeight
            cmbPktDepth = frmJackets.cmbPktDepth
            cmbPktOpen = frmJackets.cmbPktOpen
            cmbPktBag = frmJackets.cmbPktBag
            ' The jacket fills all ten sleeve lists, as the shirt and jumpsuit loaders do.
            cmbSleeveHemCir = frmJackets.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmJackets.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmJackets.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmJackets.cmbSleeveCapHeight
            cmbSleeveLength = frmJackets.cmbSleeveLength
            cmbSleeveHemWidth = frmJackets.cmbSleeveHemWidth
            cmbSleeveFlare = frmJackets.cmbSleeveFlare
            cmbSleeveElbowCir = frmJackets.cmbSleeveElbowCir
            cmbSleeveElbowDepth = frmJackets.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmJackets.cmbSleevePleatWidth
            ' The collar and lapel lists here are the same set that the shirt loader fills.
            cmbCollar = frmJackets.cmbCollar
            cmbCollarBandWidth = frmJackets.cmbCollarBandWidth
            cmbCollarBandHeight = frmJackets.cmbCollarBandHeight
            cmbCollarPoints = frmJackets.cmbCollarPoints
            cmbCollarSpread = frmJackets.cmbCollarSpread
            cmbNotchWidth = frmJackets.cmbNotchWidth
            cmbNotchDepth = frmJackets.cmbNotchDepth
            cmbNotchPoint = frmJackets.cmbNotchPoint
            cmbLapelAngle = frmJackets.cmbLapelAngle
            cmbLapelWidth = frmJackets.cmbLapelWidth
            cmbPeakDepth = frmJackets.cmbPeakDepth
            cmbNotchAngle = frmJackets.cmbNotchAngle
            ' The front and back extension lists are set here, as on shirts.
            cmbCfExtension = frmJackets.cmbCfExtension
            cmbCbExtension = frmJackets.cmbCbExtension
            cmbFlare = frmJackets.cmbFlare
            ' cmbKickPleat is set only by this loader. chkBKickPleat also comes from the shirt and
            ' jumpsuit screens.
            cmbKickPleat = frmJackets.cmbKickPleat
            ' cmbBeltWidth, chkBeltBack and chkBeltFront are set only by the jacket loader.
            cmbBeltWidth = frmJackets.cmbBeltWidth
            ' chkSfBoxPleat takes the screen's chkSFPleat box.
            chkSfBoxPleat = frmJackets.chkSFPleat
            chkCfBoxPleat = frmJackets.chkCfBoxPleat
            chkCbBoxPleat = frmJackets.chkCbBoxPleat
            chkBKickPleat = frmJackets.chkBKickPleat
            chkBeltBack = frmJackets.chkBeltBack
            chkBeltFront = frmJackets.chkBeltFront
            ' As on shirts, the jacket supplies chest, waist and hip ease but not crotch ease.
            cmbChestEase = frmJackets.cmbChestEase
            cmbWaistEase = frmJackets.cmbWaistEase
            cmbHipEase = frmJackets.cmbHipEase
            cmbSeams = frmJackets.cmbSeams
            cmbFacings = frmJackets.cmbFacings
            ' cmbHemWidth takes the screen's cmbHem list, the same mapping used by the shirt,
            ' jumpsuit, pants and defaults loaders.
            cmbHemWidth = frmJackets.cmbHem
            chkCasing = frmJackets.chkCasing
            ' The yoke check boxes and yoke option arrays match the shirt loader's slots.
            chkFYoke = frmJackets.chkFYoke
            chkBYoke = frmJackets.chkBYoke
            YokeStyleBtns(1) = frmJackets.optYokeStyle1
            YokeStyleBtns(2) = frmJackets.optYokeStyle2
            YokeStyleBtns(3) = frmJackets.optYokeStyle3
            YokeStyleBtns(4) = frmJackets.optYokeStyle4
            YokeSeamBtns(1) = frmJackets.optYokeSeam1
            YokeSeamBtns(2) = frmJackets.optYokeSeam2
            YokeSeamBtns(3) = frmJackets.optYokeSeam3
            YokeSeamBtns(4) = frmJackets.optYokeSeam4
            YokeSeamBtns(5) = frmJackets.optYokeSeam5
            ' Among these loaders, PeplumBtns and CbStyleBtns are set only here.
            PeplumBtns(1) = frmJackets.optPeplum1
            PeplumBtns(2) = frmJackets.optPeplum2
            PeplumBtns(3) = frmJackets.optPeplum3
            CbStyleBtns(1) = frmJackets.optCbBack1
            CbStyleBtns(2) = frmJackets.optCbBack2
            ' BNeckBtns slots 1 to 5 are shared by the shirt, jacket and jumpsuit loaders.
            BNeckBtns(1) = frmJackets.optBNeck1
            BNeckBtns(2) = frmJackets.optBNeck2
            BNeckBtns(3) = frmJackets.optBNeck3
            BNeckBtns(4) = frmJackets.optBNeck4
            BNeckBtns(5) = frmJackets.optBNeck5
            ' As on shirts, UClosureBtns gets slots 0 to 5 and 14.
            UClosureBtns(0) = frmJackets.optClosure0
            UClosureBtns(1) = frmJackets.optClosure1
            UClosureBtns(2) = frmJackets.optClosure2
            UClosureBtns(3) = frmJackets.optClosure3
            UClosureBtns(4) = frmJackets.optClosure4
            UClosureBtns(5) = frmJackets.optClosure5
            UClosureBtns(14) = frmJackets.optClosure14
            BClosureBtns(0) = frmJackets.optBClosure0
            BClosureBtns(1) = frmJackets.optBClosure1
            BClosureBtns(2) = frmJackets.optBClosure2
            BClosureBtns(3) = frmJackets.optBClosure3
            BClosureBtns(4) = frmJackets.optBClosure4
            ' The front and back dart button arrays fill the same slots as in the shirt loader, 0
            ' to 4 and 0 to 9.
            UFDartBtns(0) = frmJackets.optFDarts0
            UFDartBtns(1) = frmJackets.optFDarts1
            UFDartBtns(2) = frmJackets.optFDarts2
            UFDartBtns(3) = frmJackets.optFDarts3
            UFDartBtns(4) = frmJackets.optFDarts4
            UBDartBtns(0) = frmJackets.optBDarts0
            UBDartBtns(1) = frmJackets.optBDarts1
            UBDartBtns(2) = frmJackets.optBDarts2
            UBDartBtns(3) = frmJackets.optBDarts3
            UBDartBtns(4) = frmJackets.optBDarts4
            UBDartBtns(5) = frmJackets.optBDarts5
            UBDartBtns(6) = frmJackets.optBDarts6
            UBDartBtns(7) = frmJackets.optBDarts7
            UBDartBtns(8) = frmJackets.optBDarts8
            UBDartBtns(9) = frmJackets.optBDarts9
            ' HemSweepBtns is filled only here and in the shirt loader.
            HemSweepBtns(1) = frmJackets.optHemSweep1
            HemSweepBtns(2) = frmJackets.optHemSweep2
            chkCollarBand = frmJackets.chkCollarBand
            ' The collar style, shawl notch, notch and roll arrays use the same slot ranges as on
            ' shirts.
            CollarStyleBtns(1) = frmJackets.optCollarLine1
            CollarStyleBtns(2) = frmJackets.optCollarLine2
            CollarShawlNotchBtns(1) = frmJackets.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmJackets.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmJackets.optShawlNotchType3
            CollarNotchBtns(1) = frmJackets.optNotchType1
            CollarNotchBtns(2) = frmJackets.optNotchType2
            CollarRollBtns(1) = frmJackets.optRollType1
            CollarRollBtns(2) = frmJackets.optRollType2
            CollarRollBtns(3) = frmJackets.optRollType3
            CollarRollBtns(4) = frmJackets.optRollType4
            ' The lapel buttons come before the lapel shape buttons here. They are separate
            ' arrays, so the order differs from the shirt loader without any effect.
            LapelBtns(1) = frmJackets.optLapel1
            LapelBtns(2) = frmJackets.optLapel2
            LapelBtns(3) = frmJackets.optLapel3
            LapelShapeBtns(1) = frmJackets.optLapelShape1
            LapelShapeBtns(2) = frmJackets.optLapelShape2
            SleeveSeamBtns(1) = frmJackets.optUnderarmSeam1
            SleeveSeamBtns(2) = frmJackets.optUnderarmSeam2
            SleeveSeamBtns(3) = frmJackets.optUnderarmSeam3
            SleeveSeamBtns(4) = frmJackets.optUnderarmSeam4
            ' The cap buttons are assigned before the sleeve hem shape buttons here. Each line is
            ' independent, so the order does not matter.
            cmdCapReset = frmJackets.cmdCapReset
            cmdCapDown = frmJackets.cmdCapDown
            cmdCapUp = frmJackets.cmdCapUp
            SleeveHemShapeBtns(1) = frmJackets.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmJackets.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmJackets.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmJackets.optSleeveHemShape4
            ' SleeveLengthBtns slots 1 to 4 match the shirt and jumpsuit loaders.
            SleeveLengthBtns(1) = frmJackets.optSlvLength1
            SleeveLengthBtns(2) = frmJackets.optSlvLength2
            SleeveLengthBtns(3) = frmJackets.optSlvLength3
            SleeveLengthBtns(4) = frmJackets.optSlvLength4
            ' SleevePlacketBtns fills slots 0 to 2 here too.
            SleevePlacketBtns(0) = frmJackets.optPlacket0
            SleevePlacketBtns(1) = frmJackets.optPlacket1
            SleevePlacketBtns(2) = frmJackets.optPlacket2
            chkSleeveGusset = frmJackets.chkSleeveGusset
            chkDetachableSleeve = frmJackets.chkDetachable
            chkShoulderPlacket = frmJackets.chkShoulderPlacket
            ' All eleven pocket option slots come from the jacket screen.
            LPockets(0) = frmJackets.optLPocket0
            LPockets(1) = frmJackets.optLPocket1
            LPockets(2) = frmJackets.optLPocket2
            LPockets(3) = frmJackets.optLPocket3
            LPockets(4) = frmJackets.optLPocket4
            LPockets(5) = frmJackets.optLPocket5
            LPockets(6) = frmJackets.optLPocket6
            LPockets(7) = frmJackets.optLPocket7
            LPockets(8) = frmJackets.optLPocket8
            LPockets(9) = frmJackets.optLPocket9
            LPockets(10) = frmJackets.optLPocket10
            ' The torso dart arrays fill slots 0 to 2, as on the shirt screen.
            FTorsoDartBtns(0) = frmJackets.optFTorsoDarts0
            FTorsoDartBtns(1) = frmJackets.optFTorsoDarts1
            FTorsoDartBtns(2) = frmJackets.optFTorsoDarts2
            BTorsoDartBtns(0) = frmJackets.optBTorsoDarts0
            BTorsoDartBtns(1) = frmJackets.optBTorsoDarts1
            BTorsoDartBtns(2) = frmJackets.optBTorsoDarts2
            ' WaistFitBtns and HemShapeBtns use the same slots as on the shirt screen.
            WaistFitBtns(1) = frmJackets.optWaistFit1
            WaistFitBtns(2) = frmJackets.optWaistFit2
            WaistFitBtns(3) = frmJackets.optWaistFit3
            HemShapeBtns(1) = frmJackets.optHemShape1
            HemShapeBtns(2) = frmJackets.optHemShape2
            HemShapeBtns(3) = frmJackets.optHemShape3
            HemShapeBtns(4) = frmJackets.optHemShape4
            HemShapeBtns(5) = frmJackets.optHemShape5
            ' As on shirts, the optHem buttons go to HemBtns slots 0 to 5.
            HemBtns(0) = frmJackets.optHem0
            HemBtns(1) = frmJackets.optHem1
            HemBtns(2) = frmJackets.optHem2
            HemBtns(3) = frmJackets.optHem3
            HemBtns(4) = frmJackets.optHem4
            HemBtns(5) = frmJackets.optHem5
            ' Among these loaders, LiningBtns is set only by the jacket loader.
            LiningBtns(1) = frmJackets.optLining1
            LiningBtns(2) = frmJackets.optLining2
            ' lblCapEase points at the jacket screen's label.
            lblCapEase = frmJackets.lblCapEase
            ' The jacket fills all eight pocket lists with their width and height pairs.
            cmbPocket(1) = frmJackets.cmbPocket1
            cmbPocket(2) = frmJackets.cmbPocket2
            cmbPocket(3) = frmJackets.cmbPocket3
            cmbPocket(4) = frmJackets.cmbPocket4
            cmbPocket(5) = frmJackets.cmbPocket5
            cmbPocket(6) = frmJackets.cmbPocket6
            cmbPocket(7) = frmJackets.cmbPocket7
            cmbPocket(8) = frmJackets.cmbPocket8
            cmbPocketWidth(1) = frmJackets.cmbPktWidth1
            cmbPocketHeight(1) = frmJackets.cmbPktHeight1
            cmbPocketWidth(2) = frmJackets.cmbPktWidth2
            cmbPocketHeight(2) = frmJackets.cmbPktHeight2
            cmbPocketWidth(3) = frmJackets.cmbPktWidth3
            cmbPocketHeight(3) = frmJackets.cmbPktHeight3
            cmbPocketWidth(4) = frmJackets.cmbPktWidth4
            cmbPocketHeight(4) = frmJackets.cmbPktHeight4
            cmbPocketWidth(5) = frmJackets.cmbPktWidth5
            cmbPocketHeight(5) = frmJackets.cmbPktHeight5
            cmbPocketWidth(6) = frmJackets.cmbPktWidth6
            cmbPocketHeight(6) = frmJackets.cmbPktHeight6
            cmbPocketWidth(7) = frmJackets.cmbPktWidth7
            cmbPocketHeight(7) = frmJackets.cmbPktHeight7
            cmbPocketWidth(8) = frmJackets.cmbPktWidth8
            cmbPocketHeight(8) = frmJackets.cmbPktHeight8
            ' The neck and arm adjust controls and all four reset buttons come from this screen.
            ' The pant adjust controls are not touched.
            seBNeckUpDown = frmJackets.seBNeckUpDown
            seBNeckLeftRight = frmJackets.seBNeckLeftRight
            seFNeckUpDown = frmJackets.seFNeckUpDown
            seFNeckLeftRight = frmJackets.seFNeckLeftRight
            btnFNeckReset = frmJackets.btnFNeckReset
            btnBNeckReset = frmJackets.btnBNeckReset
            seBArmUpDown = frmJackets.seBArmUpDown
            seBArmLeftRight = frmJackets.seBArmLeftRight
            seFArmUpDown = frmJackets.seFArmUpDown
            seFArmLeftRight = frmJackets.seFArmLeftRight
            btnFArmReset = frmJackets.btnFArmReset
            btnBArmReset = frmJackets.btnBArmReset

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported under this loader's own name, and later assignments are
            ' skipped.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADJACKETCONTROLARRAYS

    '---------------------------------------------------------------------------------
    Friend Sub LoadJumpsuitControlArrays()
        '---------------------------------------------------------------------------------
        Try

            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmJumpsuits.tbHome
            ' Points the shared references at the jumpsuit screen. It covers both the bodice and
            ' the pant controls, so it fills more of the shared names than any other garment
            ' loader.
            tbCharts = frmJumpsuits.tbCharts
            tbDefaults = frmJumpsuits.tbDefaults
            tbGuideSheet = frmJumpsuits.tbGuideSheet
            tbSave = frmJumpsuits.tbSave
            tbPrint = frmJumpsuits.tbPrint
            tbHelp = frmJumpsuits.tbHelp
            tbCalc = frmJumpsuits.tbCalc
            tbFullScreen = frmJumpsuits.tbFullScreen
            tbZoomAll = frmJumpsuits.tbZoomAll
            tbZoomWin = frmJumpsuits.tbZoomWin
            tbEase = frmJumpsuits.tbEase
            tbDecimal = frmJumpsuits.tbDecimal
            ' The jumpsuit supplies the same five style lists as the shirt and jacket screens.
            lstMainStyles = frmJumpsuits.lstMainStyles
            lstFNeckStyles = frmJumpsuits.lstFNeckStyles
            lstSleeveStyles = frmJumpsuits.lstSleeveStyles
            lstSleeveCuffStyles = frmJumpsuits.lstSleeveCuffs
            lstCollarStyles = frmJumpsuits.lstCollarStyles
            chkSort = frmJumpsuits.chkSort
            tabAll = frmJumpsuits.tabAll

            ' The repeated toolbar group again adds tbSloper and leaves out tbCalc.
            tbHome = frmJumpsuits.tbHome
            tbCharts = frmJumpsuits.tbCharts
            tbDefaults = frmJumpsuits.tbDefaults
            tbSave = frmJumpsuits.tbSave
            tbPrint = frmJumpsuits.tbPrint
            tbGuideSheet = frmJumpsuits.tbGuideSheet
            tbSloper = frmJumpsuits.tbSloper
            tbHelp = frmJumpsuits.tbHelp
            tbZoomAll = frmJumpsuits.tbZoomAll
            tbZoomWin = frmJumpsuits.tbZoomWin
            tbFullScreen = frmJumpsuits.tbFullScreen
            tbEase = frmJumpsuits.tbEase
            tbDecimal = frmJumpsuits.tbDecimal


            ' The drawing views and the rich text boxes move to the jumpsuit screen together.
            CAD1 = frmJumpsuits.CAD1
            CAD2 = frmJumpsuits.CAD2
            CAD3 = frmJumpsuits.CAD3
            rtfSummary = frmJumpsuits.rtfSummary
            rtfDimensions = frmJumpsuits.rtfDimensions
            rtfDefaults = frmJumpsuits.rtfDefaults

            ' Jumpsuit crotch-cut choices share the CrotchCutBtns array with pants.
            CrotchCutBtns(1) = frmJumpsuits.optPantCut1
            CrotchCutBtns(2) = frmJumpsuits.optPantCut2
            CrotchCutBtns(3) = frmJumpsuits.optPantCut3
            ' cmbStretch, cmbPleatWidth and cmbZipperType are shared with the pants screen as well
            ' as the bodice screens.
            cmbStretch = frmJumpsuits.cmbStretch
            cmbPleatWidth = frmJumpsuits.cmbPleatWidth
            cmbZipperType = frmJumpsuits.cmbZipperType
            chkBKickPleat = frmJumpsuits.chkBKickPleat
            ' cmbFlare is assigned again further down from the same control, so the reference ends
            ' the same either way.
            cmbFlare = frmJumpsuits.cmbFlare
            ' cmbCrotchWidth comes from the sloper, jumpsuit and pants screens only.
            cmbCrotchWidth = frmJumpsuits.cmbCrotchWidth
            ' cmbCuffWidth is set only by the jumpsuit and pants loaders.
            cmbCuffWidth = frmJumpsuits.cmbCuffWidth
            ' The shared ruffle width name points at this screen's flounce width list.
            cmbRuffleWidth = frmJumpsuits.cmbFlounceWidth
            chkCfBoxPleat = frmJumpsuits.chkCfBoxPleat
            chkCbBoxPleat = frmJumpsuits.chkCbBoxPleat
            ' The neck lists come from the jumpsuit screen, as on the sloper, shirt and jacket
            ' screens.
            cmbFNeckDepth = frmJumpsuits.cmbFNeckDepth
            cmbBNeckDepth = frmJumpsuits.cmbBNeckDepth
            cmbNeckPoint = frmJumpsuits.cmbNeckPoint
            cmbNeckWidth = frmJumpsuits.cmbNeckWidth
            cmbNeckSplit = frmJumpsuits.cmbNeckSplit
            cmbButton = frmJumpsuits.cmbButton
            ' cmbCasingWidth is set here, but chkCasing is not. That box stays on the last shirt
            ' or jacket screen.
            cmbCasingWidth = frmJumpsuits.cmbCasingWidth
            ' The shoulder dart and dart length lists match the names used by the shirt and jacket
            ' loaders.
            cmbShoulderDartPos = frmJumpsuits.cmbShoulderDartPos
            cmbBShoulderDartLen = frmJumpsuits.cmbBShoulderDartLen
            cmbFLDartLength = frmJumpsuits.cmbFLDartLength
            cmbBLDartLength = frmJumpsuits.cmbBLDartLength
            cmbFUDartLength = frmJumpsuits.cmbFUDartLength
            cmbBUDartLength = frmJumpsuits.cmbBUDartLength
            cmbFTorsoDartPosition = frmJumpsuits.cmbFTorsoDartPosition
            cmbBTorsoDartPosition = frmJumpsuits.cmbBTorsoDartPosition
            ' The jumpsuit loader does not set cmbTummyAdj, cmbCfExtension or cmbCbExtension, so
            ' those keep an earlier screen's lists.
            cmbSideArmPoint = frmJumpsuits.cmbSideArmPoint
            cmbShoulderLength = frmJumpsuits.cmbShoulderLength
            cmbShoulderPoint = frmJumpsuits.cmbShoulderPoint
            cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
            cmbArmhole = frmJumpsuits.cmbArmhole
            ' cmbShoulderHeight was already assigned from the same control two lines up. The
            ' second assignment leaves it unchanged.
            cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
            cmbDartWidth = frmJumpsuits.cmbDartWidth
            ' The front and back yoke depth lists match the shirt and jacket loaders.
            cmbFYokeDepth = frmJumpsuits.cmbFYokeDepth
            cmbBYokeDepth = frmJumpsuits.cmbBYokeDepth
            cmbLength = frmJumpsuits.cmbLength
            ' The hip and knee lists are shared with the pants screen. The defaults loader also
            ' replaces all four.
            cmbHipDepth = frmJumpsuits.cmbHipDepth
            cmbHipShape = frmJumpsuits.cmbHipShape
            cmbKneeDepth = frmJumpsuits.cmbKneeDepth
            cmbFlare = frmJumpsuits.cmbFlare
            cmbKneeWidth = frmJumpsuits.cmbKneeWidth
            ' cmbHemCir is set only by the jumpsuit and pants loaders.
            cmbHemCir = frmJumpsuits.cmbHemCir
            ' cmbPantHemMove is shared by the sloper, jumpsuit, pants and defaults loaders.
            cmbPantHemMove = frmJumpsuits.cmbPantHemMove
            ' The pocket placement lists come from this screen, as on shirts, jackets and pants.
            cmbLPocketHeight = frmJumpsuits.cmbLPocketHeight
            cmbPktDepth = frmJumpsuits.cmbPktDepth
            cmbPktOpen = frmJumpsuits.cmbPktOpen
            cmbPktBag = frmJumpsuits.cmbPktBag
            ' All ten sleeve lists come from the jumpsuit screen.
            cmbSleeveHemCir = frmJumpsuits.cmbSleeveHemCir
            cmbSleeveCuffWidth = frmJumpsuits.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmJumpsuits.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmJumpsuits.cmbSleeveCapHeight
            cmbSleeveLength = frmJumpsuits.cmbSleeveLength
            cmbSleeveHemWidth = frmJumpsuits.cmbSleeveHemWidth
            cmbSleeveFlare = frmJumpsuits.cmbSleeveFlare
            cmbSleeveElbowCir = frmJumpsuits.cmbSleeveElbowCir
            cmbSleeveElbowDepth = frmJumpsuits.cmbSleeveElbowDepth
            cmbSleevePleatWidth = frmJumpsuits.cmbSleevePleatWidth
            ' The collar and lapel lists match the shirt and jacket loaders.
            cmbCollar = frmJumpsuits.cmbCollar
            cmbCollarBandWidth = frmJumpsuits.cmbCollarBandWidth
            cmbCollarBandHeight = frmJumpsuits.cmbCollarBandHeight
            cmbCollarPoints = frmJumpsuits.cmbCollarPoints
            cmbCollarSpread = frmJumpsuits.cmbCollarSpread
            cmbNotchWidth = frmJumpsuits.cmbNotchWidth
            cmbNotchDepth = frmJumpsuits.cmbNotchDepth
            cmbNotchPoint = frmJumpsuits.cmbNotchPoint
            cmbLapelAngle = frmJumpsuits.cmbLapelAngle
            cmbLapelWidth = frmJumpsuits.cmbLapelWidth
            cmbPeakDepth = frmJumpsuits.cmbPeakDepth
            cmbNotchAngle = frmJumpsuits.cmbNotchAngle
            ' The crotch extension lists are shared with the sloper, pants and defaults loaders.
            cmbFCrotchExt = frmJumpsuits.cmbFCrotchExt
            cmbBCrotchExt = frmJumpsuits.cmbBCrotchExt
            ' Like the sloper, this loader sets all four ease lists, crotch ease included.
            cmbChestEase = frmJumpsuits.cmbChestEase
            cmbWaistEase = frmJumpsuits.cmbWaistEase
            cmbHipEase = frmJumpsuits.cmbHipEase
            cmbCrotchEase = frmJumpsuits.cmbCrotchEase
            cmbSeams = frmJumpsuits.cmbSeams
            ' cmbFacings and cmbHemWidth use the same source names as in the other garment
            ' loaders.
            cmbFacings = frmJumpsuits.cmbFacings
            cmbHemWidth = frmJumpsuits.cmbHem

            ' BikiniStyleBtns takes the leotard leg-cut buttons here and fills slot 4, which the
            ' pants loader does not overwrite.
            BikiniStyleBtns(1) = frmJumpsuits.optLeotardLegCut1
            BikiniStyleBtns(2) = frmJumpsuits.optLeotardLegCut2
            BikiniStyleBtns(3) = frmJumpsuits.optLeotardLegCut3
            BikiniStyleBtns(4) = frmJumpsuits.optLeotardLegCut4
            ' Among these loaders, PantStyleBtns is set only by the jumpsuit loader.
            PantStyleBtns(1) = frmJumpsuits.optPStyle1
            PantStyleBtns(2) = frmJumpsuits.optPStyle2
            ' PantLegStyleBtns slots 1 to 5 are shared with the pants loader.
            PantLegStyleBtns(1) = frmJumpsuits.optLegCut1
            PantLegStyleBtns(2) = frmJumpsuits.optLegCut2
            PantLegStyleBtns(3) = frmJumpsuits.optLegCut3
            PantLegStyleBtns(4) = frmJumpsuits.optLegCut4
            PantLegStyleBtns(5) = frmJumpsuits.optLegCut5
            ' The back neck, closure and dart button arrays fill the same slots as in the shirt
            ' and jacket loaders.
            BNeckBtns(1) = frmJumpsuits.optBNeck1
            BNeckBtns(2) = frmJumpsuits.optBNeck2
            BNeckBtns(3) = frmJumpsuits.optBNeck3
            BNeckBtns(4) = frmJumpsuits.optBNeck4
            BNeckBtns(5) = frmJumpsuits.optBNeck5
            UClosureBtns(0) = frmJumpsuits.optClosure0
            UClosureBtns(1) = frmJumpsuits.optClosure1
            UClosureBtns(2) = frmJumpsuits.optClosure2
            UClosureBtns(3) = frmJumpsuits.optClosure3
            UClosureBtns(4) = frmJumpsuits.optClosure4
            UClosureBtns(5) = frmJumpsuits.optClosure5
            UClosureBtns(14) = frmJumpsuits.optClosure14
            ' BClosureBtns slots 0 to 4 come from this screen.
            BClosureBtns(0) = frmJumpsuits.optBClosure0
            BClosureBtns(1) = frmJumpsuits.optBClosure1
            BClosureBtns(2) = frmJumpsuits.optBClosure2
            BClosureBtns(3) = frmJumpsuits.optBClosure3
            BClosureBtns(4) = frmJumpsuits.optBClosure4
            ' UFDartBtns 0 to 4 and UBDartBtns 0 to 9 are fully replaced, as on shirts and
            ' jackets.
            UFDartBtns(0) = frmJumpsuits.optFDarts0
            UFDartBtns(1) = frmJumpsuits.optFDarts1
            UFDartBtns(2) = frmJumpsuits.optFDarts2
            UFDartBtns(3) = frmJumpsuits.optFDarts3
            UFDartBtns(4) = frmJumpsuits.optFDarts4
            UBDartBtns(0) = frmJumpsuits.optBDarts0
            UBDartBtns(1) = frmJumpsuits.optBDarts1
            UBDartBtns(2) = frmJumpsuits.optBDarts2
            UBDartBtns(3) = frmJumpsuits.optBDarts3
            UBDartBtns(4) = frmJumpsuits.optBDarts4
            UBDartBtns(5) = frmJumpsuits.optBDarts5
            UBDartBtns(6) = frmJumpsuits.optBDarts6
            UBDartBtns(7) = frmJumpsuits.optBDarts7
            UBDartBtns(8) = frmJumpsuits.optBDarts8
            UBDartBtns(9) = frmJumpsuits.optBDarts9
            ' The yoke boxes and arrays match the shirt and jacket loaders. The jumpsuit loader
            ' sets no HemSweepBtns.
            chkFYoke = frmJumpsuits.chkFYoke
            chkBYoke = frmJumpsuits.chkBYoke
            YokeStyleBtns(1) = frmJumpsuits.optYokeStyle1
            YokeStyleBtns(2) = frmJumpsuits.optYokeStyle2
            YokeStyleBtns(3) = frmJumpsuits.optYokeStyle3
            YokeStyleBtns(4) = frmJumpsuits.optYokeStyle4
            YokeSeamBtns(1) = frmJumpsuits.optYokeSeam1
            YokeSeamBtns(2) = frmJumpsuits.optYokeSeam2
            YokeSeamBtns(3) = frmJumpsuits.optYokeSeam3
            YokeSeamBtns(4) = frmJumpsuits.optYokeSeam4
            YokeSeamBtns(5) = frmJumpsuits.optYokeSeam5
            ' The collar, lapel, cap and sleeve option arrays use the same slots as on the shirt
            ' screen.
            chkCollarBand = frmJumpsuits.chkCollarBand
            CollarStyleBtns(1) = frmJumpsuits.optCollarLine1
            CollarStyleBtns(2) = frmJumpsuits.optCollarLine2
            CollarShawlNotchBtns(1) = frmJumpsuits.optShawlNotchType1
            CollarShawlNotchBtns(2) = frmJumpsuits.optShawlNotchType2
            CollarShawlNotchBtns(3) = frmJumpsuits.optShawlNotchType3
            CollarNotchBtns(1) = frmJumpsuits.optNotchType1
            CollarNotchBtns(2) = frmJumpsuits.optNotchType2
            CollarRollBtns(1) = frmJumpsuits.optRollType1
            CollarRollBtns(2) = frmJumpsuits.optRollType2
            CollarRollBtns(3) = frmJumpsuits.optRollType3
            CollarRollBtns(4) = frmJumpsuits.optRollType4
            LapelShapeBtns(1) = frmJumpsuits.optLapelShape1
            LapelShapeBtns(2) = frmJumpsuits.optLapelShape2
            LapelBtns(1) = frmJumpsuits.optLapel1
            LapelBtns(2) = frmJumpsuits.optLapel2
            LapelBtns(3) = frmJumpsuits.optLapel3
            ' The cap buttons come before the underarm seam buttons here. The order has no effect.
            cmdCapReset = frmJumpsuits.cmdCapReset
            cmdCapDown = frmJumpsuits.cmdCapDown
            cmdCapUp = frmJumpsuits.cmdCapUp
            SleeveSeamBtns(1) = frmJumpsuits.optUnderarmSeam1
            SleeveSeamBtns(2) = frmJumpsuits.optUnderarmSeam2
            SleeveSeamBtns(3) = frmJumpsuits.optUnderarmSeam3
            SleeveSeamBtns(4) = frmJumpsuits.optUnderarmSeam4
            SleeveHemShapeBtns(1) = frmJumpsuits.optSleeveHemShape1
            SleeveHemShapeBtns(2) = frmJumpsuits.optSleeveHemShape2
            SleeveHemShapeBtns(3) = frmJumpsuits.optSleeveHemShape3
            SleeveHemShapeBtns(4) = frmJumpsuits.optSleeveHemShape4
            ' SleeveLengthBtns is filled from this screen's sleeve length buttons, while its pant
            ' lengths go to PantLengthBtns below.
            SleeveLengthBtns(1) = frmJumpsuits.optSlvLength1
            SleeveLengthBtns(2) = frmJumpsuits.optSlvLength2
            SleeveLengthBtns(3) = frmJumpsuits.optSlvLength3
            SleeveLengthBtns(4) = frmJumpsuits.optSlvLength4
            ' SleevePlacketBtns fills slots 0 to 2.
            SleevePlacketBtns(0) = frmJumpsuits.optPlacket0
            SleevePlacketBtns(1) = frmJumpsuits.optPlacket1
            SleevePlacketBtns(2) = frmJumpsuits.optPlacket2
            ' The jumpsuit screen sets both chkSleeveGusset and chkPantGusset further down.
            chkSleeveGusset = frmJumpsuits.chkSleeveGusset
            chkDetachableSleeve = frmJumpsuits.chkDetachable
            chkShoulderPlacket = frmJumpsuits.chkShoulderPlacket
            ' All eleven pocket option slots come from the jumpsuit screen.
            LPockets(0) = frmJumpsuits.optLPocket0
            LPockets(1) = frmJumpsuits.optLPocket1
            LPockets(2) = frmJumpsuits.optLPocket2
            LPockets(3) = frmJumpsuits.optLPocket3
            LPockets(4) = frmJumpsuits.optLPocket4
            LPockets(5) = frmJumpsuits.optLPocket5
            LPockets(6) = frmJumpsuits.optLPocket6
            LPockets(7) = frmJumpsuits.optLPocket7
            LPockets(8) = frmJumpsuits.optLPocket8
            LPockets(9) = frmJumpsuits.optLPocket9
            LPockets(10) = frmJumpsuits.optLPocket10
            ' The torso dart arrays use slots 0 to 2, as in the shirt and jacket loaders.
            FTorsoDartBtns(0) = frmJumpsuits.optFTorsoDarts0
            FTorsoDartBtns(1) = frmJumpsuits.optFTorsoDarts1
            FTorsoDartBtns(2) = frmJumpsuits.optFTorsoDarts2
            BTorsoDartBtns(0) = frmJumpsuits.optBTorsoDarts0
            BTorsoDartBtns(1) = frmJumpsuits.optBTorsoDarts1
            BTorsoDartBtns(2) = frmJumpsuits.optBTorsoDarts2
            ' FWaistDartBtns(0) and BWaistDartBtns(0) are not set here, so they keep whatever the
            ' sloper or pants loader stored.
            FWaistDartBtns(1) = frmJumpsuits.optFWaistDarts1
            FWaistDartBtns(2) = frmJumpsuits.optFWaistDarts2
            FWaistDartBtns(3) = frmJumpsuits.optFWaistDarts3
            BWaistDartBtns(1) = frmJumpsuits.optBWaistDarts1
            BWaistDartBtns(2) = frmJumpsuits.optBWaistDarts2
            BWaistDartBtns(3) = frmJumpsuits.optBWaistDarts3
            ' WaistFitBtns and HemShapeBtns use the same slots as the other bodice screens.
            WaistFitBtns(1) = frmJumpsuits.optWaistFit1
            WaistFitBtns(2) = frmJumpsuits.optWaistFit2
            WaistFitBtns(3) = frmJumpsuits.optWaistFit3
            HemShapeBtns(1) = frmJumpsuits.optHemShape1
            HemShapeBtns(2) = frmJumpsuits.optHemShape2
            HemShapeBtns(3) = frmJumpsuits.optHemShape3
            HemShapeBtns(4) = frmJumpsuits.optHemShape4
            HemShapeBtns(5) = frmJumpsuits.optHemShape5
            ' As on pants, the optHem buttons feed PantHemBtns rather than HemBtns.
            PantHemBtns(0) = frmJumpsuits.optHem0
            PantHemBtns(1) = frmJumpsuits.optHem1
            PantHemBtns(2) = frmJumpsuits.optHem2
            PantHemBtns(3) = frmJumpsuits.optHem3
            PantHemBtns(4) = frmJumpsuits.optHem4
            PantHemBtns(5) = frmJumpsuits.optHem5
            ' PantLengthBtns slots 1 to 5 are shared with the pants loader. The defaults loader
            ' uses DPantLengthBtns instead.
            PantLengthBtns(1) = frmJumpsuits.optPantLength1
            PantLengthBtns(2) = frmJumpsuits.optPantLength2
            PantLengthBtns(3) = frmJumpsuits.optPantLength3
            PantLengthBtns(4) = frmJumpsuits.optPantLength4
            PantLengthBtns(5) = frmJumpsuits.optPantLength5
            ' lblCapEase points at the jumpsuit screen's label.
            lblCapEase = frmJumpsuits.lblCapEase
            ' chkPantGusset is set only by the jumpsuit and pants loaders.
            chkPantGusset = frmJumpsuits.chkPantGusset
            ' All eight pocket lists and their width and height pairs come from this screen.
            cmbPocket(1) = frmJumpsuits.cmbPocket1
            cmbPocket(2) = frmJumpsuits.cmbPocket2
            cmbPocket(3) = frmJumpsuits.cmbPocket3
            cmbPocket(4) = frmJumpsuits.cmbPocket4
            cmbPocket(5) = frmJumpsuits.cmbPocket5
            cmbPocket(6) = frmJumpsuits.cmbPocket6
            cmbPocket(7) = frmJumpsuits.cmbPocket7
            cmbPocket(8) = frmJumpsuits.cmbPocket8
            cmbPocketWidth(1) = frmJumpsuits.cmbPktWidth1
            cmbPocketHeight(1) = frmJumpsuits.cmbPktHeight1
            cmbPocketWidth(2) = frmJumpsuits.cmbPktWidth2
            cmbPocketHeight(2) = frmJumpsuits.cmbPktHeight2
            cmbPocketWidth(3) = frmJumpsuits.cmbPktWidth3
            cmbPocketHeight(3) = frmJumpsuits.cmbPktHeight3
            cmbPocketWidth(4) = frmJumpsuits.cmbPktWidth4
            cmbPocketHeight(4) = frmJumpsuits.cmbPktHeight4
            cmbPocketWidth(5) = frmJumpsuits.cmbPktWidth5
            cmbPocketHeight(5) = frmJumpsuits.cmbPktHeight5
            cmbPocketWidth(6) = frmJumpsuits.cmbPktWidth6
            cmbPocketHeight(6) = frmJumpsuits.cmbPktHeight6
            cmbPocketWidth(7) = frmJumpsuits.cmbPktWidth7
            cmbPocketHeight(7) = frmJumpsuits.cmbPktHeight7
            cmbPocketWidth(8) = frmJumpsuits.cmbPktWidth8
            cmbPocketHeight(8) = frmJumpsuits.cmbPktHeight8
            ' The neck and arm adjust controls and their reset buttons are replaced here.
            seBNeckUpDown = frmJumpsuits.seBNeckUpDown
            seBNeckLeftRight = frmJumpsuits.seBNeckLeftRight
            seFNeckUpDown = frmJumpsuits.seFNeckUpDown
            seFNeckLeftRight = frmJumpsuits.seFNeckLeftRight
            btnFNeckReset = frmJumpsuits.btnFNeckReset
            btnBNeckReset = frmJumpsuits.btnBNeckReset
            seBArmUpDown = frmJumpsuits.seBArmUpDown
            seBArmLeftRight = frmJumpsuits.seBArmLeftRight
            seFArmUpDown = frmJumpsuits.seFArmUpDown
            seFArmLeftRight = frmJumpsuits.seFArmLeftRight
            btnFArmReset = frmJumpsuits.btnFArmReset
            btnBArmReset = frmJumpsuits.btnBArmReset
            ' The pant adjust controls and reset buttons are also replaced, so after this loader
            ' all three adjust groups belong to the jumpsuit screen.
            seBPantUpDown = frmJumpsuits.seBPantUpDown
            seBPantLeftRight = frmJumpsuits.seBPantLeftRight
            seFPantUpDown = frmJumpsuits.seFPantUpDown
            seFPantLeftRight = frmJumpsuits.seFPantLeftRight
            btnFPantReset = frmJumpsuits.btnFPantReset
            btnBPantReset = frmJumpsuits.btnBPantReset

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error goes to GeneralError, and any names not reached keep their previous
            ' targets.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADJUMPSUITCONTROLARRAYS


    '---------------------------------------------------------------------------------
    Friend Sub LoadPantsControlArrays()
        '---------------------------------------------------------------------------------
        Try
            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmPants.tbHome
            ' Points the shared references at the pants screen. The bodice, collar and sleeve
            ' names are not assigned, so they keep the previous screen's controls.
            tbCharts = frmPants.tbCharts
            tbDefaults = frmPants.tbDefaults
            tbGuideSheet = frmPants.tbGuideSheet
            tbSave = frmPants.tbSave
            tbPrint = frmPants.tbPrint
            tbHelp = frmPants.tbHelp
            tbCalc = frmPants.tbCalc
            tbFullScreen = frmPants.tbFullScreen
            tbZoomAll = frmPants.tbZoomAll
            tbZoomWin = frmPants.tbZoomWin
            tbEase = frmPants.tbEase
            tbDecimal = frmPants.tbDecimal
            ' The pants loader sets only the main style list. The neck, sleeve, cuff and collar
            ' style lists stay on the last bodice screen.
            lstMainStyles = frmPants.lstMainStyles
            chkSort = frmPants.chkSort
            tabAll = frmPants.tabAll

            ' The repeated toolbar group adds tbSloper and sets the others again to the same
            ' controls.
            tbHome = frmPants.tbHome
            tbCharts = frmPants.tbCharts
            tbDefaults = frmPants.tbDefaults
            tbSave = frmPants.tbSave
            tbPrint = frmPants.tbPrint
            tbGuideSheet = frmPants.tbGuideSheet
            tbSloper = frmPants.tbSloper
            tbHelp = frmPants.tbHelp
            tbZoomAll = frmPants.tbZoomAll
            tbZoomWin = frmPants.tbZoomWin
            tbFullScreen = frmPants.tbFullScreen
            tbEase = frmPants.tbEase
            tbDecimal = frmPants.tbDecimal


            ' The three drawing views and the rich text boxes move to the pants screen.
            CAD1 = frmPants.CAD1
            CAD2 = frmPants.CAD2
            CAD3 = frmPants.CAD3
            rtfSummary = frmPants.rtfSummary
            rtfDimensions = frmPants.rtfDimensions
            rtfDefaults = frmPants.rtfDefaults
            ' cmbStretch, cmbCrotchWidth and cmbZipperType are shared with the jumpsuit screen.
            cmbStretch = frmPants.cmbStretch
            cmbCrotchWidth = frmPants.cmbCrotchWidth
            cmbZipperType = frmPants.cmbZipperType
            ' Only the lower dart length lists come from this screen. cmbFUDartLength and
            ' cmbBUDartLength keep an earlier screen's lists.
            cmbFLDartLength = frmPants.cmbFLDartLength
            cmbBLDartLength = frmPants.cmbBLDartLength
            ' cmbPleatWidth, cmbLYokeDepth and cmbFlare are each assigned again further down from
            ' the same control. The second assignment does not change them.
            cmbPleatWidth = frmPants.cmbPleatWidth
            ' cmbLYokeDepth is set only by the pants loader.
            cmbLYokeDepth = frmPants.cmbLYokeDepth
            ' cmbLength, cmbHipDepth and cmbHipShape are shared with the jumpsuit screen.
            cmbLength = frmPants.cmbLength
            cmbHipDepth = frmPants.cmbHipDepth
            cmbHipShape = frmPants.cmbHipShape
            ' The pocket placement lists use the same names as on the shirt, jacket and jumpsuit
            ' screens.
            cmbLPocketHeight = frmPants.cmbLPocketHeight
            cmbPktDepth = frmPants.cmbPktDepth
            cmbPktOpen = frmPants.cmbPktOpen
            cmbPktBag = frmPants.cmbPktBag
            cmbFlare = frmPants.cmbFlare
            ' chkWildCut is shared with the sloper and defaults loaders.
            chkWildCut = frmPants.chkWildCut
            chkPantGusset = frmPants.chkPantGusset
            ' Among these loaders, only the pants loader sets chkBeltLoops.
            chkBeltLoops = frmPants.chkBeltLoops
            ' The dart position, side-seam, drop, crotch extension and low-waist lists match the
            ' sloper loader's.
            cmbFDartPosition = frmPants.cmbFDartPosition
            cmbBDartPosition = frmPants.cmbBDartPosition
            cmbSsMove = frmPants.cmbSsMove
            cmbPantHemMove = frmPants.cmbPantHemMove
            cmbCfDrop = frmPants.cmbCfDrop
            cmbCbDrop = frmPants.cmbCbDrop
            cmbSsDrop = frmPants.cmbSsDrop
            cmbFCrotchExt = frmPants.cmbFCrotchExt
            cmbBCrotchExt = frmPants.cmbBCrotchExt
            cmbLowWaist = frmPants.cmbLowWaist
            ' cmbWaistband is set only by the pants and defaults loaders.
            cmbWaistband = frmPants.cmbWaistband
            ' The hem circumference and knee lists are shared with the jumpsuit screen.
            cmbHemCir = frmPants.cmbHemCir
            cmbKneeWidth = frmPants.cmbKneeWidth
            cmbKneeDepth = frmPants.cmbKneeDepth
            cmbPleatWidth = frmPants.cmbPleatWidth
            cmbLYokeDepth = frmPants.cmbLYokeDepth
            ' cmbPanelWidth is set only by the pants loader.
            cmbPanelWidth = frmPants.cmbPanelWidth
            cmbFlare = frmPants.cmbFlare
            ' cmbCuffWidth is shared only with the jumpsuit loader.
            cmbCuffWidth = frmPants.cmbCuffWidth
            ' The shared ruffle width name points at this screen's flounce width list.
            cmbRuffleWidth = frmPants.cmbFlounceWidth
            ' The pants screen supplies waist, hip and crotch ease. cmbChestEase keeps an earlier
            ' screen's list.
            cmbWaistEase = frmPants.cmbWaistEase
            cmbHipEase = frmPants.cmbHipEase
            cmbCrotchEase = frmPants.cmbCrotchEase
            cmbSeams = frmPants.cmbSeams
            cmbFacings = frmPants.cmbFacings
            ' cmbHemWidth takes the screen's cmbHem list, as in the other garment loaders.
            cmbHemWidth = frmPants.cmbHem

            ' CrotchCutBtns slots 1 to 3 are shared with the jumpsuit loader. The defaults loader
            ' uses DCrotchCutBtns.
            CrotchCutBtns(1) = frmPants.optPantCut1
            CrotchCutBtns(2) = frmPants.optPantCut2
            CrotchCutBtns(3) = frmPants.optPantCut3
            ' Only slots 1 to 3 come from this screen. Slot 4, filled by the jumpsuit loader, is
            ' left untouched here.
            BikiniStyleBtns(1) = frmPants.optBikiniStyle1
            BikiniStyleBtns(2) = frmPants.optBikiniStyle2
            BikiniStyleBtns(3) = frmPants.optBikiniStyle3
            ' PantLegStyleBtns slots 1 to 5 match the jumpsuit loader.
            PantLegStyleBtns(1) = frmPants.optLegCut1
            PantLegStyleBtns(2) = frmPants.optLegCut2
            PantLegStyleBtns(3) = frmPants.optLegCut3
            PantLegStyleBtns(4) = frmPants.optLegCut4
            PantLegStyleBtns(5) = frmPants.optLegCut5
            ' WaistBtns slots 1 to 10 are set only by the pants loader.
            WaistBtns(1) = frmPants.optWaist1
            WaistBtns(2) = frmPants.optWaist2
            WaistBtns(3) = frmPants.optWaist3
            WaistBtns(4) = frmPants.optWaist4
            WaistBtns(5) = frmPants.optWaist5
            WaistBtns(6) = frmPants.optWaist6
            WaistBtns(7) = frmPants.optWaist7
            WaistBtns(8) = frmPants.optWaist8
            WaistBtns(9) = frmPants.optWaist9
            WaistBtns(10) = frmPants.optWaist10
            ' Pants closures go into LClosureBtns. The shirt, jacket and jumpsuit loaders put the
            ' same optClosure names into UClosureBtns instead. Slots 10 and 12 are not set.
            LClosureBtns(0) = frmPants.optClosure0
            LClosureBtns(1) = frmPants.optClosure1
            LClosureBtns(2) = frmPants.optClosure2
            LClosureBtns(3) = frmPants.optClosure3
            LClosureBtns(4) = frmPants.optClosure4
            LClosureBtns(5) = frmPants.optClosure5
            LClosureBtns(6) = frmPants.optClosure6
            LClosureBtns(7) = frmPants.optClosure7
            LClosureBtns(8) = frmPants.optClosure8
            LClosureBtns(9) = frmPants.optClosure9
            LClosureBtns(11) = frmPants.optClosure11
            LClosureBtns(13) = frmPants.optClosure13
            ' LDartBtns slots 1 and 2 are set only by the pants loader.
            LDartBtns(1) = frmPants.optLDarts1
            LDartBtns(2) = frmPants.optLDarts2
            ' All eleven pocket option slots are replaced, as on the bodice screens.
            LPockets(0) = frmPants.optLPocket0
            LPockets(1) = frmPants.optLPocket1
            LPockets(2) = frmPants.optLPocket2
            LPockets(3) = frmPants.optLPocket3
            LPockets(4) = frmPants.optLPocket4
            LPockets(5) = frmPants.optLPocket5
            LPockets(6) = frmPants.optLPocket6
            LPockets(7) = frmPants.optLPocket7
            LPockets(8) = frmPants.optLPocket8
            LPockets(9) = frmPants.optLPocket9
            LPockets(10) = frmPants.optLPocket10
            ' Pants set slot 0 of both waist dart arrays. The sloper and jumpsuit loaders leave
            ' BWaistDartBtns(0) alone, so it can still hold the pants button after a switch.
            FWaistDartBtns(0) = frmPants.optFWaistDarts0
            FWaistDartBtns(1) = frmPants.optFWaistDarts1
            FWaistDartBtns(2) = frmPants.optFWaistDarts2
            FWaistDartBtns(3) = frmPants.optFWaistDarts3
            BWaistDartBtns(0) = frmPants.optBWaistDarts0
            BWaistDartBtns(1) = frmPants.optBWaistDarts1
            BWaistDartBtns(2) = frmPants.optBWaistDarts2
            BWaistDartBtns(3) = frmPants.optBWaistDarts3
            ' WaistFitBtns slots 1 to 3 are shared with the shirt, jacket and jumpsuit loaders.
            WaistFitBtns(1) = frmPants.optWaistFit1
            WaistFitBtns(2) = frmPants.optWaistFit2
            WaistFitBtns(3) = frmPants.optWaistFit3
            ' On pants and jumpsuits the optHem buttons feed PantHemBtns. On shirts and jackets
            ' the same names feed HemBtns.
            PantHemBtns(0) = frmPants.optHem0
            PantHemBtns(1) = frmPants.optHem1
            PantHemBtns(2) = frmPants.optHem2
            PantHemBtns(3) = frmPants.optHem3
            PantHemBtns(4) = frmPants.optHem4
            PantHemBtns(5) = frmPants.optHem5
            ' PantLengthBtns slots 1 to 5 match the jumpsuit loader.
            PantLengthBtns(1) = frmPants.optPantLength1
            PantLengthBtns(2) = frmPants.optPantLength2
            PantLengthBtns(3) = frmPants.optPantLength3
            PantLengthBtns(4) = frmPants.optPantLength4
            PantLengthBtns(5) = frmPants.optPantLength5
            ' All eight pocket lists and their width and height pairs come from the pants screen.
            cmbPocket(1) = frmPants.cmbPocket1
            cmbPocket(2) = frmPants.cmbPocket2
            cmbPocket(3) = frmPants.cmbPocket3
            cmbPocket(4) = frmPants.cmbPocket4
            cmbPocket(5) = frmPants.cmbPocket5
            cmbPocket(6) = frmPants.cmbPocket6
            cmbPocket(7) = frmPants.cmbPocket7
            cmbPocket(8) = frmPants.cmbPocket8
            cmbPocketWidth(1) = frmPants.cmbPktWidth1
            cmbPocketHeight(1) = frmPants.cmbPktHeight1
            cmbPocketWidth(2) = frmPants.cmbPktWidth2
            cmbPocketHeight(2) = frmPants.cmbPktHeight2
            cmbPocketWidth(3) = frmPants.cmbPktWidth3
            cmbPocketHeight(3) = frmPants.cmbPktHeight3
            cmbPocketWidth(4) = frmPants.cmbPktWidth4
            cmbPocketHeight(4) = frmPants.cmbPktHeight4
            cmbPocketWidth(5) = frmPants.cmbPktWidth5
            cmbPocketHeight(5) = frmPants.cmbPktHeight5
            cmbPocketWidth(6) = frmPants.cmbPktWidth6
            cmbPocketHeight(6) = frmPants.cmbPktHeight6
            cmbPocketWidth(7) = frmPants.cmbPktWidth7
            cmbPocketHeight(7) = frmPants.cmbPktHeight7
            cmbPocketWidth(8) = frmPants.cmbPktWidth8
            cmbPocketHeight(8) = frmPants.cmbPktHeight8
            ' This loader sets only the pant nudge controls. The neck and arm nudge names keep an
            ' earlier screen's controls.
            seBPantUpDown = frmPants.seBPantUpDown
            seBPantLeftRight = frmPants.seBPantLeftRight
            seFPantUpDown = frmPants.seFPantUpDown
            seFPantLeftRight = frmPants.seFPantLeftRight
            btnFPantReset = frmPants.btnFPantReset
            btnBPantReset = frmPants.btnBPantReset
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported, and the references not reached keep their earlier targets.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADPANTSCONTROLARRAYS

    '---------------------------------------------------------------------------------
    Friend Sub LoadAccessoriesControlArrays()
        '---------------------------------------------------------------------------------
        Try
            '--- this procedure will load the control arrays for the given control with
            ' whatever is on the form.
            tbHome = frmAccessories.tbHome
            ' Points the shared references at the accessories screen. Only a small set of names is
            ' replaced, and the rest keep the previous screen's controls.
            tbCharts = frmAccessories.tbCharts
            tbDefaults = frmAccessories.tbDefaults
            tbGuideSheet = frmAccessories.tbGuideSheet
            tbSave = frmAccessories.tbSave
            tbPrint = frmAccessories.tbPrint
            tbHelp = frmAccessories.tbHelp
            tbCalc = frmAccessories.tbCalc
            tbFullScreen = frmAccessories.tbFullScreen
            tbZoomAll = frmAccessories.tbZoomAll
            tbZoomWin = frmAccessories.tbZoomWin
            tbEase = frmAccessories.tbEase
            tbDecimal = frmAccessories.tbDecimal
            ' The accessories screen supplies the main style list and sort box. It sets none of
            ' the secondary style lists.
            lstMainStyles = frmAccessories.lstMainStyles
            chkSort = frmAccessories.chkSort
            ' The repeated toolbar group starts here and again adds tbSloper.
            tbHome = frmAccessories.tbHome
            tbCharts = frmAccessories.tbCharts
            tbDefaults = frmAccessories.tbDefaults
            tbSave = frmAccessories.tbSave
            tbPrint = frmAccessories.tbPrint
            tbGuideSheet = frmAccessories.tbGuideSheet
            tbSloper = frmAccessories.tbSloper
            tbHelp = frmAccessories.tbHelp
            tbZoomAll = frmAccessories.tbZoomAll
            tbZoomWin = frmAccessories.tbZoomWin
            tbFullScreen = frmAccessories.tbFullScreen
            tbEase = frmAccessories.tbEase
            tbDecimal = frmAccessories.tbDecimal


            ' The three drawing views move to the accessories screen, so shared drawing code draws
            ' there after this call.
            CAD1 = frmAccessories.CAD1
            CAD2 = frmAccessories.CAD2
            CAD3 = frmAccessories.CAD3
            ' rtfDimensions, rtfDefaults and tabAll are not set by this loader, so they stay on
            ' the previous screen's controls.
            rtfSummary = frmAccessories.rtfSummary

            ' Accessory sizes go into the A-prefixed names rather than into cmbLength and the
            ' other garment lists, so those keep the last garment screen's controls.
            cmbALength = frmAccessories.cmbLength
            ' Each size list on this screen goes into its own A-prefixed name. cmbWidth, for
            ' example, becomes cmbAWidth.
            cmbAWidth = frmAccessories.cmbWidth
            cmbADepth = frmAccessories.cmbDepth
            cmbAHeight = frmAccessories.cmbHeight
            cmbADiameter = frmAccessories.cmbDiameter
            cmbACircum = frmAccessories.cmbCircum
            ' cmbOpenHeight and cmbOpenWidth are set only by the accessories loader.
            cmbOpenHeight = frmAccessories.cmbOpenHeight
            cmbOpenWidth = frmAccessories.cmbOpenWidth
            ' cmbSeams comes from this screen as well, so seam allowance follows the accessories
            ' screen.
            cmbSeams = frmAccessories.cmbSeams
            ' Only pocket slots 1 and 5 are filled from this screen. Slots 2 to 4 and 6 to 8 keep
            ' the last garment screen's controls.
            cmbPocket(1) = frmAccessories.cmbPocket1
            cmbPocket(5) = frmAccessories.cmbPocket5
            ' Here each height is assigned before its width. The pair still shares the pocket's
            ' index, and the order has no effect.
            cmbPocketHeight(1) = frmAccessories.cmbPktHeight1
            cmbPocketWidth(1) = frmAccessories.cmbPktWidth1
            cmbPocketHeight(5) = frmAccessories.cmbPktHeight5
            cmbPocketWidth(5) = frmAccessories.cmbPktWidth5


        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported under this loader's name, and the method returns.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADACCESSORIESCONTROLARRAYS


    '----------------------------------------------------------------------------------
    Friend Sub LoadMeasurementChartControlArrays()
        '----------------------------------------------------------------------------------
        Try
            ' This screen reuses tbSave, tbPrint and tbHelp and adds tbNew through tbDone. Garment
            ' slots such as tbHome, tbCharts and tbZoomAll are left as an earlier loader set them.
            tbNew = frmMeasure.btnNew
            ' The measurement screen's buttons are named btn on the form and go into tb-prefixed
            ' shared names.
            tbOpen = frmMeasure.btnOpen
            tbSave = frmMeasure.btnSave
            ' tbNew, tbOpen, tbDelete, tbEditor, tbNotes, tbSend and tbDone are set only by this
            ' loader.
            tbDelete = frmMeasure.btnDelete
            tbPrint = frmMeasure.btnPrint
            tbEditor = frmMeasure.btnEditor
            tbNotes = frmMeasure.btnNotes
            tbSend = frmMeasure.btnSend
            tbHelp = frmMeasure.btnHelp
            ' tbDone takes this screen's Done button. The defaults loader puts its Done button
            ' into tbHome instead.
            tbDone = frmMeasure.btnDone

            ' picMeasPhoto uses slots 1 to 3, and slot 0 is never set here.
            picMeasPhoto(1) = frmMeasure.picPhoto1
            picMeasPhoto(2) = frmMeasure.picPhoto2
            picMeasPhoto(3) = frmMeasure.picPhoto3

            ' chkSeatedFigure takes the screen's chkSeated box and is set only by this loader.
            chkSeatedFigure = frmMeasure.chkSeated

            ' txtMeasure uses slots 1 to 10 for the measurement text boxes, and slot 0 is never
            ' set here.
            txtMeasure(1) = frmMeasure.txtChest
            txtMeasure(2) = frmMeasure.txtCb
            txtMeasure(3) = frmMeasure.txtBWidth
            txtMeasure(4) = frmMeasure.txtNeck
            txtMeasure(5) = frmMeasure.txtWaist
            txtMeasure(6) = frmMeasure.txtHip
            ' Slot 8 is bicep and slot 7 is crotch length. The order of these two lines has no
            ' effect, but code that reads txtMeasure depends on these index numbers.
            txtMeasure(8) = frmMeasure.txtBicep
            txtMeasure(7) = frmMeasure.txtCrotchLength
            ' Height and weight take slots 9 and 10 after the body measurements.
            txtMeasure(9) = frmMeasure.txtHeight
            txtMeasure(10) = frmMeasure.txtWeight

            ' rtfSummary is the only text box this loader shares. rtfDimensions and rtfDefaults
            ' stay on an earlier screen's controls.
            rtfSummary = frmMeasure.rtfSummary

            ' The print link and printing system are shared. Among these loaders only the
            ' measurement and defaults ones set them, so printing uses whichever of those two ran
            ' last.
            ctrlPrintLink = frmMeasure.PrintableComponentLink1
            ' The printing system is assigned together with its link, so both point at the
            ' measurement screen.
            ctrlPrintSys = frmMeasure.PrintingSystem1
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error goes to GeneralError, and any remaining assignments are skipped.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADMEASUREMENTCHARTCONTROLARRAYS


    '--------------------------------------------------------------------------------
    Friend Sub LoadDefaultsControlArrays()
        '--------------------------------------------
        Try

            ' The Done button fills the tbHome slot, so shared code that handles tbHome acts on
            ' Done while this screen is loaded.
            tbHome = frmDefaults.btnDone
            ' The defaults loader sets tbSave, tbPrint and tbHelp but leaves tbCharts, tbDefaults
            ' and the zoom buttons on the last garment screen.
            tbSave = frmDefaults.btnSave
            tbPrint = frmDefaults.btnPrint
            ' tbReset is set only by the defaults loader.
            tbReset = frmDefaults.btnReset
            tbHelp = frmDefaults.btnHelp
            ' tabAll now points at the defaults screen's tab control.
            tabAll = frmDefaults.tabAll

            ' rtfNotes is set only here. rtfDefaults is shared with the five garment loaders.
            rtfNotes = frmDefaults.rtfNotes
            rtfDefaults = frmDefaults.rtfDefaults

            ' The link and the printing system are replaced together, so printing never pairs this
            ' screen's link with the measurement screen's printing system.
            ctrlPrintLink = frmDefaults.PrintableComponentLink1
            ctrlPrintSys = frmDefaults.PrintingSystem1

            ' From here on the shared lists point at the defaults screen. They stay that way until
            ' a garment loader runs again, so a garment screen has to reload its own references
            ' when it becomes active again.
            cmbSeams = frmDefaults.cmbSeams
            ' cmbHemWidth takes this screen's cmbHem, the same source name the garment loaders
            ' use.
            cmbHemWidth = frmDefaults.cmbHem
            cmbFacings = frmDefaults.cmbFacings
            ' The extension lists come from this screen. cmbCbExtension is otherwise set only by
            ' the shirt and jacket loaders.
            cmbCfExtension = frmDefaults.cmbCfExtension
            cmbCbExtension = frmDefaults.cmbCbExtension
            ' The knee lists are shared with the jumpsuit and pants screens.
            cmbKneeDepth = frmDefaults.cmbKneeDepth
            cmbKneeWidth = frmDefaults.cmbKneeWidth
            ' cmbWaistband is shared only with the pants loader.
            cmbWaistband = frmDefaults.cmbWaistband
            ' cmbFlare takes cmbPantFlare on this screen.
            cmbFlare = frmDefaults.cmbPantFlare
            ' Here cmbSleeveHemCir and cmbSleeveHemWidth both point at the same list.
            ' cmbSleeveHemCir is assigned again further down, and only that later target survives.
            cmbSleeveHemCir = frmDefaults.cmbSleeveHemWidth
            ' The cuff, cap and elbow lists come from this screen. cmbSleeveFlare and
            ' cmbSleevePleatWidth are not assigned here.
            cmbSleeveCuffWidth = frmDefaults.cmbSleeveCuffWidth
            cmbSleeveCuffLength = frmDefaults.cmbSleeveCuffLength
            cmbSleeveCapHeight = frmDefaults.cmbSleeveCapHeight
            cmbSleeveHemWidth = frmDefaults.cmbSleeveHemWidth
            ' cmbSleeveElbowCir takes this screen's cmbSleeveElbowCirc list.
            cmbSleeveElbowCir = frmDefaults.cmbSleeveElbowCirc
            cmbSleeveElbowDepth = frmDefaults.cmbSleeveElbowDepth
            ' Only cmbCollar is taken from the collar group. The band, point, notch and lapel
            ' lists keep an earlier screen's controls.
            cmbCollar = frmDefaults.cmbCollar
            ' The defaults loader replaces three pocket lists but not cmbLPocketHeight or the
            ' cmbPocket array.
            cmbPktBag = frmDefaults.cmbPktBag
            cmbPktDepth = frmDefaults.cmbPktDepth
            cmbPktOpen = frmDefaults.cmbPktOpen

            ' Length Buttons
            DSleeveLengthBtns(1) = frmDefaults.optSlvLength1
            DSleeveLengthBtns(2) = frmDefaults.optSlvLength2
            DSleeveLengthBtns(3) = frmDefaults.optSlvLength3
            DSleeveLengthBtns(4) = frmDefaults.optSlvLength4

            ' DPantLengthBtns uses slots 1 to 5, matching the pant length slots on the pants and
            ' jumpsuit screens.
            DPantLengthBtns(1) = frmDefaults.optPantLength1
            DPantLengthBtns(2) = frmDefaults.optPantLength2
            DPantLengthBtns(3) = frmDefaults.optPantLength3
            DPantLengthBtns(4) = frmDefaults.optPantLength4
            DPantLengthBtns(5) = frmDefaults.optPantLength5

            ' DCrotchCutBtns slots 1 to 3 mirror CrotchCutBtns on the pants and jumpsuit screens.
            DCrotchCutBtns(1) = frmDefaults.optPantCut1
            DCrotchCutBtns(2) = frmDefaults.optPantCut2
            DCrotchCutBtns(3) = frmDefaults.optPantCut3

            ' Each length list has a matching hem list. For example, DcmbSleeveShortLen pairs with
            ' DcmbSleeveShortHem and DcmbPantAnkleLen with DcmbPantAnkleHem.
            DcmbSleeveShortLen = frmDefaults.cmbSleeveShort
            ' The sleeve length lists cover short, three-quarter, elbow and wrist, in that order,
            ' with their hem lists below.
            DcmbSleeveThreeQtrLen = frmDefaults.cmbSleeveThree
            DcmbSleeveElbowLen = frmDefaults.cmbSleeveElbowLen
            DcmbSleeveWristLen = frmDefaults.cmbSleeveWrist
            DcmbSleeveShortHem = frmDefaults.cmbSleeveShortHem
            DcmbSleeveThreeQtrHem = frmDefaults.cmbSleeveThreeHem
            DcmbSleeveElbowHem = frmDefaults.cmbSleeveElbowHem
            DcmbSleeveWristHem = frmDefaults.cmbSleeveWristHem
            ' The pant length lists cover shorts, bermuda, knee, capri and ankle, each with its
            ' hem list further down.
            DcmbPantShortsLen = frmDefaults.cmbPantShorts
            DcmbPantBermudaLen = frmDefaults.cmbPantBermuda
            DcmbPantKneeLen = frmDefaults.cmbPantKnee
            DcmbPantCapriLen = frmDefaults.cmbPantCapri
            DcmbPantAnkleLen = frmDefaults.cmbPantAnkle
            DcmbPantShortsHem = frmDefaults.cmbPantShortsHem
            DcmbPantBermudaHem = frmDefaults.cmbPantBermudaHem
            DcmbPantKneeHem = frmDefaults.cmbPantKneeHem
            DcmbPantCapriHem = frmDefaults.cmbPantCapriHem
            DcmbPantAnkleHem = frmDefaults.cmbPantAnkleHem

            ' All four ease lists are replaced, together with the zero-ease box below.
            cmbChestEase = frmDefaults.cmbChestEase
            cmbWaistEase = frmDefaults.cmbWaistEase
            cmbHipEase = frmDefaults.cmbHipEase
            cmbCrotchEase = frmDefaults.cmbCrotchEase
            ' Among these loaders, chkZeroEase is set only here.
            chkZeroEase = frmDefaults.chkZeroEase


            ' Shirt / Jacket
            cmbFNeckDepth = frmDefaults.cmbFNeckDepth
            cmbBNeckDepth = frmDefaults.cmbBNeckDepth
            cmbNeckPoint = frmDefaults.cmbNeckPoint
            cmbNeckWidth = frmDefaults.cmbNeckWidth
            cmbNeckSplit = frmDefaults.cmbNeckSplit

            ' The side arm, armhole, tummy and shoulder lists use the same names as on the bodice
            ' screens.
            cmbSideArmPoint = frmDefaults.cmbSideArmPoint
            cmbArmhole = frmDefaults.cmbArmhole
            cmbTummyAdj = frmDefaults.cmbTummyAdj
            cmbShoulderHeight = frmDefaults.cmbShoulderHeight
            cmbShoulderLength = frmDefaults.cmbShoulderLength
            cmbShoulderPoint = frmDefaults.cmbShoulderPoint
            ' cmbSleeveLength and cmbShellSleeveLength end up holding the same control, so a
            ' change made through either name shows up under both.
            cmbSleeveLength = frmDefaults.cmbShellSleeveLength
            ' cmbSleeveHemCir was pointed at cmbSleeveHemWidth further up. This later assignment
            ' wins, so after this loader it refers to cmbShellSleeveHemCir, the same control that
            ' cmbShellSleeveHemCir holds below.
            cmbSleeveHemCir = frmDefaults.cmbShellSleeveHemCir
            ' Jumpsuit
            cmbFLDartLength = frmDefaults.cmbFLDartLength
            cmbBLDartLength = frmDefaults.cmbBLDartLength
            cmbFUDartLength = frmDefaults.cmbFUDartLength
            cmbBUDartLength = frmDefaults.cmbBUDartLength
            cmbBShoulderDartLen = frmDefaults.cmbBShoulderDartLen
            cmbDartWidth = frmDefaults.cmbDartWidth
            cmbFTorsoDartPosition = frmDefaults.cmbFTorsoDartPosition
            cmbBTorsoDartPosition = frmDefaults.cmbBTorsoDartPosition
            ' The front and back dart position lists are shared only with the sloper and pants
            ' loaders.
            cmbFDartPosition = frmDefaults.cmbFDartPosition
            cmbBDartPosition = frmDefaults.cmbBDartPosition
            ' The side-seam, pant hem move, drop and crotch extension lists match the ones the
            ' sloper and pants loaders set.
            cmbSsMove = frmDefaults.cmbSsMove
            cmbPantHemMove = frmDefaults.cmbPantHemMove
            cmbCfDrop = frmDefaults.cmbCfDrop
            cmbCbDrop = frmDefaults.cmbCbDrop
            cmbSsDrop = frmDefaults.cmbSsDrop
            cmbFCrotchExt = frmDefaults.cmbFCrotchExt
            cmbBCrotchExt = frmDefaults.cmbBCrotchExt
            cmbLowWaist = frmDefaults.cmbLowWaist
            ' The hip lists are shared with the sloper, jumpsuit and pants screens.
            cmbHipDepth = frmDefaults.cmbHipDepth
            cmbHipShape = frmDefaults.cmbHipShape
            ' The Shell-prefixed names are set only by this loader, and two of them also sit
            ' behind cmbSleeveLength and cmbSleeveHemCir.
            cmbShellSleeveLength = frmDefaults.cmbShellSleeveLength
            cmbShellSleeveHemCir = frmDefaults.cmbShellSleeveHemCir
            ' The knee lists here are separate from cmbKneeDepth and cmbKneeWidth, which point at
            ' this screen's other knee lists.
            cmbShellKneeDepth = frmDefaults.cmbShellKneeDepth
            cmbShellKneeWidth = frmDefaults.cmbShellKneeWidth
            cmbShellPantLength = frmDefaults.cmbShellPantLength
            cmbShellPantHemCir = frmDefaults.cmbShellPantHemCir
            cmbShellLength = frmDefaults.cmbShellLength

            ' Yoke / Bodice Dart Buttons
            DFTorsoDartBtns(0) = frmDefaults.optFTorsoDarts0
            DFTorsoDartBtns(1) = frmDefaults.optFTorsoDarts1
            DFTorsoDartBtns(2) = frmDefaults.optFTorsoDarts2
            DBTorsoDartBtns(0) = frmDefaults.optBTorsoDarts0
            DBTorsoDartBtns(1) = frmDefaults.optBTorsoDarts1
            DBTorsoDartBtns(2) = frmDefaults.optBTorsoDarts2

            ' DFWaistDartBtns fills slots 0 to 3 from this screen.
            DFWaistDartBtns(0) = frmDefaults.optFWaistDarts0
            DFWaistDartBtns(1) = frmDefaults.optFWaistDarts1
            DFWaistDartBtns(2) = frmDefaults.optFWaistDarts2
            DFWaistDartBtns(3) = frmDefaults.optFWaistDarts3
            ' Slot 0 of DBWaistDartBtns is not set here, while slot 0 of DFWaistDartBtns is. Code
            ' that loops over both arrays from 0 has to allow for that.
            DBWaistDartBtns(1) = frmDefaults.optBWaistDarts1
            DBWaistDartBtns(2) = frmDefaults.optBWaistDarts2
            DBWaistDartBtns(3) = frmDefaults.optBWaistDarts3
            ' DBDartBtns uses slots 0 to 4, the same range the sloper loader fills in UBDartBtns.
            DBDartBtns(0) = frmDefaults.optBDarts0
            DBDartBtns(1) = frmDefaults.optBDarts1
            DBDartBtns(2) = frmDefaults.optBDarts2
            DBDartBtns(3) = frmDefaults.optBDarts3
            DBDartBtns(4) = frmDefaults.optBDarts4
            ' chkWildCut now points at the defaults screen's box until the sloper or pants loader
            ' runs.
            chkWildCut = frmDefaults.chkWildCut

            ' Position Adjust Controls
            seBArmUpDown = frmDefaults.seBArmUpDown
            seBArmLeftRight = frmDefaults.seBArmLeftRight
            seFArmUpDown = frmDefaults.seFArmUpDown
            seFArmLeftRight = frmDefaults.seFArmLeftRight
            ' The pant adjust controls are replaced, but the pant reset buttons and the neck
            ' adjust controls keep an earlier screen's controls.
            seBPantUpDown = frmDefaults.seBPantUpDown
            seBPantLeftRight = frmDefaults.seBPantLeftRight
            seFPantUpDown = frmDefaults.seFPantUpDown
            seFPantLeftRight = frmDefaults.seFPantLeftRight

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported under this loader's name, and any later assignments are
            ' skipped.
            GeneralError(strProcName, ex)
        End Try
    End Sub 'LOADDEFAULTSCONTROLARRAYS

End Module
