' Handles the fabric swatch image for a layout. OpenPhoto shows a chosen picture in
' frmLayoutDetails.picSwatch and passes it to resizeImage, which writes a copy no wider than 240
' pixels into a destination folder. SaveImageToDB stores an image file's bytes in a Layouts column
' for the current layout name, and LoadImageFromDB reads SwatchImage back into the same picture
' box. The module-level fields hold state for resizeImage only and are cleared in its Finally
' block.
Imports System.IO
Imports System.Data.SqlServerCe
Module modPhotos
    ''' <summary>
    ''' Destination path and source bitmap for resizeImage. Both are set and released within a
    ''' single call.
    ''' </summary>
    Private fName As String
    Private iSourceImage As Bitmap

    ''' <summary>
    ''' Displays sFileName, then works out the size of the stored copy. Errors are reported through
    ''' GeneralError rather than thrown to the caller.
    ''' </summary>
    Friend Sub OpenPhoto(ByVal destFolder As String, ByVal destFileName As String, ByVal sFileName As String)
        Try

            frmLayoutDetails.picSwatch.Load(sFileName)
            frmLayoutDetails.picSwatch.SizeMode = PictureBoxSizeMode.Zoom

            Dim iWidth As Integer
            Dim iHeight As Integer

            Using image As New Bitmap(sFileName)
            ' Width is capped at 240 and the aspect ratio is kept. For example, 800x600 becomes
            ' 240 wide and 600 × 0.3 = 180 high. Narrower images keep their own size.
            If image.Width > 240 Then
                iWidth = 240
                iHeight = CInt(image.Height * (240 / image.Width))
                resizeImage(sFileName, destFolder, destFileName, iWidth, iHeight)
            Else
                iWidth = image.Width
                iHeight = image.Height
                resizeImage(sFileName, destFolder, destFileName, iWidth, iHeight)

            End If
            End Using

        Catch ex As Exception
            ' Use reflection to get the current name of the method.
            Dim m As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(m, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes sourceFileName, resized to x by y, to destFolder plus destFileName, in the format
    ''' given by the extension. It does nothing if the folder is missing, if the extension is not
    ''' recognised, or if FileInUse reports the target busy.
    ''' </summary>
    Private Sub resizeImage(ByVal sourceFileName As String, ByVal destFolder As String, ByVal destFileName As String, ByVal x As Integer, ByVal y As Integer)
        Dim pi As New Photo

        Try
            If Directory.Exists(destFolder) Then

                ' The parts are joined directly, so destFolder must end with a path separator.
                fName = destFolder & destFileName
                iSourceImage = Image.FromFile(sourceFileName)

                ' Only .jpg and .jpeg are checked in both lower and upper case. GIF, BMP and PNG
                ' match only in lower case, and any other name is skipped.
                If fName.EndsWith(".jpg") Or fName.EndsWith(".jpeg") Or fName.EndsWith(".JPG") Or fName.EndsWith(".JPEG") Then
                    If Not FileInUse(fName) Then
                        Using resized As Image = pi.ResizePhoto(iSourceImage, New Size(x, y))
                            resized.Save(fName, Imaging.ImageFormat.Jpeg)
                        End Using
                    End If
                ElseIf fName.EndsWith(".gif") Then
                    If Not FileInUse(fName) Then
                        Using resized As Image = pi.ResizePhoto(iSourceImage, New Size(x, y))
                            resized.Save(fName, Imaging.ImageFormat.Gif)
                        End Using
                    End If
                ElseIf fName.EndsWith(".bmp") Then
                    If Not FileInUse(fName) Then
                        Using resized As Image = pi.ResizePhoto(iSourceImage, New Size(x, y))
                            resized.Save(fName, Imaging.ImageFormat.Bmp)
                        End Using
                    End If
                ElseIf fName.EndsWith(".png") Then
                    If Not FileInUse(fName) Then
                        Using resized As Image = pi.ResizePhoto(iSourceImage, New Size(x, y))
                            resized.Save(fName, Imaging.ImageFormat.Png)
                        End Using
                    End If
                End If

            End If

        Catch ex As Exception

            ' Use reflection to get the current name of the method.
            Dim m As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(m, ex)

        Finally
            ' Image.FromFile keeps the source file locked until the bitmap is disposed, so
            ' releasing it here frees the file on every path, including errors.
            If iSourceImage IsNot Nothing Then
                iSourceImage.Dispose()
                iSourceImage = Nothing
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Writes the raw bytes of the file sImage into column sField of the Layouts row whose
    ''' LayoutName matches udtLayout.LayoutName. Only SqlCeException is caught, so a file read error
    ''' reaches the caller.
    ''' </summary>
    Public Sub SaveImageToDB(ByVal sField As String, ByVal sImage As String)

        Try
            Using spConnection As New SqlCeConnection(gsChartsData)
            Dim spCommand As New SqlCeCommand("UPDATE Layouts SET " & sField & " = @Image1Data WHERE LayoutName = @LayoutName", spConnection)

            spCommand.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = System.IO.File.ReadAllBytes(sImage)
            ' A Nothing layout name is sent as an empty string.
            spCommand.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            spConnection.Open()
            spCommand.ExecuteNonQuery()
            spConnection.Close()
            End Using

        Catch spexception As SqlCeException
            ' Use reflection to get the current name of the method.
            Dim m As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(m, spexception)
        End Try
    End Sub

    ''' <summary>
    ''' Loads SwatchImage for the current layout name and shows it zoomed in picSwatch.
    ''' </summary>
    Public Sub LoadImageFromDB()
        Try
            Using spConnection As New SqlCeConnection(gsChartsData)
            Dim spCommand As New SqlCeCommand("SELECT SwatchImage FROM Layouts WHERE LayoutName = @LayoutName", spConnection)
            spCommand.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))

            spConnection.Open()
            Dim data As Byte() = CType(spCommand.ExecuteScalar(), Byte())
            spConnection.Close()

            Using ms As New MemoryStream(data)
                Using img As Image = Image.FromStream(ms)
                    ' The image is copied into a new Bitmap so that the displayed picture does not
                    ' depend on the stream, which is disposed when the Using block ends.
                    frmLayoutDetails.picSwatch.Image = New Bitmap(img)
                End Using
                frmLayoutDetails.picSwatch.SizeMode = PictureBoxSizeMode.Zoom
            End Using
            End Using

        Catch spexception As SqlCeException
            ' Use reflection to get the current name of the method.
            Dim m As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(m, spexception)
        End Try
    End Sub

End Module
