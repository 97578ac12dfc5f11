''' <summary>
''' Orders a ListView's items by the text of one column (SortColumn), ascending or descending
''' (Order); with SortOrder.None the items keep their order.
''' </summary>
Public Class ClsListviewColumnSorter
    Implements IComparer

    Private ColumnToSort As Integer = 0
    Private OrderOfSort As SortOrder = SortOrder.None
    Private ObjectCompare As New CaseInsensitiveComparer()

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim compareResult As Integer = ObjectCompare.Compare(CType(x, ListViewItem).SubItems(ColumnToSort).Text, CType(y, ListViewItem).SubItems(ColumnToSort).Text)
        If OrderOfSort = SortOrder.Ascending Then
            Return compareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            Return -compareResult
        End If
        Return 0
    End Function

    Public Property SortColumn() As Integer
        Get
            Return ColumnToSort
        End Get
        Set(ByVal value As Integer)
            ColumnToSort = value
        End Set
    End Property

    Public Property Order() As SortOrder
        Get
            Return OrderOfSort
        End Get
        Set(ByVal value As SortOrder)
            OrderOfSort = value
        End Set
    End Property
End Class
