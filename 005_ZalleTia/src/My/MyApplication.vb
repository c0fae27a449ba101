Option Explicit On

Namespace My
    ''' <summary>
    ''' The program's start: runs the start-up routines in the order the code needs them, then
    ''' frmYardage, the form that StartProgram shows, runs as the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                'Edition, title and the charts database come first: every later step reads them
                GetDataSources()

                GetCurrentCulture()

                LoadSettings()

                'The stripe arrays and the frmStripes control arrays
                LoadControlArrays()

                StartProgram()
            Catch ex As System.Exception
                Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(sProcName, ex)
            End Try
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZalleTia.frmYardage
        End Sub
    End Class
End Namespace
