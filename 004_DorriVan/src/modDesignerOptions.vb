Option Explicit On

Imports System.Reflection

''' <summary>
''' The designer's option steps. Each garment has its steps in the order its navigation routine
''' lists them (modDesignerNavigation); a step is offered when its udtCount flag is set, and the
''' flag is set when the designer database offers more than one choice for the step's column.
''' A click in a gallery stores the picked choice (tag and caption) in udtStyle/udtStyleText.
''' </summary>
Module modDesignerOptions

    ''' <summary>
    ''' One designer step: its gallery caption, its option column and its udtCount flag.
    ''' </summary>
    Private Structure DesignerStep
        Dim Caption As String
        Dim Column As String
        Dim CountField As String
        Sub New(ByVal sCaption As String, ByVal sColumn As String, ByVal sCountField As String)
            Caption = sCaption : Column = sColumn : CountField = sCountField
        End Sub
    End Structure

    Private ReadOnly TopsSteps() As DesignerStep = {
        New DesignerStep("Yokes", "Yokes", "UYoke"), New DesignerStep("Yoke Seam", "YokeSeam", "Yoke"),
        New DesignerStep("Peplum Style", "PeplumStyle", ""), New DesignerStep("Kimono/Dolman Underarm Style", "KimonoSeam", "KimonoStyle"),
        New DesignerStep("Front Neckline", "FNeck", "FNeck"), New DesignerStep("Back Neckline", "BNeck", "BNeck"),
        New DesignerStep("Front Closure", "UClosure", "UClosure"), New DesignerStep("Back Closure", "BClosure", "BClosure"),
        New DesignerStep("Front Darts", "FDarts", "FDarts"), New DesignerStep("Back Darts", "BDarts", "BDarts"),
        New DesignerStep("Number Front Torso Darts", "NumFTorsoDarts", "NumFTorsoDarts"), New DesignerStep("Number Back Torso Darts", "NumBTorsoDarts", "NumBTorsoDarts"),
        New DesignerStep("Waist Fit", "WaistFit", "WaistFit"), New DesignerStep("Center Back Style", "CbStyle", "CbBackStyle"),
        New DesignerStep("Sleeve Style", "SleeveStyle", "SleeveStyle"), New DesignerStep("Sleeve Length", "SleeveLenOption", "SleeveLenOption"),
        New DesignerStep("Sleeve Underarm Seam", "SleeveSeam", "SleeveSeam"), New DesignerStep("Sleeve Hemline Shape", "SleeveHemShape", "SleeveHemShape"),
        New DesignerStep("Sleeve Cuff", "SleeveCuff", "SleeveCuff"), New DesignerStep("Sleeve Placket", "SleevePlacket", "SleevePlacket"),
        New DesignerStep("Raglan Sleeve Style", "SleeveRaglan", "SleeveRaglanStyle"), New DesignerStep("Collar Style", "CollarStyle", "CollarStyle"),
        New DesignerStep("Collar Styleline", "CollarStyleline", "CollarStyleline"), New DesignerStep("Collar Band", "CollarBand", "CollarBand"),
        New DesignerStep("Collar Roll Type", "CollarRollType", "CollarRollType"), New DesignerStep("Shawl Collar Style", "CollarShawlType", "CollarShawlType"),
        New DesignerStep("Lapel Style", "CollarLapelStyle", "CollarLapelStyle"), New DesignerStep("Facings and Lining", "Linings", "Linings"),
        New DesignerStep("Hemline Sweep", "HemlineSweep", "HemlineSweep"), New DesignerStep("Hemline Treatment", "HemlineTreatment", "HemlineTreatment"),
        New DesignerStep("Hem Shape", "FHemShape", "HemShape"), New DesignerStep("Pleats", "Pleats", "Pleats"),
        New DesignerStep("Jacket Length", "Length", "SheathLenOption"), New DesignerStep("Integrated Pocket", "IntegratedPocket", "LPocket")}

    Private ReadOnly JumpsuitSteps() As DesignerStep = {
        New DesignerStep("Yokes", "Yokes", "UYoke"), New DesignerStep("Yoke Seam", "YokeSeam", "Yoke"),
        New DesignerStep("Kimono/Dolman Underarm Style", "KimonoSeam", "KimonoStyle"),
        New DesignerStep("Front Neckline", "FNeck", "FNeck"), New DesignerStep("Back Neckline", "BNeck", "BNeck"),
        New DesignerStep("Front Closure", "UClosure", "UClosure"), New DesignerStep("Back Closure", "BClosure", "BClosure"),
        New DesignerStep("Front Darts", "FDarts", "FDarts"), New DesignerStep("Back Darts", "BDarts", "BDarts"),
        New DesignerStep("Number Front Torso Darts", "NumFTorsoDarts", "NumFTorsoDarts"), New DesignerStep("Number Back Torso Darts", "NumBTorsoDarts", "NumBTorsoDarts"),
        New DesignerStep("Number Front Waist Darts", "NumFWaistDarts", "NumFWaistDarts"), New DesignerStep("Number Back Waist Darts", "NumBWaistDarts", "NumBWaistDarts"),
        New DesignerStep("Waist Fit", "WaistFit", "WaistFit"), New DesignerStep("Center Back Style", "CbStyle", "CbBackStyle"),
        New DesignerStep("Sleeve Style", "SleeveStyle", "SleeveStyle"), New DesignerStep("Sleeve Length", "SleeveLenOption", "SleeveLenOption"),
        New DesignerStep("Sleeve Underarm Seam", "SleeveSeam", "SleeveSeam"), New DesignerStep("Sleeve Hemline Shape", "SleeveHemShape", "SleeveHemShape"),
        New DesignerStep("Sleeve Cuff", "SleeveCuff", "SleeveCuff"), New DesignerStep("Sleeve Placket", "SleevePlacket", "SleevePlacket"),
        New DesignerStep("Raglan Sleeve Style", "SleeveRaglan", "SleeveRaglanStyle"), New DesignerStep("Collar Style", "CollarStyle", "CollarStyle"),
        New DesignerStep("Collar Styleline", "CollarStyleline", "CollarStyleline"), New DesignerStep("Collar Band", "CollarBand", "CollarBand"),
        New DesignerStep("Collar Roll Type", "CollarRollType", "CollarRollType"), New DesignerStep("Shawl Collar Style", "CollarShawlType", "CollarShawlType"),
        New DesignerStep("Lapel Style", "CollarLapelStyle", "CollarLapelStyle"), New DesignerStep("Hemline Treatment", "HemlineTreatment", "HemlineTreatment"),
        New DesignerStep("Pant Leg Style", "PantLegStyle", "PantLegStyle"), New DesignerStep("Pant Length", "PantLength", "PantLenOption"),
        New DesignerStep("Leotard Leg Style", "LeotardLegStyle", "LeotardLegStyle"), New DesignerStep("Integrated Pocket", "IntegratedPocket", "LPocket")}

    Private ReadOnly PantsSteps() As DesignerStep = {
        New DesignerStep("Waistline", "Waistline", "LWaist"), New DesignerStep("Dart Style", "DartStyle", "DartStyle"),
        New DesignerStep("Pant Leg Style", "PantLegStyle", "PantLegStyle"), New DesignerStep("Pant Length", "PantLength", "PantLenOption"),
        New DesignerStep("Number Front Waist Darts", "NumFWaistDarts", "NumFWaistDarts"), New DesignerStep("Number Back Waist Darts", "NumBWaistDarts", "NumBWaistDarts"),
        New DesignerStep("Closure", "Closure", "LClosure"), New DesignerStep("Hemline", "Hemline", "PantsHemline"),
        New DesignerStep("Integrated Pocket", "IntegratedPocket", "LPocket")}

    Private ReadOnly FitGarmentSteps() As DesignerStep = {
        New DesignerStep("Number Front Waist Darts", "FWaistDarts", "NumFWaistDarts"), New DesignerStep("Number Back Waist Darts", "BWaistDarts", "NumBWaistDarts"),
        New DesignerStep("Back Darts", "BDarts", "BDarts")}

    ''' <summary>
    ''' The option table of the designer database for the current garment type.
    ''' </summary>
    Private Function OptionTable() As String
        Select Case giGarmentType
            Case mGarmentType.Pants : Return "PantsOptions"
            Case mGarmentType.Sloper : Return "FitGarmentOptions"
            Case Else : Return "UpperStyleOptions"
        End Select
    End Function

    ''' <summary>
    ''' True when the designer database offers more than one choice (rows with a caption and a tag
    ''' other than -1) in column sColumn of the garment's option table.
    ''' </summary>
    Friend Function GetOptionCount(ByVal sColumn As String) As Boolean
        Try
            Dim dt As DataTable = SelectRows(gsDesignerData, "SELECT * FROM " & OptionTable(), Nothing)
            If Not dt.Columns.Contains(sColumn) OrElse Not dt.Columns.Contains(sColumn & "Tag") Then Return False
            Dim iCount As Integer = 0
            For Each r As DataRow In dt.Rows
                If Not IsDBNull(r.Item(sColumn)) AndAlso Not IsDBNull(r.Item(sColumn & "Tag")) AndAlso CInt(r.Item(sColumn & "Tag")) <> -1 Then iCount += 1
            Next
            Return iCount > 1
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets a udtCount flag by name (names it does not have are skipped).
    ''' </summary>
    Private Sub SetCount(ByVal sField As String, ByVal bValue As Boolean)
        If sField = String.Empty Then Exit Sub
        Dim f As FieldInfo = GetType(NewStyleCount).GetField(sField, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        If f Is Nothing Then Exit Sub
        Dim o As ValueType = udtCount
        f.SetValue(o, bValue)
        udtCount = CType(o, NewStyleCount)
    End Sub

    Private Function GetCount(ByVal sField As String) As Boolean
        Dim f As FieldInfo = GetType(NewStyleCount).GetField(sField, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        If f Is Nothing Then Return False
        Return CBool(f.GetValue(udtCount))
    End Function

    Private Sub LoadOptionCounts(ByVal steps() As DesignerStep)
        udtCount.GarmentType = giGarmentType
        For Each s As DesignerStep In steps
            SetCount(s.CountField, GetOptionCount(s.Column))
        Next
    End Sub

    Friend Sub LoadTopsOptionCounts()
        LoadOptionCounts(TopsSteps)
    End Sub

    Friend Sub LoadJacketOptionCounts()
        LoadOptionCounts(TopsSteps)
    End Sub

    Friend Sub LoadJumpsuitOptionCounts()
        LoadOptionCounts(JumpsuitSteps)
    End Sub

    Friend Sub LoadPantsOptionCounts()
        LoadOptionCounts(PantsSteps)
    End Sub

    Friend Sub LoadFitGarmentOptionCounts()
        LoadOptionCounts(FitGarmentSteps)
    End Sub

    ''' <summary>
    ''' Recounts the steps that depend on a top's choice: torso darts follow the front darts, the
    ''' center back style needs an open back, and a flared sweep has no hem shapes.
    ''' </summary>
    Friend Sub SetTopsCounts(ByVal sStyleGroup As String)
        Try
            Select Case sStyleGroup
                Case "Front Darts"
                    If udtStyle.FDarts = eNO_DARTS Then
                        udtCount.NumFTorsoDarts = False
                    Else
                        udtCount.NumFTorsoDarts = GetOptionCount("NumFTorsoDarts")
                    End If
                Case "Back Closure"
                    If udtStyle.BClosure = NoClosure Then
                        udtCount.CbBackStyle = GetOptionCount("CbStyle")
                    Else
                        udtCount.CbBackStyle = False
                    End If
                Case "Hemline Sweep", "Hem Shape"
                    If udtStyle.HemlineSweep = 2 Then
                        udtCount.HemShape = False
                    Else
                        udtCount.HemShape = GetOptionCount("FHemShape")
                    End If
            End Select
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recounts the jumpsuit steps that depend on the style, the pant leg and the hemline: a
    ''' leotard leg has no pant leg steps and a pant leg has no leotard leg step.
    ''' </summary>
    Friend Sub SetJumpsuitCounts(ByVal sStyleGroup As String)
        Try
            Select Case sStyleGroup
                Case "Style", "Pant Style"
                    Dim bLeotard As Boolean = udtStyleText.UStyle IsNot Nothing AndAlso udtStyleText.UStyle.IndexOf("Leotard", StringComparison.OrdinalIgnoreCase) >= 0
                    udtCount.LeotardLegStyle = bLeotard AndAlso GetOptionCount("LeotardLegStyle")
                    udtCount.PantLegStyle = Not bLeotard AndAlso GetOptionCount("PantLegStyle")
                    udtCount.PantLenOption = Not bLeotard AndAlso GetOptionCount("PantLength")
                Case "Pant Leg Style"
                    Select Case udtStyle.PantLegStyle
                        Case 3, 5 'chevron, shorts
                            udtCount.PantsHemline = False
                        Case Else
                            udtCount.PantsHemline = GetOptionCount("HemlineTreatment")
                    End Select
                Case "Hemline"
                    udtCount.PantLenOption = udtStyle.PantsHemline <> 1 AndAlso GetOptionCount("PantLength")
            End Select
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the step after the current one that is offered, makes it the current step (the
    ''' *Navigation routines load the step named) and records it in the Back history; with none
    ''' left Next is switched off and the current step stays.
    ''' </summary>
    Private Sub GetNextNavItem(ByVal steps() As DesignerStep)
        Dim iStart As Integer = 0
        For i As Integer = 0 To steps.Length - 1
            If steps(i).Caption = gsCurrentNav Then iStart = i + 1 : Exit For
        Next
        For i As Integer = iStart To steps.Length - 1
            If IsOffered(steps(i)) Then
                gsPreviousNav = steps(i).Caption : gsCurrentNav = gsPreviousNav
                If giNavFlag >= 0 AndAlso giNavFlag <= giNavigation.GetUpperBound(0) Then giNavigation(giNavFlag) = gsPreviousNav
                If Not HasLaterStep(steps, i) Then navNext.Enabled = False
                Exit Sub
            End If
        Next
        gsPreviousNav = gsCurrentNav
        If giNavFlag > 0 Then giNavFlag -= 1
        navNext.Enabled = False
    End Sub

    ''' <summary>
    ''' A step is offered when its count flag is set; a step without a flag (the peplum) only for the
    ''' styles named after it, when the database has choices for it.
    ''' </summary>
    Private Function IsOffered(ByVal s As DesignerStep) As Boolean
        If s.CountField <> String.Empty Then Return GetCount(s.CountField)
        Dim sWord As String = s.Caption.Split(" "c)(0)
        Return If(udtStyleText.UStyle, "").IndexOf(sWord, StringComparison.OrdinalIgnoreCase) >= 0 AndAlso GetOptionCount(s.Column)
    End Function

    Private Function HasLaterStep(ByVal steps() As DesignerStep, ByVal i As Integer) As Boolean
        For j As Integer = i + 1 To steps.Length - 1
            If IsOffered(steps(j)) Then Return True
        Next
        Return False
    End Function

    Friend Sub GetTopsCurrentNavItem()
        GetNextNavItem(TopsSteps)
    End Sub

    Friend Sub GetJumpsuitCurrentNavItem()
        GetNextNavItem(JumpsuitSteps)
    End Sub

    Friend Sub GetPantsCurrentNavItem()
        GetNextNavItem(PantsSteps)
    End Sub

    Friend Sub GetFitGarmentCurrentNavItem()
        GetNextNavItem(FitGarmentSteps)
    End Sub

    ''' <summary>
    ''' Stores a gallery pick: the main style, a toggle (yokes, belts, pleats) or the choice of an
    ''' option step, as its code in udtStyle and its caption in udtStyleText.
    ''' </summary>
    Friend Sub UpdateDesignerStyle(ByVal sStyleGroup As String, ByVal iItemTag As Integer, ByVal sItemCaption As String)
        Try
            Select Case sStyleGroup
                Case "Style"
                    ' On opening the style comes as its code alone; its name is the caption of the
                    ' style picture LoadMainStyles checked for that code.
                    If sItemCaption = String.Empty AndAlso galleryStyle.Gallery.Groups.Count > 0 Then
                        Dim grp As DevExpress.XtraBars.Ribbon.GalleryItemGroup = galleryStyle.Gallery.Groups(0)
                        If grp.Items.Count > 0 Then sItemCaption = grp.Items(GetGalleryItemIndex(grp, iItemTag)).Caption
                    End If
                    If giGarmentType = mGarmentType.Pants Then
                        udtStyle.LStyle = iItemTag : udtStyleText.LStyle = sItemCaption
                    Else
                        udtStyle.UStyle = iItemTag : udtStyleText.UStyle = sItemCaption
                    End If
                Case "Yokes"
                    If iItemTag = 1 Then udtStyle.FYoke = Not udtStyle.FYoke
                    If iItemTag = 2 Then udtStyle.BYoke = Not udtStyle.BYoke
                Case "Belts"
                    If iItemTag = 1 Then udtStyle.BeltedFront = Not udtStyle.BeltedFront
                    If iItemTag = 2 Then udtStyle.BeltedBack = Not udtStyle.BeltedBack
                Case "Pleats"
                    Select Case iItemTag
                        Case 1 : udtStyle.CFBoxPleat = Not udtStyle.CFBoxPleat
                        Case 2 : udtStyle.CbBoxPleat = Not udtStyle.CbBoxPleat
                        Case 3 : udtStyle.SsBoxPleat = Not udtStyle.SsBoxPleat
                        Case 4 : udtStyle.FKickPleat = Not udtStyle.FKickPleat
                        Case 5 : udtStyle.BKickPleat = Not udtStyle.BKickPleat
                    End Select
                Case "Collar Band"
                    udtStyle.CollarBand = (iItemTag <> 0)
                Case Else
                    Dim sField As String = StyleField(sStyleGroup)
                    If sField <> String.Empty Then SetStyleChoice(sField, iItemTag, sItemCaption)
            End Select
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The udtStyle field an option step's choice is kept in (as GetInitialGalleryItem reads it).
    ''' </summary>
    Private Function StyleField(ByVal sStep As String) As String
        Select Case sStep
            Case "Yoke Seam" : Return "YokeSeam"
            Case "Yoke Style" : Return "YokeStyle"
            Case "Peplum Style" : Return "PeplumStyle"
            Case "Kimono/Dolman Underarm Style" : Return "KimonoStyle"
            Case "Front Neckline" : Return "FNeckline"
            Case "Back Neckline" : Return "BNeckline"
            Case "Front Closure" : Return "UClosure"
            Case "Back Closure" : Return "BClosure"
            Case "Front Darts" : Return "FDarts"
            Case "Back Darts" : Return "BDarts"
            Case "Number Front Torso Darts" : Return "NumFTorsoDarts"
            Case "Number Back Torso Darts" : Return "NumBTorsoDarts"
            Case "Number Front Waist Darts" : Return "NumFWaistDarts"
            Case "Number Back Waist Darts" : Return "NumBWaistDarts"
            Case "Waist Fit" : Return "WaistFit"
            Case "Center Back Style" : Return "CbBackStyle"
            Case "Sleeve Style" : Return "SleeveStyle"
            Case "Sleeve Length" : Return "SleeveLenOption"
            Case "Sleeve Underarm Seam" : Return "SleeveSeam"
            Case "Sleeve Hemline Shape" : Return "SleeveHemShape"
            Case "Sleeve Cuff" : Return "SleeveCuff"
            Case "Sleeve Placket" : Return "SleevePlacket"
            Case "Raglan Sleeve Style" : Return "RaglanStyle"
            Case "Collar Style" : Return "CollarStyle"
            Case "Collar Styleline" : Return "CollarStyleLine"
            Case "Collar Roll Type" : Return "CollarRollType"
            Case "Shawl Collar Style" : Return "ShawlType"
            Case "Lapel Style" : Return "LapelStyle"
            Case "Facings and Lining" : Return "Lining"
            Case "Hemline Sweep" : Return "HemlineSweep"
            Case "Hemline Treatment" : Return "HemlineTreatment"
            Case "Hem Shape" : Return "HemShape"
            Case "Jacket Length", "Sheath Length" : Return "SheathLenOption"
            Case "Pant Length" : Return "PantLenOption"
            Case "Integrated Pocket" : Return "LPocket"
            Case "Pant Leg Style" : Return "PantLegStyle"
            Case "Leotard Leg Style" : Return "LeotardLegStyle"
            Case "Waistline" : Return "LWaist"
            Case "Dart Style" : Return "LDarts"
            Case "Closure" : Return "LClosure"
            Case "Hemline" : Return If(giGarmentType = mGarmentType.Pants OrElse giGarmentType = mGarmentType.Jumpsuit, "PantsHemline", "HemlineTreatment")
        End Select
        Return String.Empty
    End Function

    ''' <summary>
    ''' udtStyle.sField = iCode and, where the text structure has the field, udtStyleText.sField = sCaption.
    ''' </summary>
    Friend Sub SetStyleChoice(ByVal sField As String, ByVal iCode As Integer, ByVal sCaption As String)
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim f As FieldInfo = GetType(NewStyle).GetField(sField, flags)
        If f IsNot Nothing Then
            Dim o As ValueType = udtStyle
            f.SetValue(o, Convert.ChangeType(iCode, f.FieldType))
            udtStyle = CType(o, NewStyle)
        End If
        Dim t As FieldInfo = GetType(NewStyleText).GetField(sField, flags)
        If t IsNot Nothing AndAlso t.FieldType Is GetType(String) Then
            Dim o As ValueType = udtStyleText
            t.SetValue(o, sCaption)
            udtStyleText = CType(o, NewStyleText)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the designer's front and back sketches (CAD2, CAD3) for the current choices.
    ''' </summary>
    Friend Sub UpdateDesignerDrawings()
        Try
            If CAD2 IsNot Nothing Then CAD2.ClearDrawing()
            If CAD3 IsNot Nothing Then CAD3.ClearDrawing()
            LoadDrawingSymbolFiles()
            If CAD2 IsNot Nothing Then CAD2.ZoomAllTool()
            If CAD3 IsNot Nothing Then CAD3.ZoomAllTool()
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A new design starts from empty choices and counts (the gender and garment type stay).
    ''' </summary>
    Friend Sub ResetStructures()
        Dim iGender As Integer = udtStyle.Gender
        udtStyle = New NewStyle
        udtStyle.Gender = iGender
        udtStyleText = New NewStyleText
        udtCount = New NewStyleCount
        udtCount.GarmentType = giGarmentType
        gsCurrentNav = "Style"
        gsPreviousNav = "Style"
    End Sub

    ''' <summary>
    ''' Shows the style name in the main window's status bar, or (bClear) clears the name and hides it.
    ''' </summary>
    Friend Sub ResetStyleName(ByVal bClear As Boolean)
        Try
            If bClear Then
                udtStyle.StyleName = String.Empty
                frmMain.sbStyleName.Caption = "Style Name:"
                frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else
                frmMain.sbStyleName.Caption = "Style Name: " & Replace(If(udtStyle.StyleName, ""), "_", " ")
                frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Redrafts the style on the garment screen with the current choices and settings.
    ''' </summary>
    Friend Sub SetStyleOptions(ByVal sStyleGroup As String)
        Try
            If sStyleGroup <> String.Empty Then SetTopsCounts(sStyleGroup)
            UpdateStyle()
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The integrated pockets a shirt, jumpsuit or pants style can take: pockets that sit in a side
    ''' seam or a yoke are hidden when the style has no waist seam, no yoke or a knit fit.
    ''' </summary>
    Friend Sub SetIntegratedShirtPocketsVisible()
        SetIntegratedPocketsVisible(udtStyle.WaistFit <> 3, udtStyle.FYoke)
    End Sub

    Friend Sub SetIntegratedJumpsuitPocketsVisible()
        SetIntegratedPocketsVisible(True, udtStyle.FYoke)
    End Sub

    Friend Sub SetIntegratedPantsPocketsVisible()
        SetIntegratedPocketsVisible(True, udtStyle.LYoke <> 0)
    End Sub

    ''' <summary>
    ''' Tags 6, 7 (side seam pockets) need a seam at the side waist; tags 9, 10 (yoke pockets) need a yoke.
    ''' </summary>
    Private Sub SetIntegratedPocketsVisible(ByVal bSideSeam As Boolean, ByVal bYoke As Boolean)
        Try
            Dim grp As DevExpress.XtraBars.Ribbon.GalleryItemGroup = galleryStyle.Gallery.Groups(0)
            SetGalleryItemVisible(grp, 6, bSideSeam)
            SetGalleryItemVisible(grp, 7, bSideSeam)
            SetGalleryItemVisible(grp, 9, bYoke)
            SetGalleryItemVisible(grp, 10, bYoke)
        Catch ex As Exception
            GeneralError(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
