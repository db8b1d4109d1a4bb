''' <summary>
''' Holds an event's name, description and parameter list; the parameterless constructor starts with
''' empty strings and an empty list, while the other stores the given list reference as passed.
''' </summary>
Public Class clsEvent
    Public Property Name As String
    Public Property Description As String
    Public Property Parameters As List(Of clsParameter)

    Public Sub New()
        Name = String.Empty
        Description = String.Empty
        Parameters = New List(Of clsParameter)
    End Sub

    Public Sub New(ByVal name As String, ByVal descr As String, ByVal p As List(Of clsParameter))
        Me.Name = name
        Me.Description = descr
        Me.Parameters = p
    End Sub
End Class
