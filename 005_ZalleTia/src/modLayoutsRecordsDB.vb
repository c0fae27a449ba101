' Reads and writes layout and style records in the SQL Server Compact database named by
' gsChartsData. It moves values between the Layouts and StyleOptions tables and the shared
' udtLayout, udtStyle and giGarmentType. Each procedure opens its own connection, reports
' exceptions to GeneralError by name, and frees its table or connection in Finally. The tree
' loaders set udtStyle for each style, then FillLayoutsTree fills giNumLayouts and gsLayoutsSaved,
' which become child nodes. Saving inserts a bare Layouts row and then updates it by layout name.
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Reflection
Imports ZalleTia.modCalculations
Imports ZalleTia.modFunctionCalls
Imports ZalleTia.modPhotos
Imports ZalleTia.modStructures

Module modLayoutsRecordsDB
    ''' <summary>
    ''' Holds the child node most recently added; both tree builders share it.
    ''' </summary>
    Dim Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Holds the style node being filled; each tree builder reassigns it for every style.
    ''' </summary>
    Dim RootNode As TreeNode = Nothing
    Friend Sub GetLayoutRecordCount()
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtChartRecord As New DataTable
        Dim drChartRecord As DataRow
        Dim iRecCnt As Integer = 0

        Try
            ' The style name is a parameter, but the garment type is joined into the SQL text as a
            ' number.
            Dim sSQL As String = "SELECT * FROM Layouts WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType
            Dim daList As New SqlCeDataAdapter(sSQL, cnSQL)
            ' If turns a Nothing style name into an empty string, so the parameter always has a
            ' value.
            daList.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            daList.Fill(dtChartRecord)

            'count the layouts saved for this style.
            For Each drChartRecord In dtChartRecord.Rows
                ' iRecCnt moves in step with the For Each, so the row reloaded here is the one the
                ' loop just gave.
                drChartRecord = dtChartRecord.Rows(iRecCnt)
                ' LayoutCount is not reset here, so the matching rows are added to whatever count
                ' it already held; three rows on top of 2 give 5.
                udtLayout.LayoutCount += 1
                iRecCnt += 1
            Next
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtChartRecord.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    Friend Sub LoadSaveLayoutsListBox()
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtChartRecord As New DataTable
        Dim drChartRecord As DataRow
        Dim iRecCnt As Integer = 0

        Try
            ' Every saved layout is listed, sorted by style name, with no garment filter.
            Dim sSQL As String = "SELECT * FROM Layouts ORDER BY StyleName"
            Dim daList As New SqlCeDataAdapter(sSQL, cnSQL)
            daList.Fill(dtChartRecord)
            'empty the list before filling it.
            frmSaveLayout.lstStyles.Items.Clear()

            'add each saved layout name to the list.
            For Each drChartRecord In dtChartRecord.Rows
                drChartRecord = dtChartRecord.Rows(iRecCnt)
                ' Rows with a null LayoutName are skipped, so the list can be shorter than the
                ' table.
                If Not DBNull.Value.Equals(drChartRecord("LayoutName")) Then frmSaveLayout.lstStyles.Items.Add(CStr(drChartRecord("LayoutName")))
                iRecCnt += 1
            Next
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtChartRecord.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    Friend Sub LoadLayoutDetailsStylesListBox()
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtChartRecord As New DataTable
        Dim drChartRecord As DataRow
        Dim iRecCnt As Integer = 0
        Dim iGarment As Integer

        Try
            Dim sSQL As String = "SELECT * FROM StyleOptions ORDER BY StyleName"
            Dim daList As New SqlCeDataAdapter(sSQL, cnSQL)
            daList.Fill(dtChartRecord)
            frmLayoutDetails.tvStyles.Nodes.Clear()
            For Each drChartRecord In dtChartRecord.Rows
                drChartRecord = dtChartRecord.Rows(iRecCnt)
                'only add styles of the current garment type, or all of them when none is set.
                If CInt(drChartRecord("GarmentType")) = giGarmentType Or giGarmentType = 0 Then
                    ' udtStyle must be set before SetSaveStyleTree, because FillLayoutsTree reads
                    ' udtStyle.StyleName to find the layouts. After the loop, udtStyle holds the
                    ' last style added.
                    udtStyle.StyleName = CStr(drChartRecord("StyleName"))
                    iGarment = CInt(drChartRecord("GarmentType"))
                    udtStyle.LayoutSaved = CBool(drChartRecord("LayoutSaved"))
                    Call SetSaveStyleTree(iGarment)
                End If
                iRecCnt += 1
            Next
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtChartRecord.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one root node for the style in udtStyle. When that style has saved layouts, it also
    ''' adds one child per layout name.
    ''' </summary>
    Private Sub SetSaveStyleTree(ByVal iGarmentType As Integer)
        Dim iCnt As Integer = 0

        ' Style nodes show the name in upper case, carry the garment type in Tag, and use it as
        ' the image index.
        RootNode = frmLayoutDetails.tvStyles.Nodes.Add(udtStyle.StyleName.ToUpper)
        RootNode.Tag = iGarmentType
        RootNode.ImageIndex = iGarmentType
        RootNode.SelectedImageIndex = iGarmentType

        'now add all the details.
        If udtStyle.LayoutSaved Then
            ' Refills giNumLayouts and gsLayoutsSaved for the style just set in udtStyle, so the
            ' child loop below runs over that style's layouts only.
            Call FillLayoutsTree(iGarmentType)
            For iCnt = 0 To giNumLayouts - 1
                Nodx = RootNode.Nodes.Add(gsLayoutsSaved(iCnt))
                ' Saved layouts under a style use image 9 in this tree.
                Nodx.ImageIndex = 9
                Nodx.SelectedImageIndex = 9
            Next iCnt
        End If

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub
    Friend Sub FillLayoutsTree(ByVal iGarmentType As Integer)
        'this procedure will fill the saved layouts array for the current style.
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtChartRecord As New DataTable
        Dim drChartRecord As DataRow
        Dim iRecCnt As Integer = 0

        Try
            ' Same query as GetLayoutRecordCount, but the garment type is passed in rather than
            ' read from giGarmentType.
            Dim sSQL As String = "SELECT * FROM Layouts WHERE StyleName = @StyleName AND GarmentType = " & iGarmentType
            Dim daList As New SqlCeDataAdapter(sSQL, cnSQL)
            daList.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            daList.Fill(dtChartRecord)
            ' giNumLayouts is set from the row count before the loop, and callers use it as the
            ' number of names. For example, 3 rows give indices 0 to 2.
            giNumLayouts = dtChartRecord.Rows.Count
            ' ReDim gives an upper bound of giNumLayouts, so the array has one slot more than
            ' there are rows, and that last slot stays empty.
            ReDim gsLayoutsSaved(giNumLayouts)
            'only populate the array with data if something is in it as we cannot add an empty string to a tree node
            If giNumLayouts > 0 Then
                For Each drChartRecord In dtChartRecord.Rows
                    drChartRecord = dtChartRecord.Rows(iRecCnt)
                    ' A null LayoutName leaves its slot unset, but iRecCnt still advances, so
                    ' later names keep their row positions.
                    If Not DBNull.Value.Equals(drChartRecord("LayoutName")) Then gsLayoutsSaved(iRecCnt) = CStr(drChartRecord("LayoutName"))
                    iRecCnt += 1
                Next
            End If
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtChartRecord.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    Friend Sub LoadStylesListBox()

        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtChartRecord As New DataTable
        Dim drChartRecord As DataRow
        Dim iRecCnt As Integer = 0
        Dim iGarment As Integer

        Try
            Dim sSQL As String = "SELECT * FROM StyleOptions ORDER BY StyleName"
            Dim daList As New SqlCeDataAdapter(sSQL, cnSQL)
            daList.Fill(dtChartRecord)
            frmStyleName.tvStyles.Nodes.Clear()
            For Each drChartRecord In dtChartRecord.Rows
                drChartRecord = dtChartRecord.Rows(iRecCnt)
                'only add styles of the current garment type, or all of them when none is set.
                If CInt(drChartRecord("GarmentType")) = giGarmentType Or giGarmentType = 0 Then
                    udtStyle.StyleName = CStr(drChartRecord("StyleName"))
                    iGarment = CInt(drChartRecord("GarmentType"))
                    udtStyle.LayoutSaved = CBool(drChartRecord("LayoutSaved"))
                    Call SetStyleTree(iGarment)
                End If
                iRecCnt += 1
            Next
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtChartRecord.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub

    Private Sub SetStyleTree(ByVal iGarmentType As Integer)
        Dim iCnt As Integer = 0

        ' Unlike in SetSaveStyleTree, the style name keeps its case here.
        RootNode = frmStyleName.tvStyles.Nodes.Add(udtStyle.StyleName)
        RootNode.Tag = iGarmentType
        RootNode.ImageIndex = iGarmentType
        RootNode.SelectedImageIndex = iGarmentType

        'now add all the details.
        If udtStyle.LayoutSaved Then
            Call FillLayoutsTree(iGarmentType)
            For iCnt = 0 To giNumLayouts - 1
                Nodx = RootNode.Nodes.Add(gsLayoutsSaved(iCnt))
                ' Layout children in this tree use image 11, and image 12 while selected.
                Nodx.ImageIndex = 11
                Nodx.SelectedImageIndex = 12
            Next iCnt
        End If

        RootNode.ExpandAll()
        RootNode.EnsureVisible()
    End Sub
    Friend Function CheckForLayoutRecord() As Boolean
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtLayout As New DataTable
        Dim drLayout As DataRow

        ' Stays False when there is no matching row or when the query fails.
        CheckForLayoutRecord = False

        Try
            'get the data into the dataset
            Dim sSQL As String = "SELECT * FROM Layouts WHERE LayoutName = @LayoutName"
            Dim daLayout As New SqlCeDataAdapter(sSQL, cnSQL)
            daLayout.SelectCommand.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            daLayout.Fill(dtLayout)

            'at this point we know that there is a record.
            If dtLayout.Rows.Count > 0 Then
                CheckForLayoutRecord = True
                ' Leaving the function here still runs the Finally block, so the table and
                ' connection are freed.
                Exit Function
            End If
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtLayout.Dispose()
            cnSQL.Dispose()
        End Try
    End Function

    Friend Sub SaveLayoutRecord()
        'this will create the record for the current user layout in the layout table
        Dim cnBLM As New SqlCeConnection(gsChartsData)
        Dim cmdBLM As New SqlCeCommand

        Try
            cmdBLM.Connection = cnBLM
            cnBLM.Open()
            'save the new record to the database
            Dim sSQL As String = "INSERT INTO Layouts(StyleName, GarmentType, LayoutName) VALUES (@StyleName, " & giGarmentType & ", @LayoutName)"
            cmdBLM.CommandText = sSQL
            cmdBLM.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmdBLM.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            cmdBLM.ExecuteNonQuery()
            'save the lengths and widths for the layout.
            Call UpdateLayoutRecord()
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            cnBLM.Close()
        End Try
    End Sub
    Friend Sub UpdateLayoutRecord()
        'this will save the current user layout information to its record in the layout table
        Dim cnBLM As New SqlCeConnection(gsChartsData)
        Dim cmdBLM As New SqlCeCommand

        Try
            cmdBLM.Connection = cnBLM
            cnBLM.Open()

            'save the layout details to the database.
            Dim sSQL As String = "UPDATE Layouts SET Length = " & udtLayout.FLength.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Width = " & udtLayout.FWidth.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", TopSelvage = " & udtLayout.TopSelvage.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", BottomSelvage = " & udtLayout.BottomSelvage.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", iSpreadType = " & udtLayout.SpreadType & ", sSpreadType = @sSpreadType, Fabric = @Fabric, Swatch = @Swatch WHERE LayoutName = @LayoutName"
            cmdBLM.CommandText = sSQL
            cmdBLM.Parameters.AddWithValue("@sSpreadType", If(udtLayout.sSpread, ""))
            cmdBLM.Parameters.AddWithValue("@Fabric", If(udtLayout.FabricDesc, ""))
            cmdBLM.Parameters.AddWithValue("@Swatch", If(udtLayout.Swatch, ""))
            cmdBLM.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            cmdBLM.ExecuteNonQuery()
            'is the layout image there?
            Dim sPath As String = gsSystemPath & "\Layouts\Images\" & udtLayout.LayoutName & ".png"
            If File.Exists(sPath) Then
                Call SaveImageToDB("LayoutImage", sPath)
            End If
            If udtLayout.Swatch <> "" Then
                ' No extension is added here, so Swatch is used as the full file name.
                sPath = gsSystemPath & "\Layouts\Images\" & udtLayout.Swatch
                If File.Exists(sPath) Then
                    Call SaveImageToDB("SwatchImage", sPath)
                End If
            End If
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            cnBLM.Close()
        End Try
    End Sub
    Friend Sub LoadLayoutRecord()
        'load the saved layout details into the layout structure
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtLayout As New DataTable
        Dim drLayout As DataRow

        Try
            'get the data into the dataset
            Dim sSQL As String = "SELECT * FROM Layouts WHERE LayoutName = @LayoutName"
            Dim daLayout As New SqlCeDataAdapter(sSQL, cnSQL)
            daLayout.SelectCommand.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            daLayout.Fill(dtLayout)

            'at this point we know that there is a record.
            If dtLayout.Rows.Count <> 0 Then
                'set the layout values to match the entry.
                drLayout = dtLayout.Rows(0)
                ' Only the first matching row is read. Any null column leaves the current
                ' udtLayout value as it was, so a value loaded earlier stays in place.
                If Not DBNull.Value.Equals(drLayout.Item("Length")) Then udtLayout.FLength = CDbl(drLayout.Item("Length"))
                If Not DBNull.Value.Equals(drLayout.Item("Width")) Then udtLayout.FWidth = CDbl(drLayout.Item("Width"))
                If Not DBNull.Value.Equals(drLayout.Item("TopSelvage")) Then udtLayout.TopSelvage = CDbl(drLayout.Item("TopSelvage"))
                If Not DBNull.Value.Equals(drLayout.Item("BottomSelvage")) Then udtLayout.BottomSelvage = CDbl(drLayout.Item("BottomSelvage"))
                If Not DBNull.Value.Equals(drLayout.Item("iSpreadType")) Then udtLayout.SpreadType = CInt(drLayout.Item("iSpreadType"))
                If Not DBNull.Value.Equals(drLayout.Item("sSpreadType")) Then udtLayout.sSpread = CStr(drLayout.Item("sSpreadType"))
                If Not DBNull.Value.Equals(drLayout.Item("Swatch")) Then udtLayout.Swatch = CStr(drLayout.Item("Swatch"))
                If Not DBNull.Value.Equals(drLayout.Item("Fabric")) Then udtLayout.FabricDesc = CStr(drLayout.Item("Fabric"))
                ' The swatch image is loaded only when the SwatchImage column holds data.
                If Not DBNull.Value.Equals(drLayout.Item("SwatchImage")) Then Call LoadImageFromDB()
            End If
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtLayout.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    Friend Sub LoadStyleRecord()
        'load whether a layout has been saved for the current style
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim dtStyle As New DataTable
        Dim drStyle As DataRow

        Try
            'get the data into the dataset
            Dim sSQL As String = "SELECT * FROM StyleOptions WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType
            Dim daStyle As New SqlCeDataAdapter(sSQL, cnSQL)
            daStyle.SelectCommand.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            daStyle.Fill(dtStyle)

            'at this point we know that there is a record.
            If dtStyle.Rows.Count <> 0 Then
                drStyle = dtStyle.Rows(0)
                ' When no style row matches, or its LayoutSaved is null, udtStyle.LayoutSaved
                ' keeps its previous value.
                If Not DBNull.Value.Equals(drStyle.Item("LayoutSaved")) Then udtStyle.LayoutSaved = CBool(drStyle.Item("LayoutSaved"))
            End If
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            dtStyle.Dispose()
            cnSQL.Dispose()
        End Try
    End Sub
    Friend Sub UpdateStyleRecord()
        'this will save whether a layout has been saved for the current style
        Dim cnBLM As New SqlCeConnection(gsChartsData)
        Dim cmdBLM As New SqlCeCommand

        Try
            cmdBLM.Connection = cnBLM
            cnBLM.Open()

            'save the flag to the database.
            Dim sSQL As String = "UPDATE StyleOptions SET LayoutSaved = '" & udtStyle.LayoutSaved & "' WHERE StyleName = @StyleName AND GarmentType = " & giGarmentType
            cmdBLM.CommandText = sSQL
            cmdBLM.Parameters.AddWithValue("@StyleName", If(udtStyle.StyleName, ""))
            cmdBLM.ExecuteNonQuery()
        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            cnBLM.Close()
        End Try
    End Sub
    Friend Sub DeleteLayoutRecord()
        Dim cnSQL As New SqlCeConnection(gsChartsData)
        Dim cmdSQL As New SqlCeCommand

        Try
            cmdSQL.Connection = cnSQL
            cnSQL.Open()

            'delete the layout record
            Dim sSQL As String = "DELETE FROM Layouts WHERE LayoutName = @LayoutName"
            cmdSQL.CommandText = sSQL
            cmdSQL.Parameters.AddWithValue("@LayoutName", If(udtLayout.LayoutName, ""))
            ' Every row with this layout name is removed, whatever its style or garment type.
            cmdSQL.ExecuteNonQuery()

        Catch ex As Exception
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)
        Finally
            cnSQL.Close()
        End Try
    End Sub
End Module
