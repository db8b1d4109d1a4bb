' Stand-in for the QWhale editor: the text source shared by an editor and its split view
' (text, lines, undo/redo, bookmarks, outline ranges, syntax error marks).
Imports QWhale.Common

Namespace QWhale.Editor.TextSource

    <Flags()> Public Enum IndentOptions
        None = 0
        AutoIndent = 1
    End Enum

    Public Enum BracesOptions
        None = 0
        Highlight = 1
    End Enum

    <Flags()> Public Enum SourceState
        Parsing = 1
    End Enum

    Public Interface IUndo
        Sub Undo()
        Sub Redo()
        Function CanUndo() As Boolean
        Function CanRedo() As Boolean
    End Interface

    Public Interface ITextErrors
        Sub HighlightSyntaxErrors()
    End Interface

    Public Interface IBookMark
        Property Position As Point
        Property Index As Integer
    End Interface

    Public Class BookMark
        Implements IBookMark
        Public Sub New(ByVal position As Point, ByVal index As Integer)
            Me.Position = position
            Me.Index = index
        End Sub
        Public Property Position As Point Implements IBookMark.Position
        Public Property Index As Integer Implements IBookMark.Index
    End Class

    ''' <summary>The bookmarks of a text, one a line at most, kept in line order.</summary>
    Public Class BookMarks
        Implements IEnumerable(Of IBookMark)
        Private ReadOnly _source As EditSource
        Friend ReadOnly Items As New List(Of IBookMark)

        Friend Sub New(ByVal source As EditSource)
            _source = source
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Friend Function FindLine(ByVal line As Integer) As IBookMark
            Return Items.FirstOrDefault(Function(b) b.Position.Y = line)
        End Function

        Public Sub SetBookMark(ByVal position As Point, ByVal index As Integer)
            Dim bm As IBookMark = FindLine(position.Y)
            If bm IsNot Nothing Then Items.Remove(bm)
            Items.Add(New BookMark(position, index))
            Items.Sort(Function(a, b) a.Position.Y.CompareTo(b.Position.Y))
            _source.OnMarksChanged()
        End Sub

        Public Sub ToggleBookMark(ByVal position As Point, ByVal index As Integer)
            Dim bm As IBookMark = FindLine(position.Y)
            If bm IsNot Nothing Then
                Items.Remove(bm)
                _source.OnMarksChanged()
            Else
                SetBookMark(position, index)
            End If
        End Sub

        Public Sub ClearAllBookMarks()
            Items.Clear()
            _source.OnMarksChanged()
        End Sub

        ''' <summary>Moves the caret to the next bookmarked line, wrapping to the first.</summary>
        Public Sub GotoNextBookMark()
            If Items.Count = 0 Then Return
            Dim edit As SyntaxEdit = _source.ActiveEdit
            Dim line As Integer = edit.Position.Y
            Dim bm As IBookMark = Items.FirstOrDefault(Function(b) b.Position.Y > line)
            If bm Is Nothing Then bm = Items(0)
            edit.Position = bm.Position
        End Sub

        ''' <summary>Moves the caret to the previous bookmarked line, wrapping to the last.</summary>
        Public Sub GotoPrevBookMark()
            If Items.Count = 0 Then Return
            Dim edit As SyntaxEdit = _source.ActiveEdit
            Dim line As Integer = edit.Position.Y
            Dim bm As IBookMark = Items.LastOrDefault(Function(b) b.Position.Y < line)
            If bm Is Nothing Then bm = Items(Items.Count - 1)
            edit.Position = bm.Position
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of IBookMark) Implements IEnumerable(Of IBookMark).GetEnumerator
            Return New List(Of IBookMark)(Items).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>An outlining range: whole text from StartPoint to EndPoint, shown as Text when collapsed.</summary>
    Public Class OutlineRange
        Inherits Range
        Public Sub New(ByVal startPoint As Point, ByVal endPoint As Point, ByVal level As Integer, ByVal text As String)
            MyBase.New(startPoint, endPoint)
            Me.Level = level
            Me.Text = text
        End Sub
        Public Property Level As Integer
        Public Property Text As String
        Public Property Collapsed As Boolean
    End Class

    Public Interface ICollapsable
        Function GetOutlineRanges(ByVal ranges As IList(Of IRange), ByVal position As Point) As Integer
        Function GetOutlineRange(ByVal position As Point) As IRange
        Sub ToggleOutlining(ByVal ranges As IList(Of IRange), ByVal range As IRange)
        Sub FullCollapse()
        Sub FullExpand()
    End Interface

    ''' <summary>
    ''' The text of an editor. Line breaks are held as a single "\n", so absolute positions count
    ''' one character for each line break, the same as Text.
    ''' </summary>
    Public Class EditSource
        Implements IUndo, ITextErrors

        Private _text As String = String.Empty
        Private _lineStarts As List(Of Integer)
        Private _updateCount As Integer
        Private _dirty As Boolean
        Private _dirtyOrigin As SyntaxEdit
        Private _undoPushedInUpdate As Boolean
        Private ReadOnly _undo As New List(Of String)
        Private ReadOnly _redo As New List(Of String)
        Private _lastTyping As DateTime = DateTime.MinValue
        Private ReadOnly _bookMarks As BookMarks
        Friend ReadOnly Owner As SyntaxEdit
        Friend ActiveEdit As SyntaxEdit
        Friend ReadOnly OutlineRanges As New List(Of OutlineRange)
        Friend ReadOnly ErrorRanges As New List(Of IRange)

        Friend Event Changed(ByVal origin As SyntaxEdit)
        Friend Event UpdateEnded()
        Friend Event MarksChanged()
        Friend Event ErrorsChanged()

        Friend Sub New(ByVal owner As SyntaxEdit)
            Me.Owner = owner
            ActiveEdit = owner
            _bookMarks = New BookMarks(Me)
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                SetAll(value, True)
            End Set
        End Property

        Public ReadOnly Property BookMarks As BookMarks
            Get
                Return _bookMarks
            End Get
        End Property

        Public Sub BeginUpdate()
            _updateCount += 1
        End Sub

        Public Sub EndUpdate()
            If _updateCount = 0 Then Return
            _updateCount -= 1
            If _updateCount = 0 Then
                _undoPushedInUpdate = False
                If _dirty Then
                    _dirty = False
                    RaiseEvent Changed(_dirtyOrigin)
                End If
                RaiseEvent UpdateEnded()
            End If
        End Sub

        Friend ReadOnly Property Updating As Boolean
            Get
                Return _updateCount > 0
            End Get
        End Property

        Friend Shared Function Normalize(ByVal s As String) As String
            If s Is Nothing Then Return String.Empty
            Return s.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        End Function

        Private ReadOnly Property LineStarts As List(Of Integer)
            Get
                If _lineStarts Is Nothing Then
                    _lineStarts = New List(Of Integer) From {0}
                    Dim i As Integer = _text.IndexOf(vbLf)
                    While i >= 0
                        _lineStarts.Add(i + 1)
                        i = _text.IndexOf(vbLf, i + 1)
                    End While
                End If
                Return _lineStarts
            End Get
        End Property

        Friend ReadOnly Property LineCount As Integer
            Get
                Return LineStarts.Count
            End Get
        End Property

        Friend Function LineStart(ByVal line As Integer) As Integer
            line = Math.Max(0, Math.Min(line, LineCount - 1))
            Return LineStarts(line)
        End Function

        Friend Function LineLength(ByVal line As Integer) As Integer
            line = Math.Max(0, Math.Min(line, LineCount - 1))
            If line = LineCount - 1 Then Return _text.Length - LineStarts(line)
            Return LineStarts(line + 1) - 1 - LineStarts(line)
        End Function

        Friend Function GetLine(ByVal line As Integer) As String
            If line < 0 OrElse line >= LineCount Then Throw New ArgumentOutOfRangeException("line")
            Return _text.Substring(LineStarts(line), LineLength(line))
        End Function

        Friend Sub SetLine(ByVal line As Integer, ByVal value As String, ByVal origin As SyntaxEdit)
            If line < 0 OrElse line >= LineCount Then Throw New ArgumentOutOfRangeException("line")
            Replace(LineStarts(line), LineLength(line), value, origin, False)
        End Sub

        Public Function TextPointToAbsolutePosition(ByVal position As Point) As Integer
            If position.Y >= LineCount Then Return _text.Length
            Return LineStart(position.Y) + Math.Max(0, Math.Min(position.X, LineLength(position.Y)))
        End Function

        Public Function AbsolutePositionToTextPoint(ByVal position As Integer) As Point
            position = Math.Max(0, Math.Min(position, _text.Length))
            Dim idx As Integer = LineStarts.BinarySearch(position)
            If idx < 0 Then idx = (Not idx) - 1
            Return New Point(position - LineStarts(idx), idx)
        End Function

        ''' <summary>Replaces length characters at start with text: the one way the text changes.</summary>
        Friend Sub Replace(ByVal start As Integer, ByVal length As Integer, ByVal text As String, ByVal origin As SyntaxEdit, ByVal typing As Boolean)
            text = Normalize(text)
            start = Math.Max(0, Math.Min(start, _text.Length))
            length = Math.Max(0, Math.Min(length, _text.Length - start))
            If length = 0 AndAlso text.Length = 0 Then Return
            Dim removed As String = _text.Substring(start, length)
            If removed = text Then Return
            PushUndo(typing AndAlso length + text.Length = 1 AndAlso text <> vbLf)
            _redo.Clear()
            Dim firstLine As Integer = AbsolutePositionToTextPoint(start).Y
            _text = _text.Substring(0, start) & text & _text.Substring(start + length)
            _lineStarts = Nothing
            ShiftMarks(firstLine, CountBreaks(removed), CountBreaks(text))
            NotifyChanged(origin)
        End Sub

        Friend Sub SetAll(ByVal text As String, ByVal resetUndo As Boolean)
            _text = Normalize(text)
            _lineStarts = Nothing
            If resetUndo Then
                _undo.Clear()
                _redo.Clear()
            End If
            NotifyChanged(Owner)
        End Sub

        ''' <summary>A change typed in a view: the view's text is compared with this one and the difference applied.</summary>
        Friend Sub SetFromView(ByVal viewText As String, ByVal origin As SyntaxEdit)
            Dim start As Integer, oldLen As Integer, newLen As Integer
            Diff(_text, viewText, start, oldLen, newLen)
            Replace(start, oldLen, viewText.Substring(start, newLen), origin, True)
        End Sub

        ''' <summary>Common prefix and suffix of two texts: the changed part is a(start, aLen) and b(start, bLen).</summary>
        Friend Shared Sub Diff(ByVal a As String, ByVal b As String, ByRef start As Integer, ByRef aLen As Integer, ByRef bLen As Integer)
            Dim p As Integer = 0
            Dim n As Integer = Math.Min(a.Length, b.Length)
            While p < n AndAlso a(p) = b(p)
                p += 1
            End While
            Dim s As Integer = 0
            While s < n - p AndAlso a(a.Length - 1 - s) = b(b.Length - 1 - s)
                s += 1
            End While
            start = p
            aLen = a.Length - p - s
            bLen = b.Length - p - s
        End Sub

        Private Shared Function CountBreaks(ByVal s As String) As Integer
            Return s.Count(Function(c) c = vbLf(0))
        End Function

        ''' <summary>Bookmarks below a change follow their lines; those on removed lines move to the change.</summary>
        Private Sub ShiftMarks(ByVal firstLine As Integer, ByVal removedBreaks As Integer, ByVal addedBreaks As Integer)
            If removedBreaks = 0 AndAlso addedBreaks = 0 Then Return
            Dim moved As Boolean = False
            For Each bm As IBookMark In _bookMarks.Items.ToList
                Dim y As Integer = bm.Position.Y
                If y > firstLine Then
                    If y <= firstLine + removedBreaks Then
                        _bookMarks.Items.Remove(bm)
                    Else
                        bm.Position = New Point(bm.Position.X, y + addedBreaks - removedBreaks)
                    End If
                    moved = True
                End If
            Next
            If moved Then OnMarksChanged()
        End Sub

        Private Sub PushUndo(ByVal typing As Boolean)
            If _updateCount > 0 Then
                If _undoPushedInUpdate Then Return
                _undoPushedInUpdate = True
            ElseIf typing AndAlso (DateTime.Now - _lastTyping).TotalMilliseconds < 1500 AndAlso _undo.Count > 0 Then
                _lastTyping = DateTime.Now
                Return
            End If
            _lastTyping = If(typing, DateTime.Now, DateTime.MinValue)
            _undo.Add(_text)
            If _undo.Count > 500 Then _undo.RemoveAt(0)
        End Sub

        Private Sub NotifyChanged(ByVal origin As SyntaxEdit)
            If _updateCount > 0 Then
                _dirty = True
                _dirtyOrigin = origin
            Else
                RaiseEvent Changed(origin)
            End If
        End Sub

        Friend Sub OnMarksChanged()
            RaiseEvent MarksChanged()
        End Sub

        Private Sub Restore(ByVal from As List(Of String), ByVal [to] As List(Of String))
            If from.Count = 0 Then Return
            Dim target As String = from(from.Count - 1)
            from.RemoveAt(from.Count - 1)
            [to].Add(_text)
            Dim start As Integer, oldLen As Integer, newLen As Integer
            Diff(_text, target, start, oldLen, newLen)
            Dim firstLine As Integer = AbsolutePositionToTextPoint(start).Y
            Dim removed As String = _text.Substring(start, oldLen)
            _text = target
            _lineStarts = Nothing
            _lastTyping = DateTime.MinValue
            ShiftMarks(firstLine, CountBreaks(removed), CountBreaks(target.Substring(start, newLen)))
            NotifyChanged(ActiveEdit)
            ActiveEdit.SetSelection(start + newLen, 0)
        End Sub

        Public Sub Undo() Implements IUndo.Undo
            If ActiveEdit.ReadOnly Then Return
            Restore(_undo, _redo)
        End Sub

        Public Sub Redo() Implements IUndo.Redo
            If ActiveEdit.ReadOnly Then Return
            Restore(_redo, _undo)
        End Sub

        Public Function CanUndo() As Boolean Implements IUndo.CanUndo
            Return _undo.Count > 0 AndAlso Not ActiveEdit.ReadOnly
        End Function

        Public Function CanRedo() As Boolean Implements IUndo.CanRedo
            Return _redo.Count > 0 AndAlso Not ActiveEdit.ReadOnly
        End Function

        ''' <summary>Marks on screen the error ranges of the editor's parser's syntax tree.</summary>
        Public Sub HighlightSyntaxErrors() Implements ITextErrors.HighlightSyntaxErrors
            ErrorRanges.Clear()
            Dim parser As QWhale.Syntax.Parser = TryCast(Owner.Lexer, QWhale.Syntax.Parser)
            If parser IsNot Nothing Then
                For Each err As QWhale.Syntax.SyntaxError In parser.SyntaxTree.Root.Errors
                    ErrorRanges.Add(New Range(err.Range.StartPoint, err.Range.EndPoint))
                Next
            End If
            RaiseEvent ErrorsChanged()
        End Sub
    End Class

End Namespace
