''' <summary>
''' The SQLite files of the tests' install folders, read and written with the sqlite3 tool (one
''' copy, compiled into each VB test project).
''' </summary>
Friend Module SqlTool

    ''' <summary>
    ''' Runs a script or a query with the sqlite3 tool and returns its output, rows by lines and
    ''' columns split by '|'.
    ''' </summary>
    Friend Function Sql(ByVal sFile As String, ByVal sScript As String) As String
        Dim psi As New ProcessStartInfo("sqlite3", """" & sFile & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            p.StandardInput.Write(sScript)
            p.StandardInput.Close()
            Dim sOut As String = p.StandardOutput.ReadToEnd()
            Dim sErr As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If sErr <> "" Then Throw New InvalidOperationException(sFile & ": " & sErr)
            Return sOut.Trim()
        End Using
    End Function

End Module
