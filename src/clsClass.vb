''' <summary>
''' Holds a named block of text with its start and end line numbers and a list of clsClassEvent
''' entries, each a named text span with its own line range and a Comments string; ToString on both
''' returns the name.
''' </summary>
Public Class clsClass
    Public Name As String
    Public Text As String
    Public StartLine As Integer
    Public EndLine As Integer
    Public Events As List(Of clsClassEvent)

    Public Sub New()
        Events = New List(Of clsClassEvent)
    End Sub

    Public Sub New(ByVal name As String, ByVal start As Integer, ByVal [end] As Integer, ByVal txt As String, ByVal events As List(Of clsClassEvent))
        Me.Name = name
        Me.StartLine = start
        Me.EndLine = [end]
        Me.Text = txt
        Me.Events = events
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' The hash mixes name, text and both line numbers but ignores Events; &amp; treats a Nothing
    ''' name or text as an empty string, so objects from the parameterless constructor still hash.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return (Me.Name & Me.Text & CStr(Me.StartLine) & CStr(Me.EndLine)).GetHashCode
    End Function

End Class

Public Class clsClassEvent
    Public Name As String
    Public Text As String
    ''' <summary>
    ''' Neither constructor sets Comments, so it stays Nothing until assigned.
    ''' </summary>
    Public Comments As String
    Public StartLine As Integer
    Public EndLine As Integer

    Public Sub New()

    End Sub

    Public Sub New(ByVal name As String, ByVal start As Integer, ByVal [end] As Integer, ByVal txt As String)
        Me.Name = name
        Me.StartLine = start
        Me.EndLine = [end]
        Me.Text = txt
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
