' Looks up a string in the Translations table of the language database and returns the column for
' the current udtGlobal.Language. Whenever there is no matching row, no recognised language or a
' DBNull value, the original text is returned instead.
Imports System.Data.SqlServerCe

Module modLanguages


    Friend Function GetTranslation(ByVal sOrigString As String) As String

        Dim objDT As New DataTable
        Dim objDR As DataRow
        Dim objDP As SqlCeDataAdapter = Nothing
        Dim sSQL As String
        Dim objCN As New SqlCeConnection(gsLanguageData)

        ' Assigning to the function name sets the return value up front, so every Exit Function
        ' and any handled exception returns the original text unchanged.
        GetTranslation = sOrigString

        Try
            sSQL = "SELECT * FROM Translations WHERE Original = @Original"
            objDP = New SqlCeDataAdapter(sSQL, objCN)
            ' A Nothing input is queried as an empty string, but the function still returns
            ' Nothing, because the return value was set from sOrigString itself.
            objDP.SelectCommand.Parameters.AddWithValue("@Original", If(sOrigString, String.Empty))
            ' Fill opens the closed connection itself and closes it again, so no explicit Open is
            ' needed.
            objDP.Fill(objDT)
            If objDT.Rows.Count = 0 Then
                Exit Function
            End If
            ' Only the first matching row is used; with Language "German" and a DBNull German
            ' column, the original text comes back.
            objDR = objDT.Rows(0)
            Select Case udtGlobal.Language
                Case "Spanish"
                    If Not DBNull.Value.Equals(objDR("Spanish")) Then
                        GetTranslation = CStr(objDR("Spanish"))
                    Else
                        Exit Function
                    End If
                Case "German"
                    If Not DBNull.Value.Equals(objDR("German")) Then
                        GetTranslation = CStr(objDR("German"))
                    Else
                        Exit Function
                    End If

                Case "French"
                    If Not DBNull.Value.Equals(objDR("French")) Then
                        GetTranslation = CStr(objDR("French"))
                    Else
                        Exit Function
                    End If
                Case "Chinese"
                    If Not DBNull.Value.Equals(objDR("Chinese")) Then
                        GetTranslation = CStr(objDR("Chinese"))
                    Else
                        Exit Function
                    End If
                Case "ChineseTraditional"
                    If Not DBNull.Value.Equals(objDR("ChineseTraditional")) Then
                        GetTranslation = CStr(objDR("ChineseTraditional"))
                    Else
                        Exit Function
                    End If
                Case Else
                    Exit Function
            End Select


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            objDT.Dispose()
            If objDP IsNot Nothing Then objDP.Dispose()
            objCN.Dispose()
        End Try

    End Function

End Module
