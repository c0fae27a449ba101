''' <summary>
''' Appends the "Patterns to Cut" and "Notions" sections of a guide sheet to an HTML string that
''' every procedure here takes ByRef. It chooses its lines from the garment type in giGarmentType,
''' the numeric codes in udtStyle, the style names in udtStyleText and the values in udtMeas,
''' udtSetting and udtGlobal. GetPMKNumToCut writes the heading, hands off to one list builder for
''' the garment type, and then always calls GetPMKNotions. Each list builder opens a list row,
''' appends one "Piece: Cut n" bullet per piece by branching on those codes and names, and closes
''' the row before calling any follow-on helper, so the rows opened here never contain one another.
''' Dresses and jumpsuits write a second row for their skirt or pants portion, and the order of the
''' calls fixes the order of the sections in the output; FillGSPMKArrays is a separate entry that
''' fills a step array and then writes guide steps for the garment type.
''' </summary>
Module modGSPMKNumToCut
    ''' <summary>
    ''' Column span passed to every list row this module opens, so all lists span the same three
    ''' columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Builds the step arrays and guide steps for the current garment type. Types 2, 3, 4, 5 and 7
    ''' share the sheath steps. A type with no case writes nothing. sBodyText is ByRef because .NET
    ''' strings are immutable, so appended HTML would not reach the caller through a ByVal copy.
    ''' </summary>
    Friend Sub FillGSPMKArrays(ByRef sBodyText As String)
        ' The types handled here are a wider set than GetPMKNumToCut lists: 4 and 7 get guide
        ' steps from this method but no cut list there. Every branch passes sBodyText on ByRef, so
        ' whatever the called writer appends lands in the caller's string.
        Select Case giGarmentType
            Case 1
                ' Fitting garments (1) and accessories (9) go straight to a guide writer, so no
                ' step array is filled on these two paths in this method.
                Call PMKFitGarmentGuide(sBodyText)
            Case 2, 3, 4, 5, 7
                ' The step array is filled before the steps are written from it.
                Call FillTopStepsArray()
                Call SheathGuideSheetSteps(sBodyText)
            ' Pants repeat the fill-then-write order used for tops, each with its own array
            ' routine; swapping the two calls would have the steps written before their array is
            ' filled in this call.
            Case 6
                Call FillPantsStepsArray()
                Call PantGuideSheetSteps(sBodyText)
            Case 8
                Call FillSkirtsStepsArray()
                Call SkirtGuideSheetSteps(sBodyText)
            ' Accessories take the same direct path as fitting garments, with no array fill first.
            Case 9
                Call PMKAccessoriesGarmentGuide(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the "Patterns to Cut" heading, then the list for the garment type, then Notions. The
    ''' heading is written for every type, so a type with no case below gets the heading with no
    ''' list under it.
    ''' </summary>
    Friend Sub GetPMKNumToCut(ByRef sBodyText As String)
        Call InsertImageDivider()
        Call InsertGSHeadingHTML("Patterns to Cut", sBodyText)
        ' Types 4 and 7, which FillGSPMKArrays treats as sheath garments, have no case here and
        ' none in GetPMKNotions either, so for them this method writes the heading and nothing
        ' under it. Case 3 is listed before case 2, which has no effect because each value appears
        ' once.
        Select Case giGarmentType
            Case 1
                Call GetPMKSlopersNumToCut(sBodyText)
            Case 3
                ' Dresses and jumpsuits each write more than one list row: the bodice row, then
                ' the skirt or pants row, then the sleeve, collar, pocket and hemline helpers.
                Call GetPMKDressesNumToCut(sBodyText)
            Case 2
                Call GetPMKBlousesNumToCut(sBodyText)
            Case 5
                Call GetPMKJumpsuitsNumToCut(sBodyText)
            Case 6
                Call GetPMKPantsNumToCut(sBodyText)
            Case 8
                Call GetPMKSkirtsNumToCut(sBodyText)
            Case 9
                ' Accessories list their supplies inside the cut list, because the Notions call
                ' after this block writes nothing for type 9.
                Call GetPMKAccessoriesNumToCut(sBodyText)
        End Select

        ' Notions always follows the pattern lists and decides for itself whether to print
        ' anything.
        Call GetPMKNotions(sBodyText)
    End Sub

    ''' <summary>
    ''' Writes the Notions section. iNumToPrint is both the gate and the selector: 0 prints nothing,
    ''' 1 prints zipper lengths, and 2 prints the button size. bElasticLength adds an elastic line
    ''' on top of either.
    ''' </summary>
    Friend Sub GetPMKNotions(ByRef sBodyText As String)
        ' Every local here starts at its Visual Basic default (0 or False) on each call, so a
        ' garment type or closure that assigns nothing leaves iNumToPrint at 0 and bElasticLength
        ' at False, and the test before the output block then skips the whole section.
        Dim iNumToPrint As Integer
        Dim iZipperLength As Integer
        Dim iBackZipperLength As Integer
        Dim iFrontZipperLength As Integer
        Dim bElasticLength As Boolean
        ' dElastic holds RoundNum's result for whichever unit branch runs and is only ever joined
        ' into the elastic text.
        Dim dElastic As Double

        ' Garment types with no case here, including accessories (9), leave iNumToPrint at 0 and
        ' never get a Notions section.
        Select Case giGarmentType
            ' Only the top among the fitting garments gets a zipper; fitting pants and skirts
            ' never reach the elastic logic, which exists only for types 6 and 8, so they get no
            ' Notions section at all.
            Case 1
                ' Only "Fitting Top" sets a zipper. The other fitting styles leave iNumToPrint at
                ' 0, so they print no notions.
                Select Case udtStyleText.UStyle
                    Case "Fitting Top"
                        ' The sloper zipper runs the full center back plus hip depth, scaled by
                        ' dUnits and rounded by CInt. CInt rounds halves to the even neighbour.
                        ' For example, Cb 16 + HipDepth 8 = 24 with dUnits 1 gives 24; a factor of
                        ' 2.54 would give 60.96, which rounds to 61.
                        iBackZipperLength = CInt((udtMeas.Cb + udtSetting.HipDepth) * udtGlobal.dUnits)
                        iNumToPrint = 1
                End Select
            ' These are the blouse, dress and jumpsuit types that GetPMKNumToCut dispatches.
            ' Nothing in this branch sets bElasticLength, so for these types the Notions block
            ' opens only through iNumToPrint.
            Case 2, 3, 5
                ' Front closures 1, 2 and 4 select the button line, 3 selects a front zipper, and
                ' anything else selects nothing. The back closure below can still override this.
                Select Case udtStyle.UClosure
                    Case 3
                        ' The front zipper runs from the front neck depth down to hip depth: Cf −
                        ' FNeckDepth + HipDepth. For example, 14 − 3 + 8 = 19 before the dUnits
                        ' factor.
                        iFrontZipperLength = CInt((udtMeas.Cf - udtSetting.FNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    ' Button layouts compute no length here; the size is worked out later from
                    ' udtSetting.ButtonWidth when the output block runs.
                    Case 1, 2, 4
                        iNumToPrint = 2
                    ' A front closure outside 1 to 4, such as 0 or 5, gives no notions from the
                    ' front, so the section then appears only if the back closure below is 1.
                    Case Else
                        iNumToPrint = 0
                End Select
                ' This runs after the front-closure choice and overwrites iNumToPrint. A back
                ' closure of 1 turns a button layout (2) into a zipper layout (1), which drops the
                ' button-size line. With front closure 3 and back closure 1, both lengths are set
                ' and both print under case 1.
                Select Case udtStyle.BClosure
                    Case 1
                        ' The style name is an exact string comparison against
                        ' udtStyleText.UStyle, so any other spelling takes the neck-based formula
                        ' in the Else.
                        If udtStyleText.UStyle = "Infinity" Then
                            ' The Infinity back zipper starts at the center-back drop rather than
                            ' at the neck. For example, HipDepth 8 and CbDrop 2 give 6.
                            iBackZipperLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        Else
                            ' For example, Cb 16 − BNeckDepth 1 + HipDepth 8 = 23 before scaling.
                            iBackZipperLength = CInt((udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.HipDepth) * udtGlobal.dUnits)
                        End If
                        iNumToPrint = 1
                End Select
            ' Pants take their zipper from LClosure rather than the bodice closures. Nothing in
            ' this branch sets iNumToPrint to 2, so pants never print a button line.
            Case 6
                Select Case udtStyle.LClosure
                    ' The three closure positions differ only in which drop is subtracted from hip
                    ' depth: 3 uses CfDrop, 7 uses SsDrop, 6 uses CbDrop. For example, HipDepth 8
                    ' and CfDrop 1 give a 7-unit zipper.
                    Case 3
                        ' Example: HipDepth 9, CfDrop 1.5 and dUnits 2.54 give 7.5 × 2.54 = 19.05,
                        ' which CInt turns into 19. CInt throws an OverflowException if the scaled
                        ' value falls outside the Integer range.
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    Case 7
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    Case 6
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    ' With a closure of, say, 0 the zipper is off, but bElasticLength may still be
                    ' set below, and then the Notions block opens with only the elastic line.
                    Case Else
                        iNumToPrint = 0
                End Select
                ' The waist select runs after the closure select and touches only bElasticLength,
                ' so the zipper and the elastic are decided independently and both can print in
                ' the same list.
                Select Case udtStyle.LWaist
                    Case 3
                        ' Dojo Pants never get elastic on waist option 3, although other pants
                        ' with the same value do.
                        If udtStyleText.LStyle <> "Dojo Pants" Then
                            bElasticLength = True
                        End If
                    ' Not applies to the whole comparison, because = binds tighter than Not in
                    ' Visual Basic, so this reads as "WaistFit is not 1"; WaistFit 0 or 2 gives
                    ' elastic.
                    Case 1
                        ' A WaistFit of 1 suppresses elastic on waist option 1.
                        If Not udtStyle.WaistFit = 1 Then
                            bElasticLength = True
                        End If
                    Case Else
                        bElasticLength = False
                End Select
            ' Skirts differ from pants only in closure 1 and in the waist-3 elastic rule below;
            ' the three zipper formulas are the same.
            Case 8
                ' Same zipper rules as pants, plus closure 1, which prints the button size instead
                ' of a zipper length.
                Select Case udtStyle.LClosure
                    ' The skirt button line carries no length; its size comes from ButtonWidth in
                    ' the output block. A skirt with LClosure 1, LWaist 1 and a WaistFit other
                    ' than 1 prints both a button size and an elastic line.
                    Case 1
                        iNumToPrint = 2
                    Case 3
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CfDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    Case 7
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.SsDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    Case 6
                        iZipperLength = CInt((udtSetting.HipDepth - udtSetting.CbDrop) * udtGlobal.dUnits)
                        iNumToPrint = 1
                    Case Else
                        iNumToPrint = 0
                End Select
                ' As with pants, only waist options 1 and 3 can set elastic; every other value
                ' clears it.
                Select Case udtStyle.LWaist
                    Case 3
                        ' Unlike pants, skirts with waist option 3 always get elastic, whatever
                        ' the style.
                        bElasticLength = True
                    Case 1
                        ' Same WaistFit rule as pants: fit 1 means no elastic on waist option 1.
                        If Not udtStyle.WaistFit = 1 Then
                            bElasticLength = True
                        End If
                    Case Else
                        bElasticLength = False
                End Select
        End Select

        ' The elastic line is written inside this block, so the block also opens when elastic
        ' is needed, even if iNumToPrint is 0.
        If iNumToPrint > 0 OrElse bElasticLength Then
            ' The Notions divider and heading are written only inside this If, so unlike "Patterns
            ' to Cut" this heading never appears with nothing under it.
            Call InsertImageDivider()
            Call InsertGSHeadingHTML("Notions", sBodyText)
            ' The row opened here stays open through the zipper or button lines and the elastic
            ' line, and is closed at the end of the same If, so the open and close calls stay
            ' paired whichever branches run.
            Call CreateBulletListRowHTML(sColSpan, sBodyText)

            ' iNumToPrint only ever holds 0, 1 or 2 from the code above. It is 0 here only when
            ' elastic is needed, and then this select writes nothing and only the elastic line
            ' follows.
            Select Case iNumToPrint
                Case 1
                    ' ZipperType 3 replaces every computed length with a measuring instruction,
                    ' and the lengths worked out above are not shown. Pants and skirts (types 6
                    ' and 8) also skip the hip-depth note.
                    If udtSetting.ZipperType = 3 Then
                        ' Zipper lines always use the fixed "gold" arrow, while button and elastic
                        ' lines take GetArrowColor.
                        Call AppendBulletItemHTMLArrow("gold", "Zipper Length: measure seam for zipper length", sBodyText)
                        Select Case giGarmentType
                            Case 6, 8
                            Case Else
                                Call AppendBulletItemHTMLArrow("gold", "For garments longer than hip depth, zipper should extend past the fullest part of the body", sBodyText)
                        End Select
                    Else
                        ' Each length prints only when it is nonzero. A length that CInt rounds to
                        ' 0 is left out, and lengths not set for this garment type stay at their
                        ' default of 0.
                        If iZipperLength <> 0 Then
                            ' udtGlobal.sUnits.ToLower runs each time a length line is written; if
                            ' sUnits were Nothing the call would throw a NullReferenceException
                            ' before the line is appended. Example: iZipperLength 7 with sUnits
                            ' "Inches" gives "Zipper Length:  7 inches".
                            Call AppendBulletItemHTMLArrow("gold", "Zipper Length:  " & iZipperLength & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        If iFrontZipperLength <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Front Zipper Length:  " & iFrontZipperLength & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                        ' The back length is written after any general or front length, so a
                        ' garment with two zippers lists the front first and the back second,
                        ' whatever order the lengths were set in above.
                        If iBackZipperLength <> 0 Then
                            Call AppendBulletItemHTMLArrow("gold", "Back Zipper Length:  " & iBackZipperLength & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
                        End If
                    End If
                ' Case 2 has no ZipperType test, since the button line has no measuring
                ' alternative. The size is scaled like the zipper lengths but rounded by RoundNum
                ' rather than CInt; for example ButtonWidth 0.5 with dUnits 2.54 is 1.27 before
                ' RoundNum.
                Case 2
                    ' The button size is ButtonWidth scaled by dUnits and passed through RoundNum,
                    ' then labelled with the lower-cased unit name.
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Button Size:  " & RoundNum(udtSetting.ButtonWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnits.ToLower & String.Empty, sBodyText)
            End Select
            ' The elastic line goes into the same list after the zipper or button lines, and runs
            ' even when the select above wrote nothing.
            If bElasticLength Then
                ' Only iUnits 0 and 1 are handled. Any other value prints no elastic line, even
                ' when bElasticLength is True.
                Select Case udtGlobal.iUnits
                    Case 0
                        ' WaistCir / 12 / 3 treats WaistCir as inches: 12 inches per foot, 3 feet
                        ' per yard. A 30-inch waist gives 30 / 36 ≈ 0.83 yards before RoundNum.
                        ' The width beside it is printed unscaled, labelled in inches.
                        dElastic = RoundNum(udtMeas.WaistCir / 12 / 3)
                        ' The & operator turns the Double values into text using the current
                        ' culture, so the decimal separator in the printed yardage follows the
                        ' machine's regional settings.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Elastic:  " & dElastic & " yds of " & udtSetting.WaistbandWidth & " ins wide elastic ", sBodyText)
                    ' Example: WaistCir 30 with dUnits 2.54 gives 76.2 before RoundNum, and a
                    ' WaistbandWidth of 1 becomes 2.54 for the width.
                    Case 1
                        ' Metric elastic is the waist circumference itself scaled by dUnits, and
                        ' the width is scaled by the same factor. Only the yard case converts to a
                        ' different unit.
                        dElastic = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Elastic:  " & dElastic & " cms of " & RoundNum(udtSetting.WaistbandWidth * udtGlobal.dUnits) & " cms wide elastic ", sBodyText)
                End Select
            End If
            Call EndBulletListRowHTML(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Fitting garments. For the skirt, a waistband (LWaist 1) comes with a split back; otherwise
    ''' the back is cut on the fold. Pants add a waistband only for LWaist 1.
    ''' </summary>
    Friend Sub GetPMKSlopersNumToCut(ByRef sBodyText As String)
        ' Every list builder in this module starts with CreateBulletListRowHTML(sColSpan, ...) and
        ' ends with EndBulletListRowHTML; a fitting style name other than the three below still
        ' gets an opened and closed row with no items in it.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The three fitting styles are matched by exact name, and no closure code is read, so the
        ' top back is always a pair and the top front is always on the fold.
        Select Case udtStyleText.UStyle
            Case "Fitting Top"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Front: Cut 1 on fold", sBodyText)
                ' GetPMKNotions gives "Fitting Top" a back zipper length and no front one, which
                ' matches the two back halves listed here.
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Sleeve: Cut 2", sBodyText)
            Case "Fitting Pants"
                ' Fitting pants list front and back as pairs and get no Notions section at all,
                ' since GetPMKNotions sets nothing for them.
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Pants Back: Cut 2", sBodyText)
                If udtStyle.LWaist = 1 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
                End If
            Case "Fitting Skirt"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                ' Example: LWaist 1 gives three lines, front on fold, back cut 2 and waistband cut
                ' 1; LWaist 0 gives two lines with both front and back on the fold.
                If udtStyle.LWaist = 1 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1", sBodyText)
                Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                End If
        End Select
        ' Closing the row ends the fitting list; no sleeve, collar, pocket or hemline helper is
        ' called for fitting garments.
        Call EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Blouse pieces. PanelStyle 1 and 2 use fixed piece sets. Any other value picks pieces by
    ''' style name, falling back to rules built from neckline, darts, closures and yokes.
    ''' </summary>
    Friend Sub GetPMKBlousesNumToCut(ByRef sBodyText As String)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' PanelStyle is tested before the style name, so a blouse whose UStyle is "Twist" but
        ' whose PanelStyle is 1 gets the panel pieces here and never its Twist list. The strap,
        ' peplum and train passes further down still read the name.
        If udtStyle.PanelStyle = 1 Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
            ' Back closure 0 means the back has no opening, so it is cut on the fold. Any other
            ' value splits it into two halves.
            Select Case udtStyle.BClosure
                ' Panel style 1 always has a split front and paired side fronts, so only the back
                ' depends on a closure.
                Case 0
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = 2 Then
            ' The inset-panel variants differ only in the side piece: 1 gives side fronts, 2 gives
            ' side panels. Any other InsetPanel value lists no pieces at all.
            Select Case udtStyle.InsetPanel
                ' Inset panel 1 keeps the front on the fold with paired side fronts, and its back
                ' uses the same 0-versus-nonzero rule as panel style 1.
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                    ' In the blouse list, a side back is added only for back darts 100. The dress
                    ' and jumpsuit inset lists add it unconditionally.
                    Select Case udtStyle.BDarts
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                    End Select
                ' Inset panel 2 swaps side fronts for side panels and has no side-back test at
                ' all, whatever BDarts holds.
                Case 2
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
            End Select
        Else
            ' Each named blouse style carries its own piece set; any name not listed falls to the
            ' Case Else, which builds the list from neckline, darts, closures and yokes.
            Select Case udtStyleText.UStyle
                ' The twist front is always two pieces regardless of UClosure; only the back
                ' follows a closure.
                Case "Twist"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' The mock wrap front is two single, different pieces, a front and an upper front,
                ' rather than a mirrored pair.
                Case "Mock Wrap"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        ' This style lists back closures 1 to 5 explicitly, so values above 5 fall
                        ' to the fold. In the branches above, every nonzero value splits the back.
                        Case 1, 2, 3, 4, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' These three styles list single front and back pieces with no closure test, so no
                ' closure value can turn either into a pair or a fold. "Shoulder Cut Out" also
                ' gets front and back straps from the strap pass after the panel branches.
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                ' Ballerina fronts and backs are always pairs, whatever the closures hold.
                Case "Ballerina"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                ' Criss cross keeps a fixed front pair and uses the 0-versus-nonzero back rule.
                Case "Criss Cross"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' Scarf wrap keeps the back on the fold even when BClosure is nonzero, so its back
                ' never splits.
                Case "Scarf Wrap"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                ' The yoga top has the same fixed folded back as Scarf Wrap, with a single front
                ' instead of a pair.
                Case "Yoga Top"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                ' Deco lists four front lines, with the body and yoke on the fold and the upper
                ' and side fronts in pairs, ahead of the closure-driven back.
                Case "Deco"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' The puzzle front is five single sections; only the back follows the closure.
                Case "Puzzle"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Right Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' Ribbing inset tests the two closures independently, so front and back can each
                ' be split or folded in any combination, and the ribbing pair is added after every
                ' combination.
                Case "Ribbing Inset"
                    ' Front closure 0 keeps both front pieces on the fold. Any other value splits
                    ' the front and lower front together.
                    Select Case udtStyle.UClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                    End Select
                    Select Case udtStyle.BClosure
                        ' As with Mock Wrap, only back closures 1 to 5 split the back. The lower
                        ' back follows the same split as the back.
                        Case 1, 2, 3, 4, 5
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 1 on fold", sBodyText)
                    End Select
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbing: Cut 2", sBodyText)
                Case Else
                    ' Order matters here. Neckline 100 (one piece) and neckline 19 (a pair) win
                    ' over the dart and closure tests. Front darts 100 is checked next. Only then
                    ' does the front closure decide, with 0 and 7 keeping the front on the fold.
                    Select Case udtStyle.FNeckline
                        ' Neckline 100 lists a single front piece that is neither on the fold nor
                        ' paired, whatever the darts and the closure hold.
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                        Case 19
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        Case Else
                            ' Example: FNeckline 5, FDarts 100 and UClosure 0 give "Front: Cut 2",
                            ' because the dart test is reached before closure 0 could put the
                            ' front on the fold.
                            Select Case udtStyle.FDarts
                                Case 100
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                Case Else
                                    Select Case udtStyle.UClosure
                                        ' Front closures 0 and 7 both keep the front on the fold
                                        ' here; every other value splits it.
                                        Case 0, 7
                                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                    End Select
                            End Select
                    End Select

                    ' These pieces are driven by the dart style text, not by the numeric FDarts
                    ' tested above. A princess seam adds side pieces next to whichever front count
                    ' was chosen.
                    Select Case udtStyleText.FDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        Case "Panel Styleline"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    End Select
                    ' Sundress yokes are listed at double count, 2 on fold or 4, where other
                    ' styles get 1 on fold or 2. Its back yoke is listed here too, driven by the
                    ' back closure.
                    If udtStyle.FYoke Then
                        Select Case udtStyleText.UStyle
                            Case "Sundress"
                                ' Example: a sundress with FYoke set, UClosure 7 and BClosure 1
                                ' lists "Yoke Front: Cut 2 on fold" and then "Yoke Back: Cut 4",
                                ' whatever BYoke holds.
                                Select Case udtStyle.UClosure
                                    Case 0, 7
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 4", sBodyText)
                                End Select
                                Select Case udtStyle.BClosure
                                    Case 0
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 4", sBodyText)
                                End Select
                            Case Else
                                Select Case udtStyle.UClosure
                                    Case 0, 7
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                                End Select
                        End Select
                    End If
                    ' Back neckline 100 always gives a split back plus knot pieces, whatever the
                    ' back closure.
                    Select Case udtStyle.BNeckline
                        ' The knot pair replaces the closure-based back line rather than adding to
                        ' it, so with back neckline 100 no folded back is listed even when
                        ' BClosure is 0.
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 0
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            End Select
                    End Select

                    ' Back princess seams add side backs after the back itself. "Princess Panel"
                    ' adds a center panel pair as well.
                    Select Case udtStyleText.BDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                    End Select
                    ' BYoke is read independently of FYoke, so a back yoke can be listed without
                    ' any front yoke.
                    If udtStyle.BYoke Then
                        Select Case udtStyleText.UStyle
                            ' Sundress is skipped here because its back yoke is already listed
                            ' together with the front yoke above. Without this case, a sundress
                            ' with both FYoke and BYoke would list the back yoke twice.
                            Case "Sundress"
                            Case Else
                                ' For styles other than Sundress the back yoke is listed at 2 on
                                ' fold or 4, keyed to BClosure 0 against any other value; for
                                ' example BClosure 3 gives "Yoke Back: Cut 4".
                                Select Case udtStyle.BClosure
                                    Case 0
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 4", sBodyText)
                                End Select
                        End Select
                    End If
            End Select
        End If

        ' This runs for every panel style, not only for the named-style branch, so straps and
        ' peplums follow inset and panel layouts too.
        Select Case udtStyleText.UStyle
            ' These strap lines come after the whole bodice list, including inset and panel
            ' bodices, so a style name adds its straps to any panel layout.
            Case "Shoulder Cut Out"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Strap: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Strap: Cut 2", sBodyText)
            ' The off-shoulder line leaves the choice between two straps and four ties to the
            ' reader; no code branch chooses between them.
            Case "Off Shoulder"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
            ' The peplum lines depend on PeplumStyle and both closures, and this is the only place
            ' in the blouse list that reads BeltedFront and BeltedBack.
            Case "Peplum"
                ' Flounce and handkerchief peplums are one pair regardless of closure. Other
                ' peplums follow the front and back closures, and any belt piece uses the same
                ' split as its peplum.
                Select Case udtStyleText.PeplumStyle
                    Case "Flounce", "Handkerchief"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum: Cut 2", sBodyText)
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 1 on fold", sBodyText)
                                ' A belt line is written only alongside its peplum, so BeltedFront
                                ' has no effect when PeplumStyle is "Flounce" or "Handkerchief" or
                                ' when UStyle is not "Peplum".
                                If udtStyle.BeltedFront Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Front: Cut 2", sBodyText)
                                If udtStyle.BeltedFront Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Front: Cut 2", sBodyText)
                                End If
                        End Select
                        ' The peplum back uses the 0-versus-nonzero back rule; for example
                        ' BClosure 2 with BeltedBack set gives "Peplum Back: Cut 2" and then "Belt
                        ' Back: Cut 2".
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 1 on fold", sBodyText)
                                If udtStyle.BeltedBack Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 1 on fold", sBodyText)
                                End If
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Peplum Back: Cut 2", sBodyText)
                                If udtStyle.BeltedBack Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Back: Cut 2", sBodyText)
                                End If
                        End Select
                End Select
        End Select
        ' The train, its lining and the grosgrain template go at the end of the bodice list, after
        ' straps and peplum.
        If udtStyle.TrainStyle = 100 Then
            ' The same two train lines also close the dress skirt list and the standalone skirt
            ' list.
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Template: Cut 1 from grosgrain", sBodyText)
        End If
        ' The bodice row is closed here, so the sleeve, collar, pocket and hemline helpers write
        ' after a complete list.
        Call EndBulletListRowHTML(sBodyText)
        ' The four helpers run in this order for every blouse, each after the bodice row is
        ' closed, so their order fixes the order of the sleeve, collar, pocket and hemline
        ' sections in sBodyText.
        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Dress bodice pieces, then the skirt portion, then sleeves, collars, pockets and hemlines. In
    ''' the panel-style branches here, only back closure 1 splits the back; every other value keeps
    ''' it on the fold.
    ''' </summary>
    Friend Sub GetPMKDressesNumToCut(ByRef sBodyText As String)
        ' The dress bodice differs from the blouse list in its back rule for panel styles, its set
        ' of named styles and in having no peplum pass; the train lines are written by the skirt
        ' portion instead of here.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        If udtStyle.PanelStyle = 1 Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
            ' Here, unlike the blouse list, only back closure 1 gives a pair.
            Select Case udtStyle.BClosure
                ' Example: BClosure 2 gives "Back: Cut 1 on fold" here, while the blouse panel
                ' branch lists "Back: Cut 2" for the same value.
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = 2 Then
            ' An InsetPanel value other than 1 or 2 writes no bodice pieces, leaving the row with
            ' only what the strap and midriff passes add.
            Select Case udtStyle.InsetPanel
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                    ' The side back is always listed for inset panel 1 in dresses; the blouse list
                    ' adds it only for back darts 100.
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                ' The side-panel variant has no side back, as in the blouse list.
                Case 2
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
            End Select
        Else
            ' Mock Wrap, Scarf Wrap, Yoga Top and Ribbing Inset have no named case in the dress
            ' list, so dresses with those names are built by the Case Else rules; Infinity has a
            ' case here and none in the blouse list.
            Select Case udtStyleText.UStyle
                ' The infinity bodice is a single paired piece with no separate front or back;
                ' when BClosure is 1, GetPMKNotions gives it a back zipper from HipDepth − CbDrop.
                Case "Infinity"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Infinity: Cut 2", sBodyText)
                Case "Twist"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' As in blouses, these three styles have fixed single front and back pieces with
                ' no closure test.
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                Case "Ballerina"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                ' The named styles Criss Cross, Deco and Puzzle split the back for any nonzero
                ' BClosure. Example: BClosure 2 gives "Back: Cut 2" here but "Back: Cut 1 on fold"
                ' under panel style 1.
                Case "Criss Cross"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' The Deco front set matches the blouse list: body and yoke on the fold, upper and
                ' side fronts paired.
                Case "Deco"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                ' The puzzle front uses the same five single sections as in blouses.
                Case "Puzzle"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Right Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    End Select
                Case Else
                    ' Same precedence as the blouse front: neckline 100, then neckline 19, then
                    ' front darts 100, then the front closure.
                    Select Case udtStyle.FNeckline
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                        Case 19
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.FDarts
                                Case 100
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                Case Else
                                    Select Case udtStyle.UClosure
                                        Case 0, 7
                                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                        Case Else
                                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                                    End Select
                            End Select
                    End Select
                    ' The princess and panel side pieces come from the dart style name and are
                    ' added after the front, as in the blouse list.
                    Select Case udtStyleText.FDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        Case "Panel Styleline"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    End Select
                    ' Dress front yokes are 1 on fold or 2 for every style, so a dress named
                    ' "Sundress" gets no doubled counts, and its back yoke comes only from BYoke
                    ' below.
                    If udtStyle.FYoke Then
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                        End Select
                    End If
                    ' Back neckline 100 again replaces the closure-based back with a split back
                    ' and a knot pair.
                    Select Case udtStyle.BNeckline
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 0
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            End Select
                    End Select
                    Select Case udtStyleText.BDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                    End Select
                    ' Dress back yokes are listed at 1 on fold or 2, half the counts the blouse
                    ' list gives its non-sundress back yoke.
                    If udtStyle.BYoke Then
                        Select Case udtStyle.BClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                        End Select
                    End If
            End Select
        End If
        ' Strap pieces are added after the main bodice for every panel style. Dresses have no
        ' peplum branch.
        Select Case udtStyleText.UStyle
            ' The strap table matches the blouse list; no peplum case follows it for dresses.
            Case "Shoulder Cut Out"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Strap: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Strap: Cut 2", sBodyText)
            Case "Off Shoulder"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select
        ' ULength 3 adds midriff pieces. The front follows the front closure (0 and 7 on the
        ' fold), and the back splits for back closures 1 to 5.
        If udtStyle.ULength = 3 Then
            ' Example: ULength 3 with UClosure 7 and BClosure 3 gives "Midriff Front: Cut 1 on
            ' fold" and "Midriff Back: Cut 2". Any other ULength adds no midriff lines.
            Select Case udtStyle.UClosure
                Case 0, 7
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Front: Cut 1 on fold", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Front: Cut 2", sBodyText)
            End Select
            Select Case udtStyle.BClosure
                Case 1, 2, 3, 4, 5
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Back: Cut 2", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Back: Cut 1 on fold", sBodyText)
            End Select
        End If
        ' The bodice row has to close here, because GetPMKDressSkirtsNumToCut opens its own row
        ' next.
        Call EndBulletListRowHTML(sBodyText)
        ' The skirt portion is always written for dresses; jumpsuits check ULength first.
        Call GetPMKDressSkirtsNumToCut(sBodyText)
        ' Sleeves, collars, pockets and hemlines follow both the bodice row and the skirt row.
        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Skirt portion of a dress, chosen by LStyle. The splits are keyed to the bodice closures
    ''' UClosure and BClosure, not to LClosure as in the standalone skirt list.
    ''' </summary>
    Friend Sub GetPMKDressSkirtsNumToCut(ByRef sBodyText As String)
        ' The skirt portion is its own list row, separate from the bodice row that the caller has
        ' already closed.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' LStyle is matched by exact name; an unlisted name, including "Inset Hem", gets the
        ' default front and back from the Case Else at the end.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                ' Yoke splits come from the closure text rather than the numeric codes. A back
                ' zipper splits the back yoke, a side zipper keeps both yokes on the fold, and
                ' anything else splits the front yoke.
                Select Case udtStyleText.UClosure
                    ' These three branches read udtStyleText.UClosure, not the numeric UClosure
                    ' that every other split in this method uses.
                    Case "Back Zipper"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                    Case "Side Zipper"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                End Select
                ' The yoke skirt pieces carry the yoke style name in their label. A yoke style not
                ' listed here adds only the yoke pieces above.
                Select Case udtStyleText.LYoke
                    ' Draped yoke skirts list three single pieces and read no closure. Example
                    ' label: "Yoke Skirt Style: Draped Right Back: Cut 1".
                    Case "Draped"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Right Back: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Left Back: Cut 1", sBodyText)
                    ' Straight and Gathered share one branch, and the label carries the name, so a
                    ' gathered skirt with UClosure 0 prints "Yoke Skirt Style: Gathered Front: Cut
                    ' 1 on fold".
                    Case "Straight", "Gathered"
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select
                        ' The yoke skirt back splits only for the numeric BClosure 1, whatever the
                        ' closure text chose for the yoke pieces above.
                        Select Case udtStyle.BClosure
                            Case 1
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select
                    Case "Gored"
                        ' Only NumGores 100 has a piece list. Any other gore count adds nothing
                        ' under a gored yoke skirt.
                        Select Case udtStyle.NumGores
                            ' With NumGores 100 the gored yoke skirt has four lines: front by
                            ' UClosure, paired side front, back by BClosure 1 and paired side
                            ' back.
                            Case 100
                                Select Case udtStyle.UClosure
                                    Case 0, 7
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.BClosure
                                    Case 1
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    ' Handkerchief and circle yoke skirts are one pair whatever the closures,
                    ' labelled for example "Yoke Skirt Style: Circle: Cut 2".
                    Case "Handkerchief", "Circle"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select

            ' The contoured front follows UClosure, with 0 and 7 on the fold, and the back follows
            ' BClosure 1; the side front and side back are always pairs.
            Case "Contoured"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Gored"
                ' As in the yoked branch, only NumGores 100 lists pieces.
                Select Case udtStyle.NumGores
                    Case 100
                        Select Case udtStyle.UClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.BClosure
                            Case 1
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                            Case Else
                                ' With a train, the back is split even when there is no back
                                ' closure.
                                If udtStyle.TrainStyle = 100 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                                Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select
            ' The ruched skirt adds center front and center back pairs to the contoured set,
            ' giving six lines.
            Case "Ruched"
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Side Front: Cut 2", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            ' Side-panel skirts list three pairs and read no closure.
            Case "Side Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
            ' Eight-panel, shirred, circle, handkerchief and slash-waist skirts have fixed counts
            ' with no closure test.
            Case "Eight Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)
            Case "Shirred"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Shirred Skirt: Cut 2", sBodyText)
            Case "Circle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Circle Skirt: Cut 2", sBodyText)
            Case "Handkerchief"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Handkerchief Skirt: Cut 2", sBodyText)
            Case "Slash Waist"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Slash Waist Skirt: Cut 1", sBodyText)
            ' The tiered yoke front is always on the fold and the yoke back always a pair,
            ' whatever the closures.
            Case "Tiered"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                ' Tiers 1 and 2 always print. NumTiers 4 adds tier 3, and 5 adds tiers 3 and 4. So
                ' NumTiers 4 lists three tiers, 5 lists four, and 3 or less lists two.
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Back: Cut 2", sBodyText)
                End If
            ' The dress puzzle skirt mixes one folded section with four pairs, unlike the six
            ' pairs of the standalone skirt puzzle.
            Case "Puzzle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 1: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 2: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 3: Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 4: Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 5: Front: Cut 2", sBodyText)
            ' The asymmetrical skirt lists its yoke facings in the same lines as the yokes, and
            ' its back is always a pair.
            Case "Asymmetrical"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Godet: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
            ' The flounced skirt front is always on the fold and the back always a pair; only the
            ' flounce count varies.
            Case "Flounced"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Handkerchief", "Petal"
                        ' Handkerchief and petal flounces take two pieces per tier, so NumTiers 3
                        ' prints "Cut 6". Every other flounce takes one piece per tier.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut " & udtStyle.NumTiers * 2 & String.Empty, sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut " & udtStyle.NumTiers & String.Empty, sBodyText)
                End Select
            Case "Cabana"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                ' Flounce values other than "Circular" and "Gathered" add no flounce line to the
                ' cabana skirt.
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 1", sBodyText)
                    Case "Gathered"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 2", sBodyText)
                End Select
            ' The sarong lines give fashion and lining counts together, and none of them depends
            ' on a closure.
            Case "Sarong"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tie End: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            ' The front yoke and front chevrons are always on the fold; only BClosure 1 switches
            ' the back yoke and back chevrons to pairs.
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                ' Arithmetic binds tighter than &, so NumTiers + 2 is summed before it is joined
                ' to the text. NumTiers 3 prints "Cut 5 on fold". Joining with + instead of &
                ' would turn the whole expression into a numeric addition.
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                Select Case udtStyle.BClosure
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                        ' A split back doubles the chevron count instead of folding. For example,
                        ' NumTiers 3 gives (3 + 2) * 2 = 10 pieces against 5 on the fold.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & String.Empty, sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                        ' Example: NumTiers 3 with BClosure 0 prints "Skirt Back Chevrons: Cut 5
                        ' on fold", the same count as the front.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                End Select
            ' Example: UClosure 3, BClosure 0 and TrainStyle 0 give "Skirt Front: Cut 2" and
            ' "Skirt Back: Cut 1 on fold"; with TrainStyle 100 the back becomes "Cut 2".
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.BClosure
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                    Case Else
                        ' Same train rule: TrainStyle 100 splits the back even with no back
                        ' closure.
                        If udtStyle.TrainStyle = 100 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 2", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
        End Select
        ' This second pass runs after the main pieces. "Inset Hem" gets the default front and back
        ' from the Case Else above, plus its inset panel here. InsetPleats values other than 1 or
        ' 2 add no panel.
        Select Case udtStyleText.LStyle
            ' Example: "Inset Hem" with InsetPleats 2 lists the default front and back from the
            ' Case Else, then "Inset Panel: Cut 1".
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 2", sBodyText)
                    Case 2
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 1", sBodyText)
                End Select
        End Select
        ' The train pieces close the skirt portion of the dress.
        If udtStyle.TrainStyle = 100 Then
            ' For dresses the train lines are written only here, not in the bodice list, so they
            ' follow the skirt pieces and any inset panel.
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Template: Cut 1 from grosgrain", sBodyText)
        End If
        ' Closing the skirt row before returning lets GetPMKDressesNumToCut go on to the sleeves
        ' with no row left open.
        Call EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Jumpsuit bodice pieces, then the pants portion, then sleeves, collars, pockets and hemlines.
    ''' Back splits here use back closure 1 only.
    ''' </summary>
    Friend Sub GetPMKJumpsuitsNumToCut(ByRef sBodyText As String)
        ' Jumpsuit bodices follow the dress structure, but every closure-based back test here
        ' splits only for BClosure 1, and the default front and front yoke keep only closure 0 on
        ' the fold.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Example: PanelStyle 1 with BClosure 2 lists "Back: Cut 1 on fold".
        If udtStyle.PanelStyle = 1 Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
            Select Case udtStyle.BClosure
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
            End Select
        ElseIf udtStyle.PanelStyle = 2 Then
            ' Inset panel 1 always lists a side back pair, as in the dress list; an InsetPanel
            ' value other than 1 or 2 lists nothing.
            Select Case udtStyle.InsetPanel
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                Case 2
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
            End Select
        Else
            ' Blouse-only names such as Mock Wrap fall to the Case Else here, as in dresses.
            Select Case udtStyleText.UStyle
                ' As in dresses, Infinity is one paired piece with no separate front or back.
                Case "Infinity"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Infinity: Cut 2", sBodyText)
                Case "Twist"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case 0
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                Case "Ballerina"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Case "Shoulder Cut Out", "Shoulder Drape", "One Shoulder"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1", sBodyText)
                ' Criss Cross splits the back only for BClosure 1 here, where the dress and blouse
                ' lists split it for any nonzero value. Example: BClosure 2 gives "Back: Cut 1 on
                ' fold" for a jumpsuit but "Back: Cut 2" for a dress.
                Case "Criss Cross"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                ' Deco and Puzzle fronts match the other bodice lists; their backs follow the
                ' jumpsuit rule of BClosure 1 only.
                Case "Deco"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                Case "Puzzle"
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Top Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Middle Right Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Left Section: Cut 1", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Right Section: Cut 1", sBodyText)
                    Select Case udtStyle.BClosure
                        Case 1
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Case Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                    End Select
                Case Else
                    ' The neckline precedence matches the blouse list, but there is no front darts
                    ' 100 test. Only front closure 0 keeps the front on the fold; 7 splits it
                    ' here.
                    Select Case udtStyle.FNeckline
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1", sBodyText)
                        Case 19
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        Case Else
                            ' With no front-darts test, FDarts 100 and UClosure 0 give "Front: Cut
                            ' 1 on fold" here but "Front: Cut 2" in the dress list.
                            Select Case udtStyle.UClosure
                                Case 0
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                            End Select
                    End Select
                    ' Side pieces from the dart style name follow the same table as the blouse and
                    ' dress lists.
                    Select Case udtStyleText.FDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                            Select Case udtStyleText.UStyle
                                Case "One Shoulder"
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front Lining: Cut 2", sBodyText)
                            End Select
                        Case "Panel Styleline"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                    End Select
                    ' The front yoke follows the same closure-0-only rule as the front, so
                    ' UClosure 7 gives "Yoke Front: Cut 2".
                    If udtStyle.FYoke Then
                        Select Case udtStyle.UClosure
                            Case 0
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                        End Select
                    End If
                    ' Back neckline 100 still gives a split back and knot pair; otherwise only
                    ' BClosure 1 splits the back.
                    Select Case udtStyle.BNeckline
                        Case 100
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Knot: Cut 2", sBodyText)
                        Case Else
                            Select Case udtStyle.BClosure
                                Case 1
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                                Case Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                            End Select
                    End Select

                    Select Case udtStyleText.BDarts
                        Case "Shoulder Princess", "Armscye Princess", "Neckline Princess"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                        Case "Princess Panel"
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Center Panel: Cut 2", sBodyText)
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                    End Select
                    ' Jumpsuit back yokes are listed at 1 on fold or 2, split only for BClosure 1.
                    If udtStyle.BYoke Then
                        Select Case udtStyle.BClosure
                            Case 1
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                        End Select
                    End If
            End Select
        End If
        ' The strap table is the same as in the dress list and runs for every panel style.
        Select Case udtStyleText.UStyle
            Case "Shoulder Cut Out"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Strap: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Strap: Cut 2", sBodyText)
            Case "Off Shoulder"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps (Optional): Cut 2 or Cut 4 for ties", sBodyText)
            Case "Sundress", "Strapped"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Straps: Cut 2 for straps or Cut 4 for ties", sBodyText)
            Case "Halter"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ties: Cut 4", sBodyText)
        End Select
        ' Midriff pieces for ULength 3. Unlike dresses, only back closure 1 splits the midriff
        ' back.
        If udtStyle.ULength = 3 Then
            ' The midriff front still folds for UClosure 7, unlike the jumpsuit front and front
            ' yoke above, which fold only for 0.
            Select Case udtStyle.UClosure
                Case 0, 7
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Front: Cut 1 on fold", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Front: Cut 2", sBodyText)
            End Select
            Select Case udtStyle.BClosure
                Case 1
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Back: Cut 2", sBodyText)
                Case Else
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Midriff Back: Cut 1 on fold", sBodyText)
            End Select
        End If
        ' The bodice row closes before the optional pants row opens.
        Call EndBulletListRowHTML(sBodyText)
        ' ULength 0 leaves out the pants list entirely. Any other length adds it.
        If Not udtStyle.ULength = 0 Then
            ' Example: ULength 3 adds both midriff lines above and the pants row here; the midriff
            ' depends on ULength 3 alone, while only ULength 0 skips the pants row.
            Call GetPMKJumpsuitPantsNumToCut(sBodyText)
        End If
        ' These helpers run whether or not the pants row was written.
        Call GetSleevesNumToCut(sBodyText)
        Call GetCollarsNumToCut(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Pants portion of a jumpsuit. It has no waist finish list; only the gusset is added after the
    ''' style pieces.
    ''' </summary>
    Friend Sub GetPMKJumpsuitPantsNumToCut(ByRef sBodyText As String)
        ' The jumpsuit pants list reads only LStyle and PantGusset; it tests no closure and no
        ' waist option.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Names that have their own case in GetPMKPantsNumToCut but not here, such as "Jeans",
        ' "Leggings" or "Yoked", fall to the Case Else front and back pair.
        Select Case udtStyleText.LStyle
            ' 12-gore and ruched legs share six pairs: front, back, side front, side back, center
            ' front and center back.
            Case "12 Gore", "Ruched"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
            ' Chevron pants have four fixed pairs; NumTiers is not read, unlike the chevron
            ' skirts.
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
            ' Tiered and Puzzle share one list of yoke pieces and three tiers, whatever NumTiers
            ' holds.
            Case "Tiered", "Puzzle"
                ' Tier lines are written for tiers 1 to 3 only, with the yoke front always on the
                ' fold and the yoke back always a pair.
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
            ' Princess legs add side front and side back pairs to the basic front and back.
            Case "Princess"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            ' Contoured legs add a side back pair but no side front.
            Case "Contoured"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Side Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            ' Bike pants add front and back padding pairs to the basic pieces.
            Case "Bike Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Padding: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Padding: Cut 2", sBodyText)
            ' Any other style name gives one front pair and one back pair.
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
        End Select
        ' PantGusset adds a crotch gusset after every style's pieces.
        If udtStyle.PantGusset Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
        End If
        ' Closing the pants row hands control back to the jumpsuit list for its sleeves and the
        ' other helpers.
        Call EndBulletListRowHTML(sBodyText)
    End Sub

    ''' <summary>
    ''' Pants pieces, then the waist finish, gusset, pockets and hemlines. Sleeves and collars are
    ''' not listed for pants.
    ''' </summary>
    Friend Sub GetPMKPantsNumToCut(ByRef sBodyText As String)
        ' The standalone pants list has more named styles than the jumpsuit pants list and adds a
        ' waist finish between the style pieces and the gusset.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            ' Dojo pants list belt loops and both gussets as fixed lines that do not depend on
            ' PantGusset; GetPMKNotions also gives this style no elastic on waist option 3.
            Case "Dojo Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Leg Gusset: Cut 1", sBodyText)
            ' Jeans add a back yoke pair to the basic front and back.
            Case "Jeans"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Yoke: Cut 2", sBodyText)
            Case "12 Gore", "Ruched"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Back: Cut 2", sBodyText)
            ' The puzzle pants keep the front and back pairs and add three tier pairs with no
            ' yoke, while "Tiered" below replaces the front and back with yokes.
            Case "Puzzle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
            ' Tiered pants always list three tiers; NumTiers is not read here, unlike the tiered
            ' skirts.
            Case "Tiered"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
            ' Leggings, and the no-sideseam style below, combine front and back into one paired
            ' line.
            Case "Leggings"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front and Back: Cut 2", sBodyText)
            ' The stretch yoke line carries a fabric note in its text; the yoke is one piece on
            ' the fold.
            Case "Stretch Yoke"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke: Cut 1 on fold: in stretch fabric such as rib knit", sBodyText)
            Case "No Sideseam"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front/Back: Cut 2", sBodyText)
            Case "Princess"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Contoured"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Side Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Bike Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Padding: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Padding: Cut 2", sBodyText)
            ' Yoked pants list each yoke at 4 with 2 interfacing.
            Case "Yoked"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 4; Cut 2 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 4; Cut 2 interfacing", sBodyText)
            ' The wrap-over front is two single, separate pieces rather than a pair.
            Case "Wrap Over Pants"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case Else
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
        End Select
        ' LWaist 1 and 9 or 10 add waistbands, and 2 adds facings. Other values add no waist
        ' piece.
        Select Case udtStyle.LWaist
            ' Example: LWaist 1 with the "Jeans" style adds "Waistband: Cut 1; Cut 1 interfacing"
            ' after the back yoke line.
            Case 1
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 2
                ' Yoked pants get no facing pieces; their yoke lines above already include
                ' interfacing.
                If udtStyleText.LStyle <> "Yoked" Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End If
            ' Waist options 9 and 10 share a two-piece waistband, where option 1 lists a single
            ' band.
            Case 9, 10
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
        End Select
        ' PantGusset adds its line after the waist finish, so the gusset is the last item in the
        ' pants row.
        If udtStyle.PantGusset Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crotch Gusset: Cut 1", sBodyText)
        End If
        ' Pants close the row and then call only the pocket and hemline helpers; no sleeve or
        ' collar helper runs for them.
        Call EndBulletListRowHTML(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Skirt pieces keyed to LClosure: 6 splits the back, 0 and 7 keep the front on the fold, and
    ''' anything else splits the front. A train also splits a back that would otherwise be folded.
    ''' </summary>
    Friend Sub GetPMKSkirtsNumToCut(ByRef sBodyText As String)
        ' The standalone skirt list mirrors the dress skirt portion but takes every split from
        ' LClosure, and adds its own waist finish, gusset and train lines.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.LStyle
            Case "Yoked"
                ' The yoke split mirrors the skirt closure: 6 splits the back yoke, 0 and 7 keep
                ' both yokes on the fold, and any other value splits the front yoke.
                Select Case udtStyle.LClosure
                    ' Example: LClosure 6 lists "Yoke Front: Cut 1 on fold" and "Yoke Back: Cut
                    ' 2"; LClosure 3 lists "Yoke Front: Cut 2" and "Yoke Back: Cut 1 on fold".
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 2", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                End Select
                Select Case udtStyleText.LYoke
                    ' Draped yoke skirts ignore LClosure, as in the dress skirt portion.
                    Case "Draped"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Right Back: Cut 1", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Left Back: Cut 1", sBodyText)
                    Case "Straight", "Gathered"
                        ' Front and back are tested in two separate selects on the same value.
                        ' Example: LClosure 6 gives a split front (6 is not 0 or 7) and a split
                        ' back, and LClosure 0 puts both on the fold.
                        Select Case udtStyle.LClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                        End Select
                        Select Case udtStyle.LClosure
                            Case 6
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                        End Select
                    ' Only NumGores 100 adds pieces here too; any other gore count leaves the
                    ' gored yoke skirt with just its two yoke lines.
                    Case "Gored"
                        Select Case udtStyle.NumGores
                            Case 100
                                Select Case udtStyle.LClosure
                                    Case 0, 7
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 1 on fold", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Front: Cut 2", sBodyText)
                                End Select
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Front: Cut 2", sBodyText)
                                Select Case udtStyle.LClosure
                                    Case 6
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 2", sBodyText)
                                    Case Else
                                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Back: Cut 1 on fold", sBodyText)
                                End Select
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & " Side Back: Cut 2", sBodyText)
                        End Select
                    ' Example label: "Yoke Skirt Style: Handkerchief: Cut 2".
                    Case "Handkerchief", "Circle"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Skirt Style: " & udtStyleText.LYoke & ": Cut 2", sBodyText)
                End Select

            ' The contoured back splits for LClosure 6 or, failing that, for a train. Example:
            ' LClosure 0 with TrainStyle 100 gives "Front: Cut 1 on fold" and "Back: Cut 2".
            Case "Contoured"
                Select Case udtStyle.LClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = 100 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            Case "Gored"
                ' Only NumGores 100 lists pieces for gored skirts.
                Select Case udtStyle.NumGores
                    Case 100
                        Select Case udtStyle.LClosure
                            Case 0, 7
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                            Case Else
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                        End Select
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                        Select Case udtStyle.LClosure
                            Case 6
                                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                            Case Else
                                If udtStyle.TrainStyle = 100 Then
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                                Else
                                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                                End If
                        End Select
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
                End Select
            ' The ruched skirt has six lines: front, center front, side front, back, center back
            ' and side back.
            Case "Ruched"
                Select Case udtStyle.LClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Front: Cut 2", sBodyText)
                Select Case udtStyle.LClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                End Select
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Center Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Back: Cut 2", sBodyText)
            ' Side-panel, eight-panel, shirred, circle, handkerchief and slash-waist skirts have
            ' fixed counts with no closure test.
            Case "Side Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Side Panel: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
            Case "Eight Panel"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt: Cut 8", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Skirt Facing: Cut 8", sBodyText)
            Case "Shirred"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Shirred Skirt: Cut 2", sBodyText)
            Case "Circle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Circle Skirt: Cut 2", sBodyText)
            Case "Handkerchief"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Handkerchief Skirt: Cut 2", sBodyText)
            Case "Slash Waist"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Slash Waist Skirt: Cut 1", sBodyText)
            ' The tiered yoke front is always on the fold and the yoke back always a pair.
            Case "Tiered"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 1 Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Front: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 2 Back: Cut 2", sBodyText)
                ' Same tier rule as the dress skirt: NumTiers 4 gives three tiers, 5 gives four,
                ' and anything else gives two.
                If udtStyle.NumTiers = 4 Or udtStyle.NumTiers = 5 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 3 Back: Cut 2", sBodyText)
                End If
                If udtStyle.NumTiers = 5 Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Front: Cut 2", sBodyText)
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tier 4 Back: Cut 2", sBodyText)
                End If
            ' The standalone puzzle skirt is six section pairs, none on the fold.
            Case "Puzzle"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 1: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 2: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 3: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 4: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 5: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Section 6: Cut 2", sBodyText)
            ' The asymmetrical back is always a pair, and the yoke facings share lines with the
            ' yokes.
            Case "Asymmetrical"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 and Cut 1 for Facing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Godet: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2 and Cut 2 for Facing", sBodyText)
            ' The flounced front is always on the fold and the back always a pair; only the
            ' flounce count below varies.
            Case "Flounced"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Handkerchief", "Petal"
                        ' Same flounce count as the dress skirt: two per tier for handkerchief and
                        ' petal, one per tier otherwise.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut " & udtStyle.NumTiers * 2 & String.Empty, sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut " & udtStyle.NumTiers & String.Empty, sBodyText)
                End Select
            ' Flounce values other than "Circular" and "Gathered" add no flounce line.
            Case "Cabana"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Upper Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lower Front: Cut 1", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                Select Case udtStyleText.SkirtFlounce
                    Case "Circular"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 1", sBodyText)
                    Case "Gathered"
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flounce: Cut 2", sBodyText)
                End Select
            ' The sarong lines include lining counts and read no closure.
            Case "Sarong"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Left Front: Cut 1; Cut 1 lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tie End: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold; Cut 1 lining on fold", sBodyText)
            Case "Chevron"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Front: Cut 1 on fold", sBodyText)
                ' Same precedence as the dress chevrons: NumTiers + 2 is computed first, so
                ' NumTiers 2 prints "Cut 4 on fold".
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                ' Only LClosure 6 turns the back yoke and back chevrons into pairs; every other
                ' value keeps both on the fold.
                Select Case udtStyle.LClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 2", sBodyText)
                        ' With closure 6 the back chevrons are cut as pairs, for example NumTiers
                        ' 2 gives (2 + 2) * 2 = 8.
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & (udtStyle.NumTiers + 2) * 2 & String.Empty, sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke Back: Cut 1 on fold", sBodyText)
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Chevrons: Cut " & udtStyle.NumTiers + 2 & " on fold", sBodyText)
                End Select
            ' Example: LClosure 3 with TrainStyle 0 gives "Front: Cut 2" and "Back: Cut 1 on
            ' fold"; LClosure 7 with TrainStyle 100 gives "Front: Cut 1 on fold" and "Back: Cut
            ' 2".
            Case Else
                Select Case udtStyle.LClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 2", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                    Case Else
                        If udtStyle.TrainStyle = 100 Then
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 2", sBodyText)
                        Else
                            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                        End If
                End Select
        End Select
        ' Extra pieces for styles that already took a main list above. Stretch Yoke and Inset Hem
        ' fall through to the default front and back in the Case Else, and this pass adds their
        ' yoke or inset panel.
        Select Case udtStyleText.LStyle
            ' Example: "Stretch Yoke" lists the default front and back from the Case Else above
            ' and then "Yoke: Cut 1 on fold" here.
            Case "Stretch Yoke"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoke: Cut 1 on fold", sBodyText)
            Case "Inset Hem"
                Select Case udtStyle.InsetPleats
                    Case 1
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 2", sBodyText)
                    Case 2
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Inset Panel: Cut 1", sBodyText)
                End Select
        End Select
        ' The waist finish follows the style pieces. Waist option 3 adds no piece here; its
        ' elastic appears only in the Notions section that GetPMKNotions writes.
        Select Case udtStyle.LWaist
            ' Option 1 is a single waistband with its interfacing, the same line the pants list
            ' uses.
            Case 1
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 1; Cut 1 interfacing", sBodyText)
            Case 9, 10
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2 Cut 1 interfacing", sBodyText)
            ' Waist option 6 uses a two-piece band. When belt loops are on, one strip is cut and
            ' made into seven loops.
            Case 6
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Waistband: Cut 2; Cut 1 interfacing", sBodyText)
                ' BeltLoops is read only under waist option 6; with any other option it adds
                ' nothing.
                If udtStyle.BeltLoops Then
                    Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loops: Cut 1: makes 7 belt loops", sBodyText)
                End If
            ' Facings follow the same closure split as the skirt pieces, and the interfacing count
            ' changes with them.
            Case 2
                ' Example: LClosure 6 gives "Front Facing: Cut 2; Cut 2 interfacing" and "Back
                ' Facing: Cut 2; Cut 2 interfacing"; LClosure 0 puts both facings on the fold with
                ' one interfacing each.
                Select Case udtStyle.LClosure
                    Case 0, 7
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front Facing: Cut 2; Cut 2 interfacing", sBodyText)
                End Select
                Select Case udtStyle.LClosure
                    Case 6
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 2; Cut 2 interfacing", sBodyText)
                    Case Else
                        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back Facing: Cut 1 on fold; Cut 1 interfacing", sBodyText)
                End Select
        End Select
        ' Closure 13 adds a gusset pair after the waist pieces.
        If udtStyle.LClosure = 13 Then
            ' Closure 13 has no zipper formula in GetPMKNotions, so these skirts get a gusset pair
            ' here and no zipper length.
            Call AppendBulletItemHTMLArrow(GetArrowColor(), "Gusset: Cut 2", sBodyText)
        End If
        ' The train pieces come last in the skirt list, before pockets and hemlines.
        If udtStyle.TrainStyle = 100 Then
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Train: Cut 1 on fold; Lining: Cut 1 on fold", sBodyText)
            Call AppendBulletItemHTMLArrow(GetArrowColor(), " Template: Cut 1 from grosgrain", sBodyText)
        End If
        ' Skirts, like pants, close the row and then call only the pocket and hemline helpers.
        Call EndBulletListRowHTML(sBodyText)
        Call GetPocketsNumToCut(sBodyText)
        Call GetHemlinesNumToCut(sBodyText)
    End Sub

    ''' <summary>
    ''' Fixed lists for each accessory style. GetPMKNotions has no case for type 9, so supplies such
    ''' as zippers, elastic, ribbon and fiberfill are listed here with the pieces. A style not
    ''' listed leaves an empty list row.
    ''' </summary>
    Friend Sub GetPMKAccessoriesNumToCut(ByRef sBodyText As String)
        ' Accessory lists read only udtStyleText.UStyle; no closure, waist or measurement value
        ' changes them.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Select Case udtStyleText.UStyle
            ' Each accessory case is a fixed sequence of lines, so a count or supply changes only
            ' by editing its string, and the order of the calls is the order printed.
            Case "Bath Wrap"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back: Cut 1 on fold", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Strap: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "3/4 in Elastic: Cut 2 to 3 in shorter than back width", sBodyText)
            Case "Neck Roll"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Roll: Cut 3 in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Strap: Cut 1 or 2, as desired, in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fiberfill to stuff", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), String.Empty, sBodyText)
            Case "Neck Pillow"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Neck Pillow: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fiberfill: enough to stuff pillow", sBodyText)
            Case "Eye Mask"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Mask: Cut 1 in fashion fabric, 1 lining, 1 interfacing", sBodyText)
            Case "Bath Mitt"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bath Mitt: Cut 2 in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Lining: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Batting: Cut 4", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bias Binding", sBodyText)
            Case "Turban"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Turban: Cut 2 of fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Small length of Elastic", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "1 button", sBodyText)
            Case "Evening Gloves"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Gloves Base: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Thumb: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Fork: Cut 6", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Cuff: Cut 4", sBodyText)
            Case "Thumbed Mitts"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Mitt: Cut 4", sBodyText)
            Case "Chapel Mitts"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Mitt: Cut 2 on fold", sBodyText)
            Case "Sun Hat"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Crown: Cut 1 in Fashion Fabric; Cut 1 in Lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Brim: Cut 4 in Fashion Fabric; Cut 2 in Interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Band: Cut 1 in Fashion Fabric; Cut 1 in Lining; Cut 1 in Interfacing", sBodyText)
            Case "Rain Hat"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Hood: Cut 1 in fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Band: Cut 1 in fashion fabric", sBodyText)
            Case "Winter Hat"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Hat:Cut 1 in Fashion Fabric with the Center Front on the fold", sBodyText)
            ' The scalloped clutch and the scalloped purse share one list.
            Case "Scalloped Clutch", "Scalloped Purse"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Back and Flap: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Front: Cut 1 on fold in fashion fabric; cut 2 on fold in lining; cut 2 on fold in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Flap Facing: Cut 1 in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Base: Cut 1 on fold in fashion fabric; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Tab: Cut 2 in fashion fabric; cut 1 in interfacing", sBodyText)
            Case "Gathered Clutch"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in fashion fabric; cut 2 in lining; cut 2 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom: Cut 1 in fashion fabric; cut 1 in lining; cut 1 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Side: Cut 2 in fashion fabric, cut 2 in lining; cut 2 in interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Top Band: Cut 4 in fashion fabric; cut 2 in interfacing", sBodyText)
            Case "Reticule"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Barrel Reticule: Cut 4; cut 4 in lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ruffle (Optional): Cut 2", sBodyText)
            Case "Hand Warmer"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Body: Cut 2; cut 2 in warm lining; cut 2 in batting", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Pocket: Cut 1; cut 1 in lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Muff Flap: Cut 2", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Hanging Strap: cut desired length from cording or ribbon trim", sBodyText)
            ' The garment bag lists its zipper and ribbon as lines in the cut list, since no
            ' Notions section is written for accessories.
            Case "Garment Bag"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment Bag Lower Front and Back: Cut 2 on fold of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment Bag Upper Front and Back: Cut 4 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment Bag Top: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment Bag Side: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Long Zipper", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Short piece of Ribbon, if desired", sBodyText)
            Case "Bottle Carrier"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bottle Carrier Bag: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
            Case "Locker Caddy"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy: Cut 2 fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy Short Pocket: Cut 3 fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Locker Caddy Tall Pocket: Cut 1 fashion fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ribbon for hangers", sBodyText)
            Case "Chair Caddy"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Caddy: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Large, Medium, and Small Pockets: Cut 2 each of fabric, 1 each of interfacing", sBodyText)
            ' The laptop case zipper length is given as text rather than computed, unlike the
            ' zipper lengths in GetPMKNotions.
            Case "Laptop Case"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in Lining, if desired", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Shoulder Strap: Cut webbing for straps to the dimension printed on the pattern piece", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Heavy Duty Zipper: length depends on finished length and width of bag", sBodyText)
            Case "Laptop Sleeve"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Laptop Sleeve: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Right and Left Pockets: Cut 4 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Hook and Loop tape", sBodyText)
            Case "Gadget Case"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Case Body: Cut 2 of fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Case Flap: Cut 2 of fabric, one of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Strap: Cut 4 of fabric, 2 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Small piece of Hook and Loop tape", sBodyText)
            Case "Phone/MP3 Case"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "MP3 Case: Cut 2 of fabric, 1 of interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Belt Loop: Cut 2 of fabric, 1 of interfacing", sBodyText)
            Case "Armband Case"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Armband Case: Cut 2 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Facing: Cut 1; Cut 1 interfacing", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Armband: Cut 2", sBodyText)
            Case "Laundry Bag"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Body: Cut 2 in Fashion Fabric; Cut 2 in lining", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Drawstring: Cut 2 in Fashion Fabric; or can be purchased cord", sBodyText)
            Case "Yoga Mat Bag"
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Yoga Mat Bag: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Bottom: Cut 1 in Fashion Fabric", sBodyText)
                Call AppendBulletItemHTMLArrow(GetArrowColor(), "Bag Straps: Cut 1 in Fashion Fabric", sBodyText)
        End Select
        ' The row is closed even when no style matched; accessories call no sleeve, collar, pocket
        ' or hemline helper.
        Call EndBulletListRowHTML(sBodyText)
    End Sub

End Module
