Option Explicit On

Imports System.Globalization

''' <summary>
''' Sorts a ListView by one column (frmOpen's file list). The column's values are compared as
''' numbers, dates or text, as DetectColumnType finds them; each InvertSortOrder flips between
''' ascending and descending.
''' </summary>
Friend Class ListViewItemSorterClass
    Implements IComparer

    Friend Enum SortColumnType
        Text = 0
        Number = 1
        DateTime = 2
    End Enum

    Private mCulture As CultureInfo = CultureInfo.InvariantCulture
    Private mOrder As SortOrder = SortOrder.None

    ''' <summary>The column compared.</summary>
    Friend Property Column As Integer
    ''' <summary>How the column's text is read.</summary>
    Friend Property ColumnType As SortColumnType
    ''' <summary>Binary or text (case-blind) comparison of text columns.</summary>
    Friend Property CompareMethod As CompareMethod = CompareMethod.Text
    ''' <summary>True: text is compared character by character up to the first difference, so a
    ''' shorter text that starts the longer one sorts as equal to it.</summary>
    Friend Property CompareFromLeftToDiff As Boolean

    ''' <summary>The culture used to read numbers and dates ("iv" = the invariant culture).</summary>
    Friend Property CultureInfoName As String
        Get
            Return mCulture.Name
        End Get
        Set(value As String)
            If value = "iv" OrElse value = String.Empty Then
                mCulture = CultureInfo.InvariantCulture
            Else
                mCulture = CultureInfo.GetCultureInfo(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Flips the order: the first call gives ascending.
    ''' </summary>
    Friend Sub InvertSortOrder()
        If mOrder = SortOrder.Ascending Then
            mOrder = SortOrder.Descending
        Else
            mOrder = SortOrder.Ascending
        End If
    End Sub

    ''' <summary>
    ''' Number when every non-empty cell of the column reads as a number, DateTime when every one
    ''' reads as a date, else Text.
    ''' </summary>
    Friend Function DetectColumnType(ByVal lvw As ListView, ByVal iColumn As Integer) As SortColumnType
        Dim bNumber As Boolean = True
        Dim bDate As Boolean = True
        Dim dValue As Double
        Dim dtValue As Date
        Dim sText As String

        For Each item As ListViewItem In lvw.Items
            sText = CellText(item, iColumn)
            If sText = String.Empty Then Continue For
            If Not Double.TryParse(sText, NumberStyles.Any, mCulture, dValue) Then bNumber = False
            If Not Date.TryParse(sText, mCulture, DateTimeStyles.None, dtValue) AndAlso Not Date.TryParse(sText, dtValue) Then bDate = False
        Next

        If bNumber Then Return SortColumnType.Number
        If bDate Then Return SortColumnType.DateTime
        Return SortColumnType.Text
    End Function

    Private Function CellText(ByVal item As ListViewItem, ByVal iColumn As Integer) As String
        If iColumn < item.SubItems.Count Then Return item.SubItems(iColumn).Text
        Return String.Empty
    End Function

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = CellText(CType(x, ListViewItem), Column)
        Dim sY As String = CellText(CType(y, ListViewItem), Column)
        Dim iResult As Integer
        Dim dX, dY As Double
        Dim dtX, dtY As Date

        Select Case ColumnType
            Case SortColumnType.Number
                Double.TryParse(sX, NumberStyles.Any, mCulture, dX)
                Double.TryParse(sY, NumberStyles.Any, mCulture, dY)
                iResult = dX.CompareTo(dY)
            Case SortColumnType.DateTime
                If Not Date.TryParse(sX, mCulture, DateTimeStyles.None, dtX) Then Date.TryParse(sX, dtX)
                If Not Date.TryParse(sY, mCulture, DateTimeStyles.None, dtY) Then Date.TryParse(sY, dtY)
                iResult = dtX.CompareTo(dtY)
            Case Else
                If CompareFromLeftToDiff Then
                    Dim iLen As Integer = Math.Min(sX.Length, sY.Length)
                    iResult = StrComp(sX.Substring(0, iLen), sY.Substring(0, iLen), CompareMethod)
                Else
                    iResult = StrComp(sX, sY, CompareMethod)
                End If
        End Select

        If mOrder = SortOrder.Descending Then iResult = -iResult
        Return iResult
    End Function

End Class
