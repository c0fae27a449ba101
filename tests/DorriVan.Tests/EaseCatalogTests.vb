''' <summary>
''' Rules for the factory ease each garment type is drafted with, the catalog's style photos
''' and style list, the garment screens' option captions, the pants casing.
''' </summary>
Public Class EaseCatalogTests

    ''' <summary>
    ''' The Finished column of the garment screen's Ease Chart (chest, waist, hip), as the user opens
    ''' and closes it.
    ''' </summary>
    Private Shared Function EaseChart() As String
        Dim sFinished As String = Nothing
        Using closer As New FormCloser(Of DorriVan.frmEase)(Sub(f) sFinished = String.Join(" ", f.lvwEase.Items.Cast(Of ListViewItem).Take(3).Select(Function(i) i.SubItems(3).Text)))
            Click(modGlobalControls.tbEase)
        End Using
        Return sFinished
    End Function

    ' A shirt, a jacket and pants are drafted with their garment type's factory ease over the sample
    ' chart (chest 36, waist 28, hip 38); a fitting garment after them with none, as before.
    <Fact>
    Public Sub FactoryEase_FollowsTheGarmentType()
        DesignerJobTests.Install()
        Dim eased As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              For Each sScreen In {"Shirts", "Jackets", "Pants", "Slopers"}
                                  udtGlobal.InterfaceStyle = 0
                                  DesignerJobTests.Home("btn" & sScreen)
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  eased.Add(sScreen & " " & EaseChart())
                              Next
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
        Assert.Equal({"Shirts 38.5 30.5 40.5", "Jackets 38.5 30.5 40.5", "Pants 38.5 28.75 40.5", "Slopers 36 28 38"}, eased)
    End Sub

    ''' <summary>
    ''' A part of a file dialog as Mono's FileDialog builds it (its form, file name box, Open button).
    ''' </summary>
    Private Shared Function DialogPart(ByVal dlg As FileDialog, ByVal sName As String) As Object
        Return GetType(FileDialog).GetField(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg)
    End Function

    ' A photo opened for a saved style and kept with Update shows again when the style is picked in
    ' the catalog, and Clear removes its file; a deleted style is no longer listed.
    <Fact>
    Public Sub Catalog_StylePhotoComesBack_AndADeletedStyleGoes()
        Reset()
        Dim sPicked As String = Path.Combine(SystemPath, "Front.png")
        Dim sKept As String = Path.Combine(SystemPath, "Summaries", "Shirts", "Photos", "Summer_Shirt_FrontView.png")
        Using bmp As New Bitmap(40, 60)
            bmp.Save(sPicked, Imaging.ImageFormat.Png)
        End Using
        Dim bShown, bCleared As Boolean, iListed As Integer = -1
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              SaveJobTests.DraftShirt()
                              SaveJobTests.SaveShirt(drv, "Summer Shirt", False)
                              Forms.frmSaveNext.btnOpenStyle.PerformClick()
                              Application.DoEvents()
                              Dim cat = Forms.frmCatalog
                              Dim page As Control = cat.btnOpen0
                              Do Until TypeOf page Is DevExpress.XtraTab.XtraTabPage
                                  page = page.Parent
                              Loop
                              cat.tabAll.SelectedTabPage = CType(page, DevExpress.XtraTab.XtraTabPage)
                              Using picker As New FormCloser(Of Form)(Sub(f)
                                                                          CType(DialogPart(cat.CD1, "fileNameComboBox"), ComboBox).Text = sPicked
                                                                          CType(DialogPart(cat.CD1, "openSaveButton"), Button).PerformClick()
                                                                      End Sub, Function() CType(DialogPart(cat.CD1, "form"), Form))
                                  cat.btnOpen0.PerformClick()
                              End Using
                              Click(cat.btnUpdate)
                              cat.GetOpenStyleName("Summer_Shirt", 2)
                              Application.DoEvents()
                              bShown = cat.picFront.Image IsNot Nothing
                              cat.tabAll.SelectedTabPage = CType(page, DevExpress.XtraTab.XtraTabPage)
                              cat.btnClear0.PerformClick()
                              bCleared = Not File.Exists(sKept)
                              Click(cat.btnDelete)
                              iListed = cat.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).Sum(Function(g) g.ItemLinks.Count)
                          End Using
                      End Sub)
        Assert.Equal({True, True}, {bShown, bCleared})
        Assert.Equal(0, iListed)
    End Sub

    ' The garment screens' sleeve length and leg cut buttons are captioned as the designer database
    ' names the choice each one's index selects, and the pant cut button of the style's crotch cut as
    ' the style names it.
    <Fact>
    Public Sub OptionButtons_AreCaptionedAsTheirChoices()
        DesignerJobTests.Install()
        Dim sDesigner As String = Path.Combine(SystemPath, "Databases", "PM8Designer.sdf")
        Dim captions As New List(Of String), named As New List(Of String)
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              For Each sScreen In {"Shirts", "Pants"}
                                  udtGlobal.InterfaceStyle = 0
                                  DesignerJobTests.Home("btn" & sScreen)
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                              Next
                              captions.AddRange(SleeveLengthBtns.Skip(1).Concat(PantLegStyleBtns.Skip(1)).Select(Function(b) b.Text))
                              captions.Add(CrotchCutBtns(udtStyle.CrotchCut).Text)
                              named.Add(udtStyleText.CrotchCut)
                          End Using
                      End Sub)
        named.InsertRange(0, Sql(sDesigner, "SELECT SleeveLenOption FROM UpperStyleOptions WHERE SleeveLenOptionTag > 0 ORDER BY SleeveLenOptionTag;" &
                                            "SELECT PantLegStyle FROM PantsOptions WHERE PantLegStyleTag > 0 ORDER BY PantLegStyleTag;").Split({vbLf}, StringSplitOptions.None))
        Assert.Equal(named, captions)
    End Sub

    ' Pants with a Casing or Drawstring waist (turned from the legs) or an elastic one (its band on
    ' layer 136) are drafted with no waistband layer (135): no lone label.
    <Fact>
    Public Sub PantsCasing_DraftsNoLoneWaistbandLabel()
        DesignerJobTests.Install()
        RunOnUiThread(Sub()
                          Using drv As New DialogAnswerer
                              DesignerJobTests.StartOnChart()
                              For Each sWaist In {"Casing", "Drawstring", "Elastic Back", "Elastic Front"}
                                  udtGlobal.InterfaceStyle = 0
                                  DesignerJobTests.Home("btnPants")
                                  Click(Forms.frmDesigner.btnNext)
                                  DesignerJobTests.ClickGalleryItem(Forms.frmDesigner.galleryStyle, sWaist)
                                  Click(Forms.frmDesigner.btnDraft)
                                  Application.DoEvents()
                                  Assert.NotEmpty(DesignerJobTests.Entities(Forms.frmPants.CAD1, 112))
                                  Assert.Empty(DesignerJobTests.Entities(Forms.frmPants.CAD1, 135))
                                  Forms.frmPants.Dispose()
                              Next
                              Assert.Equal("", DesignerJobTests.Errors(drv))
                          End Using
                      End Sub)
    End Sub

End Class
