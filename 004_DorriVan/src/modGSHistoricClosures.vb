' Builds the HTML text of a guide sheet for historic garments: center front and back seams, their
' lining seams, faced and lined lacing or hook closures, and the attaching of eyelets and hooks.
' Each routine appends to the caller's sBodyText, which is passed ByRef to the HTML helpers that
' write into it. Most routines open a new step by bumping giStepCounter, inserting an image
' divider and a step title, then writing list items between CreateNumberedListRowHTML and
' EndNumberedListRowHTML. Branches depend on closure codes from GetGSCenterFrontClosureAbbr and
' GetGSCenterBackClosureAbbr, and on udtSetting.ZipperType, udtStyle.BClosure, udtStyle.Lining and
' udtStyleText.UStyle. The center-seam routines chain in a fixed order (outer front, outer back,
' lining front, lining back) so all of them land under one step title. Apart from the read-only
' sColSpan, the module fields are scratch values that each call overwrites.
Option Explicit On
Friend Module modGSHistoricClosures
#Region "Dimensions"
    ''' <summary>
    ''' Title text for the step being written; reassigned at the start of every routine that opens a
    ''' step.
    ''' </summary>
    Private sStepTitle As String
    ''' <summary>
    ''' Path for routines that place a single picture; always rebuilt from udtImagePath.GuideSheets
    ''' just before it is used.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' First and second paths for the side-by-side pictures placed by
    ''' PlaceImagesTwoWithCaptionHTML.
    ''' </summary>
    Private sImageName1 As String
    Private sImageName2 As String
    ''' <summary>
    ''' Passed to GetGSHistoricStyles by the faced closure routines and then spliced into the
    ''' HISTORIC\GENERAL image file names, so those names depend on the value it holds after that
    ''' call.
    ''' </summary>
    Private sStyle As String
    ''' <summary>
    ''' Closure codes for the center front and back, compared against "ZIP", "GUS", "LAC" and "HKS";
    ''' each routine that tests them fetches them again instead of relying on an earlier call.
    ''' </summary>
    Private sFClosure As String
    Private sBClosure As String
    ''' <summary>
    ''' Every numbered list row in the module is opened with this same value.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
