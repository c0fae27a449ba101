Imports System.Net
Imports System.IO

Module modVersion

    Dim sMsg As String

    ''' <summary>
    ''' Returns True only when the online number is larger. It returns False outside release mode or
    ''' after any caught error.
    ''' </summary>
    Friend Function CheckForUpdate() As Boolean

        ' Declare the variables
        Dim sWebCheck As String = GetVersionLink()
        Dim vWebCheck As Version

        Dim sLocalPath As String = gsSystemPath & "/version.txt"

        Try

            ' Only check for updates when running in release mode
            If gbReleaseMode = True Then

                ' Setup for this app
                Dim request As HttpWebRequest = WebRequest.Create(sWebCheck.ToString)
                Using response As HttpWebResponse = request.GetResponse()

                ' Read our file
                Using sr As Stream = response.GetResponseStream()
                ' Create our temp data storage
                Dim data As Byte() = New Byte(100000) {}

                Dim bytesRead As Integer = 0
                ' The buffer holds 100001 bytes, and anything past that is not read.
                Dim totalBytesToRead As Integer = data.Length

                ' Here is our core code
                While totalBytesToRead > 0
                    ' sr is our Stream, we are reading from it...
                    ' Read(Destination, Where in the stream to start, amount)
                    ' Write to the data array...
                    ' Start writing at bytesRead bytes of the array
                    Dim bytesReadThisTime As Integer = sr.Read(data, bytesRead, totalBytesToRead)

                    ' If it reads 0 then we are done...
                    If bytesReadThisTime = 0 Then
                        Exit While
                    End If

                    bytesRead += bytesReadThisTime    ' Keep track of whats stored in the array...
                    totalBytesToRead -= bytesReadThisTime    ' Subtract it off the total count to keep positive...
                End While

                Using fs As FileStream = New FileStream(sLocalPath, FileMode.Create, FileAccess.Write)

                ' Write the bytes...
                ' Where to write from, where in the array to start, how many to write
                ' Note bytesRead is a running total by this point
                fs.Write(data, 0, bytesRead)
                ' Both streams are closed before the file is read back, so the written bytes are
                ' in the file.
                sr.Close()
                fs.Close()
                End Using
                End Using
                End Using

                ' Read local file
                Using local As New StreamReader(sLocalPath)
                vWebCheck = New Version(local.ReadToEnd.Trim)
                local.Close()
                End Using

                Dim vLocalCheck As New Version(Application.ProductVersion)

                If vWebCheck > vLocalCheck Then
                    CheckForUpdate = True
                Else
                    CheckForUpdate = False
                End If

            End If

        Catch ex As Exception
            ' A failed name lookup is recognised by its message text. It is shown to the user,
            ' while other errors are logged without a dialog.
            sMsg = "The remote name could not be resolved"

            If InstrCount(ex.ToString, sMsg) > 0 Then
                sMsg = "This program requires an active internet connection to check for updates. " &
                            "An active internet connection could not be found."

                ' Display error message
                CustomBox(sMsg, MsgBoxOk)
            Else
                GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            End If

        End Try

    End Function

End Module
