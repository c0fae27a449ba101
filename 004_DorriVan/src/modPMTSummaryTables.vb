Option Explicit On

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' The tables of the style summary (modPMTSummaries): each lists one area of the style, its
''' choices from udtStyleText and its sizes from udtSetting (in the display units), as two-column
''' label/value rows written into the document being built (doc). Empty choices are left out.
''' </summary>
Module modPMTSummaryTables

    ''' <summary>
    ''' A two-column table of the label/value pairs that have a value.
    ''' </summary>
    Private Sub AddLabelValueTable(ByVal rows As List(Of String()))
        ' Drops every pair whose value is empty. Count(0), YesNo(False) and Size of a zero length
        ' with bZeroEmpty all give "", so those rows never appear. Row has already turned a
        ' Nothing value into "".
        Dim lst As List(Of String()) = rows.Where(Function(r) Not String.IsNullOrEmpty(r(1))).ToList()
        If lst.Count = 0 Then
            ' With nothing left, a "None" paragraph is written instead of an empty table.
            AppendIndentedParagraphText("None", False)
            Exit Sub
        End If
        ' The count before Create is the index the new table takes, because it is placed at
        ' doc.Range.End after every existing table.
        Dim iNewTable As Integer = doc.Tables.Count
        Dim oTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)
        ' The table is created as one row by one cell; appending a cell makes the two label/value
        ' columns.
        oTable.Rows(0).Cells.Append()
        ' The table is fetched again from doc.Tables by its index, so the rest of the steps use
        ' the table as it stands after the cell was appended.
        oTable = doc.Tables(iNewTable)
        SetColumnWidth(oTable, 4)
        For i As Integer = 0 To lst.Count - 1
            ' Row 0 exists from Create, and each further pair inserts a row after the previous one
            ' before filling it. For three pairs: i=0 fills row 0, i=1 inserts after row 0, and
            ' i=2 inserts after row 1.
            If i > 0 Then oTable.Rows.InsertAfter(i - 1)
            ' Fills both cells of row i: the label with the StepLabel style and the value with
            ' TableBodyStyle. These are style names that must already exist in doc.
            AddTableCells(oTable, i, "StepLabel", "TableBodyStyle", lst(i)(0), lst(i)(1))
        Next
        ' Adds one line feed after the table, so the next header or table does not join it.
        AppendLineFeedText(1)
    End Sub

    ''' <summary>
    ''' A length in the display units, e.g. "1.5 in"; empty when zero and bZeroEmpty.
    ''' </summary>
    Private Function Size(ByVal dInches As Double, Optional ByVal bZeroEmpty As Boolean = True) As String
        ' Converts inches to display units and adds the unit abbreviation: with dUnits 2, 1.5
        ' gives RoundNum(3) & " " & sUnitsAbr. Passing bZeroEmpty False keeps zero values visible,
        ' so eases and seam allowance always get a row.
        If dInches = 0 AndAlso bZeroEmpty Then Return String.Empty
        Return RoundNum(dInches * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
    End Function

    ''' <summary>
    ''' A count of 0 becomes "", so its row is dropped; otherwise it is the plain number.
    ''' </summary>
    Private Function Count(ByVal iValue As Integer) As String
        Return If(iValue = 0, String.Empty, iValue.ToString)
    End Function

    ''' <summary>
    ''' One label/value pair; a Nothing value becomes "", so the filter in AddLabelValueTable never
    ''' reads Nothing.
    ''' </summary>
    Private Function Row(ByVal sLabel As String, ByVal sValue As String) As String()
        Return {sLabel, If(sValue, String.Empty)}
    End Function

    ''' <summary>
    ''' Only True gives text, so a False flag removes its row rather than showing "No".
    ''' </summary>
    Private Function YesNo(ByVal bValue As Boolean) As String
        Return If(bValue, "Yes", String.Empty)
    End Function

#Region "Style tables"

    ''' <summary>
    ''' Summary of the sloper's style choices; dart counts of 0 and an unset Wild Cut are left out.
    ''' </summary>
    Friend Sub PMTSloperStyleTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Style:", udtStyleText.UStyle), Row("Lower Style:", udtStyleText.LStyle),
            Row("Front Darts:", udtStyleText.FDarts), Row("Back Darts:", udtStyleText.BDarts),
            Row("Number Front Waist Darts:", Count(udtStyle.NumFWaistDarts)), Row("Number Back Waist Darts:", Count(udtStyle.NumBWaistDarts)),
            Row("Wild Cut:", YesNo(udtStyle.WildCut))})
    End Sub

    ''' <summary>
    ''' Rows shared by the shirt, jacket and jumpsuit tables; each call returns a new list, so a
    ''' caller can append rows to it. Length shows SheathLenOption unless that is Nothing, then
    ''' ULength.
    ''' </summary>
    Private Function UpperStyleRows() As List(Of String())
        Return New List(Of String()) From {
            Row("Style:", udtStyleText.UStyle), Row("Length:", If(udtStyleText.SheathLenOption, udtStyleText.ULength)),
            Row("Silhouette:", udtStyleText.Silhouette), Row("Front Neckline:", udtStyleText.FNeckline),
            Row("Back Neckline:", udtStyleText.BNeckline), Row("Front Closure:", udtStyleText.UClosure),
            Row("Back Closure:", udtStyleText.BClosure), Row("Waist Fit:", udtStyleText.WaistFit),
            Row("Peplum:", udtStyleText.PeplumStyle), Row("Kimono/Dolman Underarm:", udtStyleText.KimonoStyle)}
    End Function

    Friend Sub PMTShirtStyleTable()
        AddLabelValueTable(UpperStyleRows())
    End Sub

    ''' <summary>
    ''' The upper rows plus the facings and lining choice.
    ''' </summary>
    Friend Sub PMTJacketsStyleTable()
        Dim rows As List(Of String()) = UpperStyleRows()
        rows.Add(Row("Facings and Lining:", udtStyleText.Lining))
        AddLabelValueTable(rows)
    End Sub

    ''' <summary>
    ''' The upper rows plus the leotard leg style; JumpsuitPantsStyleTable adds the lower half's
    ''' rows.
    ''' </summary>
    Friend Sub PMTJumpsuitsStyleTable()
        Dim rows As List(Of String()) = UpperStyleRows()
        rows.Add(Row("Leotard Leg Style:", udtStyleText.LeotardLegStyle))
        AddLabelValueTable(rows)
    End Sub

    ''' <summary>
    ''' Rows shared by the pants and jumpsuit-pants tables. The dart counts reuse
    ''' udtStyle.NumFWaistDarts and NumBWaistDarts, the same fields as the sloper table.
    ''' </summary>
    Private Function PantStyleRows() As List(Of String())
        Return New List(Of String()) From {
            Row("Pant Style:", udtStyleText.LStyle), Row("Waistline:", udtStyleText.LWaistline),
            Row("Dart Style:", udtStyleText.LDarts), Row("Pant Leg Style:", udtStyleText.PantLegStyle),
            Row("Pant Length:", udtStyleText.PantLenOption), Row("Closure:", udtStyleText.LClosure),
            Row("Hemline:", udtStyleText.PantsHemline), Row("Integrated Pocket:", udtStyleText.LPocket),
            Row("Number Front Waist Darts:", Count(udtStyle.NumFWaistDarts)), Row("Number Back Waist Darts:", Count(udtStyle.NumBWaistDarts)),
            Row("Belt Loops:", YesNo(udtStyle.BeltLoops)), Row("Crotch Gusset:", YesNo(udtStyle.PantGusset))}
    End Function

    Friend Sub PMTPantsStyleTable()
        AddLabelValueTable(PantStyleRows())
    End Sub

    ''' <summary>
    ''' Same rows as PMTPantsStyleTable, written as a separate table for the lower half of a
    ''' jumpsuit.
    ''' </summary>
    Friend Sub JumpsuitPantsStyleTable()
        AddLabelValueTable(PantStyleRows())
    End Sub

    Friend Sub AccessoriesStyleTable()
        With udtAccess
            ' Each accessory dimension appears only when its flag is set and its size is not 0.
            ' Handle length hides at 0, while seam allowance is always shown.
            AddLabelValueTable(New List(Of String()) From {
                Row("Style:", udtStyleText.UStyle),
                Row("Height:", If(.bHeight, Size(.Height), "")), Row("Length:", If(.bLength, Size(.Length), "")),
                Row("Width:", If(.bWidth, Size(.Width), "")), Row("Diameter:", If(.bDiameter, Size(.Diameter), "")),
                Row("Depth:", If(.bDepth, Size(.Depth), "")), Row("Circumference:", If(.bCircum, Size(.Circum), "")),
                Row("Open Height:", If(.bOpenHeight, Size(.OpenHeight), "")), Row("Open Width:", If(.bOpenWidth, Size(.OpenWidth), "")),
                Row("Handle Length:", Size(.HandleLength)), Row("Seam Allowance:", Size(udtSetting.SeamAll, False))})
        End With
    End Sub

    ''' <summary>
    ''' Yoke flags show only when set; the three text choices show when not empty.
    ''' </summary>
    Friend Sub YokeStylesTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Front Yoke:", YesNo(udtStyle.FYoke)), Row("Back Yoke:", YesNo(udtStyle.BYoke)),
            Row("Yoke Seam:", udtStyleText.YokeSeam), Row("Yoke Style:", udtStyleText.YokeStyle), Row("Yoke:", udtStyleText.UYoke)})
    End Sub

    ''' <summary>
    ''' Torso and waist dart counts for both sides; a count of 0 drops its row.
    ''' </summary>
    Friend Sub DartsSummaryTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Front Darts:", udtStyleText.FDarts), Row("Back Darts:", udtStyleText.BDarts),
            Row("Number Front Torso Darts:", Count(udtStyle.NumFTorsoDarts)), Row("Number Back Torso Darts:", Count(udtStyle.NumBTorsoDarts)),
            Row("Number Front Waist Darts:", Count(udtStyle.NumFWaistDarts)), Row("Number Back Waist Darts:", Count(udtStyle.NumBWaistDarts))})
    End Sub

    ''' <summary>
    ''' Sleeve choices from udtStyleText, with the gusset and detachable flags shown only when set.
    ''' </summary>
    Friend Sub SleevesStyleTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Sleeve Style:", udtStyleText.SleeveStyle), Row("Sleeve Length:", udtStyleText.SleeveLenOption),
            Row("Underarm Seam:", udtStyleText.SleeveSeam), Row("Hemline Shape:", udtStyleText.SleeveHemShape),
            Row("Cuff:", udtStyleText.SleeveCuff), Row("Placket:", udtStyleText.SleevePlacket),
            Row("Raglan Style:", udtStyleText.RaglanStyle), Row("Gusset:", YesNo(udtStyle.SleeveGusset)),
            Row("Detachable:", YesNo(udtStyle.SleeveDetachable))})
    End Sub

    ''' <summary>
    ''' Collar and lapel choices; the collar band appears only when udtStyle.CollarBand is set.
    ''' </summary>
    Friend Sub CollarStyleTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Collar Style:", udtStyleText.CollarStyle), Row("Collar Styleline:", udtStyleText.CollarStyleLine),
            Row("Roll Type:", udtStyleText.CollarRollType), Row("Shawl Collar Style:", udtStyleText.ShawlType),
            Row("Lapel Style:", udtStyleText.LapelStyle), Row("Lapel Shape:", udtStyleText.LapelShape),
            Row("Notch Shape:", udtStyleText.NotchShape), Row("Collar Band:", YesNo(udtStyle.CollarBand))})
    End Sub

    ''' <summary>
    ''' Pleats, vents, belts, placket and casing are yes-only flags, so only the ones that are set
    ''' are listed.
    ''' </summary>
    Friend Sub DetailsTable()
        AddLabelValueTable(New List(Of String()) From {
            Row("Center Back Style:", udtStyleText.CbBackStyle), Row("Hemline Sweep:", udtStyleText.HemlineSweep),
            Row("Hemline Treatment:", udtStyleText.HemlineTreatment), Row("Hem Shape:", udtStyleText.HemShape),
            Row("Center Front Box Pleat:", YesNo(udtStyle.CFBoxPleat)), Row("Center Back Box Pleat:", YesNo(udtStyle.CbBoxPleat)),
            Row("Side Box Pleats:", YesNo(udtStyle.SsBoxPleat)), Row("Front Kick Pleat:", YesNo(udtStyle.FKickPleat)),
            Row("Back Vent:", YesNo(udtStyle.BKickPleat)), Row("Front Belt:", YesNo(udtStyle.BeltedFront)),
            Row("Back Belt:", YesNo(udtStyle.BeltedBack)), Row("Shoulder Placket:", YesNo(udtStyle.ShoulderPlacket)),
            Row("Casing:", YesNo(udtStyle.Casing))})
    End Sub

