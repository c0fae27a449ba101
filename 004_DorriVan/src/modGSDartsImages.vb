' Picks guide-sheet illustration files for upper darts, princess seams, center box pleats and
' lower darts, and passes their paths to the HTML image-placement helpers with Front/Back
' captions. Each Friend Sub reads the shared style records (the udtStyle codes and the
' udtStyleText labels). It builds paths under udtImagePath.GuideSheets from a garment folder
' returned by a GetGS helper, usually a FRONT or BACK subfolder, and a file name. It then places
' one, two or three images in a row. The caller's Boolean flags choose which sides appear, but
' several named styles place fixed images regardless of them. The module-level strings are scratch
' space shared by every sub; each sub assigns the ones it uses before reading them, so no call
' order between the subs is required.
Option Strict Off
Option Explicit On

Module modGSDartsImages

    ''' <summary>
    ''' Scratch path holders. sImageName is used for single-image rows and sImageName1 to
    ''' sImageName3 for multi-image rows. They are overwritten on each use and never read across
    ''' calls.
    ''' </summary>
    Dim sImageName As String
    Dim sImageName1 As String
    Dim sImageName2 As String
    Dim sImageName3 As String

    ''' <summary>
    ''' Pieces of an upper-dart file name: dart token, garment folder, location text and Dart/Pleats
    ''' suffix. PrincessSeamsPics also reuses sFDart, sBDart and sGarment, and the lower-dart subs
    ''' reuse sGarment and sImagePath.
    ''' </summary>
    Dim sFDart As String
    Dim sBDart As String
    Dim sGarment As String
    Dim sFDartType As String
    Dim sBDartType As String
    Dim sFDartLocation As String
    Dim sBDartLocation As String
    Dim sImagePath As String

    ''' <summary>
    ''' Places the front and/or back upper-dart illustration. The file name joins four pieces: dart
    ''' token, location, suffix and ".png". For example, with FDarts = 100 and FWaistPleats set, the
    ''' front file is
    ''' &lt;GuideSheets&gt;DARTS\&lt;garment&gt;\FRONT\NoDarts&lt;location&gt;Pleats.png. If neither
    ''' flag is set, nothing is placed.
    ''' </summary>
    Friend Sub UpperDartPics(ByVal bMakeDarts As Boolean, _
                             ByVal bBMakeDarts As Boolean)

        Dim strUStyle As String

        ' Spaces are stripped so the display text can become part of a file name; for example, "A
        ' B" becomes "AB".
        sFDart = Replace(udtStyleText.FDarts, " ", String.Empty)
        sBDart = Replace(udtStyleText.BDarts, " ", String.Empty)

        If giGarmentType = 11 Then
            If udtStyle.FDarts = 100 Then sFDart = "Side"
        Else
            If udtStyle.FDarts = 100 Then sFDart = "SideWaist"
        End If

        ' The garment folder and the two location pieces come from the GetGS helpers and are
        ' spliced into the path as returned.
        sGarment = GetGSGarmentTypeForUpperDarts()
        sFDartLocation = GetGSFrontDartLocation()
        sBDartLocation = GetGSBackDartLocation()

        ' The suffix defaults to Dart, and a side's waist-pleats flag switches it to Pleats. The
        ' same dart token therefore maps to two different files.
        sFDartType = "Dart"
        sBDartType = "Dart"

        If udtStyle.FWaistPleats Then sFDartType = "Pleats"
        If udtStyle.BWaistPleats Then sBDartType = "Pleats"

        ' Code 100 on a side selects the NoDarts token for that side's file name.
        Select Case udtStyle.FDarts
            Case 100
                sFDart = "NoDarts"
        End Select

        Select Case udtStyle.BDarts
            Case 100
                sBDart = "NoDarts"
        End Select

        strUStyle = udtStyleText.UStyle

        ' This style uses one fixed front image from the DRESS folder and returns at once. No back
        ' image is placed, and both flags are ignored.
        Select Case strUStyle

            Case "19th Mid Gown 1"
                sImageName = udtImagePath.GuideSheets & "DARTS\DRESS\FRONT\NoDartsWaistDart.png"
                PlaceImageWithCaptionAboveHTML(sImageName, "Front")

                Exit Sub

        End Select

        ' Back codes 8 and 9 suppress the back image whatever the caller passed. The parameter is
        ' ByVal, so only this call sees the change.
        If ((udtStyle.BDarts = 8) Or (udtStyle.BDarts = 9)) Then bBMakeDarts = False

        ' Both sides give one captioned Front/Back pair in a single row. Only one side gives a
        ' single image captioned above. Neither side gives nothing.
        If bMakeDarts And bBMakeDarts Then
            sImageName1 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\" & sFDart & sFDartLocation & sFDartType & ".png"
            sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\" & sBDart & sBDartLocation & sBDartType & ".png"

            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
        ElseIf bMakeDarts Then
            sImageName = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\" & sFDart & sFDartLocation & sFDartType & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Front")
        ElseIf bBMakeDarts Then
            sImageName = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\" & sBDart & sBDartLocation & sBDartType & ".png"
            PlaceImageWithCaptionAboveHTML(sImageName, "Back")
        End If

    End Sub

    ''' <summary>
    ''' Places princess-seam illustrations, usually as a pair: a reinforcement image from
    ''' DARTS\REINFORCE followed by the seam image from the FRONT or BACK folder. Named styles
    ''' select fixed files, and the rest build names from the dart text. Back reinforcement files
    ''' carry a B right after "Reinforce".
    ''' </summary>
    Friend Sub PrincessSeamsPics(ByVal bMakePrincess As Boolean, _
                                 ByVal bBMakePrincess As Boolean)

        sGarment = GetGSGarmentTypeForUpperDarts()

        sFDart = Replace(udtStyleText.FDarts, " ", String.Empty)
        sBDart = Replace(udtStyleText.BDarts, " ", String.Empty)

        ' Panel, Panel Shirt, or front code 100 force the front token to PanelStyleline, while the
        ' back token stays text-derived. For example, with FDarts = 100 the generic branch below
        ' builds REINFORCE\ReinforcePanelStyleline.png and <garment>\FRONT\PanelStyleline.png.
        If udtStyleText.UStyle = "Panel" Or udtStyle.FDarts = 100 Or udtStyleText.UStyle = "Panel Shirt" Then sFDart = "PanelStyleline"

        Select Case udtStyleText.UStyle

            ' Each side appears only if its flag is set. The divider is inserted only before the
            ' back pair, so a front-only call has no divider and a back-only call starts with one.
            Case "Halter", "Sari Blouse Halter"

                If bMakePrincess Then
                    sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceStraplessPrincess.png"
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\HalterPrincess.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")
                End If

                If bBMakePrincess Then
                    InsertImageDivider()

                    sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceBStraplessPrincess.png"
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\HalterPrincess.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")
                End If

            ' Same flag and divider pattern as Halter, using the Sundress seam files.
            Case "Sundress", "Sari Blouse Sundress"
                If bMakePrincess Then
                    sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceStraplessPrincess.png"
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\SundressPrincess.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")
                End If

                If bBMakePrincess Then
                    InsertImageDivider()

                    sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceBStraplessPrincess.png"
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\SundressPrincess.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")
                End If

            ' This case and the named styles after it ignore bMakePrincess and bBMakePrincess and
            ' always place their fixed images.
            Case "Sari Blouse Strapless"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\BandeauPrincessWaist.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\BandeauPrincessWaist.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

            ' Places a front pair, a divider, then a back pair, whatever flags were passed.
            Case "15th Kirtle"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce15thKirtle.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\15thKirtle.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")

                InsertImageDivider()

                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceB15thKirtle.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\15thKirtle.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")

            Case "16th Mid Gown"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce16thMidGown.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\16thMidGown.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")

            Case "16th Late Gown"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce16thLateGown.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\16thLateGown.png"

                ' This pair is placed with blank captions under both images.
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

            Case "17th Early Gown 2"
                ' Only a back pair is placed. Its seam image comes from the fixed SHEATH folder,
                ' not the garment folder returned by the helper.
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceB17thEarlyGown2.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\SHEATH\BACK\17thEarlyGown2.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")

            Case "17th Mid Gown"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce17thMidGown.png"
                ' The seam image path is fixed to the DRESS folder, whatever sGarment holds.
                sImageName2 = udtImagePath.GuideSheets & "DARTS\DRESS\FRONT\17thMidGown.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

            ' This is the same style that makes UpperDartPics return early. Here it places a back
            ' armscye-princess pair with blank captions.
            Case "19th Mid Gown 1"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceBArmscyePrincess.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\DRESS\BACK\ArmscyePrincess.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

            Case "19th Mid Gown 2"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce19thMidGown2.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\DRESS\FRONT\19thMidGown2.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")

            ' Places a front pair, a divider and a back pair, all taken from the fixed SHEATH
            ' folder.
            Case "19th Late Gown"
                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce19thLateGown.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\SHEATH\FRONT\19thLateGown.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")

                InsertImageDivider()

                sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceB19thLateGown.png"
                sImageName2 = udtImagePath.GuideSheets & "DARTS\SHEATH\BACK\19thLateGown.png"

                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")

            Case Else
                ' Strapless is matched here rather than as its own Case. Its back pair is always
                ' placed and the flags are not consulted. Neckline code 100 replaces the front
                ' pair with a single bra-top image.
                If udtStyleText.UStyle = "Strapless" Then
                    Select Case udtStyle.FNeckline
                        Case 100
                            sImageName = udtImagePath.GuideSheets & "DARTS\SHEATH\FRONT\StraplessBraTop.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, "Front")
                        Case Else
                            sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceStraplessPrincess.png"
                            sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\StraplessPrincess.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")
                    End Select

                    InsertImageDivider()

                    sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceBStraplessPrincess.png"
                    sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\StraplessPrincess.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")
                Else
                    ' When ProgramFlag is 2, every style not named above gets the same
                    ' shoulder-princess Front/Back pair, and the flags are ignored.
                    If udtGlobal.ProgramFlag = 2 Then
                        sImageName1 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\ShoulderPrincess.png"
                        sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\ShoulderPrincess.png"

                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Else
                        If bMakePrincess Then
                            ' Generic case: file names come straight from the dart tokens. For
                            ' example, a front token AB gives REINFORCE\ReinforceAB.png and
                            ' <garment>\FRONT\AB.png.
                            sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\Reinforce" & sFDart & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\" & sFDart & ".png"

                            'Panel Seams on Panel Dresses and Panel Shirts are placed on the first picture panel 
                            '  since they extend into the back on the bodice.
                            If udtStyle.FDarts = 100 Or udtStyleText.UStyle = "Panel" Or udtStyleText.UStyle = "Panel Shirt" Then
                                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, "Front/Back")
                            Else
                                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Front")
                            End If
                        End If

                        ' The back pair uses the ReinforceB prefix with the back token. Its
                        ' divider separates it from a front pair above, but it also appears when
                        ' only the back is shown.
                        If bBMakePrincess Then
                            InsertImageDivider()

                            sImageName1 = udtImagePath.GuideSheets & "DARTS\REINFORCE\ReinforceB" & sBDart & ".png"
                            sImageName2 = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\BACK\" & sBDart & ".png"

                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Back", "Back")
                        End If
                    End If
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Places center-front and/or center-back box-pleat images, choosing folders by giGarmentType.
    ''' When both pleats are set, one row of three is shown: front, back, and the combined
    ''' CenterPleats image with no caption. One pleat gives its own image plus CenterPleats,
    ''' uncaptioned. If neither pleat is set, nothing is placed.
    ''' </summary>
    Friend Sub CenterPleatsPics()
        Dim strGarment As String
        Dim strIPath As String

        strGarment = GetGSLowerDartsGarmentType()

        Select Case giGarmentType

            Case 8, 6, gtPMB06   'Shorts, User Drafted, Underwear
                strIPath = "\DARTS\SKIRT\"

                If udtStyle.CFBoxPleat And udtStyle.CbBoxPleat Then
                    ' For example, both pleats on garment type 8 give CFPleat.png, CBPleat.png and
                    ' CenterPleats.png from the skirt folder in one row, captioned Front, Back and
                    ' blank.
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CBPleat.png"
                    sImageName3 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
                ElseIf udtStyle.CFBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

                ElseIf udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CBPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End If

            ' Crossover gets up to two rows: first the bodice-top images from the DRESS folders,
            ' then the same skirt images as the case above. No divider is inserted between the two
            ' rows.
            Case 3   'Crossover
                If udtStyle.CFBoxPleat And udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
                    sImageName3 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
                ElseIf udtStyle.CFBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                ElseIf udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
                    ' The combined top image always comes from the FRONT folder, even when only
                    ' the back pleat is set.
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End If

                strIPath = "\DARTS\SKIRT\"

                If udtStyle.CFBoxPleat And udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CBPleat.png"
                    sImageName3 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
                ElseIf udtStyle.CFBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                ElseIf udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & strIPath & "CBPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & strIPath & "CenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End If

            ' All other garment types show only the bodice-top pleat images, never the skirt
            ' images.
            Case Else
                If udtStyle.CFBoxPleat And udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
                    sImageName3 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesThreeWithCaptionHTML(sImageName1, sImageName2, sImageName3, "Front", "Back", String.Empty)
                ElseIf udtStyle.CFBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCFPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                ElseIf udtStyle.CbBoxPleat Then
                    sImageName1 = udtImagePath.GuideSheets & "\DARTS\DRESS\BACK\TopCBPleat.png"
                    sImageName2 = udtImagePath.GuideSheets & "\DARTS\DRESS\FRONT\TopCenterPleats.png"

                    PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Places lower-body dart images taken directly from DARTS\&lt;garment&gt;\, with no FRONT/BACK
    ''' subfolders. Captions are blank except for the Front/Back pair. The No Sideseam style has its
    ''' own file for each combination of sides.
    ''' </summary>
    Friend Sub LowerDartPics(ByVal bMakeLowerDarts As Boolean, _
                             ByVal bBMakeLowerDarts As Boolean)

        Dim strLStyle As String
        sGarment = GetGSLowerDartsGarmentType()

        ' sImagePath is relative, and udtImagePath.GuideSheets is prefixed at each use.
        sImagePath = "DARTS\" & sGarment & "\"

        ' With both sides set, No Sideseam and waist code 100 each use one combined image, and
        ' other styles use a Front/Back pair. For example, LWaist = 100 on any other style gives
        ' HighWaistDarts.png alone.
        If bMakeLowerDarts And bBMakeLowerDarts Then
            strLStyle = udtStyleText.LStyle
            Select Case strLStyle
                Case "No Sideseam"
                    sImageName = udtImagePath.GuideSheets & sImagePath & "NoSideseamDarts.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Case Else
                    If udtStyle.LWaist = 100 Then
                        sImageName = udtImagePath.GuideSheets & sImagePath & "HighWaistDarts.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Else
                        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FrontDarts.png"
                        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BackDarts.png"

                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    End If
            End Select
        ElseIf bMakeLowerDarts And (Not bBMakeLowerDarts) Then
            ' Front only gives one uncaptioned image; the high-waist code is not checked on this
            ' path. If neither flag is set, no branch runs and nothing is placed.
            Select Case udtStyleText.LStyle
                Case "No Sideseam"
                    sImageName = udtImagePath.GuideSheets & sImagePath & "NoSideseamFrontDarts.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Case Else
                    sImageName = udtImagePath.GuideSheets & sImagePath & "FrontDarts.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            End Select

        ElseIf (Not bMakeLowerDarts) And bBMakeLowerDarts Then
            ' Back only mirrors the front-only branch, using the back files.
            Select Case udtStyleText.LStyle
                Case "No Sideseam"
                    sImageName = udtImagePath.GuideSheets & sImagePath & "NoSideseamBackDarts.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                Case Else
                    sImageName = udtImagePath.GuideSheets & sImagePath & "BackDarts.png"
                    PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Places lower dart or pleat images for a dress, using the FRONT and BACK subfolders of the
    ''' lower-darts garment folder.
    ''' </summary>
    Friend Sub DressLowerDartPics(ByVal bMakeLowerDarts As Boolean, _
                                  ByVal bBMakeLowerDarts As Boolean)

        sGarment = GetGSLowerDartsGarmentType()

        sImagePath = "DARTS\" & sGarment & "\"

        ' The divider is inserted unconditionally, before any choice is made. These images
        ' therefore sit apart from whatever was placed earlier, even when nothing follows.
        InsertImageDivider()

        ' Upper length code 2 uses the Empire images and always places a Front/Back pair,
        ' regardless of the flags. Only a Pleated lower style with both flags set switches to the
        ' EmpirePleats files.
        Select Case udtStyle.ULength
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Pleated"
                        If bMakeLowerDarts And bBMakeLowerDarts Then
                            sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\EmpirePleats.png"
                            sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\EmpirePleats.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                        Else
                            sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\EmpireDarts.png"
                            sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\EmpireDarts.png"
                            PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                        End If
                    Case Else
                        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\EmpireDarts.png"
                        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\EmpireDarts.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                End Select
            Case Else
                ' Otherwise the flags pick the sides, and each side's waist-pleats flag picks
                ' Pleats.png over its darts file. When both sides have pleats, only the front
                ' Pleats.png is placed, as a single image.
                If bMakeLowerDarts And bBMakeLowerDarts Then
                    If udtStyle.FWaistPleats And udtStyle.BWaistPleats Then
                        sImageName = udtImagePath.GuideSheets & sImagePath & "FRONT\Pleats.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    ElseIf udtStyle.FWaistPleats And (Not udtStyle.BWaistPleats) Then
                        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\Pleats.png"
                        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\BackDarts.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    ElseIf (Not udtStyle.FWaistPleats) And udtStyle.BWaistPleats Then
                        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\FrontDarts.png"
                        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\Pleats.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    Else
                        sImageName1 = udtImagePath.GuideSheets & sImagePath & "FRONT\FrontDarts.png"
                        sImageName2 = udtImagePath.GuideSheets & sImagePath & "BACK\BackDarts.png"
                        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")
                    End If
                ElseIf bMakeLowerDarts And (Not bBMakeLowerDarts) Then
                    ' Front only gives a single uncaptioned image, either Pleats or FrontDarts
                    ' depending on FWaistPleats.
                    If udtStyle.FWaistPleats Then
                        sImageName = udtImagePath.GuideSheets & sImagePath & "FRONT\Pleats.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Else
                        sImageName = udtImagePath.GuideSheets & sImagePath & "FRONT\FrontDarts.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    End If
                ElseIf (Not bMakeLowerDarts) And bBMakeLowerDarts Then
                    ' Back only gives a single uncaptioned image. If neither flag is set, nothing
                    ' is placed after the divider.
                    If udtStyle.BWaistPleats Then
                        sImageName = udtImagePath.GuideSheets & sImagePath & "BACK\Pleats.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Else
                        sImageName = udtImagePath.GuideSheets & sImagePath & "BACK\BackDarts.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    End If
                End If
        End Select

    End Sub

End Module
