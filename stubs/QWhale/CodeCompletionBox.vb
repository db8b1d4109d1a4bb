' Stand-in for the QWhale editor: the code completion popup list.
Imports QWhale.Syntax.CodeCompletion

Namespace QWhale.Syntax.Controls

    ''' <summary>The list of members shown at the caret; Sorted sorts it by name.</summary>
    Public Class CodeCompletionBox
        Inherits ListBox

        Private _images As ImageList

        Private Class Entry
            Public ReadOnly Member As IListMember
            Public ReadOnly Index As Integer
            Public Sub New(ByVal m As IListMember, ByVal i As Integer)
                Member = m
                Index = i
            End Sub
            Public Overrides Function ToString() As String
                Return Member.Name
            End Function
        End Class

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = 18
            IntegralHeight = False
            Size = New Size(260, 164)
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Friend Sub Fill(ByVal members As IListMembers, ByVal selIndex As Integer)
            _images = members.Images
            BeginUpdate()
            Items.Clear()
            For i As Integer = 0 To members.Count - 1
                Items.Add(New Entry(members(i), i))
            Next
            EndUpdate()
            Dim sel As Integer = 0
            For i As Integer = 0 To Items.Count - 1
                If CType(Items(i), Entry).Index = selIndex Then sel = i
            Next
            If Items.Count > 0 Then SelectedIndex = sel
        End Sub

        Friend ReadOnly Property SelectedMember As IListMember
            Get
                Dim en As Entry = TryCast(SelectedItem, Entry)
                Return If(en Is Nothing, Nothing, en.Member)
            End Get
        End Property

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            Dim m As IListMember = CType(Items(e.Index), Entry).Member
            Dim x As Integer = e.Bounds.Left + 2
            If _images IsNot Nothing AndAlso m.ImageIndex >= 0 AndAlso m.ImageIndex < _images.Images.Count Then
                e.Graphics.DrawImage(_images.Images(m.ImageIndex), x, e.Bounds.Top + (e.Bounds.Height - 16) \ 2, 16, 16)
            End If
            x += 20
            Dim fore As Color = If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, ForeColor)
            TextRenderer.DrawText(e.Graphics, m.Name, Font, New Rectangle(x, e.Bounds.Top, e.Bounds.Width - x, e.Bounds.Height), fore,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoPrefix)
        End Sub
    End Class

End Namespace
