Imports System.Globalization

''' <summary>
''' Sorts a ListView by one column. The column is compared as text, number or date, as
''' DetectColumnType finds it; InvertSortOrder flips the direction on each call (the first call sorts
''' ascending).
''' </summary>
Friend Class ListViewItemSorterClass
    Implements IComparer

    Friend Enum SortColumnType
        Text = 0
        Number = 1
        DateTime = 2
    End Enum

    Private bDescending As Boolean = True
    Private oCulture As CultureInfo = CultureInfo.CurrentCulture

    Friend Property Column As Integer
    Friend Property ColumnType As SortColumnType
    Friend Property CompareMethod As CompareMethod = CompareMethod.Binary
    ''' <summary>
    ''' When True, text is compared only over the length of the shorter cell, so "Coat" and
    ''' "Coat2" compare equal.
    ''' </summary>
    Friend Property CompareFromLeftToDiff As Boolean

    ''' <summary>
    ''' The culture used to read numbers and dates; "iv" is the invariant culture.
    ''' </summary>
    Friend Property CultureInfoName As String
        Get
            Return oCulture.Name
        End Get
        Set(value As String)
            oCulture = If(value = "iv", CultureInfo.InvariantCulture, CultureInfo.GetCultureInfo(value))
        End Set
    End Property

    Friend Sub InvertSortOrder()
        bDescending = Not bDescending
    End Sub

    ''' <summary>
    ''' A column whose every non-empty cell reads as a number is numeric; else if every one reads as a
    ''' date it is a date column; anything else is text.
    ''' </summary>
    Friend Function DetectColumnType(ByVal lv As ListView, ByVal iColumn As Integer) As SortColumnType
        Dim bNumber As Boolean = True, bDate As Boolean = True
        Dim dNum As Double, dtDate As Date
        For Each oItem As ListViewItem In lv.Items
            Dim sText As String = CellText(oItem, iColumn)
            If sText = "" Then Continue For
            If Not Double.TryParse(sText, NumberStyles.Any, oCulture, dNum) Then bNumber = False
            If Not Date.TryParse(sText, oCulture, DateTimeStyles.None, dtDate) AndAlso Not Date.TryParse(sText, dtDate) Then bDate = False
        Next
        If bNumber Then Return SortColumnType.Number
        If bDate Then Return SortColumnType.DateTime
        Return SortColumnType.Text
    End Function

    Private Function CellText(ByVal oItem As ListViewItem, ByVal iColumn As Integer) As String
        If iColumn < oItem.SubItems.Count Then Return oItem.SubItems(iColumn).Text
        Return ""
    End Function

    Friend Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = CellText(CType(x, ListViewItem), Column)
        Dim sY As String = CellText(CType(y, ListViewItem), Column)
        Dim iResult As Integer
        Select Case ColumnType
            Case SortColumnType.Number
                Dim dX, dY As Double
                Double.TryParse(sX, NumberStyles.Any, oCulture, dX)
                Double.TryParse(sY, NumberStyles.Any, oCulture, dY)
                iResult = dX.CompareTo(dY)
            Case SortColumnType.DateTime
                Dim dtX, dtY As Date
                If Not Date.TryParse(sX, oCulture, DateTimeStyles.None, dtX) Then Date.TryParse(sX, dtX)
                If Not Date.TryParse(sY, oCulture, DateTimeStyles.None, dtY) Then Date.TryParse(sY, dtY)
                iResult = dtX.CompareTo(dtY)
            Case Else
                If CompareFromLeftToDiff Then
                    Dim iLen As Integer = Math.Min(sX.Length, sY.Length)
                    sX = sX.Substring(0, iLen)
                    sY = sY.Substring(0, iLen)
                End If
                iResult = StrComp(sX, sY, CompareMethod)
        End Select
        If bDescending Then iResult = -iResult
        Return iResult
    End Function
End Class
