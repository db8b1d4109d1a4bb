' Stand-in for the QWhale editor: the parts of SyntaxEdit (selection, lines, outlining, gutter,
' braces, line separator, scrolling, key bindings).
Imports QWhale.Common
Imports QWhale.Editor.TextSource

Namespace QWhale.Editor

    ''' <summary>The selection of an editor; positions are absolute in Text.</summary>
    Public Class Selection
        Private ReadOnly _edit As SyntaxEdit

        Friend Sub New(ByVal edit As SyntaxEdit)
            _edit = edit
        End Sub

        Public Property SelectionStart As Integer
            Get
                Return _edit.SelStart
            End Get
            Set(ByVal value As Integer)
                _edit.SetSelection(value, 0)
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return _edit.SelLength
            End Get
            Set(ByVal value As Integer)
                _edit.SetSelection(_edit.SelStart, value)
            End Set
        End Property

        ''' <summary>The selected text; setting it replaces the selection.</summary>
        Public Property SelectedText As String
            Get
                Return _edit.Source.Text.Substring(_edit.SelStart, _edit.SelLength)
            End Get
            Set(ByVal value As String)
                _edit.ReplaceText(_edit.SelStart, _edit.SelLength, value)
            End Set
        End Property

        ''' <summary>Unselects, leaving the text as it is.</summary>
        Public Sub Clear()
            _edit.SetSelection(_edit.SelStart, 0)
        End Sub

        Public Sub SelectAll()
            _edit.SetSelection(0, _edit.Source.Text.Length)
        End Sub

        Public Function CanCopy() As Boolean
            Return _edit.SelLength > 0
        End Function

        Public Function CanCut() As Boolean
            Return _edit.SelLength > 0 AndAlso Not _edit.ReadOnly
        End Function

        Public Function CanPaste() As Boolean
            If _edit.ReadOnly Then Return False
            Try
                Return Clipboard.ContainsText()
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub Copy()
            If _edit.SelLength = 0 Then Return
            Clipboard.SetText(SelectedText.Replace(vbLf, Environment.NewLine))
        End Sub

        Public Sub Cut()
            If Not CanCut() Then Return
            Copy()
            _edit.ReplaceText(_edit.SelStart, _edit.SelLength, String.Empty)
        End Sub

        Public Sub Paste()
            If _edit.ReadOnly OrElse Not Clipboard.ContainsText() Then Return
            _edit.ReplaceText(_edit.SelStart, _edit.SelLength, Clipboard.GetText())
        End Sub

        ''' <summary>
        ''' Applies f to each line the selection touches (the caret's line when nothing is selected).
        ''' A selection ending at the start of a line leaves that line out.
        ''' </summary>
        Private Sub TransformLines(ByVal f As Func(Of String, String))
            If _edit.ReadOnly Then Return
            Dim src As EditSource = _edit.Source
            Dim selStart As Integer = _edit.SelStart
            Dim selLen As Integer = _edit.SelLength
            Dim l1 As Integer = src.AbsolutePositionToTextPoint(selStart).Y
            Dim pe As Point = src.AbsolutePositionToTextPoint(selStart + selLen)
            Dim l2 As Integer = pe.Y
            If l2 > l1 AndAlso pe.X = 0 Then l2 -= 1
            Dim lines As New List(Of String)
            For i As Integer = l1 To l2
                lines.Add(f(src.GetLine(i)))
            Next
            Dim a As Integer = src.LineStart(l1)
            Dim b As Integer = src.LineStart(l2) + src.LineLength(l2)
            Dim block As String = String.Join(vbLf, lines)
            If block = src.Text.Substring(a, b - a) Then Return
            If selLen > 0 Then
                _edit.ReplaceText(a, b - a, block, True)
                ' A selection that ended at the start of a line still does.
                If l2 < pe.Y Then _edit.SetSelection(a, block.Length + 1)
            Else
                Dim firstDelta As Integer = lines(0).Length - src.LineLength(l1)
                _edit.ReplaceText(a, b - a, block)
                _edit.SetSelection(Math.Max(a, selStart + firstDelta), 0)
            End If
        End Sub

        Private ReadOnly Property IndentText As String
            Get
                Return If(_edit.UseSpaces, "    ", ControlChars.Tab)
            End Get
        End Property

        Public Sub Indent()
            Dim ind As String = IndentText
            TransformLines(Function(ln) ind & ln)
        End Sub

        Public Sub UnIndent()
            TransformLines(Function(ln)
                               If ln.StartsWith(ControlChars.Tab) Then Return ln.Substring(1)
                               Dim n As Integer = 0
                               While n < 4 AndAlso n < ln.Length AndAlso ln(n) = " "c
                                   n += 1
                               End While
                               Return ln.Substring(n)
                           End Function)
        End Sub

        ''' <summary>Runs of four spaces in the lines' indentation become tabs.</summary>
        Public Sub Tabify()
            TransformLines(Function(ln)
                               Dim lead As String = _edit.LeadingWhiteSpace(ln)
                               Return lead.Replace("    ", ControlChars.Tab) & ln.Substring(lead.Length)
                           End Function)
        End Sub

        ''' <summary>Tabs in the lines' indentation become four spaces.</summary>
        Public Sub UnTabify()
            TransformLines(Function(ln)
                               Dim lead As String = _edit.LeadingWhiteSpace(ln)
                               Return lead.Replace(ControlChars.Tab, "    ") & ln.Substring(lead.Length)
                           End Function)
        End Sub

        Private ReadOnly Property LineComment As String
            Get
                Dim lx As QWhale.Syntax.Lexer.Lexer = TryCast(_edit.Lexer, QWhale.Syntax.Lexer.Lexer)
                If lx Is Nothing Then Return String.Empty
                Return lx.LineComment
            End Get
        End Property

        ''' <summary>Puts the lexer's line comment at the start of each selected line.</summary>
        Public Sub CommentSelection()
            Dim lc As String = LineComment
            If lc = String.Empty Then Return
            TransformLines(Function(ln) lc & ln)
        End Sub

        ''' <summary>Takes the lexer's line comment off the start of each selected line that has one.</summary>
        Public Sub UncommentSelection()
            Dim lc As String = LineComment
            If lc = String.Empty Then Return
            TransformLines(Function(ln)
                               Dim lead As String = _edit.LeadingWhiteSpace(ln)
                               If ln.Substring(lead.Length).StartsWith(lc) Then Return lead & ln.Substring(lead.Length + lc.Length)
                               Return ln
                           End Function)
        End Sub
    End Class

    ''' <summary>The lines of the text; setting a line replaces it.</summary>
    Public Class EditLines
        Private ReadOnly _edit As SyntaxEdit
        Friend Sub New(ByVal edit As SyntaxEdit)
            _edit = edit
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _edit.Source.LineCount
            End Get
        End Property
        Default Public Property Item(ByVal index As Integer) As String
            Get
                Return _edit.Source.GetLine(index)
            End Get
            Set(ByVal value As String)
                If _edit.ReadOnly Then Return
                _edit.Source.SetLine(index, value, _edit)
            End Set
        End Property
    End Class

    ''' <summary>The outlining ranges of the text and whether each is collapsed.</summary>
    Public Class Outlining
        Implements ICollapsable
        Private ReadOnly _edit As SyntaxEdit
        Private _allow As Boolean = True

        Friend Sub New(ByVal edit As SyntaxEdit)
            _edit = edit
        End Sub

        Public Property AllowOutlining As Boolean
            Get
                Return _allow
            End Get
            Set(ByVal value As Boolean)
                _allow = value
                _edit.RepaintGutter()
            End Set
        End Property

        Public Property UseRoundRect As Boolean

        Friend ReadOnly Property AllRanges As List(Of OutlineRange)
            Get
                Return _edit.Source.OutlineRanges
            End Get
        End Property

        ''' <summary>Keeps the given ranges; with preserveVisible a range that was collapsed stays so.</summary>
        Public Sub SetOutlineRanges(ByVal ranges As IList(Of IRange), ByVal preserveVisible As Boolean)
            Dim old As List(Of OutlineRange) = AllRanges.ToList
            AllRanges.Clear()
            For Each r As IRange In ranges
                Dim o As OutlineRange = TryCast(r, OutlineRange)
                If o Is Nothing Then o = New OutlineRange(r.StartPoint, r.EndPoint, 0, "...")
                If preserveVisible Then
                    o.Collapsed = old.Any(Function(x) x.Collapsed AndAlso x.StartPoint.Y = o.StartPoint.Y AndAlso x.Text = o.Text)
                End If
                AllRanges.Add(o)
            Next
            _edit.RepaintGutter()
        End Sub

        Private Shared Function Contains(ByVal r As IRange, ByVal p As Point) As Boolean
            Return p.Y >= r.StartPoint.Y AndAlso p.Y <= r.EndPoint.Y
        End Function

        ''' <summary>Adds to ranges every range holding position; returns how many there are.</summary>
        Public Function GetOutlineRanges(ByVal ranges As IList(Of IRange), ByVal position As Point) As Integer Implements ICollapsable.GetOutlineRanges
            Dim n As Integer = 0
            For Each r As OutlineRange In AllRanges
                If Contains(r, position) Then
                    ranges.Add(r)
                    n += 1
                End If
            Next
            Return n
        End Function

        ''' <summary>The innermost range holding position, or Nothing.</summary>
        Public Function GetOutlineRange(ByVal position As Point) As IRange Implements ICollapsable.GetOutlineRange
            Return AllRanges.Where(Function(r) Contains(r, position)).OrderByDescending(Function(r) r.Level).ThenByDescending(Function(r) r.StartPoint.Y).FirstOrDefault
        End Function

        ''' <summary>Collapses or expands range (or, when it is Nothing, each of ranges).</summary>
        Public Sub ToggleOutlining(ByVal ranges As IList(Of IRange), ByVal range As IRange) Implements ICollapsable.ToggleOutlining
            If Not _allow Then Return
            Dim targets As IEnumerable(Of IRange) = If(range IsNot Nothing, New IRange() {range}, If(ranges, New List(Of IRange)))
            For Each r As IRange In targets
                Dim o As OutlineRange = TryCast(r, OutlineRange)
                If o IsNot Nothing Then o.Collapsed = Not o.Collapsed
            Next
            _edit.RepaintGutter()
        End Sub

        Public Sub FullCollapse() Implements ICollapsable.FullCollapse
            If Not _allow Then Return
            For Each r As OutlineRange In AllRanges
                r.Collapsed = True
            Next
            _edit.RepaintGutter()
        End Sub

        Public Sub FullExpand() Implements ICollapsable.FullExpand
            For Each r As OutlineRange In AllRanges
                r.Collapsed = False
            Next
            _edit.RepaintGutter()
        End Sub
    End Class

    Public Class Gutter
        Private _options As GutterOptions
        Private _brushColor As Color = SystemColors.Control
        Friend Edit As SyntaxEdit
        Public Property Options As GutterOptions
            Get
                Return _options
            End Get
            Set(ByVal value As GutterOptions)
                _options = value
                If Edit IsNot Nothing Then Edit.RepaintGutter()
            End Set
        End Property
        Public Property BrushColor As Color
            Get
                Return _brushColor
            End Get
            Set(ByVal value As Color)
                _brushColor = value
                If Edit IsNot Nothing Then Edit.RepaintGutter()
            End Set
        End Property
    End Class

    Public Class Braces
        Public Property OpenBraces As Char() = New Char() {"("c, "["c, "{"c}
        Public Property ClosingBraces As Char() = New Char() {")"c, "]"c, "}"c}
        Public Property FontStyle As FontStyle
        Public Property BracesOptions As BracesOptions
        Public Property ForeColor As Color
        Public Property BackColor As Color
    End Class

    Public Class LineSeparator
        Public Property HighlightBackColor As Color
        Friend Property Options As SeparatorOptions
    End Class

    Public Class Scrolling
        Public Property Options As ScrollingOptions
    End Class

    ''' <summary>The editor's key bindings.</summary>
    Public Class KeyList
        Friend ReadOnly Bindings As New Dictionary(Of Keys, Action)

        Friend Sub New(ByVal edit As SyntaxEdit)
            Bindings(Keys.Control Or Keys.Z) = Sub() edit.Source.Undo()
            Bindings(Keys.Control Or Keys.Y) = Sub() edit.Source.Redo()
            Bindings(Keys.Control Or Keys.Shift Or Keys.Z) = Sub() edit.Source.Redo()
            Bindings(Keys.Control Or Keys.X) = Sub() edit.Selection.Cut()
            Bindings(Keys.Shift Or Keys.Delete) = Sub() edit.Selection.Cut()
            Bindings(Keys.Control Or Keys.C) = Sub() edit.Selection.Copy()
            Bindings(Keys.Control Or Keys.Insert) = Sub() edit.Selection.Copy()
            Bindings(Keys.Control Or Keys.V) = Sub() edit.Selection.Paste()
            Bindings(Keys.Shift Or Keys.Insert) = Sub() edit.Selection.Paste()
            Bindings(Keys.Control Or Keys.A) = Sub() edit.Selection.SelectAll()
            Bindings(Keys.Control Or Keys.Space) = Sub() edit.CompleteWord()
            Bindings(Keys.Control Or Keys.J) = Sub() edit.ListMembers()
            Bindings(Keys.Control Or Keys.Shift Or Keys.Space) = Sub() edit.ParameterInfo()
            Bindings(Keys.Control Or Keys.K) = Sub() edit.QuickInfo()
            Bindings(Keys.Control Or Keys.L) = Sub()
                                                   Dim y As Integer = edit.Position.Y
                                                   edit.Selection.SelectionStart = edit.Source.LineStart(y)
                                                   edit.Selection.SelectionLength = If(y < edit.Source.LineCount - 1, edit.Source.LineLength(y) + 1, edit.Source.LineLength(y))
                                                   edit.Selection.Cut()
                                               End Sub
            Bindings(Keys.Control Or Keys.M) = Sub() edit.Outlining.ToggleOutlining(Nothing, edit.Outlining.GetOutlineRange(edit.Position))
            Bindings(Keys.Control Or Keys.F) = Sub() edit.DisplaySearchDialog(edit.FindForm())
            Bindings(Keys.Control Or Keys.G) = Sub() edit.DisplayGotoLineDialog(edit.FindForm())
        End Sub

        ''' <summary>Removes the binding of keys (state: the key chord state, 0 for single keys).</summary>
        Public Sub Remove(ByVal keys As Keys, Optional ByVal state As Integer = 0)
            Bindings.Remove(keys)
        End Sub
    End Class

    ''' <summary>The strip left of the text: bookmarks, outlining boxes and line numbers.</summary>
    Friend Class GutterPanel
        Inherits Control
        Private ReadOnly _edit As SyntaxEdit
        Private Const MarkWidth As Integer = 14
        Private Const BoxWidth As Integer = 12

        Public Sub New(ByVal edit As SyntaxEdit)
            _edit = edit
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Cursor = Cursors.Arrow
        End Sub

        Private ReadOnly Property NumbersShown As Boolean
            Get
                Return (_edit.Gutter.Options And GutterOptions.PaintLineNumbers) <> 0
            End Get
        End Property

        Friend Sub UpdateWidth()
            Dim w As Integer = MarkWidth + BoxWidth + 2
            If NumbersShown Then
                Dim digits As Integer = Math.Max(3, _edit.Source.LineCount.ToString.Length)
                w += TextRenderer.MeasureText(New String("0"c, digits), _edit.Font).Width + 2
            End If
            If Width <> w Then Width = w
        End Sub

        Private ReadOnly Property View As RichTextBox
            Get
                Return _edit.View
            End Get
        End Property

        ''' <summary>The top of a line in the view, in pixels.</summary>
        Private Function LineY(ByVal line As Integer) As Integer
            Dim src As EditSource = _edit.Source
            Dim idx As Integer = src.LineStart(line)
            If idx < View.TextLength OrElse line = 0 Then Return View.GetPositionFromCharIndex(Math.Min(idx, Math.Max(0, View.TextLength - 1))).Y
            Return LineY(line - 1) + _edit.Font.Height
        End Function

        Private Function FirstVisibleLine() As Integer
            Return _edit.Source.AbsolutePositionToTextPoint(View.GetCharIndexFromPosition(New Point(1, 1))).Y
        End Function

        Private Function LineAt(ByVal y As Integer) As Integer
            Dim src As EditSource = _edit.Source
            Dim line As Integer = FirstVisibleLine()
            While line + 1 < src.LineCount AndAlso LineY(line + 1) <= y
                line += 1
            End While
            Return line
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using b As New SolidBrush(_edit.Gutter.BrushColor)
                g.FillRectangle(b, ClientRectangle)
            End Using
            g.DrawLine(SystemPens.ControlDark, Width - 1, 0, Width - 1, Height)
            If _edit.Source Is Nothing OrElse Not View.IsHandleCreated Then Return
            Dim src As EditSource = _edit.Source
            Dim lh As Integer = _edit.Font.Height
            Dim outlines As List(Of OutlineRange) = If(_edit.Outlining.AllowOutlining, src.OutlineRanges, New List(Of OutlineRange))
            Dim caretLine As Integer = _edit.Position.Y
            Dim line As Integer = FirstVisibleLine()
            While line < src.LineCount
                Dim y As Integer = LineY(line)
                If y > Height Then Exit While
                If src.BookMarks.FindLine(line) IsNot Nothing Then
                    Dim r As New Rectangle(2, y + Math.Max(0, (lh - 11) \ 2), 10, 11)
                    g.FillRectangle(Brushes.SteelBlue, r)
                    g.DrawRectangle(Pens.Navy, r)
                End If
                Dim o As OutlineRange = outlines.FirstOrDefault(Function(x) x.StartPoint.Y = line)
                If o IsNot Nothing Then
                    Dim bx As New Rectangle(MarkWidth + 1, y + Math.Max(0, (lh - 9) \ 2), 8, 8)
                    g.FillRectangle(Brushes.White, bx)
                    g.DrawRectangle(Pens.Gray, bx)
                    g.DrawLine(Pens.Black, bx.Left + 2, bx.Top + 4, bx.Right - 2, bx.Top + 4)
                    If o.Collapsed Then g.DrawLine(Pens.Black, bx.Left + 4, bx.Top + 2, bx.Left + 4, bx.Bottom - 2)
                ElseIf outlines.Any(Function(x) Not x.Collapsed AndAlso line > x.StartPoint.Y AndAlso line <= x.EndPoint.Y) Then
                    g.DrawLine(Pens.Gray, MarkWidth + 5, y, MarkWidth + 5, y + lh)
                End If
                If NumbersShown Then
                    Dim nr As New Rectangle(MarkWidth + BoxWidth, y, Width - MarkWidth - BoxWidth - 3, lh)
                    TextRenderer.DrawText(g, (line + 1).ToString, _edit.Font, nr, If(line = caretLine, Color.Black, Color.Teal),
                                          TextFormatFlags.Right Or TextFormatFlags.NoPadding)
                End If
                line += 1
            End While
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim line As Integer = LineAt(e.Y)
            If e.X >= MarkWidth AndAlso e.X < MarkWidth + BoxWidth AndAlso _edit.Outlining.AllowOutlining Then
                Dim o As OutlineRange = _edit.Source.OutlineRanges.FirstOrDefault(Function(x) x.StartPoint.Y = line)
                If o IsNot Nothing Then
                    _edit.Outlining.ToggleOutlining(Nothing, o)
                    Return
                End If
            End If
            _edit.Position = New Point(0, line)
            _edit.View.Focus()
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If e.X < MarkWidth OrElse e.X >= MarkWidth + BoxWidth Then _edit.OnGutterDoubleClick()
        End Sub
    End Class

End Namespace
