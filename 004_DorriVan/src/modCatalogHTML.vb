Option Explicit On

Imports System.IO
Imports System.Text

''' <summary>
''' The style catalog pages shown in the catalog and wild styles screens: one picture tile per
''' style, a click on which calls the screen's scripting method with the style name and garment type
''' (window.external.GetOpenStyleName / GetStyleName).
''' </summary>
Module modCatalogHTML

    ''' <summary>
    ''' Writes a page of style tiles (name, garment type, picture) to sFile.
    ''' </summary>
    Private Sub WriteStylePage(ByVal sFile As String, ByVal sTitle As String, ByVal dt As DataTable, ByVal sScriptMethod As String,
                               ByVal getPicture As Func(Of String, Integer, String))
        Dim sb As New StringBuilder
        sb.AppendLine("<!DOCTYPE html>")
        sb.AppendLine("<html><head><meta charset=""utf-8"" /><title>" & sTitle & "</title>")
        sb.AppendLine("<link rel=""stylesheet"" type=""text/css"" href=""css\help.css"" />")
        sb.AppendLine("<style>.tile{display:inline-block;width:180px;margin:8px;text-align:center;vertical-align:top;cursor:pointer}.tile img{width:160px;height:160px;border:1px solid #ccc}</style>")
        sb.AppendLine("</head><body>")
        sb.AppendLine("<h1>" & sTitle & "</h1>")
        If dt.Rows.Count = 0 Then sb.AppendLine("<p>There are no styles to show.</p>")
        For Each r As DataRow In dt.Rows
            Dim sName As String = r.Item("StyleName").ToString
            Dim iType As Integer = If(IsDBNull(r.Item("GarmentType")), 0, CInt(r.Item("GarmentType")))
            Dim sPicture As String = getPicture(sName, iType)
            Dim sCall As String = "window.external." & sScriptMethod & "('" & sName.Replace("'", "\'") & "', " & iType & ")"
            sb.AppendLine("<div class=""tile"" onclick=""" & sCall & """>")
            If File.Exists(sPicture) Then sb.AppendLine("<img src=""file:///" & sPicture.Replace("\", "/") & """ alt="""" />")
            sb.AppendLine("<div class=""txt-dkbluebold"">" & System.Net.WebUtility.HtmlEncode(Replace(sName, "_", " ")) & "</div>")
            sb.AppendLine("<div>" & GetGarmentType(iType) & "</div></div>")
        Next
        sb.AppendLine("</body></html>")
        Directory.CreateDirectory(Path.GetDirectoryName(sFile))
        File.WriteAllText(sFile, sb.ToString)
    End Sub

    ''' <summary>
    ''' The saved styles of the current garment type (all styles when none is chosen), shown only when
    ''' active unless all styles are shown.
    ''' </summary>
    Private Function CatalogStyles(ByVal sConnection As String) As DataTable
        Dim sSQL As String = "SELECT * FROM StyleOptions"
        Dim lst As New List(Of String)
        If giGarmentType <> 0 Then lst.Add("GarmentType = @GarmentType")
        If Not udtGlobal.ShowAllStyles AndAlso sConnection = gsChartsData Then lst.Add("Active = 1")
        If lst.Count > 0 Then sSQL &= " WHERE " & String.Join(" AND ", lst)
        Return SelectRows(sConnection, sSQL & " ORDER BY StyleName", Params("GarmentType", giGarmentType))
    End Function

    ''' <summary>
    ''' The catalog of saved styles (Contents\HTML\catalog.htm), each with its front tech drawing.
    ''' </summary>
    Friend Sub GenerateCatalogHTML()
        Try
            WriteStylePage(gsSystemPath & "\Contents\HTML\catalog.htm", "Style Catalog", CatalogStyles(gsChartsData), "GetOpenStyleName",
                           Function(sName, iType) GetFilePathForSummaries(iType) & "\Images\" & sName & "_Front.png")
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The wild styles catalog (gsWildStylesHTML), each with its picture from Drawings\Images.
    ''' </summary>
    Friend Sub GenerateWildStylesHTML()
        Try
            WriteStylePage(gsWildStylesHTML, "Wild Styles", CatalogStyles(gsStylesData), "GetStyleName",
                           Function(sName, iType) gsSystemPath & "\Drawings\Images\" & sName & ".png")
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
