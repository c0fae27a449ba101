' Builds the guide-sheet HTML for three sewing steps of collection garments: shoulder seams,
' sideseams and Katori seams. Each step method runs the same sequence. It advances the step
' counter, inserts an image divider and the step title, and opens a numbered list row. It then
' appends instructions chosen from the current style, sleeve, closure and zipper settings, closes
' the row and places one picture. Instruction text goes into the caller's sBodyText, passed by
' reference, while the picture path is built in the module-level sImageName that all three methods
' share. Collection pictures are looked up under the COLLECTIONS folder, in a subfolder named by
' sCollection.
Option Explicit On

Imports DorriVan.modGuideSheets
Imports DorriVan.modGSHTML

Module modCollectionsGSGeneral

#Region "Declarations"

    'Private Declarations
    Dim sImageName As String
    ''' <summary>
    ''' Holds the title of whichever step is being written; each method sets it fresh before writing
    ''' the title.
    ''' </summary>
    Dim sStepTitle As String
    ''' <summary>
    ''' Column span given to every numbered list row in this module, passed as text.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#End Region

    ''' <summary>
    ''' Writes the shoulder-seam step. The wording depends first on SleeveStyle: 13 and 16 sew
    ''' shoulder and sleeve as one seam from the sleeve hem. For other sleeves it depends on whether
    ''' the style is one of the two one-sided kaftans, which also get their LEFT sideseam sewn here.
    ''' The picture is chosen by style name first and falls back to the sleeve, placket and
    ''' garment-type rules only when the style is not one of the four named kaftans.
    ''' </summary>
    Friend Sub SewCollectionsShoulderSeams(ByRef sBodyText As String, ByVal sCollection As String)

        sStepTitle = "Sew Shoulder Seams"

        ' Advanced once per step; every step method in this module does this before calling
        ' InsertStepTitleHTML.
        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' Opens the list row; every AppendNumberedListItemHTML call must come before
        ' EndNumberedListRowHTML so its item lands inside this row.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Select Case udtStyle.SleeveStyle

            Case 13, 16

                AppendNumberedListItemHTML("Pin garment FRONT and BACK with RIGHT sides together matching the shoulder/sleeve seam.", sBodyText)

                AppendNumberedListItemHTML("Stitch from sleeve hem edge to neck edge along the seamline.", sBodyText)

            Case Else

                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK matching the shoulder seams.", sBodyText)

                AppendNumberedListItemHTML("Stitch from shoulder edge to neck edge along the seamline.", sBodyText)

                Select Case udtStyleText.UStyle

                    ' Only these two style names add the LEFT sideseam to this step; any other
                    ' style in this sleeve branch gets just the shoulder instructions.
                    Case "Kaftan Asymmetrical", "Kaftan One Shoulder"

                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK matching the LEFT sideseams.", sBodyText)

                        AppendNumberedListItemHTML("Stitch the LEFT sideseam from the hemline to the armhole.", sBodyText)

                End Select

        End Select

        ' Added after whichever sleeve and style branch ran, so every variant ends with the
        ' finishing instruction.
        AppendNumberedListItemHTML("Apply desired seam finish and press shoulder seams flat.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The style name is checked before the sleeve style, so a named kaftan gets its collection
        ' picture whatever its sleeve.
        Select Case udtStyleText.UStyle

            Case "Kaftan Asymmetrical"

                ' Closure 7 picks the INV-prefixed picture and any other closure the NC one; with
                ' sCollection X the path ends in COLLECTIONS\X\INVKaftanAsymmetrical.png. No
                ' separator is inserted between GuideSheets and the folder name.
                If udtStyle.UClosure = 7 Then
                    sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\INVKaftanAsymmetrical.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\NCKaftanAsymmetrical.png"
                End If

            Case "Kaftan One Shoulder"

                If udtStyle.UClosure = 7 Then
                    sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\INVKaftanOneShoulder.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\NCKaftanOneShoulder.png"
                End If

            Case "Kaftan 1"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan11.png"

            Case "Kaftan 2"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan22.png"

            Case Else

                ' Pictures for all other styles come from the shared Seams folder, chosen by
                ' sleeve style and then by the ShoulderPlacket flag.
                Select Case udtStyle.SleeveStyle

                    Case 11

                        If udtStyle.ShoulderPlacket Then
                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderPlacket.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderSeams.png"
                        End If

                    Case 13, 16

                        If udtStyle.ShoulderPlacket Then
                            sImageName = udtImagePath.GuideSheets & "Seams\DolmanShoulderPlacket.png"
                        Else
                            sImageName = udtImagePath.GuideSheets & "Seams\DolmanShoulderSeams.png"
                        End If

                    Case Else 'Standard sleeve

                        ' gbShirtSleeve is tested before ShoulderPlacket, so a shirt sleeve gets
                        ' the oversized shoulder picture even when a placket is set.
                        If gbShirtSleeve Then

                            sImageName = udtImagePath.GuideSheets & "Seams\OversizedShoulderSeams.png"

                        Else

                            If udtStyle.ShoulderPlacket Then

                                sImageName = udtImagePath.GuideSheets & "Seams\ShoulderPlacket.png"

                            Else

                                ' Garment type 4 with BDarts of 0 gets the ease picture; any other
                                ' BDarts value, or any other garment type, gets the plain
                                ' shoulder-seam picture.
                                Select Case giGarmentType

                                    Case 4

                                        If udtStyle.BDarts = 0 Then
                                            sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeamsEase.png"
                                        Else
                                            sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeams.png"
                                        End If

                                    Case Else
                                        sImageName = udtImagePath.GuideSheets & "Seams\ShoulderSeams.png"

                                End Select

                            End If

                        End If

                End Select

        End Select

        ' Placed only after the list row is closed, with an empty caption.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the sideseam step for collection garments. The wording branches on style name, then
    ''' closure, then zipper type. The picture is chosen separately, by style name alone, and only
    ''' the four named kaftans get a non-empty path.
    ''' </summary>
    Friend Sub SewCollectionsSheathSideseams(ByRef sBodyText As String, ByVal sCollection As String)

        ' Read once up front and used only as the file-name prefix of the two one-sided kaftan
        ' pictures.
        Dim sClosure As String = GetGSUpperSideClosureAbbr()

        sStepTitle = "Sew Sideseams"

        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.UStyle

            Case "Kaftan Asymmetrical", "Kaftan One Shoulder"

                ' The note appears above the list only for closure 7 with zipper type 0 or 1.
                ' Those cases fall to the Case Else below, which stitches to the zipper marking
                ' and bastes above it.
                If udtStyle.UClosure = 7 And (udtSetting.ZipperType = 0 Or udtSetting.ZipperType = 1) Then
                    InsertGSNoteHTML("Make the LEFT sideseam as described and insert the zipper prior to sewing the RIGHT sideseam.", sBodyText)
                End If

        End Select

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        Select Case udtStyleText.UStyle

            ' Kaftan 1 gets a single topstitch instruction, with no closure or zipper branching.
            Case "Kaftan 1"

                AppendNumberedListItemHTML("With WRONG sides together, topstitch along the sideseams as shown.", sBodyText)

            Case "Kaftan Asymmetrical", "Kaftan One Shoulder"

                Select Case udtStyle.UClosure

                    Case 7

                        ' The one-sided kaftans handle only the LEFT sideseam here. Type 3 bastes
                        ' the whole seam, and any type other than 2 or 3 stitches up to the zipper
                        ' marking and bastes the rest.
                        Select Case udtSetting.ZipperType

                            Case 2

                            Case 3

                                AppendNumberedListItemHTML("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from " &
                                    "the hemline to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("Apply desired seam finish that allows the seam to be pressed open.", sBodyText)

                                AppendNumberedListItemHTML("Press the sideseam open.", sBodyText)

                            Case Else

                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the " &
                                    "LEFT sideseam from the hemline to the zipper marking.", sBodyText)

                                AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("Apply desired seam finish that allows the seam to be pressed open.", sBodyText)

                                AppendNumberedListItemHTML("Press the sideseam open.", sBodyText)

                        End Select

                    Case Else

                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the LEFT sideseam matching marking symbols and hiplines.", sBodyText)

                        AppendNumberedListItemHTML("Stitch along the seamline from the hemline to the armhole.", sBodyText)

                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

                        AppendNumberedListItemHTML("Press the sideseam.", sBodyText)

                End Select

            Case Else

                ' Other styles sew both sideseams. With closure 7 the RIGHT seam is stitched full
                ' length. The LEFT seam is left out for zipper type 2, basted full length for type
                ' 3, and stitched to the marking and then basted for any other type.
                Select Case udtStyle.UClosure

                    Case 7

                        Select Case udtSetting.ZipperType

                            Case 2

                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the " &
                                    "RIGHT sideseam from the hemline to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)

                            Case 3

                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the " &
                                    "RIGHT sideseam from the hemline to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("With RIGHT sides together, BASTE the front to the back along the LEFT sideseam from " &
                                    "the hemline to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)

                            Case Else

                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the " &
                                    "RIGHT sideseam from the hemline to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the " &
                                    "LEFT sideseam from the hemline to the zipper marking.", sBodyText)

                                AppendNumberedListItemHTML("Baste the LEFT sideseam from the zipper marking to the armhole.", sBodyText)

                                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

                                AppendNumberedListItemHTML("Press the sideseam.", sBodyText)

                        End Select

                    ' Without closure 7, both sideseams are covered by one shared set of
                    ' instructions.
                    Case Else

                        AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT to the BACK at the sideseams matching marking " &
                            "symbols and hiplines.", sBodyText)

                        AppendNumberedListItemHTML("Stitch along the seamline from the hemline to the armhole.", sBodyText)

                        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

                        AppendNumberedListItemHTML("Press sideseams.", sBodyText)

                End Select

        End Select

        ' Runs before EndNumberedListRowHTML because the Kaftan 2 branch appends one more list
        ' item, which has to land inside the still-open row.
        Select Case udtStyleText.UStyle

            Case "Kaftan Asymmetrical"

                ' The prefix comes from sClosure here, whereas the shoulder step writes the INV
                ' and NC prefixes literally.
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\" & sClosure & "KaftanAsymmetrical.png"

            Case "Kaftan One Shoulder"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\" & sClosure & "KaftanOneShoulder.png"

            Case "Kaftan 1"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan12.png"

            Case "Kaftan 2"

                AppendNumberedListItemHTML("Finish sleeve hem, as desired.", sBodyText)

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Kaftan23.png"

            Case Else

                ' Styles other than the four kaftans end with an empty image name.
                sImageName = String.Empty

        End Select

        EndNumberedListRowHTML(sBodyText)

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Writes the Katori seam step: three fixed instructions, then a picture picked by which of the
    ''' three Katori blouse style names is set.
    ''' </summary>
    Friend Sub SewKatoriSeams(ByRef sBodyText As String, ByVal sCollection As String)

        sStepTitle = "Sew Katori Seams"

        giStepCounter = giStepCounter + 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the Katori style lines as shown.", sBodyText)

        AppendNumberedListItemHTML("Clip curves where needed.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finishes and press seams.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        Select Case udtStyleText.UStyle

            Case "Katori Blouse Single"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriSingle.png"

            Case "Katori Blouse Double"

                ' For the double style, FDarts of 100 picks the center picture; any other value
                ' picks the waist picture.
                Select Case udtStyle.FDarts

                    Case 100

                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriDoubleCenter.png"

                    Case Else

                        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriDoubleWaist.png"

                End Select

            Case "Katori Blouse Center"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\KatoriCenter.png"

        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
