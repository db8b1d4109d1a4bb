' Stand-in for the QWhale editor: SyntaxEdit, a script editor on a RichTextBox with a gutter,
' a shared text source, split view, outlining, bookmarks and code completion popups.
Imports System.ComponentModel
Imports QWhale.Common
Imports QWhale.Editor.TextSource
Imports QWhale.Syntax.CodeCompletion
Imports QWhale.Syntax.Controls
Imports QWhale.Syntax.Lexer

Namespace QWhale.Editor

    <Flags()> Public Enum GutterOptions
        None = 0
        PaintLineNumbers = 1
        Elastic = 64
    End Enum

    <Flags()> Public Enum ScrollingOptions
        None = 0
        Right = 1
        ScrollByHeight = 2
        ElasticLeftBound = 4
    End Enum

    <Flags()> Public Enum SeparatorOptions
        None = 0
        HighlightCurrentLine = 1
    End Enum

    Public Class NotifyEventArgs
        Inherits EventArgs
        Public Sub New(ByVal state As SourceState)
            Me.State = state
        End Sub
        Public ReadOnly Property State As SourceState
    End Class

    Public Class SyntaxEdit
        Inherits UserControl
        Implements IControl

        Friend ReadOnly View As EditView
        Private ReadOnly _gutter As GutterPanel
        Private ReadOnly _main As Panel
        Private WithEvents _source As EditSource
        Private ReadOnly _master As SyntaxEdit
        Private ReadOnly _selection As Selection
        Private ReadOnly _lines As EditLines
        Private ReadOnly _outlining As Outlining
        Private ReadOnly _gutterProps As New Gutter
        Private ReadOnly _braces As New Braces
        Private ReadOnly _separator As New LineSeparator
        Private ReadOnly _scrolling As New Scrolling
        Private ReadOnly _keyList As KeyList
        Private ReadOnly _ccBox As New CodeCompletionBox
        Private ReadOnly _hint As New RichTextBox With {.ReadOnly = True, .ScrollBars = RichTextBoxScrollBars.None, .TabStop = False}
        Private ReadOnly _scrollTimer As New Timer With {.Interval = 200}
        Private _lexer As ILexer
        Private _selStart As Integer
        Private _selLen As Integer
        Private _syncing As Boolean
        Private _readOnly As Boolean
        Private _whiteSpace As Boolean
        Private _lastFirstChar As Integer = -1
        Private _newLine As String = vbCrLf
        Private _encoding As System.Text.Encoding = New System.Text.UTF8Encoding(False)
        Private _horzSplitEdit As SyntaxEdit
        Private _horzSplitter As Splitter

        Public Event GutterDblClick As EventHandler
        Public Event SelectionChanged As EventHandler
        Public Event SourceStateChanged As EventHandler(Of NotifyEventArgs)
        Public Event NeedCodeCompletion As CodeCompletionEvent

        Public Sub New()
            Me.New(CType(Nothing, SyntaxEdit))
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New(CType(Nothing, SyntaxEdit))
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>A view of master's text (the split view), or a new editor when master is Nothing.</summary>
        Friend Sub New(ByVal master As SyntaxEdit)
            _master = master
            _source = If(master Is Nothing, New EditSource(Me), master.Source)
            _selection = New Selection(Me)
            _lines = New EditLines(Me)
            _outlining = New Outlining(Me)
            _keyList = New KeyList(Me)
            _gutterProps.Edit = Me
            View = New EditView(Me) With {.Dock = DockStyle.Fill, .BorderStyle = System.Windows.Forms.BorderStyle.None,
                                          .HideSelection = False, .WordWrap = False, .AcceptsTab = True, .DetectUrls = False,
                                          .ScrollBars = RichTextBoxScrollBars.Both}
            _gutter = New GutterPanel(Me) With {.Dock = DockStyle.Left, .Width = 20}
            _main = New Panel With {.Dock = DockStyle.Fill}
            _main.Controls.Add(View)
            _main.Controls.Add(_gutter)
            _ccBox.Visible = False
            _hint.Visible = False
            _hint.BackColor = SystemColors.Info
            _hint.ForeColor = SystemColors.InfoText
            _hint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Controls.Add(_ccBox)
            Controls.Add(_hint)
            Controls.Add(_main)
            AddHandler View.TextChanged, AddressOf View_TextChanged
            AddHandler View.SelectionChanged, AddressOf View_SelectionChanged
            AddHandler View.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler View.KeyUp, AddressOf View_KeyUp
            AddHandler View.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler View.KeyPress, AddressOf View_KeyPress
            AddHandler View.MouseUp, Sub(s, e) SyncFromView()
            AddHandler View.MouseDown, Sub(s, e) HidePopups()
            AddHandler View.VScroll, Sub(s, e) _gutter.Invalidate()
            AddHandler View.Resize, Sub(s, e) _gutter.Invalidate()
            AddHandler View.GotFocus, Sub(s, e) _source.ActiveEdit = Me
            AddHandler _ccBox.DoubleClick, Sub(s, e) CommitCompletion()
            AddHandler _ccBox.KeyDown, Sub(s, e)
                                           If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Tab Then CommitCompletion()
                                           If e.KeyCode = Keys.Escape Then HidePopups() : View.Focus()
                                       End Sub
            AddHandler _scrollTimer.Tick, AddressOf ScrollTimer_Tick
            _scrollTimer.Start()
            If master IsNot Nothing Then
                Font = master.Font
                BackColor = master.BackColor
                _readOnly = master.ReadOnly
                View.ReadOnly = _readOnly
                _lexer = master.Lexer
                _gutterProps.Options = master.Gutter.Options
                _gutterProps.BrushColor = master.Gutter.BrushColor
                _whiteSpace = master.WhiteSpaceVisible
                View.WordWrap = master.WordWrap
                PushTextToView()
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                _scrollTimer.Dispose()
                If _master IsNot Nothing AndAlso _source.ActiveEdit Is Me Then _source.ActiveEdit = _master
                _source = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