#End Region

#Region "Settings tables"

    Friend Sub PMTSeamsAndEaseTable()
        With udtSetting
            ' Seam allowance and the three eases are always listed, even at 0. Crotch ease is
            ' listed only for Pants, Jumpsuits and FitGarments; for other types it is "" and its
            ' row drops. Hem and facing widths hide at 0.
            AddLabelValueTable(New List(Of String()) From {
                Row("Seam Allowance:", Size(.SeamAll, False)), Row("Hem Width:", Size(.HemWidth)),
                Row("Facing Width:", Size(.FacingWidth)), Row("Chest Ease:", Size(.ChestEase, False)),
                Row("Waist Ease:", Size(.WaistEase, False)), Row("Hip Ease:", Size(.HipEase, False)),
                Row("Crotch Ease:", If(giGarmentType = GarmentType.Pants Or giGarmentType = GarmentType.Jumpsuits Or giGarmentType = GarmentType.FitGarments, Size(.CrotchEase, False), ""))})
        End With
    End Sub

    ''' <summary>
    ''' Sloper sizes from udtSetting; any that are 0 are left out.
    ''' </summary>
    Friend Sub PMTSloperSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Finished Length:", Size(.FinLength)), Row("Pants Finished Length:", Size(.PantsFinLength)),
                Row("Shoulder Height:", Size(.ShoulderHeight)), Row("Shoulder Length:", Size(.ShoulderLength)),
                Row("Shoulder Point:", Size(.ShoulderPoint)), Row("Neck Width:", Size(.NeckWidth)),
                Row("Neck Point:", Size(.NeckPoint)), Row("Neck Split:", Size(.NeckSplit)),
                Row("Front Neck Depth:", Size(.FNeckDepth)), Row("Back Neck Depth:", Size(.BNeckDepth)),
                Row("Armhole Drop:", Size(.ArmDropSetting)), Row("Side Arm Point:", Size(.SideArmPoint)),
                Row("Hip Depth:", Size(.HipDepth)), Row("Low Waist:", Size(.LowWaist)),
                Row("Tummy Adjustment:", Size(.TummyAdj)), Row("Dart Width:", Size(.DartWidth))})
        End With
    End Sub

    ''' <summary>
    ''' Upper-body sizes for shirts, sheaths and jackets; both finished lengths are listed, and
    ''' whichever is 0 drops.
    ''' </summary>
    Friend Sub UpperSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Shirt Length:", Size(.ShirtFinLength)), Row("Sheath Length:", Size(.SheathFinLength)),
                Row("Shoulder Height:", Size(.ShoulderHeight)), Row("Shoulder Length:", Size(.ShoulderLength)),
                Row("Shoulder Point:", Size(.ShoulderPoint)), Row("Neck Width:", Size(.NeckWidth)),
                Row("Front Neck Depth:", Size(.FNeckDepth)), Row("Back Neck Depth:", Size(.BNeckDepth)),
                Row("Armhole Drop:", Size(.ArmDropSetting)), Row("Side Arm Point:", Size(.SideArmPoint)),
                Row("Side Seam Move:", Size(.SSMove)), Row("Side Seam Drop:", Size(.SsDrop)),
                Row("Center Front Drop:", Size(.CfDrop)), Row("Center Back Drop:", Size(.CbDrop)),
                Row("Center Front Extension:", Size(.CfExtension)), Row("Center Back Extension:", Size(.CbExtension)),
                Row("Button Stand:", Size(.ButtonWidth)), Row("Tummy Adjustment:", Size(.TummyAdj))})
        End With
    End Sub

    ''' <summary>
    ''' Yoke depths and gathers; rows at 0 are dropped.
    ''' </summary>
    Friend Sub YokeSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Front Yoke Depth:", Size(.FYokeDepth)), Row("Back Yoke Depth:", Size(.BYokeDepth)),
                Row("Yoke Gathers:", Size(.YokeGathers))})
        End With
    End Sub

    ''' <summary>
    ''' Dart width, positions and lengths for the front, back, torso and shoulder darts; sizes at 0
    ''' are left out.
    ''' </summary>
    Friend Sub DartsSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Dart Width:", Size(.DartWidth)), Row("Front Dart Position:", Size(.FDartPosition)),
                Row("Back Dart Position:", Size(.BDartPosition)), Row("Front Torso Dart Position:", Size(.FTorsoDartPosition)),
                Row("Back Torso Dart Position:", Size(.BTorsoDartPosition)), Row("Front Lower Dart Length:", Size(.LFDartLength)),
                Row("Back Lower Dart Length:", Size(.LBDartLength)), Row("Front Upper Dart Length:", Size(.UFDartLength)),
                Row("Back Upper Dart Length:", Size(.UBDartLength)), Row("Shoulder Dart Position:", Size(.ShoulderDartPos)),
                Row("Back Shoulder Dart Length:", Size(.BShoulderDartLength))})
        End With
    End Sub

    ''' <summary>
    ''' Sleeve sizes, plus the flare tier count, which uses Count and not Size, so it shows without
    ''' units.
    ''' </summary>
    Friend Sub SleeveSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Sleeve Length:", Size(.SleeveLength)), Row("Sleeve Hem Circumference:", Size(.SleeveHemCir)),
                Row("Cap Height:", Size(.SleeveCapHeight)), Row("Cap Ease:", Size(.SleeveCapEase)),
                Row("Hem Width:", Size(.SleeveHemWidth)), Row("Elbow Circumference:", Size(.SleeveElbowCir)),
                Row("Elbow Depth:", Size(.SleeveElbowDepth)), Row("Pleat Width:", Size(.SleevePleatWidth)),
                Row("Cuff Width:", Size(.SleeveCuffWidth)), Row("Cuff Length:", Size(.SleeveCuffLength)),
                Row("Flare Tiers:", Count(.SleeveFlare))})
        End With
    End Sub

    ''' <summary>
    ''' The two angles are shown as plain numbers with a degree sign, not through Size, so dUnits
    ''' does not scale them; 0 leaves them out.
    ''' </summary>
    Friend Sub CollarSettingsTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Collar Width:", Size(.CollarWidth)), Row("Collar Point:", Size(.CollarPoint)),
                Row("Collar Spread:", Size(.CollarSpread)), Row("Band Width:", Size(.CollarBandWidth)),
                Row("Band Height:", Size(.CollarBandHeight)), Row("Notch Depth:", Size(.NotchDepth)),
                Row("Notch Width:", Size(.NotchWidth)), Row("Notch Angle:", If(.NotchAngle = 0, "", .NotchAngle & "°")),
                Row("Notch Point:", Size(.NotchPoint)), Row("Peak Depth:", Size(.PeakDepth)),
                Row("Lapel Width:", Size(.LapelWidth)), Row("Lapel Angle:", If(.LapelAngle = 0, "", .LapelAngle & "°"))})
        End With
    End Sub

    ''' <summary>
    ''' The list is built up step by step, not as one literal, because the pocket rows depend on
    ''' which pockets are chosen.
    ''' </summary>
    Friend Sub PocketSettingsTable()
        Dim rows As New List(Of String())
        Dim sNames() As String = {udtStyleText.Pocket1, udtStyleText.Pocket2, udtStyleText.Pocket3, udtStyleText.Pocket4,
                                  udtStyleText.Pocket5, udtStyleText.Pocket6, udtStyleText.Pocket7, udtStyleText.Pocket8}
        With udtSetting
            ' Row i holds {width, height} of pocket i+1, matching sNames(i).
            Dim dSizes(,) As Double = {{.PktWidth1, .PktHeight1}, {.PktWidth2, .PktHeight2}, {.PktWidth3, .PktHeight3}, {.PktWidth4, .PktHeight4},
                                       {.PktWidth5, .PktHeight5}, {.PktWidth6, .PktHeight6}, {.PktWidth7, .PktHeight7}, {.PktWidth8, .PktHeight8}}
            For i As Integer = 0 To 7
                ' Pockets with no name or "No Pocket" are skipped.
                If Not String.IsNullOrEmpty(sNames(i)) AndAlso sNames(i) <> "No Pocket" Then
                    ' Width and height use bZeroEmpty False, so a chosen pocket always shows both.
                    ' For example, a width of 0 appears as "0" with the unit abbreviation, rather
                    ' than breaking the "(w x h)" text.
                    rows.Add(Row("Pocket " & (i + 1) & ":", sNames(i) & " (" & Size(dSizes(i, 0), False) & " x " & Size(dSizes(i, 1), False) & ")"))
                End If
            Next
            ' Always added, but it drops when the integrated pocket text is empty.
            rows.Add(Row("Integrated Pocket:", udtStyleText.LPocket))
            ' The depth, opening and bag rows apply only when udtStyle.LPocket is above 0; each of
            ' them still drops at 0.
            If udtStyle.LPocket > 0 Then
                rows.Add(Row("Pocket Depth:", Size(.PktDepth)))
                rows.Add(Row("Pocket Opening:", Size(.PktOpen)))
                rows.Add(Row("Pocket Bag Depth:", Size(.BagDepth)))
            End If
        End With
        AddLabelValueTable(rows)
    End Sub

    ''' <summary>
    ''' Pants sizes shared by the pants and jumpsuit-pants tables; every entry uses Size, so any at
    ''' 0 drops.
    ''' </summary>
    Private Function PantSettingsRows() As List(Of String())
        With udtSetting
            Return New List(Of String()) From {
                Row("Pants Length:", Size(.PantsFinLength)), Row("Hem Circumference:", Size(.PantHemCir)),
                Row("Knee Circumference:", Size(.KneeCir)), Row("Knee Depth:", Size(.KneeDepth)),
                Row("Flare:", Size(.PantFlare)), Row("Cuff Width:", Size(.PantCuffWidth)),
                Row("Shorts Inseam:", Size(.ShortsInseamLength)), Row("Hem Adjustment:", Size(.PantHemMove)),
                Row("Waistband Width:", Size(.WaistbandWidth)), Row("Hip Depth:", Size(.HipDepth)),
                Row("Low Waist:", Size(.LowWaist)), Row("Hip Shape:", Size(.HipShape)),
                Row("Crotch Width:", Size(.CrotchWidth)), Row("Front Crotch Extension:", Size(.FCrotchExt)),
                Row("Back Crotch Extension:", Size(.BCrotchExt))}
        End With
    End Function

    Friend Sub PantsSettingsTable()
        AddLabelValueTable(PantSettingsRows())
    End Sub

    ''' <summary>
    ''' Same rows as PantsSettingsTable, for the lower half of a jumpsuit.
    ''' </summary>
    Friend Sub JumpsuitPantsSettingsTable()
        AddLabelValueTable(PantSettingsRows())
    End Sub

    ''' <summary>
    ''' Neckline shape offsets, one row per direction for front and back; 0 means no row.
    ''' </summary>
    Friend Sub NeckShapeTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Front Neck Up/Down:", Size(.FNeckHeight)), Row("Front Neck Left/Right:", Size(.FNeckWidth)),
                Row("Back Neck Up/Down:", Size(.BNeckHeight)), Row("Back Neck Left/Right:", Size(.BNeckWidth))})
        End With
    End Sub

    ''' <summary>
    ''' Armhole shape offsets laid out the same way as the neckline table.
    ''' </summary>
    Friend Sub ArmShapeTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Front Armhole Up/Down:", Size(.FChestLevel)), Row("Front Armhole Left/Right:", Size(.FChestWidth)),
                Row("Back Armhole Up/Down:", Size(.BChestLevel)), Row("Back Armhole Left/Right:", Size(.BChestWidth))})
        End With
    End Sub

    ''' <summary>
    ''' Crotch shape offsets laid out the same way as the neckline table.
    ''' </summary>
    Friend Sub CrotchShapeTable()
        With udtSetting
            AddLabelValueTable(New List(Of String()) From {
                Row("Front Crotch Up/Down:", Size(.FCrotchHeight)), Row("Front Crotch Left/Right:", Size(.FCrotchWidth)),
                Row("Back Crotch Up/Down:", Size(.BCrotchHeight)), Row("Back Crotch Left/Right:", Size(.BCrotchWidth))})
        End With
    End Sub

