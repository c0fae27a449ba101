Option Explicit On

''' <summary>
''' The start of the pattern editor: reads the data sources, culture and settings, then lets
''' StartProgram check the licence and show frmPatterns, and runs that form until it closes.
''' </summary>
Friend Module modMain

    <STAThread()>
    Friend Sub Main()
        Try
            Application.EnableVisualStyles()
            udtGlobal.ProgramTitle = "Pattern Editor"

            License.GetDataSources()
            GetCurrentCulture()
            Settings.LoadSettings()
            License.StartProgram()

            Application.Run(frmPatterns)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
