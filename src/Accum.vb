''' <summary>
''' An accum found in a script: its name as matched (e.g. "globalaccum 3" or "accum 1"), the
''' 1-based lines it is on, and whether it is global or local to a class. Lists show it by name.
''' </summary>
Public Class Accum
    Public Enum AccumType
        [Global]
        Local
    End Enum

    Public Name As String
    Public Lines As New List(Of Integer)
    Public Type As AccumType

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
