''' <summary>
''' Builds the closure steps of the guide sheet. Each Friend procedure appends its step to the
''' caller's sBodyText through the HTML helpers and bumps the shared giStepCounter once. A procedure
''' that hands off to another one exits before its own bump, so the step is counted by the delegate
''' alone.
''' </summary>
Module modGSClosures
    ''' <summary>
    ''' Image path scratch field shared by every procedure in this module. Each procedure assigns it
    ''' just before each image call, so no value is meant to carry over from one step to the next.
    ''' </summary>
    Private sImageName As String
    Private sImageName1 As String
    Private sImageName2 As String
    Private sStepTitle As String
    ''' <summary>
    ''' Only CleanFinishCenterPlacket assigns this, always to "Unfitted", and it is used there as a
    ''' folder name in the seam picture path.
    ''' </summary>
    Private sWaistFit As String
    ''' <summary>
    ''' Column span passed as text to every CreateNumberedListRowHTML call, so all instruction rows
    ''' share the same span.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Garment folder name for the centre placket picture. It keeps its value between calls, but
    ''' CleanFinishCenterPlacket reassigns it before every use.
    ''' </summary>
    Private sGarment As String = ""

    ''' <summary>
    ''' Buttons and buttonholes step. Men and Neutral put the buttonholes on the LEFT placket, and
    ''' every other gender value puts them on the RIGHT. The collar band item is added only for the
    ''' four collar styles listed below.
    ''' </summary>
    Friend Sub AttachButtons(ByRef sBodyText As String) 'AttachButtons9
        '*********************************************************************************************
        'Description:  This procedure creates the guidesheet for buttons for all
        '              garments except pants, hats, gloves, and vests.
        '
        'Parameters: sBodyText - text to place in the Guidesheet document
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date      Reason
        ' 01/09/09  New Code
        '*********************************************************************************************

        'Start Numbering of the Guidesheet Steps
        giStepCounter = giStepCounter + 1

        sStepTitle = "Buttons and Buttonholes"
        ' Every step writes its divider before its title, so each step starts on a divider.
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        InsertGSNoteHTML("Buttonhole placement should be marked on the center front of your pattern.  Buttonhole markings can be placed on your patterns in the Pattern Editor prior to printing.", sBodyText)

        'Insert the text.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Select Case udtStyle.Gender
            ' Neutral follows the men's layout here and in the picture choice below. Keep the two
            ' gender tests in step so the picture shows the same placket as the text.
            Case enumGender.Men, enumGender.Neutral
                AppendNumberedListItemHTML("Mark the buttonholes on the LEFT placket.", sBodyText)
                AppendNumberedListItemHTML("Mark the buttons on the RIGHT placket.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Mark the buttonholes on the RIGHT placket.", sBodyText)
                AppendNumberedListItemHTML("Mark the buttons on the LEFT placket.", sBodyText)
        End Select
        ' This item, the collar band item and the sewing item are the same for every gender; only
        ' the marking sides change.
        AppendNumberedListItemHTML("Make machine or hand worked buttonholes or apply snaps, as desired.", sBodyText)
        ' This band collar list differs from the list SewButtonPlacket uses to route to
        ' SewBandCollarsButtonPlacket. A style can get a band buttonhole item here without the
        ' band placket step there, and the other way round. Changing one list does not change the
        ' other.
        Select Case udtStyle.CollarStyle
            Case enumCollarStyle.RegularCollarBC, enumCollarStyle.MandarinBC, enumCollarStyle.MandarinTC, enumCollarStyle.WMandarinTC
                AppendNumberedListItemHTML("Make machine or hand worked buttonholes or attach snaps in collar band as desired.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Sew on the buttons or attach snaps.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The picture choice looks at garment type first, then gender, while the text above does
        ' not depend on garment type at all.
        Select Case giGarmentType
            Case enumPMType.gtSkirt, gtPMB06
                ' No separator is added between GuideSheets and the relative path.
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonHolesSkirts.png"
            Case Else
                If udtStyle.Gender = enumGender.Men Or udtStyle.Gender = enumGender.Neutral Then
                    sImageName = udtImagePath.GuideSheets + "\CLOSURES\ButtonholesMen.png"
                Else
                    ' The file name is built from the WaistFit text, so a WaistFit of X is looked
                    ' up as ButtonHolesX.png. Every WaistFit value that can reach here needs a
                    ' matching picture file.
                    sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonHoles" & udtStyleText.WaistFit & ".png"
                End If
        End Select

        'Add the image.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Button placket step. Hidden closures and the five band collar styles below are handed off
    ''' before giStepCounter is bumped, so the delegate bumps it itself and the step is counted
    ''' once.
    ''' </summary>
    Friend Sub SewButtonPlacket(ByRef sBodyText As String) 'SewButtonPlacket1, SewBandCollarsButtonPlacket1
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the button placket.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date       Reason
        ' 01/09/09   Add skipped buttonhole instructions
        ' 04/05/09   Rewrite for UI V4
        ' 05/15/09   Add instructions for JS18
        ' 11/30/09   Roll double layer instructions into skipped buttonholes
        '            Modify instructions for the single layer version
        '            Add instructions for PMBC18
        ' 07/30/11   Change Placket Lengthen to KcalNP + AP At CF
        '********************************************************************************************************

        If udtStyle.UClosure = enumClosures.Hidden Then
            ' Hidden closures are checked before collar style. A hidden closure with a band collar
            ' therefore still gets the hidden placket instructions and never the band collar
            ' version.
            SewHiddenPlacket(sBodyText)
            Exit Sub
        End If

        Select Case udtStyle.CollarStyle
            ' These five collar styles use the band collar version, which has no neckline
            ' stitching item, no neckline picture and no crotch picture branch.
            Case enumCollarStyle.RegularCollarTC, enumCollarStyle.MandarinBC, enumCollarStyle.WMandarinBC, enumCollarStyle.WMandarinTC, enumCollarStyle.Keyhole_CC
                SewBandCollarsButtonPlacket(sBodyText)
                Exit Sub
        End Select

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        Select Case udtStyle.UClosure
            ' Only skipped buttons and double thick closures get the centre line note. A plain
            ' button closure gets only the hem caution.
            Case enumClosures.SkippedButtons, enumClosures.DoubleThick
                InsertGSNoteHTML("Buttonhole placement should be marked on the center line of the pattern.", sBodyText)
        End Select
        ' The hem stays open because the items below fold it up and tuck its side inside the
        ' placket.
        InsertGSNoteHTML("DO NOT stitch the hem until the garment has been completed.", sBodyText)

        'Insert the instructions
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the plackets along the foldlines on the WRONG side of the fabric, as shown.", sBodyText)
        ' The items follow sewing order: press the allowance, fold back and stitch the neckline
        ' and hem edge, trim, turn and press, then hem and topstitch.
        AppendNumberedListItemHTML("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        'Show the button placket sew in

        AppendNumberedListItemHTML("With RIGHT sides together, fold the placket back along the foldine and stitch the neckline along the seamline.", sBodyText)

        AppendNumberedListItemHTML("Stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim seams carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendNumberedListItemHTML("Press the placket to the inside of the garment over the interfacing along the foldline.", sBodyText)
        AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the placket.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the folded edge to secure the placket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'Insert the pictures
        sImageName = udtImagePath.GuideSheets + "CLOSURES\ButtonPlacket.png"
        ' Picture order is the placket, then the neckline, then the hem finish, with a divider
        ' before each after the first.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketNeckline.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        'Show how the hem is finished
        If giGarmentType = enumPMType.gtClassicPants Or udtStyleText.UStyle = "Bodysuit" _
            Or udtStyleText.UStyle = "Combination" Or udtStyleText.UStyle = "Jumpsuit" _
            Or udtStyleText.UStyle = "Playsuit" Then
            ' Classic pants and the one-piece styles named here get the crotch picture instead of
            ' a hem picture. The style names are compared as exact text, so a change in UStyle
            ' spelling or spacing sends the garment to the hem branch.
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketCrotch.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            ' gbGSIsSeamHem picks the seamed hem picture over the folded hem one. It is only read
            ' here.
            If gbGSIsSeamHem Then
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
            Else
                sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
            End If

            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Band collar placket step. The text matches SewButtonPlacket except that the neckline
    ''' stitching item and the neckline picture are left out and there is no crotch picture branch.
    ''' </summary>
    Friend Sub SewBandCollarsButtonPlacket(ByRef sBodyText As String) 'SewBandCollarsButtonPlacket1
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the button placket.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date       Reason
        ' 06/21/13   SPR 974 - Change the pictures to eliminate the overlap.
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        If giGarmentType <> enumPMType.gtNightgown Then
            ' The note appears only for a Button closure with CollarBand False and a CollarStyle
            ' value below 1. Nightgowns never get it. And does not short-circuit in VB, so all
            ' three parts are always evaluated, but they are plain field reads.
            If udtStyle.UClosure = enumClosures.Button And udtStyle.CollarBand = False And udtStyle.CollarStyle < 1 Then
                InsertGSNoteHTML("No collar band has been selected.  Neckline facings CANNOT be sewn to a neckline with the button placket.  Clean finish or apply bias binding or decorative serging to finish the neckline seam.", sBodyText)
            End If
        End If
        InsertGSNoteHTML("DO NOT stitch the hem until the garment has been completed.", sBodyText)

        'Insert the instructions
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the plackets along the foldlines on the WRONG side of the fabric, as shown.", sBodyText)
        AppendNumberedListItemHTML("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        'Show the button placket sew in
        AppendNumberedListItemHTML("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim seams carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendNumberedListItemHTML("Press the placket to the inside of the garment over the interfacing along the foldline.", sBodyText)
        AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the placket.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the folded edge to secure the placket.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'Add the image.
        sImageName = udtImagePath.GuideSheets + "CLOSURES\ButtonPlacket.png"
        ' The placket picture is followed directly by the hem finish picture, because this version
        ' has no neckline picture.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        'Show how the hem is finished
        If gbGSIsSeamHem Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        Else
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If

    End Sub

    Friend Sub SewHiddenPlacket(ByRef sBodyText As String) 'SewHiddenPlacket1
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the hidden button placket.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date     Reason
        ' 04/05/08 Add feature to print images to GS
        ' 07/30/11 Change PressToEnd to KcalFL
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Placket"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write required notes and cautions
        InsertGSNoteHTML("Buttonhole placement should be marked on the center front of your pattern.  Buttonhole markings can be placed on your patterns in the Pattern Editor prior to printing.", sBodyText)
        ' Unlike the other placket steps this one has no neckline stitching item, so the neckline
        ' is left for the collar or binding named in the note.
        InsertGSNoteHTML("The neckline edge should be finished with either a collar, bias binding or other decorative finish.", sBodyText)

        'Sew Right Front
        InsertStepLabelHTML("Sew Right Front", sBodyText)

        'Next the writer writes the portion that will tell about how to construct the buttonhole placket (the right placket):
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("With the RIGHT side of fabric FACE DOWN, mark the button and buttonhole markings as shown.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the RIGHT pattern buttonhole placket from line 2 to the edge ", sBodyText)

        'Show the button placket sew in
        AppendNumberedListItemHTML("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendNumberedListItemHTML("On the RIGHT pattern only, press the placket to the inside on line 3 of the garment over the interfacing.", sBodyText)            'PressToEnd
        AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the placket.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the folded edge to secure the placket.", sBodyText)

        AppendNumberedListItemHTML("Make machine or hand worked buttonholes as desired.", sBodyText)
        Select Case udtStyle.CollarStyle
            ' Same band collar list as in AttachButtons.
            Case enumCollarStyle.RegularCollarBC, enumCollarStyle.MandarinBC, enumCollarStyle.MandarinTC, enumCollarStyle.WMandarinTC
                AppendNumberedListItemHTML("Make machine or hand worked buttonholes in collar band as desired.", sBodyText)
        End Select

        AppendNumberedListItemHTML("On the RIGHT pattern only, fold under along line 1 and then fold back along line 2 to create the placket.", sBodyText)
        AppendNumberedListItemHTML("Topstitch the placket along the folded edge to complete the buttonhole side.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'Sew Left Front
        InsertStepLabelHTML("Sew Left Front", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("On the LEFT pattern only, trim along line 4 and remove that section.", sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the  LEFT pattern button placket as shown.", sBodyText)

        'Show the button placket sew in
        AppendNumberedListItemHTML("With WRONG sides together, fold the placket seam allowance along the front seam line and press.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, fold the placket back along the foldine and stitch the lower edge of the placket along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendNumberedListItemHTML("On the LEFT pattern, press the placket to the inside of the garment over the interfacing along along line 1.", sBodyText)     'PressToEnd
        AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the placket.", sBodyText)
        AppendNumberedListItemHTML("Topstitch close to the folded edge to secure the placket.", sBodyText)
        ' The hem caution appears here as a numbered item, while the other placket steps give it
        ' as a note.
        AppendNumberedListItemHTML("DO NOT stitch the hem until the garment has been completed.", sBodyText)
        AppendNumberedListItemHTML("Sew on the buttons.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the pictures
        sImageName = udtImagePath.GuideSheets + "CLOSURES\HiddenPlacket1.png"
        ' The two hidden placket pictures come first, followed by the same seam or hem finish
        ' picture as in the other placket steps.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()
        sImageName = udtImagePath.GuideSheets + "CLOSURES\HiddenPlacket2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        InsertImageDivider()

        'Show how the hem is finished
        If gbGSIsSeamHem Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketSeam.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        Else
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonPlacketHem.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Gusset step. Skirts, gtPMB06 and pants use the waistline wording and the seam picture; every
    ''' other garment uses the neckline wording and picture.
    ''' </summary>
    Friend Sub SewNeckGusset(ByRef sBodyText As String) 'SewNeckGusset10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the triangluar gusset opening at the
        '              neckline of the women's built in bra top pattern PMB28W.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date     Reason
        ' 04/05/09 Rewrite for UI V4
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew Gusset"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Insert the text.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Clean finish top of gusset or attach bias binding.", sBodyText)

        Select Case giGarmentType
            Case enumPMType.gtSkirt, gtPMB06, enumPMType.gtPants
                AppendNumberedListItemHTML("With RIGHT sides together, pin the each side of the gusset to the opening above the gusset marking matching the top of the gusset to the seam line of the waistline.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("With RIGHT sides together, pin the each side of the gusset to the opening above the gusset marking matching the top of the gusset to the seam line of the neckline.", sBodyText)
        End Select

        AppendNumberedListItemHTML("Stitch each side of the gusset from the top of the gusset to the gusset marking and back stitch to secure.", sBodyText)
        AppendNumberedListItemHTML("Attach a button, snaps, or velcro as desired.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the image.
        Select Case giGarmentType
            ' Same garment list as the text choice above. Keep both lists in step so the text and
            ' the picture agree.
            Case enumPMType.gtSkirt, gtPMB06, enumPMType.gtPants
                sImageName = udtImagePath.GuideSheets & "CLOSURES\GussetSeam.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "CLOSURES\GussetNeck.png"
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Centre placket step. The seam is closed from the hem up to the marking and both edges above
    ''' the marking are clean finished. Two pictures are placed side by side: the centre seam
    ''' picture for the garment and the placket picture for the style.
    ''' </summary>
    Friend Sub CleanFinishCenterPlacket(ByRef sBodyText As String) 'CleanFinishCenterPlacket10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the zipper facing.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date      Reason
        ' 01/09/09  Add better skipped button placket instructions
        ' 01/20/09  Change zipper insertion instructions to move from
        '           the bottom to the top I.E. after inserting the zipper
        '           on the LOL bodysuit, there is no seam to stitch below
        '           the zipper;  this issue was causing a big ugly hole in
        '           the bodysuit pattern
        ' 02/23/09  Correct Placket for Vest patterns
        ' 02/23/09  Refix Vest patterns
        ' 04/05/09  Rewrite for UI V4
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        ' 11/24/13  SPR XXX - change from single layer to double layer built off maleline
        '********************************************************************************************************
        Dim sGarmentStyle As String
        ' sWaistLine is a folder level in the seam picture path. It stays empty except for a
        ' nightgown Bodysuit.
        Dim sWaistLine As String = ""

        Select Case udtStyleText.UStyle
            ' These styles use their own name as the picture suffix. Bib Top uses the Straight
            ' pictures, and every other style uses the Classic ones.
            Case "Bandeau", "Halter", "Strapless", "Strapped", "Sundress", "Tie Top", "Raglan", "Dolman"
                sGarmentStyle = Replace(udtStyleText.UStyle, " ", String.Empty)
            Case "Bib Top"
                sGarmentStyle = "Straight"
            Case Else
                sGarmentStyle = "Classic"
        End Select

        'Determine whether or not there is a waistline style to be used.
        sWaistFit = "Unfitted"

        'Set the path for the picture for the appropriate garment type
        sGarment = GetGSSideseamsGarmentType()
        ' A nightgown Bodysuit borrows the Jumpsuit seam pictures from the NoWaistline folder. For
        ' every other garment, sGarment comes from GetGSSideseamsGarmentType and the waistline
        ' folder stays empty.
        If giGarmentType = enumPMType.gtNightgown And udtStyleText.UStyle = "Bodysuit" Then
            sGarment = "Jumpsuit"
            sWaistLine = "NoWaistline"
        End If

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Sew Placket"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Insert the text.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, stitch the seam from the hemline to the marking.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance just to the stitching at the marking.", sBodyText)
        AppendNumberedListItemHTML("Apply desired seam finish.  Seam finish must allow the seam to be pressed open.  Press the seam open.", sBodyText)
        AppendNumberedListItemHTML("Clean finish both sides of the the seam above the marking.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        'Next, we insert the pictures at the bottom of the page
        sImageName1 = udtImagePath.GuideSheets & "SEAMS\CENTERS\" & sGarment & "\" & sWaistLine & "\" & sWaistFit & "\ZIP\" & "CP" & sGarmentStyle & "CB.png"
        ' The first picture path above joins garment, waistline and fit as folders. For example, a
        ' nightgown Bodysuit in the Classic style gives
        ' SEAMS\CENTERS\Jumpsuit\NoWaistline\Unfitted\ZIP\CPClassicCB.png. When sWaistLine is
        ' empty the path holds an empty folder segment, as in ...\<garment>\\Unfitted\ZIP\....
        ' This second picture depends only on the style, e.g. CLOSURES\CPClassic.png.
        sImageName2 = udtImagePath.GuideSheets & "CLOSURES\CP" & sGarmentStyle & ".png"
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, String.Empty, String.Empty)

    End Sub

    ''' <summary>
    ''' Skirt button front step. The facing is stitched at the hemline, trimmed and turned, and the
    ''' hem is tucked inside it before both are stitched. No buttonhole items are added here.
    ''' </summary>
    Friend Sub SkirtButtonFront(ByRef sBodyText As String) 'SkirtButtonFront8
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the skirt button front.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date     Reason
        ' 04/05/09 Rewrite for UI V4
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Front"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Insert the text for Front Facing and Hemming.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, fold the facing back along the foldine and stitch the lower edge of the facing along the hemline.", sBodyText)
        AppendNumberedListItemHTML("Trim carefully just to the pressed raw edge, as shown.", sBodyText)
        AppendNumberedListItemHTML("Turn the facing to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Fold up the hem along the hemline and tuck the side of the hem inside the center front facing.", sBodyText)
        AppendNumberedListItemHTML("Stitch the hem to secure.", sBodyText)
        AppendNumberedListItemHTML("Stitch the center front facing to secure.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the image.
        sImageName = udtImagePath.GuideSheets + "\CLOSURES\ButtonFront.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Dispatcher for the zipper step. The vest styles always get the separating zipper, whatever
    ''' ZipperType says. For a separating zipper, a lined garment gets the lining version instead. A
    ''' ZipperType outside the four cases adds no step and does not bump giStepCounter.
    ''' </summary>
    Friend Sub InsertZippers(ByRef sBodyText As String) 'InsertZippers10, SewZipper10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for inserting the zipper.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 05/15/09  Add instructions for JS18
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        '********************************************************************************************************

        Select Case udtStyleText.UStyle
            ' Style names are matched as exact text, including spaces.
            Case "Classic Vest", "Formal Vest", "Pinafore Vest"
                InsertSeparatingZipper(sBodyText)
                Exit Sub
        End Select

        'Determine which kind of zipper to insert
        Select Case udtSetting.ZipperType
            Case enumZipper.Centered
                InsertCenteredZipper(sBodyText)
            Case enumZipper.Invisible
                InsertInvisibleZipper(sBodyText)
            Case enumZipper.Lapped
                InsertLappedZipper(sBodyText)
            Case enumZipper.Separating
                ' Only the separating zipper branches on lining here. The centered and lapped
                ' steps add their own lining items, and the invisible step has none.
                If (udtStyle.Lining = enumLining.lined) Then
                    SewFrontZipperForLining(sBodyText)
                Else
                    InsertSeparatingZipper(sBodyText)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Centered zipper step. The two lining items are added only when the garment is lined, and
    ''' they always close the list.
    ''' </summary>
    Friend Sub InsertCenteredZipper(ByRef sBodyText As String) 'InsertCenteredZipper10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for inserting the centered zipper.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 04/04/08  Add feature to print images to GS
        ' 03/07/09  SPR 973 - Finanlized Centered Zipper text
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        ' 11/18/13  SPR XXXX - correct text
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Centered Zipper"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write necessary notes and cautions
        InsertGSNoteHTML("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        'Next the writer writes the portion that will tell about setting in the zipper
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Center the teeth or coil of the zipper over the seamline.", sBodyText)
        AppendNumberedListItemHTML("Place the zipper stop over the backstitching at the bottom of the zipper opening and pin the zipper in place.", sBodyText)
        AppendNumberedListItemHTML("Attach the zipper foot to the sewing machine.", sBodyText)
        AppendNumberedListItemHTML("On the WRONG side of the garment, stitch around the zipper starting from the top right side following the cording line in the zipper tape.", sBodyText)
        AppendNumberedListItemHTML("From the right side of the garment, carefully remove the basting thread.", sBodyText)

        If udtStyle.Lining = enumLining.lined Then
            AppendNumberedListItemHTML("After inserting the lining, turn under the raw edges for the zipper opening and press.", sBodyText)
            AppendNumberedListItemHTML("Slip stitch the lining around the zipper to secure it.", sBodyText)
        End If

        ' The picture is placed after the list row is closed.
        EndNumberedListRowHTML(sBodyText)

        'Insert the picture of the Centered zipper
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperCentered.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Invisible zipper step. The zipper location sets both the title and the seam named in the
    ''' text. Lower body garments read LClosure; all other garments read UClosure, then BClosure (a
    ''' separate enum) for the back.
    ''' </summary>
    Friend Sub InsertInvisibleZipper(ByRef sBodyText As String) 'InsertInvisibleZipper10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for inserting the invisible zipper.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 04/04/08  Add feature to print images to GS
        ' 02/12/09  Rewrite to give better directions for inserting the zipper.
        ' 04/05/09  Rewrite for UI V4
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        ' 11/18/13  SPR XXX - correct text
        ' 07/30/11  Correct the location of the tack stitching on the invisible
        '           zipper
        '********************************************************************************************************

        Dim sZipLoc As String = ""

        'Determine where the zipper should be installed.
        'Determine which garment type was set.
        Select Case giGarmentType
            Case enumPMType.gtPants, enumPMType.gtClassicPants, enumPMType.gtSkirt, gtPMB06
                If udtStyle.LClosure = enumClosures.Centered Then
                    'Sew the zipper opening using an invisible zipper in the center front seam.
                    sZipLoc = "center front"

                    sStepTitle = "Invisible Zipper in Center Front Seam"
                ElseIf udtStyle.LClosure = enumClosures.Lateral Then
                    'Sew the zipper opening using an invisible zipper in the left sideseam.
                    sZipLoc = "LEFT sideseam"

                    sStepTitle = "Invisible Zipper in LEFT Sideseam"
                ElseIf udtStyle.LClosure = enumClosures.Back Then
                    'Sew the zipper opening using an invisible zipper in the center back seam.
                    sZipLoc = "center back"

                    sStepTitle = "Invisible Zipper in Center Back Seam"
                End If

            Case Else
                ' The tests run Centered, then Lateral, then back. A garment whose UClosure is
                ' Centered or Lateral never reaches the BClosure test, so the back seam is chosen
                ' only when UClosure is neither of those.
                If udtStyle.UClosure = enumClosures.Centered Then
                    'Sew the zipper opening using an invisible zipper in the center front seam.
                    sZipLoc = "center front"

                    sStepTitle = "Invisible Zipper in Center Front Seam"
                ElseIf udtStyle.UClosure = enumClosures.Lateral Then
                    'Sew the zipper opening using an invisible zipper in the left sideseam.
                    sZipLoc = "LEFT sideseam"

                    sStepTitle = "Invisible Zipper in LEFT Sideseam"
                ElseIf udtStyle.BClosure = enumBClosure.Centered Then
                    'Sew the zipper opening using an invisible zipper in the center back seam.
                    sZipLoc = "center back"

                    sStepTitle = "Invisible Zipper in Center Back Seam"
                End If
        End Select

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        'Show how much to shorten the zipper, show placing the zipper in the opening and then the directions for inserting the zipper.
        'Set the text for inserting the zipper.
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        InsertStepLabelHTML("Prepare the Zipper", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Prepare the zipper for inserting
        AppendNumberedListItemHTML("Install the invisible zipper foot onto your machine.", sBodyText)
        AppendNumberedListItemHTML("Line up the center marking of the hole in the zipper foot with the sewing machine needle.", sBodyText)
        ' sZipLoc is inserted into the text as it stands. When none of the closure branches above
        ' matched, it is empty and the sentence has no seam name.
        AppendNumberedListItemHTML("Finish the raw edges of the " & sZipLoc & " zipper seam separately.", sBodyText)
        AppendNumberedListItemHTML("Position the zipper inbetween the seam raw edges.  Using tailor's chalk, mark several locations along the zipper.", sBodyText)
        AppendNumberedListItemHTML("Unzip the zipper and from the WRONG side, iron the zipper coil flat.  Use a low heat setting so as not to melt the zipper.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        'Set the instructions for sewing in the zipper with the special invisible zipper presser foot.
        InsertStepLabelHTML("Stitch the Zipper", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Pin the RIGHT side of the zipper to the RIGHT side of the fabric.  The back side of the zipper will be facing you.", sBodyText)
        ' The two strings are the inch and centimetre forms of one distance (3/4 in is about 1.9
        ' cm, written as 2). Both forms go to SetUnitTextPositions, so change them together.
        AppendNumberedListItemHTML("The coil should be placed along the stitching line with the top stop " & SetUnitTextPositions("3/4", "2") & " below the fabric cut edge.", sBodyText)
        AppendNumberedListItemHTML("Stitch with the RIGHT groove of the zipper foot over the coil until the zipper foot touches the zipper slider and back stitch.", sBodyText)
        AppendNumberedListItemHTML("Pin the RIGHT side of the other side of the zipper to the RIGHT side of the fabric.  The back side of the zipper will be facing you.", sBodyText)
        AppendNumberedListItemHTML("The coil should be placed along the stitching line with the top stop " & SetUnitTextPositions("3/4", "2") & " below the fabric cut edge.", sBodyText)
        AppendNumberedListItemHTML("Stitch with the LEFT grove of the zipper foot over the coil until the zipper foot touches the zipper slider and back stitch.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Finish the Zipper", sBodyText)
        'Finish the zipper
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Close the zipper.", sBodyText)
        AppendNumberedListItemHTML("Slide the zipper foot to the LEFT such that the needle goes through the outer notch on the zipper foot.", sBodyText)
        AppendNumberedListItemHTML("Pull the bottom of the zipper tape out of the way.", sBodyText)
        ' The inch and centimetre forms again; edit each pair together.
        AppendNumberedListItemHTML("Lower the needle by hand about " & SetUnitTextPositions("1/8", "0.25") & " to the LEFT of the last stitch.", sBodyText)
        AppendNumberedListItemHTML("Lower the foot and stitch for about " & SetUnitTextPositions("2", "5") & " and back stitch.", sBodyText)

        'Stitch the crotch curve
        Select Case giGarmentType
            ' In both the pants branch and Case Else the picture calls come before
            ' EndNumberedListRowHTML. The other zipper steps place their pictures after the list
            ' row is closed.
            Case enumPMType.gtClassicPants, enumPMType.gtPants
                'This code is meant to print Style 5 Front Closures for PMB15
                Select Case udtStyle.LClosure
                    ' Centered and Back differ only in front or back crotch wording and in the CF
                    ' or CB picture. Keep the two branches parallel.
                    Case enumClosures.Centered
                        AppendNumberedListItemHTML("Change to a regular presser foot and stitch the front crotch curve below the zipper tape.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the front crotch curve to the zipper and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)

                        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperInvisiblePants.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                        InsertImageDivider()

                        ' A drawstring waist uses the Yoked picture; every other waist style uses
                        ' the Classic one.
                        If udtStyle.LWaist = enumDesignStyle.Drawstring Then
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVYokedCF.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVClassicCF.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If

                    Case enumClosures.Back
                        AppendNumberedListItemHTML("Change to a regular presser foot and stitch the back crotch curve below the zipper tape.", sBodyText)
                        AppendNumberedListItemHTML("Stitch reinforcement stitches along the back crotch curve to the zipper and trim and clip the crotch curve.", sBodyText)
                        AppendNumberedListItemHTML("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)

                        sImageName = udtImagePath.GuideSheets + "CLOSURES\ZipperInvisiblePants.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

                        InsertImageDivider()

                        If udtStyle.LWaist = enumDesignStyle.Drawstring Then
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVYokedCB.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        Else
                            sImageName = udtImagePath.GuideSheets & "SEAMS\LOWER\PANTS\CENTERS\INVClassicCb.png"
                            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                        End If

                    ' A side seam zipper on pants gets no crotch items and uses the general
                    ' invisible zipper picture. An LClosure other than Centered, Back or Lateral
                    ' adds no closing items and no picture.
                    Case enumClosures.Lateral
                        AppendNumberedListItemHTML("Change to a regular presser foot and stitch the remainder of the side seam.", sBodyText)
                        AppendNumberedListItemHTML("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)

                        sImageName = udtImagePath.GuideSheets + "CLOSURES\ZipperInvisible.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select

            Case Else
                AppendNumberedListItemHTML("Change to a regular presser foot and stitch the remainder of the " & sZipLoc & " seam.", sBodyText)
                AppendNumberedListItemHTML("Tack the bottom of the zipper tape to the seam allowance only on each side.", sBodyText)

                sImageName = udtImagePath.GuideSheets + "CLOSURES\ZipperInvisible.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

        EndNumberedListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Lapped zipper step. The left allowance takes the zipper and forms the fold, and the right
    ''' side is basted and topstitched 1/2 in (1.25 cm) from the seam line. Lining items are added
    ''' only for lined garments.
    ''' </summary>
    Friend Sub InsertLappedZipper(ByRef sBodyText As String) 'InsertLappedZipper10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for inserting the lapped zipper.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        'Set the text for the title of the zipper insertion.
        sStepTitle = "Lapped Zipper"
        InsertImageDivider()

        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        'Finally, we insert the text on how to actually insert the zipper
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Attach the zipper foot to the sewing machine.", sBodyText)

        ' The left allowance is opened to a single layer first, so the zipper is stitched to it
        ' alone before the fold is formed.
        AppendNumberedListItemHTML("From the WRONG side, fold the garment back and extend the left seam allowance so it is a single layer.", sBodyText)

        'Place the zipper along the extended seam line and stitch in place.
        AppendNumberedListItemHTML("Place the zipper face down with the coil along the seam line and stitch the zipper to the left seam allowance along the stitching guide on the zipper tape from the bottom of the zipper tape to the top.", sBodyText)

        'Now turn the zipper face up to form a fold and stitch in place.
        AppendNumberedListItemHTML("Turn the zipper face up forming a fold in the left seam allowance.  Bring the fold close to the zipper coil and then stitch close to the fold through all thicknesses from the bottom of the zipper tape to the top.", sBodyText)

        'Stitch the seam below the zipper to close the seam
        AppendNumberedListItemHTML("Open the seam out flat and baste across the bottom of the zipper and along the right seam allowance " & SetUnitTextPositions("1/2", "1.25") & " from the seam line.", sBodyText)
        AppendNumberedListItemHTML("On the right side, top stitch or hand stitch next to the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("From the right side of the garment, carefully remove the basting threads.", sBodyText)

        If udtStyle.Lining = enumLining.lined Then
            AppendNumberedListItemHTML("After inserting the lining, turn under the raw edges for the zipper opening and press.", sBodyText)
            AppendNumberedListItemHTML("Slip stitch the lining around the zipper to secure it.", sBodyText)
        End If

        EndNumberedListRowHTML(sBodyText)

        'Insert the Lapped Zipper image.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperLapped.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Separating zipper step for unlined garments and for the vest styles. The teeth point toward
    ''' the centre and the zipper lies against the WRONG side.
    ''' </summary>
    Friend Sub InsertSeparatingZipper(ByRef sBodyText As String) 'InsertSeparatingZipper10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for inserting the separating zipper.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Separating Zipper"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Finally, we insert the text on how to actually insert the zipper
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Finish the raw edges of the zipper seam before inserting the zipper.", sBodyText)
        AppendNumberedListItemHTML("Press each seam allowance of the zipper seam to the inside.", sBodyText)
        AppendNumberedListItemHTML("Separate the zipper into right and left halves.", sBodyText)
        AppendNumberedListItemHTML("Pin each zipper half along the center front seam line with the zipper teeth pointing toward the center.  Place the RIGHT side of the zipper against the WRONG side of the garment.", sBodyText)
        AppendNumberedListItemHTML("Attach the zipper foot to the sewing machine.", sBodyText)
        AppendNumberedListItemHTML("Stitch along each side of the zipper.  Back stitch at the top and bottom of the zipper tape.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the image.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperSeparating.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Separating zipper step for lined garments. Unlike the unlined version, the zipper goes RIGHT
    ''' side to RIGHT side with the teeth toward the side seam, and it is back stitched at the
    ''' bottom only.
    ''' </summary>
    Friend Sub SewFrontZipperForLining(ByRef sBodyText As String) 'SewFrontZipperForLining10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the front zipper for lining for garments
        '              with a hem facing.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date      Reason
        ' 01/19/09  Remove the reference to reverse the bias so the zipper fits inside the
        '           regular UI v3 pants, skirts, etc.
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        '********************************************************************************************************

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Separating Front Zipper"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Finally, we insert the text on how to actually insert the zipper
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Separate the zipper into right and left halves.", sBodyText)
        AppendNumberedListItemHTML("Pin each zipper half along the center seam line with the zipper teeth pointing toward the sideseam.  Place the RIGHT side of the zipper against the RIGHT side of the garment.", sBodyText)
        AppendNumberedListItemHTML("Attach the zipper foot to the sewing machine.", sBodyText)
        AppendNumberedListItemHTML("Stitch along each side of the zipper only.  Back stitch at the bottom of the zipper tape.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the image.
        sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperSeparatingLining.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Cut-on zipper fly step. Pants are handed to SewPantsZipperFlyCutOn before the counter is
    ''' bumped, and every other garment gets the skirt wording and skirt pictures. The text is
    ''' always added, but the pictures only when gbPrintImages is True.
    ''' </summary>
    Friend Sub SewZipperFlyCutOn(ByRef sBodyText As String) 'SewPantsZipperFlyCutOn, SewZipperFlyCutOn
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the cut-on zipper fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date      Reason
        ' 05/25/09 *  SPR 984 - Provide instructions for cut-on fly zipper the SAME
        '             as instructions for the fly sewn-on fly zipper.
        ' 06/25/13 SPR 997 - Change the picture display size from 65% to
        '          100% to show the detail.
        '********************************************************************************************************

        'Call the appropriate routine depending upon the garment selected.
        Select Case giGarmentType
            Case enumPMType.gtPants, enumPMType.gtClassicPants
                SewPantsZipperFlyCutOn(sBodyText)
                Exit Sub
        End Select

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Zipper Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("Choose a zipper that is slightly longer than the length of the zipper seam.  It is easier to insert the zipper if the top of the zipper extends above the waistline and is cut off after insertion.", sBodyText)


        ' The text is written for a fly on the right of centre front. No branch produces the
        ' mirrored text; the reader is told to reverse it.
        InsertGSNoteHTML("These instructions show the fly on the right side of the center front seam.  Reverse the instructions if you wish to sew the fly on the left side of the center front seam.", sBodyText)


        'Next, the writer writes the portion that will tell about setting in the zipper
        InsertStepLabelHTML("Sew the Center Front Seam", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("Apply stabilizer with the non-stretch direction going up and down to the cut-on fly sections.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finishes to the curved fly edges and center front seams prior to inserting the zipper.", sBodyText)

        ' The seam is stitched below the marking and only basted above it. The basting comes out
        ' in the last item, after both fly sides hold the zipper.
        AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together at the center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)

        AppendNumberedListItemHTML("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)

        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Zipper to Fly Extensions", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Open the LEFT fly out folding the RIGHT fly and both fronts to the side of the LEFT fly to sew through a single layer.", sBodyText)

        ' Inch and centimetre forms of the stop offset. The 1 1/4 and 3.2 pair below follows the
        ' same pattern.
        AppendNumberedListItemHTML("Place the closed zipper face down over the LEFT fly with the bottom tab stop about " & SetUnitTextPositions("1/4", "0.6") & " above the circle marking and the RIGHT side of the zipper tape lined up along the basted seamline, as shown.", sBodyText)

        AppendNumberedListItemHTML("Pin the zipper tape to the LEFT fly along the LEFT side of the zipper tape.", sBodyText)

        AppendNumberedListItemHTML("Attach the zipper foot to your machine.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the bottom of the zipper tape to the top of the zipper tape along the pulled thread line of the LEFT side of the zipper tape removing the pins as you go.  Back stitch at the top and bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Fold the zipper back the along the stitching line and top stitch on the right side near the folded edge stitching from the top of the zipper to the bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Open the RIGHT fly out folding the LEFT fly and both front to the side of the RIGHT fly to sew though a single layer.", sBodyText)

        AppendNumberedListItemHTML("Pin the RIGHT side of the zipper tape along the RIGHT fly making certain to just lay the zipper tape flat.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the top of the zipper tape to the bottom of the zipper tape along the pulled thread line of the RIGHT side of the zipper tape removing the pins as you stitch.  Back stitch at the top and bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Open out the skirt fronts placing the zipper underneath on the table.", sBodyText)

        AppendNumberedListItemHTML("Place a pin just below the bottom zipper stop.", sBodyText)

        AppendNumberedListItemHTML("On the outside of the garment, mark " & SetUnitTextPositions("1 1/4", "3.2") & " to the LEFT of the center front seam going below the pin.", sBodyText)

        AppendNumberedListItemHTML("Pin the zipper tape to the skirt front.", sBodyText)

        AppendNumberedListItemHTML("Starting at the bottom of the zipper, stitch along the markings removing the pins as you stitch.  It is not necessary to stitch along the zipper tape as it is already stitched to the fly extension.", sBodyText)

        AppendNumberedListItemHTML("Remove the center front seam basting and press the fly towards the folded edge at center front.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' The unzip note comes after the list so it reads as the last instruction before the
        ' waistband step.
        InsertGSNoteHTML("If the top of your zipper is above the waistline seam, be certain to UNZIP the zipper before attaching the waistband.", sBodyText)

        If gbPrintImages = True Then

            sImageName = udtImagePath.GuideSheets & "CLOSURES\CutOnZipperFlySkirt0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets & "CLOSURES\CutOnZipperFlySkirt1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

        End If

    End Sub

    ''' <summary>
    ''' Pants version of the cut-on fly. The text matches the skirt version except for the crotch
    ''' curve item and "pants" in place of "skirt", and it uses the pants pictures.
    ''' </summary>
    Friend Sub SewPantsZipperFlyCutOn(ByRef sBodyText As String) 'SewPantsZipperFlyCutOn
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the cut-on zipper fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date      Reason
        ' 06/25/11 SPR 984 - Add new procedure for zipper fly placement for
        '          the KCPFL and PMB01 patterns.
        ' 06/25/13 SPR 997 - Change the picture display size from 65% to
        '          100% to show the detail.
        '********************************************************************************************************


        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Zipper Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("Choose a zipper that is slightly longer than the length of the zipper seam.  It is easier to insert the zipper if the top of the zipper extends above the waistline and is cut off after insertion.", sBodyText)

        InsertGSNoteHTML("These instructions show the fly on the right side of the center front seam.  Reverse the instructions if you wish to sew the fly on the left side of the center front seam.", sBodyText)

        'Next, the writer writes the portion that will tell about setting in the zipper
        InsertStepLabelHTML("Sew the Center Front Seam", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("Apply stabilizer with the non-stretch direction going up and down to the cut-on fly sections.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finishes to the curved fly edges and crotch seams prior to inserting the zipper.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fronts together at the center front seam, stitch along the seamline to the zipper marking, and then baste the seam line from the zipper marking to the waistline.", sBodyText)
        ' Extra item for pants: the crotch curve is reinforced and clipped before the clip at the
        ' zipper marking.
        AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curve to the zipper marking and trim and clip the crotch curve.", sBodyText)

        AppendNumberedListItemHTML("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)

        AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Zipper to Fly Extensions", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Open the LEFT fly out folding the RIGHT fly and both fronts to the side of the LEFT fly to sew through a single layer.", sBodyText)

        AppendNumberedListItemHTML("Place the closed zipper face down over the LEFT fly with the bottom tab stop about " & SetUnitTextPositions("1/4", "0.6") & " above the circle marking and the RIGHT side of the zipper tape lined up along the basted seamline, as shown.", sBodyText)

        AppendNumberedListItemHTML("Pin the zipper tape to the LEFT fly along the LEFT side of the zipper tape.", sBodyText)

        AppendNumberedListItemHTML("Attach the zipper foot to your machine.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the bottom of the zipper tape to the top of the zipper tape along the pulled thread line of the LEFT side of the zipper tape removing the pins as you go.  Back stitch at the top and bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Fold the zipper back the along the stitching line and top stitch on the right side near the folded edge stitching from the top of the zipper to the bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Open the RIGHT fly out folding the LEFT fly and both front to the side of the RIGHT fly to sew though a single layer.", sBodyText)

        AppendNumberedListItemHTML("Pin the RIGHT side of the zipper tape along the RIGHT fly making certain to just lay the zipper tape flat.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the top of the zipper tape to the bottom of the zipper tape along the pulled thread line of the RIGHT side of the zipper tape removing the pins as you stitch.  Back stitch at the top and bottom of the zipper.", sBodyText)

        AppendNumberedListItemHTML("Open out the pants fronts placing the zipper underneath on the table.", sBodyText)

        AppendNumberedListItemHTML("Place a pin just below the bottom zipper stop.", sBodyText)

        AppendNumberedListItemHTML("On the outside of the garment, mark " & SetUnitTextPositions("1 1/4", "3.2") & " to the LEFT of the center front seam going below the pin.", sBodyText)

        AppendNumberedListItemHTML("Pin the zipper tape to the pants front.", sBodyText)

        AppendNumberedListItemHTML("Starting at the bottom of the zipper, stitch along the markings removing the pins as you stitch.  It is not necessary to stitch along the zipper tape as it is already stitched to the fly extension.", sBodyText)

        AppendNumberedListItemHTML("Remove the center front seam basting and press the fly towards the folded edge at center front.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertGSNoteHTML("If the top of your zipper is above the waistline seam, be certain to UNZIP the zipper before attaching the waistband.", sBodyText)

        ' These pictures, like the skirt ones, depend on gbPrintImages, while the placket and
        ' zipper steps add their pictures without that check.
        If gbPrintImages = True Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\CutOnZipperFlyPants0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()

            sImageName = udtImagePath.GuideSheets + "CLOSURES\CutOnZipperFlyPants1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Sewn-on zipper fly step for women's garments. The RIGHT fly takes the zipper first and the
    ''' RIGHT front laps over the LEFT. Men and Neutral are handed to SewZipperFlySewnOnMen before
    ''' the counter is bumped.
    ''' </summary>
    Friend Sub SewSkirtZipperFlySewnOn(ByRef sBodyText As String) 'SewZipperFlySewnOn10, SewPantsZipperFlySewnOn
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the sewn-on zipper fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date       Reason
        ' 05/27/09  SPR 984 - Add instructions for sewing the fly sewn-on zipper to
        '           PMHT_10.
        ' 07/30/11  Correct instructions for sewing the zipper fly sewn-on zipper
        '           so it is clear how the reinforcement seam attaches to the
        '           pattern at the circle marking.
        '*********************************************************************************************************

        Select Case udtStyle.Gender
            Case enumGender.Men, enumGender.Neutral
                SewZipperFlySewnOnMen(sBodyText)
                Exit Sub
        End Select

        Dim sStitch As Double
        Dim sGarments As String = String.Empty

        ' sGarments selects the picture set. For a garment type not listed here it stays empty,
        ' and the pictures are looked up as ZipperFlySewnOn1.png to ZipperFlySewnOn4.png. Picture
        ' 0 is shared by all garments.
        Select Case giGarmentType
            Case enumPMType.gtPants, enumPMType.gtClassicPants
                sGarments = "Pants"

            Case enumPMType.gtSkirt, gtPMB06, enumPMType.gtStraightSkirt
                sGarments = "Skirt"

        End Select


        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Zipper Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        'Set the text for the operations necessary to insert the zipper.
        'Find the location for the top of the zipper and sew up that portion of the zipper seam to the top of the zipper, trimming the seam as appropriate.  Also,
        'perform whatever stay stitching is appropriate for the fly modification that you want to perform.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' Inch and centimetre pairs; each pair in this step must be edited together.
        AppendNumberedListItemHTML("Place the top stop of the zipper " & SetUnitTextPositions("3/8", "1") & " below the waist seam.", sBodyText)

        AppendNumberedListItemHTML("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about " & SetUnitTextPositions("1", "2.5") & ".", sBodyText)

        AppendNumberedListItemHTML("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Fly Sections", sBodyText)

        'Prepare and sew the fly details of the zipper fly.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facings.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the each fly section.", sBodyText)

        AppendNumberedListItemHTML("Stitch the long straight edge leaving the curved edge and top edge open on one fly section, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly section right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining curved raw edge.", sBodyText)

        AppendNumberedListItemHTML("Stitch the curved edge leaving top edge open on the other fly section, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly section right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining long straight raw edge.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'This portion of code assumes the trouser zipper is used.  (Pattern #5)
        InsertStepLabelHTML("Attach Right Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the RIGHT fly to the RIGHT front edge of the garment matching the circle marking on the fly to the marked zipper location on the garment RIGHT front.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the circle marking to the waistline along the center front seam line.", sBodyText)

        AppendNumberedListItemHTML("Clip the RIGHT front and RIGHT fly to the stitching at the circle marking through both thickness.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Open out the fly and press the seam allowances toward the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Zipper to Right Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Place the closed zipper face down over the RIGHT fly with the bottom tab stop about " & SetUnitTextPositions("1/4", "0.6") & " above the circle marking and the LEFT edge of the zipper tape along the fly seam line, as shown.", sBodyText)

        AppendNumberedListItemHTML("Attach the zipper foot to your machine and stitch close to the zipper teeth along the RIGHT side of the zipper tape.", sBodyText)

        AppendNumberedListItemHTML("Stitch again " & SetUnitTextPositions("1/4", "0.6") & " from the zipper teeth.", sBodyText)

        AppendNumberedListItemHTML("Press the RIGHT fly to the inside.", sBodyText)

        AppendNumberedListItemHTML("Top stitch the RIGHT fly in place, as shown being careful not to catch the LEFT side of the zipper tape.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Clip and press depth shown in the user's units: the seam allowance less 1/4, scaled by
        ' dUnits. With SeamAll 0.625 and dUnits 1 the text reads 0.375, and with dUnits 2.54 it
        ' reads 0.9525. CStr prints the Double as computed, with no rounding, so a SeamAll that
        ' does not scale to a short decimal prints many digits. SeamAll must be above 0.25 for the
        ' depth to be positive.
        sStitch = CDbl((udtSetting.SeamAll - 0.25) * udtGlobal.dUnits)

        'Close the seam below the zipper from the right edge of the seam to the left edge.
        InsertStepLabelHTML("Attach Zipper to Left Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' The value and the unit abbreviation are joined with a plain space here, while the button
        ' fly steps join them with &nbsp;.
        AppendNumberedListItemHTML("On the LEFT front, clip in " & CStr(sStitch) & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by " & SetUnitTextPositions("1/4", "0.6") & ".", sBodyText)

        AppendNumberedListItemHTML("Press the LEFT front under " & CStr(sStitch) & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Open the zipper and pin the LEFT front over the zipper tape close the teeth and baste.", sBodyText)

        AppendNumberedListItemHTML("Lay the WRONG side of the LEFT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)

        AppendNumberedListItemHTML("Stitch the LEFT front to the LEFT fly along the zipper basting.", sBodyText)

        AppendNumberedListItemHTML("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        AppendNumberedListItemHTML("Bar tack across the bottom of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the images
        If gbPrintImages = True Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGarments & "1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGarments & "2.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGarments & "3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOn" & sGarments & "4.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Men's and Neutral sewn-on zipper fly step. It mirrors SewSkirtZipperFlySewnOn: the LEFT fly
    ''' takes the zipper and the LEFT front laps over the RIGHT. One picture set is used for every
    ''' garment type.
    ''' </summary>
    Friend Sub SewZipperFlySewnOnMen(ByRef sBodyText As String) 'SewZipperFlySewnOnMen10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the sewn-on zipper fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date      Reason
        ' 05/27/09 SPR 984 - Add instructions for sewing the fly sewn-on zipper to
        '          PMHT_10.
        ' 06/25/13 SPR 997 - Change the picture display size from 65% to
        '          100% to show the detail.
        ' 11/28/13 SPR 932 - Change the pictures from the woman's zipper fly picture.
        '********************************************************************************************************

        Dim sStitch As Double

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Zipper Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("The zipper length must extend just past the fullest part of the lower body typically the hip depth. Shorten the zipper, if necessary.", sBodyText)

        'Set the text for the operations necessary to insert the zipper.
        'Find the location for the top of the zipper and sew up that portion of the zipper seam to
        'the top of the zipper, trimming the seam as appropriate.  Also,
        'perform whatever stay stitching is appropriate for the fly modification that you want to perform.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Place the top stop of the zipper " & SetUnitTextPositions("3/8", "1") & " below the waist seam.", sBodyText)

        AppendNumberedListItemHTML("Mark the location of the bottom zipper stop on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("To reinforce the center front seam, stitch along the seamline above and below the zipper marking for about " & SetUnitTextPositions("1", "2.5") & ".", sBodyText)

        AppendNumberedListItemHTML("Clip to, but not through the reinforcement stitches at the zipper marking.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Fly Sections", sBodyText)

        'Prepare and sew the fly details of the zipper fly.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facings.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the each fly section.", sBodyText)

        AppendNumberedListItemHTML("Stitch the long straight edge leaving the curved edge and top edge open on one fly section, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly section right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining curved raw edge.", sBodyText)

        AppendNumberedListItemHTML("Stitch the curved edge leaving top edge open on the other fly section, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly section right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining long straight raw edge.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'This portion of code assumes the trouser zipper is used.  (Pattern #5)
        InsertStepLabelHTML("Attach Left Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the LEFT fly to the LEFT front edge of the garment matching the circle marking on the fly to the marked zipper location on the garment LEFT front.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Stitch from the circle marking to the waistline along the center front seam line.", sBodyText)

        AppendNumberedListItemHTML("Clip the LEFT front and LEFT fly to the stitching at the circle marking through both thickness.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Open out the fly and press the seam allowances toward the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Zipper to Left Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Place the closed zipper face down over the LEFT fly with the bottom tab stop about " & SetUnitTextPositions("1/4", "0.6") & " above the circle marking and the RIGHT edge of the zipper tape along the fly seam line, as shown.", sBodyText)

        AppendNumberedListItemHTML("Attach the zipper foot to your machine and stitch close to the zipper teeth along the LEFT side of the zipper tape.", sBodyText)

        AppendNumberedListItemHTML("Stitch again " & SetUnitTextPositions("1/4", "0.6") & " from the zipper teeth.", sBodyText)

        AppendNumberedListItemHTML("Press the LEFT fly to the inside.", sBodyText)

        AppendNumberedListItemHTML("Top stitch the LEFT fly in place, as shown being careful not to catch the RIGHT side of the zipper tape.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Close the seam below the zipper from the right edge of the seam to the left edge.
        sStitch = CDbl((udtSetting.SeamAll - 0.25) * udtGlobal.dUnits)

        ' sStitch is computed just above with the same rule as the women's version: (SeamAll -
        ' 0.25) * dUnits.
        InsertStepLabelHTML("Attach Zipper to Right Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("On the RIGHT front, clip " & CStr(sStitch) & " " & udtGlobal.sUnitsAbr & " at the marked zipper location.  The LEFT front will overlap the RIGHT front by " & SetUnitTextPositions("1/4", "0.6") & ".", sBodyText)

        AppendNumberedListItemHTML("Press the RIGHT front under " & CStr(sStitch) & " " & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Open the zipper and pin the RIGHT front over the zipper tape close the teeth and baste.", sBodyText)

        AppendNumberedListItemHTML("Lay the WRONG side of the RIGHT front edge over the RIGHT side of the fly with the zipper teeth along the fly seam line.", sBodyText)

        AppendNumberedListItemHTML("Stitch the RIGHT front to the RIGHT fly along the zipper basting.", sBodyText)

        AppendNumberedListItemHTML("Pin right and left fronts together along the remaining center front seam below the zipper marking and stitch.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        AppendNumberedListItemHTML("Bar tack across the bottom of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the images
        If gbPrintImages = True Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen2.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ZipperFlySewnOnMen4.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Women's button fly step. Buttonholes go in the RIGHT fly and buttons on the LEFT. Men and
    ''' Neutral are handed to SewButtonFlyMen before the counter is bumped.
    ''' </summary>
    Friend Sub SewButtonFly(ByRef sBodyText As String) 'SewButtonFly10, SewPantsButtonFly10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the button fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date      Reason
        ' 05/27/09 SPR 984 - Add instructions for sewing the fly sewn-on zipper to
        '          PMHT_10.
        ' 06/20/11 Correct the fly overlap to be 3/8 and move the center seam to be
        '          1/8 to the left of the center line.  Add instructions to apply
        '          interfacing to the fly facings of the right button fly.  Move the
        '          bar tack to the left side.
        ' 06/25/13 SPR 997 - Change the picture display size from 65% to
        '          100% to show the detail.
        ' 11/28/13 SPR 932 - Change the picture from the woman's zipper fly.
        '********************************************************************************************************
        Dim sStitch As Double
        Dim sGarments As String = String.Empty

        ' Clip and press depth, using the same rule as the zipper fly: (SeamAll - 0.25) * dUnits.
        ' For example, SeamAll 0.5 with dUnits 1 gives 0.25. It is computed before the gender
        ' hand-off, and SewButtonFlyMen computes its own value.
        sStitch = CDbl((udtSetting.SeamAll - 0.25) * udtGlobal.dUnits)
        Select Case udtStyle.Gender
            Case enumGender.Men, enumGender.Neutral
                SewButtonFlyMen(sBodyText)
                Exit Sub
        End Select

        Select Case giGarmentType
            Case enumPMType.gtPants, enumPMType.gtClassicPants
                sGarments = "Pants"

            ' For a garment type not listed, sGarments stays empty and the pictures are
            ' ButtonFly1.png to ButtonFly4.png. ButtonFly0.png is shared by all garments.
            Case enumPMType.gtSkirt, gtPMB06, enumPMType.gtStraightSkirt
                sGarments = "Skirt"

        End Select


        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertGSNoteHTML("The fly opening must extend just past the fullest part of the lower body.", sBodyText)

        'Next, the writer writes the portion that will tell about making the buttonholes
        InsertStepLabelHTML("Mark the Fly Location", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Mark the location for the fly opening on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("To reinforce the center front seam, stitch along the seamline above and below the fly marking for about " & SetUnitTextPositions("1", "2.5") & " on both the left and right front.", sBodyText)

        AppendNumberedListItemHTML("Clip just to the reinforcement stitching at the fly marking on both fronts.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Right Buttonhole Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the fly and stitch the long straight edge leaving the curved edge and top edge open, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining curved raw edge.", sBodyText)

        AppendNumberedListItemHTML("Make the desired number of buttonholes in the right fly.  The number will vary depending upon the height of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Left Button Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and clip the curves.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining long straight raw edge.", sBodyText)

        AppendNumberedListItemHTML("Mark button locations to match the buttonhole markings.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Right Buttonhole Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("On the RIGHT front, turn under one half of the seam allowance above the fly marking and press.", sBodyText)

        AppendNumberedListItemHTML("Turn under again along the center front seam line and press.", sBodyText)

        AppendNumberedListItemHTML("Topstitch from the fly marking to the waistline.", sBodyText)

        ' The fly is set 1/8 in (0.25 in the metric text) inside the finished centre front edge.
        AppendNumberedListItemHTML("Pin the RIGHT side of the RIGHT fly (fly with buttonholes) to the WRONG side of the RIGHT front edge of the garment matching the circle marking on the fly to the marked fly location on the garment RIGNT front.  Pin the fly such that it is about " & SetUnitTextPositions("1/8", "0.25") & " to the inside of the finished center front seam.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Topstitch the fly in place as shown.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Close the seam below the fly from the right edge of the seam to the left edge.
        InsertStepLabelHTML("Attach Left Button Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        'Leave the left front pinned as it was done above.

        AppendNumberedListItemHTML("On the LEFT front, clip in " & CStr(sStitch) & "&nbsp;" & udtGlobal.sUnitsAbr & " at the marked zipper location.  The RIGHT front will overlap the LEFT front by " & SetUnitTextPositions("1/4", "0.6") & ".", sBodyText)

        ' &nbsp; keeps the number and the unit abbreviation together on one line in the HTML
        ' output.
        AppendNumberedListItemHTML("Press the LEFT front under " & CStr(sStitch) & "&nbsp;" & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Lay the WRONG side of the LEFT front edge over the RIGHT side of the LEFT fly with the folded edge at center front placed along the fly seam line.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Stitch the LEFT front to the LEFT fly, as shown.", sBodyText)

        AppendNumberedListItemHTML("Mark the location for the buttons on the LEFT fly and stitch buttons in place.", sBodyText)

        AppendNumberedListItemHTML("Pin right and left fronts together along the remaining center front seam below the fly marking and stitch.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        AppendNumberedListItemHTML("Bar tack across the bottom of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Insert the images
        If gbPrintImages = True Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGarments & "1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGarments & "2.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGarments & "3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFly" & sGarments & "4.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Men's and Neutral button fly step. Buttonholes go in the LEFT fly and buttons on the RIGHT.
    ''' It always uses the men's pants pictures and has no skirt set.
    ''' </summary>
    Friend Sub SewButtonFlyMen(ByRef sBodyText As String) 'SewButtonFlyMen10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the button fly.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modifications:
        '
        'Date      Reason
        ' 05/27/09 SPR 984 - Add instructions for sewing the fly sewn-on zipper to
        '          PMHT_10.  Also, include stitch length.
        ' 06/20/11 Correct the fly overlap to be 3/8 and move the center seam to be
        '          1/8 to the left of the center line.  Add instructions to apply
        '          interfacing to the fly facings of the right button fly.
        ' 06/25/13 SPR 997 - Change the picture display size from 65% to
        '          100% to show the detail.
        ' 11/28/13 SPR 932 - Change the top picture from the women's zipper fly.
        '********************************************************************************************************
        Dim sStitch As Double

        sStitch = CDbl((udtSetting.SeamAll - 0.25) * udtGlobal.dUnits)

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Button Fly"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Write the necessary notes and cautions
        InsertStepLabelHTML("Mark the Fly Location", sBodyText)

        ' Here the step label is written before the note, which is the reverse of the women's
        ' version.
        InsertGSNoteHTML("The fly opening must extend just past the fullest part of the lower body.", sBodyText)

        'Next, the writer writes the portion that will tell about making the buttonholes
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Mark the location for the fly opening on the left and right front.", sBodyText)

        AppendNumberedListItemHTML("To reinforce the center front seam, stitch along the seamline above and below the fly marking for about " & SetUnitTextPositions("1", "2.5") & " on both the left and right front.", sBodyText)

        AppendNumberedListItemHTML("Clip just to the reinforcement stitching at the fly marking on both fronts.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Left Buttonhole Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the fly and stitch the long straight edge leaving the curved edge and top edge open, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and turn the fly right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining curved raw edge.", sBodyText)

        AppendNumberedListItemHTML("Make the desired number of buttonholes in the left fly.  The number will vary depending upon the height of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Prepare Right Button Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Apply interfacing to the fly facing.  If using denim, interfacing may be unnecessary.", sBodyText)

        AppendNumberedListItemHTML("With RIGHT sides together, pin the fly facing to the fly and stitch leaving the long straight edge and top edge open, as shown.", sBodyText)

        AppendNumberedListItemHTML("Trim the seam and clip the curves.", sBodyText)

        AppendNumberedListItemHTML("Turn fly right side out and press.", sBodyText)

        AppendNumberedListItemHTML("Finish the remaining long straight raw edge.", sBodyText)

        AppendNumberedListItemHTML("Mark button locations to match the buttonhole markings.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        InsertStepLabelHTML("Attach Left Buttonhole Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("On the LEFT front, turn under one half of the seam allowance above the fly marking and press.", sBodyText)

        AppendNumberedListItemHTML("Turn under again along the center front seam line and press.", sBodyText)

        AppendNumberedListItemHTML("Topstitch from the fly marking to the waistline.", sBodyText)

        AppendNumberedListItemHTML("Pin the RIGHT side of the LEFT fly (fly with buttonholes) to the WRONG side of the LEFT front edge of the garment matching the circle marking on the fly to the marked fly location on the garment LEFT front.  Pin the fly such that it is about " & SetUnitTextPositions("1/8", "0.25") & " to the inside of the finished center front seam.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Topstitch the fly in place as shown.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        'Close the seam below the fly from the right edge of the seam to the left edge.
        InsertStepLabelHTML("Attach Right Button Fly", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("On the RIGHT front, clip in " & CStr(sStitch) & "&nbsp;" & udtGlobal.sUnitsAbr & " at the marked zipper location.  The LEFT front will overlap the RIGHT front by " & SetUnitTextPositions("1/4", "0.6") & ".", sBodyText)

        AppendNumberedListItemHTML("Press the RIGHT front under " & CStr(sStitch) & "&nbsp;" & udtGlobal.sUnitsAbr & " above the circle marking.", sBodyText)

        AppendNumberedListItemHTML("Lay the WRONG side of the RIGHT front edge over the RIGHT side of the RIGHT fly with the folded edge at center front placed along the fly seam line.", sBodyText)

        AppendNumberedListItemHTML("Trim the fly flush with the raw edge at the waistline, if necessary.", sBodyText)

        AppendNumberedListItemHTML("Stitch the RIGHT front to the RIGHT fly, as shown.", sBodyText)

        AppendNumberedListItemHTML("Mark the location for the buttons on the RIGHT fly and stitch buttons in place.", sBodyText)

        AppendNumberedListItemHTML("Pin right and left fronts together along the remaining center front seam below the fly marking and stitch.", sBodyText)

        AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)

        AppendNumberedListItemHTML("Bar tack across the bottom of the fly.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        If gbPrintImages = True Then
            'Insert the images
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMen0.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants1.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants2.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants3.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            InsertImageDivider()
            sImageName = udtImagePath.GuideSheets & "CLOSURES\ButtonFlyMenPants4.png"
            PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Finish front opening step. The picture name joins FO, the garment style and the opening
    ''' style; the text is the same single item for every style.
    ''' </summary>
    Friend Sub CleanFinishOpening(ByRef sBodyText As String) 'SewFrontOpening10
        '********************************************************************************************************
        'Description:  This procedure adds instructions for sewing the non-button fly front opening.
        '
        'Parameters: sBodyText - text to be inserted into the guidesheet document.
        '
        'Returns:    sBodyText to the calling procedure
        '
        'Modification history:
        '
        ' Date      Reason
        ' 07/17/18  Add V-Neck option
        ' 06/25/13  SPR 997 - Change the picture display size from 65% to
        '           100% to show the detail.
        '********************************************************************************************************

        Dim sGarmentStyle As String = Replace(udtStyleText.UStyle, " ", String.Empty)
        ' sGarmentStyle starts as UStyle with the spaces removed, so multi-word styles are
        ' compared in their joined form below.
        Dim sOpenStyle As String = String.Empty

        Select Case giGarmentType
            Case enumPMType.gtNightgown
                Select Case udtStyleText.UStyle
                    Case "Classic"
                        ' Classic nightgowns take the bodice style in its joined form. Every
                        ' nightgown style other than Classic and Dolman uses the Classic pictures.
                        sGarmentStyle = Replace(udtStyleText.BodiceStyle, " ", String.Empty)
                    Case "Dolman"
                        sGarmentStyle = "Dolman"
                    Case Else
                        sGarmentStyle = "Classic"
                End Select
            Case enumPMType.gtRobe
                Select Case udtStyleText.UStyle
                    ' These two robe styles use the Dolman pictures; all other robes use Classic.
                    Case "Roman Dalmatic", "Romanesque Gown"
                        sGarmentStyle = "Dolman"
                    Case Else
                        sGarmentStyle = "Classic"
                End Select
        End Select

        ' Only Halter, Off Shoulder, Sundress and Strapped get an opening style. For every other style
        ' sOpenStyle stays empty and the picture is FO plus the style alone, e.g. FOClassic.png. A
        ' Halter gives FOHalterStraightVee.png, a Strapped style gives FOStrappedScoop.png, and an
        ' Off Shoulder or Sundress style appends its front neckline text with the spaces removed.
        Select Case sGarmentStyle
            Case "Halter" : sOpenStyle = "StraightVee"
            Case "OffShoulder", "Sundress" : sOpenStyle = Replace(udtStyleText.FNeckline, " ", String.Empty)
            Case "Strapped" : sOpenStyle = "Scoop"
            Case Else
        End Select

        'Increment the picture counter and write the picture title to the document
        giStepCounter = giStepCounter + 1

        sStepTitle = "Finish Front Opening"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        'Sew the remainder of the seam and press the seam allowance open
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML("Clean finish or apply bias binding or decorative serging to finish the center front seam.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' A picture file must exist for every style and neckline combination that reaches here.
        sImageName = udtImagePath.GuideSheets + "CLOSURES\FO" + sGarmentStyle + sOpenStyle + ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
