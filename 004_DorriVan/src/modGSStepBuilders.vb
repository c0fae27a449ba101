Option Explicit On

Imports System.Reflection

''' <summary>
''' The guide sheet's sewing steps. The Fill…StepsArray routines list the steps of a garment in
''' sewing order into gsStepList (1 … giArrayCounter) with the step builders of modGSNavigation;
''' the …GuideSheetSteps routines then write each listed step with its sewing instructions. A style
''' that has sewing instructions of its own (a routine Sew&lt;style name&gt;) is written with them.
''' </summary>
Module modGSStepBuilders

    ''' <summary>
    ''' Starts an empty step list.
    ''' </summary>
    Private Sub ResetSteps()
        giArrayCounter = 0
        Array.Clear(gsStepList, 0, gsStepList.Length)
    End Sub

    ''' <summary>
    ''' Adds one step to the list.
    ''' </summary>
    Private Sub AddStep(ByVal sStep As String)
        giArrayCounter += 1
        gsStepList(giArrayCounter) = sStep
    End Sub

    ''' <summary>
    ''' Writes the instructions of one listed step (a step without instructions writes nothing).
    ''' </summary>
    Private Sub WriteStep(ByVal sStep As String, ByRef sBodyText As String)
        Select Case sStep
            Case "Attach Swimwear Lining" : AttachSwimwearLining(sBodyText)
            Case "Cut Swimwear Elastic" : CutSwimwearElastic(sBodyText)
            Case "Sew Belt Loops" : SewBeltLoops(sBodyText)
            Case "Sew Bound Armholes" : BoundArmholes(sBodyText)
            Case "Sew Bound Neckline" : NecklineGuideSheet(sBodyText)
            Case "Sew Bubble Skirt" : SewBubbleSkirt(sBodyText)
            Case "Sew Buckle Waistband" : SewBuckleWaistband(sBodyText)
            Case "Sew Button Front Waistband" : SewButtonFrontWaistband(sBodyText)
            Case "Sew Button Placket" : SewButtonPlacket(sBodyText)
            Case "Sew Button Waist Facing" : SewButtonWaistFacing(sBodyText)
            Case "Sew Buttons and Buttonholes" : AttachButtons(sBodyText)
            Case "Sew Center Placket" : CleanFinishCenterPlacket(sBodyText)
            Case "Sew Clean Finish Armholes" : CleanFinishArmholes(sBodyText)
            Case "Sew Clean Finish Front Opening" : CleanFinishCenterPlacket(sBodyText)
            Case "Sew Clean Finish Hem" : CleanFinishHem(sBodyText)
            Case "Sew Clean Finish Neckline" : CleanFinishNeckline(sBodyText)
            Case "Sew Collar" : CollarGuideSheet(sBodyText)
            Case "Sew Collar Binding" : SewBindingCollar(sBodyText)
            Case "Sew Darts" : SewFitGarmentDarts(sBodyText)
            Case "Sew Dolman Gusset" : SewDolmanGusset(sBodyText)
            Case "Sew Drawstring Waist" : SewDrawstringWaist(sBodyText)
            Case "Sew Elastic Back" : SewElasticFrontOrBack(sBodyText)
            Case "Sew Elastic Front Or Back" : SewElasticFrontOrBack(sBodyText)
            Case "Sew Elastic Legs" : SewElasticLegs(sBodyText)
            Case "Sew Elastic Waist" : SewElasticWaist(sBodyText)
            Case "Sew Elastic Waistband" : SewElasticWaistband(sBodyText)
            Case "Sew Fishtail Hem" : SewFishtailHem(sBodyText)
            Case "Sew Folded Hem" : FoldedHem(sBodyText)
            Case "Sew Footies" : SewHemFooties(sBodyText)
            Case "Sew Hem Round Front" : SewRoundFrontHem(sBodyText)
            Case "Sew Hem Round Side" : SewRoundSideHem(sBodyText)
            Case "Sew Hem Weskit" : SewWeskitHem(sBodyText)
            Case "Sew Hemline Treatment" : SewHemTreatment(sBodyText)
            Case "Sew Hidden Placket" : SewHiddenPlacket(sBodyText)
            Case "Sew Inseam Placket" : SewInseamPlacket(sBodyText)
            Case "Sew Insert Button Fly" : SewButtonFly(sBodyText)
            Case "Sew Insert Lining" : SewSkirtPantsLining(sBodyText)
            Case "Sew Insert Zipper" : InsertZippers(sBodyText)
            Case "Sew Insert Zipper Fly" : SewZipperFlyCutOn(sBodyText)
            Case "Sew Inset Panel Skirt" : SewSkirtFrontInsetPanel(sBodyText)
            Case "Sew Jacket Waistband" : SewJacketWaistband(sBodyText)
            Case "Sew Jeans Jacket Waistband for Zipper" : SewJeansJacketWaistbandForZipper(sBodyText)
            Case "Sew Jeans Jacket Zipper" : SewJeansJacketZipper(sBodyText)
            Case "Sew Knit Elastic Waistband" : SewKnitElasticWaistband(sBodyText)
            Case "Sew Leggings Waist" : SewLeggingsWaist(sBodyText)
            Case "Sew Leotard Center Seams" : SewLeotardCenterSeams(sBodyText)
            Case "Sew Leotard Shoulder Seams" : SewLeotardShoulderSeams(sBodyText)
            Case "Sew Leotard Side Seams" : SewLeotardShoulderSideSeams(sBodyText)
            Case "Sew Neck Gusset" : SewNeckGusset(sBodyText)
            Case "Sew Neckline" : NecklineGuideSheet(sBodyText)
            Case "Sew No Facing Collar" : NoFacingCollarGuideSheet(sBodyText)
            Case "Sew No Facing Collar Binding" : SewNoFacingCollarBinding(sBodyText)
            Case "Sew Pant Center Seams" : SewPantCenterSeams(sBodyText)
            Case "Sew Pant Inseams" : SewPantInseams(sBodyText)
            Case "Sew Pant Side Seams" : SewPantsSideseams(sBodyText)
            Case "Sew Raglan Seams" : SewRaglanSeams(sBodyText)
            Case "Sew Ribbing Waist" : SewRibbingWaist(sBodyText)
            Case "Sew Sailor Pants Waist Facing" : SewSailorPantsWaistFacing(sBodyText)
            Case "Sew Shoulder Seams" : SewShoulderSeams(sBodyText)
            Case "Sew Sideseams" : SewSideSeams(sBodyText)
            Case "Sew Skirt Button Front" : SkirtButtonFront(sBodyText)
            Case "Sew Skirt Center Back Seam" : SewSkirtCenterBackSeam(sBodyText)
            Case "Sew Skirt Center Front Seam" : SewSkirtCenterFrontSeam(sBodyText)
            Case "Sew Skirt Seams" : SewGoredSkirtSeams(sBodyText)
            Case "Sew Skirt Wrap Front" : SkirtWrapFront(sBodyText)
            Case "Sew Sleeve Cuffs" : SewSleeveCuffs(sBodyText)
            Case "Sew Sleeve Seam" : SewShirtSleeveSeam(sBodyText)
            Case "Sew Sleeves" : SewSleeves(sBodyText)
            Case "Sew Sleeves - No Vent" : SewSleeves(sBodyText)
            Case "Sew Suspenders Waistband" : SewSuspendersWaistband(sBodyText)
            Case "Sew Tights Hem" : SewTightsHem(sBodyText)
            Case "Sew Toddler Center Back Seam" : SewToddlerCenterBackSeam(sBodyText)
            Case "Sew Toddler Center Front Seam" : SewToddlerCenterFrontSeam(sBodyText)
            Case "Sew Toddler Center Seams" : SewToddlerCenterSeams(sBodyText)
            Case "Sew Upper Center Seams" : SewUpperCenterSeams(sBodyText)
            Case "Sew Waist Casing" : SewShirtCasing(sBodyText)
            Case "Sew Waist Facing" : SewWaistFacing(sBodyText)
            Case "Sew Waist Yokes" : SewWaistYokes(sBodyText)
            Case "Sew Waistband" : SewWaistband(sBodyText)
        End Select
    End Sub

    ''' <summary>
    ''' Writes every listed step in order.
    ''' </summary>
    Private Sub WriteSteps(ByRef sBodyText As String)
        For i As Integer = 1 To giArrayCounter
            WriteStep(gsStepList(i), sBodyText)
        Next
    End Sub

    ''' <summary>
    ''' Writes the style's own sewing instructions when the program has them (a Friend routine named
    ''' sPrefix + the style name without spaces, taking the page text ByRef); False when it has none.
    ''' </summary>
    Private Function WriteStyleGuide(ByVal sPrefix As String, ByVal sStyle As String, ByRef sBodyText As String) As Boolean
        If String.IsNullOrEmpty(sStyle) Then Return False
        Dim sName As String = sPrefix & System.Text.RegularExpressions.Regex.Replace(sStyle, "[^A-Za-z0-9]", "")
        For Each t As Type In GetType(modGSStepBuilders).Assembly.GetTypes()
            If Not t.Namespace = GetType(modGSStepBuilders).Namespace Then Continue For
            Dim mi As MethodInfo = t.GetMethod(sName, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {GetType(String).MakeByRefType()}, Nothing)
            If mi IsNot Nothing Then
                Dim args() As Object = {sBodyText}
                mi.Invoke(Nothing, args)
                sBodyText = CStr(args(0))
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' A shirt sleeve is sewn flat into the armhole before the side and sleeve seams are closed in
    ''' one; that needs a low cap with little ease. A sleeve with more cap ease is set in after.
    ''' </summary>
    Friend Sub SetShirtSleeve(ByRef bShirtSleeve As Boolean)
        bShirtSleeve = udtSetting.SleeveCapEase <= 0.5
    End Sub

