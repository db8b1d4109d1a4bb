' Stand-in for the QWhale editor: the find/replace and go-to-line dialogs, and the editor
' settings that SyntaxSettings carries to and from an editor.
Imports QWhale.Editor.TextSource

Namespace QWhale.Editor.Dialogs

    Public Interface ISyntaxSettings
        Property WhiteSpaceVisible As Boolean
        Property WordWrap As Boolean
        Property AllowOutlining As Boolean
        Property GutterOptions As GutterOptions
        Property SeparatorOptions As SeparatorOptions
        Property UseSpaces As Boolean
        Sub LoadFromEdit(ByVal edit As SyntaxEdit)
        Sub ApplyToEdit(ByVal edit As SyntaxEdit)
    End Interface

    Public Class SyntaxSettings
        Implements ISyntaxSettings
        Public Property WhiteSpaceVisible As Boolean Implements ISyntaxSettings.WhiteSpaceVisible
        Public Property WordWrap As Boolean Implements ISyntaxSettings.WordWrap
        Public Property AllowOutlining As Boolean = True Implements ISyntaxSettings.AllowOutlining
        Public Property GutterOptions As GutterOptions Implements ISyntaxSettings.GutterOptions
        Public Property SeparatorOptions As SeparatorOptions Implements ISyntaxSettings.SeparatorOptions
        Public Property UseSpaces As Boolean Implements ISyntaxSettings.UseSpaces

        Public Sub LoadFromEdit(ByVal edit As SyntaxEdit) Implements ISyntaxSettings.LoadFromEdit
            WhiteSpaceVisible = edit.WhiteSpaceVisible
            WordWrap = edit.WordWrap
            AllowOutlining = edit.Outlining.AllowOutlining
            GutterOptions = edit.Gutter.Options
            SeparatorOptions = edit.LineSeparator.Options
            UseSpaces = edit.UseSpaces
        End Sub

        Public Sub ApplyToEdit(ByVal edit As SyntaxEdit) Implements ISyntaxSettings.ApplyToEdit
            edit.WhiteSpaceVisible = WhiteSpaceVisible
            edit.WordWrap = WordWrap
            edit.Outlining.AllowOutlining = AllowOutlining
            edit.Gutter.Options = GutterOptions
            edit.LineSeparator.Options = SeparatorOptions
            edit.UseSpaces = UseSpaces
        End Sub
    End Class

End Namespace

