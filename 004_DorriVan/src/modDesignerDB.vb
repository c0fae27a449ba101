' Fills DevExpress gallery controls with garment design choices. Each loader either reads rows
' from a SQL Server Compact table or builds a fixed list. It turns each entry into an image item
' tagged with its numeric option value, then checks the item that matches the current value in
' udtStyle. Images are found through the module-level sFilePath, which a loader must set before it
' calls AddItemToGroup, and a missing picture falls back to Blank. Item lookups by tag drive
' selection and state changes, while the Change*Captions routines relabel and re-image the toggle
' items for pleats, yokes and belts from the on/off flags in udtStyle. Subfolders and several
' image-name rules depend on the globals gsCurrentNav and giGarmentType, so these must describe
' the gallery being built when a loader runs.
Imports DorriVan.modGlobals
Imports System.Data.SqlServerCe
Imports System.IO

Module modDesignerDB
    ''' <summary>
    ''' Column-name prefix for the Styles table and also the image subfolder name; only
    ''' LoadMainStyles sets it, from giGarmentType.
    ''' </summary>
    Private sGarmentType As String
    ''' <summary>
    ''' Folder that AddItemToGroup reads images from, always ending in a backslash. Every loader
    ''' overwrites it before adding items, so an item added later is looked up in whichever folder
    ''' the most recent loader set.
    ''' </summary>
    Private sFilePath As String

    ''' <summary>
    ''' Builds the single Style group in galleryStyle from the Styles table. For a prefix P, the
    ''' table holds the caption in column P, the image base name in PImages and the option value in
    ''' PTags. Rows whose caption is null are skipped, and afterwards the item matching the saved
    ''' lower or upper style is checked.
    ''' </summary>
    Friend Sub LoadMainStyles()

        ' Only the data adapter uses this connection; Fill opens and closes it around the query,
        ' and Finally disposes it.
        Dim cnData As New SqlCeConnection(gsDesignerData)
        Dim sSQL As String
        Dim daStyles As SqlCeDataAdapter
        Dim dtStyle As New DataTable
        Dim iDataCols As Integer
        Dim recData As DataRow
        Dim iRow As Integer
        Dim sImageFile As String
        Dim sImgTitle As String
        Dim iImgTag As Integer
        Dim iImgWidth As Integer = 150
        Dim iImgHeight As Integer = 150

        Try
            ' The returned name serves as the column prefix for every field read below and as the
            ' image subfolder on the next line.
            sGarmentType = GetGarmentTypeForSave(giGarmentType)
            sFilePath = gsDesignerImagesPath & sGarmentType & "\"

            Dim GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup
            galleryStyle.Gallery.ItemCheckMode = CType(1, DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode)
            galleryStyle.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch

            'DevExpress.XtraBars.Ribbon.Gallery is not resizing itself properly on load, manually set size to current zoom level
            galleryStyle.Gallery.ImageSize = New System.Drawing.Size(iImgWidth, iImgHeight)
            galleryStyle.Gallery.ShowItemText = True

            GalleryGrp.Caption = "Style"
            galleryStyle.Gallery.Groups.Add(GalleryGrp)

            ' With alphabetical sorting on, rows are ordered by the caption column; otherwise they
            ' come in table order, and that order becomes the gallery order.
            If gbSortAlphabet Then
                sSQL = "SELECT * FROM Styles ORDER BY " & sGarmentType
            Else
                sSQL = "SELECT * FROM Styles"
            End If

            daStyles = New SqlCeDataAdapter(sSQL, cnData)
            daStyles.Fill(dtStyle)
            iDataCols = dtStyle.Rows.Count

            For Each recData In dtStyle.Rows
                ' iRow goes up by one on each pass, in step with the For Each, so this re-read
                ' lands on the same row the loop has reached.
                recData = dtStyle.Rows(iRow)

                If Not IsDBNull(recData(sGarmentType)) Then

                    ' A null image name and a name with no matching PNG both become Blank, so each
                    ' listed style still gets a picture. If Blank.png is itself absent,
                    ' AddItemToGroup adds nothing for that row.
                    If Not IsDBNull(recData(sGarmentType & "Images")) Then
                        sImageFile = CStr(recData(sGarmentType & "Images"))
                    Else
                        sImageFile = "Blank"
                    End If

                    If Not File.Exists(sFilePath & sImageFile & ".png") Then
                        sImageFile = "Blank"
                    End If

                    sImgTitle = recData(sGarmentType).ToString
                    ' The tag column must hold a number; a null or non-numeric value makes CInt
                    ' throw, and the rest of the load is abandoned in the Catch.
                    iImgTag = CInt(recData(sGarmentType & "Tags"))

                    AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                End If

                iRow += 1
            Next

            ' Garment type 6 takes its selection from LStyle and every other type from UStyle. A
            ' zero is written back as 1, so an unset style defaults to option 1. If the value
            ' matches no tag, GetGalleryItemIndex returns 0 and the first item is checked; with an
            ' empty group the indexing throws and GeneralError reports it.
            Select Case giGarmentType
                Case 6
                    If udtStyle.LStyle = 0 Then udtStyle.LStyle = 1
                    Dim iSelectedItemIndex As Integer = GetGalleryItemIndex(GalleryGrp, udtStyle.LStyle)
                    GalleryGrp.Items(iSelectedItemIndex).Checked = True
                Case Else
                    If udtStyle.UStyle = 0 Then udtStyle.UStyle = 1
                    Dim iSelectedItemIndex As Integer = GetGalleryItemIndex(GalleryGrp, udtStyle.UStyle)
                    GalleryGrp.Items(iSelectedItemIndex).Checked = True
            End Select

        Catch ex As Exception
            ' The error is reported under this method's name and not rethrown, so the gallery can
            ' be left partly filled.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' Both disposals run on the normal path and after a caught error alike.
            dtStyle.Dispose()
            cnData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' General loader for one option gallery. It reads every row of sTableName, whose caption,
    ''' image and tag columns are sColumn, sColumn + Image and sColumn + Tag, and adds one item per
    ''' row. Rows with a null caption or a tag of -1 are left out. Toggle groups then get captions
    ''' and pictures from udtStyle flags, and other groups get their current value checked.
    ''' </summary>
    Friend Sub LoadStyleOptions(ByVal GalleryCtrl As DevExpress.XtraBars.Ribbon.GalleryControl, ByVal sTableName As String, ByVal sGroupCaption As String, ByVal sColumn As String)

        Dim cnData As New SqlCeConnection(gsDesignerData)
        Dim sSQL As String
        Dim daStyles As SqlCeDataAdapter
        Dim dtStyle As New DataTable
        Dim iDataCols As Integer
        Dim recData As DataRow
        Dim iRow As Integer
        Dim sImageFile As String = ""
        Dim sImgTitle As String
        Dim iImgTag As Integer
        Dim iImgWidth As Integer = 150
        Dim iImgHeight As Integer = 150
        Dim iInitGalleryItem As Integer
        Dim iInitItemIdx As Integer

        Try
            ' The subfolder is taken from gsCurrentNav, not from the table, so gsCurrentNav must
            ' already name this gallery when the method is called.
            sFilePath = gsDesignerImagesPath & GetImageSubPath() & "\"

            iImgHeight = 150
            iImgWidth = 150

            Dim GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup
            GalleryCtrl.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch

            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iImgWidth, iImgHeight) 'Some gallery items do not resize properly on opening, set to image size
            GalleryCtrl.Gallery.ShowItemText = True

            ' Pleats, Yokes and Belts are on/off toggle groups and get a different check mode from
            ' the single-choice groups. This choice is keyed on the caption, while the caption
            ' step after the loop is keyed on sColumn, so a toggle group needs the same name
            ' passed in both parameters.
            Select Case sGroupCaption
                Case "Pleats", "Yokes", "Belts"
                    GalleryCtrl.Gallery.ItemCheckMode = CType(6, DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode)
                Case Else
                    GalleryCtrl.Gallery.ItemCheckMode = CType(4, DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode)
            End Select

            GalleryGrp.Caption = sGroupCaption
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            If gbSortAlphabet Then
                ' The table and column names are joined directly into the SQL text, so they must
                ' be actual identifiers in the designer database.
                sSQL = "SELECT * FROM " & sTableName & " ORDER BY " & sColumn
            Else
                sSQL = "SELECT * FROM " & sTableName
            End If

            daStyles = New SqlCeDataAdapter(sSQL, cnData)
            daStyles.Fill(dtStyle)
            iDataCols = dtStyle.Rows.Count

            For Each recData In dtStyle.Rows
                ' Same iRow pairing as in LoadMainStyles, so recData stays on the row being
                ' visited.
                recData = dtStyle.Rows(iRow)
                If Not IsDBNull(recData(sColumn)) Then

                    'Check if an image name is present
                    If Not IsDBNull(recData(sColumn & "Image")) Then
                        sImageFile = CStr(recData(sColumn & "Image"))
                    Else
                        ' With no image name, the existence test below looks for a file named only
                        ' .png in the folder, and the item falls back to Blank unless such a file
                        ' exists.
                        sImageFile = ""
                    End If

                    ' For garment types 2 and 4, Integrated Pocket pictures use a Top-prefixed
                    ' file; an image named X in the table is loaded as TopX.
                    Select Case giGarmentType
                        Case 2, 4
                            Select Case gsCurrentNav
                                Case "Integrated Pocket"
                                    sImageFile = "Top" & sImageFile
                            End Select
                    End Select

                    'Override to load neckline specific collar images
                    Select Case gsCurrentNav
                        ' A roll-type picture gets the Shawl prefix only when the front neckline
                        ' value is 11; all other necklines keep the plain picture.
                        Case "Collar Roll Type"
                            If udtStyle.FNeckline = 11 Then sImageFile = "Shawl" & sImageFile
                        Case "Collar Style"

                            ' Collar pictures depend on the front neckline. With FNeckline 5 or 6,
                            ' CollarShirt becomes VNeckCollarShirt; with FNeckline 2 it becomes
                            ' JeweledVeeCollarShirt. Names not listed for that neckline keep their
                            ' plain picture.
                            Select Case udtStyle.FNeckline

                                Case 2

                                    If sImageFile = "CollarNone" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarConvertible" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarKnitBand" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarMandarin" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarNehru" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarShirt" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarSport" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarStandFall" Then sImageFile = "JeweledVee" & sImageFile
                                    If sImageFile = "CollarWingTip" Then sImageFile = "JeweledVee" & sImageFile

                                Case 5, 6

                                    If sImageFile = "CollarNone" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarBinding" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarConvertible" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarHenley" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarMandarin" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarNehru" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarRibbing" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarShirt" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarStandFall" Then sImageFile = "VNeck" & sImageFile
                                    If sImageFile = "CollarWingTip" Then sImageFile = "VNeck" & sImageFile

                            End Select
                    End Select

                    ' This test runs after every prefix has been applied, so a prefixed name with
                    ' no PNG shows Blank rather than the unprefixed picture.
                    If Not File.Exists(sFilePath & sImageFile & ".png") Then
                        sImageFile = "Blank"
                    End If

                    sImgTitle = recData(sColumn).ToString
                    ' As in LoadMainStyles, a non-numeric tag throws; a tag of -1 marks a row that
                    ' stays in the table but is not offered in the gallery.
                    iImgTag = CInt(recData(sColumn & "Tag"))

                    If iImgTag <> -1 Then
                        AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                    End If
                End If

                iRow = iRow + 1
            Next

            ' The current value is looked up by column name. Columns that GetInitialGalleryItem
            ' does not handle yield 0, and a value that matches no tag is turned into index 0 by
            ' GetGalleryItemIndex.
            iInitGalleryItem = GetInitialGalleryItem(sColumn)
            iInitItemIdx = GetGalleryItemIndex(GalleryGrp, iInitGalleryItem)

            ' Toggle groups get no checked item; instead each toggle item's caption is set from
            ' udtStyle, and for yokes and belts its picture too. Pleat captions are set only for
            ' garment types 2 and 4, using tags 5 and 2.
            Select Case sColumn
                Case "Pleats"
                    Select Case giGarmentType
                        Case 2, 4
                            'Change captions function
                            ChangePleatCaptions(GalleryGrp, 5)
                            ChangePleatCaptions(GalleryGrp, 2)
                    End Select
                Case "Yokes"
                    ChangeYokeCaptions(GalleryGrp, 1)
                    ChangeYokeCaptions(GalleryGrp, 2)
                Case "Belts"
                    ChangeBeltsCaptions(GalleryGrp, 1)
                    ChangeBeltsCaptions(GalleryGrp, 2)
                Case Else
                    If Not GalleryGrp.Items(iInitItemIdx) Is Nothing Then GalleryGrp.Items(iInitItemIdx).Checked = True
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            dtStyle.Dispose()
            cnData.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Maps the current navigation caption to an image subfolder under gsDesignerImagesPath. An
    ''' unlisted caption returns an empty string, so images are then looked up directly in
    ''' gsDesignerImagesPath.
    ''' </summary>
    Private Function GetImageSubPath() As String
        'Return the sub folder name for the current garment type and control
        GetImageSubPath = ""

        Select Case gsCurrentNav

            Case "Jumpsuit Pant Style", "Leotard Leg Style"
                GetImageSubPath = "Jumpsuits"
            Case "Pant Style", "Pant Leg Style", "Dart Style", "Jumpsuit Pant Leg Style"
                GetImageSubPath = "Pants"
            Case "Front Closure", "Back Closure", "Closure"
                GetImageSubPath = "Closures"
            Case "Front Darts", "Back Darts", "Number Front Torso Darts", "Number Back Torso Darts", "Number Front Waist Darts", "Number Back Waist Darts"
                GetImageSubPath = "Darts"
            Case "Front Neckline", "Back Neckline"
                GetImageSubPath = "Necklines"
            Case "Hemline Sweep", "Hem Shape", "Hemline Treatment", "Hemline"
                GetImageSubPath = "Hemlines"
            Case "Sleeve Style", "Sleeve Length", "Sleeve Underarm Seam", "Sleeve Hemline Shape", "Raglan Sleeve Style", "Sleeve Cuff", "Sleeve Placket"

                GetImageSubPath = "Sleeves"
            Case "Collar Style", "Lapel Style", "Lapel Shape", "Collar Notch Shape", "Shawl Collar Style", "Shawl Notch Shape", "Collar Roll Type"
                GetImageSubPath = "Collars"
            Case "Integrated Pocket"
                GetImageSubPath = "Pockets"
            Case "Waist Fit", "Center Back Style", "Waistline", "Pleats", "Kimono/Dolman Underarm Style", "Peplum Style", "Belt Style"
                GetImageSubPath = "Components"
            Case "Jacket Length", "Pant Length", "Bodice Length"
                GetImageSubPath = "Lengths"
            Case "Yokes", "Yoke Seam", "Yoke Style"
                GetImageSubPath = "Yokes"
            Case "Facings and Lining"
                GetImageSubPath = "Jackets"
        End Select
    End Function

    ''' <summary>
    ''' Adds one picture item whose Tag holds the option value that selection, caption and toggle
    ''' lookups later match on. The file read is sFilePath + sImageName + .png, so the caller must
    ''' set sFilePath first; if the file is absent, the call adds nothing and returns without error.
    ''' </summary>
    Friend Sub AddItemToGroup(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal sImageName As String, ByVal sImageTitle As String, ByVal iTag As Integer)

        Dim GalleryItem As DevExpress.XtraBars.Ribbon.GalleryItem
        Dim imgListImage As Image
        Dim sDesc As String = ""

        ' Read through a stream: GDI+ under Mono cannot open a path written with '\'.
        If File.Exists(sFilePath & sImageName & ".png") Then
            ' ReadAllBytes closes the file before the image is decoded, so no handle stays open on
            ' the PNG while the gallery holds the picture.
            imgListImage = Image.FromStream(New MemoryStream(File.ReadAllBytes(sFilePath & sImageName & ".png")))

            GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem(imgListImage, sImageTitle, sDesc)
            GalleryItem.Tag = iTag

            GalleryGrp.Items.Add(New DevExpress.XtraBars.Ribbon.GalleryItem(GalleryItem))
        End If

    End Sub

    ''' <summary>
    ''' Maps a gallery column name to the udtStyle field whose value is the tag that should start
    ''' checked. Some names share a field: Closure and LClosure both read LClosure, and
    ''' CollarShawlNotch and CollarNotchShape both read NotchShape. An unknown name returns 0, the
    ''' Integer default.
    ''' </summary>
    Friend Function GetInitialGalleryItem(ByVal sColumn As String) As Integer
        'Return the value of the column corresponding to the specific gallery item in the current garment

        Select Case sColumn
            Case "FNeck"
                Return udtStyle.FNeckline
            Case "BNeck"
                Return udtStyle.BNeckline
            Case "FDarts"
                Return udtStyle.FDarts
            Case "BDarts"
                Return udtStyle.BDarts
            Case "NumFWaistDarts"
                Return udtStyle.NumFWaistDarts
            Case "NumBWaistDarts"
                Return udtStyle.NumBWaistDarts
            Case "NumFTorsoDarts"
                Return udtStyle.NumFTorsoDarts
            Case "NumBTorsoDarts"
                Return udtStyle.NumBTorsoDarts
            Case "ULength"
                Return udtStyle.ULength
            Case "UClosure"
                Return udtStyle.UClosure
            Case "LClosure"
                Return udtStyle.LClosure
            Case "BClosure"
                Return udtStyle.BClosure
            Case "Closure"
                Return udtStyle.LClosure
            Case "PeplumStyle"
                Return udtStyle.PeplumStyle
            Case "MidriffStyle"
                Return udtStyle.MidriffStyle
            Case "StraplessStyleline"
                Return udtStyle.Styleline
            Case "FWaistStyle"
                Return udtStyle.FWaistStyle
            Case "BWaistStyle"
                Return udtStyle.BWaistStyle
            Case "FDartStyle"
                Return udtStyle.FDartShape
            Case "BDartStyle"
                Return udtStyle.BDartShape
            Case "DartStyle"
                Return udtStyle.LDarts
            Case "CbStyle"
                Return udtStyle.CbBackStyle
            Case "HemSweep"
                Return udtStyle.HemlineSweep
            Case "Waistline"
                Return udtStyle.LWaist
            Case "WaistFit"
                Return udtStyle.WaistFit
            Case "YokeSkirt"
                Return udtStyle.LYoke
            Case "NumTiers"
                Return udtStyle.NumTiers
            Case "NumGores"
                Return udtStyle.NumGores
            Case "InsetHem"
                Return udtStyle.InsetPleats
            Case "HemShape"
                Return udtStyle.HemShape
            Case "Hemline"
                ' Hemline reads PantsHemline for garment types 5 and 6 and HemlineTreatment for
                ' every other type.
                Select Case giGarmentType
                    Case 5, 6
                        Return udtStyle.PantsHemline
                    Case Else
                        Return udtStyle.HemlineTreatment
                End Select
            Case "YokeSeam"
                Return udtStyle.YokeSeam
            Case "YokeStyle"
                Return udtStyle.YokeStyle
            Case "Flounce"
                Return udtStyle.SkirtFlounce
            Case "WrapShape"
                Return udtStyle.SkirtWrapShape
            Case "LeotardLegStyle", "LegStyle"
                Return udtStyle.LeotardLegStyle
            Case "PantyStyle"
                Return udtStyle.PantyStyle
            Case "PantyStyleline"
                Return udtStyle.LDarts
            Case "PantStyle", "SkirtStyle"
                Return udtStyle.LStyle
            Case "PantLegStyle"
                Return udtStyle.PantLegStyle
            Case "SkortPanel"
                ' Skort panels have no stored choice and always start at 0.
                Return 0
            Case "IntegratedPocket"
                Return udtStyle.LPocket
            Case "Length", "PantLength", "SkirtLength", "BlouseLength", "SheathLength", "JacketLength"
                ' Length columns read SheathLenOption for types 2 and 4 and PantLenOption for
                ' types 5 and 6; any other type falls through and returns 0.
                Select Case giGarmentType
                    Case 2, 4
                        Return udtStyle.SheathLenOption
                    Case 5, 6
                        Return udtStyle.PantLenOption
                    Case Else
                        'Skirt has no garment length options
                End Select
            Case "SleeveStyle"
                Return udtStyle.SleeveStyle
            Case "SleeveSeam"
                Return udtStyle.SleeveSeam
            Case "SleeveHemShape"
                Return udtStyle.SleeveHemShape
            Case "SleeveCuff"
                Return udtStyle.SleeveCuff
            Case "SleeveRaglan"
                Return udtStyle.RaglanStyle
            Case "SleevePlacket"
                Return udtStyle.SleevePlacket
            Case "SleeveLenOption"
                Return udtStyle.SleeveLenOption
            Case "CollarStyle"
                Return udtStyle.CollarStyle
            Case "CollarStyleline"
                Return udtStyle.CollarStyleLine
            Case "CollarShawlType"
                Return udtStyle.ShawlType
            Case "CollarShawlNotch", "CollarNotchShape"
                Return udtStyle.NotchShape
            Case "CollarRollType"
                Return udtStyle.CollarRollType
            Case "CollarLapelStyle"
                Return udtStyle.LapelStyle
            Case "CollarLapelShape"
                Return udtStyle.LapelShape
            Case "Linings"
                Return udtStyle.Lining
        End Select

    End Function

    ''' <summary>
    ''' Scans the items in order and returns the index of the first one whose Tag equals iItemTag,
    ''' so with duplicate tags the earliest wins. With no match, or an empty group, it returns 0;
    ''' callers that index Items with the result then reach the first item, or throw when the group
    ''' is empty.
    ''' </summary>
    Friend Function GetGalleryItemIndex(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer) As Integer
        'Return the index position of an item in a gallery group given its tag value

        Dim iItem As Integer
        Dim iLastIdx As Integer = GalleryGrp.Items.Count - 1

        For iItem = 0 To iLastIdx
            If CInt(GalleryGrp.Items(iItem).Tag) = iItemTag Then
                Return iItem
            End If
        Next

    End Function

    ''' <summary>
    ''' Changes only the first item that carries the tag. When no item carries it, nothing changes,
    ''' unlike GetGalleryItemIndex, which falls back to index 0.
    ''' </summary>
    Friend Sub SetGalleryItemSelected(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer, ByVal bSelected As Boolean)
        'Set the specified items checked state in a gallery group given its tag value

        Dim iItem As Integer
        Dim iLastIdx As Integer = GalleryGrp.Items.Count - 1

        For iItem = 0 To iLastIdx
            If CInt(GalleryGrp.Items(iItem).Tag) = iItemTag Then
                GalleryGrp.Items(iItem).Checked = bSelected
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same first-match rule as SetGalleryItemSelected, applied to visibility; a tag that nothing
    ''' carries leaves the group unchanged.
    ''' </summary>
    Friend Sub SetGalleryItemVisible(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer, ByVal bVisible As Boolean)
        'Set the specified items visibility in a gallery group given its tag value

        Dim iItem As Integer
        Dim iLastIdx As Integer = GalleryGrp.Items.Count - 1

        For iItem = 0 To iLastIdx
            If CInt(GalleryGrp.Items(iItem).Tag) = iItemTag Then
                GalleryGrp.Items(iItem).Visible = bVisible
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same first-match rule, applied to the enabled state.
    ''' </summary>
    Friend Sub SetGalleryItemEnabled(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer, ByVal bEnabled As Boolean)
        'Set the specified items enabled state in a gallery group given its tag value

        Dim iItem As Integer
        Dim iLastIdx As Integer = GalleryGrp.Items.Count - 1

        For iItem = 0 To iLastIdx
            If CInt(GalleryGrp.Items(iItem).Tag) = iItemTag Then
                GalleryGrp.Items(iItem).Enabled = bEnabled
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Swaps the picture of the item tagged iItemTag. sImageName must include its extension. The
    ''' folder is rebuilt from gsCurrentNav in a local that hides the module field, so the module's
    ''' sFilePath is left untouched. An unmatched tag resolves to index 0, so the first item's
    ''' picture changes.
    ''' </summary>
    Friend Sub ChangeGroupImages(GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal sImageName As String, ByVal iItemTag As Integer)
        'Used for toggle functions only i.e Belts Front, Back
        Dim imgListImage As Image
        Dim sFilePath As String = gsDesignerImagesPath & GetImageSubPath() & "\"
        Dim iItemIdx As Integer

        iItemIdx = GetGalleryItemIndex(GalleryGrp, iItemTag)

        If File.Exists(sFilePath & sImageName) Then
            imgListImage = Image.FromStream(New MemoryStream(File.ReadAllBytes(sFilePath & sImageName)))

            If System.IO.File.Exists(sFilePath & sImageName) Then
                ' The old image is disposed only after the new one is assigned, so the item never
                ' refers to a released bitmap, and repeated toggling does not keep old bitmaps
                ' alive.
                With GalleryGrp.Items(iItemIdx)
                    Dim imgOldImage As Image = .ImageOptions.Image
                    .ImageOptions.Image = imgListImage
                    If imgOldImage IsNot Nothing Then imgOldImage.Dispose()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Tag 2 reports the center-back box pleat flag and tag 5 the back kick pleat flag; other tags
    ''' leave the captions alone.
    ''' </summary>
    Friend Sub ChangePleatCaptions(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer)
        'Used for toggle functions only i.e Center Back, Back Vent
        Dim iItemIdx As Integer

        iItemIdx = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 2
                If udtStyle.CbBoxPleat Then
                    GalleryGrp.Items(iItemIdx).Caption = "Center Back ON"
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Center Back OFF"
                End If
            Case 5
                If udtStyle.BKickPleat Then
                    GalleryGrp.Items(iItemIdx).Caption = "Back Vent ON"
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Back Vent OFF"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Tag 1 follows FYoke and tag 2 follows BYoke, and each sets both caption and picture. For
    ''' example, BYoke False gives Back Yoke OFF with YokeBackOff.png taken from the current nav's
    ''' subfolder. Any other tag changes nothing.
    ''' </summary>
    Friend Sub ChangeYokeCaptions(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer)
        'Used for toggle functions only i.e Yoke Front, Back

        Dim iItemIdx As Integer
        Dim sImageFileName As String

        iItemIdx = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 1
                If udtStyle.FYoke Then
                    GalleryGrp.Items(iItemIdx).Caption = "Front Yoke ON"
                    sImageFileName = "YokeArmscyeStraight.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Front Yoke OFF"
                    sImageFileName = "YokeFrontOff.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                End If
            Case 2
                If udtStyle.BYoke Then
                    GalleryGrp.Items(iItemIdx).Caption = "Back Yoke ON"
                    sImageFileName = "YokeArmscyeStraightBack.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Back Yoke OFF"
                    sImageFileName = "YokeBackOff.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Tag 1 follows BeltedFront and tag 2 follows BeltedBack, and each sets caption and picture.
    ''' The front OFF state uses PeplumStraight.png as its picture.
    ''' </summary>
    Friend Sub ChangeBeltsCaptions(ByVal GalleryGrp As DevExpress.XtraBars.Ribbon.GalleryItemGroup, ByVal iItemTag As Integer)
        'Used for toggle functions only i.e Belt Front, Back

        Dim iItemIdx As Integer
        Dim sImageFileName As String

        iItemIdx = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 1
                If udtStyle.BeltedFront Then
                    GalleryGrp.Items(iItemIdx).Caption = "Front Belt ON"
                    sImageFileName = "FrontBeltOn.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Front Belt OFF"
                    sImageFileName = "PeplumStraight.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                End If
            Case 2
                If udtStyle.BeltedBack Then
                    GalleryGrp.Items(iItemIdx).Caption = "Back Belt ON"
                    sImageFileName = "BackBeltOn.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                Else
                    GalleryGrp.Items(iItemIdx).Caption = "Back Belt OFF"
                    sImageFileName = "BackBeltOff.png"
                    ChangeGroupImages(GalleryGrp, sImageFileName, iItemTag)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Builds a fixed Jumpsuit Pant Style group without the database. Items are added only when
    ''' ULength is 1: Classic, Princess and Culottes with tags 1, 2 and 4, so tag 3 is never
    ''' offered.
    ''' </summary>
    Friend Sub LoadJumpsuitPantStyles(ByVal GalleryCtrl As DevExpress.XtraBars.Ribbon.GalleryControl, ByVal sColumn As String)

        Dim sImageFile As String
        Dim sImgTitle As String
        Dim iImgTag As Integer
        Dim iImgWidth As Integer
        Dim iImgHeight As Integer
        Dim sGalleryGrpCaption As String = "Jumpsuit Pant Style"
        Dim iInitGalleryItem As Integer
        Dim iInitItemIdx As Integer

        Try

            sFilePath = gsDesignerImagesPath & GetImageSubPath() & "\"

            iImgHeight = 150
            iImgWidth = 150

            Dim GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup
            GalleryCtrl.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch

            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iImgWidth, iImgHeight) 'Some gallery items do not resize properly on opening, set to image size
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = CType(4, DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode)

            GalleryGrp.Caption = sGalleryGrpCaption
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            Select Case udtStyle.ULength
                Case 1
                    '####
                    sImageFile = "PantsClassic"
                    If Not File.Exists(sFilePath & sImageFile & ".png") Then
                        sImageFile = "Blank"
                    End If
                    sImgTitle = "Classic"
                    iImgTag = 1
                    AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                    '####

                    '####
                    sImageFile = "PantsGored"
                    If Not File.Exists(sFilePath & sImageFile & ".png") Then
                        sImageFile = "Blank"
                    End If
                    sImgTitle = "Princess"
                    iImgTag = 2
                    AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                    '####

                    '####
                    sImageFile = "PantsCulottes"
                    If Not File.Exists(sFilePath & sImageFile & ".png") Then
                        sImageFile = "Blank"
                    End If
                    sImgTitle = "Culottes"
                    iImgTag = 4
                    AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                    '####
            End Select

            iInitGalleryItem = GetInitialGalleryItem(sColumn)
            iInitItemIdx = GetGalleryItemIndex(GalleryGrp, iInitGalleryItem)

            ' A stored value other than 1, 2 or 4 checks the first item, Classic. When ULength is
            ' not 1 the group is empty, so this indexing throws and GeneralError reports it.
            GalleryGrp.Items(iInitItemIdx).Checked = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fixed Pleats group, filled only for garment types 2 and 4. WaistFit 3 picks the
    ''' unfitted pictures and any other fit picks the fitted ones; both sets use tag 1 for Straight
    ''' and tag 2 for Flared.
    ''' </summary>
    Friend Sub LoadPleatStyleOptions(ByVal GalleryCtrl As DevExpress.XtraBars.Ribbon.GalleryControl, ByVal sColumn As String)

        Dim sImageFile As String
        Dim sImgTitle As String
        Dim iImgTag As Integer
        Dim iImgWidth As Integer
        Dim iImgHeight As Integer
        Dim sGalleryGrpCaption As String = "Pleats"
        Dim iInitGalleryItem As Integer
        Dim iInitItemIdx As Integer

        Try

            sFilePath = gsDesignerImagesPath & GetImageSubPath() & "\"

            iImgHeight = 150
            iImgWidth = 150

            Dim GalleryGrp As New DevExpress.XtraBars.Ribbon.GalleryItemGroup
            GalleryCtrl.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch

            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iImgWidth, iImgHeight) 'Some gallery items do not resize properly on opening, set to image size
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = CType(4, DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode)

            GalleryGrp.Caption = sGalleryGrpCaption
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            Select Case giGarmentType
                Case 2, 4
                    Select Case udtStyle.WaistFit
                        Case 3

                            '####
                            sImageFile = "TopUnfittedStraight"
                            If Not File.Exists(sFilePath & sImageFile & ".png") Then
                                sImageFile = "Blank"
                            End If
                            sImgTitle = "Straight"
                            iImgTag = 1
                            AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                            '####

                            '####
                            sImageFile = "TopUnfittedFlared"
                            If Not File.Exists(sFilePath & sImageFile & ".png") Then
                                sImageFile = "Blank"
                            End If
                            sImgTitle = "Flared"
                            iImgTag = 2
                            AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                            '####

                        Case Else

                            '####
                            sImageFile = "TopFittedStraight"
                            If Not File.Exists(sFilePath & sImageFile & ".png") Then
                                sImageFile = "Blank"
                            End If
                            sImgTitle = "Straight"
                            iImgTag = 1
                            AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                            '####

                            '####
                            sImageFile = "TopFittedFlared"
                            If Not File.Exists(sFilePath & sImageFile & ".png") Then
                                sImageFile = "Blank"
                            End If
                            sImgTitle = "Flared"
                            iImgTag = 2
                            AddItemToGroup(GalleryGrp, sImageFile, sImgTitle, iImgTag)
                            '####

                    End Select
            End Select

            iInitGalleryItem = GetInitialGalleryItem(sColumn)
            iInitItemIdx = GetGalleryItemIndex(GalleryGrp, iInitGalleryItem)

            ' Checks the item matching the stored value, with unmatched values landing on
            ' Straight. For other garment types the group is empty, so this line throws and ends
            ' in the Catch.
            GalleryGrp.Items(iInitItemIdx).Checked = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
