''' <summary>
''' Builds guide-sheet HTML for the sewing steps of a garment collection. Each Friend Sub adds one
''' to the shared step counter and inserts an image divider. It then writes a step title and a
''' numbered list of instructions into the caller's body text, closes the list, and places one or
''' two images. Which instructions and images are used depends on the style name in
''' udtStyleText.UStyle. The module-level sImageName and sStepTitle are shared by every sub, and
''' each sub sets them before it uses them.
''' </summary>
Module modGSPMB08

    ''' <summary>
    ''' Shared by every sub in this module. A sub that sets it only inside a Select keeps the
    ''' previous call's value when no case matches, or Nothing if no earlier call set it.
    ''' </summary>
    Private sImageName As String
    Private sStepTitle As String
    ''' <summary>
    ''' Column span passed to every numbered-list row in this module, kept as a string because
    ''' CreateNumberedListRowHTML takes it as text.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the main seam step for the tunic and kaftan styles. The list of items and the image
    ''' depend on the style, and one seam-finish item is always added at the end. sBodyText is
    ''' passed ByRef so each HTML helper can append to the caller's text.
    ''' </summary>
    Friend Sub SewKameezTunic(ByRef sBodyText As String)
        sStepTitle = "Sew Seams"

        ' The counter goes up once per step, before any HTML for the step is written.
        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The list row is opened here and must be closed with EndNumberedListRowHTML before the
        ' image is placed.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' "Kameez Tunic" adds five items and kameez1.png, so its list has six entries counting the
        ' shared one below. "Kaftan 2" adds two items and Kaftan21.png, so its list has three. Any
        ' other style gets only the shared item and keeps the earlier sImageName.
        Select Case udtStyleText.UStyle

            Case "Kameez Tunic"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front and back side panels to the front and back matching the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Clip to the stitching line through the seam allowances at the filled circle markings.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together stitch the front and back sleeves to the front and back and the top of the side panels pivoting at the marking symbols.", sBodyText)
                AppendNumberedListItemHTML("Clip to the stitching line through the seam allowances at the filled circle markings.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\kameez1.png"

            Case "Kaftan 2"

                AppendNumberedListItemHTML("With RIGHT sides together, stitch the front sleeve to the front as shown.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the back sleeve to the back.", sBodyText)
                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Kaftan21.png"

        End Select

        ' Added after the Select, so it closes the list for every style, including styles that
        ' match no case.
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The image goes in after the list row is closed and takes an empty caption.
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the underarm and sideseam step with a fixed set of five items and a fixed image, and
    ''' does not branch on style.
    ''' </summary>
    Friend Sub SewKameezSideseamsTunic(ByRef sBodyText As String)
        sStepTitle = "Sew Sideseams"

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the front to the back along the sleeve underarm seam and sideseams pivoting at the underarm.", sBodyText)
        AppendNumberedListItemHTML("If the optional gusset has been included, stitch the underarm and sideseams up to the gusset.", sBodyText)
        AppendNumberedListItemHTML("Clip to the stitching line through the seam allowances.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)
        AppendNumberedListItemHTML("Clean finish sleeve hem.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Kameez2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the hemline and right-sideseam step. The two instructions are the same for both
    ''' kaftan styles, so the list is closed before the Select, and only the image depends on the
    ''' style.
    ''' </summary>
    Friend Sub SewKaftanAsymmetrical(ByRef sBodyText As String)
        sStepTitle = "Sew Hemline and Right Sideseam"

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Clean finish the curved hemline.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, topstitch along the right sideseam as shown.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A style other than these two leaves sImageName unchanged from the previous call.
        Select Case udtStyleText.UStyle

            Case "Kaftan Asymmetrical"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\KaftanAsymmetrical.png"

            Case "Kaftan One Shoulder"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\KaftanOneShoulder.png"

        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes a one-item closure step for the left shoulder. The image path is fixed and does not
    ''' depend on the style.
    ''' </summary>
    Friend Sub AttachClosure(ByRef sBodyText As String)
        sStepTitle = "Attach Closure"

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Attach buttons, snaps, Velcro or other desired closure to the left shoulder.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\SariOverlapped.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the dhoti pants step as ten instructions in sewing order, followed by two images
    ''' separated by a divider.
    ''' </summary>
    Friend Sub SewDhotiPants(ByRef sBodyText As String)
        sStepTitle = "Sew Dhoti Pants"

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The distance text comes from SetUnitTextPositions, which is given the two values "1" and
        ' "2.5" and returns text that is joined into the sentence.
        AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the circle markings on the pant inseam.", sBodyText)
        AppendNumberedListItemHTML("Clip to the reinforcement stitches at the circle marking.", sBodyText)
        AppendNumberedListItemHTML("Clean finish the inseam from the circle marking to the hemline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam on the waistband.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front and center back seams on the pants.", sBodyText)
        AppendNumberedListItemHTML("Clip the curves, apply any desired seam finishes, and press.", sBodyText)
        AppendNumberedListItemHTML("Open out the front and back pants and stitch two rows of basting stitches around the waistline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back and stitch the sideseams and inseam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lower seam of the waistband to the waistline of the pants pulling up the basting stitches to gather the waistline.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch the waistband in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Dhoti1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
        ' A second divider separates the two images of this step. No new title or list is written
        ' between them.
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Dhoti2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the main pants step for several styles. The title is built from the style name, so
    ''' "Harem Pants" gives "Sew Harem Pants". sCollection names the image folder, which lets other
    ''' collections with the same file names reuse this routine.
    ''' </summary>
    Friend Sub SewPMB08Pants(ByRef sBodyText As String, ByVal sCollection As String)
        sStepTitle = "Sew " & udtStyleText.UStyle

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, sew the center front and center back seams.", sBodyText)
        AppendNumberedListItemHTML("Clip curves as needed.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finishes and press seams.", sBodyText)
        ' "Slim Harem Pants" replaces the single sideseam-and-inseam item with a dart item and an
        ' inseam item, so its list has seven entries. Every other style has six.
        Select Case udtStyleText.UStyle

            Case "Slim Harem Pants"

                AppendNumberedListItemHTML("Stitch leg darts.", sBodyText)
                AppendNumberedListItemHTML("Open out pants and match and pin inseam and stitch.", sBodyText)

            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the sideseams and inseam.", sBodyText)

        End Select

        AppendNumberedListItemHTML("Clip curves as needed.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finishes and press seams.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The image is chosen by style. With sCollection "PMB08" and the style "Afghan Pants", the
        ' path is udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Afghan.png". A style not listed
        ' here, even one that reached Case Else above, keeps the earlier sImageName.
        Select Case udtStyleText.UStyle

            Case "Afghan Pants"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Afghan.png"

            ' Both styles share one image.
            Case "Churidaar Pants", "Leggings"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Churidaar.png"

            Case "Harem Pants"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Harem.png"

            Case "Patiala Pants"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Patiala.png"

            Case "Pegged Harem Pants"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\PeggedHarem.png"

            Case "Slim Harem Pants"

                sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\SlimHarem.png"

        End Select
        PlaceImageWithCaptionAboveHTML(sImageName, "")

    End Sub

    ''' <summary>
    ''' Writes the yoked pants step with a fixed nine-item list. It then places two images from the
    ''' sCollection folder, separated by a divider.
    ''' </summary>
    Friend Sub SewPMB08YokedPants(ByRef sBodyText As String, ByVal sCollection As String)
        sStepTitle = "Sew " & udtStyleText.UStyle

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, sew the center front and center back seams.", sBodyText)
        AppendNumberedListItemHTML("Clip curves as needed.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finishes and press seams.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch center back seam on waistband.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finishes and press seams.", sBodyText)
        AppendNumberedListItemHTML("Open out the front and back pants and stitch two rows of basting stitches around the waistline.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the back and stitch the sideseams and inseam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lower seam of the waistband to the waistline of the pants pulling up the basting stitches to gather the waistline.", sBodyText)
        AppendNumberedListItemHTML("Pin and stitch the waistband in place.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Unlike the list above, the image file names here are fixed. Only the folder changes with
        ' sCollection.
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Salwaar1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\" & sCollection & "\Salwaar2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

    ''' <summary>
    ''' Writes the tulip pants fold-and-baste step. The title comes from the style name, but the
    ''' images always come from the PMB08 folder, unlike the pants routines that take sCollection.
    ''' </summary>
    Friend Sub SewTulipPants(ByRef sBodyText As String)
        sStepTitle = "Sew " & udtStyleText.UStyle

        giStepCounter += 1
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Clean finish the outside edges on both pants sections.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the two sections together, and stitch the center front/center back seams.", sBodyText)
        AppendNumberedListItemHTML("Clip curves, apply any desired seam finishes and press.", sBodyText)
        ' The colour names in this text refer to the colours used in the Tulip images placed
        ' below.
        AppendNumberedListItemHTML("Open the pants out and fold the FRONT (shown in blue) section in toward the BACK (shown in green) section along the marked foldlines and press.", sBodyText)
        AppendNumberedListItemHTML("Fold the BACK sections over the FRONT along the marked foldlines and press.", sBodyText)
        AppendNumberedListItemHTML("Baste around the waistline to secure.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Tulip1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "COLLECTIONS\PMB08\Tulip2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, "")
    End Sub

End Module
