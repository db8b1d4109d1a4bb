''' <summary>
''' A ListView that sorts its items by the column the user clicks; a second click on the same
''' column reverses the order. Setting ListViewItemSorter to Nothing switches sorting off until
''' the next click, so items then stay in the order they are added.
''' </summary>
Public Class clsListView
    Inherits ListView

    Private sortColumn As Integer = -1
    Private sortOrder As SortOrder = SortOrder.Ascending

    Protected Overrides Sub OnColumnClick(ByVal e As ColumnClickEventArgs)
        If e.Column = sortColumn AndAlso ListViewItemSorter IsNot Nothing AndAlso sortOrder = SortOrder.Ascending Then
            sortOrder = SortOrder.Descending
        Else
            sortOrder = SortOrder.Ascending
        End If
        sortColumn = e.Column
        ' Setting the sorter sorts the items.
        ListViewItemSorter = New ItemComparer(sortColumn, sortOrder)
        MyBase.OnColumnClick(e)
    End Sub

    ''' <summary>
    ''' Compares two items by the text of one column: as numbers when both are numbers, as dates
    ''' when both are dates, else as text without regard to case. A missing subitem counts as "".
    ''' </summary>
    Private Class ItemComparer
        Implements IComparer

        Private column As Integer
        Private order As SortOrder

        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            Me.column = column
            Me.order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim s1 As String = CellText(DirectCast(x, ListViewItem))
            Dim s2 As String = CellText(DirectCast(y, ListViewItem))
            Dim n1, n2 As Double
            Dim d1, d2 As Date
            Dim result As Integer
            If Double.TryParse(s1, n1) AndAlso Double.TryParse(s2, n2) Then
                result = n1.CompareTo(n2)
            ElseIf Date.TryParse(s1, d1) AndAlso Date.TryParse(s2, d2) Then
                result = d1.CompareTo(d2)
            Else
                result = String.Compare(s1, s2, StringComparison.CurrentCultureIgnoreCase)
            End If
            If order = SortOrder.Descending Then result = -result
            Return result
        End Function

        Private Function CellText(ByVal item As ListViewItem) As String
            If column < item.SubItems.Count Then Return item.SubItems(column).Text
            Return String.Empty
        End Function
    End Class

End Class