#Region " Properties "
        Public ReadOnly Property Source As EditSource
            Get
                Return _source
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return _selection
            End Get
        End Property

        Public ReadOnly Property Lines As EditLines
            Get
                Return _lines
            End Get
        End Property

        Public ReadOnly Property Outlining As Outlining
            Get
                Return _outlining
            End Get
        End Property

        Public ReadOnly Property Gutter As Gutter
            Get
                Return _gutterProps
            End Get
        End Property

        Public ReadOnly Property Braces As Braces
            Get
                Return _braces
            End Get
        End Property

        Public ReadOnly Property LineSeparator As LineSeparator
            Get
                Return _separator
            End Get
        End Property

        Public ReadOnly Property Scrolling As Scrolling
            Get
                Return _scrolling
            End Get
        End Property

        Public ReadOnly Property KeyList As KeyList
            Get
                Return _keyList
            End Get
        End Property

        Public ReadOnly Property CodeCompletionBox As CodeCompletionBox
            Get
                Return _ccBox
            End Get
        End Property

        Public Property CodeCompletionChars As Char() = New Char() {}

        Public Property IndentOptions As IndentOptions

        ''' <summary>
        ''' In this stub the value is only stored and changes no border, unlike QWhale's SyntaxEdit,
        ''' where it sets how the control's border is drawn.
        ''' </summary>
        Public Shadows Property BorderStyle As EditBorderStyle

        Public Property Lexer As ILexer
            Get
                Return _lexer
            End Get
            Set(ByVal value As ILexer)
                _lexer = value
                If _horzSplitEdit IsNot Nothing Then _horzSplitEdit.Lexer = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value
                View.ReadOnly = value
                If _horzSplitEdit IsNot Nothing Then _horzSplitEdit.ReadOnly = value
            End Set
        End Property

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                If _source Is Nothing Then Return String.Empty
                Return _source.Text
            End Get
            Set(ByVal value As String)
                If _source Is Nothing Then Return
                _source.SetAll(value, True)
                SetSelection(0, 0)
            End Set
        End Property

        ''' <summary>The caret: X the column, Y the line.</summary>
        Public Property Position As Point
            Get
                Return _source.AbsolutePositionToTextPoint(_selStart + _selLen)
            End Get
            Set(ByVal value As Point)
                Dim y As Integer = Math.Max(0, Math.Min(value.Y, _source.LineCount - 1))
                SetSelection(_source.TextPointToAbsolutePosition(New Point(Math.Max(0, value.X), y)), 0)
                View.ScrollToCaret()
            End Set
        End Property

        ''' <summary>The second view shown by SplitViewHorz, or Nothing.</summary>
        Public ReadOnly Property HorzSplitEdit As SyntaxEdit
            Get
                Return _horzSplitEdit
            End Get
        End Property

        Public ReadOnly Property HorzSplitter As Splitter
            Get
                Return _horzSplitter
            End Get
        End Property

        Private ReadOnly Property IControl_Visible As Boolean Implements IControl.Visible
            Get
                Return Visible
            End Get
        End Property

        Friend Property UseSpaces As Boolean

        Friend Property WhiteSpaceVisible As Boolean
            Get
                Return _whiteSpace
            End Get
            Set(ByVal value As Boolean)
                If value = _whiteSpace Then Return
                _whiteSpace = value
                PushTextToView()
                PushSelectionToView()
                If _source.ErrorRanges.Count > 0 Then Source_ErrorsChanged()
                If _horzSplitEdit IsNot Nothing Then _horzSplitEdit.WhiteSpaceVisible = value
            End Set
        End Property

        Friend Property WordWrap As Boolean
            Get
                Return View.WordWrap
            End Get
            Set(ByVal value As Boolean)
                View.WordWrap = value
                If _horzSplitEdit IsNot Nothing Then _horzSplitEdit.WordWrap = value
                _gutter.Invalidate()
            End Set
        End Property

        Friend Sub RepaintGutter()
            _gutter.UpdateWidth()
            _gutter.Invalidate()
            If _horzSplitEdit IsNot Nothing Then _horzSplitEdit.RepaintGutter()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            If View Is Nothing Then Return
            View.Font = Font
            _gutter.UpdateWidth()
        End Sub

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If View IsNot Nothing Then View.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If View IsNot Nothing Then View.Focus()
        End Sub
