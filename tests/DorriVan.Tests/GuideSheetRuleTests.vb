''' <summary>
''' The rules the guide sheet job rests on: which sewing steps a style gets, in which order.
''' </summary>
Public Class GuideSheetRuleTests

    Private Shared Function Steps() As String()
        Return Enumerable.Range(1, giArrayCounter).Select(Function(i) gsStepList(i)).ToArray()
    End Function

    Private Shared Function Rows(ByVal sBody As String, ByVal sItem As String) As Integer
        Return (sBody.Length - sBody.Replace(">" & sItem & "<", "").Length) \ (sItem.Length + 2)
    End Function

    ' A top is sewn shoulders, neckline, sleeves, then side seams; a band collar (style 9) is sewn in
    ' place of the neckline step; a leotard style of the same garment types takes the leotard steps.
    <Fact>
    Public Sub TopsCollarsAndLeotards_TakeTheirOwnSteps()
        Reset()
        Dim sBody As String = String.Empty
        giGarmentType = GarmentType.Shirts
        udtStyle = New NewStyle With {.SleeveStyle = 1}
        udtStyleText = New NewStyleText With {.UStyle = "Classic"}
        udtSetting = New NewStyleSetting With {.SeamAll = 0.5}
        FillGSPMTArrays(sBody)
        Dim sTopSteps() As String = Steps()
        Assert.True(Array.IndexOf(sTopSteps, "Sew Shoulder Seams") < Array.IndexOf(sTopSteps, "Sew Neckline"), String.Join(", ", sTopSteps))
        Assert.True(Array.IndexOf(sTopSteps, "Sew Neckline") < Array.IndexOf(sTopSteps, "Sew Sideseams"), String.Join(", ", sTopSteps))
        Assert.True(Array.IndexOf(sTopSteps, "Sew Sleeves") < Array.IndexOf(sTopSteps, "Sew Sideseams"), String.Join(", ", sTopSteps))

        udtStyle.CollarStyle = 9
        FillGSPMTArrays(sBody)
        Assert.Contains("Sew Collar", Steps())
        Assert.DoesNotContain("Sew Neckline", Steps())

        giGarmentType = GarmentType.Jumpsuits
        udtStyleText.UStyle = "Leotard"
        FillGSPMTArrays(sBody)
        Assert.Equal("Sew Leotard Center Seams", Steps().First())
        Assert.Equal("Sew Elastic Legs", Steps().Last())

        ' An inset bra top's seams are sewn under their own label, then its straps are made.
        sBody = String.Empty
        SewInsetBraTop(sBody)
        Assert.True(sBody.IndexOf(">Sew Seams<") < sBody.IndexOf("sew the side seams."), sBody)
        Assert.True(sBody.IndexOf(">Make Straps<") < sBody.IndexOf("stitch around the strap"), sBody)
        Assert.True(sBody.IndexOf("sew the side seams.") < sBody.IndexOf(">Make Straps<"), sBody)
    End Sub

    ' An accessory is sewn by its own instructions; one the program has none for gets the note to sew
    ' the listed pieces.
    <Fact>
    Public Sub AccessoryWithoutInstructions_GetsTheNote()
        Reset()
        Dim sBody As String = String.Empty
        giGarmentType = GarmentType.Accessories
        udtStyleText = New NewStyleText With {.UStyle = "No Such Accessory"}
        FillGSPMTArrays(sBody)
        Assert.Contains("Cut the pieces listed above", sBody)
    End Sub

    ' The doll clothes cutting list: a strapless dress lists its back once; a cape sleeve is listed
    ' and its cuff counts four.
    <Fact>
    Public Sub DollCuttingList_CountsBackAndCapeSleeve()
        Reset()
        Dim sBody As String = String.Empty
        giGarmentType = 3
        udtStyle = New NewStyle
        udtStyleText = New NewStyleText With {.UStyle = "Strapless"}
        GetWTDNumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Back: Cut 2"))
        sBody = String.Empty
        giGarmentType = 2
        udtStyle = New NewStyle With {.SleeveStyle = 100, .SleeveCuff = 3}
        udtStyleText = New NewStyleText With {.UStyle = "Classic", .SleeveCuff = "Band"}
        GetWTDNumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Cape Sleeve: Cut 2 on fold"))
        Assert.Equal(1, Rows(sBody, "Band Sleeve Cuff: Cut 4"))
    End Sub

    ' A shirt with a back yoke lists its back once, beside the yoke back, in the pieces to cut.
    <Fact>
    Public Sub ShirtWithBackYoke_ListsTheBackOnce()
        Reset()
        Dim sBody As String = String.Empty
        giGarmentType = GarmentType.Shirts
        udtStyle = New NewStyle With {.BYoke = True}
        udtStyleText = New NewStyleText With {.UStyle = "Classic"}
        GetPMTNumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Back: Cut 1 on fold"))
        Assert.Contains("Yoke Back: Cut 2 on fold", sBody)
    End Sub

    ' The collections' cutting lists: a blouse of no named style lists its front; a top of a
    ' non-dress length over a Gathered Side skirt lists the skirt; each historic, accessory and
    ' elastic list closes the list it opens.
    <Fact>
    Public Sub CollectionCuttingLists_ListTheFrontAndCloseTheList()
        Reset()
        Dim sBody As String = String.Empty
        udtStyle = New NewStyle With {.FNeckline = 1, .FDarts = 1, .UClosure = 1}
        udtStyleText = New NewStyleText With {.UStyle = "Sundress"}
        GetPMBBlousesNumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Front:  Cut 2"))
        udtStyle.UClosure = 0
        sBody = String.Empty
        GetPMBBlousesNumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Front:  Cut 1 on fold"))
        udtStyleText = New NewStyleText With {.UStyle = "X Yoke", .LStyle = "Gathered Side"}
        sBody = String.Empty
        GetPMB05NumToCut(sBody)
        Assert.Equal(1, Rows(sBody, "Skirt Back: Cut 1 on fold"))

        udtStyle = New NewStyle
        For Each sStyle In {"Coif 3", "Surcote 4", "Roll Pad"}
            udtStyleText = New NewStyleText With {.UStyle = sStyle}
            sBody = String.Empty
            HistoricGetPMB04NumToCut(sBody)
            HistoricGetPMB02NumToCut(sBody)
            HistoricGetPMB03NumToCut(sBody)
            GetPMBAccessoriesNumToCut(sBody)
            CutSwimwearElastic(sBody)
            CutPantyElastic(sBody)
            CutLeotardElastic(sBody)
            Assert.Equal(7, sBody.Split({"<ul "}, StringSplitOptions.None).Length - 1)
            Assert.Equal(7, sBody.Split({"</ul>"}, StringSplitOptions.None).Length - 1)
        Next
    End Sub

    ' A toddler sundress's side seams are shown flared for a flared sweep, else straight.
    <Fact>
    Public Sub ToddlerSundress_SideSeamPictureFollowsTheSweep()
        Reset()
        Dim sFolder As String = Path.Combine(SystemPath, "Drawings", "GuideSheets", "SEAMS", "SIDE", "SHEATH", "UNFITTED")
        Directory.CreateDirectory(sFolder)
        For Each sName In {"NCToddlerStraightSundress.png", "NCToddlerFlaredSundress.png"}
            Using bmp As New Bitmap(4, 4)
                bmp.Save(Path.Combine(sFolder, sName), Imaging.ImageFormat.Png)
            End Using
        Next
        udtImagePath.GuideSheets = gsSystemPath & "\Drawings\GuideSheets\"
        giGarmentType = 100
        udtStyleText = New NewStyleText With {.UStyle = "Sundress"}
        Dim oBody = GetType(DorriVan.frmMain).Assembly.GetType("DorriVan.modGuideSheets").GetField("sBodyText", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        For Each iSweep In {1, 2}
            udtStyle = New NewStyle With {.HemlineSweep = iSweep}
            oBody.SetValue(Nothing, String.Empty)
            UpperSideseamPics()
            Assert.Contains(If(iSweep = 2, "NCToddlerFlaredSundress", "NCToddlerStraightSundress"), CStr(oBody.GetValue(Nothing)))
        Next
    End Sub

    ' Pull-on pants (no closure) with an elastic waist list the waist elastic in the notions.
    <Fact>
    Public Sub PullOnPantsWithElasticWaist_ListTheElastic()
        Reset()
        Dim sBody As String = String.Empty
        giGarmentType = GarmentType.Pants
        udtStyle = New NewStyle With {.LWaist = 3}
        udtStyleText = New NewStyleText With {.LStyle = "Classic"}
        udtMeas.WaistCir = 36
        udtSetting.WaistbandWidth = 1
        udtGlobal.iUnits = 0
        GetPMTNotions(sBody)
        Assert.Contains("Notions", sBody)
        Assert.Contains("Elastic:  1 yds of 1 ins wide elastic", sBody)
    End Sub

End Class
