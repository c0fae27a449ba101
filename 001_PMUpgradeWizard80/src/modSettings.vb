Imports System.Data.SqlServerCe

Module modSettings

    ''' <summary>
    ''' Reads the window positions, sizes and WindowState from the first Config row of the current
    ''' charts database (gsChartsTO) into udtGlobal. A DBNull value leaves the udtGlobal value as it
    ''' was; an empty table changes nothing.
    ''' </summary>
    Friend Sub LoadConfigSettings()

        Dim newConnection As New SqlCeConnection(gsChartsTO)
        Dim sSQL As String
        Dim cDT As New DataTable
        Dim r As DataRow

        Try
            sSQL = "SELECT * FROM Config"

            Dim dataAdapter As New SqlCeDataAdapter(sSQL, newConnection)
            dataAdapter.Fill(cDT)

            If cDT.Rows.Count <> 0 Then

                r = cDT.Rows(0)

                With udtGlobal
                    If Not DBNull.Value.Equals(r.Item("WindowState")) Then .WindowState = r.Item("WindowState")
                    If Not DBNull.Value.Equals(r.Item("formMainX")) Then .formMainPt.X = r.Item("formMainX")
                    If Not DBNull.Value.Equals(r.Item("formMainY")) Then .formMainPt.Y = r.Item("formMainY")
                    If Not DBNull.Value.Equals(r.Item("formMainWidth")) Then .formMainSize.Width = r.Item("formMainWidth")
                    If Not DBNull.Value.Equals(r.Item("formMainHeight")) Then .formMainSize.Height = r.Item("formMainHeight")
                    If Not DBNull.Value.Equals(r.Item("formHelpX")) Then .formHelpPt.X = r.Item("formHelpX")
                    If Not DBNull.Value.Equals(r.Item("formHelpY")) Then .formHelpPt.Y = r.Item("formHelpY")
                    If Not DBNull.Value.Equals(r.Item("formHelpWidth")) Then .formHelpSize.Width = r.Item("formHelpWidth")
                    If Not DBNull.Value.Equals(r.Item("formHelpHeight")) Then .formHelpSize.Height = r.Item("formHelpHeight")
                    If Not DBNull.Value.Equals(r.Item("formDockerX")) Then .formDockerPt.X = r.Item("formDockerX")
                    If Not DBNull.Value.Equals(r.Item("formDockerY")) Then .formDockerPt.Y = r.Item("formDockerY")
                    If Not DBNull.Value.Equals(r.Item("formTextX")) Then .formTextPt.X = r.Item("formTextX")
                    If Not DBNull.Value.Equals(r.Item("formTextY")) Then .formTextPt.Y = r.Item("formTextY")
                    If Not DBNull.Value.Equals(r.Item("formTapeMeasX")) Then .formTapeMeasPt.X = r.Item("formTapeMeasX")
                    If Not DBNull.Value.Equals(r.Item("formTapeMeasY")) Then .formTapeMeasPt.Y = r.Item("formTapeMeasY")
                End With

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            cDT.Dispose()
            newConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the upgrade's own settings into the Settings row with ID 0 of the upgraded charts
    ''' database: Upgraded, so the main program no longer offers the wizard, and PrintSquare, which
    ''' the Settings step sets when it adds that column.
    ''' </summary>
    Friend Sub UpdateSettings()

        Dim newConnection As New SqlCeConnection(gsChartsTO)
        Dim newCommand As New SqlCeCommand

        Try
            newCommand.Connection = newConnection
            newConnection.Open()

            newCommand.CommandText = "UPDATE Settings SET Upgraded = @Upgraded, PrintSquare = @PrintSquare WHERE ID = 0"
            newCommand.Parameters.AddWithValue("@Upgraded", udtGlobal.Upgraded)
            newCommand.Parameters.AddWithValue("@PrintSquare", udtGlobal.PrintSquare)
            newCommand.ExecuteNonQuery()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        Finally
            newConnection.Close()
        End Try

    End Sub

End Module
