''' <summary>
''' Describes one parameter by name and description, with Opt marking it optional; Opt reads and
''' writes the private _Optional field, and the constructor leaves it False unless told otherwise.
''' </summary>
Public Class clsParameter
    Private _Optional As Boolean

    Public Property Name As String
    Public Property Description As String
    Public Property Opt As Boolean
        Get
            Return _Optional
        End Get
        Set(ByVal value As Boolean)
            _Optional = value
        End Set
    End Property

    Public Sub New(ByVal name As String, ByVal descr As String, Optional ByVal opt As Boolean = False)
        Me.Name = name
        Me.Description = descr
        Me.Opt = opt
    End Sub
End Class
