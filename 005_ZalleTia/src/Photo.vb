Imports System.Drawing.Drawing2D
Public Class Photo

    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        'create a new bitmap object based on the source photo and a new size
        Dim resizedPhoto As New Bitmap(CType(isourcePhoto, System.Drawing.Image), _
            newSize.Width,
            newSize.Height)

        'create a Graphics object that will be used to resize the bitmap
        Dim g As Graphics = Graphics.FromImage(resizedPhoto)
        isourcePhoto.SetResolution(96, 96)

        'use the HighQualityBicubic interpolation mode to preserve image integrity
        g.InterpolationMode = InterpolationMode.HighQualityBicubic

        'draw the bitmap in it's new size
        g.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()

        'return the resized bitmap
        Return resizedPhoto
    End Function
    Public Function CropPhoto(ByVal inputPhoto As Bitmap, ByVal cropShape As Rectangle) As Bitmap
        'create the cropped bitmap object, use the width and height of cropShape rectangle struct
        Dim croppedPhoto As New Bitmap(cropShape.Width, _
            cropShape.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)

        'create and define the Graphics object, use the crop shape to define the size
        Dim g As Graphics = Graphics.FromImage(croppedPhoto)

        'draw the image starting at 0,0, crop shape values with as a unit of pixels
        g.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), _
            cropShape, GraphicsUnit.Pixel)
        g.Dispose()

        'return the cropped photo
        Return croppedPhoto
    End Function
End Class
