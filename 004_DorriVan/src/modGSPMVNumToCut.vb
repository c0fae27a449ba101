''' <summary>
''' Builds the pattern-cutting and notions parts of an HTML guide sheet, appending everything to one
''' string that every routine receives ByRef. FillGSPMVArrays and GetPMVNumToCut branch on the
''' shared giGarmentType, and each per-type routine then branches on fields of udtStyle,
''' udtStyleText, udtSetting and udtMeas to choose its lines. Every list is written in the same
''' order: CreateBulletListRowHTML with sColSpan opens a row, AppendBulletItemHTMLArrow adds items,
''' and EndBulletListRowHTML closes it, each open paired with one close. GetPMVNumToCut writes the
''' Patterns to Cut heading, the type's cutting list and then GetPMVNotions. GetPMVSwimwearNumToCut
''' also writes Lining and ShelfBra into udtStyle.
''' </summary>
Module modGSPMVNumToCut
    ''' <summary>
    ''' Column span passed as text to every CreateBulletListRowHTML call in this module, so all
    ''' cutting and notions rows written here share one width; changing this value changes every
    ''' list row at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

#Region "Create Guide Sheets"

    ''' <summary>
    ''' Appends the step-by-step guide text for the current giGarmentType to sBodyText. For types 6,
    ''' 8, 10, 11 and 12 a Fill routine runs first and the matching GuideSheetSteps routine second;
    ''' types 1 and 9 call a single routine instead. A giGarmentType with no Case here, such as 7,
    ''' adds nothing and leaves sBodyText unchanged.
    ''' </summary>
    Friend Sub FillGSPMVArrays(ByRef sBodyText As String)

        Select Case giGarmentType
            Case 1 'Fit Garments
                Call PMVFitGarmentGuide(sBodyText)
            Case 10
                Call FillFoundationStepsArray()
                Call FoundationGuideSheetSteps(sBodyText)
            Case 11
                ' Type 11 has two paths chosen by the upper style text: only the exact string
                ' "Leotard" takes the leotard Fill and steps pair, and every other UStyle falls to
                ' the activewear Fill routine paired with SheathGuideSheetSteps.
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        Call FillLeotardStepsArray()
                        Call LeotardGuideSheetSteps(sBodyText)
                    Case Else
                        Call FillActivewearStepsArray()
                        Call SheathGuideSheetSteps(sBodyText)
                End Select
            Case 6
                Call FillPantsStepsArray()
                Call PantGuideSheetSteps(sBodyText)
            Case 8
                Call FillSkirtsStepsArray()
                Call SkirtGuideSheetSteps(sBodyText)
            Case 12
                Call FillSwimwearStepsArray()
                Call SwimwearGuideSheetSteps(sBodyText)
            Case 9
                ' Type 9 has no separate Fill step; PMVAccessoriesGarmentGuide writes its guide
                ' directly into sBodyText, as PMVFitGarmentGuide does for type 1.
                Call PMVAccessoriesGarmentGuide(sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the Patterns to Cut section: a divider, the heading, the cutting list for
    ''' giGarmentType, and then the Notions section from GetPMVNotions. The divider and heading are
    ''' written even when giGarmentType has no Case here, so such a type (for example 7) gets a
    ''' heading with no cutting rows, followed by whatever GetPMVNotions adds.
    ''' </summary>
    Friend Sub GetPMVNumToCut(ByRef sBodyText As String)

        Call InsertImageDivider()
        Call InsertGSHeadingHTML("Patterns to Cut", sBodyText)

        'Set up the HTML table
        Select Case giGarmentType
            ' Each branch opens and closes its own list rows. The activewear, pants and skirts
            ' branches go on to add their own sleeve, collar, pocket or hemline sections before
            ' control returns here, so those sections sit between the cutting list and the
            ' notions.
            Case 1 '1
                Call GetPMVSlopersNumToCut(sBodyText)
            Case 11 '11
                Call GetPMVActivewearNumToCut(sBodyText)
            Case 10 '10
                Call GetPMVFoundationNumToCut(sBodyText)
            Case 6 '6
                Call GetPMVPantsNumToCut(sBodyText)
            Case 8 '8
                Call GetPMVSkirtsNumToCut(sBodyText)
            Case 12 '12
                Call GetPMVSwimwearNumToCut(sBodyText)
            Case 9
                Call GetPMVAccessoriesNumToCut(sBodyText)
        End Select
        ' Notions always follow the cutting lists for every type, and GetPMVNotions may also
        ' append elastic cutting guides after its own list, so keeping it as the last call puts
        ' those guides after everything written above.
        Call GetPMVNotions(sBodyText)

    End Sub

    ''' <summary>
    ''' Works out which notions apply to the current garment, then writes them as one bullet list
    ''' under a Notions heading. The first Select only sets local flags and lengths (iZipper,
    ''' iZipOffset, iHem, iLeotRib, bWaistband); nothing is written until the flag test that follows
    ''' it. Type 10 is the exception: it calls FoundationNotions from inside the Select, and because
    ''' bStretch excludes type 10 its flags stay clear, so no second Notions block is written.
    ''' Style-specific elastic cutting guides are added after the list is closed.
    ''' </summary>
    Friend Sub GetPMVNotions(ByRef sBodyText As String)

        'Initialize local variables
        Dim iHem As Integer
        ' Length shown on the Back Zipper Length line; set for type 1 Fitting Top and Fitting
        ' Leotard and for type 11 when BClosure is 1. It stays 0 otherwise, and a 0 value is never
        ' printed.
        Dim iLeotRib As Integer
        ' Length shown on the plain Zipper Length line, computed as HipDepth minus one of the drop
        ' settings (CbDrop, CfDrop or SsDrop, depending on the garment type and closure) and then
        ' scaled by dUnits.
        Dim iZipOffset As Integer
        ' Chooses which notion lines the Select Case iZipper writes: 1 writes zipper lines, 2 a
        ' button size line, 3 elastic lines, and 0 none of these. A later assignment replaces an
        ' earlier one, so within a garment type the last matching Select decides the value.
        Dim iZipper As Integer
        Dim bWaistband As Boolean
        ' Holds the waist elastic amount after RoundNum, in yards when udtGlobal.iUnits is 0 and
        ' in centimetres when it is 1.
        Dim dWaistband As Double
        ' True when the stretch needle and thread lines are needed. With the parentheses the test
        ' reads: (StretchType above 0 or type 12) and not type 10. For example type 12 with
        ' StretchType 0 gives True, type 6 with StretchType 1 gives True, and type 10 with
        ' StretchType 2 gives False because FoundationNotions writes its own stretch lines.
        Dim bStretch As Boolean = (udtSetting.StretchType > 0 Or giGarmentType = 12) And giGarmentType <> 10

        Select Case giGarmentType
            Case 12 '12
                ' Type 12 always uses the elastic branch (iZipper 3); it sets no zipper length or
                ' waistband, and bStretch is already True for this type whatever StretchType
                ' holds.
                iZipper = 3

                'Activewear
            Case 1
                ' Only the three UStyle values listed set anything; any other type 1 style leaves
                ' iZipper at 0 and so gets a Notions block only when bStretch is True.
                Select Case udtStyleText.UStyle
                    Case "Fitting Top", "Fitting Leotard"
                        iZipper = 1
                        ' Back zipper length is (Cb + HipDepth) scaled by dUnits and converted
                        ' with CInt, which rounds halves to the even integer. For example Cb 16
                        ' and HipDepth 8.5 with dUnits 1 give 24.5, printed as 24.
                        iLeotRib = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
                    Case "Fitting Pants"
                        iZipper = 1
                        ' Fitting pants zipper length is HipDepth minus CbDrop, scaled and
                        ' rounded: HipDepth 9, CbDrop 1.5 and dUnits 2 give 15. If CbDrop equals
                        ' HipDepth the result is 0 and the Zipper Length line is skipped when the
                        ' list is written.
                        iZipOffset = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                    Case "Fitting Bra"
                        ' Fitting Bra leaves the routine before any output, so neither the Notions
                        ' block, the stretch lines nor any elastic cutting guide is written, even
                        ' when StretchType is above 0.
                        Exit Sub
                End Select
            Case 10
                ' FoundationNotions writes its own heading, list and stretch lines straight into
                ' sBodyText; the local flags keep their defaults, so the shared block that follows
                ' writes nothing more for type 10.
                Call FoundationNotions(sBodyText)
            Case 11
                ' UClosure 3 sets a front zipper length and UClosure 1 selects the button line.
                ' Both can still be replaced by the BClosure Select that follows.
                Select Case udtStyle.UClosure
                    Case 3
                        iZipper = 1
                        ' Front zipper length is (Cf - FNeckDepth + HipDepth) scaled by dUnits and
                        ' rounded with CInt; for example Cf 15, FNeckDepth 3, HipDepth 8 and
                        ' dUnits 1 give 20.
                        iHem = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                    Case 1
                        iZipper = 2
                End Select
                ' Runs after the UClosure Select, so a back zipper (BClosure 1) sets iZipper to 1
                ' even when UClosure 1 had chosen the button line. With UClosure 3 and BClosure 1
                ' both the Front and Back length lines are printed.
                Select Case udtStyle.BClosure
                    Case 1 'zipper
                        iLeotRib = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        iZipper = 1
                End Select
                ' Only the exact UStyle "Leotard" turns on the waist elastic line for type 11;
                ' other styles get notions only through their closures or bStretch.
                If udtStyleText.UStyle = "Leotard" Then bWaistband = True
            Case 8
                ' For type 8 the notion comes from LClosure: 1 gives the button line, 3 and 6 a
                ' CfDrop-based zipper length unless the style is Sarong or Paper Bag, 7 an
                ' SsDrop-based length, and any other value clears iZipper.
                Select Case udtStyle.LClosure
                    Case 1
                        iZipper = 2
                    Case 3
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iZipper = 0
                                ' Exit Select leaves only the inner LStyle Select; control
                                ' continues with the LWaist Select, so Sarong and Paper Bag can
                                ' still get a waistband line.
                                Exit Select
                            Case Else
                                ' Length is HipDepth minus CfDrop, scaled by dUnits and rounded:
                                ' HipDepth 8 and CfDrop 0.5 with dUnits 2 give 15.
                                iZipOffset = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                                iZipper = 1
                        End Select
                    Case 7
                        ' LClosure 7 measures from SsDrop instead: HipDepth 8 and SsDrop 1 with
                        ' dUnits 1 give 7.
                        iZipOffset = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iZipper = 1
                    Case 6
                        Select Case udtStyleText.LStyle
                            Case "Sarong", "Paper Bag"
                                iZipper = 0
                                Exit Select
                            Case Else
                                iZipOffset = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                                iZipper = 1
                        End Select
                    Case Else
                        iZipper = 0
                End Select
                ' The waist elastic line is tied to LWaist 3 alone; every other LWaist value sets
                ' bWaistband to False explicitly.
                Select Case udtStyle.LWaist
                    Case 3
                        bWaistband = True
                    Case Else
                        bWaistband = False
                End Select
            Case 6
                ' Pants follow the skirt pattern with different drops: LClosure 3 or 8 uses
                ' CfDrop, 7 uses SsDrop and 6 uses CbDrop, each as HipDepth minus that drop,
                ' scaled by dUnits and rounded with CInt.
                Select Case udtStyle.LClosure
                    Case 3, 8
                        iZipOffset = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iZipper = 1
                    Case 7
                        iZipOffset = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iZipper = 1
                    Case 6
                        iZipOffset = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iZipper = 1
                    Case Else
                        ' Without one of the listed closures, only the Sailor style gets the
                        ' button line (iZipper 2); Exit Select inside the If leaves the LClosure
                        ' Select and goes on to the LWaist check.
                        If udtStyleText.LStyle = "Sailor" Then
                            iZipper = 2
                            Exit Select
                        Else
                            iZipper = 0
                        End If
                End Select

                Select Case udtStyle.LWaist
                    Case 3
                        ' LWaist 3 gives a waistband line for every pants style except Dojo Pants,
                        ' which keeps the False default.
                        If udtStyleText.LStyle <> "Dojo Pants" Then bWaistband = True
                    Case Else
                        bWaistband = False
                End Select
            ' Types 7 and 9 leave iZipper at 0 and bWaistband False, so they get a Notions
            ' heading only for a stretch fabric.
            Case 7

            Case 9

        End Select

        ' The heading and list row open only when there is a zipper, button, elastic, waistband
        ' or stretch needle line to show.
        If (iZipper > 0) Or (bWaistband) Or bStretch Then
            ' Heading, row and items are written only inside this test, and the closing
            ' EndBulletListRowHTML uses the same test, so a row opened here is always closed and
            ' no close is written without an open.
            Call InsertImageDivider()
            Call InsertGSHeadingHTML("Notions", sBodyText)
            'create the HTML table row for the bullet list
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            ' Only one of the zipper, button or elastic branches runs, chosen by iZipper; the
            ' waistband and stretch lines are added to the same list afterwards, in that order.
            Select Case iZipper
                Case 1
                    ' ZipperType 3 replaces the computed lengths with a measuring instruction, so
                    ' iZipOffset, iHem and iLeotRib are not printed in that case even when they
                    ' are non-zero.
                    If udtSetting.ZipperType = 3 Then
                        Call AppendBulletItemHTMLArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        Select Case giGarmentType
                            ' Types 6 and 8 get no extra line here; every other type reaching this
                            ' branch gets the fullest-part reminder.
                            Case 6, 8
                            Case Else
                                Call AppendBulletItemHTMLArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' Each computed length is printed only when non-zero, so a garment shows
                        ' one, two or three lines. For example type 11 with UClosure 3 and
                        ' BClosure 1 shows Front and Back lengths but no plain Zipper Length. The
                        ' unit label is udtGlobal.sUnits in lower case, and the trailing
                        ' String.Empty adds no text.
                        If iZipOffset <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & iZipOffset & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        If iHem <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Front Zipper Length:  " & iHem & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        If iLeotRib <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & iLeotRib & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                    End If

                Case 2
                    ' Button size is ButtonWidth scaled by dUnits and passed through RoundNum
                    ' before the lower-case unit label is appended.
                    Call AppendBulletItemHTMLArrow("gold", "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnits.ToLower, sBodyText)
                Case 3
                    ' Only the UStyle value "Leotard" gets the generic Elastic wording; every
                    ' other style reaching this branch gets the Swimwear elastic wording.
                    ' SetUnitTextPositions is given both width strings and supplies the width text
                    ' shown.
                    If udtStyleText.UStyle = "Leotard" Then
                        Call AppendBulletItemHTMLArrow("gold", "Elastic - " & SetUnitTextPositions("3/8", "1") & " wide.  See elastic cutting guide below and style summary for determining elastic lengths.", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow("gold", "Swimwear elastic - " & SetUnitTextPositions("3/8", "1") & " wide.  See elastic cutting guide below and style summary for determining elastic lengths.", sBodyText)
                    End If
                    ' Shorty panty style adds a second, wider elastic line for the waistband on
                    ' top of the edge elastic line already written.
                    If udtStyleText.PantyStyle = "Shorty" Then Call AppendBulletItemHTMLArrow("gold", "Elastic - " & SetUnitTextPositions("1", "2.5") & " wide for shorty waistband.", sBodyText)
            End Select

            ' The waist elastic amount depends on udtGlobal.iUnits; a value other than 0 or 1
            ' writes no waistband line even though bWaistband helped open the list.
            If bWaistband Then
                Select Case udtGlobal.iUnits
                    Case 0
                        ' Yards are WaistCir divided by 12 and then by 3, that is by 36: WaistCir
                        ' 30 gives 0.8333 before RoundNum. The width is WaistbandWidth as stored,
                        ' labelled ins, with no scaling.
                        dWaistband = RoundNum(udtMeas.WaistCir / 12 / 3)
                        Call AppendBulletItemHTMLArrow("gold", "Elastic:  " & dWaistband & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic", sBodyText)
                    Case 1
                        ' The metric length is WaistCir times dUnits, and the width is also scaled
                        ' by dUnits and rounded; WaistCir 30 with dUnits 2.5 gives 75 before
                        ' RoundNum.
                        dWaistband = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits)
                        Call AppendBulletItemHTMLArrow("gold", "Elastic:  " & dWaistband & " cms of " & RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits) & " cms wide elastic", sBodyText)
                End Select
            End If
        End If

        'Set up STRETCH thread for swimwear and certain fabric types

        If bStretch Then
            ' Swimwear (type 12) always gets the stretch needle and thread; other types get them
            ' only when StretchType is above 0. Foundations list them in FoundationNotions
            ' instead.
            Call AppendBulletItemHTMLArrow(GetArrowColor, "new STRETCH needle in size 75/11", sBodyText)
            Call AppendBulletItemHTMLArrow("gray", "100% polyester thread.", sBodyText)
        End If

        'Complete the HTML table and add to the HTML string
        If (iZipper > 0) Or (bWaistband) Or bStretch Then Call EndBulletListRowHTML(sBodyText)

        'Add additional instructions
        Select Case giGarmentType
            ' These elastic cutting guides are written after the Notions list is closed, so each
            ' helper starts its own section; they run whether or not a Notions list was written
            ' above.
            Case 1 '1
                If udtStyleText.UStyle = "Fitting Leotard" Then
                    Call CutLeotardElastic(sBodyText)
                End If
            Case 11 '11
                ' For type 11 the leotard guide needs the exact Leotard style and is skipped when
                ' LeotardLegStyle is 4.
                If udtStyleText.UStyle = "Leotard" And udtStyle.LeotardLegStyle <> 4 Then
                    Call CutLeotardElastic(sBodyText)
                End If
            Case 6 '6
                Select Case udtStyleText.LStyle
                    ' Only these exact panty LStyle values of type 6 get the panty elastic guide;
                    ' any other pants style gets none.
                    Case "Briefs", "Hip Huggers", "Bikinis", "Thong", "Waist Brief", "Bloomers"
                        Call CutPantyElastic(sBodyText)
                End Select
            Case 12 '12
                Select Case udtStyleText.BodiceStyle
                    ' The swimwear elastic guide depends only on BodiceStyle, so a bodice not
                    ' listed, such as String or Plunge, gets no elastic guide.
                    Case "Tank", "Bandeau", "Cut Out", "Halter", "One Shoulder", "Spaghetti Strap", "Ballerina"
                        Call CutSwimwearElastic(sBodyText)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Writes the Notions block for foundation garments: heading, one bullet list chosen by UStyle,
    ''' optional stretch needle lines, and for Body Shaper a swimwear elastic guide after the list.
    ''' A UStyle with no Case still gets the heading and a list holding at most the stretch lines.
    ''' </summary>
    Friend Sub FoundationNotions(ByRef sBodyText As String)

        ' iZipper is fixed at 1 and bWaistband stays False, so the test that follows always passes
        ' and the heading and list are always written for foundations.
        Dim iZipper As Integer = 1
        Dim bWaistband As Boolean
        If iZipper > 0 Or bWaistband Then
            Call InsertImageDivider()
            Call InsertGSHeadingHTML("Notions", sBodyText)
            'create the HTML table row for the bullet list
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            ' Filled only in the corset Case by GetCorsetClosure and read right after; its value
            ' picks between the hooks-and-eyes and grommets-and-lacing lines.
            Dim sClosure As String
            Select Case udtStyleText.UStyle
                Case "Underwire Bra"
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra band elastic " & SetUnitTextPositions("3/8", "1") & " wide for upper edges and " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("3/4", "2") & " for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap adjusters - optional", sBodyText)
                    ' BraClosure 100 is the only value that adds the Bra hooks line; the three bra
                    ' cases check it the same way.
                    Select Case udtStyle.BraClosure
                        Case 100
                            Call AppendBulletItemHTMLArrow("gold", "Bra hooks", sBodyText)
                    End Select
                    Call AppendBulletItemHTMLArrow("gray", "Underwire casing", sBodyText)
                    ' Only Underwire Bra adds the Underwires line after the casing; Full Coverage
                    ' Bra names bias tape as an alternative casing and Unwired Bra lists the
                    ' casing alone.
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Underwires", sBodyText)
                Case "Full Coverage Bra"
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra band elastic " & SetUnitTextPositions("3/8", "1") & " wide for upper edges and " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("3/4", "2") & " for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap adjusters - optional", sBodyText)
                    Select Case udtStyle.BraClosure
                        Case 100
                            Call AppendBulletItemHTMLArrow("gold", "Bra hooks", sBodyText)
                    End Select
                    Call AppendBulletItemHTMLArrow("gray", "Underwire casing or bias tape", sBodyText)
                Case "Unwired Bra"
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra band elastic " & SetUnitTextPositions("3/8", "1") & " wide for upper edges and " & SetUnitTextPositions("1/2", "1.25") & " to " & SetUnitTextPositions("3/4", "2") & " for bra bands.  See Style Summary for determining elastic lengths.", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap elastic, purchased straps, ribbon, cording, or decorative trim", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra strap adjusters - optional", sBodyText)
                    Select Case udtStyle.BraClosure
                        Case 100
                            Call AppendBulletItemHTMLArrow("gold", "Bra hooks", sBodyText)
                    End Select
                    Call AppendBulletItemHTMLArrow("gray", "Underwire casing", sBodyText)
                Case "Longline Bra"
                    ' Longline Bra lists a generic Closure line and no elastic width text, unlike
                    ' the three bra styles before it.
                    Call AppendBulletItemHTMLArrow("gold", "Closure", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap elastic , purchased straps, ribbon, cording, or decorative trim", sBodyText)
                Case "Seamless Bra"
                    Call AppendBulletItemHTMLArrow("gold", "Bias binding", sBodyText)
                Case "Pasties"
                    Call AppendBulletItemHTMLArrow("gold", "Purchased ribbon or straps", sBodyText)
                Case "Decollete"
                    Call AppendBulletItemHTMLArrow("gold", "Purchased ribbon, straps, bias binding or other decorative trim", sBodyText)
                ' All these corset-like styles share the boning and bias tape lines; Bra Top
                ' Corset alone adds straps and optional adjusters, and the closure line comes from
                ' GetCorsetClosure.
                Case "Bustier", "Bra Top Corset", "Waist Cincher", "Corset Stay 1", "Corset Stay 2", "Renaissance Stay", "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset"
                    sClosure = GetCorsetClosure()
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "boning", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "bias tape for boning", sBodyText)
                    If udtStyleText.UStyle = "Bra Top Corset" Then Call AppendBulletItemHTMLArrow(GetArrowColor, "purchased straps, ribbon, or cording", sBodyText)
                    If udtStyleText.UStyle = "Bra Top Corset" Then Call AppendBulletItemHTMLArrow("gold", "strap adjusters - optional", sBodyText)
                    ' Only the four exact closure strings listed add a line; any other value
                    ' returned by GetCorsetClosure adds no closure line.
                    Select Case sClosure
                        Case "Back Hooks", "Front Hooks"
                            Call AppendBulletItemHTMLArrow("gold", "hooks and eyes", sBodyText)
                        Case "Back Lacing", "Front Lacing"
                            Call AppendBulletItemHTMLArrow("gold", "grommets and lacing", sBodyText)
                    End Select
                Case "Teddy"
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Snap tape for crotch closure", sBodyText)
                    Call AppendBulletItemHTMLArrow("gold", "Purchased ribbon, straps, bias binding or other decorative trim", sBodyText)
                Case "Body Shaper"
                    Call AppendBulletItemHTMLArrow("gold", "Elastic " & SetUnitTextPositions("3/8", "1") & " wide.  See Style Summary for determining elastic lengths.", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap elastic , purchased straps, ribbon, cording, or decorative trim", sBodyText)
            End Select
            ' Stretch lines here depend on StretchType alone, since GetPMVNotions leaves type 10
            ' out of its bStretch test; both places write the same needle and thread text.
            If udtSetting.StretchType > 0 Then
                Call AppendBulletItemHTMLArrow(GetArrowColor, "new STRETCH needle in size 75/11", sBodyText)
                Call AppendBulletItemHTMLArrow("gray", "100% polyester thread.", sBodyText)
            End If

            'Complete the HTML table and add to the HTML string
            Call EndBulletListRowHTML(sBodyText)

            'Add additional instructions
            If udtStyleText.UStyle = "Body Shaper" Then
                ' Body Shaper reuses the swimwear elastic guide, written after the Notions list is
                ' closed so it forms its own section.
                Call CutSwimwearElastic(sBodyText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the cutting list for type 1 fitting garments. Each UStyle Case opens and closes its
    ''' own row, so an unlisted UStyle writes no row at all rather than an empty one.
    ''' </summary>
    Friend Sub GetPMVSlopersNumToCut(ByRef sBodyText As String)

        Select Case udtStyleText.UStyle
            Case "Fitting Bra"
                'create the HTML table row for the bullet list
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Cup: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow("gold", "Bra Back: Cut 2", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
            Case "Fitting Top"
                'create the HTML table row for the bullet list
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Top Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Top Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Top Sleeve: Cut 2", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
            Case "Fitting Pants"
                'create the HTML table row for the bullet list
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
                ' Fitting Pants list a waistband only when LWaist is 1; any other LWaist gives the
                ' front and back pieces only.
                If udtStyle.LWaist = 1 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)
                End If
                Call EndBulletListRowHTML(sBodyText)
            Case "Fitting Leotard"
                'create the HTML table row for the bullet list
                Call CreateBulletListRowHTML(sColSpan, sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Leotard Sleeve: Cut 2", sBodyText)
                Call EndBulletListRowHTML(sBodyText)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the cutting list for type 11 into one row opened here and closed after all additions,
    ''' then appends pants, sleeve, collar, pocket and hemline sections. Lines come from UStyle
    ''' first, then from additions keyed on Panel Shirt, BodiceStyle, leotard length, crotch panel,
    ''' a skirt LStyle and BClosure 2, so one garment can collect lines from several of these
    ''' blocks.
    ''' </summary>
    Friend Sub GetPMVActivewearNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Classic, Leotard and Bodysuit pick pieces by BodiceStyle; three bodice styles have fixed
        ' front and back counts, and all others derive them from neckline, closure and dart
        ' settings.
        Select Case udtStyleText.UStyle
            Case "Classic", "Leotard", "Bodysuit"
                'Bodice
                Select Case udtStyleText.BodiceStyle
                    Case "Scarf Wrap"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    Case "One Shoulder"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1", sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1", sBodyText)
                    Case "Ballerina"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                    ' The front is cut in two when FNeckline is 14, 19 or 100, or when UClosure is
                    ' non-zero; only UClosure 0 with another neckline gives one piece on the fold.
                    Case Else
                        'Front
                        Select Case udtStyle.FNeckline
                            Case 14, 19, 100
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                                End Select
                        End Select
                        ' FDarts 100 adds a separate side front piece; any other FDarts value adds
                        ' none.
                        Select Case udtStyle.FDarts
                            Case 100
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)
                        End Select
                        'Back
                        Select Case udtStyle.BNeckline
                            ' The back becomes two pieces in four ways, checked in order:
                            ' BNeckline 100, BClosure 1, 2 or 5, CbBackStyle 2, or a Leotard with
                            ' BClosure 0. Example: a Leotard with BNeckline 0, BClosure 0 and
                            ' CbBackStyle 0 gets Back - Cut 2, while a Classic with the same
                            ' values gets Back - Cut 1 on fold.
                            Case 100
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                            Case Else
                                Select Case udtStyle.BClosure
                                    Case 1, 2, 5
                                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                                    Case Else
                                        If udtStyle.CbBackStyle = 2 Then
                                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                                        Else
                                            If udtStyleText.UStyle = "Leotard" And udtStyle.BClosure = 0 Then
                                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                                            Else
                                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                                            End If
                                        End If
                                End Select
                        End Select
                        ' BDarts 100 adds the side back piece, mirroring the FDarts check on the
                        ' front.
                        Select Case udtStyle.BDarts
                            Case 100
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
                        End Select
                End Select

            ' Yoga Top, Hoodie and Sport Bra have fixed piece lists that ignore the neckline,
            ' closure and dart fields.
            Case "Yoga Top"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
            Case "Hoodie"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                'Add hood
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hood - Cut 2", sBodyText)
            Case "Sport Bra"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps - Cut 2", sBodyText)
                'Band
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Band - Cut 1 on fold", sBodyText)
            ' Other UStyle values use a shorter rule than the Classic path: the front is two
            ' pieces for FNeckline 14 or 100 (19 is not included), and the back ignores
            ' CbBackStyle and the Leotard test, depending only on BNeckline 100 or BClosure 1, 2
            ' or 5.
            Case Else
                'Front
                Select Case udtStyle.FNeckline
                    Case 14, 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                        End Select
                End Select
                Select Case udtStyle.FDarts
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2", sBodyText)
                End Select
                'Back
                Select Case udtStyle.BNeckline
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.BClosure
                            Case 1, 2, 5
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 1 on fold", sBodyText)
                        End Select
                End Select
                'Side Back
                Select Case udtStyle.BDarts
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
                End Select
        End Select

        'Style additions
        If udtStyleText.UStyle = "Panel Shirt" Then
            ' These additions run for any UStyle, after the main pieces, so their lines always
            ' follow the front and back lines in the same row.
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel - Cut 2", sBodyText)
        End If
        ' Strap and tie lines depend only on BodiceStyle, so they can appear for any UStyle whose
        ' own Case already listed other pieces.
        Select Case udtStyleText.BodiceStyle
            Case "Spaghetti Strap"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps (Optional) - Cut 2 or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties - Cut 4", sBodyText)
        End Select

        'Leotard Bottom
        If udtStyleText.UStyle = "Leotard" Then
            ' Leotard bottom pieces are listed only for ULength 1 or 2; other lengths add no panty
            ' lines here.
            Select Case udtStyle.ULength
                Case 1, 2
                    'Lower Front
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Panties Front: Cut 1 on fold", sBodyText)
                        Case 1, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Panties Front: Cut 2", sBodyText)
                        Case 2
                            'Nothing
                    End Select
                    'Lower Back
                    Select Case udtStyle.BClosure
                        Case 1, 2, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Panties Back: Cut 2", sBodyText)
                        Case 0, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Panties Back: Cut 1 on fold", sBodyText)
                        Case 4
                            'Nothing
                    End Select
            End Select
        End If

        ' CrotchPanel adds a panel and an optional lining only for the exact Leotard style; other
        ' type 11 styles ignore the flag here.
        If udtStyleText.UStyle = "Leotard" And udtStyle.CrotchPanel = True Then
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel - Cut 1 on fold", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel Lining - Cut 1 on fold (optional)", sBodyText)
        End If

        'skirt
        If udtStyle.ULength > 0 And udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
            ' A skirt block is added for any UStyle with ULength above 0 except Bodysuit and
            ' Leotard, whose lower pieces come from the leotard block or the jumpsuit pants
            ' routine. An LStyle not listed adds nothing.
            Select Case udtStyleText.LStyle
                Case "Classic"
                    'Skirt Front
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                        Case 1, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                        Case 2
                            'Nothing
                    End Select
                    'Skirt Back
                    Select Case udtStyle.BClosure
                        Case 1, 2, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                        Case 0, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                        Case 4
                            'Nothing
                    End Select
                ' Gored repeats the Classic front and back closure rule and then always adds the
                ' lower side front and side back pieces.
                Case "Gored"
                    'Skirt Front
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                        Case 1, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                        Case 2
                            'Nothing
                    End Select
                    'Skirt Back
                    Select Case udtStyle.BClosure
                        Case 1, 2, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                        Case 0, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                        Case 4
                            'Nothing
                    End Select
                    'Skirt Side Front
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Lower Side Front: Cut 2", sBodyText)
                    'Skirt Side Back
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Lower Side Back: Cut 2", sBodyText)
                Case "Gathered"
                    'Skirt Front
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                        Case 1, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                        Case 2
                            'Nothing
                    End Select
                    'Skirt Back
                    Select Case udtStyle.BClosure
                        Case 1, 2, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                        Case 0, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                        Case 4
                            'Nothing
                    End Select
                ' Flounced, Handkerchief and Slash Waist list fixed pieces and ignore both
                ' closures.
                Case "Flounced"
                    'Skirt
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                Case "Handkerchief"
                    'Hip
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                Case "Scarf Hem"
                    'Skirt Front
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                        Case 1, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 2", sBodyText)
                        Case 2
                            'Nothing
                    End Select
                    'Skirt Back
                    Select Case udtStyle.BClosure
                        Case 1, 2, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 2", sBodyText)
                        Case 0, 3, 14
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                        Case 4
                            'Nothing
                    End Select
                Case "Slash Waist"
                    'Hip
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1", sBodyText)
            End Select
        End If
        ' BClosure 2 adds the neck gusset for any UStyle, as the last line before the row is
        ' closed.
        If udtStyle.BClosure = 2 Then
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Gusset: Cut 1", sBodyText)
        End If

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

        ' Bodysuit pants get a row of their own, written only after this row is closed; ULength 0
        ' skips them.
        If udtStyle.ULength <> 0 And udtStyleText.UStyle = "Bodysuit" Then
            Call GetPMVJumpsuitPantsNumToCut(sBodyText)
        End If

        ' These four sections follow every activewear list in this fixed order, after all rows
        ' written above.
        Call GetSleevesNumToCut(sBodyText)
        Call GetPMVCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the cutting list for type 12 as one row: bodice pieces chosen by UStyle and
    ''' BodiceStyle, then panty pieces for Bikini and Tankini, then skirt pieces for any LStyle.
    ''' Lining text is added to most pieces through two suffix strings. Lining 2 and a ShelfBra
    ''' value are written into udtStyle before anything is listed, and those values remain in
    ''' udtStyle after the routine returns.
    ''' </summary>
    Friend Sub GetPMVSwimwearNumToCut(ByRef sBodyText As String)

        ' Suffix appended to one-piece-on-fold lines; stays empty unless Lining is 2.
        Dim sLining As String = ""
        ' Suffix appended to two-piece lines, kept in step with sLining.
        Dim sLiningSA As String = ""
        ' Lining is set to 2 unconditionally, so both Lining tests that follow pass and every
        ' suffixed line carries lining text.
        udtStyle.Lining = 2
        ' ShelfBra becomes True for every bodice except Ballerina; the value is stored in udtStyle
        ' and not read again in this routine.
        Select Case udtStyleText.BodiceStyle
            Case "Ballerina"
                udtStyle.ShelfBra = False
            Case Else
                udtStyle.ShelfBra = True
        End Select

        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1 on fold"
        If udtStyle.Lining = 2 Then sLiningSA = "; Lining: Cut 2"

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' A UStyle other than Maillot, Bikini or Tankini writes no bodice or panty lines, leaving
        ' only the skirt lines that follow this Select.
        Select Case udtStyleText.UStyle
            Case "Maillot"
                'Bodice
                Select Case udtStyleText.BodiceStyle
                    ' Maillot bodices with ULength above 0 add lower pieces whose count depends on
                    ' LDarts: 1 gives four lower pieces, 2 gives three (no lower side back), and
                    ' any other value gives two.
                    Case "Tank", "Bandeau", "Halter", "Spaghetti Strap"
                        If udtStyle.ULength > 0 Then
                            ' Within each LDarts branch, FDarts above 0 adds side front and side
                            ' back bodice pieces before the lower pieces are listed.
                            If udtStyle.LDarts = 1 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Back: Cut 2" & sLiningSA, sBodyText)
                            ElseIf udtStyle.LDarts = 2 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                            Else
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                            End If
                        Else
                            'upper front
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                            ' Without length the back is two pieces with the two-piece suffix,
                            ' while the front stays one piece on the fold.
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                            If udtStyle.FDarts > 0 Then
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                            End If
                        End If

                        ' The crotch panel is checked inside each bodice Case, so a Maillot bodice
                        ' style with no Case gets no crotch panel line even when CrotchPanel is
                        ' True.
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If
                        ' Bandeau adds straps with lining text; Halter adds ties as Cut 2 with no
                        ' lining suffix.
                        If udtStyleText.BodiceStyle = "Bandeau" Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2" & sLiningSA, sBodyText)
                        ElseIf udtStyleText.BodiceStyle = "Halter" Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 2", sBodyText)
                        End If

                    ' Ballerina follows the Maillot LDarts pattern when ULength is above 0 but
                    ' adds no straps or ties lines.
                    Case "Ballerina"
                        If udtStyle.ULength > 0 Then
                            If udtStyle.LDarts = 1 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Back: Cut 2" & sLiningSA, sBodyText)
                            ElseIf udtStyle.LDarts = 2 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                            Else
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                            End If
                        Else
                            'upper front
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2" & sLiningSA, sBodyText)
                            ' Without length Ballerina cuts both front and back in two, unlike the
                            ' other Maillot bodices whose front stays on the fold.
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        End If
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If

                    Case "One Shoulder"
                        ' One Shoulder pieces are cut singly, so the fold lining text is swapped
                        ' for "Cut 1" for the front and back, then set back for the fold pieces
                        ' below.
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1" & sLining, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1" & sLining, sBodyText)
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1 on fold"
                        ' One Shoulder lists only lower pieces here, with no FDarts side pieces;
                        ' its LDarts counts match the other Maillot cases.
                        If udtStyle.ULength > 0 Then
                            If udtStyle.LDarts = 1 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Back: Cut 2" & sLiningSA, sBodyText)
                            ElseIf udtStyle.LDarts = 2 Then
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Side Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Side Front: Cut 2" & sLiningSA, sBodyText)
                            Else
                                'Lower Front
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                                'Lower Back
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back: Cut 1 on fold" & sLining, sBodyText)
                            End If
                        End If
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If
                    ' Cut Out, Plunge and Inset Bra Top have fixed lists that ignore ULength,
                    ' LDarts and FDarts.
                    Case "Cut Out"
                        'Upper Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front: Cut 1 on fold" & sLining, sBodyText)
                        'Upper Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        'Lower Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front: Cut 1 on fold" & sLining, sBodyText)
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If
                    Case "Plunge"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2" & sLiningSA, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If
                    ' The straps and loop lines carry no lining suffix.
                    Case "Inset Bra Top"
                        'Lower Half
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top: Cut 1 on fold" & sLining, sBodyText)
                        'Upper Half
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        'Straps
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 4", sBodyText)
                        'Loop
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Loop: Cut 1", sBodyText)
                        If udtStyle.CrotchPanel = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                        End If
                End Select
            ' Bikini lists the top by BodiceStyle and then always adds panty pieces, so an
            ' unlisted BodiceStyle still gets the panty lines.
            Case "Bikini"
                'Bodice
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Spaghetti Strap"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                        If udtStyle.FDarts > 0 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                        End If
                    ' Bandeau lists an extra Front Lining line plus a knot piece, and both lack a
                    ' lining suffix.
                    Case "Bandeau"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Lining: Cut 1 on fold", sBodyText)
                        'Knot
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Knot: Cut 1", sBodyText)
                        'Straps
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2" & sLiningSA, sBodyText)
                    Case "Halter"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                        'Ties
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 2", sBodyText)
                    Case "One Shoulder"
                        ' Same swap as in Maillot, set back after the back so the non-Shorty
                        ' Panty Front, Panty Back and Crotch Panel lines after this Select keep
                        ' the fold lining text.
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1" & sLining, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1" & sLining, sBodyText)
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1 on fold"
                    Case "Gathered Band"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        'Knot
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Knot: Cut 1", sBodyText)
                        'Straps
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2" & sLiningSA, sBodyText)
                    Case "Horizontal Bra"
                        'Bra Cups
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Bra Cup: Cut 2" & sLiningSA, sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Bra Cup: Cut 2" & sLiningSA, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        'Straps
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2" & sLiningSA, sBodyText)
                    Case "Seamless"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2" & sLiningSA, sBodyText)
                        'Back
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                    Case "String"
                        'Bra
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra: Cut 2" & sLiningSA, sBodyText)
                        'Straps
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
                End Select

                ' Shorty panties are two front and two back pieces and skip the side pieces and
                ' crotch panel. Any other PantyStyle uses fold pieces, LDarts side pieces (1 gives
                ' side front and side back, 2 side front only) and the CrotchPanel flag.
                If udtStyleText.PantyStyle = "Shorty" Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Front: Cut 2" & sLiningSA, sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Back: Cut 2" & sLiningSA, sBodyText)
                Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Front: Cut 1 on fold" & sLining, sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Back: Cut 1 on fold" & sLining, sBodyText)
                    If udtStyle.LDarts = 1 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Front: Cut 2" & sLiningSA, sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Back: Cut 2" & sLiningSA, sBodyText)
                    ElseIf udtStyle.LDarts = 2 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Front: Cut 2" & sLiningSA, sBodyText)
                    End If
                    If udtStyle.CrotchPanel = True Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                    End If
                End If
            ' Tankini bodices list only upper pieces: all three LDarts branches write the same
            ' front, back and FDarts side lines, so LDarts changes only the panty side pieces that
            ' follow.
            Case "Tankini"
                'Bodice
                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "Spaghetti Strap"
                        If udtStyle.ULength > 0 Then
                            If udtStyle.LDarts = 1 Then
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'LSFront
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                            ElseIf udtStyle.LDarts = 2 Then
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'LSFront
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                            Else
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'LSFront
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                            End If
                        Else
                            'LFront
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                            'LBack
                            If udtStyle.BNeckline = 100 Then
                                ' Without length the back becomes two pieces when BNeckline is
                                ' 100, otherwise one on the fold.
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                            Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                            End If
                            'LSFront
                            If udtStyle.FDarts > 0 Then
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                            End If
                        End If
                        If udtStyleText.BodiceStyle = "Bandeau" Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2" & sLiningSA, sBodyText)
                        ElseIf udtStyleText.BodiceStyle = "Halter" Then
                            ' Tankini halter ties are Cut 4 with no lining suffix.
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 4", sBodyText)
                        End If
                    ' Ballerina mirrors the Tankini bodice rule, except that without length both
                    ' front and back are cut in two, and the LDarts branch for other values lists
                    ' no FDarts side pieces.
                    Case "Ballerina"
                        If udtStyle.ULength > 0 Then
                            If udtStyle.LDarts = 1 Then
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'LSFront
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                            ElseIf udtStyle.LDarts = 2 Then
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                                'LSFront
                                If udtStyle.FDarts > 0 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2" & sLiningSA, sBodyText)
                                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2" & sLiningSA, sBodyText)
                                End If
                            Else
                                'LFront
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold" & sLining, sBodyText)
                                'LBack
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold" & sLining, sBodyText)
                            End If
                        Else
                            'LFront
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2" & sLiningSA, sBodyText)
                            'LBack
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2" & sLiningSA, sBodyText)
                        End If
                    Case "One Shoulder"
                        ' Same swap, set back after the back so the panty and crotch panel
                        ' lines after this Select keep the fold lining text.
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1"
                        'LFront
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1" & sLining, sBodyText)
                        'LBack
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1" & sLining, sBodyText)
                        If udtStyle.Lining = 2 Then sLining = "; Lining: Cut 1 on fold"
                End Select

                ' Same panty rule as Bikini: Shorty gets two-piece front and back only, other
                ' styles get fold pieces, LDarts side pieces and the crotch panel flag.
                If udtStyleText.PantyStyle = "Shorty" Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Front: Cut 2" & sLiningSA, sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Back: Cut 2" & sLiningSA, sBodyText)
                Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Front: Cut 1 on fold" & sLining, sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Back: Cut 1 on fold" & sLining, sBodyText)
                    If udtStyle.LDarts = 1 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Front: Cut 2" & sLiningSA, sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Back: Cut 2" & sLiningSA, sBodyText)
                    ElseIf udtStyle.LDarts = 2 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Panty Side Front: Cut 2" & sLiningSA, sBodyText)
                    End If
                    If udtStyle.CrotchPanel = True Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold" & sLining, sBodyText)
                    End If
                End If
        End Select


        ' Skirt lines depend only on LStyle and are added for every UStyle, with no lining suffix;
        ' an unlisted LStyle adds none before the row is closed.
        Select Case udtStyleText.LStyle
            Case "Classic"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Gored"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
                'Skirt Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Lower Side Front: Cut 2", sBodyText)
                'Skirt Side Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Lower Side Back: Cut 2", sBodyText)
            Case "Gathered"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Flounced"
                'Skirt
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)
            Case "Handkerchief"
                'Hip
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)
            Case "Scarf Hem"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt Back: Cut 1 on fold", sBodyText)
            Case "Slash Waist"
                'Hip
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 1", sBodyText)
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the type 10 cutting list in one row. Each UStyle has a fixed list; only the
    ''' Underwire/Unwired bra case and the Bustier/Bra Top Corset case branch on a setting. An
    ''' unlisted UStyle leaves an empty row.
    ''' </summary>
    Friend Sub GetPMVFoundationNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        Select Case udtStyleText.UStyle
            Case "Underwire Bra", "Unwired Bra"
                ' NursingStyle adds an Upper Cup Underlay line; the Mastectomy branch and the
                ' plain branch write the same five lines. NursingStyle is tested first, so it
                ' decides when both flags are set. The optional lining and stabilizer lines follow
                ' for all three branches.
                If udtStyle.NursingStyle Then
                    'Upper Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2", sBodyText)
                    'Upper Cup Lining/Interfacing
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup Underlay: Cut 2", sBodyText)
                    'Lower Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Cup: Cut 2", sBodyText)
                    'Center Piece
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1", sBodyText)
                    'Bra Back
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Back: Cut 2", sBodyText)
                    'Straps
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
                ElseIf udtStyle.Mastectomy Then
                    'Upper Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2", sBodyText)
                    'Lower Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Cup: Cut 2", sBodyText)
                    'Center Piece
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1", sBodyText)
                    'Bra Back
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Back: Cut 2", sBodyText)
                    'Straps
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
                Else
                    'Upper Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2", sBodyText)
                    'Lower Cup
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Cup: Cut 2", sBodyText)
                    'Center Piece
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1", sBodyText)
                    'Bra Back
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Back: Cut 2", sBodyText)
                    'Straps
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
                End If
                'Upper Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                'Lower Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                'Center Piece
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1 Stabilizer or Fusible KNIT interfacing", sBodyText)
            ' Full Coverage splits the lower cup into right and left pieces, each with its own
            ' optional lining line.
            Case "Full Coverage Bra"
                'Upper Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2", sBodyText)
                'Lower Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Right Cup: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Left Cup: Cut 2", sBodyText)
                'Center Piece
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1", sBodyText)
                'Bra Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Back: Cut 2", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
                'Upper Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                'Lower Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Right Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Left Cup Lining or Padding: Cut 2 (optional)", sBodyText)
                'Center Piece
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Piece: Cut 1 Stabilizer or Fusible KNIT interfacing", sBodyText)
            ' Longline gives lining only for the upper cup, inline with its count, and adds a side
            ' back piece.
            Case "Longline Bra"
                'Upper Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Cup: Cut 2; Cut 2 lining", sBodyText)
                'Lower Cup
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Right Cup: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Left Cup: Cut 2", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Side Back: Cut 2", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
            Case "Seamless Bra"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Lining
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2 Lining (optional)", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2 Lining (optional)", sBodyText)
            Case "Pasties"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra: Cut 4", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
            Case "Decollete"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra: Cut 2", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
            ' Corset and Waist Cincher share eight pieces, each cut two with two lining.
            Case "Corset", "Waist Cincher"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Front - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front - Cut 2; Cut 2 lining", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mid Side Back - Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2; Cut 2 lining", sBodyText)
            Case "Teddy"
                ' Teddy picks the front pieces by Styleline; the back and straps are added for
                ' every Styleline.
                Select Case udtStyleText.Styleline
                    Case "Bra Top"
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                        'Bra Top
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Top: Cut 2", sBodyText)
                        'Bra Bottom
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Bra Bottom: Cut 2", sBodyText)
                    Case Else
                        'Front
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                        'Lace Panel
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Lace Panel: Cut 2", sBodyText)
                End Select
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
            Case "Body Shaper"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Shelf Bra
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Shelf Bra: Cut 1 on fold", sBodyText)
                'Crotch Panel
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Panel: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 (optional)", sBodyText)
            ' The period corset styles each list fixed pieces with lining and interfacing counts;
            ' tabs, straps, busk pocket and bias binding appear only in the styles that list them.
            Case "16th Early Corset 1"
                'Center Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "16th Early Corset 2"
                'Center Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "16th Late Corset"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
            Case "17th Corset 1"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "17th Corset 2"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
            Case "18th Corset"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Side
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                'Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2; Cut 2 lining; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Busk Pocket: Cut 1 on fold - OPTIONAL", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            ' BraClosure 100 changes both centre pieces: the centre front becomes four pieces and
            ' the centre back one on the fold; any other value gives a fold centre front and a
            ' two-piece centre back.
            Case "Bustier", "Bra Top Corset"
                'Center Front
                If udtStyle.BraClosure = 100 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 4", sBodyText)
                Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Front: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                End If
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2; Cut 2 lining", sBodyText)
                'Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2; Cut 2 lining", sBodyText)
                'Center Back
                If udtStyle.BraClosure = 100 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
                Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 2; Cut 2 lining", sBodyText)
                End If
                'Side Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2; Cut 2 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2; Cut 2 lining", sBodyText)
                'Bias Binding
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding: Cut to fit after corset is constructed", sBodyText)
            Case "Corset Stay 1"
                'Stay
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Stay: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
                'Tabs
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tabs: Cut number desired", sBodyText)
            Case "Corset Stay 2"
                'Stay
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Stay: Cut 1 on fold; Cut 1 lining on fold; Cut 1 interfacing on fold", sBodyText)
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes a jumpsuit cutting list: bodice pieces by UStyle and strap or tie additions in one
    ''' row, then, after that row is closed, pants pieces when ULength is non-zero, followed by
    ''' sleeve, collar, pocket and hemline sections.
    ''' </summary>
    Friend Sub GetPMVJumpsuitsNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)

        'Bodice
        Select Case udtStyleText.UStyle
            ' One Shoulder and Asian have fixed bodice lists; every other UStyle uses two fronts
            ' and two backs with dart-driven side pieces and, for ULength 3, midriff pieces.
            Case "One Shoulder"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1", sBodyText)
            Case "Asian"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Side Front
                Select Case udtStyle.FDarts
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Front: Cut 2", sBodyText)
                End Select
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Side Back
                Select Case udtStyle.BDarts
                    Case 100
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back - Cut 2", sBodyText)
                End Select
                'midriff
                Select Case udtStyle.ULength
                    Case 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Midriff Back: Cut 2", sBodyText)
                End Select
        End Select

        'Style additions
        Select Case udtStyleText.UStyle
            ' Straps and ties are keyed on UStyle values, so they are added on top of the Case
            ' Else bodice list above.
            Case "Sundress", "Strapped", "Strapless", "Overalls"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Straps: Cut 2 or Cut 4", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ties: Cut 4", sBodyText)
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

        ' The pants list opens its own row, so it must come after the EndBulletListRowHTML call
        ' above.
        If udtStyle.ULength <> 0 Then
            Call GetPMVJumpsuitPantsNumToCut(sBodyText)
        End If

        Call GetSleevesNumToCut(sBodyText)
        Call GetPMVCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the lower-body pieces of a jumpsuit or bodysuit in a row of its own. Unlike
    ''' GetPMVPantsNumToCut it adds no crotch, waistband, pocket or hemline lines; both callers
    ''' shown add pockets and hemlines themselves after sleeves and collars.
    ''' </summary>
    Friend Sub GetPMVJumpsuitPantsNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        'pants with leg extension?
        Select Case udtStyleText.LStyle
            ' Only Bike Pants, Chevron and Princess have their own lists; every other LStyle gets
            ' a plain front and back.
            Case "Bike Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Padding - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Padding - Cut 2", sBodyText)
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back - Cut 2", sBodyText)
            Case "Princess"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
                'Lower Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
            Case Else
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the type 6 cutting list: pieces by LStyle, then skort panel, gusset and waistband
    ''' lines in the same row, followed by pocket and hemline sections after the row is closed.
    ''' </summary>
    Friend Sub GetPMVPantsNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            Case "Dojo Pants"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Belt Loops
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1", sBodyText)
                'Crotch gusset
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
                'Leg gusset
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Leg Gusset: Cut 1", sBodyText)
            ' Boxers notes stretch fabric for the centre back and lists the fly's interfacing and
            ' lining in the same line.
            Case "Boxers"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Center Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Center Back: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
                'Fly
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Fly: Cut 2; Cut 2 interfacing, if desired; Cut 2 lining (can be fashion fabric or lining, as desired)", sBodyText)
            ' No Sideseam and Leggings use one combined front/back pattern cut twice.
            Case "No Sideseam", "Leggings"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 2", sBodyText)
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Back - Cut 2", sBodyText)
            Case "Stretch Yoke"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Yoke
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold - in stretch fabric such as rib knit", sBodyText)
            Case "Contoured"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Side Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
            Case "Side Panel"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            Case "Princess"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Back: Cut 2", sBodyText)
                'Lower Side Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Pants Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Back: Cut 2", sBodyText)
            Case "Bike Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Padding - Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Padding - Cut 2", sBodyText)
            Case "Running Shorts"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                'Waistband
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front Waistband: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back Waistband: Cut 2", sBodyText)
            ' Wrap Over Pants lists the two fronts as separate single pieces, with a two-piece
            ' back.
            Case "Wrap Over Pants"
                'Lower Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1", sBodyText)
                'Lower Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
            ' Any LStyle without its own Case gets two fronts and two backs.
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
        End Select

        'Crotch panel?
        If udtStyle.SkortPanel Then
            ' SkortPanel and PantGusset are independent flags, so both lines can appear in the
            ' same list.
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Skort Panel: Cut 1", sBodyText)
        End If
        If udtStyle.PantGusset Then
            Call AppendBulletItemHTMLArrow(GetArrowColor, "Crotch Gusset: Cut 1", sBodyText)
        End If
        ' Running Shorts skip the waistband lines since their own Case already lists front and
        ' back waistbands; other styles add a line only for LWaist 1, 8, 9 or 10.
        Select Case udtStyleText.LStyle
            Case "Running Shorts"
                'Nothing
            Case Else
                Select Case udtStyle.LWaist
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)
                    Case 8
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbing: Cut 1", sBodyText)
                    Case 9, 10
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
                End Select
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

        ' Pockets and hemlines follow after the row is closed; pants get no sleeve or collar
        ' sections.
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the type 8 cutting list: pieces by LStyle, a waistband line by LWaist, then pocket
    ''' and hemline sections after the row is closed.
    ''' </summary>
    Friend Sub GetPMVSkirtsNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            ' Front and back counts follow LClosure, each from its own Select. For example
            ' LClosure 6 gives Front on the fold and Back Cut 2, LClosure 3 gives Front Cut 2 and
            ' Back on the fold, and 4 or 5 give neither line. A value not listed in a Select adds
            ' no line from it.
            Case "Classic", "Scarf Hem", "Flared"
                'Skirt Front
                'Skirt Back
                Select Case udtStyle.LClosure
                    Case 0, 6, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case 3, 14
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case 0, 3, 7, 14
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                    Case 4
                        'Nothing
                    Case 5
                        'Nothing
                End Select
            Case "Handkerchief", "Circle"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 2", sBodyText)
            Case "Sarong"
                'Right Front
                'Left Front
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Right Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Left Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Tie End: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            Case "Slash Waist"
                'Hip
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Skirt: Cut 1", sBodyText)
            ' Side Panel uses a narrower LClosure set: 14 gives Front Cut 2 but no Back line, and
            ' 7 gives neither; the side panel line is always added.
            Case "Side Panel"
                'Skirt Front
                'Skirt Back
                Select Case udtStyle.LClosure
                    Case 0, 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                    Case 3, 14
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case 0, 3
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
                'Side Panel
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Side Panel: Cut 2", sBodyText)
            Case "One Seam"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front/Back: Cut 1 on fold", sBodyText)
            ' Cabana always lists upper and lower fronts and a flounce; the back depends on
            ' LClosure 0 or 7 (on the fold) or 6 (two pieces).
            Case "Cabana"
                'Lower
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Upper Front - Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lower Front - Cut 1", sBodyText)
                Select Case udtStyle.LClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Flounce - Cut 1", sBodyText)
            Case "Stretch Yoke"
                'Skirt Front
                'Skirt Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoke: Cut 1 on fold", sBodyText)
            ' Any LStyle without its own Case gets two fronts and two backs.
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 2", sBodyText)
        End Select

        ' Sarong and Running Shorts get no waistband line; LWaist 6 is the only value that can add
        ' belt loops, and only when BeltLoops is True.
        Select Case udtStyleText.LStyle
            Case "Running Shorts", "Sarong"
                'Nothing
            Case Else
                Select Case udtStyle.LWaist
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 1", sBodyText)
                    Case 8
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbing: Cut 1", sBodyText)
                    Case 9, 10
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                        If udtStyle.BeltLoops = True Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                        End If
                    Case 7
                        'Nothing
                End Select
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

        ' Same closing sections as pants: pockets then hemlines, each after this row is closed.
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the collar section when CollarStyle is above 0, as one row whose lines are labelled
    ''' with udtStyleText.CollarStyle. Most counts depend on BClosure: a non-zero back closure gives
    ''' separate pieces instead of one cut on the fold. CollarStyle 0 or below writes nothing, not
    ''' even an empty row.
    ''' </summary>
    Friend Sub GetPMVCollarsNumToCut(ByRef sBodyText As String)

        'Add the collar information
        If udtStyle.CollarStyle > 0 Then
            ' For CollarStyle 100 a note is written before the row is opened, so it sits outside
            ' the bullet list.
            Select Case udtStyle.CollarStyle
                Case 100
                    Call InsertGSNoteHTML("The " & udtStyleText.CollarStyle & " collar is a detached collar.", sBodyText)
            End Select
            'Create the HTML table row for the bullet list
            Call CreateBulletListRowHTML(sColSpan, sBodyText)
            Select Case udtStyle.CollarStyle
                ' Both closures must be non-zero for the two-piece bias collar; if either is 0 the
                ' collar is one piece on the bias.
                Case 23, 25
                    If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2 on bias", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 1 on bias", sBodyText)
                    End If
                Case 19
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Revere Facing: Cut 2; Cut 1 interfacing", sBodyText)
                ' CollarStyle 18 picks one of four lists: BClosure non-zero or zero, crossed with
                ' LapelStyle 3 or any other value.
                Case 18
                    If udtStyle.BClosure > 0 Then
                        Select Case udtStyle.LapelStyle
                            Case 3
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar Facing: Cut 4; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Upper Collar: Cut 4; Cut 2 interfacing", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Under Collar: Cut 4", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                    Else
                        Select Case udtStyle.LapelStyle
                            Case 3
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Upper Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Under Collar: Cut 2", sBodyText)
                                Call AppendBulletItemHTMLArrow(GetArrowColor, "Notched Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                        End Select
                    End If
                Case 20
                    Call AppendBulletItemHTMLArrow(GetArrowColor, "Shawl Collar Facing: Cut 2; Cut 2 interfacing", sBodyText)
                ' Styles 7 and 26 add a collar stand line whose count follows BClosure in the same
                ' way as the collar line.
                Case 7, 26
                    If udtStyle.BClosure > 0 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2; Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar Stand: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor, "Collar Stand: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                Case 100 'Man tailored collar - detached collar foldline and cutting line are same. No seamline.
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 1 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                ' Styles 8, 9 and 11 carry the ribbing warning and are two pieces with a back
                ' closure, otherwise one on the fold.
                Case 8, 9, 11
                    If udtStyle.BClosure > 0 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2 - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 1 on fold - If using ribbing fabric, DO NOT cut on the bias.", sBodyText)
                    End If
                Case 12
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                Case 27
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Hood: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Hood Center: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Hood Visor: Cut 2; Cut 1 interfacing", sBodyText)
                ' Style 10 always lists the tab placket first, then a collar counted by BClosure.
                Case 10
                    'placket
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Tab Placket: Cut 1; Cut 1 interfacing", sBodyText)
                    'collar
                    If udtStyle.BClosure > 0 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
                Case 13, 14, 30
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                Case 15
                    'collar
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Inset: Cut 1; Cut 1 interfacing", sBodyText)
                Case 22
                    Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                ' Style 3 gives one piece on the fold only for BClosure 0; every other value gives
                ' two pieces with two interfacing.
                Case 3
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 1 on fold; Cut 1 interfacing on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2; Cut 2 interfacing", sBodyText)
                    End Select
                ' Any other CollarStyle above 0 uses the general rule: four pieces with two
                ' interfacing when BClosure is above 0, otherwise two on the fold with one
                ' interfacing.
                Case Else
                    If udtStyle.BClosure > 0 Then
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 4; Cut 2 interfacing", sBodyText)
                    Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor, udtStyleText.CollarStyle & " Collar: Cut 2 on fold; Cut 1 interfacing on fold", sBodyText)
                    End If
            End Select

            'Complete the HTML table and add to the HTML string
            Call EndBulletListRowHTML(sBodyText)

        End If

    End Sub

    ''' <summary>
    ''' Writes the type 9 accessories list in one row. Each UStyle has a fixed list that mixes cut
    ''' pieces with supplies such as zippers, elastic, ribbon and fiberfill; an unlisted UStyle
    ''' leaves an empty row.
    ''' </summary>
    Friend Sub GetPMVAccessoriesNumToCut(ByRef sBodyText As String)

        'create the HTML table row for the bullet list
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                'Front
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Front: Cut2", sBodyText)
                'Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Back: Cut 1 on fold", sBodyText)
                'Belt
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt: Cut 2", sBodyText)
                'Strap
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap: Cut 2", sBodyText)
                'Elastic
                Call AppendBulletItemHTMLArrow(GetArrowColor, "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            Case "Neck Roll"
                'Neck Roll
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Fiberfill to stuff", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, String.Empty, sBodyText)
            Case "Neck Pillow"
                'Pillow
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Neck Pillow: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Fiberfill: enough to stuff pillow", sBodyText)
            Case "Eye Mask"
                'Mask
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            Case "Bath Mitt"
                'Mitt
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Lining: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Batting: Cut 4", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bias Binding", sBodyText)
            Case "Turban"
                'Turban
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Turban: Cut 2 of fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Small length of Elastic", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "1 button", sBodyText)
            Case "Thumbed Mitts"
                'Mitt
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Mitt: Cut 4", sBodyText)
            Case "Sun Hat"
                'Crown, Brim and Band
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Crown - Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Brim - Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Band - Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                'Hood
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hood: Cut 1 in fashion fabric", sBodyText)
                'Band
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                'Hat
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            Case "Reticule"
                'Reticule and Ruffle
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ruffle (Optional): Cut 2", sBodyText)
            Case "Hand Warmer"
                'Muff Body
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                'Muff Pocket & Lining
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                'Muff Flap
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Muff Flap: Cut 2", sBodyText)
                'Hanging Strap
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            Case "Garment Bag"
                'Bag Lower Front and Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Lower Front and Back: Cut 2 on fold of fabric", sBodyText)
                'Bag Upper Front and Back
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                'Bag Top
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Top: Cut 2 of fabric", sBodyText)
                'Bag Side
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Garment Bag Side: Cut 2 of fabric", sBodyText)
                'Zipper
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Long Zipper", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Short piece of Ribbon, if desired", sBodyText)
            Case "Bottle Carrier"
                'Bottle carrier Bag
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                'Bottle Carrier Bottom
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                'Bottle Carrier Strap
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Laundry Bag"
                'Bag Body & Lining
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                'Drawstring
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Locker Caddy"
                'Bag Body
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                'Small Pocket
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                'Tall Pocket
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                'Ribbon
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                'Bag Body
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                'Pocket
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            Case "Laptop Case"
                'Bag Body & Lining
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                'Shoulder Straps
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                'Heavy Duty Zipper
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                'Sleeve
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                'Right and Left Pockets
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                'Case body & lining
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Case Body: Cut 2 of fabric", sBodyText)
                'Case Flap
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                'Belt loop
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                'Straps for closure
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                'MP3 Case
                Call AppendBulletItemHTMLArrow(GetArrowColor, "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                'Belt Loop
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                'Band
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                'Facing
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                'Arm Band
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Armband: Cut 2", sBodyText)
            Case "Yoga Mat Bag"
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Yoga Mat Bag - Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Bottom - Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor, "Bag Straps - Cut 1 in Fashion Fabric", sBodyText)
        End Select

        'Complete the HTML table and add to the HTML string
        Call EndBulletListRowHTML(sBodyText)

    End Sub

#End Region

End Module
