Option Explicit On

Imports System.Data.SqlServerCe
Imports System.Reflection

''' <summary>
''' Moves a whole settings structure (udtStyle, udtStyleText, udtSetting, udtDefault, udtMeas …)
''' between one row of a table in the charts database and its fields: each field is stored in the
''' column of the same name (colours as their ARGB value). Columns the table lacks are skipped on
''' reading; values are always passed as parameters.
''' </summary>
Module modRecordsDB

    ''' <summary>
    ''' The fields of a structure that have a column: numbers, strings, Booleans, dates and colours.
    ''' </summary>
    Private Function StoredFields(ByVal t As Type, ByVal sSkip() As String) As List(Of FieldInfo)
        Dim lst As New List(Of FieldInfo)
        For Each f As FieldInfo In t.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If sSkip IsNot Nothing AndAlso Array.IndexOf(sSkip, f.Name) >= 0 Then Continue For
            Dim ft As Type = f.FieldType
            If ft.IsPrimitive OrElse ft Is GetType(String) OrElse ft Is GetType(Decimal) OrElse ft Is GetType(Date) OrElse ft Is GetType(Color) Then
                lst.Add(f)
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Column name/value pairs for every stored field of udt, plus the key columns given.
    ''' </summary>
    Friend Function RecordValues(ByVal udt As Object, ByVal sSkip() As String) As Dictionary(Of String, Object)
        Dim oValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each f As FieldInfo In StoredFields(udt.GetType(), sSkip)
            Dim v As Object = f.GetValue(udt)
            If TypeOf v Is Color Then v = CType(v, Color).ToArgb()
            oValues(f.Name) = If(v, If(f.FieldType Is GetType(String), CObj(""), DBNull.Value))
        Next
        Return oValues
    End Function

    ''' <summary>
    ''' Copies the columns of r into the fields of the same name of udt (Null and missing columns
    ''' leave the field as it is) and returns the filled structure.
    ''' </summary>
    Friend Function RecordToStructure(ByVal r As DataRow, ByVal udt As Object, ByVal sSkip() As String) As Object
        ' Held as ValueType: an Object variable would hand SetValue a copy of the boxed structure.
        Dim boxed As ValueType = CType(udt, ValueType)
        For Each f As FieldInfo In StoredFields(boxed.GetType(), sSkip)
            If Not r.Table.Columns.Contains(f.Name) Then Continue For
            Dim v As Object = r.Item(f.Name)
            If IsDBNull(v) Then Continue For
            If f.FieldType Is GetType(Color) Then
                f.SetValue(boxed, Color.FromArgb(CInt(v)))
            ElseIf f.FieldType Is GetType(Boolean) AndAlso TypeOf v Is String Then
                Dim b As Boolean
                If Not Boolean.TryParse(CStr(v), b) Then b = Val(v) <> 0
                f.SetValue(boxed, b)
            Else
                f.SetValue(boxed, Convert.ChangeType(v, f.FieldType, Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return boxed
    End Function

    ''' <summary>
    ''' The rows of a SELECT with its parameters.
    ''' </summary>
    Friend Function SelectRows(ByVal sConnection As String, ByVal sSQL As String, ByVal oParams As Dictionary(Of String, Object)) As DataTable
        Dim dt As New DataTable
        Using oCn As New SqlCeConnection(sConnection)
            Dim oDa As New SqlCeDataAdapter(sSQL, oCn)
            If oParams IsNot Nothing Then
                For Each kv In oParams
                    oDa.SelectCommand.Parameters.AddWithValue("@" & kv.Key, If(kv.Value, DBNull.Value))
                Next
            End If
            oDa.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE with its parameters.
    ''' </summary>
    Friend Sub ExecuteSQL(ByVal sConnection As String, ByVal sSQL As String, ByVal oParams As Dictionary(Of String, Object))
        Using oCn As New SqlCeConnection(sConnection)
            Dim oCmd As New SqlCeCommand(sSQL, oCn)
            If oParams IsNot Nothing Then
                For Each kv In oParams
                    oCmd.Parameters.AddWithValue("@" & kv.Key, If(kv.Value, DBNull.Value))
                Next
            End If
            oCn.Open()
            oCmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The names of the columns of a table (empty when the table does not exist).
    ''' </summary>
    Private Function TableColumns(ByVal sConnection As String, ByVal sTable As String) As HashSet(Of String)
        Dim cols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim dt As DataTable = SelectRows(sConnection, "SELECT * FROM " & sTable & " WHERE 1 = 0", Nothing)
        For Each c As DataColumn In dt.Columns
            cols.Add(c.ColumnName)
        Next
        Return cols
    End Function

    ''' <summary>
    ''' Inserts a row holding the values whose column the table has.
    ''' </summary>
    Friend Sub InsertRecord(ByVal sConnection As String, ByVal sTable As String, ByVal oValues As Dictionary(Of String, Object))
        Dim cols As HashSet(Of String) = TableColumns(sConnection, sTable)
        Dim oUse As New Dictionary(Of String, Object)
        For Each kv In oValues
            If cols.Contains(kv.Key) Then oUse(kv.Key) = kv.Value
        Next
        ExecuteSQL(sConnection, "INSERT INTO " & sTable & " (" & String.Join(", ", oUse.Keys) & ") VALUES (@" & String.Join(", @", oUse.Keys) & ")", oUse)
    End Sub

    ''' <summary>
    ''' Updates the rows matching the key values with the other values whose column the table has.
    ''' </summary>
    Friend Sub UpdateRecord(ByVal sConnection As String, ByVal sTable As String, ByVal oValues As Dictionary(Of String, Object), ByVal oKeys As Dictionary(Of String, Object))
        Dim cols As HashSet(Of String) = TableColumns(sConnection, sTable)
        Dim oUse As New Dictionary(Of String, Object)
        Dim sSet As New List(Of String)
        For Each kv In oValues
            If cols.Contains(kv.Key) AndAlso Not oKeys.ContainsKey(kv.Key) Then
                oUse(kv.Key) = kv.Value
                sSet.Add(kv.Key & " = @" & kv.Key)
            End If
        Next
        For Each kv In oKeys
            oUse(kv.Key) = kv.Value
        Next
        ExecuteSQL(sConnection, "UPDATE " & sTable & " SET " & String.Join(", ", sSet) & " WHERE " & KeyClause(oKeys), oUse)
    End Sub

    ''' <summary>
    ''' "A = @A AND B = @B" for the key columns.
    ''' </summary>
    Friend Function KeyClause(ByVal oKeys As Dictionary(Of String, Object)) As String
        Return String.Join(" AND ", oKeys.Keys.Select(Function(k) k & " = @" & k))
    End Function

    ''' <summary>
    ''' Name/value pairs from alternating arguments.
    ''' </summary>
    Friend Function Params(ByVal ParamArray oArgs() As Object) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To oArgs.Length - 2 Step 2
            d(CStr(oArgs(i))) = If(oArgs(i + 1), "")
        Next
        Return d
    End Function

End Module
