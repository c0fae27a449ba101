Imports System.Drawing.Imaging

Public Class Photo

    '**********************************************************************************
    '* Method:      ResizePhoto()
    '*
    '* Returns:     Bitmap
    '*
    '* Parameters:  ByVal (Bitmap)sourcePhoto
    '*              ByVal (Size)newSize
    '*
    '* Description: Resizes the photo to the given size.
    '*
    '* Notes:       Graphics.FromImage is used for scaling.
    '*
    '**********************************************************************************
    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap

        Dim tmpPhoto As New Bitmap(isourcePhoto, newSize.Width, newSize.Height)
        Dim g As Graphics = Graphics.FromImage(tmpPhoto)

        isourcePhoto.SetResolution(96, 96)

        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()

        Return tmpPhoto

    End Function

    '**********************************************************************************
    '* Method:      CropPhoto()
    '*  
    '* Parameters:  (Bitmap)inputPhoto
    '*              (Rectangle)cropShape
    '*  
    '* Returns:     The resulting cropped bitmap image.
    '*
    '* Notes:       Use the returned bitmap image to save over the original.
    '*
    '* Example      CropPhoto(OriginalPhoto,Rectangle.Round(rectCoord)) 
    '*
    '**********************************************************************************
    Public Function CropPhoto(ByVal inputPhoto As Bitmap, ByVal cropShape As Rectangle) As Bitmap

        Dim tmpPhoto As New Bitmap(cropShape.Width, cropShape.Height, PixelFormat.Format24bppRgb)
        Dim g = Graphics.FromImage(tmpPhoto)

        g.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), cropShape, GraphicsUnit.Pixel)
        g.Dispose()

        Return tmpPhoto

    End Function


End Class
