''' <summary>
''' Builds guide-sheet image file paths for seam construction steps and passes them to the image
''' placement routines. The pictures are chosen from the current style records (udtStyle,
''' udtStyleText), global flags and the GetGS helper results. Each Friend routine reads those values
''' and assembles a path under udtImagePath.GuideSheets by joining folder names with name fragments
''' such as closure, style, neckline and length. It then calls PlaceImageWithCaptionAboveHTML,
''' PlaceImagesTwoWithCaptionHTML or PlaceImagesThreeWithCaptionHTML, with InsertImageDivider
''' between groups. The Private string fields are scratch state shared by all routines: most
''' routines reset the fragments they rely on at entry, and any fragment a routine does not reset
''' keeps the value the previous routine left. PeplumStylePics sends each belting combination to one
''' of four variant routines, and WaistlineSeamPics passes jumpsuits and bodysuits to
''' JumpsuitWaistlineSeamPics.
''' </summary>
Module modGSSeamsImages
    ''' <summary>
    ''' Holds the path passed to PlaceImageWithCaptionAboveHTML. Several branches build it in two
    ''' steps, first a folder prefix and then a file name appended to that prefix, so between those
    ''' steps it holds only a folder path.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' sImageName1 to sImageName3 hold the paths for the two- and three-image placement calls, from
    ''' left to right. Each is assigned just before use and is never cleared.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    Private sImageName3 As String
    ''' <summary>
    ''' These style fragments are joined directly into folder and file names. An empty fragment
    ''' simply drops out of the path. A value left by an earlier routine stays in the name unless
    ''' the current routine resets or overwrites it.
    ''' </summary>
    Private sFStyle As String
    Private sBStyle As String
    Private sFClosure As String
    Private sBClosure As String
    Private sSideClosure As String
    Private sFNeck As String
    Private sBNeck As String
    Private sWaistFit As String
    Private sGarment As String
    Private sBodiceLength As String
    Private sSleeveHem As String
    Private sLegStyle As String
    Private sPrincess As String
    Private sSkirt As String
    Private sStyle As String

    '============================================================
    'UPPER SIDESEAMS
    '============================================================
    Friend Sub UpperSideseamPics()

        ' Chooses the upper side-seam picture. Both necklines are cleared first because only the
        ' strapless-type front styles below set sFNeck, and every other style must build a file
        ' name with no neckline part.
        sFNeck = String.Empty
        sBNeck = String.Empty

        ' The fragments come from the GetGS helpers. sFStyle and sGarment may still be overridden
        ' below for some upper styles and lengths, so the overrides must stay before any path is
        ' built.
        sFStyle = GetGSSideseamStyle()
        sGarment = GetGSSideseamsGarmentType()
        sSideClosure = GetGSUpperSideClosureAbbr()
        sWaistFit = GetGSWaistFit()

        'for the sundress or the bodysuit or peasant blouse the sideseam isn't where the placket is so keep those simple
        Select Case udtStyleText.UStyle

            ' Peasant forces the Raglan side picture whatever GetGSSideseamStyle returned. This
            ' branch does not set sBodiceLength, so it keeps whatever value the module field
            ' already holds.
            Case "Peasant"
                sFStyle = "Raglan"

            ' Combination tops use the NoWaistline length folder when the garment folder includes
            ' a length.
            Case "Combination"
                sBodiceLength = "NoWaistline"

            Case Else
                ' Upper length codes map to length folder names as the case comments show: 0 crop,
                ' 1 waist, 2 empire, 3 midriff, 4 drop. Any other code leaves sBodiceLength at its
                ' previous module value.
                Select Case udtStyle.ULength

                    Case 0 'Crop Top
                        ' A crop top on garment type 3 is pictured as a Sheath, whose side-seam
                        ' path has no length folder. Other crop tops use the NoWaistline folder
                        ' under their own garment.
                        If giGarmentType = 3 Then
                            sGarment = "Sheath"
                        Else
                            sBodiceLength = "NoWaistline"
                        End If

                    Case 1 'Waist
                        sBodiceLength = "Waist"

                    Case 3 'Midriff
                        sBodiceLength = "Midriff"

                    Case 2 'Empire
                        sBodiceLength = "Empire"

                    Case 4 'Drop
                        sBodiceLength = "Drop"

                End Select

        End Select

        ' Only these front styles have side-seam pictures that vary by neckline, so only they get
        ' a neck fragment appended to the file name. All others keep the empty sFNeck set at the
        ' top.
        Select Case sFStyle
            Case "OffShoulder",
                      "Halter",
                      "Strapless",
                      "Strapped",
                      "SariOffShoulder",
                      "SariHalter",
                      "Leotard",
                      "Bodysuit",
                      "Sundress",
                      "SariSundress"

                sFNeck = GetGSFNeckAbbr()

        End Select

        'see if this is a flapper dress with side drapes
        If udtStyleText.UStyle = "Flapper" And udtStyleText.LStyle = "Side Drape" Then
            ' A flapper with side drapes has one fixed picture and returns at once, before the
            ' box-pleat and garment-folder logic runs.
            sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\SHEATH\UNFITTED\FlapperSideDrape.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "")
            Exit Sub
        End If

        'see if this is a boxpleated flaggings or regular sideseam picture
        If udtStyle.SsBoxPleat Then
            ' A box-pleated side seam replaces the whole regular side-seam choice with one pleat
            ' picture captioned Sideseam Pleat.
            sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\TopSideVent.png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Sideseam Pleat")
        Else
            Select Case udtStyleText.UStyle
                ' Sari and Katori blouses always use the fitted waist dress folder, whatever
                ' sGarment, sBodiceLength and sWaistFit hold. The sub then exits, so the
                ' garment-folder logic below never runs for them. Example: side closure ZIP, style
                ' SariHalter and no neck fragment give
                ' ...SEAMS\SIDE\DRESS\WAIST\FITTED\ZIPSariHalter.png.
                Case "Sari Blouse Classic",
                         "Sari Blouse Overlapped",
                         "Sari Blouse Sundress",
                         "Sari Blouse Halter",
                         "Sari Blouse One Shoulder",
                         "Sari Blouse Off Shoulder",
                         "Sari Blouse Strapless",
                         "Katori Blouse Single",
                         "Katori Blouse Double",
                         "Katori Blouse Center"

                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\DRESS\WAIST\FITTED\" & sSideClosure & sFStyle & sFNeck & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName)
                Exit Sub
            End Select


            ' Here sImageName becomes only a folder prefix. The branches below either append a
            ' file name to it or replace it outright with a fixed path.
            Select Case sGarment
                ' Jumpsuit and Dress paths put the length folder above the fit folder. For
                ' example, Dress, Empire and a fit of FITTED give SEAMS\SIDE\Dress\Empire\FITTED\.
                ' Every other garment, such as Sheath, goes straight to its fit folder.
                Case "Jumpsuit", "Dress"
                    'same folder for both of these - NoWaist removed from both jumpsuit maillot somewhere along the way, so leave it removed
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\" & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\"

                Case Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\" & sGarment & "\" & sWaistFit & "\"
            End Select

            'see if this is a Sundress and treat differently; a flared sweep (HL02) takes the flared picture
            If giGarmentType = 100 And udtStyleText.UStyle = "Sundress" And udtStyle.HemlineSweep <> eHemlineSweeps.HL02 Then
                ' Garment type 100 sundresses ignore the folder prefix built above and use a fixed
                ' toddler picture. Any sweep other than HL02 takes the straight picture. The
                ' ElseIf below catches exactly the HL02 case, because the first test failed only
                ' on the sweep.
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\SHEATH\UNFITTED\NCToddlerStraightSundress.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            ElseIf giGarmentType = 100 And udtStyleText.UStyle = "Sundress" Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\SHEATH\UNFITTED\NCToddlerFlaredSundress.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            ElseIf sFStyle = "RibbingInset" Then 'special pic for this one
                ' RibbingInset uses a fixed unfitted sheath picture and also discards the garment
                ' folder prefix.
                sImageName = udtImagePath.GuideSheets & "SEAMS\SIDE\SHEATH\UNFITTED\NCRibbingInset.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            ElseIf sFStyle = "CrissCross" Then 'special pic for this one 
                ' CrissCross keeps the garment folder prefix and adds the side closure. Any front
                ' dart count above zero selects the darted variant, for example
                ' ZIPCrissCrossDarted.png.
                If udtStyle.FDarts > 0 Then
                    sImageName = sImageName & sSideClosure & "CrissCrossDarted.png"
                Else
                    sImageName = sImageName & sSideClosure & "CrissCross.png"
                End If
                PlaceImageWithCaptionAboveHTML(sImageName)

            ElseIf sFStyle = "Dolman" Or sFStyle = "Kimono" Then ' dolman side includes the sleeve
                ' Dolman and kimono pictures include the sleeve end: Seam when a cuff code is set,
                ' Hem when SleeveCuff is 0. sSleeveHem must be set before the Select because the
                ' non-jumpsuit file names use it.
                sSleeveHem = "Seam"
                If udtStyle.SleeveCuff = 0 Then
                    sSleeveHem = "Hem"
                End If

                Select Case giGarmentType

                    ' Jumpsuits use a plain Dolman file name with no kimono style or sleeve-end
                    ' part. A Squared kimono style places the gusset picture beside it with empty
                    ' captions.
                    Case JUMPSUIT
                        If udtStyleText.KimonoStyle = "Squared" Then
                            sImageName1 = sImageName & sSideClosure & "Dolman.png"
                            sImageName2 = udtImagePath.GuideSheets & "GENERAL\InsertGusset.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                        Else
                            sImageName = sImageName & sSideClosure & "Dolman.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                        End If

                    ' Other garments name the file by kimono style and sleeve end. For example,
                    ' side closure ZIP, style Squared and no cuff give ZIPDolmanSquaredHem.png,
                    ' placed next to GENERAL\InsertGusset.png.
                    Case Else
                        If udtStyleText.KimonoStyle = "Squared" Then
                            sImageName1 = sImageName & sSideClosure & "Dolman" & udtStyleText.KimonoStyle & sSleeveHem & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "GENERAL\InsertGusset.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                        Else
                            sImageName = sImageName & sSideClosure & "Dolman" & udtStyleText.KimonoStyle & sSleeveHem & ".png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                        End If

                End Select

            Else
                ' Default side picture: the closure, style and neck fragments are appended to the
                ' folder prefix. Only small patterns with upper closure code 7 get two pictures,
                ' an SP variant beside the closure variant, captioned Placket and Zipper.
                If gbSmallPatterns Then
                    If udtStyle.UClosure = 7 Then
                        sImageName1 = sImageName & "SP" & sFStyle & sFNeck & ".png"
                        sImageName2 = sImageName & sSideClosure & sFStyle & sFNeck & ".png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Placket", "Zipper")
                    Else
                        sImageName = sImageName & sSideClosure & sFStyle & sFNeck & ".png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                    End If
                Else
                    sImageName = sImageName & sSideClosure & sFStyle & sFNeck & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                End If

            End If
        End If

    End Sub

    '============================================================
    'UPPER CENTER SEAMS
    '============================================================
    Friend Sub UpperCenterSeamsPics()

        ' Chooses the upper center-seam pictures. Front and back folder paths are kept separately
        ' because each side can have its own closure folder, such as NC, ZIP or SEP.
        Dim sCenterPath1 As String
        Dim sCenterPath2 As String

        ' Both neck fragments are cleared because only the styles listed below fill them, and the
        ' module fields may still hold values from another routine.
        sFNeck = String.Empty
        sBNeck = String.Empty

        sFStyle = GetGSUpperCenterSeamsStyle() 'dress front
        sBStyle = GetGSBackStyle()
        sGarment = GetGSSideseamsGarmentType()
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sWaistFit = GetGSWaistFit()

        ' Center seams use their own length helper rather than the side-seam length mapping, and
        ' the result fully replaces sBodiceLength.
        sBodiceLength = GetGSCenterSeamsBodiceLength()

        ' Most listed styles vary only the front picture by neckline. Strapless alone also sets a
        ' back neck fragment, so its back file name changes too.
        Select Case udtStyleText.UStyle
            Case "Halter",
                 "Off Shoulder",
                 "Strapped",
                 "Sundress",
                 "Bodysuit",
                 "Leotard",
                 "Sari Blouse Off Shoulder"

                sFNeck = GetGSFNeckAbbr()

            Case "Strapless"
                sFNeck = GetGSFNeckAbbr()
                sBNeck = GetGSBNeckAbbr()
        End Select

        'set center seams to noclosure
        If gbGSFCenterSeam Then
            ' A side with its own center seam is pictured as no closure (NC), so that side never
            ' reaches a ZIP branch below. For example, a back center seam with a front ZIP lands
            ' in the front-zipper branch with an NC back picture.
            sFClosure = "NC"
        End If

        If gbGSBCenterSeam Then
            sBClosure = "NC"
        End If

        'see if this has a detachable closure then don't show
        If sFClosure = "ZIP" And udtSetting.ZipperType = 3 Then
            ' Zipper type 3 renames ZIP to SEP. This moves the path to a SEP folder and keeps the
            ' side out of every ZIP test below, so it falls into the no-zipper logic.
            sFClosure = "SEP"
        End If

        If sBClosure = "ZIP" And udtSetting.ZipperType = 3 Then
            sBClosure = "SEP"
        End If

        Select Case sGarment    'fitted folders include bodice length for jumpsuit, dress and button up
            Case "Sheath"    'sheath, no bodice length folder for center seams
                ' Example: Sheath, fit FITTED and front closure NC give
                ' SEAMS\CENTERS\Sheath\FITTED\NC\. A Dress with a Waist length gives
                ' SEAMS\CENTERS\Dress\Waist\FITTED\NC\ instead.
                sCenterPath1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" & sFClosure & "\"
                sCenterPath2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistFit & "\" & sBClosure & "\"

            Case Else
                sCenterPath1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\" & sFClosure & "\"
                sCenterPath2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\" & sBClosure & "\"
        End Select

        'Two images for ZIP front and ZIP back
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then
            ' File names repeat the closure before the style and end in CF or CB. For example, the
            ' front prefix plus ZIP, style Classic and no neck give ...\ZIP\ZIPClassicCF.png.
            sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
            sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            ' A kick pleat on either side adds one shared zipper kick pleat picture, after a
            ' divider, below the front and back pair.
            If udtStyle.FKickPleat = True Or udtStyle.BKickPleat = True Then
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\ZIPSheathKickPleat.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            End If

        ElseIf sFClosure = "ZIP" Then
            ' With a front zipper, a back center seam (already renamed NC above) adds a back
            ' picture. Train style 100 swaps that back picture for the fixed cut-on train picture.
            If gbGSBCenterSeam Then
                sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                If udtStyle.TrainStyle = 100 Then
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\SHEATH\FITTED\NC\NCTrainCutOnCB.png"
                Else
                    sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                End If

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                ' Without a back center seam only the front is shown. A front kick pleat replaces
                ' the zipper picture with the CF kick pleat picture rather than adding to it.
                If udtStyle.FKickPleat = True Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\ZIPSheathKickPleatCF.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Else
                    sImageName = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Center Front Seam")
                End If
            End If

        ElseIf sBClosure = "ZIP" Then
            ' Mirror of the front-zipper branch for a back zipper, except that no train
            ' substitution is made here.
            If gbGSFCenterSeam Then
                sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                ' A back kick pleat replaces the back zipper picture with the CB kick pleat
                ' picture.
                If udtStyle.BKickPleat = True Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\ZIPSheathKickPleatCB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Else
                    sImageName = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Center Back Seam")
                End If
            End If
        Else
            ' Neither side has a zipper, so the center-seam flags decide which sides are shown.
            ' For train style 100 the cut-on train picture again replaces the back picture.
            If gbGSFCenterSeam = True And gbGSBCenterSeam = True Then
                sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                If udtStyle.TrainStyle = 100 Then
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\SHEATH\FITTED\NC\NCTrainCutOnCB.png"
                Else
                    sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                End If
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            ElseIf gbGSFCenterSeam = True Then
                sImageName = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Center Front Seam")
            Else
                ' The back picture also appears without a back center seam when the train style is
                ' 100. Back style 2 selects a shaped-top picture named by waist fit, program flag
                ' 4 selects the fixed PMVKeyholeCB picture, and otherwise the train or regular
                ' back picture is used. With no center seam flag and no train, nothing is placed.
                If gbGSBCenterSeam = True Or udtStyle.TrainStyle = 100 Then
                    If udtStyle.CbBackStyle = 2 Then
                        sImageName = udtImagePath.GuideSheets & "SEAMS\CENTERS\SHEATH\FITTED\NC\NCTopShaped" & sWaistFit & "CB.png"
                    Else
                        Select Case udtGlobal.ProgramFlag
                            Case 4
                                sImageName = udtImagePath.GuideSheets & "SEAMS\CENTERS\SHEATH\FITTED\NC\PMVKeyholeCB.png"
                            Case Else
                                If udtStyle.TrainStyle = 100 Then
                                    sImageName = udtImagePath.GuideSheets & "SEAMS\CENTERS\SHEATH\FITTED\NC\NCTrainCutOnCB.png"
                                Else
                                    sImageName = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                                End If
                        End Select
                    End If
                    PlaceImageWithCaptionAboveHTML(sImageName, "Center Back Seam")
                End If
            End If
        End If
    End Sub

    '============================================================
    'JUMPSUIT UPPER CENTER SEAMS
    '============================================================
    Friend Sub JumpsuitUpperCenterSeamsPics()

        ' Same front/back pairing as UpperCenterSeamsPics, but the garment is fixed to Jumpsuit
        ' and the general length helper is used. There is no center-seam, zipper-type or kick
        ' pleat handling, so the closure abbreviations are used as returned.
        Dim sCenterPath1 As String
        Dim sCenterPath2 As String

        sFNeck = String.Empty
        sBNeck = String.Empty

        ' Set before any path is built so both center paths use the Jumpsuit folder.
        sGarment = "Jumpsuit"

        sFStyle = GetGSUpperCenterSeamsStyle() 'dress front
        sBStyle = GetGSBackStyle()
        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()
        sWaistFit = GetGSWaistFit()
        sBodiceLength = GetGSBodiceLength()


        Select Case udtStyleText.UStyle
            ' Strapless jumpsuits use a fixed Straight neck on both sides instead of the neckline
            ' helpers.
            Case "Strapless"
                sFNeck = "Straight"
                sBNeck = "Straight"

            Case "Halter",
                 "Off Shoulder",
                 "Strapped",
                 "Sundress"
                sFNeck = GetGSFNeckAbbr()
        End Select

        ' Example: length Waist, fit FITTED and front closure ZIP give
        ' SEAMS\CENTERS\Jumpsuit\Waist\FITTED\ZIP\, and the file name repeats the closure, as in
        ' ZIPClassicCF.png.
        sCenterPath1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\" & sFClosure & "\"
        sCenterPath2 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sBodiceLength & "\" & sWaistFit & "\" & sBClosure & "\"

        If udtStyleText.UStyle = "Bodysuit" Then
            ' Bodysuits with back closure code 2 or 5 show the front center seam alone. Every
            ' other case, including non-bodysuits, shows front and back side by side.
            Select Case udtStyle.BClosure
                Case 2, 5
                    sImageName = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Case Else
                    sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
                    sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            End Select
        Else
            sImageName1 = sCenterPath1 & sFClosure & sFStyle & sFNeck & "CF.png"
            sImageName2 = sCenterPath2 & sBClosure & sBStyle & sBNeck & "CB.png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        End If

    End Sub

    '============================================================
    'SHOULDER SEAMS
    '============================================================
    Friend Sub ShoulderSeamsPics()

        ' One picture is placed after the Select for every style, so each case only needs to set
        ' sImageName. LappedShoulder places its first picture and a divider inside its case and
        ' leaves the second picture to that shared call.
        sFStyle = GetGSShoulderSeamStyle()  'put into RTF

        Select Case sFStyle
            Case "CrissCross"
                ' Any front dart count above zero picks the darted criss-cross picture.
                If udtStyle.FDarts > 0 Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\CrissCrossDartedShoulderSeams.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\CrissCrossShoulderSeams.png"
                End If

            Case "Dolman"
                ' Dolman sleeve style 2 picks the Squared picture and any other value the Rounded
                ' one, and SleeveCuff 0 adds the Hem suffix. Example: style 2 with no cuff gives
                ' DolmanShoulderSeamSquaredHem.png.
                Select Case udtStyle.DolmanSleeveStyle
                    Case 2
                        If udtStyle.SleeveCuff = 0 Then
                            sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamSquaredHem.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamSquared.png"
                        End If
                    Case Else
                        If udtStyle.SleeveCuff = 0 Then
                            sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamRoundedHem.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamRounded.png"
                        End If
                End Select

            Case "LappedShoulder"
                sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\LappedShoulder1.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\LappedShoulder2.png"

            Case Else
                ' Precedence: a shirt sleeve takes the plain picture first, then ease, then
                ' gathers, then a shoulder placket, and the plain picture again if none applies.
                ' Example: a shoulder flagged for both ease and gathers gets only the Ease
                ' picture.
                If gbShirtSleeve Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeams.png"
                Else
                    If gbShoulderEase Then
                        sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamsEase.png"
                    ElseIf gbShoulderGathers Then
                        sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeamsGathered.png"
                    ElseIf udtStyle.ShoulderPlacket Then
                        sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderPlacket.png"
                    Else
                        sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\" & sFStyle & "ShoulderSeams.png"
                    End If
                End If
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    '============================================================
    'SHOULDER PLACKET
    '============================================================
    Friend Sub ShoulderPlacketPics()


        ' Sleeve style 11 and any shirt sleeve share the oversized placket picture, sleeve style
        ' 13 takes the dolman one, and all others take the standard one. Every branch sets
        ' sImageName, so one picture is placed.
        Select Case udtStyle.SleeveStyle
            Case 11
                sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\OversizedShoulderPlacket.png"
            Case 13
                sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\DolmanShoulderPlacket.png"
            Case Else
                If gbShirtSleeve Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\OversizedShoulderPlacket.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\ShoulderPlacket.png"
                End If

        End Select

        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    '============================================================
    'WAISTLINE SEAMS  - DRESSES and Jumpsuits
    '============================================================
    Friend Sub WaistlineSeamPics()

        ' Cleared so the Ballerina/Crossover test below cannot pick up a style left by an earlier
        ' routine.
        sStyle = String.Empty

        ' Jumpsuits and bodysuits go to their own routine, which builds names under the JUMPSUIT
        ' folder, and nothing below runs for them.
        If giGarmentType = JUMPSUIT Or udtStyleText.UStyle = "Bodysuit" Then
            JumpsuitWaistlineSeamPics()
            Exit Sub
        Else
            Dim sSkirt2 As String

            ' Ballerina can come from either the upper style or the bodice style. Because it is
            ' tested first, it wins over Crossover.
            If udtStyleText.UStyle = "Ballerina" Or udtStyleText.BodiceStyle = "Ballerina" Then
                sStyle = "Ballerina"
            ElseIf udtStyleText.UStyle = "Crossover" Then
                sStyle = "Crossover"
            End If

            sWaistFit = GetGSWaistFit()         'put into RTF
            sBodiceLength = GetGSWaistlineBodiceLength() 'put into RTF

            ' sSkirt names the front picture and sSkirt2 the back. They differ only for Wrap,
            ' whose back uses the Classic picture. Knife Pleats maps to Pleated, and any unlisted
            ' skirt falls back to Classic.
            Select Case udtStyleText.LStyle
                Case "Wrap"
                    sSkirt = "Wrap"
                    sSkirt2 = "Classic"
                Case "Circle", "Gathered", "Classic", "Gored", "Pleated", "Handkerchief"
                    sSkirt = udtStyleText.LStyle
                    sSkirt2 = sSkirt
                Case "Knife Pleats"
                    sSkirt = "Pleated"
                    sSkirt2 = sSkirt
                Case Else
                    sSkirt = "Classic"
                    sSkirt2 = sSkirt
            End Select
            ' Ballerina and Crossover show one combined picture named by length and style. Other
            ' skirts show a front and back pair. Example: fit FITTED, length Waist and a Wrap
            ' skirt give WaistWrapFront.png and WaistClassicBack.png under
            ' SEAMS\WAISTLINE\DRESS\FITTED\.
            Select Case sStyle
                Case "Ballerina", "Crossover"
                    sImageName = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\DRESS\" & sWaistFit & "\" & sBodiceLength & sStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Case Else
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\DRESS\" & sWaistFit & "\" & sBodiceLength & sSkirt & "Front.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\DRESS\" & sWaistFit & "\" & sBodiceLength & sSkirt2 & "Back.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            End Select
        End If

    End Sub

    '============================================================
    'JUMPSUIT WAISTLINE SEAMS
    '============================================================
    Friend Sub JumpsuitWaistlineSeamPics()

        ' These locals shadow the module fields of the same names, so this routine leaves the
        ' shared sStyle and sSkirt untouched. sSkirt starts empty so that only a Gathered lower
        ' style adds a part to the name.
        Dim sStyle As String = GetGSJumpsuitStyle()
        Dim sSkirt As String = ""
        sWaistFit = GetGSWaistFit()         'put into RTF
        sBodiceLength = GetGSWaistlineBodiceLength() 'put into RTF

        If udtStyleText.LStyle = "Gathered" Then
            sSkirt = "Gathered"
        End If

        ' Front and back names differ only in their suffix. For example, length Waist, jumpsuit
        ' style Classic and a Gathered lower style give WaistClassicGatheredFront.png and
        ' WaistClassicGatheredBack.png.
        sImageName1 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\JUMPSUIT\" & sWaistFit & "\" & sBodiceLength & sStyle & sSkirt & "Front.png"
        sImageName2 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\JUMPSUIT\" & sWaistFit & "\" & sBodiceLength & sStyle & sSkirt & "Back.png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

    End Sub

    '============================================================
    'PEPLUMS
    '============================================================
    Friend Sub PeplumStylePics()

        Dim sPeplumStyle As String = ""

        ' Scarf Hem pictures are stored under the Handkerchief name. Every other peplum style text
        ' is used as is.
        Select Case udtStyleText.PeplumStyle
            Case "Scarf Hem"
                sPeplumStyle = "Handkerchief"
            Case Else
                sPeplumStyle = udtStyleText.PeplumStyle
        End Select

        ' The four belting tests cover every front/back pairing, so exactly one variant routine
        ' runs, and each receives the mapped peplum name.
        If udtStyle.BeltedFront = False And udtStyle.BeltedBack = False Then
            PeplumStylePicsNoBelt(sPeplumStyle)
        ElseIf udtStyle.BeltedFront And udtStyle.BeltedBack = True Then
            PeplumStyleBeltFrontAndBackPics(sPeplumStyle)
        ElseIf udtStyle.BeltedFront And udtStyle.BeltedBack = False Then
            PeplumStylePicsBeltFrontOnly(sPeplumStyle)
        ElseIf udtStyle.BeltedFront = False And udtStyle.BeltedBack = True Then
            PeplumStyleBeltBackOnlyPics(sPeplumStyle)
        End If


    End Sub


    '============================================================
    'PEPLUM STYLE WITH BELT AND PEPLUM MADE FRONT ONLY
    '============================================================
    Friend Sub PeplumStylePicsBeltFrontOnly(ByVal sPeplumStyle As String)

        ' In this variant the belted front uses Belt plus midriff style plus peplum style, and the
        ' unbelted back uses the plain Peplum picture. Gathered midriffs add a make-belt step,
        ' Cummerbund and Pleated show a make-belt row before the rest, and other midriffs show no
        ' make-belt picture.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                Select Case sPeplumStyle
                    Case "Shirred",
                         "Flounce",
                         "Handkerchief"

                        ' Shirred, Flounce and Handkerchief peplums need both construction
                        ' pictures first. The make pair leads, then the front/back pair, then the
                        ' belted seams picture, with a divider between each group.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Make Belt", "Make Peplum")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' Graduated, Petal and Split fold make-belt, front and back into one row
                        ' and end with a seams and hem pair instead of a single seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

                    Case Else

                        ' Any other peplum on a gathered midriff shows make-belt, front and back
                        ' in one row, then the belted seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select

            Case "Cummerbund",
                 "Pleated"

                ' This row is placed before the peplum-specific Select, so every Cummerbund or
                ' Pleated case starts with make-belt, belted front and plain back. The inner cases
                ' only add to it.
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                Select Case sPeplumStyle
                    Case "Gathered"
                        ' A Gathered peplum adds its make, front and back row straight after the
                        ' first row, with no divider, then a divider and the plain Peplum seams
                        ' picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' The divider separates the shared row above from the seams and hem pair.
                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case Else

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select

            Case Else
                ' Without a gathered, cummerbund or pleated midriff there is no make-belt picture.
                ' Gathered-type peplums instead lead with their make picture in a three-image row.
                Select Case sPeplumStyle
                    Case "Gathered",
                         "Shirred",
                         "Flounce",
                         "Handkerchief"


                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Peplum", "Front", "Back")


                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' Graduated, Petal and Split show the belted front with the plain back,
                        ' then the belted seams and hem pair.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

                    Case Else

                        ' Other peplum styles show the front/back pair, a divider and the belted
                        ' seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select
        End Select
    End Sub
    '============================================================
    'PEPLUM STYLE WITH BELT AND PEPLUM MADE BACK ONLY
    '============================================================
    Friend Sub PeplumStyleBeltBackOnlyPics(ByVal sPeplumStyle As String)

        ' Back-only belting swaps the sides of the front-only variant: the front picture is the
        ' plain Peplum one, and the back is Belt plus midriff and peplum. Every seams and hem
        ' picture in this routine uses the plain Peplum name.
        Select Case udtStyleText.MidriffStyle

            Case "Gathered"
                Select Case sPeplumStyle
                    Case "Shirred",
                         "Flounce",
                         "Handkerchief"


                        ' Construction pair first, then the plain front with the belted back, then
                        ' the plain peplum seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Make Belt", "Make Peplum")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",                        'dont show the peplum on top. show the belt flat 
                         "Split"

                        ' Graduated, Petal and Split show make-belt, front and back in one row,
                        ' then the seams and hem pair.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case Else

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select
            Case "Cummerbund",
                 "Pleated"

                ' As in the front-only variant, this row is placed for every Cummerbund or Pleated
                ' case before the peplum-specific pictures, here with the belt on the back image.
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                Select Case sPeplumStyle
                    Case "Gathered"
                        ' Gathered adds a second three-image row straight after the first, with no
                        ' divider between them.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"            'dont show the peplum on top. show the belt flat 

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case Else

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select
            Case Else
                ' Other midriffs get no make-belt picture. Gathered-type peplums lead with their
                ' make picture, and Graduated, Petal and Split end with a seams and hem pair.
                Select Case sPeplumStyle
                    Case "Gathered",
                         "Shirred",
                         "Flounce",
                         "Handkerchief"


                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Peplum", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case Else

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select
        End Select
    End Sub
    '============================================================
    'PEPLUM STYLE WITH BELT BOTH FRONT AND BACK
    '============================================================
    Friend Sub PeplumStyleBeltFrontAndBackPics(ByVal sPeplumStyle As String)

        ' With both sides belted, front and back both use Belt plus midriff and peplum names.
        ' Every seams or hem picture is the belted one, except for a Gathered peplum under a
        ' Cummerbund or Pleated midriff, which uses the plain Peplum seams picture.
        Select Case udtStyleText.MidriffStyle

            Case "Gathered"
                Select Case sPeplumStyle
                    Case "Shirred",
                         "Flounce",
                         "Handkerchief"


                        ' The make belt and make peplum pair leads, then the belted front/back
                        ' pair, then the belted seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Make Belt", "Make Peplum")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' Graduated, Petal and Split combine make-belt, front and back in one row,
                        ' then end with the seams and hem pair.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

                    Case Else

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Belt", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select

            Case "Cummerbund",
                 "Pleated"

                ' Unlike the single-side variants, Cummerbund and Pleated here lead with a make
                ' belt and make peplum pair and a divider, for every peplum style, before the
                ' peplum-specific pictures.
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Make Belt", "Make Peplum")

                InsertImageDivider()

                Select Case sPeplumStyle
                    Case "Gathered"
                        ' Gathered shows the belted front and back pair, a divider and then the
                        ' plain Peplum seams picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' Graduated, Petal and Split go straight to the seams and hem pair, and
                        ' other styles show only the belted seams picture. There is no front/back
                        ' pair on these branches.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

                    Case Else

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select

            Case Else
                Select Case sPeplumStyle
                    Case "Gathered",
                         "Shirred",
                         "Flounce",
                         "Handkerchief"


                        ' Other midriffs lead with the make peplum picture and show no make-belt
                        ' picture.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Make Peplum", "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)

                    Case "Graduated",
                         "Petal",
                         "Split"        'dont show the peplum on top. show the belt flat 

                        ' Graduated, Petal and Split show the belted front/back pair, a divider,
                        ' then the seams and hem pair.
                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Hem.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")
                    Case Else

                        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Front.png"
                        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Back.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                        InsertImageDivider()

                        sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Belt" & udtStyleText.MidriffStyle & sPeplumStyle & "Seams.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                End Select

        End Select
    End Sub


    '============================================================
    'PEPLUM STYLE WITH NO BELTING
    '============================================================
    Friend Sub PeplumStylePicsNoBelt(ByVal sPeplumStyle As String)
        ' Without a belt every picture uses the plain Peplum name. Pleated joins the gathered-type
        ' styles here and so gets the make peplum row, whereas in the belted variants a Pleated
        ' peplum falls to their Case Else.
        Select Case sPeplumStyle
            Case "Shirred",
                 "Flounce",
                 "Handkerchief",
                 "Gathered",
                 "Pleated"

                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Make" & sPeplumStyle & "Peplum.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                sImageName3 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "", "Front", "Back")

                InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case "Graduated",
                 "Petal",
                 "Split"        'dont show the peplum on top. show the belt flat 

                ' Graduated, Petal and Split show the front/back pair, a divider, then the seams
                ' and hem pair.
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                InsertImageDivider()

                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Hem.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "", "")

            Case Else
                ' Any other peplum style text shows the front/back pair, a divider and the seams
                ' picture.
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Front.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Back.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

                InsertImageDivider()

                sImageName = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\Peplum" & sPeplumStyle & "Seams.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
        End Select
    End Sub
    '============================================================
    'MIDRIFF SEAMS
    '============================================================
    Friend Sub MidriffStylePics()

        Dim sBodiceStyle As String

        ' The bodice part of the file name is the midriff style text, unless the garment is a
        ' jumpsuit, where it becomes Straight.
        sBodiceStyle = udtStyleText.MidriffStyle
        sFStyle = GetGSMidriffStyleName()
        sWaistFit = GetGSWaistFit()

        ' Garment types 3 and 4 map to the Dress folder and JUMPSUIT to the Jumpsuit folder. Any
        ' other type leaves sGarment as the module field already held it.
        Select Case giGarmentType
            Case 3, 4
                sGarment = "Dress"

            Case JUMPSUIT
                'style name for the bodice piece - the "style" is the skirt I created in the style text, so use a regular gathered and change name
                sGarment = "Jumpsuit"
                sBodiceStyle = "Straight"
        End Select

        ' Gathered, Cummerbund and Pleated midriffs lead with the make-belt picture in a
        ' three-image row with empty captions. Other midriffs show only the captioned front and
        ' back pair. Example: a jumpsuit with fit FITTED and midriff style name Classic gives
        ' SEAMS\WAISTLINE\Jumpsuit\FITTED\MidriffClassicStraightFront.png.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Front.png"
                sImageName3 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Back.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "", "", "")

            Case "Cummerbund",
                 "Pleated"

                sImageName1 = udtImagePath.GuideSheets & "SEAMS\PEPLUMS\MakeBelt" & udtStyleText.MidriffStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Front.png"
                sImageName3 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Back.png"
                PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "", "", "")

            Case Else

                sImageName1 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Front.png"
                sImageName2 = udtImagePath.GuideSheets & "SEAMS\WAISTLINE\" & sGarment & "\" & sWaistFit & "\Midriff" & sFStyle & sBodiceStyle & "Back.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        End Select

    End Sub

    '============================================================
    'YOKES - DRESSES AND JUMPSUITS
    '============================================================
    Friend Sub YokeSeamPics()

        ' Garment type 100 is handled first and returns. A gathered lower style gets the gathered
        ' armscye yoke picture and everything else the straight one, ignoring the yoke seam and
        ' style codes.
        If giGarmentType = 100 Then

            If udtStyleText.LStyle = "Gathered" Then
                sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeGathers.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            Else
                sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeStraight.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            End If
            Exit Sub
        End If

        Select Case udtStyleText.UStyle

            Case "Dress Shirt"

                'See if this has a back box pleat and use special yoke pic
                If udtStyle.CbBoxPleat Then
                    ' Dress shirts show one picture captioned Back Yoke and exit. A center back
                    ' box pleat selects the pleat yoke picture.
                    sImageName = udtImagePath.GuideSheets & "YOKES\CenterPleatYoke.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeStraight.png"
                End If
                PlaceImageWithCaptionAboveHTML(sImageName, "Back Yoke")

                Exit Sub

            Case Else

                'see if this is a yoke with gathers
                If udtSetting.YokeGathers > 0 Then
                    ' Any positive yoke gathers setting overrides the seam and style codes and
                    ' shows only the gathered armscye picture.
                    sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeGathers.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)

                ElseIf udtStyle.YokeSeam = 3 And udtStyle.FDarts = 100 Then
                    'front and back folds - this is with drapes bc this combo looks weird
                    If udtStyle.FYoke Then
                        ' Yoke seam 3 with front dart code 100 shows front and back yokes
                        ' separately. The front darted picture appears when FYoke is set; when
                        ' BYoke is set, a divider and the back picture follow. That divider is
                        ' placed even when no front picture was.
                        sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeDarted.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, "Front Yoke")
                    End If
                    If udtStyle.BYoke Then
                        InsertImageDivider()
                        'See if this has a back box pleat and use special yoke pic
                        If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
                            ' A box pleat on either center replaces the back yoke style picture
                            ' with the center pleat yoke picture.
                            sImageName = udtImagePath.GuideSheets & "YOKES\CenterPleatYoke.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                        Else
                            ' Yoke style 2 selects curved, 3 selects vee and anything else selects
                            ' straight. The same mapping is reused for the armscye, chest, tuxedo
                            ' and back yokes below.
                            Select Case udtStyle.YokeStyle
                                Case 2
                                    sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeCurved.png"
                                Case 3
                                    sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeVee.png"
                                Case Else
                                    sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeStraight.png"
                            End Select
                            PlaceImageWithCaptionAboveHTML(sImageName, "Back Yoke")
                        End If
                    End If

                Else

                    'See if this has a center seam on either side 
                    If udtStyle.CFBoxPleat Or udtStyle.CbBoxPleat Then
                        ' A box pleat at either center overrides every yoke seam code here and
                        ' shows only the center pleat yoke picture.
                        sImageName = udtImagePath.GuideSheets & "YOKES\CenterPleatYoke.png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                    Else
                        ' Yoke seam code 3 selects the Armscye pictures, 1 Chest, 5 Tuxedo (with
                        ' an optional back yoke), 4 the single Neckline picture and 2 Shoulder.
                        ' Any other code places nothing.
                        Select Case udtStyle.YokeSeam

                            Case 3
                                Select Case udtStyle.YokeStyle 'put into RTF
                                    Case 2
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeCurved.png"
                                    Case 3
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeVee.png"
                                    Case Else
                                        ' Program flag 6 swaps the straight armscye picture for
                                        ' the straight tuxedo one, while curved and vee are
                                        ' unaffected.
                                        If udtGlobal.ProgramFlag = 6 Then
                                            sImageName = udtImagePath.GuideSheets & "YOKES\TuxedoYokeStraight.png"
                                        Else
                                            sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeStraight.png"
                                        End If

                                End Select
                                PlaceImageWithCaptionAboveHTML(sImageName)

                            Case 1
                                Select Case udtStyle.YokeStyle 'put into RTF
                                    Case 2
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ChestYokeCurved.png"
                                    Case 3
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ChestYokeVee.png"
                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ChestYokeStraight.png"
                                End Select
                                PlaceImageWithCaptionAboveHTML(sImageName)

                            Case 5
                                Select Case udtStyle.YokeStyle 'put into RTF
                                    Case 2
                                        sImageName = udtImagePath.GuideSheets & "YOKES\TuxedoYokeCurved.png"
                                    Case 3
                                        sImageName = udtImagePath.GuideSheets & "YOKES\TuxedoYokeVee.png"
                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "YOKES\TuxedoYokeStraight.png"
                                End Select
                                PlaceImageWithCaptionAboveHTML(sImageName, "Front Yoke")

                                ' Tuxedo yokes add the back yoke after a divider when BYoke is
                                ' set, using the armscye picture set for the back.
                                If udtStyle.BYoke Then
                                    InsertImageDivider()
                                    Select Case udtStyle.YokeStyle 'put into RTF
                                        Case 2
                                            sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeCurved.png"
                                        Case 3
                                            sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeVee.png"
                                        Case Else
                                            sImageName = udtImagePath.GuideSheets & "YOKES\ArmscyeYokeStraight.png"
                                    End Select
                                    PlaceImageWithCaptionAboveHTML(sImageName, "Back Yoke")
                                End If

                            Case 4
                                sImageName = udtImagePath.GuideSheets & "YOKES\NecklineYoke.png"
                                PlaceImageWithCaptionAboveHTML(sImageName)

                            Case 2
                                ' Shoulder yokes have only two pictures: style 2 is curved, and
                                ' every other style, straight included, uses the vee picture.
                                Select Case udtStyle.YokeStyle 'put into RTF
                                    Case 2
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ShoulderYokeCurved.png"
                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "YOKES\ShoulderYokeVee.png"
                                End Select
                                PlaceImageWithCaptionAboveHTML(sImageName)
                        End Select
                    End If
                End If
        End Select

    End Sub

    '============================================================
    'LEOTARD PRINCESS SEAMS
    '============================================================
    Friend Sub LeotardPrincessPics()

        ' The dart fragments stay empty unless the matching dart count is positive. The dart text
        ' is used with spaces removed, so a two-word dart name becomes one word in the file name.
        Dim sFPrincessDarts As String = ""
        Dim sBPrincessDarts As String = ""

        ' Leg and length fragments are cleared because they are appended only when the conditions
        ' below hold.
        sLegStyle = String.Empty
        sBodiceLength = String.Empty

        sFStyle = GetGSFrontStyle()

        If udtStyle.FDarts > 0 Then sFPrincessDarts = Replace(udtStyleText.FDarts, " ", "")
        If udtStyle.BDarts > 0 Then sBPrincessDarts = Replace(udtStyleText.BDarts, " ", "")

        If udtStyle.CrotchPanel = True Then
            sLegStyle = "Panel"
        End If

        ' Upper length codes 1 and 2 add the length text to the name. Example: front style Scoop,
        ' dart text Princess, length text Waist and a crotch panel give
        ' LEOTARDS\PRINCESS\FRONT\ScoopPrincessWaistPanel.png.
        Select Case udtStyle.ULength
            Case 1, 2   'have to include the waist here so legs don't look so long
                sBodiceLength = udtStyleText.ULength
        End Select

        ' Front and back pictures are shown together when both dart counts are positive; otherwise
        ' only the side with darts is shown. With no darts on either side nothing is placed.
        If udtStyle.FDarts > 0 And udtStyle.BDarts > 0 Then
            sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\PRINCESS\FRONT\" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
            sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\PRINCESS\BACK\" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        ElseIf udtStyle.FDarts > 0 Then
            sImageName = udtImagePath.GuideSheets & "LEOTARDS\PRINCESS\FRONT\" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Front")

        ElseIf udtStyle.BDarts > 0 Then
            sImageName = udtImagePath.GuideSheets & "LEOTARDS\PRINCESS\BACK\" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Back")

        End If

    End Sub

    '============================================================
    'LEOTARD CENTER SEAMS
    '============================================================
    Friend Sub LeotardCenterSeamsPics()

        Dim sFPrincessDarts As String = ""
        Dim sBPrincessDarts As String = ""
        ' These local closures shadow the module fields, so this routine's closure values do not
        ' carry over to the other routines.
        Dim sFClosure As String
        Dim sBClosure As String
        Dim bZIPF As Boolean
        Dim bZIPB As Boolean

        sFStyle = GetGSFrontStyle()
        sLegStyle = String.Empty
        sBodiceLength = String.Empty

        sFClosure = GetGSFrontClosureAbbr()
        sBClosure = GetGSBackClosureAbbr()

        If udtStyle.FDarts > 0 Then sFPrincessDarts = Replace(udtStyleText.FDarts, " ", "")
        If udtStyle.BDarts > 0 Then sBPrincessDarts = Replace(udtStyleText.BDarts, " ", "")

        ' LittleBoy is tested after Panel, so leg style 4 overrides a crotch panel in the name.
        If udtStyle.CrotchPanel = True Then sLegStyle = "Panel"
        If udtStyle.LeotardLegStyle = 4 Then sLegStyle = "LittleBoy"

        Select Case udtStyle.ULength
            Case 1, 2   'have to include the waist here so legs don't look so long
                sBodiceLength = udtStyleText.ULength
        End Select


        ' Both flags come from the same leg style test, so they are equal: True for leg style 4
        ' and False otherwise.
        If udtStyle.LeotardLegStyle = 4 Then bZIPF = True

        If udtStyle.LeotardLegStyle = 4 Then bZIPB = True

        ' A side whose closure abbreviation is ZIP uses the ZIP folder and file prefix, and a side
        ' without it uses the NC folder and prefix. Example: both ZIP with style Scoop and no
        ' darts, length or leg give FRONT\ZIP\ZIPScoop.png and BACK\ZIP\ZIPScoop.png.
        If sFClosure = "ZIP" And sBClosure = "ZIP" Then 'two pics
            sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\FRONT\ZIP\ZIP" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
            sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\BACK\ZIP\ZIP" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        ElseIf sFClosure = "ZIP" Then

            ' With leg style 4 the front zipper picture is paired with the NC back picture;
            ' otherwise only the front is shown.
            If bZIPB Then
                sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\FRONT\ZIP\ZIP" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\BACK\NC\NC" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            Else
                sImageName = udtImagePath.GuideSheets & "LEOTARDS\FRONT\ZIP\ZIP" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Front")
            End If

        ElseIf sBClosure = "ZIP" Then

            ' With leg style 4 the back zipper picture is paired with the NC front picture;
            ' otherwise only the back zipper picture is shown.
            If bZIPF Then
                sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\FRONT\NC\NC" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\BACK\ZIP\ZIP" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            Else 'its for runs only
                sImageName = udtImagePath.GuideSheets & "LEOTARDS\BACK\ZIP\ZIP" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Back")
            End If

        Else
            'no closures - its just center seams
            If bZIPF = True And bZIPB = True Then
                ' With no zipper on either side, pictures appear only for leg style 4; otherwise
                ' nothing is placed.
                sImageName1 = udtImagePath.GuideSheets & "LEOTARDS\FRONT\NC\NC" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
                sImageName2 = udtImagePath.GuideSheets & "LEOTARDS\BACK\NC\NC" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
            ElseIf bZIPF = True Then
                sImageName = udtImagePath.GuideSheets & "LEOTARDS\FRONT\NC\NC" & sFStyle & sFPrincessDarts & sBodiceLength & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Back")
            ElseIf bZIPB = True Then
                ' Back closure code 2 selects the gusset neck picture from the CLOSURES folder
                ' instead of the NC back picture.
                If udtStyle.BClosure = 2 Then
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\GussetNeck.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Else
                    sImageName = udtImagePath.GuideSheets & "LEOTARDS\BACK\NC\NC" & sFStyle & sBPrincessDarts & sBodiceLength & sLegStyle & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName, "Back")
                End If

            End If
        End If

    End Sub

    '============================================================
    'Activewear PRINCESS SEAMS
    '============================================================
    Friend Sub ActivewearPrincessPics(ByVal bMakePrincess As Boolean, ByVal bBMakePrincess As Boolean)

        ' Which sides are shown comes from the two parameters, not from the style record, so the
        ' caller decides front and back princess seams.
        sFStyle = GetGSFrontStyle()
        sGarment = "Sheath"
        sBodiceLength = String.Empty

        ' Upper lengths 1 and 2 switch to the Dress folder with a Waist suffix; other lengths use
        ' Sheath with no suffix. Example: front style Scoop at length 1 gives
        ' DARTS\Dress\FRONT\ScoopPrincessWaist.png, and at length 0
        ' DARTS\Sheath\FRONT\ScoopPrincess.png.
        Select Case udtStyle.ULength
            Case 1, 2
                sBodiceLength = "Waist"
                sGarment = "Dress"
        End Select

        If bMakePrincess And bBMakePrincess Then
            sImageName1 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\" & sFStyle & "Princess" & sBodiceLength & ".png"
            sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\" & sFStyle & "Princess" & sBodiceLength & ".png"
            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        ElseIf bMakePrincess Then
            sImageName = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\" & sFStyle & "Princess" & sBodiceLength & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Front")
        ElseIf bBMakePrincess Then
            sImageName = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\" & sFStyle & "Princess" & sBodiceLength & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        End If

    End Sub

    '============================================================
    'SWIMSUIT AND BIKINI 
    '============================================================
    Friend Sub SwimwearPics()

        ' All fragments are cleared first because each is appended only under the conditions
        ' below.
        sFStyle = GetGSFrontStyle()
        sPrincess = String.Empty
        sBodiceLength = String.Empty
        sLegStyle = String.Empty
        sSkirt = String.Empty

        Select Case udtStyle.ULength
            Case 1, 2
                sBodiceLength = udtStyleText.ULength
        End Select

        If udtStyle.CrotchPanel = True Then
            sLegStyle = "Panel"
        End If

        ' As with leotards, LittleBoy is tested after Panel and overrides it.
        If udtStyle.LeotardLegStyle = 4 Then
            sLegStyle = "LittleBoy"
        End If

        If udtStyle.FDarts > 0 Then
            sPrincess = "Princess"
        End If

        ' Sets the tankini skirt fragment. No Skirt also drops the length part, Slash Waist and
        ' Scarf Hem use the Handkerchief pictures, and any other lower style text is used as is.
        ' Other upper styles keep sSkirt empty.
        If udtStyleText.UStyle = "Tankini" Then
            Select Case udtStyleText.LStyle
                Case "No Skirt"
                    sSkirt = String.Empty
                    sBodiceLength = String.Empty

                Case "Slash Waist",
                     "Scarf Hem" 'for tankinis with waist or midriff line leave the handkerchief off normal skirt, style name in RTF file is the same

                    sSkirt = "Handkerchief"

                Case Else
                    sSkirt = udtStyleText.LStyle 'skirt figure

            End Select
        End If

        Select Case udtStyleText.UStyle
            Case "Maillot"
                If udtStyleText.BodiceStyle = "Cut Out" Then
                    ' Cut-out maillots show three fixed-name pictures separated by dividers, with
                    ' the leg fragment only in the last two. The style, princess and length
                    ' fragments are not used.
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\Maillot\MaillotCutOut.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                    InsertImageDivider()
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\Maillot\MaillotCutOut" & sLegStyle & "1.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                    InsertImageDivider()
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\Maillot\MaillotCutOut" & sLegStyle & "2.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Else
                    ' Leg style 4 with length 1 or 2 shows two numbered LittleBoy pictures. At
                    ' other lengths, leg style 4 shows one picture whose name ends in LittleBoy
                    ' through sLegStyle.
                    If udtStyle.LeotardLegStyle = 4 Then
                        If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & sPrincess & sBodiceLength & "LittleBoy1.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                            InsertImageDivider()
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & sPrincess & sBodiceLength & "LittleBoy2.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                        Else
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & sPrincess & sBodiceLength & sLegStyle & ".png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                        End If
                    Else
                        If udtStyleText.BodiceStyle = "Ballerina" Then
                            ' A Ballerina bodice adds a numbered first picture and a divider
                            ' before the regular picture, which every non-LittleBoy maillot gets.
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & sPrincess & sBodiceLength & "1.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)
                            InsertImageDivider()
                        End If
                        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & sPrincess & sBodiceLength & sLegStyle & ".png"
                        PlaceImageWithCaptionAboveHTML(sImageName)
                    End If

                End If

            Case "Tankini"

                If udtStyleText.BodiceStyle = "Ballerina" Then
                    ' Tankinis with a Ballerina bodice also get the numbered picture and a divider
                    ' first.
                    sImageName = udtImagePath.GuideSheets & "SWIMWEAR\TANKINI\Tankini" & sFStyle & sPrincess & sBodiceLength & "1.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                    InsertImageDivider()
                End If

                ' The numeric lower style code gates the extra skirt picture. A positive code with
                ' Gored adds a length-specific gored picture, Gathered adds a single gathered
                ' picture, and other skirts add none.
                If udtStyle.LStyle > 0 Then 'ie no skirts then graduated skirt wouldn't show
                    Select Case udtStyleText.LStyle
                        Case "Gored"
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\TANKINI\TankiniSkirtGored" & sBodiceLength & ".png"
                            PlaceImageWithCaptionAboveHTML(sImageName)

                            InsertImageDivider()

                        Case "Gathered"
                            sImageName = udtImagePath.GuideSheets & "SWIMWEAR\TANKINI\TankiniSkirtGathered.png"
                            PlaceImageWithCaptionAboveHTML(sImageName)

                            InsertImageDivider()
                    End Select
                End If

                ' Example: style Scoop, princess darts, length Waist and a Gathered skirt give
                ' SWIMWEAR\TANKINI\TankiniScoopPrincessWaistGathered.png.
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\TANKINI\Tankini" & sFStyle & sPrincess & sBodiceLength & sSkirt & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName)

            Case Else

                ' Other swimwear is treated as a bikini: a top picture, then a panty picture from
                ' the PANTIES folder, with no divider between them. The panty name uses the panty
                ' style text, princess and leg fragments, but not the length.
                sImageName = udtImagePath.GuideSheets & "SWIMWEAR\Bikini\Bikini" & sFStyle & sPrincess & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName)
                sImageName = udtImagePath.GuideSheets & "PANTIES\" & udtStyleText.PantyStyle & sPrincess & sLegStyle & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName)

        End Select

    End Sub

    '============================================================
    'SWIMSUIT PRINCESS SEAMS - AS SEPARATE FILE
    '============================================================
    Friend Sub SwimwearPrincessPics()

        ' The file name always carries Princess and a 1 before the leg fragment.
        sFStyle = GetGSFrontStyle()
        sLegStyle = String.Empty
        sBodiceLength = String.Empty

        sPrincess = "Princess"

        'do legs
        If udtStyle.CrotchPanel = True Then
            sLegStyle = "Panel"
        End If
        If udtStyle.LeotardLegStyle = 4 Then
            sLegStyle = "LittleBoy"
        End If

        'bodice waist length and no legs unless train
        Select Case udtStyle.ULength
            ' Lengths 1 and 2 add the length text and clear the leg fragment set above, so those
            ' pictures never carry Panel or LittleBoy.
            Case 1, 2   'have to include the waist here so legs don't look so long
                sBodiceLength = udtStyleText.ULength
                sLegStyle = String.Empty
        End Select

        ' Example: Maillot, front style Scoop, length 0 and a crotch panel give
        ' SWIMWEAR\Maillot\MaillotScoopPrincess1Panel.png.
        sImageName = udtImagePath.GuideSheets & "SWIMWEAR\" & udtStyleText.UStyle & "\" & udtStyleText.UStyle & sFStyle & "Princess" & sBodiceLength & "1" & sLegStyle & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName)

    End Sub

    ''' <summary>
    ''' Chooses the pant side-seam picture. Panel-type lower styles and No Sideseam take fixed NC
    ''' pictures and return early. Otherwise an inseam pocket, a side gusset closure or a
    ''' closure-plus-sideseam picture is used, with a crotch gusset picture paired when PantGusset
    ''' is set.
    ''' </summary>
    Friend Sub PantSideseamPics()

        Dim sLClosure As String = GetGSLowerSideClosureAbbr()
        Dim sSS_or_LP As String = GetGSPantsSideseamStyle()

        Select Case udtStyleText.LStyle

            Case "No Sideseam"
                'panty style found as descriptions added to tblstyles
                sSS_or_LP = Replace(udtStyleText.LStyle, " ", "")
                If udtStyle.PantGusset = True Then
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NC" & sSS_or_LP & "Ss.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\CrotchGusset.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NC" & sSS_or_LP & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                End If
                Exit Sub

            Case "No Ss Boyfriend", "Panel", "Side Panel"

                ' For these styles a crotch gusset replaces the side picture entirely rather than
                ' being paired with it.
                sSS_or_LP = Replace(udtStyleText.LStyle, " ", "")
                If udtStyle.PantGusset = True Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\CrotchGusset.png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\NC" & sSS_or_LP & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                End If

                Exit Sub

        End Select


        ' Pocket code 3 takes precedence over the closure and gusset checks, and the inseam pocket
        ' picture is named by the waist fit text.
        If udtStyle.LPocket = 3 Then
            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\ClassicInseamPkt" & udtStyleText.WaistFit & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName)

        Else

            ' Closure code 13 shows the side gusset picture, a divider and the classic inseam
            ' picture named by waist fit.
            If udtStyle.LClosure = 13 Then
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\SideGusset.png"
                PlaceImageWithCaptionAboveHTML(sImageName)
                InsertImageDivider()
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\ClassicInseam" & udtStyleText.WaistFit & ".png"
                PlaceImageWithCaptionAboveHTML(sImageName)
            Else

                ' Example: closure abbreviation ZIP and sideseam style Classic give
                ' ZIPClassic.png, or ZIPClassicSs.png paired with CrotchGusset.png when PantGusset
                ' is set.
                If udtStyle.PantGusset Then
                    sImageName1 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & sLClosure & sSS_or_LP & "Ss.png"
                    sImageName2 = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\CrotchGusset.png"
                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2)
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\SIDE\" & sLClosure & sSS_or_LP & ".png"
                    PlaceImageWithCaptionAboveHTML(sImageName)
                End If
            End If
        End If

    End Sub

End Module
