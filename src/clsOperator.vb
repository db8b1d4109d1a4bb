''' <summary>
''' Holds an operator's name, description and two parameter lists, PreParameters and PostParameters.
''' The first two constructors give both lists new empty instances and leave UseAccumPreString as
''' Nothing. The full constructor stores the given lists as passed and sets UseAccumPreString, which
''' is "(global)accum " when omitted.
''' </summary>
Public Class clsOperator
    Public Name As String
    Public Description As String
    Public PreParameters As List(Of clsParameter)
    Public PostParameters As List(Of clsParameter)

    Public UseAccumPreString As String

    Public Sub New()
        Name = String.Empty
        Description = String.Empty
        PreParameters = New List(Of clsParameter)
        PostParameters = New List(Of clsParameter)
    End Sub

    Public Sub New(ByVal name As String, ByVal descr As String)
        Me.Name = name
        Me.Description = descr
        PreParameters = New List(Of clsParameter)
        PostParameters = New List(Of clsParameter)
    End Sub

    Public Sub New(ByVal name As String, ByVal descr As String, ByVal pre As List(Of clsParameter), ByVal post As List(Of clsParameter), Optional ByVal useAccumString As String = "(global)accum ")
        Me.Name = name
        Me.Description = descr
        Me.PreParameters = pre
        Me.PostParameters = post

        UseAccumPreString = useAccumString
    End Sub

End Class
