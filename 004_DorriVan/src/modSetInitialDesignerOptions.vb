Module modSetInitialDesignerOptions
    ''' <summary>
    ''' Builds the tops starting point in a fixed order: measurements copied from defaults, then
    ''' style codes, then display names, then a garment-type extra, then per-style overrides. Each
    ''' later step may overwrite an earlier one, so that order must be kept.
    ''' </summary>
    Friend Sub SetInitialTopsOptions()

        'Set control values



        udtSetting.FNeckDepth = udtDefault.FNeckDepth
        ' Neck depths and shoulder length are restored from the defaults on every call. Without
        ' this, an earlier "Banded Tank" setup (1.5 neck depths, shoulder length -1) would carry
        ' into the next style.
        udtSetting.BNeckDepth = udtDefault.BNeckDepth
        udtSetting.ShoulderLength = udtDefault.ShoulderLength

        'Set style values
        udtStyle.FNeckline = 1      'jewel
        udtStyle.BNeckline = 1      'jewel
        udtStyle.UClosure = 1       'single breasted
        udtStyle.BClosure = 0       'no closure
        udtStyle.FDarts = 0       'no darts
        udtStyle.BDarts = 1       'shoulder
        udtStyle.ULength = 0       'no waistline
        udtStyle.UYoke = 0       'no yoke
        udtStyle.LYoke = 0       'no layered yokes
        udtStyle.YokeSeam = 1       'armhole
        udtStyle.YokeStyle = 1       'straight yoke
        udtStyle.FYoke = False     'yoke does not include front
        udtStyle.BYoke = False      'yoke does not include back
        udtStyle.CollarStyleLine = 1       'straight
        udtStyle.CollarStyle = 0
        udtStyle.CollarRollType = 3       'roll
        udtStyle.ShawlType = 1       'standard
        udtStyle.NotchShape = 1       'straight
        udtStyle.LapelStyle = 1       'traditional
        udtStyle.LapelShape = 1       'straight
        udtStyle.Lining = 1       'facings only
        udtStyle.CollarBand = False     'No collar band
        udtStyle.SleeveStyle = 0
        udtStyle.SleeveCuff = 0
        udtStyle.SleevePlacket = 0
        udtStyle.SleeveHemShape = 1
        udtStyle.SleeveGodetStyle = 1
        udtStyle.SleevePleat = 1
        udtStyle.SleeveSeam = 1
        udtStyle.RaglanStyle = 1
        udtStyle.ArmholeType = 1
        udtStyle.SleeveLenOption = 4        'wrist
        udtStyle.PeplumStyle = 1        'straight
        udtStyle.KimonoStyle = 1        'rounded
        udtStyle.FDartShape = 0        'no shape
        udtStyle.BDartShape = 0        'no shape
        udtStyle.SkirtWrapShape = 1
        udtStyle.MidriffStyle = 1        'straight
        udtStyle.CbBackStyle = 1        'straight
        udtStyle.Styleline = 1        'straight
        udtStyle.InsetPleats = 1        'side panel
        udtStyle.NumGores = 1        '6 gore
        udtStyle.NumTiers = 1        '3 tiers
        udtStyle.SkirtFlounce = 1        'circular
        udtStyle.StrapStyle = 1
        udtStyle.CasingStyle = 1        'shirring (ruching)
        udtStyle.LPocket = 0        'no pocket
        udtStyle.WaistFit = 1        'fitted
        udtStyle.HemlineSweep = 1        'straight
        udtStyle.HemlineTreatment = 0        'none
        udtStyle.HemShape = 1        'straight
        udtStyle.GodetStyle = 1        'godet triangle
        udtStyle.FWaistPleats = False     'no waist pleats
        udtStyle.BWaistPleats = False     'no waist pleats
        udtStyle.BeltedFront = False     'no belt
        udtStyle.BeltedBack = False     'no belt
        udtStyle.CFBoxPleat = False     'no box pleat
        udtStyle.CbBoxPleat = False     'no box pleat
        udtStyle.SsBoxPleat = False     'no box pleat
        udtStyle.FKickPleat = False     'no kick pleat
        udtStyle.BKickPleat = False     'no kick pleat
        udtStyle.BeltLoops = False     'no belt loops
        udtStyle.SkortPanel = False     'no front in panel
        udtStyle.SleeveDetachable = False
        udtStyle.SleeveGusset = False
        udtStyle.PantGusset = False
        udtStyle.KneePleat = False
        udtStyle.ShoulderPlacket = False

        'Set style names
        udtStyleText.FNeckline = "Jewel"    'jewel
        udtStyleText.BNeckline = "Jewel"    'jewel
        udtStyleText.UClosure = "Single Breasted"
        udtStyleText.BClosure = "No Closure"
        udtStyleText.FDarts = "No Darts"
        udtStyleText.BDarts = "Shoulder"
        udtStyleText.FDartShape = "Straight"    'no shape
        udtStyleText.BDartShape = "Straight"    'no shape
        udtStyleText.CollarStyle = "No Collar"    'no collar
        udtStyleText.CollarRollType = "Roll"    'roll
        udtStyleText.CollarStyleLine = "Straight"    'straight
        udtStyleText.ShawlType = "Standard"    'standard
        udtStyleText.NotchShape = "Straight"    'straight
        udtStyleText.LapelStyle = "Traditional" 'traditional
        udtStyleText.LapelShape = "Straight"    'straight
        udtStyleText.Lining = "Facings Only"    'facings only
        udtStyleText.SleeveStyle = "No Sleeve"
        udtStyleText.SleeveLenOption = "Wrist"
        udtStyleText.SleeveCuff = "No Cuff"
        udtStyleText.SleeveGodetStyle = "Triangle"
        udtStyleText.SleevePlacket = "No Placket"
        udtStyleText.SleeveHemShape = "Straight"
        udtStyleText.SleeveSeam = "Tapered"
        udtStyleText.SleevePleat = "Vertical"
        udtStyleText.RaglanStyle = "One Piece"

        udtStyleText.LPocket = "No Pocket"
        ' This becomes the pants style that SetInitialPantsOptions matches on, unless something
        ' changes it before that routine runs.
        udtStyleText.LStyle = "Classic"
        udtStyleText.ULength = "No Waistline"

        udtStyleText.MidriffStyle = "Straight"

        udtStyleText.GodetStyle = "Triangle"
        udtStyleText.HemShape = "Straight"

        udtStyleText.WaistFit = "Fitted"
        udtStyleText.FWaistStyle = "Straight"
        udtStyleText.BWaistStyle = "Straight"
        udtStyleText.HemlineSweep = "Straight"
        udtStyleText.HemlineTreatment = "None"
        udtStyleText.PeplumStyle = "Straight"
        udtStyleText.KimonoStyle = "Rounded"
        udtStyleText.CbBackStyle = "Straight"
        udtStyleText.UYoke = "No Yoke"
        udtStyleText.LYoke = "Straight"
        udtStyleText.YokeSeam = "Armhole"
        udtStyleText.YokeStyle = "Straight"

        udtStyleText.TrainStyle = "No Train"
        udtStyleText.TrainWaist = "Fitted"
        udtStyleText.TrainHemline = "Straight"
        udtStyleText.SkirtWrapShape = "Straight"
        udtStyleText.InsetPleats = "Side Panel"
        udtStyleText.NumGores = "6 Gore"
        udtStyleText.NumTiers = "3 Tiers"
        udtStyleText.SkirtFlounce = "Circular"

        '**Set DefaultValues
        Select Case giGarmentType
            ' Only garment type 4 gets a sheath length here. Other types keep whatever sheath
            ' length was already stored.
            Case 4
                udtStyle.SheathLenOption = 1
                udtStyleText.SheathLenOption = "Short"


        End Select
        ' Runs last so the style cases can overwrite the general defaults set above. Calling it
        ' earlier would let those defaults undo the style choices.
        SetUpperStyles()


    End Sub

    ''' <summary>
    ''' Applies the overrides for the chosen upper style on top of the current defaults. It then
    ''' copies the torso dart counts into the waist dart counts for some garment types.
    ''' </summary>
    Friend Sub SetUpperStyles()

        ' Cleared on every call before any style case runs, so no earlier value survives into this
        ' setup.
        gbFlareCf = False

        ' The match is on the stored display name, not a code. A style whose name matches no case
        ' keeps all the defaults unchanged, and a spelling change in the style list stops its case
        ' from running.
        Select Case udtStyleText.UStyle
            Case "Dress Shirt"
                'no darts and button placket only
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
                udtStyle.UClosure = 4        'button placket
                udtStyleText.UClosure = "Button Placket"
            Case "Shoulder Princess", "Armscye Princess"
                'princess seams from the shoulder or the armscye, front and back
                udtStyle.FDarts = If(udtStyleText.UStyle = "Shoulder Princess", 1, 2)
                udtStyleText.FDarts = If(udtStyle.FDarts = 1, "Shoulder Gored", "Armscye Gored")
                udtStyle.BDarts = udtStyle.FDarts + 4
                udtStyleText.BDarts = udtStyleText.FDarts
            Case "Yoked"
                'front and back yokes
                udtStyle.FYoke = True
                udtStyle.BYoke = True
            Case "Classic Vest", "Box", "Formal Vest"
                'hip waist
                ChangeDesignerFinishedLength(2)

                'no darts
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0

            Case "Banded Tank"
                'armhole placket
                udtStyle.ArmholeType = 4                              'armhole to placket
                ' Replaces the shoulder length copied from the defaults in SetInitialTopsOptions.
                udtSetting.ShoulderLength = -1
                'no neck placket
                udtSetting.FNeckDepth = 1.5
                udtSetting.BNeckDepth = 1.5
            Case "Weskit"
                udtStyle.HemShape = 3
                udtStyleText.HemShape = "V-Center"
            Case "Casual Shirt", "Casual"
                'straight sleeve
                'no darts
                udtStyle.SleeveStyle = 11                              'straight sleeves
                udtStyleText.SleeveStyle = "Straight"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
            Case "Peplum", "Tail Coat"
                ' Zeroes any waist raise already in the settings for these two styles.
                udtSetting.RaiseWaist = 0
            Case "Oversized Shirt", "Oversized", "Caftan"
                'straight sleeve
                'no darts
                udtStyle.SleeveStyle = 11                              'straight sleeves
                udtStyleText.SleeveStyle = "Straight"
                udtStyle.WaistFit = 3                                 'unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
                udtStyle.NumFTorsoDarts = 0      'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
            Case "Dolman"
                udtStyle.SleeveStyle = 13       'dolman sleeve
                udtStyleText.SleeveStyle = "Dolman"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"

            Case "Raglan"
                udtStyle.SleeveStyle = 12       'raglan
                udtStyleText.SleeveStyle = "Raglan"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
            Case "Kimono"
                udtStyle.SleeveStyle = 16       'Kimono
                udtStyleText.SleeveStyle = "Kimono"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"

            Case "Side Placket"
                udtStyle.WaistFit = 3                                 'unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
            Case "Trench Coat"
                udtStyle.HemlineSweep = 2                             'flared
                udtStyleText.HemlineSweep = "Flared"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
                udtStyle.NumFTorsoDarts = 0       'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
            Case "Tank"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"
                udtStyle.NumFTorsoDarts = 0      'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
            Case "Bolero Vest", "Bib Top", "Bolero"
                udtStyle.UClosure = 0    'no closure
                udtStyleText.UClosure = "No Closure"
                udtStyle.NumFTorsoDarts = 0      'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
            Case "Jeans"
                udtStyle.FDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"
                'bottom hip
                ChangeDesignerFinishedLength(2)
            Case "Poncho"
                udtStyle.UClosure = 0    'no closure
                udtStyleText.UClosure = "No Closure"
                udtStyle.FDarts = 0       'no darts
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0       'no darts
                udtStyleText.BDarts = "No Darts"

                udtStyle.NumFTorsoDarts = 0      'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
            Case "Overalls", "Coveralls", "Cape", "Panel"
                udtStyle.FDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"

                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
            Case "Hooded Wrap"
                udtStyle.ArmholeType = 8
                udtStyle.SleeveStyle = 16                             'kimono
                udtStyleText.SleeveStyle = "Kimono"

                udtStyle.FDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"

                udtStyle.NumFTorsoDarts = 0      'no darts
                udtStyle.NumBTorsoDarts = 0      'no darts
                udtStyle.UClosure = 0 'no closure
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
            Case "Hoodie", "Wrap Shirt", "Leotard", "Bodysuit"
                udtStyle.FDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"

                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 0
                udtStyleText.BClosure = "No Closure"
        End Select

        '''' Set Lower Waist Number Darts Equal To Number Torso Darts
        Select Case giGarmentType
            Case 2, 4
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
        End Select

        ' The style's lengths follow its own length options, not those of the style drafted before.
        ChangeDesignerSleeveSettings()
        If giGarmentType = mGarmentType.Jumpsuit Then GetPantLength()

    End Sub
    ''' <summary>
    ''' Sets the pants defaults, then applies overrides for the pants style named in
    ''' udtStyleText.LStyle. Waist drops are written only by the cases that set them; every other
    ''' style keeps the drops already stored.
    ''' </summary>
    Friend Sub SetInitialPantsOptions()


        'pants
        udtStyle.LWaist = 1
        udtStyleText.LWaistline = "Waistband"

        udtStyle.LClosure = 6      'back zipper
        udtStyleText.LClosure = "Back Zipper"

        udtStyle.LDarts = 1       'waist
        udtStyleText.LDarts = "Darts"

        udtStyle.NumFWaistDarts = 1      '1 front darts
        udtStyle.NumBWaistDarts = 1
        udtStyle.PantLegStyle = 1
        udtStyleText.PantLegStyle = "Slim Cut"

        udtStyle.PantLenOption = 5     'pant
        udtStyleText.PantLenOption = "Pant"
        ' The length follows the option, not the length of the pants drafted before.
        GetPantLength()

        udtStyle.PantsHemline = 0      'no pants hemline
        udtStyleText.PantsHemline = "None"
        udtStyle.WaistFit = 1         'fitted
        udtStyleText.WaistFit = "Fitted"

        udtStyle.CrotchCut = 1
        udtStyleText.CrotchCut = "Slack Cut"


        ' As in the upper styles, the match is on the display name. An unmatched name leaves the
        ' defaults above in place.
        Select Case udtStyleText.LStyle

            Case "Classic"
                'kind of pointless for classic to be 1 dart
                udtCount.LDarts = True 'a 1 dartsis necessary for alteration purposes
            Case "Classic Jeans"

                ' Front darts are removed but one back dart stays, which overrides the default of
                ' one front dart.
                udtStyle.NumFWaistDarts = 0
                udtStyle.NumBWaistDarts = 1
                ' All three drops are equal, so the waist is lowered evenly all round: 1.5 here
                ' and 3 for "Hip Huggers".
                udtSetting.SsDrop = 1.5
                udtSetting.CfDrop = 1.5
                udtSetting.CbDrop = 1.5

            Case "Hip Huggers"
                udtStyle.NumFWaistDarts = 1
                udtSetting.SsDrop = 3
                udtSetting.CfDrop = 3
                udtSetting.CbDrop = 3


            Case "Convertible"
                ' This only ever raises the finished length, up to the ankle length. For example,
                ' with an ankle length of 38, a finished length of 30 becomes 38, while 40 stays
                ' 40.
                If udtSetting.PantsFinLength < udtDefault.PantAnkleLen Then udtSetting.PantsFinLength = udtDefault.PantAnkleLen
                ' The shorts inseam is reset to its default every time, whatever value it held
                ' before.
                udtSetting.ShortsInseamLength = udtDefault.PantShortsLen
                ' This repeats the default pant length so that a convertible always starts at full
                ' length.
                udtStyle.PantLenOption = 5     'pant
                udtStyleText.PantLenOption = "Pant"


            ' These styles share one setup: no fly or closure, a full elastic waist, an unfitted
            ' waist and a straight leg.
            Case "Panel", "Side Placket", "Sweat Pants", "Work Out", "Dojo Pants"   ' sweat pant, side placket, comfort
                'no zipper,  elastic wasit, unfitted
                udtStyle.LClosure = 0       'no closure or fly
                udtStyleText.LClosure = "No Closure"
                udtStyle.LWaist = 3       'elastic
                udtStyleText.LWaistline = "Full Elastic"
                udtStyle.WaistFit = 3                                 'unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.PantLegStyle = 2
                udtStyleText.PantLegStyle = "Straight"

            Case "Stretch Yoke"   ' yoga pant
                'no zipper,  elastic wasit, unfitted
                udtStyle.LClosure = 0       'no closure or fly
                udtStyleText.LClosure = "No Closure"
                udtStyle.LWaist = 3       'elastic
                udtStyleText.LWaistline = "Full Elastic"
                udtStyle.WaistFit = 3                                 'unfitted
                udtStyleText.WaistFit = "Unfitted"
                ' The drops copy the yoke depth as it stands now. A later change to LYokeDepth
                ' does not update them.
                udtSetting.SsDrop = udtSetting.LYokeDepth
                udtSetting.CfDrop = udtSetting.LYokeDepth
                udtSetting.CbDrop = udtSetting.LYokeDepth

            Case "No Sideseam"
                udtStyle.PantLegStyle = 2
                udtStyleText.PantLegStyle = "Tapered"
            Case "Sailor"
                udtStyle.NumFWaistDarts = 0
                ' The dart position is restored to its default even though the front dart count is
                ' set to 0.
                udtSetting.FDartPosition = udtDefault.FDartPosition
                'shorts, no closure
                udtStyle.LClosure = 0       'no closure or fly
                udtStyleText.LClosure = "No Closure"
            Case "Tights", "Running Shorts", "Boxers", "Bikini Briefs"
                'shouldn't have a waistband?
                udtStyle.NumFWaistDarts = 0
                'no zipper,  elastic wasit, unfitted
                udtStyle.LClosure = 0       'no closure or fly
                udtStyleText.LClosure = "No Closure"
                udtStyle.LWaist = 3       'elastic
                udtStyleText.LWaistline = "Full Elastic"
                udtStyle.WaistFit = 3                                 'unfitted
                udtStyleText.WaistFit = "Unfitted"

        End Select


    End Sub

End Module
