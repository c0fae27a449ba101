''' <summary>
''' Builds the guide sheet as one HTML string in the module field sBodyText and writes it to
''' GuideSheet.htm under gsSystemPath. GenerateGuideSheetHTML first resets the module's flags and
''' counters. It then appends, in order, the page head, a style summary, the style pictures and
''' notes, the program-specific cutting counts, the general steps (introduction, assembly, cutting,
''' marking) and the program-specific step lists. The step methods receive sBodyText ByRef, while
''' the image and divider helpers append to the field directly, so both write to one string only
''' when callers pass that field. The image helpers read each picture's pixel size to set its width
''' and height, scaling oversized pictures down, and InsertImageDivider cycles divider colors with a
''' counter kept across calls.
''' </summary>
Module modGuideSheets


    ''' <summary>
    ''' Stylesheet path handed to the page head. GenerateGuideSheetHTML sets it to the print or
    ''' screen sheet on every run, so the initializer only matters before the first run.
    ''' </summary>
    Private sCSSFile As String = "css\help.css"
    ''' <summary>
    ''' Column span for the bullet-list rows of the step methods. GenerateGuideSheetHTML declares
    ''' its own local "2", which hides this value inside that method only.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Declared with upper bound 100, so each of these arrays holds 101 entries, indexed 0 through
    ''' 100.
    ''' </summary>
    Friend gsStepList(100) As String
    Friend gsPrintStepList(100) As String
    Friend gbPrintStepList(100) As Boolean
    ''' <summary>
    ''' Scratch values shared by the step methods. Each method assigns sImageName and sStepTitle
    ''' before using them, so neither carries meaning from one step to the next.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' The guide sheet HTML under construction. It is emptied at the start of
    ''' GenerateGuideSheetHTML and written to disk at its end.
    ''' </summary>
    Private sBodyText As String
    Private sStepTitle As String
    Private sStyleName As String
    ''' <summary>
    ''' GenerateGuideSheetHTML sets this flag and the five below it to False on each run, before the
    ''' step lists are built.
    ''' </summary>
    Friend gbGSWaistSeam As Boolean
    Friend gbGSIsSeamHem As Boolean
    Friend gbGSStitchFFacingHem As Boolean
    Friend gbGSStitchBFacingHem As Boolean
    Friend gbGSFCenterSeam As Boolean
    Friend gbGSBCenterSeam As Boolean
    Friend gbGSPocket As Boolean
    ''' <summary>
    ''' True when ProgramFlag is 6 or the garment type is 100; it adds the small-pattern bullet to
    ''' the introduction.
    ''' </summary>
    Friend gbSmallPatterns As Boolean
    Friend giStepListCounter As Integer
    Friend giArrayCounter As Integer
    ''' <summary>
    ''' GuideSheetIntro, AssemblePatterns, CutFabrics and TransferPatternMarkings each add one, so
    ''' the four general steps raise it by 4 before the program-specific step lists are filled.
    ''' </summary>
    Friend giStepCounter As Integer
    Friend giPrintStepCounter As Integer
    Friend giPrintStepListCounter As Integer
    Friend giPrintArrayCounter As Integer
    ''' <summary>
    ''' When True, InsertImageDivider restarts its color cycle at blue and clears this flag, so one
    ''' setting affects only the next divider.
    ''' </summary>
    Friend gbResetDividerColor As Boolean

    ''' <summary>
    ''' Builds the whole guide sheet in sBodyText and overwrites GuideSheet.htm. bPrintMode selects
    ''' the print stylesheet and is copied into gbPrintDoc, which lowers the image width limit in
    ''' PlaceImageWithCaptionAboveHTML from 700 to 650.
    ''' </summary>
    Friend Sub GenerateGuideSheetHTML(ByVal bPrintMode As Boolean)

        Dim sFile As String = String.Empty
        Dim swGSHTML As System.IO.StreamWriter
        ' This span of 2 covers the two summary columns (labels and values) under the heading.
        Dim sColSpan As String = "2"

        'Reset the global flags and counters
        gbPrintImages = True
        ' Clearing the field starts a new document. Every append below lands in this same string,
        ' including those from helpers that write to the field directly.
        sBodyText = String.Empty
        giStepCounter = 0
        gbSmallPatterns = False
        ' VB's Or evaluates both sides; either ProgramFlag 6 or garment type 100 marks the
        ' patterns as small.
        If udtGlobal.ProgramFlag = 6 Or giGarmentType = 100 Then gbSmallPatterns = True

        gbGSFCenterSeam = False
        gbGSBCenterSeam = False
        gbGSWaistSeam = False
        gbGSStitchFFacingHem = False
        gbGSStitchBFacingHem = False
        gbGSIsSeamHem = False
        ' Fetched once so the heading and the summary value show the same name.
        sStyleName = GetGSStyleName()

        ' PlaceImageWithCaptionAboveHTML reads gbPrintDoc, so it must be set before any step adds
        ' a picture.
        gbPrintDoc = bPrintMode
        If bPrintMode Then sCSSFile = "css\helpprintdoc.css" Else sCSSFile = "css\help.css"

        'Create the document shell
        InsertHTMLHeadHTML("Guide Sheet", sCSSFile, sBodyText)
        ' The heading uses the local span of 2 and always starts with the blue divider.
        InsertTableHeadingHTML("Guide Sheet: " & sStyleName, gsBlueDivider, sColSpan, sBodyText)

        'Insert Style Summary Contents
        StartTableRowHTML(sBodyText)
        StartTableColumnHTML("1", sBodyText)

        'Garment Type
        InsertGSDataLabelHTML("Garment Type:", sBodyText)
        InsertGSDataLabelHTML("Style:", sBodyText)
        InsertGSDataLabelHTML("Units: ", sBodyText)
        ' When no hem width is set, the seam allowance is used instead. This writes back into
        ' udtSetting, so the default stays in place after the guide sheet is built.
        If udtSetting.HemWidth = 0 Then udtSetting.HemWidth = udtSetting.SeamAll
        If udtSetting.SeamAll > 0 Then InsertGSDataLabelHTML("Seam Allowance:", sBodyText)

        'Hem Allowance
        Select Case giGarmentType
            Case 10, 12
                'Underwear
            Case 11
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                    Case Else
                        If udtSetting.SeamAll > 0 Then InsertGSDataLabelHTML("Hem Allowance:", sBodyText)
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                    Case Else
                        If udtSetting.SeamAll > 0 Then InsertGSDataLabelHTML("Hem Allowance:", sBodyText)
                End Select
        End Select

        'Garment Info
        EndTableColumnHTML(sBodyText)
        ' The second column holds the values for the labels above, in the same order.
        StartTableColumnHTML("2", sBodyText)
        InsertGSDataHTML(GetGarmentType(giGarmentType), sBodyText)
        InsertGSDataHTML(sStyleName, sBodyText)
        InsertGSDataHTML(udtGlobal.sUnits, sBodyText)
        ' GetSeamsByUnits supplies the seam value, followed by the unit name from udtGlobal.sUnits
        ' in lower case.
        If udtSetting.SeamAll > 0 Then InsertGSDataHTML(GetSeamsByUnits() & " " & udtGlobal.sUnits.ToLower(), sBodyText)
        ' The hem width is multiplied by udtGlobal.dUnits before rounding. With a hem width of 1
        ' and a dUnits of 2.54, RoundNum receives 2.54.
        If udtSetting.SeamAll > 0 Then InsertGSDataHTML(RoundNum(udtSetting.HemWidth * udtGlobal.dUnits) & " " & udtGlobal.sUnits.ToLower(), sBodyText)
        EndTableRowHTML(sBodyText)

        ' Appends the front and back view pictures straight into the module's sBodyText, which is
        ' why it takes no argument.
        LoadStylePicsHTML()

        'Description
        If udtStyle.Description <> String.Empty Then
            InsertImageDivider()
            InsertGSNotesHTML("Description", udtStyle.Description, sBodyText)
        End If

        'Fabric Notes
        If udtLayout.FabricDesc <> String.Empty Then
            InsertImageDivider()
            InsertGSNotesHTML("Fabrics", udtLayout.FabricDesc, sBodyText)
        End If

        ' Insert Product Specific Text
        Select Case udtGlobal.ProgramFlag
            Case 1
                GetPMBNumToCut(sBodyText)
            Case 2
                GetPMCNumToCut(sBodyText)
            Case 5
                GetPMKNumToCut(sBodyText)
            Case 3
                GetPMTNumToCut(sBodyText)
            Case 4
                GetPMVNumToCut(sBodyText)
            Case 6
                GetWTDNumToCut(sBodyText)
        End Select
        ' Closes the table that holds the summary, the pictures and the notes.
        EndTableHTML(sBodyText) 'End Image/Text Table

        'Start text table
        StartTableHTML(sBodyText)
        ' Garment type 9 skips the right/left cutting step, just as it skips the back view in
        ' LoadStylePicsHTML.
        If giGarmentType <> 9 Then Call CutRightLeftPatterns(sBodyText)
        EndTableHTML(sBodyText)

        'Start Table
        StartTableHTML(sBodyText)
        GuideSheetIntro(sBodyText)

        'Insert Steps
        AssemblePatterns(sBodyText)
        CutFabrics(sBodyText)
        TransferPatternMarkings(sBodyText)
        EndTableHTML(sBodyText)

        'Start text table
        StartTableHTML(sBodyText)
        'Insert Step Lists By Program
        Select Case udtGlobal.ProgramFlag
            Case 1
                FillGSPMBArrays(sBodyText)
            Case 2
                FillGSPMCArrays(sBodyText)
            Case 5
                FillGSPMKArrays(sBodyText)
            Case 3
                FillGSPMTArrays(sBodyText)
            Case 4
                FillGSPMVArrays(sBodyText)
            Case 6
                FillGSWTDArrays(sBodyText)
        End Select

        'Finish the table
        EndHTMLTableHTML(sBodyText)
        InsertGSFooterHTML(sBodyText)

        'Insert closing tags
        EndHTMLDoc(sBodyText)

        'Create an StreamWriter to the GuideSheet.html File
        sFile = gsSystemPath & "\Contents\HTML\GuideSheet.htm"
        swGSHTML = New IO.StreamWriter(sFile, False)
        ' Using disposes the writer at End Using, which flushes and closes the file even if
        ' WriteLine throws.
        Using swGSHTML

            'Write the current string to the GuideSheet.html File
            swGSHTML.WriteLine(sBodyText)

        End Using

    End Sub


    ''' <summary>
    ''' Adds the Introduction step: a title, then a bullet list whose items depend on the garment
    ''' type, the style, small-pattern mode and the stretch type, closed by EndBulletListRowHTML.
    ''' </summary>
    Friend Sub GuideSheetIntro(ByRef sBodyText As String)

        'Increase the Step Counter by +1 for each image inserted into the GuideSheet
        giStepCounter = giStepCounter + 1

        sStepTitle = "Introduction"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "Review the steps in this document and the style summary carefully prior to printing your patterns and cutting your fabric.", sBodyText)

        ' Garment type 10 gets the bra note only for the three named bra styles and no note for
        ' its other styles. Every other type gets the general construction note.
        Select Case giGarmentType

            Case 10
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "There are many methods and materials for bra construction.  We recommend that you consult additional resources on bra construction for other options.", sBodyText)
                    Case Else
                End Select

            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "There are multiple ways to assemble the same garment.  We recommend consulting a sewing text book for alternate methods of construction.", sBodyText)
        End Select

        ' Only garment type 4 gets the tailoring note.
        Select Case giGarmentType
            Case 4
                AppendBulletItemHTMLArrow("green", "This document does not cover tailoring techniques.", sBodyText)
        End Select

        AppendBulletItemHTMLArrow("green", "Illustrations are designed to demonstrate a particular technique and may not match your pattern shapes exactly.", sBodyText)


        'Check if Small Patterns
        If gbSmallPatterns Then
            AppendBulletItemHTMLArrow("green", "For very small patterns for infants or dolls, we recommend finishing sleeves, waistlines and hemlines before sewing underarm seams or both sideseams.", sBodyText)
        End If

        'Stretch Notes
        If udtSetting.StretchType > 0 Then
            AppendBulletItemHTMLArrow("gold", "For stretch fabrics, use a serger, overlock, or narrow zigzag stitch to finish seams.", sBodyText)
        End If

        EndBulletListRowHTML(sBodyText)

    End Sub
    ''' <summary>
    ''' Adds an unnumbered step about cutting separate left and right patterns. Unlike the other
    ''' steps, it uses InsertStepLabelHTML and leaves giStepCounter unchanged.
    ''' </summary>
    Friend Sub CutRightLeftPatterns(ByRef sBodyText As String)
        'this step only applies to mono patterns which include underwear, top, topx, pant, skirt, and jumpsuit

        'For dolls, the GarmentType will be 0 and the style name will be blank, so don't include in the guide sheet


        If udtStyleText.UStyle = "" Then Exit Sub

        ' The lower style is checked on its own; these three names end the step even when the
        ' upper style is set.
        Select Case udtStyleText.LStyle

            Case "Circle", "Handkerchief", "Slash Waist" 'this is to exclude handkerchief, slash waists, circle bras, etc
                Exit Sub
        End Select

        sStepTitle = "Cut Right and Left Patterns"
        InsertImageDivider()
        InsertStepLabelHTML(sStepTitle, sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are planning to combine a set of patterns for the LEFT side of the body with a set of patterns for the RIGHT side of the body, you may need to adjust the number of patterns to cut.", sBodyText)
        AppendBulletItemHTMLArrow("green", "You will need to spread the fabric FLAT NOT FOLDED and only cut one pattern for each side of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To cut correctly for the body side, the patterns should be placed PRINTED SIDE UP on the WRONG side of the fabric.", sBodyText)
        AppendBulletItemHTMLArrow("gold", "If your pattern is marked ""Cut on Fold"", you will need to tape the patterns together along the foldline and cut the pattern with the fabric spread FLAT NOT FOLDED.", sBodyText)
        AppendBulletItemHTMLArrow("gray", "Both sets of patterns can be opened in the Yardage Calculator and the right and left patterns snapped together at the foldline and then grouped together, if desired, prior to creating your fabric layout.", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Only program flags 1, 3, 4 and 5 get a picture; flags 2 and 6 get the bullets alone.
        Select Case udtGlobal.ProgramFlag
            Case 1, 3, 4, 5

                ' Skirt, pants and jumpsuit each have their own picture, and type 11 chooses one
                ' by upper style. Every other type, like the remaining underwear styles, uses the
                ' top picture.
                Select Case giGarmentType

                    Case 8 'skirt
                        sImageName = udtImagePath.GuideSheets & "GENERAL\SkirtRLCutGuide.png"

                    Case 6 'pants
                        sImageName = udtImagePath.GuideSheets & "GENERAL\PantsRLCutGuide.png"

                    Case 5 'jumpsuit 
                        sImageName = udtImagePath.GuideSheets & "GENERAL\JumpsuitRLCutGuide.png"

                    Case 11 'Underwear

                        Select Case udtStyleText.UStyle
                            Case "Bodysuit"
                                sImageName = udtImagePath.GuideSheets & "GENERAL\JumpsuitRLCutGuide.png"
                            Case "Leotard"
                                sImageName = udtImagePath.GuideSheets & "GENERAL\LeotardRLCutGuide.png"
                            Case Else   'Panties, Camisole, Slip, Long Johns
                                sImageName = udtImagePath.GuideSheets & "GENERAL\TopRLCutGuide.png"
                        End Select

                    Case Else
                        sImageName = udtImagePath.GuideSheets & "GENERAL\TopRLCutGuide.png"

                End Select
                ' An empty caption means no title is written above the picture.
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
        End Select

    End Sub

    ''' <summary>
    ''' Adds the Fabric Layout and Cutting step: an optional closure note, a bullet list chosen by
    ''' garment type and style, then a direction-of-stretch picture for stretch garments.
    ''' </summary>
    Friend Sub CutFabrics(ByRef sBodyText As String)

        'Increase the Step Counter by +1 for each image inserted into the GuideSheet
        giStepCounter = giStepCounter + 1

        sStepTitle = "Fabric Layout and Cutting"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)

        ' The closure note applies only to types 2, 3, 4, 7, 11 and gtPMB05, and only when
        ' UClosure and BClosure are both 0.
        If giGarmentType = 2 Or giGarmentType = 3 Or giGarmentType = 4 Or giGarmentType = 7 Or giGarmentType = 11 Or giGarmentType = gtPMB05 Then
            If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then InsertGSNoteHTML("You have chosen no closure for the front and back closures.  Make sure that the neckline allows you to get this garment on over your head.", sBodyText)
        End If

        'Insert part specific text
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Type 11 lists bullets only for Bodysuit and Leotard; its other styles open and close an
        ' empty bullet list.
        Select Case giGarmentType
            Case 10
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemHTMLArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "The Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.  For most stretch fabrics, this will likely be the crosswise grain of the fabric.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "Interfacing should be cut so that the direction of greatest stretch runs in the same direction as the fashion fabric.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "The bra center piece should be cut from a single layer and the grainline placed parallel to the lengthwise grain of the fabric.", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "For the bra center piece and bra cups to be interfaced, interfacing can be fused to a rectangle of fabric slightly larger than each pattern before it is cut.  This will make it easier to cut the patterns and retain their shape.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)

                    Case Else
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)
                End Select

            Case 12

                AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Cut crotch lining from nylon tricot.", sBodyText)
                AppendBulletItemHTMLArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                AppendBulletItemHTMLArrow("gold", "Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.", sBodyText)
                AppendBulletItemHTMLArrow("gray", "Use very sharp scissors or a sharp rotary cutter to minimize stretching the fabric when cutting.", sBodyText)

            Case 11
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "Use very sharp scissors Or a sharp rotary cutter To minimize stretching the fabric When cutting.", sBodyText)
                    Case "Leotard"
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                        AppendBulletItemHTMLArrow(GetArrowColor(), "Cut crotch lining from nylon tricot.", sBodyText)
                        AppendBulletItemHTMLArrow("green", "When laying out patterns for this style, be certain that the greatest degree of stretch in the fabric is going around the body.", sBodyText)
                        AppendBulletItemHTMLArrow("gold", "Direction of Greatest Stretch (DOGS) is typically denoted by a straight line with a circle on each end.  Place the line parallel to the direction of greatest stretch.", sBodyText)
                        AppendBulletItemHTMLArrow("gray", "Use very sharp scissors Or a sharp rotary cutter To minimize stretching the fabric When cutting.", sBodyText)
                End Select

            Case 1
                AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)

            Case Else
                AppendBulletItemHTMLArrow(GetArrowColor(), "Use the Yardage Calculator to create a cutting guide and determine fabric yardage requirements.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor(), "Neckline, armhole and waistline facings, collars, sleeve cuffs, button plackets, and waistbands are most typically patterns that need interfacing.  The type of interfacing will be determined by the type of fashion fabric chosen and the location to be interfaced.", sBodyText)
        End Select

        EndBulletListRowHTML(sBodyText)

        'Insert pic to help show how to cut for direction of greatest stretch
        Select Case giGarmentType
            Case 10
                Select Case udtStyleText.UStyle
                    Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Seamless Bra"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\BraDOGS.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                    Case "Body Shaper"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select
            Case 12
                sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

            Case 11
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                    Case "Leotard"
                        sImageName = udtImagePath.GuideSheets & "GENERAL\DOGS.png"
                        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Adds the Transfer Pattern Markings step: marking bullets, a pocket bullet when the style has
    ''' any pocket, and the marking-symbols picture.
    ''' </summary>
    Friend Sub TransferPatternMarkings(ByRef sBodyText As String)

        'Increase the Step Counter by +1 for each image inserted into the GuideSheet
        giStepCounter = giStepCounter + 1

        sStepTitle = "Transfer Pattern Markings"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Transfer markings from patterns to fabric using the most appropriate method for the fabric.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Chalk, tailor's tacks, and tracing paper and wheel are some methods for marking.", sBodyText)
        AppendBulletItemHTMLArrow("green", "Rectangles, circles, diamonds, and triangles are used as symbols for matching pattern seamlines.", sBodyText)
        ' Any of the eight numbered pockets or LPocket above zero adds the pocket note, once.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then AppendBulletItemHTMLArrow("gold", "Determine the desired location for applied pockets and flaps and mark their desired location.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This local hides the module's sImageName, so the shared field keeps its previous value
        ' after this step.
        Dim sImageName As String = udtImagePath.GuideSheets & "GENERAL\MarkingSymbols.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Adds the Assemble Printed Patterns step: two fixed bullets and the AssemblePatterns picture,
    ''' the same for every garment.
    ''' </summary>
    Friend Sub AssemblePatterns(ByRef sBodyText As String)

        'Increase the Step Counter by +1 for each image inserted into the GuideSheet
        giStepCounter = giStepCounter + 1

        sStepTitle = "Assemble Printed Patterns"
        InsertImageDivider()
        InsertStepTitleHTML(sStepTitle, sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Assemble the patterns according to the page numbers as shown on each page overlapping the pages 1/4 inch and matching the pattern lines.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review each pattern to determine the number of pieces to cut and those patterns which must be cut on the fold.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = udtImagePath.GuideSheets & "GENERAL\AssemblePatterns.png"
        PlaceImageWithCaptionAboveHTML(sImageName, String.Empty)

    End Sub

    ''' <summary>
    ''' Appends one row holding the front view and, unless the garment type is 9, the back view,
    ''' each drawn at its pixel size divided by dDiv.
    ''' </summary>
    Friend Sub LoadStylePicsHTML()

        ' Every view is shrunk by this factor, so a 500 by 600 image is written as 400 by 480. The
        ' Double results are written as they are, so 333 pixels becomes 266.4.
        Dim dDiv As Double = 1.25
        Dim sTitle As String = String.Empty

        ' When gbPrintImages is False the method adds nothing, not even the divider.
        If gbPrintImages Then
            InsertImageDivider()
            InsertGSHeadingHTML(String.Empty, sBodyText)

            sTitle = "Front View"

            ' From the catalog form, the pictures come from the style's Images folder, named after
            ' udtStyle.StyleName. From any other form, they are the temporary views in
            ' udtImagePath.Temp.
            Select Case gsFormFlag
                Case "frmCatalog"
                    sImageName = GetFilePathForSummaries(giGarmentType) & "\Images\" & udtStyle.StyleName & "_Front.png"
                Case Else
                    sImageName = udtImagePath.Temp & "Temp_Front.png"
            End Select

            If IO.File.Exists(sImageName) Then
                ' Reading the bytes into a MemoryStream means the Bitmap does not keep the image
                ' file open; only its Width and Height are used.
                Dim oBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

                ' The front view opens the row; the back view below and the closing tr at the end
                ' complete it.
                sBodyText = sBodyText & "<tr>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img src=""" & sImageName & """alt="""" width=""" & oBitmap.Width / dDiv & """ height=""" & oBitmap.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "<br />" & vbNewLine
                sBodyText = sBodyText & "<div class=""textCaption"">" & sTitle & "</div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine

            End If

            ' Garment type 9 has no back view, so the row ends after the front cell.
            If giGarmentType = 9 Then
            Else
                sTitle = "Back View"

                Select Case gsFormFlag
                    Case "frmCatalog"
                        sImageName = GetFilePathForSummaries(giGarmentType) & "\Images\" & udtStyle.StyleName & "_Back.png"
                    Case Else
                        sImageName = udtImagePath.Temp & "Temp_Back.png"
                End Select

                If IO.File.Exists(sImageName) Then
                    Dim oBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div><img src=""" & sImageName & """alt="""" width=""" & oBitmap.Width / dDiv & """ height=""" & oBitmap.Height / dDiv & """ /></div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sTitle & "</div>" & vbNewLine
                End If
                sBodyText = sBodyText & "</td>" & vbNewLine
            End If
            sBodyText = sBodyText & "</tr>" & vbNewLine
        End If

    End Sub

    ''' <summary>
    ''' Appends a full-width row with one picture, and an optional caption above it, scaled down to
    ''' fit a width limit. Nothing is added when images are turned off or the file is missing.
    ''' </summary>
    Friend Sub PlaceImageWithCaptionAboveHTML(ByVal sImageName As String, Optional ByVal sImageTitle As String = "")

        Dim dDiv As Double = 1

        ' The width limit is 700 pixels on screen and 650 in print mode.
        Dim iMaxWidth As Integer = 700
        If gbPrintDoc Then iMaxWidth = 650

        If gbPrintImages Then
            If IO.File.Exists(sImageName) Then
                Dim oBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName)))

                'Calculate image width
                If oBitmap.Width > iMaxWidth Then
                    ' This works out to width divided by the limit, so the picture ends exactly at
                    ' the limit. A 1000-pixel image on screen gives dDiv = 300/700 + 1 ≈ 1.4286
                    ' and is written 700 wide, with its height divided by the same value. Images
                    ' within the limit keep a dDiv of 1.
                    dDiv = CType(oBitmap.Width - iMaxWidth, Double) / CType(iMaxWidth, Double) + 1
                End If

                sBodyText = sBodyText & "<tr>" & vbNewLine
                ' A span of 3 matches the module's column span, so the picture covers the full
                ' step table.
                sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
                If sImageTitle <> String.Empty Then
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                End If
                ' Print mode centers the picture with the textCenter class on the div, while
                ' screen mode puts the center class on the img. Sizes here are rounded with CInt,
                ' unlike in the other image helpers.
                If gbPrintDoc Then
                    sBodyText = sBodyText & "<div class=""textCenter""><img src=""" & sImageName & """" & "alt="""" width=""" & CInt(oBitmap.Width / dDiv) & """ height=""" & CInt(oBitmap.Height / dDiv) & """ /></div>" & vbNewLine
                Else
                    sBodyText = sBodyText & "<div><img src=""" & sImageName & """" & "class=""center""" & "alt="""" width=""" & CInt(oBitmap.Width / dDiv) & """ height=""" & CInt(oBitmap.Height / dDiv) & """ /></div>" & vbNewLine
                End If
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "</tr>" & vbNewLine

            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends two pictures side by side, with an optional caption row above them. Both files must
    ''' exist, or nothing is added.
    ''' </summary>
    Friend Sub PlaceImagesTwoWithCaptionHTML(ByVal sImageName1 As String, ByVal sImageName2 As String, Optional ByVal sImageTitle1 As String = "", Optional ByVal sImageTitle2 As String = "")

        Dim dDiv As Double = 1

        If gbPrintImages Then
            If IO.File.Exists(sImageName1) And IO.File.Exists(sImageName2) Then
                Dim oBitmap1 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName1)))
                Dim oBitmap2 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName2)))

                ' Scaling starts only when the two widths together exceed 680; each picture is
                ' then compared with half of that, 340. One dDiv scales both pictures: widths 510
                ' and 300 give dDiv = 170/340 + 1 = 1.5, so they are written 340 and 200 wide.
                If oBitmap1.Width + oBitmap2.Width > 680 Then
                    If oBitmap1.Width > 340 Then
                        dDiv = CType(oBitmap1.Width - 340, Double) / CType(340, Double) + 1
                    End If
                    If oBitmap2.Width > 340 Then
                        dDiv = CType(oBitmap2.Width - 340, Double) / CType(340, Double) + 1
                    End If
                End If

                ' The caption row is added when either title is set. An empty title still gets its
                ' own cell, so the captions stay above their pictures.
                If sImageTitle1 <> String.Empty Or sImageTitle2 <> String.Empty Then
                    sBodyText = sBodyText & "<tr>" & vbNewLine
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle1 & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "</td>" & vbNewLine
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle2 & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "</td>" & vbNewLine
                    sBodyText = sBodyText & "</tr>" & vbNewLine
                End If

                sBodyText = sBodyText & "<tr>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img class=""center"" src=""" & sImageName1 & """ alt="""" width=""" & oBitmap1.Width / dDiv & """ height=""" & oBitmap1.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img class=""center"" src=""" & sImageName2 & """ alt="""" width=""" & oBitmap2.Width / dDiv & """ height=""" & oBitmap2.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "</tr>" & vbNewLine

            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends three pictures in one row, with an optional caption row above them, inside a table
    ''' of their own. All three files must exist, or nothing is added.
    ''' </summary>
    Friend Sub PlaceImagesThreeWithCaptionHTML(ByVal sImageName1 As String, ByVal sImageName2 As String, ByVal sImageName3 As String, Optional ByVal sImageTitle1 As String = "", Optional ByVal sImageTitle2 As String = "", Optional ByVal sImageTitle3 As String = "")

        Dim dDiv As Double = 1

        If gbPrintImages Then
            If IO.File.Exists(sImageName1) And IO.File.Exists(sImageName2) And IO.File.Exists(sImageName3) Then
                Dim oBitmap1 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName1)))
                Dim oBitmap2 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName2)))
                Dim oBitmap3 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(sImageName3)))

                ' Once the total exceeds 680, each picture is compared with 230, and the last one
                ' over 230 sets dDiv for all three. Widths 345, 200 and 200 total 745; only the
                ' first exceeds 230, giving dDiv = 115/230 + 1 = 1.5, so the pictures are written
                ' 230, about 133.3 and about 133.3 wide.
                If oBitmap1.Width + oBitmap2.Width + oBitmap3.Width > 680 Then
                    If oBitmap1.Width > 230 Then
                        dDiv = CType(oBitmap1.Width - 230, Double) / CType(230, Double) + 1
                    End If
                    If oBitmap2.Width > 230 Then
                        dDiv = CType(oBitmap2.Width - 230, Double) / CType(230, Double) + 1
                    End If
                    If oBitmap3.Width > 230 Then
                        dDiv = CType(oBitmap3.Width - 230, Double) / CType(230, Double) + 1
                    End If
                End If

                ' Closes the caller's open table and starts a new one, so the three-picture row
                ' sits in its own table. The caller must have a table open when it calls this
                ' method.
                sBodyText = sBodyText & "</table>" & vbNewLine
                sBodyText = sBodyText & "<table>" & vbNewLine

                If sImageTitle1 <> String.Empty Or sImageTitle2 <> String.Empty Or sImageTitle3 <> String.Empty Then
                    sBodyText = sBodyText & "<tr>" & vbNewLine
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle1 & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "</td>" & vbNewLine
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle2 & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "</td>" & vbNewLine
                    sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                    sBodyText = sBodyText & "<div class=""textCaption"">" & sImageTitle3 & "</div>" & vbNewLine
                    sBodyText = sBodyText & "<br />" & vbNewLine
                    sBodyText = sBodyText & "</td>" & vbNewLine
                    sBodyText = sBodyText & "</tr>" & vbNewLine
                End If

                sBodyText = sBodyText & "<tr>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img src=""" & sImageName1 & """ alt="""" width=""" & oBitmap1.Width / dDiv & """ height=""" & oBitmap1.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img src=""" & sImageName2 & """ alt="""" width=""" & oBitmap2.Width / dDiv & """ height=""" & oBitmap2.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "<td align=""center"" colspan=""1"">" & vbNewLine
                sBodyText = sBodyText & "<div><img src=""" & sImageName3 & """ alt="""" width=""" & oBitmap3.Width / dDiv & """ height=""" & oBitmap3.Height / dDiv & """ /></div>" & vbNewLine
                sBodyText = sBodyText & "</td>" & vbNewLine
                sBodyText = sBodyText & "</tr>" & vbNewLine

                ' A new table is opened again afterwards, so the caller's later rows and its own
                ' closing tag still have a table to close.
                sBodyText = sBodyText & "</table>" & vbNewLine
                sBodyText = sBodyText & "<table>" & vbNewLine
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends a full-width divider row whose color moves on with each call, cycling through blue,
    ''' red, green, gold and gray.
    ''' </summary>
    Friend Sub InsertImageDivider()

        ' Static keeps the count across calls and across guide sheets. GenerateGuideSheetHTML does
        ' not reset it, so a new sheet's first divider continues the previous cycle unless
        ' gbResetDividerColor is True.
        Static iImageDivCtr As Integer
        Dim sDivider As String

        'change the color after the step
        If gbResetDividerColor Then
            iImageDivCtr = 0
            gbResetDividerColor = False
        End If

        ' Counts 0 to 29 step through the five colors by the count modulo 5: a count of 7 gives
        ' green and 13 gives gold. From 30 on, every divider is blue.
        Select Case iImageDivCtr
            Case 0, 5, 10, 15, 20, 25
                sDivider = gsBlueDivider
            Case 1, 6, 11, 16, 21, 26
                sDivider = gsRedDivider
            Case 2, 7, 12, 17, 22, 27
                sDivider = gsGreenDivider
            Case 3, 8, 13, 18, 23, 28
                sDivider = gsGoldDivider
            Case 4, 9, 14, 19, 24, 29
                sDivider = gsGrayDivider
            Case Else
                sDivider = gsBlueDivider
        End Select

        ' Writes to the module's sBodyText directly, the same string the step methods receive
        ' ByRef from GenerateGuideSheetHTML.
        sBodyText = sBodyText & "<tr>" & vbNewLine
        sBodyText = sBodyText & "<td colspan=""3"">" & vbNewLine
        sBodyText = sBodyText & sDivider & vbNewLine
        sBodyText = sBodyText & "</td>" & vbNewLine
        sBodyText = sBodyText & "</tr>" & vbNewLine

        ' Incremented after the divider is written, so the next call takes the next color.
        iImageDivCtr = iImageDivCtr + 1

    End Sub

End Module