#End Region

#Region " Text and selection sync between the source and the RichTextBox "
        Private Function ToView(ByVal s As String) As String
            If Not _whiteSpace Then Return s
            Return s.Replace(" "c, ChrW(&HB7)).Replace(ControlChars.Tab, ChrW(&HBB))
        End Function

        Private Function FromView(ByVal s As String) As String
            s = EditSource.Normalize(s)
            If Not _whiteSpace Then Return s
            Return s.Replace(ChrW(&HB7), " "c).Replace(ChrW(&HBB), ControlChars.Tab)
        End Function

        ''' <summary>Brings the RichTextBox's text in line with the source, replacing only the changed part, or
        ''' all of it where Mono's Select, after some block edits, selected other than that part. The whole view
        ''' is redrawn after a patch: Mono leaves the rows below a changed line break drawn as they were.</summary>
        Private Sub PushTextToView()
            Dim want As String = ToView(_source.Text)
            Dim have As String = EditSource.Normalize(View.Text)
            If want = have AndAlso View.Text.Length = want.Length Then Return
            _syncing = True
            Dim wasReadOnly As Boolean = View.ReadOnly
            View.ReadOnly = False
            Try
                If View.Text.Length <> have.Length Then
                    View.Text = want
                Else
                    Dim start As Integer, oldLen As Integer, newLen As Integer
                    EditSource.Diff(have, want, start, oldLen, newLen)
                    View.Select(start, oldLen)
                    View.SelectedText = want.Substring(start, newLen)
                    If EditSource.Normalize(View.Text) <> want Then View.Text = want
                    View.Invalidate()
                End If
            Finally
                View.ReadOnly = wasReadOnly
                _syncing = False
            End Try
        End Sub

        Private Sub PushSelectionToView()
            If _source.Updating Then Return
            _syncing = True
            Try
                View.Select(_selStart, _selLen)
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>Sets the selection (absolute positions in Text).</summary>
        Friend Sub SetSelection(ByVal start As Integer, ByVal length As Integer)
            Dim max As Integer = _source.Text.Length
            start = Math.Max(0, Math.Min(start, max))
            length = Math.Max(0, Math.Min(length, max - start))
            Dim changed As Boolean = start <> _selStart OrElse length <> _selLen
            _selStart = start
            _selLen = length
            PushSelectionToView()
            If changed Then OnSelectionMoved()
        End Sub

        Friend ReadOnly Property SelStart As Integer
            Get
                Return _selStart
            End Get
        End Property

        Friend ReadOnly Property SelLength As Integer
            Get
                Return _selLen
            End Get
        End Property

        Private Sub OnSelectionMoved()
            If _hint.Visible AndAlso _hint.Tag IsNot Nothing AndAlso CInt(_hint.Tag) <> Position.Y Then _hint.Visible = False
            _gutter.Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub SyncFromView()
            If _syncing OrElse _source Is Nothing OrElse _source.Updating Then Return
            Dim s As Integer = View.SelectionStart
            Dim l As Integer = ViewSelectionLength()
            If s <> _selStart OrElse l <> _selLen Then
                _selStart = Math.Min(s, _source.Text.Length)
                _selLen = Math.Max(0, Math.Min(l, _source.Text.Length - _selStart))
                OnSelectionMoved()
            End If
        End Sub

        ''' <summary>Mono's RichTextBox counts each line break in SelectionLength twice; the selected text does not.</summary>
        Private Function ViewSelectionLength() As Integer
            Return EditSource.Normalize(View.SelectedText).Length
        End Function

        Private Sub View_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            SyncFromView()
        End Sub

        Private Sub View_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _syncing Then Return
            _selStart = View.SelectionStart
            _selLen = ViewSelectionLength()
            _source.SetFromView(FromView(View.Text), Me)
        End Sub

        Private Sub Source_Changed(ByVal origin As SyntaxEdit) Handles _source.Changed
            PushTextToView()
            Dim max As Integer = _source.Text.Length
            _selStart = Math.Min(_selStart, max)
            _selLen = Math.Min(_selLen, max - _selStart)
            PushSelectionToView()
            RepaintGutterOnly()
            OnTextChanged(EventArgs.Empty)
            RaiseEvent SourceStateChanged(Me, New NotifyEventArgs(SourceState.Parsing))
        End Sub

        Private Sub Source_UpdateEnded() Handles _source.UpdateEnded
            PushSelectionToView()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Source_MarksChanged() Handles _source.MarksChanged
            RepaintGutterOnly()
        End Sub

        Private Sub RepaintGutterOnly()
            _gutter.UpdateWidth()
            _gutter.Invalidate()
        End Sub

        ''' <summary>Shows the source's error ranges: red, underlined, on a pale red background.</summary>
        Private Sub Source_ErrorsChanged() Handles _source.ErrorsChanged
            _syncing = True
            Try
                View.SelectAll()
                View.SelectionColor = ForeColor
                View.SelectionFont = Font
                TrySetBackColor(BackColor)
                For Each r As IRange In _source.ErrorRanges
                    Dim s As Integer = _source.TextPointToAbsolutePosition(r.StartPoint)
                    Dim en As Integer = _source.TextPointToAbsolutePosition(r.EndPoint)
                    If en <= s Then en = Math.Min(s + 1, _source.Text.Length)
                    View.Select(s, en - s)
                    View.SelectionColor = Color.Red
                    View.SelectionFont = New Font(Font, FontStyle.Underline Or FontStyle.Bold)
                    TrySetBackColor(Color.MistyRose)
                Next
                View.Select(_selStart, _selLen)
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub TrySetBackColor(ByVal c As Color)
            Try
                View.SelectionBackColor = c
            Catch ex As NotImplementedException
            End Try
        End Sub

        Private Sub ScrollTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            If Not View.IsHandleCreated OrElse Not Visible Then Return
            Dim first As Integer = View.GetCharIndexFromPosition(New Point(1, 1))
            If first <> _lastFirstChar Then
                _lastFirstChar = first
                _gutter.Invalidate()
            End If
        End Sub
#End Region

#Region " Editing "
        ''' <summary>Replaces a part of the text and puts the caret after the new text, or selects it.</summary>
        Friend Function ReplaceText(ByVal start As Integer, ByVal length As Integer, ByVal text As String, Optional ByVal selectIt As Boolean = False) As Boolean
            If _readOnly Then Return False
            text = EditSource.Normalize(text)
            _source.Replace(start, length, text, Me, False)
            If selectIt Then
                SetSelection(start, text.Length)
            Else
                SetSelection(start + text.Length, 0)
            End If
            View.ScrollToCaret()
            Return True
        End Function

        Public Sub BeginUpdate()
            _source.BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            _source.EndUpdate()
        End Sub

        ''' <summary>Inserts text at the caret.</summary>
        Public Sub InsertBlock(ByVal text As String)
            ReplaceText(_selStart + _selLen, 0, text)
        End Sub

        ''' <summary>Reads a plain text file; its line breaks and encoding are used again by SaveFile.</summary>
        Public Sub LoadFile(ByVal fileName As String)
            Dim bytes As Byte() = IO.File.ReadAllBytes(fileName)
            Dim text As String
            Try
                text = New System.Text.UTF8Encoding(False, True).GetString(bytes)
                If text.Length > 0 AndAlso text(0) = ChrW(&HFEFF) Then
                    text = text.Substring(1)
                    _encoding = New System.Text.UTF8Encoding(True)
                Else
                    _encoding = New System.Text.UTF8Encoding(False)
                End If
            Catch ex As System.Text.DecoderFallbackException
                _encoding = System.Text.Encoding.GetEncoding(28591)
                text = _encoding.GetString(bytes)
            End Try
            _newLine = If(text.Contains(vbCrLf) OrElse Not text.Contains(vbLf), vbCrLf, vbLf)
            _source.BookMarks.Items.Clear()
            _source.OutlineRanges.Clear()
            _source.ErrorRanges.Clear()
            Me.Text = text
        End Sub

        Public Sub SaveFile(ByVal fileName As String)
            IO.File.WriteAllText(fileName, _source.Text.Replace(vbLf, _newLine), _encoding)
        End Sub

        Friend Function LeadingWhiteSpace(ByVal line As String) As String
            Return line.Substring(0, line.Length - line.TrimStart(" "c, ControlChars.Tab).Length)
        End Function

        Private Sub InsertNewLine()
            Dim s As String = vbLf
            If (IndentOptions And IndentOptions.AutoIndent) <> 0 Then
                Dim p As Point = Position
                s &= LeadingWhiteSpace(_source.GetLine(p.Y).Substring(0, Math.Min(p.X, _source.LineLength(p.Y))))
            End If
            ReplaceText(_selStart, _selLen, s)
        End Sub

        ''' <summary>One of the lexer's CodeCompletionChars, typed while its Options hold CodeCompletion, goes in
        ''' and then lists the members.</summary>
        Private Sub View_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Dim parser As QWhale.Syntax.Parser = TryCast(_lexer, QWhale.Syntax.Parser)
            If e.Handled OrElse parser Is Nothing OrElse (parser.Options And QWhale.Syntax.SyntaxOptions.CodeCompletion) = 0 OrElse Array.IndexOf(parser.CodeCompletionChars, e.KeyChar) < 0 Then Return
            SyncFromView()
            e.Handled = ReplaceText(_selStart, _selLen, e.KeyChar)
            If e.Handled Then ListMembers()
        End Sub

        Private Sub View_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            SyncFromView()
            OnKeyUp(e)
        End Sub

        ''' <summary>Keys the editor handles itself (from KeyList, and the popup list's keys). True when handled.</summary>
        Friend Function HandleKey(ByVal keyData As Keys) As Boolean
            If _ccBox.Visible Then
                Select Case keyData
                    Case Keys.Escape
                        HidePopups()
                        Return True
                    Case Keys.Enter, Keys.Tab
                        CommitCompletion()
                        Return True
                    Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                        Dim i As Integer = _ccBox.SelectedIndex
                        Dim d As Integer = If(keyData = Keys.Up, -1, If(keyData = Keys.Down, 1, If(keyData = Keys.PageUp, -8, 8)))
                        If _ccBox.Items.Count > 0 Then _ccBox.SelectedIndex = Math.Max(0, Math.Min(_ccBox.Items.Count - 1, i + d))
                        Return True
                End Select
            End If
            If keyData = Keys.Escape AndAlso _hint.Visible Then
                HidePopups()
                Return True
            End If
            Dim action As Action = Nothing
            If _keyList.Bindings.TryGetValue(keyData, action) Then
                action()
                Return True
            End If
            Select Case keyData
                Case Keys.Enter
                    If Not _readOnly Then InsertNewLine()
                    Return True
                Case Keys.Tab
                    If _source.AbsolutePositionToTextPoint(_selStart).Y <> _source.AbsolutePositionToTextPoint(_selStart + _selLen).Y Then
                        _selection.Indent()
                    ElseIf Not _readOnly Then
                        ReplaceText(_selStart, _selLen, If(UseSpaces, "    ", ControlChars.Tab))
                    End If
                    Return True
                Case Keys.Tab Or Keys.Shift
                    _selection.UnIndent()
                    Return True
            End Select
            Return False
        End Function
#End Region

#Region " Split view "
        Public Sub SplitViewHorz()
            If _horzSplitEdit IsNot Nothing OrElse _master IsNot Nothing Then Return
            _horzSplitEdit = New SyntaxEdit(Me) With {.Dock = DockStyle.Top, .Height = Math.Max(20, Height \ 2)}
            _horzSplitEdit.SetSelection(_selStart, _selLen)
            _horzSplitter = New Splitter With {.Dock = DockStyle.Top, .Height = 4, .BackColor = SystemColors.ControlDark}
            Controls.Add(_horzSplitter)
            Controls.Add(_horzSplitEdit)
            Controls.SetChildIndex(_horzSplitEdit, Controls.Count - 1)
            Controls.SetChildIndex(_horzSplitter, Controls.Count - 2)
            _main.BringToFront()
        End Sub

        Public Sub UnsplitViewHorz()
            If _horzSplitEdit Is Nothing Then Return
            Controls.Remove(_horzSplitEdit)
            Controls.Remove(_horzSplitter)
            _horzSplitEdit.Dispose()
            _horzSplitter.Dispose()
            _horzSplitEdit = Nothing
            _horzSplitter = Nothing
            _source.ActiveEdit = Me
        End Sub
#End Region

#Region " Dialogs "
        Public Sub DisplaySearchDialog(ByVal owner As IWin32Window)
            Dim dlg As SearchDialog = SearchDialog.Instance(Me)
            Dim sel As String = _selection.SelectedText
            If sel <> String.Empty AndAlso Not sel.Contains(vbLf) Then dlg.FindText = sel
            If Not dlg.Visible Then
                If TypeOf owner Is Form Then dlg.Show(CType(owner, Form)) Else dlg.Show()
            End If
            dlg.Activate()
        End Sub

        Public Sub DisplayGotoLineDialog(ByVal owner As IWin32Window)
            Using dlg As New GotoLineDialog(_source.LineCount, Position.Y + 1)
                If dlg.ShowDialog(owner) = DialogResult.OK Then
                    Position = New Point(0, dlg.LineNumber - 1)
                End If
            End Using
            View.Focus()
        End Sub
#End Region

#Region " Code completion "
        Public Sub ListMembers()
            RunCompletion(CodeCompletionType.ListMembers)
        End Sub

        Public Sub ParameterInfo()
            RunCompletion(CodeCompletionType.ParameterInfo)
        End Sub

        Public Sub QuickInfo()
            RunCompletion(CodeCompletionType.QuickInfo)
        End Sub

        Public Sub CompleteWord()
            RunCompletion(CodeCompletionType.CompleteWord)
        End Sub

        ''' <summary>Shows what the handler gives; an open list or hint stays when it gives nothing.</summary>
        Private Sub RunCompletion(ByVal type As CodeCompletionType)
            Dim e As New CodeCompletionArgs With {.CompletionType = type}
            RaiseEvent NeedCodeCompletion(Me, e)
            If Not e.NeedShow OrElse e.Provider Is Nothing Then Return
            Dim pt As Point = CaretPoint()
            If TypeOf e.Provider Is IListMembers Then
                Dim members As IListMembers = CType(e.Provider, IListMembers)
                If members.Count = 0 Then Return
                HidePopups()
                _ccBox.Fill(members, e.SelIndex)
                _ccBox.Location = FitIn(pt, _ccBox.Size)
                _ccBox.Visible = True
                _ccBox.BringToFront()
            ElseIf TypeOf e.Provider Is CodeCompletionHint Then
                Dim txt As String = HintText(CType(e.Provider, CodeCompletionHint).Text)
                If txt = String.Empty Then Return
                HidePopups()
                ' Shown first: Mono's RichTextBox drops the formatting of text set before its window exists.
                _hint.Visible = True
                FillHint(txt)
                _hint.Tag = Position.Y
                Dim sz As Size = TextRenderer.MeasureText(_hint.Text, New Font(_hint.Font, FontStyle.Bold), New Size(Math.Max(200, Width - 20) - 8, 0), TextFormatFlags.WordBreak)
                _hint.Size = sz + New Size(16, 12 + _hint.Font.Height)
                _hint.Location = FitIn(pt, _hint.Size)
                _hint.BringToFront()
            End If
        End Sub

        ''' <summary>Shows the hint in the hint box, the text between b tags in bold.</summary>
        Private Sub FillHint(ByVal txt As String)
            Dim plain As New System.Text.StringBuilder
            Dim bold As New List(Of Point)
            For Each part As String In System.Text.RegularExpressions.Regex.Split(txt, "(</?b>)")
                If part = "<b>" Then
                    bold.Add(New Point(plain.Length, -1))
                ElseIf part = "</b>" AndAlso bold.Count > 0 Then
                    bold(bold.Count - 1) = New Point(bold(bold.Count - 1).X, plain.Length)
                ElseIf part <> "</b>" Then
                    plain.Append(part.Replace(vbCrLf, vbLf))
                End If
            Next
            _hint.Text = plain.ToString
            _hint.SelectAll()
            _hint.SelectionFont = Font
            For Each r As Point In bold
                _hint.Select(r.X, If(r.Y < 0, plain.Length, r.Y) - r.X)
                _hint.SelectionFont = New Font(Font, FontStyle.Bold)
            Next
            _hint.Select(0, 0)
        End Sub

        ''' <summary>The hint's markup made plain but for bold: a paragraph becomes a new line, b tags
        ''' are kept (lower case), other tags are dropped.</summary>
        Private Shared Function HintText(ByVal s As String) As String
            If s Is Nothing Then Return String.Empty
            s = System.Text.RegularExpressions.Regex.Replace(s, "<\s*/?\s*(p|br)\s*/?>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            s = System.Text.RegularExpressions.Regex.Replace(s, "<\s*(/?)\s*b\s*>", "<$1b>", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            s = System.Text.RegularExpressions.Regex.Replace(s, "<(?!/?b>)[^>]*>", "")
            s = s.Replace("&lt;", "<").Replace("&gt;", ">").Replace("&amp;", "&")
            While s.Contains(vbCrLf & vbCrLf)
                s = s.Replace(vbCrLf & vbCrLf, vbCrLf)
            End While
            Return s.Trim
        End Function

        ''' <summary>The point below the caret, in this control's coordinates.</summary>
        Private Function CaretPoint() As Point
            ' The x is measured here (tabs to eight columns), as the view's own x is unreliable after tabs.
            Dim tp As Point = Position
            Dim p As Point = View.GetPositionFromCharIndex(Math.Min(_source.LineStart(tp.Y), Math.Max(0, View.TextLength - 1)))
            Dim col As Integer = 0
            For Each c As Char In _source.GetLine(tp.Y).Substring(0, tp.X)
                col = If(c = ControlChars.Tab AndAlso Not _whiteSpace, (col \ 8 + 1) * 8, col + 1)
            Next
            Dim cw As Integer = TextRenderer.MeasureText(New String("0"c, 10), Font, Size.Empty, TextFormatFlags.NoPadding).Width \ 10
            p = PointToClient(View.PointToScreen(New Point(p.X + col * cw, p.Y)))
            Return New Point(p.X, p.Y + Font.Height + 2)
        End Function

        Private Function FitIn(ByVal p As Point, ByVal sz As Size) As Point
            Dim x As Integer = Math.Max(0, Math.Min(p.X, Width - sz.Width))
            Dim y As Integer = p.Y
            If y + sz.Height > Height Then y = Math.Max(0, p.Y - Font.Height - 4 - sz.Height)
            Return New Point(x, y)
        End Function

        ''' <summary>Hides the list and the hint, and has the whole view redrawn where one was shown: Mono
        ''' repaints the uncovered part of the text shifted.</summary>
        Friend Sub HidePopups()
            Dim shown As Boolean = _ccBox.Visible OrElse _hint.Visible
            _ccBox.Visible = False
            _hint.Visible = False
            If shown Then View.Invalidate()
        End Sub

        ''' <summary>The word at the caret: the run of characters other than spaces and tabs around it.</summary>
        Private Sub WordAtCaret(ByRef start As Integer, ByRef length As Integer)
            Dim caret As Integer = _selStart + _selLen
            Dim p As Point = _source.AbsolutePositionToTextPoint(caret)
            Dim ln As String = _source.GetLine(p.Y)
            Dim a As Integer = p.X
            While a > 0 AndAlso Not Char.IsWhiteSpace(ln(a - 1))
                a -= 1
            End While
            Dim b As Integer = p.X
            While b < ln.Length AndAlso Not Char.IsWhiteSpace(ln(b))
                b += 1
            End While
            start = caret - (p.X - a)
            length = b - a
        End Sub

        ''' <summary>Puts the picked member's name in place of the word at the caret.</summary>
        Friend Sub CommitCompletion()
            Dim m As IListMember = _ccBox.SelectedMember
            HidePopups()
            If m Is Nothing Then Return
            Dim s As Integer, l As Integer
            WordAtCaret(s, l)
            ReplaceText(s, l, m.Name)
            View.Focus()
        End Sub
