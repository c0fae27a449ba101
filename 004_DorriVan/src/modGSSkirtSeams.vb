''' <summary>
''' Builds the HTML guide-sheet steps for sewing a skirt's center front, center back and side seams.
''' Each step appends numbered instructions to the caller's sBodyText and places an illustration.
''' Each public step first hands off to a scaled variant when gbSmallPatterns is set. Otherwise it
''' raises giStepCounter, writes a divider and title, picks an instruction list from udtStyle
''' closure and pleat settings, and builds an image path under udtImagePath.GuideSheets from a
''' closure abbreviation and a style name. The module-level fields are scratch state that every step
''' overwrites, so no value carries between calls.
''' </summary>
Module modGSSkirtSeams

#Region " Variables "

    ''' <summary>
    ''' Full paths of the illustration files for the current step. The second and third are used
    ''' only for the side-by-side pair in SewSideBoxPleat.
    ''' </summary>
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String

    ''' <summary>
    ''' Heading text for the step being written; it is reassigned at the start of every step.
    ''' </summary>
    Private sStepTitle As String

    ''' <summary>
    ''' Style-name piece of the image file name. Center seams take it from GetGSSkirtCentersName and
    ''' side seams from GetGSSkirtName.
    ''' </summary>
    Private sStyle As String

    ''' <summary>
    ''' Closure abbreviation that prefixes image file names. Center seams use GetGSLowerClosureAbbr
    ''' and side seams use GetGSLowerSideClosureAbbr.
    ''' </summary>
    Private sClosure As String

    ''' <summary>
    ''' Column span passed to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction rows here span the same three columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#End Region

    ''' <summary>
    ''' Writes the center front seam step into sBodyText, which is ByRef because each helper appends
    ''' to the same string. Closure values 3, 8 and 9 get zipper instructions. With a front kick
    ''' pleat, the routine places the shared kick pleat zipper image and returns early. Without one,
    ''' it falls through to the centers image like every other closure.
    ''' </summary>
    Friend Sub SewSkirtCenterFrontSeam(ByRef sBodyText As String)

        'Skirt Center Front Seam

        'Called by:
        '   CreateLowerBodyEntryPanel

        If gbSmallPatterns Then
            'Sew the small pattern scaled version of the skirt
            SewWTDSkirtCenterFrontSeam(sBodyText)

        Else

            'Increment the step counter for the image name
            giStepCounter += 1

            sStepTitle = "Center Front Seam"

            ' The divider and title go in before the list, so the step reads top to bottom as
            ' heading, instructions, then image.
            InsertImageDivider()

            InsertStepTitleHTML(sStepTitle, sBodyText)

            'Get the abbreviation for the current lower side closure and skirt center name
            sStyle = GetGSSkirtCentersName()
            ' Both pieces are fetched before the closure check because the centers image path at
            ' the end needs them, even though the kick pleat branch never uses them.
            sClosure = GetGSLowerClosureAbbr()

            Select Case udtStyle.LClosure
                Case 3,
                     8,
                     9

                    ' Kick pleat sewing follows a different order. The seam is basted from the
                    ' zipper mark to the waist and stitched down to the pleat corner, rather than
                    ' stitched up from the hem.
                    If udtStyle.FKickPleat Then

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish prior to inserting the zipper.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, baste the center front seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Stitch from the zipper marking down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                        AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open and the kick pleat to one side.", sBodyText)
                        AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        'Get the image name
                        sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\SkirtKickPleatZipper.png"

                        'Place the image 
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                        ' Returning here skips the centers image below, so a front kick pleat with
                        ' closure 3, 8 or 9 shows only SkirtKickPleatZipper.png.
                        Exit Sub

                    Else

                        ' Without a kick pleat, the seam is stitched from the hem to the zipper
                        ' mark and only basted above it, which leaves the opening for the zipper.
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together along the center front seam.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the center front seam from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                        AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                    End If

                ' Any other closure value needs no zipper opening in this seam, so the whole seam
                ' is stitched from hem to waist.
                Case Else

                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam from the hemline to the waistline.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

            End Select

            'Get the image name
            If udtStyleText.LStyle = "Yoked" Then
                ' Yoked skirts name the image by yoke type instead of skirt style. For example, an
                ' LYoke of "Draped" gives sClosure followed by "YokedDrapedCFSeam.png" in the
                ' CENTERS folder.
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CFSeam.png"
            Else
                ' Non-yoked skirts join the closure abbreviation, the centers style name and
                ' "CFSeam.png".
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CFSeam.png"
            End If

            'Place the image 
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If

    End Sub

    ''' <summary>
    ''' Writes the center back seam step. It mirrors the center front routine but is keyed on
    ''' closure value 6 and udtStyle.BKickPleat. It also has extra image choices for draped yokes
    ''' and for TrainStyle 100.
    ''' </summary>
    Friend Sub SewSkirtCenterBackSeam(ByRef sBodyText As String)

        'Skirt Center Back Seam

        'Called by:
        '   CreateLowerBodyEntryPanel

        Dim bIsBackEdge As Boolean = True

        ' The scaled routine replaces all the work below, so giStepCounter is not raised here for
        ' small patterns.
        If gbSmallPatterns Then
            'Sew the small pattern scaled version of the skirt
            Call SewWTDSkirtCenterBackSeam(sBodyText)

        Else

            'Increment the step counter for the image name
            giStepCounter += 1

            sStepTitle = "Center Back Seam"

            'Get the abbreviation for the current lower side closure and skirt center name
            sStyle = GetGSSkirtCentersName()
            ' Both are fetched before any output is written; they only feed the image path built
            ' at the end.
            sClosure = GetGSLowerClosureAbbr()

            InsertImageDivider()

            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' Only closure value 6 puts a zipper opening in the center back seam; all other values
            ' stitch it straight through.
            Select Case udtStyle.LClosure
                Case 6

                    ' Because bIsBackEdge is always True, the ElseIf below takes every case this
                    ' test rejects, so closure 6 always writes one of the two zipper lists.
                    If udtStyle.BKickPleat = False Then

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the back together along the center back seam.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the center back seam from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                        AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                    ElseIf udtStyle.BKickPleat = bIsBackEdge Then

                        ' Kick pleat order: finish the seam first, baste from the zipper mark to
                        ' the waist, then stitch down and pivot across the top of the pleat.
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish prior to inserting the zipper.", sBodyText)
                        AppendNumberedListItemHTML("Baste the center back seam line from the zipper marking to the waistline.  Stitch from the zipper marking down to the corner of the kick pleat pivoting to stitch across the top of the kick pleat.", sBodyText)
                        AppendNumberedListItemHTML("Clip diagonally into the corner of the kick pleat.", sBodyText)
                        AppendNumberedListItemHTML("Press the center back seam open and the kick pleat to one side.", sBodyText)
                        AppendNumberedListItemHTML("Top stitch across the top of the kick pleat to secure it in place.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                        'Get the image name
                        sImageName = udtImagePath.GuideSheets & "SEAMS\PLEATS\SkirtKickPleatZipper.png"

                        'Place the image 
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                        ' As on the front, this early return means only the kick pleat zipper
                        ' image is shown and the centers image path below is never built.
                        Exit Sub

                    End If

                Case Else

                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam from the hemline to the waistline.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

            End Select

            'Get the image name
            If udtStyleText.LStyle = "Yoked" Then
                ' A draped yoke reuses the straight-yoke back seam image. So "Draped" yields
                ' sClosure followed by "YokedStraightCBSeam.png" rather than a draped file name.
                If udtStyleText.LYoke = "Draped" Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "YokedStraightCBSeam.png"
                Else
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & "Yoked" & udtStyleText.LYoke & "CBSeam.png"
                End If
            Else
                ' TrainStyle 100 uses one fixed image whose name has no closure or style piece.
                If udtStyle.TrainStyle = 100 Then
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\SkirtTrainCutOnCB.png"
                Else
                    ' Otherwise the name is the closure abbreviation, the centers style name and
                    ' "CBSeam.png".
                    sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\CENTERS\" & sClosure & sStyle & "CBSeam.png"
                End If
            End If
            'Place the image 
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If

    End Sub

    ''' <summary>
    ''' Writes the side seam step, running its checks in a set order. A side box pleat hands off to
    ''' SewSideBoxPleat and returns. A draped yoke returns with nothing written. HemShape 100 writes
    ''' the fishtail hem step first and then carries on to the normal side seam step.
    ''' </summary>
    Friend Sub SewSkirtSideseams(ByRef sBodyText As String)

        'Skirt Sideseam Seam

        'Called by:
        '   CreateLowerBodyEntryPanel

        If gbSmallPatterns Then
            'Sew the small pattern scaled version of the skirt
            SewWTDSkirtSideseams(sBodyText)

        Else

            ' This is tested before the draped yoke check, so a side box pleat is written even
            ' when LYoke is "Draped".
            If udtStyle.SsBoxPleat Then

                'Sew and finish the box pleat
                SewSideBoxPleat(sBodyText)

                ' SewSideBoxPleat raises giStepCounter and writes its own title, so returning here
                ' keeps the step from being counted or titled twice.
                Exit Sub

            End If

            ' This returns before giStepCounter is raised, so a draped yoke adds no side seam step
            ' and uses no step number here.
            If udtStyleText.LYoke = "Draped" Then
                'No sideseams
                Exit Sub
            End If

            ' The fishtail hem step is added ahead of the side seam step, not in place of it.
            If udtStyle.HemShape = 100 Then

                SewFishtailHem(sBodyText)

            End If

            'Increment the step counter for the image name
            giStepCounter += 1

            sStepTitle = "Sew Skirt Side Seams"

            'Get the abbreviation for the current lower side closure and skirt center name
            sStyle = GetGSSkirtName()
            ' Side seams use the side closure abbreviation and the plain skirt name, not the
            ' centers versions used by the center seam steps.
            sClosure = GetGSLowerSideClosureAbbr()

            InsertImageDivider()

            InsertStepTitleHTML(sStepTitle, sBodyText)

            ' Closure value 7 places the zipper in the LEFT sideseam, and the sub-branches follow
            ' udtSetting.ZipperType.
            Select Case udtStyle.LClosure
                Case 7
                    ' ZipperType 2 sews only the RIGHT sideseam here; this step gives no
                    ' instruction for the LEFT one.
                    If udtSetting.ZipperType = 2 Then

                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                    ElseIf udtSetting.ZipperType = 3 Then

                        ' ZipperType 3 bastes the whole LEFT sideseam shut and presses it open,
                        ' while the RIGHT one is stitched and pressed flat.
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Stitch the RIGHT sideseam along the seamline from the hem to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("BASTE the LEFT sideseam along the seamline from the hem to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the LEFT sideseam and press seam open.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)

                    Else

                        ' Any other zipper type marks the zipper on the LEFT side, stitches below
                        ' the mark, bastes above it and clips at the mark. It then sews the RIGHT
                        ' side straight through.
                        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                        AppendNumberedListItemHTML("Mark the location for the zipper on the LEFT sideseam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back along the sideseams matching marking symbols and hiplines.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the LEFT seamline from the hem to the zipper marking and back stitch at the zipper marking", sBodyText)
                        AppendNumberedListItemHTML("Baste the seam line from the zipper marking to the waistline.", sBodyText)
                        AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                        AppendNumberedListItemHTML("Press the LEFT sideseam open.", sBodyText)
                        AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline on the RIGHT sideseam.", sBodyText)
                        AppendNumberedListItemHTML("Apply desired seam finish to the RIGHT sideseam and press seam flat.", sBodyText)
                        EndNumberedListRowHTML(sBodyText)
                    End If

                ' For any closure value other than 7, both sideseams are sewn the same way from
                ' hem to waist.
                Case Else

                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at sideseams matching marking symbols and hiplines.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seamline from the hem to the waistline.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press sideseams.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

            End Select

            'Get the image name
            If udtStyleText.LStyle = "Yoked" Then
                ' Yoked skirts name the image from the yoke type. A draped yoke never reaches this
                ' line because of the early return above.
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & "Yoked" & udtStyleText.LYoke & "Sideseams.png"
            Else
                sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\SKIRTS\SIDE\" & sClosure & sStyle & "Sideseams.png"
            End If

            'Place the image 
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If

    End Sub

    ''' <summary>
    ''' Writes the side seam step for a skirt with a box pleat at the sideseams; SewSkirtSideseams
    ''' calls it in place of its own list. It does not check gbSmallPatterns itself. It ends by
    ''' placing two images side by side, the closure-prefixed SkirtSidePleat image and the fixed
    ''' SkirtSidePleatFinish image, each with an empty caption.
    ''' </summary>
    Friend Sub SewSideBoxPleat(ByRef sBodyText As String)

        'Box pleat on one or both sideseams of the skirt

        'Increment the step counter for the image name
        giStepCounter += 1

        sStepTitle = "Sew Skirt Side Seams"

        sStyle = GetGSSkirtName()

        ' The side closure abbreviation prefixes the first of the two images placed at the end, so
        ' the pleat illustration varies by closure.
        sClosure = GetGSLowerSideClosureAbbr()

        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' As in SewSkirtSideseams, closure value 7 is the only one with a zipper in the LEFT
        ' sideseam.
        Select Case udtStyle.LClosure
            Case 7
                ' ZipperType 2 puts off the LEFT pleat stitching until the zipper is in, and then
                ' stitches from the zipper down instead of from the top of the seamline.
                If udtSetting.ZipperType = 2 Then
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Clean finish the raw side edges of the pleats.", sBodyText)
                    AppendNumberedListItemHTML("Stitch the RIGHT sideseam from the top of the seamline down to the rectangle marking and pivot stitching along the top and side of the pleat, as shown.", sBodyText)
                    AppendNumberedListItemHTML("After the zipper has been inserted, stitch the LEFT sideseam from the zipper down to the rectangle marking and pivot stitching along the top and side of the pleat, as shown.", sBodyText)
                    AppendNumberedListItemHTML("Baste along the pleat foldline below the rectangle marking down to the hem.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finish and clip diagonally to the rectangle marking.", sBodyText)
                    AppendNumberedListItemHTML("Open out the garment and press the sideseams open above the rectangle marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the pleats to one side and remove the basting stitches.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)

                Else

                    ' Every other zipper type lands here, including 3, which SewSkirtSideseams
                    ' handles separately. The LEFT side is stitched to the rectangle mark and
                    ' basted above the zipper mark before the RIGHT side is sewn.
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Mark the location for the zipper on the LEFT sideseam. The zipper length must extend just past the fullest part of the lower body typically the hip depth.  Shorten the zipper, if necessary.", sBodyText)
                    AppendNumberedListItemHTML("Clean finish the raw side edges of the pleats.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back along the sideseams matching marking symbols and hiplines.", sBodyText)
                    AppendNumberedListItemHTML("Stitch the LEFT sideseam from the top of the seamline down to the rectangle marking and pivot stitching along the top and side of the pleat, as shown.", sBodyText)
                    AppendNumberedListItemHTML("Baste the LEFT seam line from the zipper marking to the top of the seamline.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching line at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish before inserting zipper.  Seam finish must allow the seam to be pressed open.", sBodyText)
                    AppendNumberedListItemHTML("Stitch the RIGHT sideseam from the top of the seamline down to the rectangle marking and pivot stitching along the top and side of the pleat, as shown.", sBodyText)
                    AppendNumberedListItemHTML("Baste along the pleat foldline below the rectangle marking down to the hem.", sBodyText)
                    AppendNumberedListItemHTML("Apply any desired seam finish and clip diagonally to the rectangle marking.", sBodyText)
                    AppendNumberedListItemHTML("Open out the garment and press the sideseams open above the rectangle marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the pleats to one side and remove the basting stitches.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                End If

            ' For any closure value other than 7, both sideseams get the same pleat instructions,
            ' and the pleats are matched when pinning.
            Case Else

                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Clean finish the raw side edges of the pleats.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back at sideseams matching marking symbols and hiplines and pleats.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the top of the seamline down to the rectangle marking and pivot stitching along the top and side of the pleat, as shown.", sBodyText)
                AppendNumberedListItemHTML("Baste along the pleat foldline below the rectangle marking down to the hem.", sBodyText)
                AppendNumberedListItemHTML("Apply any desired seam finish and clip diagonally to the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("Open out the garment and press the sideseams open above the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("Press the pleats to one side and remove the basting stitches.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

        End Select

        'Get the image name
        sImageName1 = udtImagePath.GuideSheets & "SEAMS\PLEATS\" & sClosure & "SkirtSidePleat.png"

        'Get the image name

        sImageName2 = udtImagePath.GuideSheets & "SEAMS\PLEATS\SkirtSidePleatFinish.png"
        'Place the image 
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

End Module