#End Region
#Region "Sewing Seams"
    ''' <summary>
    ''' Opens the "Center Seams" step and writes the outer center front seam for the front closure
    ''' code. It then chains to the back seam and, for lined garments, to the lining seams, so all
    ''' of them sit under one title. It ends by calling HistoricUpperCenterSeamsPics for the
    ''' pictures.
    ''' </summary>
    Friend Sub HistoricSewCenterFrontSeams(ByRef sBodyText As String)

        sFClosure = GetGSCenterFrontClosureAbbr()
        sBClosure = GetGSCenterBackClosureAbbr()
        ' The counter is bumped once here; the back and lining seam routines called below do not
        ' bump it, which keeps their text inside this step.
        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' For "ZIP", ZipperType 0 and 1 get the full sequence: stitch to the zipper marking and
        ' baste above it. Type 3 bastes the whole seam instead. Any other ZipperType value, for
        ' example 2, matches neither Case, so no front seam list is written, though the back seam
        ' call below still runs.
        If sFClosure = "ZIP" Then
            Select Case udtSetting.ZipperType
                Case Is = 0, Is = 1
                    InsertStepLabelHTML("Center Front  Seam", sBodyText)
                    ' Each list row opened here is closed by EndNumberedListRowHTML before the
                    ' next label or row; every branch in the module keeps that pairing.
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Mark the location for the zipper on the center front seam.  " _
                        & "The zipper length must extend just past the fullest part of the lower body. " _
                        & "Shorten the zipper, if necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along " _
                        & "the seamline from the hemline to the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center front seam line from the zipper marking to the neckline.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                Case Is = 3
                    InsertStepLabelHTML("Center Front  Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center front seam from hemline to neckline.", sBodyText)
                    AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
            End Select
            ' Back seams are added only when udtStyle.BClosure is above zero; this test is
            ' repeated in each branch, so a style with BClosure 0 gets the front instructions
            ' only.
            If udtStyle.BClosure > 0 Then HistoricSewCenterBackSeams(sBodyText)
        ElseIf sFClosure = "GUS" Or sFClosure = "LAC" Or sFClosure = "HKS" Then
            InsertStepLabelHTML("Center Front  Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center front seam along the " _
                & "seamline from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            If udtStyle.BClosure > 0 Then HistoricSewCenterBackSeams(sBodyText)
        Else
            If gbGSFCenterSeam Then
                InsertStepLabelHTML("Center Front Seam", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center front seamline from the " _
                    & "hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                If udtStyle.BClosure > 0 Then HistoricSewCenterBackSeams(sBodyText)
            Else
                If udtStyle.BClosure > 0 Then HistoricSewCenterBackSeams(sBodyText)
            End If
        End If
        ' Lining seams follow the outer seams only when Lining equals 2; other Lining values skip
        ' them. The lining routine adds its own back seam.
        If udtStyle.Lining = 2 Then SewLiningCenterFrontSeams(sBodyText)
        ' Called last, after all seam text for this step has been appended.
        HistoricUpperCenterSeamsPics()

    End Sub
    ''' <summary>
    ''' Appends the center back seam labels and lists to the current step without opening a new one,
    ''' so it relies on a caller such as HistoricSewCenterFrontSeams having already written the step
    ''' title. Its branches mirror the front routine, keyed on the back closure code.
    ''' </summary>
    Friend Sub HistoricSewCenterBackSeams(ByRef sBodyText As String)

        ' The code is read again here instead of being taken from the caller, so the routine gives
        ' the same output when it is called directly.
        sBClosure = GetGSCenterBackClosureAbbr()
        If sBClosure = "ZIP" Then
            ' As on the front, ZipperType values other than 0, 1 and 3 produce no list.
            Select Case udtSetting.ZipperType
                Case Is = 0, Is = 1
                    InsertStepLabelHTML("Center Back Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Mark the location for the zipper on the center back seam.  " _
                        & "The zipper length must extend just past the fullest part of the lower body. " _
                        & "Shorten the zipper, if necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to inserting the zipper.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along " _
                        & "the seamline from the hemline to the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center back seam line from the zipper marking to the neckline.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                Case Is = 3
                    InsertStepLabelHTML("Center Back Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
                    AppendNumberedListItemHTML("Baste the center back seam from hemline to neckline.", sBodyText)
                    AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
            End Select
        ElseIf sBClosure = "GUS" Or sBClosure = "LAC" Or sBClosure = "HKS" Then
            InsertStepLabelHTML("Center Back Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the center back seam along the " _
                & "seamline from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        Else
            ' With no back closure code matched, output depends on gbGSFCenterSeam, the same flag
            ' the front routine tests; when it is False nothing is written.
            If gbGSFCenterSeam Then
                InsertStepLabelHTML("Center Back Seam", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the center back seamline " _
                    & "from the hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends the lining center front seam to the current step, then the lining back seam when
    ''' BClosure is above zero. Unlike the outer seam routine, "GUS" has its own list here. "LAC"
    ''' and "HKS" share a list that adds interfacing and reinforcement stitches before the seam is
    ''' stitched to the marking.
    ''' </summary>
    Friend Sub SewLiningCenterFrontSeams(ByRef sBodyText As String)

        sFClosure = GetGSCenterFrontClosureAbbr()
        sBClosure = GetGSCenterBackClosureAbbr()
        ' For "ZIP" with ZipperType 0 or 1, the lining is stitched only to the marking and its
        ' allowances above are pressed under, leaving the opening; type 3 bastes the full length.
        If sFClosure = "ZIP" Then
            Select Case udtSetting.ZipperType
                Case Is = 0, Is = 1
                    InsertStepLabelHTML("Lining Center Front Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Stitch the lining center front seam from the hemline to " _
                        & "the marking.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the seam allowances open below the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press under the seam allowances from the marking to the neckline.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                Case Is = 3
                    InsertStepLabelHTML("Lining Center Front Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
                    AppendNumberedListItemHTML("Baste the lining center front seam from hemline to neckline.", sBodyText)
                    AppendNumberedListItemHTML("Press the lining center front seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
            End Select
            If udtStyle.BClosure > 0 Then SewLiningCenterBackSeams(sBodyText)
        ElseIf sFClosure = "GUS" Then
            InsertStepLabelHTML("Lining Center Front Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center front seam along the " _
                & "seamline from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the lining center front seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            If udtStyle.BClosure > 0 Then SewLiningCenterBackSeams(sBodyText)
        ElseIf sFClosure = "LAC" Or sFClosure = "HKS" Then
            InsertStepLabelHTML("Lining Center Front Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
            AppendNumberedListItemHTML("Apply interfacing along the lining center front seam from the neckline " _
                & "to the marking.", sBodyText)
            ' The measurement text comes from SetUnitTextPositions; the same pair of arguments is
            ' used wherever reinforcement stitches are measured in this module.
            AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") _
                & " on each side of the marking.", sBodyText)
            AppendNumberedListItemHTML("Stitch the lining center front seam from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the seam allowances open below the marking.", sBodyText)
            AppendNumberedListItemHTML("Press under the seam allowances from the marking to the neckline.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            If udtStyle.BClosure > 0 Then SewLiningCenterBackSeams(sBodyText)
        Else
            ' The same gbGSFCenterSeam rule applies as for the outer seam: with no front closure
            ' code, the lining front seam is written only when the flag is set, but the lining
            ' back seam still depends only on BClosure.
            If gbGSFCenterSeam Then
                InsertStepLabelHTML("Lining Center Front Seam", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the lining center front seamline from the " _
                    & "hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the lining center front seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                If udtStyle.BClosure > 0 Then SewLiningCenterBackSeams(sBodyText)
            Else
                If udtStyle.BClosure > 0 Then SewLiningCenterBackSeams(sBodyText)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends the lining center back seam for the back closure code, without a step title of its
    ''' own. Its "LAC"/"HKS" list starts directly with interfacing and has no separate seam-finish
    ''' item, unlike the front lining.
    ''' </summary>
    Friend Sub SewLiningCenterBackSeams(ByRef sBodyText As String)

        ' Read afresh for the same reason as in HistoricSewCenterBackSeams.
        sBClosure = GetGSCenterBackClosureAbbr()
        If sBClosure = "ZIP" Then
            Select Case udtSetting.ZipperType
                Case Is = 0, Is = 1
                    InsertStepLabelHTML("Lining Center Back Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Stitch the lining center back seam from the hemline to the marking.", sBodyText)
                    AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press the seam allowances open below the zipper marking.", sBodyText)
                    AppendNumberedListItemHTML("Press under the seam allowances from the marking to the neckline.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
                Case Is = 3
                    InsertStepLabelHTML("Lining Center Back Seam", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
                    AppendNumberedListItemHTML("Baste the lining center back seam from hemline to neckline.", sBodyText)
                    AppendNumberedListItemHTML("Press the lining center back seam open.", sBodyText)
                    EndNumberedListRowHTML(sBodyText)
            End Select
        ElseIf sBClosure = "GUS" Then
            InsertStepLabelHTML("Lining Center Back Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finishes prior to stitching the seam.", sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together, stitch the lining center back seam along the " _
                & "seamline from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the lining center back seam open.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        ElseIf sBClosure = "LAC" Or sBClosure = "HKS" Then
            InsertStepLabelHTML("Lining Center Back Seam", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Apply interfacing along the lining center back seam from the neckline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Stitch reinforcement stitches " & SetUnitTextPositions("1", "2.5") & " on each side of the marking.", sBodyText)
            AppendNumberedListItemHTML("Stitch the lining center back seam from the hemline to the marking.", sBodyText)
            AppendNumberedListItemHTML("Clip the seam allowance to the stitching at the marking.", sBodyText)
            AppendNumberedListItemHTML("Press the seam allowances open below the marking.", sBodyText)
            AppendNumberedListItemHTML("Press under the seam allowances from the marking to the neckline.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        Else
            If gbGSFCenterSeam Then
                InsertStepLabelHTML("Lining Center Back Seam", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, stitch along the lining center back seamline from the " _
                    & "hemline to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the lining center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens a "Center Seams" step for two-legged garments and chooses the list and picture by
    ''' udtStyleText.UStyle. Only "Drawers" and "Combination" are handled. Any other style still
    ''' increments giStepCounter and writes the title, but adds no list and no image.
    ''' </summary>
    Friend Sub HistoricSewJumpsuitCenterSeams(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Center Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        Select Case udtStyleText.UStyle
            ' Drawers pins front and back together at both center seams in one list, then stitches
            ' from the crotch point to the waistline.
            Case Is = "Drawers"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin the FRONT/BACK together at the center front " _
                    & "and center back seams.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the waistline.", sBodyText)
                AppendNumberedListItemHTML("Reinforcement stitch the crotch curve and trim and clip the crotch curve.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                AppendNumberedListItemHTML("Press the seams.", sBodyText)
                EndNumberedListRowHTML(sBodyText)
                ' The single picture is placed after the list row has been closed.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\Drawers.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            ' The front seam is stitched only to the bottom of the button placket, while the back
            ' seam runs up to the neckline.
            Case Is = "Combination"
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Stitch along the seamline from the crotch point to the bottom of " _
                    & "the button placket.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the center back seamline from the crotch point to the neckline.", sBodyText)
                AppendNumberedListItemHTML("Stitch reinforcement stitches along the crotch curves.", sBodyText)
                AppendNumberedListItemHTML("Trim and clip the crotch curves.", sBodyText)
                AppendNumberedListItemHTML("Apply desired seam finishes.", sBodyText)
                AppendNumberedListItemHTML("Press the center front seam open.", sBodyText)
                AppendNumberedListItemHTML("Press the center back seam.", sBodyText)
                EndNumberedListRowHTML(sBodyText)

                ' Combination gets two pictures side by side, captioned Front and Back.
                sImageName1 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\SNGCombinationCF.png"
                sImageName2 = udtImagePath.GuideSheets & "HISTORIC\SEAMS\CENTERS\NCCombinationCB.png"
                PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Front", "Back")

        End Select

    End Sub
#End Region
#Region "Sewing Facings and Lining"
    ''' <summary>
    ''' Writes a complete "Lacing Closure" step for a faced opening. Shared list items at the start
    ''' and end wrap style-specific items. Three Select Case blocks on udtStyleText.UStyle choose
    ''' the preparation steps, whether a hem-to-marking seam is added, and which picture is shown.
    ''' </summary>
    Friend Sub HistoricSewFacedLacingClosure(ByRef sBodyText As String)

        ' Stays empty unless the final seam items are added; then it becomes "Seam" and selects
        ' the image variant. A style that falls to Case Else in every block ends with
        ' "CLOSURES\LACFacedSeam.png", while "Bliaut Corset" keeps "CLOSURES\LACFaced.png".
        Dim sSeam As String = ""
        ' Called before any image path is built, so sStyle is set for the HISTORIC\GENERAL file
        ' name below.
        GetGSHistoricStyles(sStyle)
        sStepTitle = "Lacing Closure"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the lace facing sections.", sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "Bliaut Corset"
                AppendNumberedListItemHTML("Clean finish one long side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back seams.", sBodyText)
            ' This style pins to the CORSAGE center back seams and then trims the facing top to
            ' the neckline edge.
            Case Is = "12th Bliaut 3"
                AppendNumberedListItemHTML("Clean finish one long side and one short side on each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the CORSAGE center back seams with " _
                    & "the unfinished short side at the top and slightly above the neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the lace facing top edge to match the neckline raw edge.", sBodyText)
            ' These six styles pin the facing to the center back with the raw edges matched, so
            ' they get no trimming item.
            Case Is = "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Mid Gown"
                AppendNumberedListItemHTML("Clean finish one long side and both short sides of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back " _
                    & "seams matching the raw edges.", sBodyText)
            ' Unlisted styles get generic instructions that leave the choice of front or back
            ' opening to the sewer and add reinforcement and clipping at the rectangle marking.
            Case Else
                AppendNumberedListItemHTML("Clean finish one long side and one short side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("Stitch a row of reinforcement stitches along the seamline for " _
                    & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking on the center " _
                    & "front Or center back where the lace closure will be sewn.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to but Not through the reinforcement stitches at the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center seams " _
                    & "(front Or back, as desired) with the unfinished short side at the top and slightly above the " _
                    & "neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the lace facing top edge to match the neckline raw edge.", sBodyText)
        End Select
        ' The items from here to the next Select are written for every style.
        AppendNumberedListItemHTML("Stitch the facing section to the garment along the seamlines.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the facings to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch Or slip stitch the long finished edge to the garment as desired.", sBodyText)
        AppendNumberedListItemHTML("OPTIONAL: stitch casings and insert boning.", sBodyText)
        AppendNumberedListItemHTML("Evenly space and attach the desired number of eyelets or buttonholes down the center of " _
            & "each facing. Eyelets should be about " & SetUnitTextPositions("3/4", "2") & " apart.", sBodyText)

        Select Case udtStyleText.UStyle
            ' The empty Case gives these styles no extra items; without it they would fall to Case
            ' Else and gain the hem-to-marking seam.
            Case Is = "12th Bliaut 3", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "Bliaut Corset"
            ' These two styles get the seam items but leave sSeam empty; their picture comes from
            ' the HISTORIC\GENERAL path, which does not use sSeam.
            Case Is = "15th Gown", "16th Empire Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam from the garment hem " _
                    & "to the marking.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam allowance as desired and press the seams.", sBodyText)
            ' Styles that reach here set sSeam. This includes "17th Mid Gown", which is absent
            ' from both Cases above. For that style sSeam has no effect, because the last Select
            ' still sends it to the HISTORIC\GENERAL picture.
            Case Else
                sSeam = "Seam"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam from the garment hem " _
                    & "to the marking.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam allowance as desired and press the seams.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        ' Styles in the first Case take a picture named from sStyle followed by "LaceClosure.png";
        ' all others use the generic faced-lacing picture chosen by sSeam.
        Select Case udtStyleText.UStyle
            Case Is = "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Mid Gown"
                sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\" & sStyle & "LaceClosure.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "CLOSURES\LACFaced" & sSeam & ".png"
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Follows the same structure as HistoricSewFacedLacingClosure, with hooks and eyes in place of
    ''' eyelets and "HookClosure"/"HKSFaced" pictures in place of the lacing ones. The style lists
    ''' in its three Select Case blocks are the same as there, so the two routines branch alike for
    ''' each style.
    ''' </summary>
    Friend Sub HistoricSewFacedHookClosure(ByRef sBodyText As String)

        Dim sSeam As String = ""
        GetGSHistoricStyles(sStyle)
        sStepTitle = "Hooks Closure"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the facing sections.", sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "Bliaut Corset"
                AppendNumberedListItemHTML("Clean finish one long side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back seams.", sBodyText)
            Case Is = "12th Bliaut 3"
                AppendNumberedListItemHTML("Clean finish one long side and one short side on each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the CORSAGE center back seams " _
                    & "with the unfinished short side at the top and slightly above the neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the facing top edge to match the neckline raw edge.", sBodyText)
            Case Is = "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Mid Gown"
                AppendNumberedListItemHTML("Clean finish one long side and both short sides of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back " _
                    & "seams matching the raw edges.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Clean finish one long side and one short side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("Stitch a row of reinforcement stitches along the seamline for " _
                    & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking on the center " _
                    & "front OR center back where the closure will be sewn.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to but Not through the reinforcement stitches " _
                    & "at the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center seams " _
                    & "(front OR back, as desired) with the unfinished short side at the top and slightly above " _
                    & "the neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the facing top edge to match the neckline raw edge.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Stitch the facing section to the garment along the seamlines.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the facings to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch Or slip stitch the long finished edge to the garment as desired.", sBodyText)
        AppendNumberedListItemHTML("OPTIONAL: stitch casings and insert boning.", sBodyText)
        AppendNumberedListItemHTML("Evenly space and attach the desired number of hooks and eyes along the facing. " _
            & "Hooks and eyes should be about " & SetUnitTextPositions("3/4", "2") & " apart.", sBodyText)
        Select Case udtStyleText.UStyle
            Case Is = "12th Bliaut 3", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "Bliaut Corset"
            Case Is = "15th Gown", "16th Empire Gown"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam from the garment hem " _
                    & "to the marking.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam allowance as desired and press the seams.", sBodyText)
            Case Else
                ' As in the lacing routine, "17th Mid Gown" reaches this Case and sets sSeam,
                ' though its picture is chosen from the style-specific list below.
                sSeam = "Seam"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam from the garment hem " _
                    & "to the marking.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam allowance as desired and press the seams.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "15th Gown", "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Mid Gown"
                ' The file name is sStyle followed by "HookClosure.png" inside the
                ' HISTORIC\GENERAL folder.
                sImageName = udtImagePath.GuideSheets & "HISTORIC\GENERAL\" & sStyle & "HookClosure.png"
            Case Else
                sImageName = udtImagePath.GuideSheets & "CLOSURES\HKSFaced" & sSeam & ".png"
        End Select

        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes a fixed "Lacing Closure" step for a lined opening. It uses the same list and the
    ''' single "CLOSURES\LACLined.png" picture for every style, with no branching and no call to
    ''' GetGSHistoricStyles.
    ''' </summary>
    Friend Sub HistoricSewLinedLacingClosure(ByRef sBodyText As String)

        sStepTitle = "Lacing Closure"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the lining along the center seams, as shown.", sBodyText)
        AppendNumberedListItemHTML("Reinforce the center seams on each side of the closure marking.", sBodyText)
        AppendNumberedListItemHTML("Clip the seam allowance at the closure marking.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lining center seam from the hemline to the closure marking.", sBodyText)
        AppendNumberedListItemHTML("OPTIONAL: stitch casings and insert boning.", sBodyText)
        AppendNumberedListItemHTML("Evenly space and attach the desired number of eyelets or buttonholes down the center of " _
            & "each facing. Eyelets should be about " & SetUnitTextPositions("3/4", "2") & " apart.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CLOSURES\LACLined.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes a "Hook Closure" step for a lined opening, using faced-style instructions chosen by
    ''' udtStyleText.UStyle. Its style lists differ from the faced routines: "12th Bliaut 1" and
    ''' "12th Bliaut Corsage" join "Bliaut Corset", while "16th Empire Gown" and "17th Mid Gown"
    ''' fall to Case Else. The picture always comes from the CLOSURES folder, never a style-specific
    ''' one.
    ''' </summary>
    Friend Sub HistoricSewLinedHookClosure(ByRef sBodyText As String)

        Dim sSeam As String = ""
        sStepTitle = "Hook Closure"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the lace facing sections.", sBodyText)

        Select Case udtStyleText.UStyle
            Case Is = "12th Bliaut 1", "12th Bliaut Corsage", "Bliaut Corset"
                AppendNumberedListItemHTML("Clean finish one long side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back seams.", sBodyText)
            Case Is = "12th Bliaut 3"
                AppendNumberedListItemHTML("Clean finish one long side and one short side on each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the CORSAGE center back seams with " _
                    & "the unfinished short side at the top and slightly above the neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the lace facing top edge to match the neckline raw edge.", sBodyText)
            Case Is = "15th Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1"
                AppendNumberedListItemHTML("Clean finish one long side and both short sides of each facing section.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center back " _
                    & "seams matching the raw edges.", sBodyText)
            Case Else
                AppendNumberedListItemHTML("Clean finish one long side and one short side of each facing section.", sBodyText)
                AppendNumberedListItemHTML("Stitch a row of reinforcement stitches along the seamline for " _
                    & SetUnitTextPositions("1", "2.5") & " on each side of the rectangle marking on the center " _
                    & "front Or center back where the lace closure will be sewn.", sBodyText)
                AppendNumberedListItemHTML("Clip the seam allowance to but Not through the reinforcement stitches " _
                    & "at the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, pin each facing to the garment center seams " _
                    & "(front Or back, as desired) with the unfinished short side at the top and slightly above " _
                    & "the neckline raw edge.", sBodyText)
                AppendNumberedListItemHTML("Trim the lace facing top edge to match the neckline raw edge.", sBodyText)
        End Select
        AppendNumberedListItemHTML("Stitch the facing section to the garment along the seamlines.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances and turn the facings to the inside and press.", sBodyText)
        AppendNumberedListItemHTML("Topstitch Or slip stitch the long finished edge to the garment as desired.", sBodyText)
        AppendNumberedListItemHTML("OPTIONAL: stitch casings and insert boning.", sBodyText)
        AppendNumberedListItemHTML("Evenly space and attach the desired number of hooks and eyes. Hooks should be " _
            & "about " & SetUnitTextPositions("3/4", "2") & " apart.", sBodyText)
        Select Case udtStyleText.UStyle
            ' Listed styles skip the seam items and keep sSeam empty, which gives
            ' "CLOSURES\HKSFaced.png"; all others add the seam items and get
            ' "CLOSURES\HKSFacedSeam.png".
            Case Is = "12th Bliaut 1", "12th Bliaut 3", "12th Bliaut Corsage", "15th Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "Bliaut Corset"
            Case Else
                sSeam = "Seam"
                AppendNumberedListItemHTML("With RIGHT sides together, stitch the center seam from the garment " _
                    & "hem to the rectangle marking.", sBodyText)
                AppendNumberedListItemHTML("Finish the seam allowance as desired and press the seams.", sBodyText)
        End Select
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "CLOSURES\HKSFaced" & sSeam & ".png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
#End Region
#Region "Sewing Attachments"
    ''' <summary>
    ''' Opens an "Attach Closures" step that always starts with the optional boning list. It adds an
    ''' eyelet list if either center closure code is "LAC" and a hooks list if either is "HKS", so a
    ''' garment laced at one center and hooked at the other gets both. Both pictures are placed
    ''' whatever the codes are, with Lined or Faced variants chosen by udtStyle.Lining.
    ''' </summary>
    Friend Sub AttachEyeletsAndHooks(ByRef sBodyText As String)

        sFClosure = GetGSCenterFrontClosureAbbr()
        sBClosure = GetGSCenterBackClosureAbbr()
        giStepCounter += 1
        sStepTitle = "Attach Closures"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The boning list is written before any closure test, so it appears in every call.
        InsertStepLabelHTML("OPTIONAL - Insert Boning", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch casings on each side of the center line.", sBodyText)
        AppendNumberedListItemHTML("Cut boning slightly shorter than the length of the casing and " _
            & "minus the neckline seam allowance.", sBodyText)
        AppendNumberedListItemHTML("Insert boning into casings.", sBodyText)
        AppendNumberedListItemHTML("Stitch across the bottom of the casings to secure boning.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Either the front or the back code alone is enough to add this list.
        If sFClosure = "LAC" Or sBClosure = "LAC" Then
            InsertStepLabelHTML("Attach Eyelets", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Evenly space and attach the desired number of eyelets or buttonholes " _
                & "down the center of each facing.", sBodyText)
            AppendNumberedListItemHTML("Eyelets should be spaced about " & SetUnitTextPositions("3/4", "2") _
                & " apart.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' Tested independently of the eyelet check above rather than as an Else, so both lists can
        ' appear.
        If sFClosure = "HKS" Or sBClosure = "HKS" Then
            InsertStepLabelHTML("Attach Hooks and Eyes", sBodyText)
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("Evenly space and attach the desired number of hooks and eyes.", sBodyText)
            AppendNumberedListItemHTML("Hooks and eyes should be space about " & SetUnitTextPositions("3/4", "2") _
                & " apart.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
        End If

        ' Lining equal to 2 picks the Lined pictures and any other value the Faced ones; for
        ' example, Lining 2 gives LACAttachLined.png and HKSAttachLined.png.
        If udtStyle.Lining = 2 Then
            sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACAttachLined.png"
        Else
            sImageName1 = udtImagePath.GuideSheets & "CLOSURES\LACAttachFaced.png"
        End If
        If udtStyle.Lining = 2 Then
            sImageName2 = udtImagePath.GuideSheets & "CLOSURES\HKSAttachLined.png"
        Else
            sImageName2 = udtImagePath.GuideSheets & "CLOSURES\HKSAttachFaced.png"
        End If
        PlaceImagesTwoWithCaptionHTML(sImageName1, sImageName2, "Eyelets", "Hooks and Eyes")

    End Sub
    ''' <summary>
    ''' Opens an "Attach Hooks and Eyes" step with a fixed two-item list and one picture, without
    ''' reading the closure codes. The picture is the Lined variant when udtStyle.Lining is 2 and
    ''' the Faced variant otherwise.
    ''' </summary>
    Friend Sub AttachHooks(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Attach Hooks and Eyes"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("OPTIONAL: Stitch casings on each side of the center line and insert boning.", sBodyText)
        AppendNumberedListItemHTML("Evenly space and attach the desired number of hooks and eyes. " _
            & "Hooks and eyes should be space about " & SetUnitTextPositions("3/4", "2") & " apart.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        If udtStyle.Lining = 2 Then
            sImageName = udtImagePath.GuideSheets & "CLOSURES\HKSAttachLined.png"
        Else
            sImageName = udtImagePath.GuideSheets & "CLOSURES\HKSAttachFaced.png"
        End If
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
#End Region

End Module
