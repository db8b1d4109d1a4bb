Public Class frmAddComment

    ''' <summary>
    ''' The text the user wrote as a script comment: each of its lines behind "// ", each line
    ''' ending in a line break, so the text after the caret stays on its own line.
    ''' </summary>
    Public ReadOnly Property Comment() As String
        Get
            Dim result As String = String.Empty
            For Each ln As String In txtComment.Lines
                result &= "// " & ln & vbCrLf
            Next
            Return result
        End Get
    End Property

End Class
