' Stand-in for the QWhale editor: a sortable list with a binary search for the first match.
Namespace QWhale.Common

    Public Interface ISortList(Of T)
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(ByVal index As Integer) As T
        Function Add(ByVal value As T) As Integer
        Sub Sort(ByVal comparer As IComparer(Of T))
        Function FindFirst(ByVal value As T, ByRef index As Integer, ByVal comparer As IComparer(Of T)) As Boolean
    End Interface

    Public Class SortList(Of T)
        Implements ISortList(Of T)
        Private ReadOnly _items As New List(Of T)

        Public ReadOnly Property Count As Integer Implements ISortList(Of T).Count
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As T Implements ISortList(Of T).Item
            Get
                Return _items(index)
            End Get
        End Property

        Public Function Add(ByVal value As T) As Integer Implements ISortList(Of T).Add
            _items.Add(value)
            Return _items.Count - 1
        End Function

        Public Sub Sort(ByVal comparer As IComparer(Of T)) Implements ISortList(Of T).Sort
            _items.Sort(comparer)
        End Sub

        ''' <summary>
        ''' Binary search of a list sorted by comparer: index is set to the first item that is not
        ''' less than value (Count when there is none). True when that item compares equal.
        ''' </summary>
        Public Function FindFirst(ByVal value As T, ByRef index As Integer, ByVal comparer As IComparer(Of T)) As Boolean Implements ISortList(Of T).FindFirst
            Dim lo As Integer = 0
            Dim hi As Integer = _items.Count
            While lo < hi
                Dim mid As Integer = (lo + hi) \ 2
                If comparer.Compare(_items(mid), value) < 0 Then
                    lo = mid + 1
                Else
                    hi = mid
                End If
            End While
            index = lo
            Return lo < _items.Count AndAlso comparer.Compare(_items(lo), value) = 0
        End Function
    End Class

End Namespace
