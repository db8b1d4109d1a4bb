Friend Class DiffData

    ''' <summary>
    ''' Number of elements (lines).
    ''' </summary>
    Friend Length As Integer

    ''' <summary>
    ''' Buffer of numbers that will be compared.
    ''' </summary>
    Friend data As Integer()

    ''' <summary>
    ''' Array of booleans that flag for modified
    ''' data.  This is the result of the diff.
    ''' This means deletedA in the first Data or
    ''' inserted in the second Data.
    ''' </summary>
    Friend modified As Boolean()

    ''' <summary>
    ''' Initialize the Diff-Data buffer.
    ''' </summary>
    ''' <param name="initData">reference to the buffer</param>
    Friend Sub New(ByVal initData() As Integer)
        ' Keeps the caller's array, not a copy; Nothing here throws on the next line.
        data = initData
        Length = initData.Length
        ' The bound is the upper index, so there are Length + 3 flags: 10 lines give indices 0 to
        ' 12.
        modified = New Boolean(Length + 2) {}
    End Sub
End Class
