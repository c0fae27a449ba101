' Copies a chosen photo into a folder at no more than 240 pixels wide. It also stores, reads and
' clears image bytes in the SQL Server Compact tables Charts, StylePhotos and Layouts. OpenPhoto
' and OpenMeasPhoto show the picked file in a picPhoto or picMeasPhoto box and work out the target
' size. They then hand off to resizeImage, which picks an image format from the destination
' extension and writes the file through SaveImageFile. Each database method reads or writes the
' one column named by sField, in the row for the current person, style or layout. Each opens its
' own connection from gsChartsData or gsPhotosData and closes it after one command.
Imports System.Data.SqlServerCe
Imports System.Drawing.Imaging
Imports System.IO

Module modPhotos

    ''' <summary>
    ''' Destination path and decoded source image of the latest resizeImage call. They are shared by
    ''' the whole module, so each call overwrites them.
    ''' </summary>
    Private fName As String
    Private iSourceImage As Bitmap

    ''' <summary>
    ''' One Photo instance, reused by every resizeImage call to do the scaling.
    ''' </summary>
    Private ReadOnly newImage As New Photo


    ''' <summary>
    ''' Shows sFileName in picture box senderTag, then saves a copy as destFolder &amp;
    ''' destFileName. The copy is scaled to 240 wide when the source is wider, and kept at its own
    ''' size otherwise. Any exception, including a missing or unreadable file, goes to GeneralError
    ''' with this method's name.
    ''' </summary>
    Friend Sub OpenPhoto(senderTag As Integer, destFolder As String, destFileName As String,
                         sFileName As String)
        Try
            picPhoto(senderTag).Load(sFileName)
            picPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom
            Dim iPhotoHeight As Integer
            Dim iPhotoWidth As Integer
            Dim imgbitmap As New Bitmap(sFileName)
            If imgbitmap.Width > 240 Then
                iPhotoWidth = 240
                ' Height keeps the aspect ratio: a 480 x 360 photo gives 360 * (240 / 480) = 180,
                ' so the copy is 240 x 180. CInt rounds any fraction to a whole pixel.
                iPhotoHeight = CInt(imgbitmap.Height * (240 / imgbitmap.Width))
                resizeImage(sFileName, destFolder, destFileName, iPhotoWidth, iPhotoHeight)
            Else
                iPhotoWidth = imgbitmap.Width
                iPhotoHeight = imgbitmap.Height
                resizeImage(sFileName, destFolder, destFileName, iPhotoWidth, iPhotoHeight)
            End If

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same size rule and saved copy as OpenPhoto, but the picture is shown in the measurement
    ''' boxes of picMeasPhoto.
    ''' </summary>
    Friend Sub OpenMeasPhoto(senderTag As Integer, destFolder As String, destFileName As String,
                             sFileName As String)
        Try
            picMeasPhoto(senderTag).Load(sFileName)
            picMeasPhoto(senderTag).SizeMode = PictureBoxSizeMode.Zoom
            Dim iPhotoHeight As Integer
            Dim iPhotoWidth As Integer
            Dim imgbitmap As New Bitmap(sFileName)
            If imgbitmap.Width > 240 Then
                iPhotoWidth = 240
                iPhotoHeight = CInt(imgbitmap.Height * (240 / imgbitmap.Width))
                resizeImage(sFileName, destFolder, destFileName, iPhotoWidth, iPhotoHeight)
            Else
                iPhotoWidth = imgbitmap.Width
                iPhotoHeight = imgbitmap.Height
                resizeImage(sFileName, destFolder, destFileName, iPhotoWidth, iPhotoHeight)
            End If

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves sourceFileName scaled to x by y as destFolder &amp; destFileName. destFolder is joined
    ''' with no separator, so it must already end with one. Nothing is written when the folder does
    ''' not exist, when the extension matches none of the tests below, or when FileInUse reports the
    ''' target busy.
    ''' </summary>
    Private Sub resizeImage(sourceFileName As String, destFolder As String, destFileName As String, x As Integer,
                            y As Integer)
        Try

            If (Directory.Exists(destFolder)) Then
                fName = (destFolder & destFileName)
                iSourceImage = CType(Image.FromFile(sourceFileName), Bitmap)

                ' Jpeg names match in lower or upper case. The gif, bmp and png tests below match
                ' lower case only, so a name ending in '.PNG' writes nothing.
                If fName.EndsWith(".jpg") Or fName.EndsWith(".jpeg") _
                   Or fName.EndsWith(".JPG") Or fName.EndsWith(".JPEG") Then
                    If Not FileInUse(fName) Then _
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Jpeg)
                ElseIf fName.EndsWith(".gif") Then
                    If Not FileInUse(fName) Then _
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Gif)
                ElseIf fName.EndsWith(".bmp") Then
                    If Not FileInUse(fName) Then _
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Bmp)
                ElseIf fName.EndsWith(".png") Then
                    If Not FileInUse(fName) Then _
                        SaveImageFile(newImage.ResizePhoto(iSourceImage, New Size(x, y)), fName, ImageFormat.Png)
                End If
            End If
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Writes an image through a file stream: the file API maps the program's '\' paths on every
    ''' platform, where GDI+'s own file writing does not under Mono.
    ''' </summary>
    Friend Sub SaveImageFile(ByVal img As Image, ByVal sFile As String, ByVal fmt As ImageFormat)
        ' FileMode.Create replaces an existing file of the same name.
        Using fs As New FileStream(sFile, FileMode.Create)
            img.Save(fs, fmt)
        End Using
    End Sub

    ''' <summary>
    ''' Stores the bytes of gsSystemPath\Charts\Photos\sImage in Charts column sField, in the
    ''' current person's row. If the file is absent, nothing changes. Names that are Nothing are
    ''' matched as empty strings. Only SqlCeException is caught, so file read errors reach the
    ''' caller.
    ''' </summary>
    Public Sub SaveMeasImageToDB(sField As String, sImage As String) 'gsFirstName, gsLastName
        Try
            Dim filePath As String
            filePath = gsSystemPath & "\Charts\Photos\"
            Dim sFilePhoto As String = filePath & sImage

            If File.Exists(sFilePhoto) Then
                Dim connection As New SqlCeConnection(gsChartsData)

                Dim command As New SqlCeCommand("UPDATE Charts SET " & sField & _
                                                " = @Image1Data WHERE FirstName = @FirstName AND LastName = @LastName", connection)
                ' The parameter is added with a placeholder value, and its Value is then replaced
                ' by the whole file's bytes.
                command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(sFilePhoto)
                command.Parameters.AddWithValue("@FirstName", If(gsFirstName, String.Empty))
                command.Parameters.AddWithValue("@LastName", If(gsLastName, String.Empty))

                connection.Open()
                ' When no row matches the names, the update changes nothing and raises no error.
                command.ExecuteNonQuery()
                connection.Close()
            End If
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Charts column sField for the person named by gsFirstName and gsLastName and shows it
    ''' in picMeasPhoto(iImage).
    ''' </summary>
    Public Sub LoadMeasImageFromDB(sField As String, iImage As Integer)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)

            Dim command As New SqlCeCommand("SELECT " & sField & " FROM Charts WHERE FirstName = @FirstName AND LastName = @LastName", connection)
            command.Parameters.AddWithValue("@FirstName", If(gsFirstName, String.Empty))
            command.Parameters.AddWithValue("@LastName", If(gsLastName, String.Empty))
            connection.Open()


            ' No matching row or a NULL (cleared) column gives no bytes, and the picture is left
            ' as it is.
            Dim bin As Byte() = TryCast(command.ExecuteScalar(), Byte())
            ' The connection can be closed before decoding, because ExecuteScalar has already
            ' returned the first column of the first row.
            connection.Close()
            If bin Is Nothing Then Exit Sub

            Using ms As New MemoryStream(bin)
                picMeasPhoto(iImage).Image = Image.FromStream(ms)
                picMeasPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom
            End Using

        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Charts column sField to NULL for the current person, which LoadMeasImageFromDB then
    ''' reads as no picture.
    ''' </summary>
    Public Sub DeleteMeasImageFromDB(sField As String)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)
            Dim command As New SqlCeCommand("UPDATE Charts SET " & sField & _
                                            " = @Image1Data WHERE FirstName = @FirstName AND LastName = @LastName", connection)
            command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            command.Parameters.AddWithValue("@FirstName", If(gsFirstName, String.Empty))
            command.Parameters.AddWithValue("@LastName", If(gsLastName, String.Empty))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Reads StylePhotos column sField for udtStyle.StyleName under the current giGarmentType and
    ''' shows it in picPhoto(iImage). The garment type goes into the SQL text as a number, while the
    ''' style name is a parameter. Errors go to GeneralErrorNoDialog rather than GeneralError.
    ''' </summary>
    Public Sub LoadStyleImageFromDB(sField As String, iImage As Integer)
        Try
            Dim connection As New SqlCeConnection(gsPhotosData)

            Dim command As New SqlCeCommand("SELECT " & sField & " FROM StylePhotos WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType, connection)
            command.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
            connection.Open()


            ' No matching row or a NULL (cleared) column gives no bytes, and the picture is left
            ' as it is.
            Dim bin As Byte() = TryCast(command.ExecuteScalar(), Byte())
            connection.Close()
            If bin Is Nothing Then Exit Sub

            Using ms As New MemoryStream(bin)
                picPhoto(iImage).Image = Image.FromStream(ms)
                picPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom
            End Using

        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a style picture straight from sFile into picPhoto(iImage), with no database access.
    ''' </summary>
    Public Sub LoadStyleImageFromFile(sFile As String, iImage As Integer)
        Try

            picPhoto(iImage).Load(sFile)
            picPhoto(iImage).SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Stores a file from the Photos folder under GetFilePathForSummaries(giGarmentType), named by
    ''' sImage in upper case. The bytes go into StylePhotos column sField for the current style and
    ''' garment type. Nothing happens when that file does not exist.
    ''' </summary>
    Public Sub SaveStyleImageToDB(sField As String, sImage As String)
        Try
            Dim filePath As String
            filePath = GetFilePathForSummaries(giGarmentType) & "\Photos\"
            Dim sFilePhoto As String = filePath & sImage.ToUpper

            If File.Exists(sFilePhoto) Then
                Dim connection As New SqlCeConnection(gsPhotosData)
                Dim command As New SqlCeCommand("UPDATE StylePhotos SET " & sField & _
                                                " = @Image1Data WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType, connection)
                command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(sFilePhoto)
                command.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))

                connection.Open()
                command.ExecuteNonQuery()
                connection.Close()
            End If
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Sets StylePhotos column sField to NULL for the current style and garment type.
    ''' </summary>
    Public Sub DeleteStyleImageFromDB(sField As String)
        Try
            Dim connection As New SqlCeConnection(gsPhotosData)
            Dim command As New SqlCeCommand("UPDATE StylePhotos SET " & sField & _
                                            " = @Image1Data WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType, connection)
            command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            command.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, String.Empty))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Here sImage is a full path, read with no existence check. Its bytes go into Layouts column
    ''' sField for udtLayout.LayoutName.
    ''' </summary>
    Public Sub SaveLayoutImageToDB(sField As String, sImage As String)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)
            Dim command As New SqlCeCommand("UPDATE Layouts SET " & sField & _
                                            " = @Image1Data WHERE LayoutName = @LayoutName", connection)
            command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = File.ReadAllBytes(sImage)
            command.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, String.Empty))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Sets Layouts column sField to NULL for the current layout.
    ''' </summary>
    Public Sub DeleteSwatchImageFromDB(sField As String)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)
            Dim command As New SqlCeCommand("UPDATE Layouts SET " & sField & _
                                            " = @Image1Data WHERE LayoutName = @LayoutName", connection)
            command.Parameters.AddWithValue("@Image1Data", DbType.Binary).Value = DBNull.Value
            command.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, String.Empty))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Reads Layouts column sField for the current layout and always shows it in picPhoto(4),
    ''' whatever the caller passes.
    ''' </summary>
    Public Sub LoadSwatchImageFromDB(sField As String)
        Try
            Dim connection As New SqlCeConnection(gsChartsData)

            Dim command As New SqlCeCommand("SELECT " & sField & " FROM Layouts WHERE LayoutName = @LayoutName", connection)
            command.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, String.Empty))
            connection.Open()


            Dim bin As Byte() = DirectCast(command.ExecuteScalar(), Byte())
            connection.Close()

            Using ms As New MemoryStream(bin)
                picPhoto(4).Image = Image.FromStream(ms)
                picPhoto(4).SizeMode = PictureBoxSizeMode.Zoom
            End Using

        Catch ex As SqlCeException
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        End Try
    End Sub

End Module
