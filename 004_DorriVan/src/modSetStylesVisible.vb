Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.Utils

Module modSetStylesVisible

    ''' <summary>
    ''' Always False, so each call that passes it hides an item.
    ''' </summary>
    Private ReadOnly bVisible As Boolean = False
    Private iIndex As Integer = 0
    Private GalleryGrp As New GalleryItemGroup

    ''' <summary>
    ''' Adjusts the style gallery for the page named in gsCurrentNav.
    ''' </summary>
    Friend Sub SetStylesVisible()
        Try
            ' Runs before the page branch, whichever page is shown.
            SetGarmentArmType()

            Select Case gsCurrentNav
                Case "Front Darts"
                    SetFrontDartsVisible()
                Case "Back Darts"
                    SetBackDartsVisible()
                Case "Number Front Torso Darts"
                    ' For front dart codes 1 to 3, item 2 is hidden.
                    Select Case udtStyle.FDarts
                        Case 1, 2, 3
                            GalleryGrp = galleryStyle.Gallery.Groups(0)
                            SetGalleryItemVisible(GalleryGrp, 2, bVisible) ' Hide Front Dart Item
                            ' A count of 2 is moved to 1 before the lookup. Otherwise the item
                            ' checked below would be the hidden one.
                            If udtStyle.NumFTorsoDarts = 2 Then udtStyle.NumFTorsoDarts = 1
                            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.NumFTorsoDarts)
                            GalleryGrp.Items(iIndex).Checked = True
                    End Select
                Case "Number Back Torso Darts"
                    ' Same rule for back dart codes 5 and 6.
                    Select Case udtStyle.BDarts
                        Case 5, 6
                            GalleryGrp = galleryStyle.Gallery.Groups(0)
                            SetGalleryItemVisible(GalleryGrp, 2, bVisible)
                            If udtStyle.NumBTorsoDarts = 2 Then udtStyle.NumBTorsoDarts = 1
                            iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.NumBTorsoDarts)
                            GalleryGrp.Items(iIndex).Checked = True
                    End Select
                Case "Front Neckline"
                    SetFrontNecklinesVisible()
                Case "Front Closure"
                    SetFrontClosuresVisible()
                Case "Back Closure"
                    SetBackClosuresVisible()
                Case "SleeveStyle"
                    SetSleeveStylesVisible() ' Sleeve Style
                Case "CollarStyle"
                    SetCollarStylesVisible()
                Case "Hem Shape"
                    SetUpperHemShapeVisible() ' Hem Shape
                Case "IntegratedPocket"
                    GalleryGrp = galleryStyle.Gallery.Groups(0)
                    iIndex = GetGalleryItemIndex(GalleryGrp, udtStyle.LPocket)
                    GalleryGrp.Items(iIndex).Checked = True
            End Select
        Catch ex As Exception
            Dim sProcName As String = CStr(System.Reflection.MethodInfo.GetCurrentMethod.Name)
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
