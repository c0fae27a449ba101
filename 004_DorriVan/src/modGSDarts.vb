''' <summary>
''' Builds the HTML guide-sheet steps for darts, princess and panel seams, gathers, center pleats,
''' back action pleats and back vents from the global style records. Each step method follows the
''' same sequence. It increments giStepCounter, sets the shared sStepTitle, calls InsertImageDivider
''' and InsertStepTitleHTML, then appends one or more numbered-list rows to the caller's sBodyText,
''' which is passed ByRef so every call adds to the same text. Each row is opened by
''' CreateNumberedListRowHTML with the shared sColSpan and closed by EndNumberedListRowHTML.
''' Afterwards the step places its picture through a helper that is not given sBodyText.
''' SewUpperDarts is a dispatcher: it picks the panel, inset-panel, back-vent or action-pleat step,
''' or emits the dart and pleat step itself.
''' </summary>
Module modGSDarts

#Region "Variable Declaration"

    ''' <summary>
    ''' Holds the full path of the picture about to be placed. Each step rebuilds it immediately
    ''' before PlaceImageWithCaptionAboveHTML, so its value never carries over meaningfully between
    ''' steps.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Holds the heading of the step currently being written. Every step method overwrites it just
    ''' before InsertStepTitleHTML.
    ''' </summary>
    Private sStepTitle As String

    ''' <summary>
    ''' Column span handed as text to every CreateNumberedListRowHTML call in this module, so all
    ''' instruction rows share the same width.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Garment word used in the dart step title and in the inset-panel image folder. SewUpperDarts
    ''' fills it from GetGSLowerDartsGarmentType. SewInsetPanelStyle then overwrites it with
    ''' GetGSGarmentTypeForUpperDarts, so its value depends on which step ran last.
    ''' </summary>
    Private sGarment As String = ""
#End Region

    ''' <summary>
    ''' Chooses and writes the upper-body dart step. Panel styles are routed to the panel-seam
    ''' steps, and back codes 8 and 9 may be routed to the vent or action-pleat steps. Otherwise the
    ''' method writes a "Sew ... Darts" step containing a dart list, a pleat list, or both, followed
    ''' by UpperDartPics.
    ''' </summary>
    Friend Sub SewUpperDarts(bMakeDarts As Boolean, bBMakeDarts As Boolean, ByRef sBodyText As String)

        'Get the garment type to update the step names 
        sGarment = GetGSLowerDartsGarmentType()

        ' VB's Or evaluates every operand here. Any one of the three conditions means no dart step
        ' is written: the "Panel" or "Panel Shirt" style, or a front dart code of 100. ProgramFlag
        ' 1 selects the plain panel instructions, and any other flag value selects the inset-panel
        ' instructions.
        If udtStyleText.UStyle = "Panel" Or udtStyle.FDarts = 100 Or udtStyleText.UStyle = "Panel Shirt" Then
            ' There are no darts on the panel style.
            Select Case udtGlobal.ProgramFlag
                Case 1
                    SewPanelStyle(sBodyText)
                Case Else
                    SewInsetPanelStyle(sBodyText)
            End Select
        Else
            ' When bMakeDarts is False and the back code is 8 or 9, only the vent or action-pleat
            ' step is written, and the method returns before the dart step's counter increment.
            ' bBMakeDarts is not consulted on this path.
            If Not bMakeDarts Then
                If udtStyle.BDarts = 8 Or udtStyle.BDarts = 9 Then
                    If udtStyle.BDarts = 8 Then
                        SewBackVent(sBodyText)
                    ElseIf udtStyle.BDarts = 9 Then
                        SewBackActionPleat(sBodyText)
                    End If
                    Exit Sub
                End If
            End If
            ' From here on the dart step is always numbered and titled, even when both flags are
            ' False and no pleat list follows. In that case the step holds only the title and
            ' whatever UpperDartPics places.
            giStepCounter += 1
            ' The title is plain concatenation, so the returned garment word is placed between
            ' "Sew " and " Darts" exactly as given.
            sStepTitle = "Sew " & sGarment & " Darts"
            InsertImageDivider()
            InsertStepTitleHTML(sStepTitle, sBodyText)
            ' The dart list appears if either the front or the back flag is set. The same general
            ' list is used for both, with no side-specific text.
            If bMakeDarts Or bBMakeDarts Then
                InsertStepLabelHTML("Sew Darts", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Sew all front and back darts at the same time unless otherwise instructed.", sBodyText)
                AppendNumberedListItemHTML("Always stitch darts from the wide end to the point.", sBodyText)
                AppendNumberedListItemHTML("Backstitch at the point of a dart into the dart fold or tie the thread ends at the point by hand.", sBodyText)
                AppendNumberedListItemHTML("Vertical darts are pressed toward the center front or center back of the garment.", sBodyText)
                AppendNumberedListItemHTML("Horizontal darts are pressed downward.", sBodyText)
                ' Only a lining code of 2 adds the lining-repeat item. Every other value leaves
                ' the list at five items.
                If udtStyle.Lining = 2 Then
                    AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                End If
                EndNumberedListRowHTML(sBodyText)
            End If
            ' VB gives And higher precedence than Or, so this reads as (front torso darts > 0 And
            ' FWaistPleats) Or (back torso darts > 0 And BWaistPleats). For example, two front
            ' torso darts with FWaistPleats set adds the pleat list even when the back has none.
            ' This test does not depend on bMakeDarts or bBMakeDarts.
            If udtStyle.NumFTorsoDarts > 0 And udtStyle.FWaistPleats Or udtStyle.NumBTorsoDarts > 0 And udtStyle.BWaistPleats Then
                InsertStepLabelHTML("Sew Pleats", sBodyText)
                CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                AppendNumberedListItemHTML("Sew all front and back pleats at the same time unless otherwise instructed.", sBodyText)
                AppendNumberedListItemHTML("With RIGHT sides together, fold the pleat along the center line and press.", sBodyText)
                AppendNumberedListItemHTML("Stitch along the marked stitching lines and backstitch on each end.", sBodyText)
                AppendNumberedListItemHTML("Vertical pleats are pressed toward the center front or center back of the garment.", sBodyText)
                AppendNumberedListItemHTML("Horizontal pleats are pressed downward.", sBodyText)
                If udtStyle.Lining = 2 Then
                    AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                End If
                EndNumberedListRowHTML(sBodyText)
            End If
            ' Pictures are placed after all text rows of the step, and both flags are passed
            ' through so the picture helper can match the sides that were sewn.
            UpperDartPics(bMakeDarts, bBMakeDarts)
            ' This point is reached with code 8 or 9 only when bMakeDarts was True, because the
            ' False case returned earlier. The vent or action pleat is therefore written as a
            ' separate, newly numbered step after the darts.
            If udtStyle.BDarts = 8 Then
                SewBackVent(sBodyText)
            ElseIf udtStyle.BDarts = 9 Then
                SewBackActionPleat(sBodyText)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Writes one "Sew Princess Seams" step. The first flag controls the front instructions and the
    ''' second controls the back instructions; each side is written independently under its own
    ''' label. ProgramFlag 2 replaces all of this with one short combined list.
    ''' </summary>
    Friend Sub SewPrincessSeams(bMakePrincess As Boolean, bBMakePrincess As Boolean, ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Princess Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        ' The ProgramFlag 2 list has no step labels and no lining item, and it ignores the front
        ' and back style codes. Only the pictures receive the two flags.
        If udtGlobal.ProgramFlag = 2 Then
            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
            AppendNumberedListItemHTML("With RIGHT sides together stitch the front to the side front and the back to the side back along the princess seams matching the marking symbols.", sBodyText)
            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
            AppendNumberedListItemHTML("Press the princess seams flat.", sBodyText)
            EndNumberedListRowHTML(sBodyText)
            PrincessSeamsPics(bMakePrincess, bBMakePrincess)
        Else
            If bMakePrincess Then
                ' A front dart code of 100 gives a three-piece front (front, center front, side
                ' front). Its instructions are therefore split into two labelled lists, one seam
                ' per list, each with its own optional lining item.
                If udtStyle.FDarts = 100 Then
                    InsertStepLabelHTML("Sew Front", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the front, center front, and side front from the top of the princess seam to just below the top matching symbol.", sBodyText)
                    AppendNumberedListItemHTML("Clip along the curve where necessary just to the stitching line but not through it.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together and the CENTER front panel on top, pin the front to the center front panel along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                    End If
                    EndNumberedListRowHTML(sBodyText)
                    InsertStepLabelHTML("Sew Side Front", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the center front panel to the side front along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("Clip the curved edges where necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                    End If
                    EndNumberedListRowHTML(sBodyText)
                Else
                    InsertStepLabelHTML("Sew Front", sBodyText)
                    ' Among upper styles, only "Strapless" is split further by neckline. Every
                    ' other style falls to the general two-piece front list.
                    Select Case udtStyleText.UStyle
                        Case "Strapless"
                            Select Case udtStyle.FNeckline
                                ' Neckline code 100 adds the bra-section assembly around the
                                ' princess seam. Here the lining-repeat item is appended without
                                ' checking udtStyle.Lining, unlike the other lists in this method.
                                Case 100
                                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra tops to the bra bottoms.", sBodyText)
                                    AppendNumberedListItemHTML("Trim the seams, clip the curves, and press the seams open.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the left bra to the right bra along the center front line.", sBodyText)
                                    AppendNumberedListItemHTML("Trim and press the seam open.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together, stitch the bra to the front/side front.", sBodyText)
                                    AppendNumberedListItemHTML("Trim the seams, clip the curves, and press the seams up toward the bra.", sBodyText)
                                    AppendNumberedListItemHTML("Top stitch the bra cups, if desired.", sBodyText)
                                    AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                                    EndNumberedListRowHTML(sBodyText)
                                ' Other strapless necklines produce the same list text as the
                                ' general case below.
                                Case Else
                                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                                    AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the front and side front from the top of the princess seam to just below the top matching symbol.", sBodyText)
                                    AppendNumberedListItemHTML("Clip along the curve where necessary just to the stitching line but not through it.", sBodyText)
                                    AppendNumberedListItemHTML("With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
                                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                                    If udtStyle.Lining = 2 Then
                                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                                    End If
                                    EndNumberedListRowHTML(sBodyText)
                            End Select
                        Case Else
                            CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                            AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the front and side front from the top of the princess seam to just below the top matching symbol.", sBodyText)
                            AppendNumberedListItemHTML("Clip along the curve where necessary just to the stitching line but not through it.", sBodyText)
                            AppendNumberedListItemHTML("With RIGHT sides together and the SIDE front on top, pin the front to the side front along the princess seam matching the marking symbols.", sBodyText)
                            AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                            AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                            AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                            If udtStyle.Lining = 2 Then
                                AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                            End If
                            EndNumberedListRowHTML(sBodyText)
                    End Select
                End If
            End If
            ' The back is handled after the front and is independent of it. With only
            ' bBMakePrincess set, the step contains just the back label and lists. A back dart
            ' code of 100 gives the three-piece back (back, center back, side back) in two
            ' labelled lists.
            If bBMakePrincess Then
                If udtStyle.BDarts = 100 Then
                    InsertStepLabelHTML("Sew Back", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the back, center back, and side back from the top of the princess seam to just below the top matching symbol.", sBodyText)
                    AppendNumberedListItemHTML("Clip the curve just to the stitching line but not through it.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together and the CENTER back panel on top, pin the back to the center backpanel along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("Clip the curved edges where necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                    End If
                    EndNumberedListRowHTML(sBodyText)
                    InsertStepLabelHTML("Sew Side Back", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the center back panel to the side back along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("Clip the curved edges where necessary.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                    End If
                    EndNumberedListRowHTML(sBodyText)
                Else
                    ' The two-piece back mirrors the general front list, with the side back laid
                    ' on top.
                    InsertStepLabelHTML("Sew Back", sBodyText)
                    CreateNumberedListRowHTML(True, sColSpan, sBodyText)
                    AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the back and side back from the top of the princess seam to just below the top matching symbol.", sBodyText)
                    AppendNumberedListItemHTML("Clip along the curve where necessary just to the stitching line but not through it.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together and the SIDE back on top, pin the back to the side back along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("Apply desired seam finish.", sBodyText)
                    AppendNumberedListItemHTML("Press the princess seam flat.", sBodyText)
                    If udtStyle.Lining = 2 Then
                        AppendNumberedListItemHTML("Repeat the above steps for the lining.", sBodyText)
                    End If
                    EndNumberedListRowHTML(sBodyText)
                End If
            End If
            ' Pictures are placed once for the whole step, after both sides. If neither flag is
            ' set, the step has only its title before the pictures.
            PrincessSeamsPics(bMakePrincess, bBMakePrincess)
        End If
    End Sub
    ''' <summary>
    ''' Writes the panel-seam step used when SewUpperDarts routes a panel style with a ProgramFlag
    ''' other than 1. All items go into a single numbered list. The InsetPanel text decides which
    ''' seams are described, and the Ruching flag decides whether gathering instructions and a
    ''' "Ruched" picture variant are used.
    ''' </summary>
    Friend Sub SewInsetPanelStyle(ByRef sBodyText As String)
        giStepCounter += 1

        sStepTitle = "Sew Panel Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Only the exact text "Front" selects the single front-to-side-panel seam. Any other
        ' value, including an empty string, describes both the front and back seams to the side
        ' panel.
        Select Case udtStyleText.InsetPanel
            Case "Front"
                If udtStyle.Ruching Then
                    ' SetUnitTextPositions receives two alternative measurement strings, and
                    ' whichever text it returns is spliced into the sentence unchanged.
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along each side of the front panel.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side panel along the princess seam matching the marking symbols.", sBodyText)

                    AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the panel to the side front, pin and stitch.", sBodyText)
                Else
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side panel along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                End If
            Case Else
                If udtStyle.Ruching Then
                    AppendNumberedListItemHTML("Baste two rows of ease stitches along each side of the side panel.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side panel along the princess seam matching the marking symbols.", sBodyText)

                    AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the panel to the front and pin.", sBodyText)

                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side panel along the princess seam matching the marking symbols.", sBodyText)

                    AppendNumberedListItemHTML("Pull up the basting stitches to evenly gather the panel to the back and pin.", sBodyText)

                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                Else
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side panel along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                    AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side panel along the princess seam matching the marking symbols.", sBodyText)
                    AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the princess seam.", sBodyText)
                End If
        End Select
        ' Every branch ends with this closing item before the row is closed, so the list always
        ' has at least three items.
        AppendNumberedListItemHTML("Apply desired seam finish and press seams.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Suffix for the picture file name. It stays empty unless the style is ruched.
        Dim sStyle As String = ""

        If udtStyle.Ruching Then
            sStyle = "Ruched"
        End If


        ' Overwrites the module-level garment word set by SewUpperDarts. This value is used here
        ' only to choose the picture folder.
        sGarment = GetGSGarmentTypeForUpperDarts()
        ' The path is built by direct concatenation, so GuideSheets must already end with a path
        ' separator. For example, with InsetPanel "Front" and Ruching set, the file becomes
        ' GuideSheets & "DARTS\<garment>\FRONT\InsetPanelFrontRuched.png". The FRONT folder is
        ' used for every InsetPanel value.
        sImageName = udtImagePath.GuideSheets & "DARTS\" & sGarment & "\FRONT\InsetPanel" & udtStyleText.InsetPanel & sStyle & ".png"
        ' An empty caption is passed, so only the picture is placed.
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the fixed panel-seam step used when ProgramFlag is 1. The front and back seams to the
    ''' side panel are described in one list, with no lining item and no style-dependent text.
    ''' </summary>
    Friend Sub SewPanelStyle(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Panel Seams"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Stitch the front bust dart and back shoulder dart.", sBodyText)
        AppendNumberedListItemHTML("Stitch a row of reinforcement stitches just inside the stitching line on the front, back, and side panel seams from the top of the panel seam to just below the top matching symbol.", sBodyText)
        AppendNumberedListItemHTML("Clip along the curve just to the stitching line but not through it.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the front to the side panel along the panel seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the panel seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the back to the side panel along the panel seam matching the marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line from the hem to the top of the panel seam.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' Reuses the princess-seam pictures with only the front flag set and the back flag
        ' cleared.
        PrincessSeamsPics(True, False)
    End Sub
    ''' <summary>
    ''' Writes a fixed step for gathering the front shoulder into the back shoulder. The text
    ''' depends only on what SetUnitTextPositions returns, and the picture path is fixed under
    ''' GuideSheets.
    ''' </summary>
    Friend Sub SewShoulderDartGathers(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Shoulder Gathers"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The two basting rows give the gathers even control. The second row's distance comes from
        ' SetUnitTextPositions.
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline between the circle markings on the front shoulder seam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Pin the front shoulder seam to the back shoulder seam matching the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Finish seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "SEAMS\SHOULDER\ClassicShoulderSeamsGathered.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the matching gathered step for the front side seam. It has the same six-item
    ''' structure as the shoulder version, with a fixed picture under the front darts folder.
    ''' </summary>
    Friend Sub SewSideDartGathers(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Side Dart Gathers"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste two rows of ease stitches along the seamline between the circle markings on the front sideseam.  The first row should be just inside the seam line and the second row should be about " & SetUnitTextPositions("1/8", "0.25") & " from the stitching line.", sBodyText)
        AppendNumberedListItemHTML("Pin the front side seam to the back side seam matching the circle markings.", sBodyText)
        AppendNumberedListItemHTML("Pull up on the basting stitches to gather the fabric and distribute the fullness evenly across the seamline.", sBodyText)
        AppendNumberedListItemHTML("Stitch along the seam line.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches.", sBodyText)
        AppendNumberedListItemHTML("Finish seam allowances as desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "DARTS\FRONT\SideDartGathers.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the center-pleat step unless the guard excludes it. Because the guard returns before
    ''' the counter increment, an excluded pleat uses no step number.
    ''' </summary>
    Friend Sub SewCenterPleats(ByRef sBodyText As String)
        ' With VB precedence, the guard reads "Dress Shirt" Or FYoke Or (BYoke And CbBoxPleat).
        ' For example, a back yoke without the box-pleat flag does not return here, so the step is
        ' still written.
        If udtStyleText.UStyle = "Dress Shirt" Or udtStyle.FYoke Or udtStyle.BYoke And udtStyle.CbBoxPleat Then Exit Sub

        sStepTitle = "Center Pleat"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Baste along marked pleat line as shown.", sBodyText)
        AppendNumberedListItemHTML("Pull the pleat apart and press flat with the fold line directly on top of the basted pleat line.", sBodyText)
        AppendNumberedListItemHTML("Baste across the top of the pleat to hold in place.", sBodyText)
        AppendNumberedListItemHTML("Remove the basting stitches prior to hemming the garment.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The picture helper takes no arguments, so the chosen pictures cannot depend on this
        ' method's state.
        CenterPleatsPics()

    End Sub
    ''' <summary>
    ''' Writes the back action pleat step. It is reached from SewUpperDarts when the back dart code
    ''' is 9. The ten items form one list, followed by two pictures.
    ''' </summary>
    Friend Sub SewBackActionPleat(ByRef sBodyText As String)

        giStepCounter += 1
        sStepTitle = "Sew Back Action Pleat"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Apply interfacing to the WRONG side of the pleat facing.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the pleat facing to the back matching the raw edges as shown and stitch the curved outside edge as shown.", sBodyText)
        AppendNumberedListItemHTML("Trim the seam allowances, clip the curves, turn the facing to the inside and press.  Top stitch along the curved outside edge.", sBodyText)
        AppendNumberedListItemHTML("With the RIGHT side of the upper side against the WRONG side of the pleat facing, pin the upper side to the pleat facing matching the raw edges and circle markings as shown.", sBodyText)
        AppendNumberedListItemHTML("Stitch the upper side to the pleat facing along the curved edge being careful not to catch the back section.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired.", sBodyText)
        AppendNumberedListItemHTML("Baste along the shoulder seams and sideseams to hold the pleats in place.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the lower side to the upper side matching the raw edges and marking symbols.", sBodyText)
        AppendNumberedListItemHTML("Stitch the lower side to the upper side as shown.", sBodyText)
        AppendNumberedListItemHTML("Finish the seam allowances as desired and press.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both pictures come from a fixed sheath-back folder, and they are placed in order: the
        ' first then the second.
        sImageName = udtImagePath.GuideSheets & "DARTS\SHEATH\BACK\BackActionPleat1.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)


        sImageName = udtImagePath.GuideSheets & "DARTS\SHEATH\BACK\BackActionPleat2.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub
    ''' <summary>
    ''' Writes the back vent step. It is reached from SewUpperDarts when the back dart code is 8.
    ''' Here the title is set before the counter is incremented, which has no effect because neither
    ''' value is read in between.
    ''' </summary>
    Friend Sub SewBackVent(ByRef sBodyText As String)
        sStepTitle = "Sew Back Vent"
        giStepCounter += 1
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Clean finish or apply binding to armholes and bottom edge of vent back overlay.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, stitch the upper center back to the lower center back as shown.", sBodyText)

        AppendNumberedListItemHTML("Finish seam allowances as desired and press the seam.", sBodyText)
        AppendNumberedListItemHTML("With RIGHT sides together, pin the side back to the center back sections  matching the marking symbols as shown and stitch.", sBodyText)
        AppendNumberedListItemHTML("Finish seam allowances as desired and press the seams.", sBodyText)
        AppendNumberedListItemHTML("With the WRONG side of the vent back overlay against the RIGHT side of the center back, pin the vent overlay to the center back section matching the shoulder and sideseams.", sBodyText)
        AppendNumberedListItemHTML("Baste along the shoulder and sideseams to hold the vent back overlay in place.", sBodyText)
        AppendNumberedListItemHTML("Attach hook and loop tape at the center bottom edge of the back overlay, if desired.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A single fixed picture follows the list, with an empty caption.
        sImageName = udtImagePath.GuideSheets & "DARTS\SHEATH\BACK\BackVent.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

End Module