#Region "Tops, dresses and jackets"

    ''' <summary>
    ''' Upper closures and center seams, shoulders, neckline and collar, sleeves, side seams, then the
    ''' waist, lower closure and hem.
    ''' </summary>
    Friend Sub FillTopStepsArray()
        ResetSteps()
        gbShirtSleeve = GetGSShirtSleeve()
        GetGSClosures()
        GetGSShoulderSeams()
        GetGSNecklines()
        GetGSCollars()
        GetGSSleeves()
        GetGSSideseams()
        SetGSLowerClosures()
    End Sub

    Friend Sub SheathGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.UStyle, sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

#End Region

#Region "Pants, skirts, leotards, swimwear and the rest"

    ''' <summary>
    ''' Pant center seams and fly, side seams, inseams, then the waist and hem.
    ''' </summary>
    Friend Sub FillPantsStepsArray()
        ResetSteps()
        GetGSPantClosures()
        AddStep("Sew Pant Side Seams")
        AddStep("Sew Pant Inseams")
        GetGSWaistlines()
        GetGSHem()
    End Sub

    Friend Sub PantGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.LStyle, sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Skirt seams, then the waist, closure and hem.
    ''' </summary>
    Friend Sub FillSkirtsStepsArray()
        ResetSteps()
        AddStep("Sew Skirt Seams")
        SetGSLowerClosures()
    End Sub

    Friend Sub SkirtGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.LStyle & "Skirt", sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Leotard center and shoulder seams, neckline, sleeves, side seams and elastic legs.
    ''' </summary>
    Friend Sub FillLeotardStepsArray()
        ResetSteps()
        gbShirtSleeve = GetGSShirtSleeve()
        AddStep("Sew Leotard Center Seams")
        AddStep("Sew Leotard Shoulder Seams")
        GetGSNecklines()
        GetGSSleeves()
        AddStep("Sew Leotard Side Seams")
        AddStep("Sew Elastic Legs")
    End Sub

    Friend Sub LeotardGuideSheetSteps(ByRef sBodyText As String)
        WriteSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Swimwear: the elastic is cut, the lining attached, then the seams and elastic legs.
    ''' </summary>
    Friend Sub FillSwimwearStepsArray()
        ResetSteps()
        AddStep("Cut Swimwear Elastic")
        AddStep("Attach Swimwear Lining")
        AddStep("Sew Leotard Center Seams")
        AddStep("Sew Leotard Side Seams")
        AddStep("Sew Elastic Legs")
    End Sub

    Friend Sub SwimwearGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.UStyle, sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Activewear tops and bottoms follow the top or pants steps.
    ''' </summary>
    Friend Sub FillActivewearStepsArray()
        If giGarmentType = gtPants OrElse giGarmentType = gtSkirt Then
            FillPantsStepsArray()
        Else
            FillTopStepsArray()
        End If
    End Sub

    ''' <summary>
    ''' Foundations (bras, corsets) are sewn by their own instructions; the darts come first.
    ''' </summary>
    Friend Sub FillFoundationStepsArray()
        ResetSteps()
        AddStep("Sew Darts")
    End Sub

    Friend Sub FoundationGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.UStyle, sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

    ''' <summary>
    ''' Toddler garments: their closures, then the top steps.
    ''' </summary>
    Friend Sub FillToddlersStepsArray()
        FillTopStepsArray()
        GetGSToddlerClosures()
    End Sub

#End Region

#Region "Collections of the other editions"

    Friend Sub FillHistoricPMB01StepsArray()
        FillTopStepsArray()
    End Sub

    Friend Sub FillHistoricPMB02StepsArray()
        FillTopStepsArray()
    End Sub

    ''' <summary>
    ''' PMB03 and PMB04 list their notions before the steps.
    ''' </summary>
    Friend Sub FillHistoricPMB03StepsArray(ByRef sBodyText As String)
        HistoricGetNotions(sBodyText)
        FillTopStepsArray()
    End Sub

    Friend Sub FillHistoricPMB04StepsArray(ByRef sBodyText As String)
        HistoricGetNotions(sBodyText)
        FillTopStepsArray()
    End Sub

    Friend Sub HistoricGuideSheetSteps(ByRef sBodyText As String)
        If WriteStyleGuide("HistoricSew", udtStyleText.UStyle, sBodyText) Then Exit Sub
        WriteSteps(sBodyText)
    End Sub

    Friend Sub FillPMB05Arrays()
        FillTopStepsArray()
    End Sub

    Friend Sub FillPMB06Arrays()
        FillSkirtsStepsArray()
    End Sub

    Friend Sub FillPMB07Arrays()
        FillTopStepsArray()
    End Sub

    Friend Sub FillPMB08Arrays()
        FillTopStepsArray()
    End Sub

    Friend Sub PMB05GuideSheetSteps(ByRef sBodyText As String)
        SheathGuideSheetSteps(sBodyText)
    End Sub

    Friend Sub PMB06GuideSheetSteps(ByRef sBodyText As String)
        SkirtGuideSheetSteps(sBodyText)
    End Sub

    Friend Sub PMB07GuideSheetSteps(ByRef sBodyText As String)
        SheathGuideSheetSteps(sBodyText)
    End Sub

    Friend Sub PMB08GuideSheetSteps(ByRef sBodyText As String)
        SheathGuideSheetSteps(sBodyText)
    End Sub

#End Region

#Region "Accessories"

    ''' <summary>
    ''' An accessory is sewn by its own instructions (Sew&lt;style name&gt;); one without them gets a note.
    ''' </summary>
    Private Sub AccessoriesGarmentGuide(ByRef sBodyText As String)
        If WriteStyleGuide("Sew", udtStyleText.UStyle, sBodyText) Then Exit Sub
        InsertHelpRow("Cut the pieces listed above and sew them with the seam allowance given on the pattern.", sBodyText)
    End Sub

    Friend Sub PMBAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

    Friend Sub PMCAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

    Friend Sub PMKAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

    Friend Sub PMTAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

    Friend Sub PMVAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

    Friend Sub WTDAccessoriesGarmentGuide(ByRef sBodyText As String)
        AccessoriesGarmentGuide(sBodyText)
    End Sub

#End Region

End Module