Namespace QWhale.Editor

    ''' <summary>Find / replace in an editor's text; one dialog for each editor, kept until closed.</summary>
    Friend Class SearchDialog
        Inherits Form
        Private Shared ReadOnly _open As New Dictionary(Of SyntaxEdit, SearchDialog)
        Private ReadOnly _edit As SyntaxEdit
        Friend ReadOnly txtFind As New TextBox With {.Location = New Point(90, 10), .Width = 220}
        Friend ReadOnly txtReplace As New TextBox With {.Location = New Point(90, 38), .Width = 220}
        Friend ReadOnly chkCase As New CheckBox With {.Text = "Match case", .Location = New Point(90, 66), .AutoSize = True}
        Friend ReadOnly btnFindNext As New Button With {.Text = "Find Next", .Location = New Point(320, 8), .Width = 90}
        Friend ReadOnly btnReplace As New Button With {.Text = "Replace", .Location = New Point(320, 36), .Width = 90}
        Friend ReadOnly btnReplaceAll As New Button With {.Text = "Replace All", .Location = New Point(320, 64), .Width = 90}
        Friend ReadOnly btnClose As New Button With {.Text = "Close", .Location = New Point(320, 92), .Width = 90}
        Friend ReadOnly lblStatus As New Label With {.Location = New Point(10, 96), .AutoSize = True}

        Friend Shared Function Instance(ByVal edit As SyntaxEdit) As SearchDialog
            Dim dlg As SearchDialog = Nothing
            If Not _open.TryGetValue(edit, dlg) OrElse dlg.IsDisposed Then
                dlg = New SearchDialog(edit)
                _open(edit) = dlg
            End If
            Return dlg
        End Function

        Private Sub New(ByVal edit As SyntaxEdit)
            _edit = edit
            Text = "Find and Replace"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(420, 124)
            Controls.Add(New Label With {.Text = "Find what:", .Location = New Point(10, 13), .AutoSize = True})
            Controls.Add(New Label With {.Text = "Replace with:", .Location = New Point(10, 41), .AutoSize = True})
            Controls.AddRange(New Control() {txtFind, txtReplace, chkCase, btnFindNext, btnReplace, btnReplaceAll, btnClose, lblStatus})
            AcceptButton = btnFindNext
            CancelButton = btnClose
            AddHandler btnFindNext.Click, Sub() FindNext()
            AddHandler btnReplace.Click, Sub() ReplaceOne()
            AddHandler btnReplaceAll.Click, Sub() ReplaceAll()
            AddHandler btnClose.Click, Sub() Close()
            AddHandler FormClosed, Sub() _open.Remove(_edit)
        End Sub

        Friend Property FindText As String
            Get
                Return txtFind.Text
            End Get
            Set(ByVal value As String)
                txtFind.Text = value
            End Set
        End Property

        Private ReadOnly Property Comparison As StringComparison
            Get
                Return If(chkCase.Checked, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        ''' <summary>Selects the next match after the selection, wrapping to the start.</summary>
        Friend Function FindNext() As Boolean
            Dim what As String = EditSource.Normalize(txtFind.Text)
            lblStatus.Text = String.Empty
            If what = String.Empty Then Return False
            Dim text As String = _edit.Source.Text
            Dim from As Integer = Math.Min(_edit.SelStart + _edit.SelLength, text.Length)
            Dim idx As Integer = text.IndexOf(what, from, Comparison)
            If idx < 0 Then idx = text.IndexOf(what, 0, Comparison)
            If idx < 0 Then
                lblStatus.Text = "The text was not found."
                Return False
            End If
            _edit.SetSelection(idx, what.Length)
            _edit.View.ScrollToCaret()
            Return True
        End Function

        ''' <summary>Replaces the selection when it is a match, then finds the next one.</summary>
        Friend Sub ReplaceOne()
            Dim what As String = EditSource.Normalize(txtFind.Text)
            If what = String.Empty Then Return
            If String.Equals(_edit.Selection.SelectedText, what, Comparison) Then
                _edit.ReplaceText(_edit.SelStart, _edit.SelLength, txtReplace.Text)
            End If
            FindNext()
        End Sub

        ''' <summary>Replaces every match, as one undo step.</summary>
        Friend Sub ReplaceAll()
            Dim what As String = EditSource.Normalize(txtFind.Text)
            If what = String.Empty OrElse _edit.ReadOnly Then Return
            Dim text As String = _edit.Source.Text
            Dim hits As New List(Of Integer)
            Dim idx As Integer = text.IndexOf(what, 0, Comparison)
            While idx >= 0
                hits.Add(idx)
                idx = text.IndexOf(what, idx + what.Length, Comparison)
            End While
            If hits.Count > 0 Then
                _edit.Source.BeginUpdate()
                For i As Integer = hits.Count - 1 To 0 Step -1
                    _edit.Source.Replace(hits(i), what.Length, txtReplace.Text, _edit, False)
                Next
                _edit.SetSelection(0, 0)
                _edit.Source.EndUpdate()
            End If
            lblStatus.Text = hits.Count & " occurrence(s) replaced."
        End Sub
    End Class

    ''' <summary>Asks for a line number between 1 and the number of lines.</summary>
    Friend Class GotoLineDialog
        Inherits Form
        Private ReadOnly _max As Integer
        Friend ReadOnly txtLine As New TextBox With {.Location = New Point(10, 30), .Width = 200}
        Friend ReadOnly lblError As New Label With {.Location = New Point(10, 56), .AutoSize = True, .ForeColor = Color.Red}
        Friend LineNumber As Integer

        Friend Sub New(ByVal lineCount As Integer, ByVal current As Integer)
            _max = lineCount
            Text = "Go To Line"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(300, 110)
            Dim ok As New Button With {.Text = "OK", .Location = New Point(130, 78), .Width = 75}
            Dim cancel As New Button With {.Text = "Cancel", .Location = New Point(215, 78), .Width = 75, .DialogResult = DialogResult.Cancel}
            Controls.Add(New Label With {.Text = "Line number (1 - " & lineCount & "):", .Location = New Point(10, 10), .AutoSize = True})
            Controls.AddRange(New Control() {txtLine, lblError, ok, cancel})
            txtLine.Text = current.ToString
            AcceptButton = ok
            CancelButton = cancel
            AddHandler ok.Click, Sub() Accept()
        End Sub

        ''' <summary>Closes with OK for a number inside the text; otherwise says so and stays open.</summary>
        Friend Sub Accept()
            Dim n As Integer
            If Integer.TryParse(txtLine.Text.Trim, n) AndAlso n >= 1 AndAlso n <= _max Then
                LineNumber = n
                DialogResult = DialogResult.OK
            Else
                lblError.Text = "Enter a line number from 1 to " & _max & "."
                txtLine.SelectAll()
                txtLine.Focus()
            End If
        End Sub
    End Class

End Namespace