#End Region

        Friend Sub OnGutterDoubleClick()
            RaiseEvent GutterDblClick(Me, EventArgs.Empty)
        End Sub

    End Class

    ''' <summary>The RichTextBox that shows the text; the editor's own keys are handled before it sees them.</summary>
    Friend Class EditView
        Inherits RichTextBox
        Private ReadOnly _owner As SyntaxEdit

        ''' <summary>Mono's text boxes take a font for kerned once a line measures narrower than its
        ''' characters one by one (a "_" in Nimbus Mono does), and from then on count each tab twice in
        ''' the x of the characters after it: clicks and the caret land wrong on indented lines.
        ''' Here no font is taken for kerned.</summary>
        Private Class NoKerningFonts
            Inherits Hashtable
            Public Overrides Sub Add(ByVal key As Object, ByVal value As Object)
            End Sub
        End Class

        Shared Sub New()
            Dim t As Type = GetType(RichTextBox).Assembly.GetType("System.Windows.Forms.Line")
            Dim f As Reflection.FieldInfo = If(t Is Nothing, Nothing, t.GetField("kerning_fonts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static))
            If f IsNot Nothing Then f.SetValue(Nothing, New NoKerningFonts)
        End Sub

        Public Sub New(ByVal owner As SyntaxEdit)
            _owner = owner
        End Sub
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If _owner.HandleKey(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Tab Then Return True
            Return MyBase.IsInputKey(keyData)
        End Function
    End Class

End Namespace
