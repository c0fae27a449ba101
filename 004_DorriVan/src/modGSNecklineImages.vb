''' <summary>
''' Builds the neckline section of a guide sheet by choosing illustration files and passing them,
''' one to three per row, to the HTML placement routines, with dividers between the steps.
''' NecklinePics is the dispatcher: it sends strapless styles, lapel, band and cut-on collar
''' necklines, and back closure codes 4 and 2 to their own routines, and otherwise lays out the
''' interior, facing, hem, trim and finish images itself. Each routine fills the module-level
''' closure, neck, style and hem-shape strings from the GetGS getters, overrides some of them for
''' particular styles, and joins them after udtImagePath.GuideSheets to form file names. Because
''' these fields are shared, each routine must load the values it uses before building its paths.
''' The closure abbreviations SNG, ZIP, SIDE and NC choose folders and decide which hem, trim and
''' finish images follow. Further entry points build style-word and cowl variants in the same way.
''' </summary>
Module modGSNecklineImages
    'DESCRIPTION: All utilities related to Necklines For Guide Sheets

    'Global Variables
    Dim sImageName As String
    ''' <summary>
    ''' sImageName and these three numbered names hold the paths for the row being placed. Every
    ''' placement call in this module is preceded by assignments to the names it receives, so their
    ''' values carry no meaning from one row to the next.
    ''' </summary>
    Dim sImageName1 As String
    Dim sImageName2 As String
    Dim sImageName3 As String
    ''' <summary>
    ''' These are the style segments placed between the closure and neck parts of file names. They
    ''' are built from udtStyleText.UStyle with the spaces removed, and only StyleNecklinePics and
    ''' KnitFacingNecklinePics put them into paths.
    ''' </summary>
    Dim sFStyle As String
    Dim sBStyle As String
    ''' <summary>
    ''' These are the closure abbreviations from GetGSFrontClosureAbbr and GetGSBackClosureAbbr.
    ''' Each one names a folder and also forms the file-name prefix, and the code branches on the
    ''' values SNG, ZIP and SIDE.
    ''' </summary>
    Dim sFClosure As String
    Dim sBClosure As String
    ''' <summary>
    ''' These are the neck abbreviations for facing, trim and finish file names. Some routines
    ''' replace them with fixed words or clear them, so that a file name carries only the closure,
    ''' the style and the suffix.
    ''' </summary>
    Dim sFNeck As String
    Dim sBNeck As String
    ''' <summary>
    ''' These are the hem-shape segments. They appear in interior file names, and on their own they
    ''' choose the FacingHem image under NECKLINES\MAKE.
    ''' </summary>
    Dim sFHemShape As String
    Dim sBHemShape As String
    ''' <summary>
    ''' These neck abbreviations are used only for interior (INT) file names. They are kept separate
    ''' from sFNeck and sBNeck because a style can use a different interior name than its facing
    ''' name, as Strapped does with Scoop.
    ''' </summary>
    Dim sFNeckINT As String
    Dim sBNeckINT As String

    ''' <summary>
    ''' The order of the tests decides the route. A strapless UStyle wins over any neckline code,
    ''' the FNeckline codes come next, and back closure codes 4 and 2 are checked only after those.
    ''' For example, a strapless style with FNeckline 10 goes to StraplessFacingPics, not to
    ''' LapelNeckPics. Each delegated routine loads what it needs itself, and the Exit Sub stops the
    ''' generic layout below from being appended after it.
    ''' </summary>
    Friend Sub NecklinePics()
        ' DESCRIPTION:  This subroutine controls how the two necklines are place next of each other on the sheets

        Select Case udtStyleText.UStyle
            Case "Strapless", "Sari Blouse Strapless"
                Call StraplessFacingPics()
                Exit Sub
            Case Else
        End Select

        Select Case udtStyle.FNeckline
            Case 10 'Lapel
                Call LapelNeckPics()
                Exit Sub
            Case 11, 13 'Band, BandScoopNotch
                Call BandNecklinePics()
                Exit Sub
            Case 15, 100 'Pointed Collar, Cut On
                Call CutOnCollarNecklinePics()
                Exit Sub
            Case Else
        End Select

        ' Back closure codes are tested only after the neckline codes, so a band neckline with
        ' back closure 4 still uses BandNecklinePics.
        If udtStyle.BClosure = 4 Then
            Call BackOverlapFacingPics()
            Exit Sub
        End If

        If udtStyle.BClosure = 2 Then
            Call BackGussetFacingPics()
            Exit Sub
        End If

        'Get all the paths needed for images
        sFClosure = GetGSFrontClosureAbbr()
        ' The getters run only after all the early exits, so the delegated routines cannot rely on
        ' these values and must load their own. The fields are reloaded on every call rather than
        ' kept from a previous garment.
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sBNeck = GetGSBNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        sFNeckINT = GetGSFNeckINTAbbr()
        sBNeckINT = GetGSBNeckINTAbbr()

        'Need to change names if it is a robe
        If udtStyleText.UStyle = "Robe" Then
            ' The robe overrides come after the getters so that they replace the getter results. A
            ' robe's front paths therefore always use the SNG folder: the front interior becomes
            ' NECKLINES\INT\FRONT\SNG\SNGRobeHemINT.png, while the back paths keep the getter
            ' values.
            sFNeck = "Robe"
            sFNeckINT = "Robe"
            sFClosure = "SNG"
            sFHemShape = "Hem"
        End If

        'Place the Front and Back Pics for Interior
        If (udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 19) Then 'None
            Call PlaceStaystitching()
        End If

        ' FNeckline 18 shows the interior pair and the front make-facing on separate rows, and it
        ' later receives the tunic finish near the end. Every other neckline is split on HemShape.
        Select Case udtStyle.FNeckline
            Case 18
                'Insert the image pictures
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeckINT & sFHemShape & "INT.png"
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBNeckINT & sBHemShape & "INT.png"
                Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                'Insert the image pictures to make
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
                ' In the case 18 path, the make-facing sits alone below the interior pair, and no
                ' divider is placed before the facing row that follows.
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

            Case Else
                Select Case udtStyle.HemShape
                    ' HemShape 5 adds a fixed NC round-side interior image as a third column. It
                    ' then adds a second row that pairs the shoulder make-facing with the
                    ' round-side make-facing.
                    Case 5
                        'Insert the image pictures
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeckINT & sFHemShape & "INT.png"
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBNeckINT & sBHemShape & "INT.png"
                        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\NC\NCRoundSideINT.png"
                        ' Captions are matched to images by position, so Front, Back and Hem label
                        ' the front interior, the back interior and the round-side image in that
                        ' order.
                        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", "Hem")
                        Call InsertImageDivider()
                        'Insert the image pictures to Make
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "MakeRoundSideFacing.png"
                        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Shoulder", "Hem")

                    ' Other hem shapes fit the front interior, the back interior and the front
                    ' make-facing into a single three-image row.
                    Case Else
                        'Insert the image pictures
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeckINT & sFHemShape & "INT.png"
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBNeckINT & sBHemShape & "INT.png"
                        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
                        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

                End Select

                Call InsertImageDivider()

        End Select

        'Make the front and back to include the facings
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
        ' Facing names, front and back, use sFNeck and sBNeck rather than the interior
        ' abbreviations. With a front ZIP and a front neck of Jewel, the front file is
        ' NECKLINES\FRONT\ZIP\ZIPJewelFacing.png.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Facing.png"
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        Call InsertImageDivider()

        ' The facing-hem image is considered only for hemline treatment 0 or 100. It is then
        ' skipped for garment type 5, for Bodysuit and Jeans, and for a Waistband peplum.
        Select Case udtStyle.HemlineTreatment
            Case 0, 100 'Hem or Faced Hem
                If giGarmentType <> 5 And udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Jeans" And udtStyleText.PeplumStyle <> "Waistband" Then
                    ' Only one FacingHem image is placed, even when both sides are SNG. A back SNG
                    ' takes precedence and uses sBHemShape; a front SNG with a back ZIP uses
                    ' sFHemShape.
                    If sFClosure = "SNG" Or sBClosure = "SNG" Then
                        If sBClosure = "SNG" Then
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sBHemShape & "FacingHem.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                        Else
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                        End If
                        Call InsertImageDivider()
                    End If
                End If
        End Select

        ' The closure tests run in this order: both ZIP, then front-only ZIP, then back-only ZIP,
        ' then everything else. Every branch starts with the same row of front trim, back trim and
        ' understitch, and the branches differ only in which finish images follow.
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            'Insert the images for facing nad understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()

            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        ElseIf sFClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Call InsertImageDivider()

            'Insert the finishing images
            Select Case udtStyle.BNeckline
                ' With a zipped front, the back finish is added beside the front finish only when
                ' the back neckline is 100 and the back closure code is 0 or 1. In every other
                ' case, only the front finish is shown.
                Case 100
                    If udtStyle.BClosure = 0 Or udtStyle.BClosure = 1 Then
                        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Else
                        sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")
                    End If
                Case Else
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")
            End Select

        ElseIf sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Call InsertImageDivider()

            'Insert the finishing images
            Select Case udtStyle.FNeckline
                ' This mirrors the front case. A front neckline of 100 with UClosure 0 or 3 shows
                ' both finishes; anything else shows only the back finish.
                Case 100
                    Select Case udtStyle.UClosure
                        Case 0, 3
                            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                        Case Else
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
                    End Select
                Case Else
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
            End Select

        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            'Insert the finishing images
            Select Case udtStyle.FNeckline
                ' With neither side zipped, finish images come only from neckline 100. When both
                ' sides are 100, the SNG test below decides. When only the front is 100, this
                ' block shows the front finish, and when only the back is 100, the next block
                ' shows the back finish. When neither neckline is 100, no finish image is placed
                ' here.
                Case 100
                    Select Case udtStyle.BNeckline
                        ' The SNG test works like this: both sides SNG places nothing, one SNG
                        ' side shows the other side's finish alone, and neither SNG shows both
                        ' finishes. For example, a front ZIP with a back SNG shows only the front
                        ' finish, captioned Front.
                        Case 100
                            'Check if Front or Back is a Snap, if so the pic stays in the same place
                            If sFClosure = "SNG" And sBClosure = "SNG" Then

                            ElseIf sFClosure = "SNG" And sBClosure <> "SNG" Then
                                sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                                Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
                            ElseIf sFClosure <> "SNG" And sBClosure = "SNG" Then
                                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                                Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")
                            Else
                                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                                Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                            End If

                        Case Else
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")

                    End Select
                Case Else
            End Select

            Select Case udtStyle.BNeckline
                Case 100
                    Select Case udtStyle.FNeckline
                        Case 100

                        Case Else
                            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBNeck & "Finish.png"
                            Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
                    End Select
                Case Else

            End Select
        End If

        ' The tunic finish comes after the closure-specific finishes, so it ends the FNeckline 18
        ' sequence. It is an NC front file whatever the front closure is.
        Select Case udtStyle.FNeckline
            Case 18
                'Insert the Tunic Neckline Finish
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCTunicFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Case Else
        End Select

        ' A back neckline of 100 adds an NC back finish at the very end, in any closure branch. It
        ' is named from sBNeck whatever the back closure is, so an sBNeck of Jewel gives
        ' NECKLINES\BACK\NC\NCJewelFinish.png.
        Select Case udtStyle.BNeckline
            Case 100
                sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\NC\" & "NC" & sBNeck & "Finish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Case Else

        End Select

        Exit Sub

    End Sub

    ''' <summary>
    ''' This builds the same kind of sequence as the generic layout, but with the style word placed
    ''' into the file names. For example, a Halter with a front ZIP gets the front interior
    ''' ZIPHalterStraightVee, then the hem shape, then INT.png. It has no early exits, and it
    ''' applies no hemline-treatment or garment-type check before the facing-hem image.
    ''' </summary>
    Friend Sub StyleNecklinePics()
        'This used to override NecklinePics if it is a styled neck

        sFStyle = Replace(udtStyleText.UStyle, " ", "") 'Need to remove spaces for scoop, sundress and halter
        ' Spaces are stripped because the style becomes part of a file name: Off Shoulder becomes
        ' OffShoulder and Criss Cross becomes CrissCross. The sari blouse and kaftan styles are
        ' then remapped below.
        sBStyle = Replace(udtStyleText.UStyle, " ", "")

        'Need to change to a different terms for file names for sari blouse styles
        Select Case udtStyleText.UStyle
            ' After the remapping, Sari Blouse Halter, which would otherwise read
            ' SariBlouseHalter, reads Halter. It then matches the sFStyle tests below and shares
            ' the Halter image files.
            Case "Sari Blouse Halter"
                sFStyle = "Halter"
                sBStyle = "Halter"
            Case "Sari Blouse Sundress"
                sFStyle = "Sundress"
                sBStyle = "Sundress"
            Case "Sari Blouse Strapless"
                sFStyle = "Strapless"
                sBStyle = "Strapless"
            Case "Sari Blouse Off Shoulder"
                sFStyle = "OffShoulder"
                sBStyle = "OffShoulder"
            Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                sFStyle = "OneShoulder"
                sBStyle = "OneShoulder"
            Case Else
        End Select

        'Get all the paths needed for images
        sFClosure = GetGSFrontClosureAbbr()
        ' The getters run after the style words are set but before the per-style overrides. Those
        ' overrides test sFClosure for SIDE and must replace the getter results.
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sBNeck = GetGSBNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        sFNeckINT = GetGSFNeckINTAbbr()
        sBNeckINT = GetGSBNeckINTAbbr()

        ' These are overrides keyed on UStyle. For several styles, a front SIDE closure forces the
        ' back to SIDE too, so both sides read from SIDE folders and the later ZIP-or-SIDE branch
        ' handles them together.
        Select Case udtStyleText.UStyle
                'These default to the standard files
            Case "Criss Cross"
                ' Clearing sBStyle leaves the back names as the closure plus Jewel, which matches
                ' the standard back files. The front uses NoDart when FDarts is 0 and Dart
                ' otherwise.
                sBStyle = vbNullString
                Select Case udtStyle.FDarts
                    Case 0
                        sFNeck = "NoDart"
                        sFNeckINT = "NoDart"
                        sBNeck = "Jewel"
                        sBNeckINT = "Jewel"
                    Case Else
                        sFNeckINT = "Dart"
                        sFNeck = "Dart"
                        sBNeck = "Jewel"
                        sBNeckINT = "Jewel"
                End Select
            ' Halter uses StraightVee for the front interior and facing names and Straight for the
            ' back ones. For a back ZIP, this gives the back facing ZIPHalterStraightFacing.png.
            Case "Halter", "Sari Blouse Halter"
                sFNeckINT = "StraightVee"
                sBNeckINT = "Straight"
                sFNeck = "StraightVee"
                sBNeck = "Straight"
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
            Case "Off Shoulder", "Sari Blouse Off Shoulder"
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
            ' With ProgramFlag 5, the front closure becomes NC before the SIDE test runs, so that
            ' test cannot copy SIDE to the back. All four neck pieces are emptied, so names reduce
            ' to the closure, the style and the hem shape, for example NCOneShoulder, then the hem
            ' shape, then INT.png.
            Case "One Shoulder", "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                'Compusew and handsew user manual do not have necklines for one shoulder
                If udtGlobal.ProgramFlag = 5 Then
                    sFClosure = "NC"
                End If
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
                sFNeck = vbNullString
                sBNeck = vbNullString
                sFNeckINT = vbNullString
                sBNeckINT = vbNullString
            ' Only when gbComboFacing is set does the style word become Combination and the neck
            ' pieces empty. Without it, these styles keep their own word, such as Tank, together
            ' with the getter neck values.
            Case "Sleeveless", "Jumper", "Tank"
                If gbComboFacing Then
                    sFStyle = "Combination"
                    sBStyle = "Combination"
                    If sFClosure = "SIDE" Then sBClosure = "SIDE"
                    sFNeck = vbNullString
                    sBNeck = vbNullString
                    sFNeckINT = vbNullString
                    sBNeckINT = vbNullString
                End If
            ' Only the interior names change to Scoop here. The facing, trim and finish names keep
            ' the getter's neck abbreviations.
            Case "Strapped"
                sFNeckINT = "Scoop"
                sBNeckINT = "Scoop"
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
            ' The front neck becomes Straight only for giGarmentType 100, while the back is set to
            ' Straight for every garment with these styles.
            Case "Sundress", "Sari Blouse Sundress"
                If giGarmentType = 100 Then
                    sFNeckINT = "Straight"
                    sFNeck = "Straight"
                End If
                sBNeckINT = "Straight"
                sBNeck = "Straight"
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
            ' The back neck values from the getters are kept, while the back style and both hem
            ' shapes are cleared. With a front ZIP, the front interior name becomes
            ' ZIPTieFrontINT.png.
            Case "Tie Front"
                sFNeck = vbNullString
                sBStyle = vbNullString
                sFNeckINT = vbNullString
                sFHemShape = vbNullString
                sBHemShape = vbNullString
            Case "Tie Top"
                sFNeck = vbNullString
                sBNeck = vbNullString
                sFNeckINT = vbNullString
                sBNeckINT = vbNullString
                If sFClosure = "SIDE" Then sBClosure = "SIDE"
            Case Else
        End Select

        'Place the Front and Back Pics for Interior
        If udtStyle.CollarStyle = 0 Then 'None
            ' Here only collar code 0 triggers staystitching, whereas NecklinePics also accepts
            ' code 19.
            Call PlaceStaystitching()
        End If

        ' OneShoulder has no back interior image, so its row holds the front interior and the
        ' front make-facing, both without captions. Every other style gets the three-image row of
        ' front, back and make images.
        Select Case sFStyle
            Case "Halter", "Sundress", "Strapped"

                'Insert the images
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeckINT & sFHemShape & "INT.png"
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeckINT & sBHemShape & "INT.png"
                sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFStyle & sFNeck & "Facing.png"
                Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Case "OneShoulder"
                'Insert the images
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeckINT & sFHemShape & "INT.png"
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFStyle & sFNeck & "Facing.png"
                Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
            Case Else
                'Insert the images
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeckINT & sFHemShape & "INT.png"
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeckINT & sBHemShape & "INT.png"
                sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFStyle & sFNeck & "Facing.png"
                Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

        End Select

        ' For FNeckline 100, every style except the sundress ones adds a straps image from the
        ' GENERAL folder, named by sFNeck. Where the neck pieces were cleared, as for Tie Top, the
        ' name reduces to Straps.png.
        Select Case udtStyle.FNeckline
            Case 100
                Select Case udtStyleText.UStyle
                    Case "Sundress", "Sari Blouse Sundress"

                    Case Else
                        Call InsertImageDivider()
                        sImageName = udtImagePath.GuideSheets & "GENERAL\" & sFNeck & "Straps.png"
                        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                End Select
            Case Else
        End Select

        Call InsertImageDivider()

        'Make the front and back to include the facings
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "Facing.png"
        ' The style sits between the closure and the neck in facing names. A Halter with front and
        ' back ZIP therefore gives ZIPHalterStraightVeeFacing.png for the front and
        ' ZIPHalterStraightFacing.png for the back.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "Facing.png"
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        Call InsertImageDivider()

        ' No hemline-treatment or garment-type filter applies here. A back SNG still takes
        ' precedence and uses sBHemShape; otherwise a front SNG uses sFHemShape.
        If sFClosure = "SNG" Or sBClosure = "SNG" Then
            If sBClosure = "SNG" Then
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sBHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                Call InsertImageDivider()
            Else
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                Call InsertImageDivider()
            End If
        End If

        'Insert the images for facing and understitching
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "FacingTrim.png"
            ' The branches run in this order: both ZIP, then front ZIP or SIDE, then back ZIP,
            ' then the rest. Each branch starts with the trim and understitch row, and each one
            ' adds the combination shoulder finish when gbComboFacing is set.
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Call InsertImageDivider()

            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "Finish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "Finish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            Select Case sFStyle
                ' For the sari blouse off-shoulder style, sFStyle was already remapped to
                ' OffShoulder. The shoulder facing-finish name is therefore
                ' NECKLINES\MAKE\OffShoulderFacingFinish.png.
                Case "OffShoulder", "SariBlouseOffShoulder"
                    Call InsertImageDivider()
                    'Insert the View Add Order
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFStyle & "FacingFinish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")
                Case Else
            End Select

            'Last we will add the combination facing if required
            If gbComboFacing Then
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "CombinationShoulderFacingFinish.png"
                ' The combination finish is a single fixed file, shared by all styles and closures
                ' that set gbComboFacing.
                Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")
            End If

        ElseIf sFClosure = "ZIP" Or sFClosure = "SIDE" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "FacingTrim.png"
            ' A SIDE front lands in this branch because it is tested before back ZIP. With the
            ' styles above that copy SIDE to the back, both trim images come from SIDE folders.
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            'Finishing for OffShoulder
            Select Case sFStyle
                ' For off-shoulder styles, the single front finish is replaced by a pair: the
                ' front finish beside the shoulder facing finish.
                Case "OffShoulder", "SariBlouseOffShoulder"
                    Call InsertImageDivider()
                    'Insert the Front with the cut on Shoulder View AddFront Facing Finish 
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "Finish.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFStyle & "FacingFinish.png"
                    ' The front finish is captioned with the closure abbreviation itself, so the
                    ' caption reads ZIP or SIDE.
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, sFClosure, "Shoulder")

                Case Else
                    Call InsertImageDivider()
                    'Insert the Front
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "Finish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")

            End Select

            'Last we will add the combination facing if required
            If gbComboFacing Then
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "CombinationShoulderFacingFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")
            End If

        ElseIf sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            ' Back-only ZIP mirrors the front case: it uses the back finish, captioned Back,
            ' paired with the off-shoulder facing finish when the style is off-shoulder.
            Select Case sFStyle
                Case "OffShoulder", "SariBlouseOffShoulder"
                    Call InsertImageDivider()

                    'Insert the back with the cut on Shoulder View AddFront Facing Finish 
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "Finish.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFStyle & "FacingFinish.png"
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Shoulder")
                Case Else
                    Call InsertImageDivider()
                    'Insert the back
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "Finish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")

            End Select

            'Last we will add the combination facing if required
            If gbComboFacing Then
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "CombinationShoulderFacingFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")
            End If

        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFNeck & "FacingTrim.png"
            ' With no ZIP or SIDE front and no ZIP back, no front or back finish image is placed.
            ' Only the combination and off-shoulder facing finishes can follow the trim row, and
            ' the combination one comes first here.
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            'Last we will add the combination facing if required
            If gbComboFacing Then
                Call InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "CombinationShoulderFacingFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")
            End If
            'Insert the finishing images

            Select Case sFStyle
                Case "OffShoulder", "SariBlouseOffShoulder"
                    Call InsertImageDivider()
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFStyle & "FacingFinish.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, "Shoulder")

            End Select

        End If

    End Sub

    ''' <summary>
    ''' The style word stands where other routines put the neck abbreviation, and the neck getters
    ''' are never called. With UStyle Tank and a front ZIP, the front facing is
    ''' NECKLINES\FRONT\ZIP\ZIPTankFacing.png. The order follows the generic layout: staystitching
    ''' for collar code 0 or 19, the interior and make row, the facing pair, the facing hem for SNG,
    ''' then trim and finish by closure.
    ''' </summary>
    Friend Sub KnitFacingNecklinePics()
        'DESCRIPTION:  This is called only for Knits
        'Get all the paths needed for images, it is always a facing so only one path is needed
        sFStyle = Replace(udtStyleText.UStyle, " ", "")
        ' Front and back share one style word. No sari blouse remapping is done here, so Sari
        ' Blouse Halter becomes SariBlouseHalter.
        sBStyle = sFStyle
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        sFNeckINT = vbNullString
        sFNeckINT = vbNullString

        'Place the Front and Back Pics for Interior
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 19 Then 'None
            Call PlaceStaystitching()
        End If

        'Insert the images
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & sFHemShape & "INT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBStyle & sBHemShape & "INT.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFStyle & "Facing.png"
        ' The make-facing name also carries the style word, for example ZIPMakeTankFacing.png for
        ' a Tank with a front ZIP.
        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

        Call InsertImageDivider()
        'Make the front and back to include the facings
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "Facing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sFStyle & "Facing.png"
        ' The back facing name is built with sFStyle, which equals sBStyle here because both come
        ' from the same UStyle.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()
        'Make the front and back to hem
        If sFClosure = "SNG" Or sBClosure = "SNG" Then
            ' This uses the same precedence as elsewhere: a back SNG selects the back hem shape,
            ' and otherwise a front SNG selects the front one.
            If sBClosure = "SNG" Then
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sBHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Else
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            End If
            Call InsertImageDivider()
        End If

        'Insert the images for facing and understitching
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "FacingTrim.png"
            ' Each closure branch ends after its finish images. The back-only ZIP branch captions
            ' its single finish Back; the front-only ZIP branch and the final case caption theirs
            ' Front.
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Call InsertImageDivider()

            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "Finish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "Finish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            Exit Sub
        ElseIf sFClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            Call InsertImageDivider()

            'Insert the finishing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")

            Exit Sub

        ElseIf sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            'Insert the finishing image for back
            Call InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")

            Exit Sub

        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sBStyle & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
            'Insert the finishing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFStyle & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")

        End If

    End Sub

    ''' <summary>
    ''' Staystitching is placed for every collar code. Interior names use sFNeck rather than the INT
    ''' abbreviation, for example ZIPJewel, then the hem shape, then INT.png under INT\FRONT\ZIP.
    ''' The sequence ends with the front trim and the understitch image, and no finish image is
    ''' placed.
    ''' </summary>
    Friend Sub BandNecklinePics()
        'Band Neckline pics are part of the look for the bodysuit and leotard, 
        'as well as  medieval styles for tunics, surcotes, and so on. 
        'So we don't want them cut or cowl necklines but we may have accessory bands added to the necklines of other styles of garments.

        'Get all the paths needed for images
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sBNeck = GetGSBNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        Call PlaceStaystitching()
        'Show images of staystitching
        sImageName1 = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFNeck & "CBNeck.png"

        ' A back SNG or ZIP shares the ZIP shoulder-seam image, and any other back closure uses
        ' the NC one. The first image is named by sFNeck, for example JewelCBNeck.png.
        Select Case sBClosure
            Case "SNG", "ZIP"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & "ZIPShouldersCBSeam.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & "NCShouldersCBSeam.png"
        End Select
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

        Call InsertImageDivider()

        'Make the interior of front and back
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & sFHemShape & "INT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBNeck & sBHemShape & "INT.png"
        ' Band interiors are placed uncaptioned on one row. The front make-facing follows alone,
        ' before the divider.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

        'Insert the images for facing and understitching
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        Call InsertImageDivider()
        ' A front SNG pairs the front facing with the FacingHem for the front hem shape, and other
        ' closures show the facing alone. Only front paths are built in both cases.
        If sFClosure = "SNG" Then
            'Make the front to include the facings, same for front and back
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

            Call InsertImageDivider()
        Else
            'Make the front to include the facings, same for front and back
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Call InsertImageDivider()
        End If

        'Insert the images for facing and understitching
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
        ' The band sequence stops after this trim and understitch row.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

    End Sub

    ''' <summary>
    ''' This routine works from the back closure and fixed front files, and builds no path from
    ''' sFClosure or sFNeck. The back staystitch choice depends on the BClosure code, not on the
    ''' abbreviation. No dividers are placed between these rows.
    ''' </summary>
    Friend Sub CowlNecklinePics()
        'Caculate the remaining paths
        sBClosure = GetGSBackClosureAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        sFNeckINT = GetGSFNeckINTAbbr()
        sBNeckINT = GetGSBNeckINTAbbr()
        'Add closure to the head for back but not if it is a no closure cowl on a bodysuit

        Select Case udtStyle.BClosure
            ' Only code 0 uses the NC staystitch image. Every other back closure code uses the ZIP
            ' image, including codes whose abbreviation is SNG.
            Case 0 'No Closure
                'Get the picture for staystitching
                sImageName = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\NC\NCJewelStaystitch.png"
            Case Else
                'Get the picture for staystitching
                sImageName = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIPJewelStaystitch.png"
        End Select
        ' This staystitch image is placed directly, uncaptioned, without calling
        ' PlaceStaystitching.
        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        'Place the snap back as unless it is a pull over neckline all the others use snaps for cowl necklines
        'The zips are placed in the zip file as they both have the button holes covered
        If sBClosure = "SNG" Then
            'Get the paths for interior and facing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & "SNG\" & sBClosure & "Cowl" & sBHemShape & "INT.png" 'No variations in this one
            ' For SNG, the interior sits alone so that the facing and the FacingHem for the back
            ' hem shape can share the next row. The literal SNG folder equals sBClosure here,
            ' giving NECKLINES\INT\BACK\SNG\SNGCowl, then the hem shape, then INT.png.
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            'Place the images for facing and pressed up hem
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & "SNG\" & sBClosure & "CowlFacing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sBHemShape & "FacingHem.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
        Else
            'Get the paths for interior and facing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & "Cowl" & sBHemShape & "INT.png" 'No variations in this one
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CowlFacing.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
        End If
        'Place the facing and understitching
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CowlFacingTrim.png"
        ' Trim and understitch are placed for every back closure, but a back finish image is added
        ' only for ZIP.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

        'Place the facing finish for the back for zip cowls
        If sBClosure = "ZIP" Then
            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CowlFinish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
        End If

        'Place the front facing finish to Show what the pleat depth and width for pleated cowls
        Select Case udtStyle.FNeckline
            ' The front finish always comes from the NC folder, whatever the front closure is.
            ' FNeckline 100 picks the pleated variant.
            Case 100 'Cut On Cowl
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCPleatedCowlFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Case Else
                sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\NC\NCCowlFinish.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
        End Select

    End Sub

    ''' <summary>
    ''' This is reached from NecklinePics for FNeckline 15 or 100. Back names use CutOn in place of
    ''' a neck abbreviation, for example ZIPCutOnFacing.png, while front names use sFNeck. A back
    ''' SNG or ZIP decides the shoulder-seam row and whether the back make-facing is shown. The
    ''' closure pair then picks the trim and finish rows, where a finish sits beside the understitch
    ''' image.
    ''' </summary>
    Friend Sub CutOnCollarNecklinePics()
        'Pointed Collar and Cut On Cowl Neckline pics

        'Get all the paths needed for images
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sBNeck = GetGSBNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        Call PlaceStaystitching()
        'Show images of staystitching
        Select Case sBClosure
            ' A back SNG or ZIP shows only the ZIP shoulder seam. Other back closures pair the
            ' front CB neck image, named by sFNeck, with the NC seam.
            Case "SNG", "ZIP"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & "ZIPShouldersCBSeam.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFNeck & "CBNeck.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & "NCShouldersCBSeam.png"
                Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
        End Select
        Call InsertImageDivider()

        'Make the interior of front and back
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & sFHemShape & "INT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sBNeck & sBHemShape & "INT.png"
        ' Interior names use sFNeck and sBNeck, since this routine does not load the INT
        ' abbreviations.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()
        ' For SNG or ZIP backs, the make image is the back cut-on facing; for all other backs, it
        ' is the front make-facing.
        Select Case sBClosure
            Case "SNG", "ZIP"
                'Insert the image  for back facing
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\BACK\" & sBClosure & "\" & sBClosure & "MakeCutOnFacing.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                Call InsertImageDivider()
                ' If either side is SNG, the facing pair is followed by the FacingHem for the
                ' front hem shape, even when only the back is SNG.
                If sFClosure = "SNG" Or sBClosure = "SNG" Then
                    'Make the front to include the facings, same for front and back
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacing.png"
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Call InsertImageDivider()
                    sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                    Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                Else
                    'Make the front to include the facings, same for front and back
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacing.png"
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Call InsertImageDivider()
                End If
            Case Else
                'Insert the image  for back facing
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
                Call InsertImageDivider()
                ' Here a front SNG pairs the front facing with its FacingHem, uncaptioned, and no
                ' back facing image is shown. Other fronts show the front facing beside the back
                ' cut-on facing.
                If sFClosure = "SNG" Then
                    'Make the front to include the facings, same for front and back
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, vbNullString)
                Else
                    'Make the front to include the facings, same for front and back
                    sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
                    sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacing.png"
                    Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                End If
                Call InsertImageDivider()
        End Select

        ' In these finish rows the understitch image comes first and the finish second. Both ZIP
        ' and front-only ZIP show only the front finish, while back-only ZIP shows the back cut-on
        ' finish. The last branch shows the understitch beside the trims and no finish.
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacingTrim.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Call InsertImageDivider()
            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, "Front")
        ElseIf sFClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacingTrim.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Call InsertImageDivider()
            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, "Front")
        ElseIf sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacingTrim.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Call InsertImageDivider()
            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFinish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, "Back")
        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & "CutOnFacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
        End If

    End Sub

    ''' <summary>
    ''' Paths here read only the front closure and the hem shapes; front names use the literal word
    ''' Lapel in place of sFNeck, and the back interior is a fixed NC lapel image. Staystitching is
    ''' placed whatever the collar code is.
    ''' </summary>
    Friend Sub LapelNeckPics()
        'Set the Global Variables
        sFStyle = Replace(udtStyleText.UStyle, " ", "")
        sBStyle = Replace(udtStyleText.UStyle, " ", "")

        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sBNeck = GetGSBNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()
        sFNeckINT = GetGSFNeckINTAbbr()
        sBNeckINT = GetGSBNeckINTAbbr()

        Call PlaceStaystitching()

        'Show interior of front and back
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & "Lapel" & sFHemShape & "INT.png"
        ' With a front ZIP, the first image is NECKLINES\INT\FRONT\ZIP\ZIPLapel, then the hem
        ' shape, then INT.png. The back image is the same for every garment.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\NC\NCLapelBackFacingINT.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "MakeLapelFacing.png"
        ' No captions are passed, so the interior and make images appear unlabelled.
        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3)

        Call InsertImageDivider()

        'Insert the image for cutting out the Lapel Collar Line from the Body
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\LapelCollars.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        Call InsertImageDivider()
        'Insert the images for facing
        If sFClosure = "SNG" Then
            'Make the front to include the facings, same for front and back
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "LapelFacing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
            ' Only the front lapel facing is shown. For SNG, it shares its row with the FacingHem
            ' for the front hem shape.
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
        Else
            'Make the front to include the facings, same for front and back
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "LapelFacing.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
        End If

        'Insert the images for facing
        Call InsertImageDivider()
        ' ZIP fronts show their closure-specific lapel finish beside the generic LapelFinish, and
        ' other fronts show the generic one alone.
        If sFClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "LapelFacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)

            Call InsertImageDivider()
            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "LapelFinish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & "LapelFinish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & "LapelFacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
            Call InsertImageDivider()
            'Insert the finishing Images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & "LapelFinish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
        End If

    End Sub

    ''' <summary>
    ''' The fixed Strapless and Straight segments make the file names depend only on the closures
    ''' and hem shapes. For example, a front ZIP interior is
    ''' NECKLINES\INT\FRONT\ZIP\ZIPStraplessStraight, then the hem shape, then INT.png. NecklinePics
    ''' sends Strapless and Sari Blouse Strapless here before any neckline test.
    ''' </summary>
    Friend Sub StraplessFacingPics()
        'Unique for Strapless Facing Neckline
        'One facing for the cowl at the front and back 
        'The elastic edge is serged and stay stitched to the top of the garment before adding the subsequent layers

        'Get all the paths needed for images
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        'Top Strip of Elastic Edge is Staystitched to the garment
        Dim sTemp As String
        sTemp = "Strapless"
        sFNeck = "Straight"
        sBNeck = "Straight"
        sFNeckINT = "Straight"
        sBNeckINT = "Straight"

        ' The staystitch folder follows the closure codes, not the abbreviations. UClosure 0 or 7
        ' gives NC at the front, BClosure 0 gives NC at the back, and any other code uses the ZIP
        ' image.
        Select Case udtStyle.UClosure
            Case 0, 7 'No Closure
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\NC\NC" & sTemp & sFNeck & "Staystitch.png"
            Case Else
                sImageName1 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\FRONT\ZIP\ZIP" & sTemp & sFNeck & "Staystitch.png"
        End Select
        Select Case udtStyle.BClosure
            Case 0 'No Closure
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\NC\NC" & sTemp & sBNeck & "Staystitch.png"
            Case Else
                sImageName2 = udtImagePath.GuideSheets & "NECKLINES\Staystitching\BACK\ZIP\ZIP" & sTemp & sFNeck & "Staystitch.png"
        End Select
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()

        'Insert the images for interior
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeckINT & sFHemShape & "INT.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeckINT & sBHemShape & "INT.png"
        ' Interior names insert Strapless and Straight between the closure and the hem shape for
        ' both sides.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        Call InsertImageDivider()

        'Insert the images for facing
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Stitch" & sTemp & sFNeck & "Facing.png"
        ' The stitch images use MAKE\FRONT and MAKE\BACK, one per side. The third, make-facing
        ' image takes the back closure only when the back is SNG, and the front closure otherwise,
        ' and it always sits under MAKE\FRONT.
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\MAKE\BACK\" & sBClosure & "\" & sBClosure & "Stitch" & sTemp & sBNeck & "Facing.png"
        If sFClosure = "SNG" Or sBClosure = "SNG" Then
            If sBClosure = "SNG" Then
                sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sBClosure & "\" & sBClosure & "Make" & sTemp & sBNeck & "Facing.png"
            Else
                sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sTemp & sFNeck & "Facing.png"
            End If
        Else
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sTemp & sFNeck & "Facing.png"
        End If

        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3)
        Call InsertImageDivider()

        'Insert the images for hem
        If sFClosure = "SIDE" Then
            ' A SIDE front skips the FacingHem row and takes both facing images from SIDE folders.
            ' The back name is built from sFClosure, for example
            ' NECKLINES\BACK\SIDE\SIDEStraplessStraightFacing.png.
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\SIDE\" & sFClosure & sTemp & sFNeck & "Facing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\SIDE\" & sFClosure & sTemp & sBNeck & "Facing.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            Call InsertImageDivider()

        ElseIf sFClosure = "SNG" Or sBClosure = "SNG" Then
            ' Otherwise, an SNG on either side shows the facing pair and one FacingHem image. That
            ' image uses the back hem shape when the back is SNG, and the front hem shape
            ' otherwise.
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "Facing.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "Facing.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            Call InsertImageDivider()
            'Insert the finishing images

            If sBClosure = "SNG" Then
                'This back does not include a cowl, use the FacingHem
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sBHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            Else
                'This back does not include a cowl, use the FacingHem
                sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
                Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)
            End If
            Call InsertImageDivider()

        End If

        ' SIDE is tested first again, so a SIDE front ends with a single uncaptioned back SIDE
        ' finish. After that, both ZIP shows both finishes, front-only or back-only ZIP shows that
        ' side's finish, and any other pairing ends at the trim row.
        If sFClosure = "SIDE" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\SIDE\" & sFClosure & sTemp & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()

            'Insert the finishing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\SIDE\" & sFClosure & sTemp & sBNeck & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        ElseIf sFClosure = "ZIP" And sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()

            'Insert the finishing images
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "Finish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "Finish.png"
            ' In this pair the front finish is uncaptioned, while the back finish carries the Back
            ' caption.
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, vbNullString, "Back")
        ElseIf sFClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()

            'Insert the finishing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")
        ElseIf sBClosure = "ZIP" Then
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()

            'Insert the finishing images
            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        Else
            'Insert the images for facing and understitching
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sTemp & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & sBClosure & "\" & sBClosure & sTemp & sBNeck & "FacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
        End If

    End Sub

    ''' <summary>
    ''' This is reached from NecklinePics when BClosure is 4. Back images are fixed NC overlap
    ''' files, so only the front closure, the front neck and the hem shapes are loaded. The back hem
    ''' shape is used only in the back interior name: NCOverlap, then the hem shape, then INT.png.
    ''' The FacingHem row uses the front hem shape for every front closure.
    ''' </summary>
    Friend Sub BackOverlapFacingPics()
        'Caculate the remaining paths
        sFClosure = GetGSFrontClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sFHemShape = GetGSFHemShape()
        sBHemShape = GetGSBHemShape()

        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 19 Then 'None
            Call PlaceStaystitching()
        End If

        'Get the paths for interior and facing images
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & sFHemShape & "INT.png" 'No variations in this one
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\BACK\NC\" & "NCOverlap" & sBHemShape & "INT.png"
        sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "MakeOverlapFacing.png"
        ' The back interior sits in the fixed NC folder, whatever the back closure abbreviation
        ' is.
        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

        Call InsertImageDivider()
        'Place the back overlap, front band retained as a keyhole opening on most garments.
        'Add closure to the head for back but not if it is a no closure cowl on a bodysuit
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & "NC" & "\" & "NCOverlapFacing.png"
        ' The back facing is the fixed NC overlap facing, paired with the front facing built from
        ' sFNeck.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()
        'Place the front hem
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        Call InsertImageDivider()
        ' Only a ZIP front gets a finish image after the trim row; any other front ends with that
        ' row.
        If sFClosure = "ZIP" Then
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & "NC" & "\" & "NCOverlapFacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()
            'Insert the finishing images for Zip
            sImageName = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Front")

        Else
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\" & "NC" & "\" & "NCOverlapFacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "UnderstitchFacing.png"
            'Insert the finishing images for SNG
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")
        End If

    End Sub

    ''' <summary>
    ''' This is reached from NecklinePics when BClosure is 2. Back images are fixed ZIP gusset
    ''' files, and front paths come from the front getters. Staystitching here needs collar code 0.
    ''' Every front closure gets the FacingHem row for the front hem shape.
    ''' </summary>
    Friend Sub BackGussetFacingPics()
        'Caculate the remaining paths
        sFClosure = GetGSFrontClosureAbbr()
        sFNeck = GetGSFNeckAbbr()
        sFHemShape = GetGSFHemShape()

        If udtStyle.CollarStyle = 0 Then 'None
            Call PlaceStaystitching()
        End If

        'Get the paths for interior and facing images
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & sFHemShape & "INT.png" 'No variations in this one
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\INT\FRONT\ZIP\ZIPJewelINT.png"

        ' FNeckline 1 takes the BOpen variant of the front make-facing, for example
        ' ZIPMakeJewelBOpenFacing.png for a front ZIP with a Jewel neck. Other necklines use the
        ' plain make-facing.
        If udtStyle.FNeckline = 1 Then
            'Add closure to the head for back but not if it is a no closure cowl on a bodysuit
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "BOpenFacing.png"
        Else
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\FRONT\" & sFClosure & "\" & sFClosure & "Make" & sFNeck & "Facing.png"
        End If

        Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

        Call InsertImageDivider()

        'Place the back overlap, front band retained as a keyhole opening on most garments.
        'Add closure to the head for back but not if it is a no closure cowl on a bodysuit
        sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Facing.png"
        sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\ZIP\" & "ZIPGussetFacing.png"
        ' The back facing is the fixed ZIP gusset facing, shown beside the front facing.
        Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        Call InsertImageDivider()
        'Place the front hem
        sImageName = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & sFHemShape & "FacingHem.png"
        Call PlaceImageWithCaptionAboveHTML(sImageName, vbNullString)

        Call InsertImageDivider()
        ' A ZIP front shows the front finish and the gusset finish together. Other fronts show
        ' only the gusset finish, captioned Back.
        If sFClosure = "ZIP" Then
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\ZIP\" & "ZIPGussetFacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()
            'Insert the finishing images for Zip including Gusset
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "Finish.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\ZIP\" & "ZIPGussetFinish.png"
            Call PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        Else
            sImageName1 = udtImagePath.GuideSheets & "NECKLINES\FRONT\" & sFClosure & "\" & sFClosure & sFNeck & "FacingTrim.png"
            sImageName2 = udtImagePath.GuideSheets & "NECKLINES\BACK\ZIP\" & "ZIPGussetFacingTrim.png"
            sImageName3 = udtImagePath.GuideSheets & "NECKLINES\MAKE\" & "UnderstitchFacing.png"
            Call PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back")

            Call InsertImageDivider()
            'Insert the finishing images for SNG
            sImageName = udtImagePath.GuideSheets & "NECKLINES\BACK\ZIP\" & "ZIPGussetFinish.png"
            Call PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        End If

    End Sub

End Module
