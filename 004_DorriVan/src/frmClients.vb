Imports System.IO
Imports System.Reflection

''' <summary>
''' The clients screen: the client of the measurement chart that is open, with the chart's notes,
''' the first chart photo (Charts\Photos\Last_First_Photo1.*) and the chart document
''' (Charts\First_Last_Chart.docx) for printing.
''' </summary>
Public Class frmClients

    ''' <summary>
    ''' Load stores this screen's name in gsFormFlag first, so that btnDone can pass it to
    ''' UnloadPrevFormLoaded as the screen to unload.
    ''' </summary>
    Private Sub frmClients_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadClientControlArrays()

            ' With no open chart, the notes, photo and chart stay empty, because the lines below
            ' rely on gsFirstName, gsLastName and udtMeas of an open chart.
            If Not gbChartLoadedFlag Then
                lblClient.Text = "No measurement chart is open."
                Exit Sub
            End If

            lblClient.Text = gsFirstName & " " & gsLastName
            txtNotes.Text = udtMeas.Notes

            Dim sPhotoPath As String = gsSystemPath & "\Charts\Photos"
            If Directory.Exists(sPhotoPath) Then
                ' Only the first matching file is shown (Exit For), whatever its extension; if
                ' none matches, picPhoto keeps its current image.
                For Each sFile As String In Directory.GetFiles(sPhotoPath, gsLastName & "_" & gsFirstName & "_Photo1.*")
                    ' The picture is copied so that the file is not kept locked.
                    Using img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(sFile)))
                        ' The new Bitmap holds its own pixels, so img can be disposed at End Using
                        ' while picPhoto keeps the picture.
                        picPhoto.Image = New Bitmap(img)
                    End Using
                    Exit For
                Next
            End If

            Dim sChart As String = gsSystemPath & "\Charts\" & gsFirstName & "_" & gsLastName & "_Chart.docx"
            If File.Exists(sChart) Then
                RTFLoadDocument(rtfEdit, sChart)
                SetRTFPageStyle(rtfEdit)
            End If
        Catch ex As Exception
            ' If any step fails, the steps after it do not run, so an unreadable photo also leaves
            ' the chart unloaded.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Charts are not printed in evaluation mode.
        If Not gbRetailMode Then
            CustomBox("This program is running in evaluation mode.  Printing has been disabled.", 1)
            Exit Sub
        End If
        PrintRTFDocument(True, ctrlPrintLink)
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Try
            ' gsPrevFormLoadedFlag must hold this screen's name before UnloadPrevFormLoaded runs,
            ' and gsFormFlag changes only afterwards, so ShowForm opens the welcome screen.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmWelcome"
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Class
