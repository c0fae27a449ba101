Option Explicit On

Imports System.IO
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' Pictures in the Word documents being built (doc): measurement photos, style photos, the tech
''' drawings and the yardage layouts, each scaled to fit and followed by its caption. The control
''' passed in is the viewer the finished document is shown in.
''' </summary>
Module modWordImages

    ''' <summary>
    ''' Screen resolution the pixel sizes are taken at.
    ''' </summary>
    Private Const iDpi As Integer = 96

    ''' <summary>
    ''' Inserts sImageName at the end of doc, no wider than nMaxWidth inches and no taller than
    ''' iMaxHeight pixels, with sCaption under it; iAlign is iAlignLeft, iAlignCenter or iAlignRight.
    ''' </summary>
    Friend Sub PlaceImagesOneWithCaptionWORD(ByVal ctrl As RichEditControl, ByVal sImageName As String, ByVal sCaption As String,
                                             ByVal nMaxWidth As Single, ByVal iMaxHeight As Integer, ByVal iAlign As Integer)
        Try
            If Not File.Exists(sImageName) Then Exit Sub
            ' Read through a stream: the name is built with '\', which File maps under Mono and Image.FromFile does not.
            Using img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sImageName)))
                Dim dScale As Double = Math.Min(1.0, Math.Min(nMaxWidth * iDpi / img.Width, iMaxHeight / img.Height))
                Using scaled As New Bitmap(img, Math.Max(1, CInt(img.Width * dScale)), Math.Max(1, CInt(img.Height * dScale)))
                    Dim posStart As Integer = doc.Range.End.ToInt()
                    CType(doc, SubDocument).Shapes.InsertPicture(doc.Range.End, scaled)
                    CType(doc, SubDocument).InsertText(doc.Range.End, vbCrLf)
                    ParagraphAlignmentStyle(doc.CreateRange(posStart, Math.Max(1, doc.Range.End.ToInt() - posStart)), iAlign, 0)
                End Using
            End Using
            If sCaption <> String.Empty Then
                Dim range As DocumentRange = CType(doc, SubDocument).InsertText(doc.Range.End, sCaption)
                SetCharacterStyles(range, "ImageCaption")
                ParagraphAlignmentStyle(range, iAlign, 0)
                CType(doc, SubDocument).InsertText(doc.Range.End, vbCrLf)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The chart's three measurement photos (Charts\Photos), each captioned.
    ''' </summary>
    Friend Sub LoadMeasPics(ByVal ctrl As RichEditControl)
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sPhotos() As String = {udtMeas.Photo1, udtMeas.Photo2, udtMeas.Photo3}
        For i As Integer = 0 To 2
            If Not String.IsNullOrEmpty(sPhotos(i)) Then
                PlaceImagesOneWithCaptionWORD(ctrl, sPath & sPhotos(i), "Measurement Photo " & (i + 1), 4, 340, iAlignCenter)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The style's front, back and side photos (Summaries\garment type\Photos).
    ''' </summary>
    Friend Sub LoadStylePics(ByVal ctrl As RichEditControl)
        Dim sPath As String = GetFilePathForSummaries(giGarmentType) & "\Photos\"
        Dim sViews(,) As String = {{udtStyle.FrontView, "Front View"}, {udtStyle.BackView, "Back View"}, {udtStyle.SideView, "Side View"}}
        For i As Integer = 0 To 2
            If Not String.IsNullOrEmpty(sViews(i, 0)) Then
                PlaceImagesOneWithCaptionWORD(ctrl, sPath & sViews(i, 0), sViews(i, 1), 4, 340, iAlignCenter)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The front and back tech drawings: the style's saved pictures in the catalog, else the
    ''' current style's temporary ones (the back is left out for accessories).
    ''' </summary>
    Friend Sub LoadTechDrawings(ByVal ctrl As RichEditControl)
        Dim sFront, sBack As String
        If gsFormFlag = "frmCatalog" Then
            sFront = GetFilePathForSummaries(giGarmentType) & "\Images\" & udtStyle.StyleName & "_Front.png"
            sBack = GetFilePathForSummaries(giGarmentType) & "\Images\" & udtStyle.StyleName & "_Back.png"
        Else
            sFront = udtImagePath.Temp & "Temp_Front.png"
            sBack = udtImagePath.Temp & "Temp_Back.png"
        End If
        PlaceImagesOneWithCaptionWORD(ctrl, sFront, "Front View", 3.5F, 340, iAlignCenter)
        If giGarmentType <> GarmentType.Accessories Then
            PlaceImagesOneWithCaptionWORD(ctrl, sBack, "Back View", 3.5F, 340, iAlignCenter)
        End If
    End Sub

    ''' <summary>
    ''' A yardage layout picture across the page, captioned with the layout's name.
    ''' </summary>
    Friend Sub PlaceYardageLayoutImages(ByVal sImageName As String, ByVal sLayoutName As String)
        PlaceImagesOneWithCaptionWORD(Nothing, sImageName, Replace(sLayoutName, "_", " "), 7, 600, iAlignCenter)
    End Sub

    ''' <summary>
    ''' Saves the current style's front and back drawings (CAD2, CAD3) as the temporary tech drawings
    ''' the summaries and guide sheets show.
    ''' </summary>
    Friend Sub SaveTempTechDrawings()
        SaveTechDrawings(udtImagePath.Temp & "Temp_Front.png", udtImagePath.Temp & "Temp_Back.png")
    End Sub

    ''' <summary>
    ''' Saves the saved style's front and back drawings beside its summaries (Images\style_Front.png, _Back.png).
    ''' </summary>
    Friend Sub SaveStyleTechDrawings()
        Dim sPath As String = GetFilePathForSummaries(giGarmentType) & "\Images\"
        SaveTechDrawings(sPath & udtStyle.StyleName & "_Front.png", sPath & udtStyle.StyleName & "_Back.png")
    End Sub

    Private Sub SaveTechDrawings(ByVal sFront As String, ByVal sBack As String)
        Try
            If Not Directory.Exists(Path.GetDirectoryName(sFront)) Then Directory.CreateDirectory(Path.GetDirectoryName(sFront))
            If CAD2 IsNot Nothing AndAlso Not FileInUse(sFront) Then CAD2.SaveBitmap(sFront, 0, 0)
            If giGarmentType <> GarmentType.Accessories AndAlso CAD3 IsNot Nothing AndAlso Not FileInUse(sBack) Then CAD3.SaveBitmap(sBack, 0, 0)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
