Imports System.IO
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit

Module modPMTSummaries

    '**************************************************************************************************************************************
    'Procedure:             PMTCreateSummaries()
    'Description:           Main procedure to create the garment style summaries and store them in RTF files.
    'Parameters:            N/A
    'Called by:             Seven-Point-Paradigm:  DefaultsSummaries, PrintMBStyleForm, PrintMBStyleSumm, SumPrintMBStyle(),
    '                                              PantsPrintMBStyleForm, PantsPrintMBStyleSumm, SumPrintMBPantsStyle(),
    '                                              PrintCatalog(), PrintModelMBStyle(), SumPrintModelMBStyle()
    Friend Sub PMTCreateSummaries()
        'This procedure prepares all output for both the designer and manufacturer summaries.

        Dim serverWord As RichEditDocumentServer = Nothing
        ' Any exception inside the build is caught below, passed to GeneralError with this
        ' procedure's name and not rethrown, so callers such as DisplaySummaries carry on to their
        ' File.Exists check. The Finally block releases the server whether or not the save was
        ' reached.
        Try

            ' A new document server is created on each call, so every summary starts from an empty
            ' document; it is disposed in the Finally block.
            serverWord = New RichEditDocumentServer
            ' The section helpers called below take no document argument, so the shared doc
            ' reference assigned here is what ties their output to serverWord's document. It is
            ' cleared again in the Finally block, so it points at this document only while the
            ' build runs.
            doc = serverWord.Document
            ' Sizes and positions given through doc are in inches from here until the unit is
            ' switched to document units before the image sections.
            doc.Unit = DocumentUnit.Inch

            'PMT Garment Types -
            'Shirt = 2
            'Blouse = 3
            'Jacket = 4
            'Jumpsuit = 5
            'Pants = 6
            'For MagicBase pants - Pattern types 1 and 5.
            'PatternType 1 = slacks
            'PatternType 2 = shorts
            'PatternType 5 = crotchb

            'Initialize all paragraph styles for processing:
            Call AddParagraphStyles()

            'Initialize all character styles for processing:
            Call AddCharacterStyles()

            'Garment Style heading:
            Call InsertHeader("SectionTitle", 1, 0, "Style Summary: ", If(udtStyle.StyleName, ""))

            If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)

            'Garment Style Table
            Call CreateSummaryHeaderTable()

            ' The garment type selects which block of sections follows. Only 1, 2, 4, 5, 6 and 9
            ' have cases and there is no Case Else, so any other value, for example 3, produces
            ' only the title and header table here before moving on to the common tail.
            Select Case giGarmentType
                Case 9 'Model Maker
                    'There must be Accessories rows only.
                    'Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Model Maker orders get a single Style section built from accessories rows
                    ' and none of the seam, settings or shape sections that the other garment
                    ' types add.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    ' Each section heading is followed by one line feed before its table. The
                    ' style title at the top and the Description, Notes and Optional Data headings
                    ' further down are the exceptions.
                    Call AppendLineFeedText(1)

                    Call AccessoriesStyleTable()
                '*******************************************SLOPERS**********************************************************
                Case 1 'Slopers
                    'Style Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Sloper order: Style, Seams and Ease, then Settings. Unlike the shirt, jacket
                    ' and jumpsuit blocks, seams come before settings here.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)

                    ' The seams table that follows is shared with every block except Model Maker,
                    ' while this style table and the settings table after it are sloper-specific.
                    Call PMTSloperStyleTable()

                    'Seams and Ease Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)

                    Call PMTSeamsAndEaseTable()

                    'Settings Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)

                    Call PMTSloperSettingsTable()

                    'Neck Shape Table
                    Select Case udtStyleText.UStyle
                        ' Neck and arm shape sections are considered for slopers only when UStyle
                        ' is exactly "Fitting Shirt". Any other style text skips both, whatever
                        ' the offsets hold.
                        Case "Fitting Shirt"
                            ' A shape table is written when any of the four offsets is non-zero,
                            ' negative values included. For example, FNeckHeight = -0.25 with the
                            ' other three at 0 still produces the Neck Shape section, while all
                            ' four at 0 omit the heading and the table together.
                            If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                                'Section Heading
                                If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                                Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                                Call AppendLineFeedText(1)
                                Call NeckShapeTable()
                            End If

                            'Arm Shape Table
                            If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                                'Section Heading
                                If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                                Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                                Call AppendLineFeedText(1)
                                Call ArmShapeTable()
                            End If
                    End Select

                    'Crotch Shape Table
                    Select Case udtStyleText.UStyle
                        ' The crotch check is a separate Select Case, so a sloper whose UStyle is
                        ' "Fitting Pants" gets only this shape section, and a "Fitting Shirt"
                        ' sloper never reaches it.
                        Case "Fitting Pants"
                            ' Same any-non-zero rule as the neck and arm checks, applied to the
                            ' front and back crotch height and width offsets.
                            If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                                'Section Heading
                                If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                                Call InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                                Call AppendLineFeedText(1)
                                Call CrotchShapeTable()
                            End If

                    End Select
                    '************************************************SHIRTS**************************************************
                Case 2 'Shirts
                    'Style Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Shirt order: Style, then the optional Yoke, Darts, Sleeves, Collar and
                    ' Pockets groups, then Details, Settings and Seams and Ease, and last the
                    ' optional Neck and Arm Shape sections. The jacket block repeats this sequence
                    ' with a different style table, so a change to one usually needs the same
                    ' change in the other.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)

                    Call PMTShirtStyleTable()

                    'Yoke Style and Settings
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.BYoke Or udtStyle.FYoke Then
                        'Yoke Style table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Yoke and Yoke Settings are always written as a pair. The condition
                        ' accepts a UStyle of "Yoked" or either the front or back yoke flag, so a
                        ' style with only BYoke set still gets both sections.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        Call AppendLineFeedText(1)

                        Call YokeStylesTable()

                        'Yoke Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        Call AppendLineFeedText(1)

                        Call YokeSettingsTable()
                    End If

                    'Dart Style and Settings
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        'Darts Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' The darts pair appears when any of the four dart counts is positive.
                        ' Values of zero or below in all four fields skip both the Darts and Dart
                        ' Settings sections.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        Call AppendLineFeedText(1)

                        Call DartsSummaryTable()

                        'Dart Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        Call AppendLineFeedText(1)

                        Call DartsSettingsTable()
                    End If

                    'Sleeves
                    If udtStyle.SleeveStyle > 0 Then

                        'Sleeves Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Sleeve sections depend only on SleeveStyle being greater than zero; a
                        ' value of 0 leaves the sleeve style and sleeve settings out entirely.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        Call AppendLineFeedText(1)

                        Call SleevesStyleTable()

                        'Sleeve Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        Call AppendLineFeedText(1)

                        Call SleeveSettingsTable()
                    End If

                    'Collar Style and Settings
                    If udtStyle.CollarStyle > 0 Then
                        'Collar Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Collar style and collar settings follow the same rule, keyed on
                        ' CollarStyle being greater than zero.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        Call AppendLineFeedText(1)

                        Call CollarStyleTable()

                        'Collar Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        Call AppendLineFeedText(1)

                        Call CollarSettingsTable()
                    End If

                    'Pocket Settings
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        'The designer has selected these pockets, so they have settings that should be noted in the manufacturer's summary:
                        'Pocket 1-8
                        'LPocket
                        'Pockets Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Unlike the other groups, pockets produce a single settings section with
                        ' no separate style table. One positive value among Pocket1 to Pocket8 or
                        ' LPocket is enough to include it.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        Call AppendLineFeedText(1)

                        Call PocketSettingsTable()
                    End If

                    'Style Details
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Details, Settings and Seams and Ease are written for every shirt, whatever
                    ' the optional groups above produced.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Details")
                    Call AppendLineFeedText(1)

                    Call DetailsTable()

                    'Settings Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)

                    Call UpperSettingsTable()

                    'Seams and Ease Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)

                    Call PMTSeamsAndEaseTable()

                    'Neck Shape Table
                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Shirts use the same non-zero neck offset test as fitting-shirt slopers,
                        ' but without any UStyle check.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        Call AppendLineFeedText(1)
                        Call NeckShapeTable()
                    End If

                    'Arm Shape Table
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Arm Shape uses the chest level and width offsets and is tested
                        ' independently, so either shape section can appear without the other.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        Call AppendLineFeedText(1)
                        Call ArmShapeTable()
                    End If

                    '**************************************************JACKET*****************************************************
                Case 4 'Jackets
                    'Style Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Jacket block: the same sequence and conditions as the shirt block, with only
                    ' the style table built next being different.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)

                    ' Only this style table differs from the shirt block; the yoke, dart, sleeve,
                    ' collar, pocket, details, settings and seams calls that follow are the same.
                    Call PMTJacketsStyleTable()

                    'Yoke Style and Settings
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.BYoke Or udtStyle.FYoke Then
                        'Yoke Style table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        Call AppendLineFeedText(1)

                        Call YokeStylesTable()

                        'Yoke Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        Call AppendLineFeedText(1)

                        Call YokeSettingsTable()
                    End If

                    'Dart Style and Settings
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        'Darts Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        Call AppendLineFeedText(1)

                        Call DartsSummaryTable()

                        'Dart Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        Call AppendLineFeedText(1)

                        Call DartsSettingsTable()
                    End If

                    'Sleeves
                    If udtStyle.SleeveStyle > 0 Then

                        'Sleeves Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        Call AppendLineFeedText(1)

                        Call SleevesStyleTable()

                        'Sleeve Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        Call AppendLineFeedText(1)

                        Call SleeveSettingsTable()
                    End If

                    'Collar Style and Settings
                    If udtStyle.CollarStyle > 0 Then
                        'Collar Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        Call AppendLineFeedText(1)

                        Call CollarStyleTable()

                        'Collar Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        Call AppendLineFeedText(1)

                        Call CollarSettingsTable()
                    End If

                    'Pocket Settings
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        'The designer has selected these pockets, so they have settings that should be noted in the manufacturer's summary:
                        'Pocket 1-8
                        'LPocket
                        'Pockets Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        Call AppendLineFeedText(1)

                        Call PocketSettingsTable()
                    End If

                    'Style Details
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Details")
                    Call AppendLineFeedText(1)

                    Call DetailsTable()

                    'Settings Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)

                    Call UpperSettingsTable()

                    'Seams and Ease Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)

                    Call PMTSeamsAndEaseTable()

                    'Neck Shape Table
                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        Call AppendLineFeedText(1)
                        Call NeckShapeTable()
                    End If

                    'Arm Shape Table
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        Call AppendLineFeedText(1)
                        Call ArmShapeTable()
                    End If
                    '****************************************************JUMPSUIT**************************************************
                Case 5 'Jumpsuits
                    'Style Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Jumpsuit order: the upper-body groups of the shirt block up to Pockets, then
                    ' the pant sections, then the shared Settings and Seams and Ease, and finally
                    ' Neck, Arm and Crotch Shape. There is no Details section in this block.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)

                    ' Jumpsuits start from their own style table and then reuse the shared yoke,
                    ' dart, sleeve, collar and pocket tables under the same conditions as shirts.
                    Call PMTJumpsuitsStyleTable()

                    'Yoke Style and Settings
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.BYoke Or udtStyle.FYoke Then
                        'Yoke Style table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        Call AppendLineFeedText(1)

                        Call YokeStylesTable()

                        'Yoke Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        Call AppendLineFeedText(1)

                        Call YokeSettingsTable()
                    End If

                    'Dart Style and Settings
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        'Darts Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        Call AppendLineFeedText(1)

                        Call DartsSummaryTable()

                        'Dart Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        Call AppendLineFeedText(1)

                        Call DartsSettingsTable()
                    End If

                    'Sleeves
                    If udtStyle.SleeveStyle > 0 Then

                        'Sleeves Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        Call AppendLineFeedText(1)

                        Call SleevesStyleTable()

                        'Sleeve Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        Call AppendLineFeedText(1)

                        Call SleeveSettingsTable()
                    End If

                    'Collar Style and Settings
                    If udtStyle.CollarStyle > 0 Then
                        'Collar Style Table
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        Call AppendLineFeedText(1)

                        Call CollarStyleTable()

                        'Collar Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        Call AppendLineFeedText(1)

                        Call CollarSettingsTable()
                    End If

                    'Pocket Settings
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        'The designer has selected these pockets, so they have settings that should be noted in the manufacturer's summary:
                        'Pocket 1-8
                        'LPocket
                        'Pockets Settings
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        Call AppendLineFeedText(1)

                        Call PocketSettingsTable()
                    End If

                    'Style Pants Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Pant Style and Pant Settings are written for every jumpsuit and come before
                    ' the upper-body Settings table.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Pant Style")
                    Call AppendLineFeedText(1)

                    Call JumpsuitPantsStyleTable()

                    'Settings Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Pant Settings")
                    Call AppendLineFeedText(1)

                    Call JumpsuitPantsSettingsTable()

                    'Settings Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)

                    ' Jumpsuits reuse the same upper settings table as shirts and jackets, placed
                    ' after the pant settings.
                    Call UpperSettingsTable()

                    'Seams and Ease Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)

                    Call PMTSeamsAndEaseTable()

                    'Neck Shape Table
                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        Call AppendLineFeedText(1)
                        Call NeckShapeTable()
                    End If

                    'Arm Shape Table
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        Call AppendLineFeedText(1)
                        Call ArmShapeTable()
                    End If

                    'Crotch Shape Table
                    'Test Fcrotchheight,bcrotchheight,fcrotchwidth,bcrotchwidth values, if any exists:
                    If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        ' Jumpsuits test the crotch offsets without any UStyle condition, unlike
                        ' slopers, so a jumpsuit can show Neck, Arm and Crotch Shape together.
                        Call InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                        Call AppendLineFeedText(1)
                        Call CrotchShapeTable()
                    End If
                    '**************************************************PANTS****************************************************
                Case 6 'Pants
                    'Style Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Pants order: Style, Settings, Seams and Ease, then Crotch Shape when any
                    ' crotch offset is non-zero. No yoke, dart, sleeve, collar, pocket, neck or
                    ' arm sections are considered for this type.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)

                    Call PMTPantsStyleTable()

                    'Style Pants Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)

                    ' Pants use PantsSettingsTable rather than the UpperSettingsTable used by
                    ' shirts, jackets and jumpsuits, or the jumpsuit's own pant settings table.
                    Call PantsSettingsTable()

                    'Seams and Ease Section Heading
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)

                    Call PMTSeamsAndEaseTable()

                    'Crotch Shape Table
                    'Test Fcrotchheight,bcrotchheight,fcrotchwidth,bcrotchwidth values, if any exists:
                    If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                        'Section Heading
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                        Call AppendLineFeedText(1)
                        Call CrotchShapeTable()
                    End If

            End Select

            If udtGlobal.InterfaceStyle = 1 Then 'Both cotton and PMT orders must pass these:

                'Section Heading
                'Garment Description and Notes
                'udtStyle.Description and udtStyle.Notes
                If udtStyle.Description <> String.Empty Then
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    ' Description and Notes each need a non-empty string, and each is handled
                    ' independently, so a style with notes but no description shows only the Notes
                    ' section.
                    Call InsertHeader("SectionTitle", 1, 0, "", "Style Description")
                    Call AppendIndentedParagraphText(udtStyle.Description, False)
                End If

                'Notes
                If udtStyle.Notes <> String.Empty Then
                    If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                    Call InsertHeader("SectionTitle", 1, 0, "", "Notes")
                    Call AppendIndentedParagraphText(udtStyle.Notes, False)
                End If

                'Remove from all but the designer copies
                Select Case gsFormFlag
                    ' Body measurements are limited to the frmPrint and frmSave forms. frmCatalog
                    ' and any other form flag skip this whole block, and Model Maker orders skip
                    ' it even on those two forms.
                    Case "frmPrint", "frmSave"
                        If giGarmentType <> 9 Then
                            'Body Measurements
                            If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                            Call InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")  'Read the key fields in the udtMeas structure
                            Call AppendLineFeedText(1)

                            Call CreateMeasurementsTable(False)

                            'Optional Data Table
                            'Control access to these tables by checking the value of the OptionalDataFlag:
                            'The flag is set during the Catalog form Load event handler without user control.

                            Call LoadOptionalMeasurementChart() 'Loads OptionalMeasures instance 

                            'Test if we have data in the optional tables for this style in the GG database:
                            If udtGlobal.OptionalDataFlag And CheckForOptionalData() Then
                                'Section Heading
                                If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                                ' The optional chart is loaded before this test whatever the flag
                                ' holds, and And in Visual Basic evaluates both operands, so
                                ' CheckForOptionalData also runs when OptionalDataFlag is off. The
                                ' section is added only when both pass.
                                Call InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                Call CreateOptionalMeasurementsTable(False)
                            End If
                        End If
                End Select

                'Garment Dimensions
                'CREATE GARMENT DIMENSIONS TABLE:
                Select Case gsFormFlag
                    ' Garment Dimensions uses the same form and Model Maker gating as Body
                    ' Measurements, so for a given order both sections appear or neither does.
                    Case "frmPrint", "frmSave"
                        If giGarmentType <> 9 Then
                            If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                            Call InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                            Call AppendLineFeedText(1)

                            ' The dimensions table follows the garment type: jumpsuits get the
                            ' garment table and the pants table separated by a blank line, pants
                            ' get only the pants table, and every other type falls through to the
                            ' UStyle check.
                            Select Case giGarmentType
                                Case 5 'Jumpsuits
                                    Call GarmentDimensionsTable() 'Use the PMTailor Dimensions tables.
                                    Call AppendLineFeedText(1)

                                    Call PantsDimensionsTable() 'Use the PMTailor Dimensions tables.
                                Case 6 'Pants
                                    Call PantsDimensionsTable() 'Use the PMTailor Dimensions tables.
                                Case Else
                                    ' For the remaining types the style text decides: a sloper
                                    ' with UStyle "Fitting Pants" gets the pants dimensions table,
                                    ' while shirts, jackets and other slopers get the garment
                                    ' table.
                                    Select Case udtStyleText.UStyle
                                        Case "Fitting Pants"
                                            Call PantsDimensionsTable() 'Use the PMTailor Dimensions tables.
                                        Case Else
                                            'There no data available in the dimensions tables in the style db.
                                            Call GarmentDimensionsTable() 'Use the PMTailor Dimensions tables.
                                    End Select
                            End Select
                        End If
                End Select

                'PHOTOS!
                'Declare Switch for Document Unit Change for Images:
                doc.Unit = DocumentUnit.Document

                'Tech Drawings
                Select Case gsFormFlag
                    ' Tech Drawings are included for every frmPrint, frmSave and frmCatalog build,
                    ' with no data condition. The unit change just above applies to everything
                    ' added from here on, and the image loaders are handed rtfSummary as an
                    ' argument.
                    Case "frmPrint", "frmSave", "frmCatalog"
                        If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                        Call InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                        Call AppendLineFeedText(1)
                        Call LoadTechDrawings(rtfSummary)

                        'Style Pictures Header
                        If udtStyle.FrontView <> String.Empty Or udtStyle.BackView <> String.Empty Or udtStyle.SideView <> String.Empty Then
                            If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                            ' Style Photos needs at least one of the front, back or side view
                            ' paths to be non-empty; when all three are empty the heading is left
                            ' out as well.
                            Call InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                            Call AppendLineFeedText(1)
                            Call LoadStylePics(rtfSummary)
                        End If

                        'Measurement Photos
                        'No photo load for Model maker orders.
                        If giGarmentType <> 9 And gsCollection <> "PMB04-B" Then
                            ' Measurement photos are skipped for Model Maker orders and for the
                            ' PMB04-B collection. Otherwise they need at least one non-empty photo
                            ' field in udtMeas, and with all three empty the heading is not
                            ' written.
                            If udtMeas.Photo1 <> String.Empty Or udtMeas.Photo2 <> String.Empty Or udtMeas.Photo3 <> String.Empty Then
                                If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
                                Call InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                                Call AppendLineFeedText(1)
                                Call LoadMeasPics(rtfSummary)
                            End If
                        End If
                End Select

            End If

            'Copyright and Contact
            If udtGuideText.IncludeSectionDividers Then Call InsertSectionDivider(1, 25)
            Call InsertCopyright()

            Call AppendLineFeedText(1)

            ' The document is written in OpenXml format to the path held in gsSummaryRTF, which
            ' DisplaySummaries checks with File.Exists and loads afterwards.
            serverWord.SaveDocument(gsSummaryRTF, DocumentFormat.OpenXml)

        Catch ex As Exception
            ' The procedure name is read by reflection rather than written as a literal, so the
            ' error report names this procedure even if it is renamed.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' doc is cleared before the server is disposed, so the shared reference does not
            ' outlive its document. The IsNot Nothing test covers a failure in the constructor,
            ' when serverWord is still Nothing.
            doc = Nothing
            If serverWord IsNot Nothing Then serverWord.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one kind of summary and shows it: 1 for the pattern summary, 2 for defaults and 3 for
    ''' garment dimensions, while any other value does nothing. Each case calls its builder first
    ''' and loads only when the file exists, so a build that fails before saving loads nothing,
    ''' unless a file from an earlier run is still at that path.
    ''' </summary>
    Friend Sub DisplaySummaries(ByVal iSummaryType As Integer)

        Select Case iSummaryType
            Case 1  'Pattern Summaries
                ' For Model Maker orders the accessories formatting is adjusted before
                ' PMTCreateSummaries runs, so the build sees the changed settings.
                If giGarmentType = 9 Then
                    Call EnableAccessoriesForSummary() 'Modify the formatting for Model Maker
                End If
                ' PMTCreateSummaries catches exceptions from its own build and does not rethrow
                ' them, so a failed build returns here and the File.Exists check decides whether
                ' anything is loaded.
                Call PMTCreateSummaries()
                If File.Exists(gsSummaryRTF) Then
                    RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    ' Page styling is applied after the file is loaded, so it acts on the content
                    ' just read into rtfSummary.
                    SetRTFPageStyle(rtfSummary)
                    'Print the page number in the footer
                    Select Case gsFormFlag
                        ' Page-number footers are added only for the printing, saving and catalog
                        ' forms, the same three flags that get the Tech Drawings section; other
                        ' forms show the summary without a footer.
                        Case "frmPrint", "frmSave", "frmCatalog"
                            RTFAddPaginationFooter(rtfSummary, udtStyle.StyleName, True)
                    End Select
                End If

            ' Defaults and dimensions summaries come from their own builders and are loaded into
            ' separate controls, each with page styling but no pagination footer.
            Case 2  'Create the Defaults Summaries
                'These summaries are created in a procedure.
                Call DefaultsSummaries()

                If File.Exists(gsDefaultsRTF) Then
                    RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    SetRTFPageStyle(rtfDefaults)
                End If

            Case 3  'Garment Dimensions Summaries
                Call GarmentDimensionsRTF()

                If File.Exists(gsDimensionsRTF) Then
                    RTFLoadDocument(rtfDimensions, gsDimensionsRTF)
                    SetRTFPageStyle(rtfDimensions)
                End If

        End Select

    End Sub

End Module
