' Stand-in for the QWhale editor: code completion types (list members and hints).
Namespace QWhale.Syntax.CodeCompletion

    Public Enum CodeCompletionType
        None
        ListMembers
        ParameterInfo
        QuickInfo
        CompleteWord
    End Enum

    Public Interface ICodeCompletionProvider
    End Interface

    Public Interface IListMember
        Property Name As String
        Property Description As String
        Property ImageIndex As Integer
    End Interface

    Public Interface IListMembers
        Inherits ICodeCompletionProvider
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(ByVal index As Integer) As IListMember
        Function AddMember() As IListMember
        Property Images As ImageList
    End Interface

    Friend Class ListMember
        Implements IListMember
        Public Property Name As String Implements IListMember.Name
        Public Property Description As String Implements IListMember.Description
        Public Property ImageIndex As Integer = -1 Implements IListMember.ImageIndex
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class ListMembers
        Implements IListMembers
        Private ReadOnly _items As New List(Of IListMember)
        Public ReadOnly Property Count As Integer Implements IListMembers.Count
            Get
                Return _items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As IListMember Implements IListMembers.Item
            Get
                Return _items(index)
            End Get
        End Property
        Public Function AddMember() As IListMember Implements IListMembers.AddMember
            Dim m As New ListMember
            _items.Add(m)
            Return m
        End Function
        Public Property Images As ImageList Implements IListMembers.Images
    End Class

    Public Class CodeCompletionHint
        Implements ICodeCompletionProvider
        Public Property Text As String
    End Class

    Public Class CodeCompletionArgs
        Inherits EventArgs
        Public Property CompletionType As CodeCompletionType
        Public Property Provider As ICodeCompletionProvider
        Public Property NeedShow As Boolean
        Public Property SelIndex As Integer = -1
    End Class

    Public Delegate Sub CodeCompletionEvent(ByVal sender As Object, ByVal e As CodeCompletionArgs)

End Namespace