#End Region

    ''' <summary>
    ''' The defaults summary (gsDefaultsRTF): the fit defaults of the current garment type.
    ''' </summary>
    Friend Sub DefaultsSummaries()
        Try
            ' The document server lives only inside this Using block, so everything that writes to
            ' doc must run inside it.
            Using serverWord As New RichEditDocumentServer
            ' The module-level doc is pointed at this server's document; InsertHeader,
            ' AddLabelValueTable and the other helpers all write to it.
            doc = serverWord.Document
            ' Sets the document unit to inches for the layout calls that follow.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' Paragraph and character styles are added before any header or table refers to them
            ' by name, such as SectionTitle, StepLabel or TableBodyStyle.
            AddParagraphStyles()
            AddCharacterStyles()

            ' Header naming the garment type the defaults belong to.
            InsertHeader("SectionTitle", 1, 0, "Fit Defaults: ", GetGarmentType(udtDefault.GarmentType))
            ' The divider appears only when the guide option for section dividers is on.
            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(1, 25)
            With udtDefault
                ' Uses udtDefault rather than udtSetting. Crotch ease is always listed here
                ' regardless of garment type, while the other three eases likewise pass bZeroEmpty
                ' False. Back darts is a count, so 0 drops it.
                AddLabelValueTable(New List(Of String()) From {
                    Row("Chest Ease:", Size(.ChestEase, False)), Row("Waist Ease:", Size(.WaistEase, False)),
                    Row("Hip Ease:", Size(.HipEase, False)), Row("Crotch Ease:", Size(.CrotchEase, False)),
                    Row("Shoulder Height:", Size(.ShoulderHeight)), Row("Shoulder Length:", Size(.ShoulderLength)),
                    Row("Shoulder Point:", Size(.ShoulderPoint)), Row("Neck Width:", Size(.NeckWidth)),
                    Row("Neck Point:", Size(.NeckPoint)), Row("Neck Split:", Size(.NeckSplit)),
                    Row("Front Neck Depth:", Size(.FNeckDepth)), Row("Back Neck Depth:", Size(.BNeckDepth)),
                    Row("Armhole Drop:", Size(.ArmDrop)), Row("Side Arm Point:", Size(.SideArmPoint)),
                    Row("Hip Depth:", Size(.HipDepth)), Row("Tummy Adjustment:", Size(.TummyAdj)),
                    Row("Front Dart Position:", Size(.FDartPosition)), Row("Back Dart Position:", Size(.BDartPosition)),
                    Row("Back Darts:", Count(.BDarts)), Row("Knee Depth:", Size(.KneeDepth)),
                    Row("Shell Length:", Size(.ShellFinLength)), Row("Shell Pant Length:", Size(.ShellPantLength)),
                    Row("Zero Ease:", YesNo(.ZeroEase)), Row("Wild Cut:", YesNo(.WildCut))})
                ' The fit notes section, with its header, is written only when there are notes.
                If Not String.IsNullOrEmpty(.FitNotes) Then
                    InsertHeader("StepLabel", 1, 0, "", "Fit Notes")
                    AppendIndentedParagraphText(.FitNotes, False)
                End If
            End With
            InsertCopyright()
            ' Saved in OpenXml format to the gsDefaultsRTF path. If any earlier step throws,
            ' GeneralError reports it and nothing is saved.
            serverWord.SaveDocument(gsDefaultsRTF, DocumentFormat.OpenXml)
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
