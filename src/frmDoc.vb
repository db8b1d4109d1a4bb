' Hosts one script document in an MDI child window: an editor control plus two combo boxes that
' list the script's classes and the events of the class at the caret. The class list comes from
' GetClasses over the editor text; edits only mark it stale through ShouldUpdateClassList, and it
' is rebuilt when the caret moves, a combo drops down or outlining runs. Every rebuild goes
' through the Classes setter, which refills the class combo. Completion lists, quick info and
' parameter hints draw on the KeyWords, Operators and EventsList collections and on entity names
' read from the BSP file at load. Saving and opening also write and read a bookmark file beside
' the script, and the remaining methods reindent lines and flag unbalanced braces by a
' line-by-line brace count.
Imports System.Windows
Imports QWhale
Imports QWhale.Syntax
Imports QWhale.Syntax.Lexer
Imports QWhale.Syntax.CodeCompletion
Imports QWhale.Syntax.Parsers
Imports QWhale.Editor.TextSource
Imports QWhale.Editor
Imports QWhale.Common
Imports Infragistics.Win.UltraWinToolbars

Public Class frmDoc

    ''' <summary>
    ''' When set, FormClosing lets the form close at once, with no save prompt and no check of
    ''' DocChanged.
    ''' </summary>
    Public ClosedByCloseAll As Boolean = False
    ''' <summary>
    ''' True after any text change; cleared each time Classes is rebuilt from the editor text, so
    ''' repeated lookups between edits reuse the same parsed classes.
    ''' </summary>
    Public ShouldUpdateClassList As Boolean = True
    ''' <summary>
    ''' False while a key is held in the editor and true again once it is released.
    ''' </summary>
    Public ShouldUpdateCurrentClassEvent As Boolean = True
    ''' <summary>
    ''' Entities parsed from the BSP file on load; their script and target names feed the completion
    ''' list, quick info and the lexer.
    ''' </summary>
    Public Entities As List(Of clsEntity)
    Public OldClasses As List(Of clsClass)
    Dim haltOutlineTimer As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Hooked here with AddHandler rather than a Handles clause; every completion, quick info
        ' and parameter hint request reaches RTB_NeedCodeCompletion through this handler.
        AddHandler RTB.NeedCodeCompletion, AddressOf RTB_NeedCodeCompletion
    End Sub

    Private _Classes As List(Of clsClass)
    Public Property Classes() As List(Of clsClass)
        Get
            Return Me._Classes
        End Get
        Set(ByVal v As List(Of clsClass))
            ' Assigning the list also rebuilds the class combo, so any method that reparses
            ' classes refreshes the combo as a side effect.
            Me._Classes = v
            UpdateClassList()
        End Set
    End Property


    Private _MapName As String
    Public Property MapName() As String
        Get
            Return Me._MapName
        End Get
        Set(ByVal v As String)
            _MapName = v
        End Set
    End Property

    Private _FilePath As String
    Public Property FilePath() As String
        Get
            Return Me._FilePath
        End Get
        Set(ByVal v As String)
            ' The display name follows the path: setting "scripts\test.script" makes MapName
            ' "test.script". An empty path keeps the current MapName.
            Me._FilePath = v
            If v <> String.Empty Then
                MapName = System.IO.Path.GetFileName(v)
            End If
        End Set
    End Property

    Private _DocSaved As Boolean
    Public Property DocSaved() As Boolean
        Get
            Return Me._DocSaved
        End Get
        Set(ByVal v As Boolean)
            ' Read on close to choose between saving to the existing path and asking for a new
            ' one.
            Me._DocSaved = v
        End Set
    End Property

    Private _DocChanged As Boolean
    Public Property DocChanged() As Boolean
        Get
            Return Me._DocChanged
        End Get
        Set(ByVal v As Boolean)
            Me._DocChanged = v
        End Set
    End Property


    Private Sub RTB_GutterDblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB.GutterDblClick
        ' Toggles a bookmark at the caret, with the same Integer.MaxValue index that OpenFile uses
        ' when restoring bookmarks.
        RTB.Source.BookMarks.ToggleBookMark(RTB.Position, Integer.MaxValue)
    End Sub
    Public Sub CommentSelection()
        ' Selection bounds are read before the lexer swap so the selection can be put back
        ' afterwards.
        Dim startPos As Integer = RTB.Selection.SelectionStart
        Dim selLength As Integer = RTB.Selection.SelectionLength

        Dim selectionEndPoint As Point = RTB.Source.AbsolutePositionToTextPoint(selLength + startPos)
        Dim selectionStartPoint As Point = RTB.Source.AbsolutePositionToTextPoint(startPos)
        Dim addNewLines As Integer = selectionEndPoint.Y - selectionStartPoint.Y
        selLength += addNewLines * 2

        RTB.Source.BeginUpdate()
        ' The C# parser is set as lexer only while the comment command runs, inside
        ' BeginUpdate/EndUpdate; afterwards the lexer the Syntax setting calls for is restored.
        RTB.Lexer = CsParser1

        RTB.Selection.CommentSelection()
        If My.Settings.Syntax Then
            RTB.Lexer = VbParser1
        Else
            RTB.Lexer = Nothing
        End If
        RTB.Source.EndUpdate()

        If startPos > -1 Then RTB.Selection.SelectionStart = startPos
        If selLength > 0 Then RTB.Selection.SelectionLength = selLength
    End Sub
    Public Sub UnCommentSelection()
        Dim startPos As Integer = RTB.Selection.SelectionStart
        Dim selLength As Integer = RTB.Selection.SelectionLength

        Dim selectionEndPoint As Point = RTB.Source.AbsolutePositionToTextPoint(selLength + startPos)
        Dim selectionStartPoint As Point = RTB.Source.AbsolutePositionToTextPoint(startPos)
        Dim addNewLines As Integer = selectionEndPoint.Y - selectionStartPoint.Y
        selLength -= addNewLines * 2

        RTB.Source.BeginUpdate()
        ' The same temporary swap to the C# parser as in CommentSelection, undone by restoring the
        ' lexer from the Syntax setting.
        RTB.Lexer = CsParser1

        RTB.Selection.UncommentSelection()
        If My.Settings.Syntax Then
            RTB.Lexer = VbParser1
        Else
            RTB.Lexer = Nothing
        End If
        RTB.Source.EndUpdate()

        If startPos > -1 Then RTB.Selection.SelectionStart = startPos
        If selLength > 0 Then RTB.Selection.SelectionLength = selLength
    End Sub

    Private Sub RTB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RTB.TextChanged
        ' Only the first change after a load or save sets the flag and retitles the form; later
        ' keystrokes just mark the class list stale.
        If Not DocChanged Then
            DocChanged = True
            UpdateTitle()
        End If
        ShouldUpdateClassList = True
    End Sub

    Private Sub frmDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Entities must be filled before AddScriptTargetnamesToLexer and before any completion
        ' request, which both read them.
        Entities = frmMain.ParseBSPFile(frmMain.ReadBSPFile(FilePath))
        SetRTBOptions(RTB, VbParser1, Me)
        AddScriptTargetnamesToLexer(RTB, Entities)

        ' These key bindings are taken out of the editor's own key list; the Ctrl+K and Ctrl+M
        ' entries are removed with a second argument of 0.
        RTB.KeyList.Remove(Keys.K Or Keys.Control, 0)
        RTB.KeyList.Remove(Keys.L Or Keys.Control)
        RTB.KeyList.Remove(Keys.M Or Keys.Control, 0)
        RTB.KeyList.Remove(Keys.Back Or Keys.Space Or Keys.Alt)
        RTB.KeyList.Remove(Keys.RButton Or Keys.MButton Or Keys.Space Or Keys.Alt)

        ' Characters that trigger completion are widened to the extended set from
        ' SyntaxParserConsts, and the list box shows its members sorted.
        VbParser1.CodeCompletionChars = SyntaxParserConsts.ExtendedNetCodeCompletionChars.ToCharArray
        RTB.CodeCompletionBox.Sorted = True
    End Sub

    Private Sub frmDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim frm As frmMain = TryCast(Me.ParentForm, frmMain)
        If frm IsNot Nothing Then
            ' Check References
            Dim sp As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = frm.StatusBar.Panels.Item("CharPos")
            If sp IsNot Nothing Then
                ' The status panel is pointed at this editor each time the form is activated, so
                ' with several documents open it follows the active one.
                sp.Control = RTB
            End If
        End If
    End Sub

    Private Sub frmDoc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.CheckToolstripButtons()
    End Sub

    Private Sub frmDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close coming from the MDI parent is refused here; the child closes only through its
        ' own close request, or at once when ClosedByCloseAll is set.
        If e.CloseReason = CloseReason.MdiFormClosing Then
            e.Cancel = True
            Exit Sub
        End If

        If ClosedByCloseAll Then
            e.Cancel = False
            Exit Sub
        End If

        ' Answering No leaves e.Cancel false, so the form closes and the changes are dropped.
        If DocChanged Then
            'Ask users if they want to save the file
            Dim r As DialogResult
            Dim msg As String = "The following document has changed:" & nl & nl & MapName & nl
            If FilePath <> String.Empty Then
                msg &= "(" & FilePath & ")"
            End If
            msg &= nl & nl & "Do you want to save this file before closing?"
            r = MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If r = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            ElseIf r = Windows.Forms.DialogResult.Yes Then
                ' A document that has been saved before is saved to its existing path. Otherwise
                ' the user is asked for a path, and cancelling that leaves the document changed and
                ' open. Answering No closes without saving.
                If DocSaved Then
                    frmMain.SaveFile(Me)
                Else
                    frmMain.SaveFileAs(Me)
                End If
                ' The close goes ahead only if the save call above has cleared DocChanged.
                e.Cancel = DocChanged
            End If
        End If
    End Sub

#Region " FILE OPERATIONS "
    Public Function OpenFile(ByVal path As String) As Boolean
        Try
            RTB.LoadFile(path)
            ' SetRTBOptions is reapplied after loading, with the current lexer cast to VbParser,
            ' which gives Nothing when the lexer is of another type.
            SetRTBOptions(RTB, TryCast(RTB.Lexer, VbParser), Nothing)

            ' Get bookmarks
            Dim bmFile As String = System.IO.Path.ChangeExtension(path, "bms")
            If System.IO.File.Exists(bmFile) Then
                Dim bmLines() As String = System.IO.File.ReadAllLines(bmFile)
                Dim tokens() As String
                Dim l As Integer
                Dim ch As Integer
                For Each ln As String In bmLines
                    ' Lines starting with "//" are skipped, which includes the header line
                    ' SaveFile writes.
                    If Not ln.Trim.StartsWith("//") Then
                        tokens = ln.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                        If tokens.Count = 2 Then
                            If Integer.TryParse(tokens(0), l) AndAlso Integer.TryParse(tokens(1), ch) Then
                                ' Lines without exactly two integers, or with a negative value,
                                ' are skipped, so a damaged bookmark file never stops the script
                                ' from opening.
                                If l >= 0 And ch >= 0 Then
                                    RTB.Source.BookMarks.SetBookMark(New Point(l, ch), Integer.MaxValue)
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            Return True
        Catch ex As Exception
            ' Any failure, while loading the text or reading bookmarks, is reported through
            ' ThrowError and signalled to the caller by returning False.
            ThrowError("An error occured while opening a file." & nl & nl & ex.Message, "", _
                       True, True, "An error occured while opening a file: " & ex.Message, True, "", _
                       True, "The following error occured while opening file '" & path & "':" & nl & ex.ToString)
            Return False
        End Try
    End Function
    Public Function SaveFile(ByVal path As String) As Boolean
        Try
            RTB.SaveFile(path)

            ' Save bookmarks
            Dim bmFile As String = System.IO.Path.ChangeExtension(path, "bms")
            ' The header starts with "//" so that OpenFile skips it; each bookmark then follows on
            ' its own line as X then Y, the order OpenFile reads them back.
            Dim str As String = "// Bookmarks for ETScript"
            For Each bm As IBookMark In RTB.Source.BookMarks
                str &= nl & bm.Position.X.ToString & "," & bm.Position.Y.ToString
            Next
            System.IO.File.WriteAllText(bmFile, str)

            Return True
        Catch ex As Exception
            ThrowError("An error occured while saving a file." & nl & nl & ex.Message, "", _
                       True, True, "An error occured while saving a file: " & ex.Message, True, "", _
                       True, "The following error occured while saving file '" & path & "':" & nl & ex.ToString)
            Return False
        End Try
    End Function
    Public Function BackupFile(ByVal path As String) As Boolean
        Try
            ' Writes only the raw text to the given path, with no bookmark file, unlike SaveFile.
            System.IO.File.WriteAllText(path, RTB.Source.Text)
            Return True
        Catch ex As Exception
            ThrowError("An error occured while saving a file." & nl & nl & ex.Message, "", _
                       True, True, "An error occured while saving a file: " & ex.Message, True, "", _
                       True, "The following error occured while saving file '" & path & "':" & nl & ex.ToString)
            Return False
        End Try
    End Function
#End Region

    Public Sub DoSplit()
        If RTB.HorzSplitter Is Nothing OrElse Not RTB.HorzSplitter.Visible Then
            ' Splitting gives the new pane half the editor's height, by integer division: a
            ' 601-pixel editor gets a 300-pixel pane.
            RTB.SplitViewHorz()
            RTB.HorzSplitEdit.Height = RTB.Height \ 2
        Else
            RTB.UnsplitViewHorz()
        End If

        ' Outlining is recomputed once the timer fires, whether the view was split or unsplit.
        outlineTimer.Start()
    End Sub

    Public Sub UpdateTitle()
        Me.Text = MapName
        If DocChanged Then
            ' An asterisk marks unsaved changes, e.g. "test.script*"; the main window's title is
            ' refreshed afterwards.
            Me.Text &= "*"
        End If
        frmMain.UpdateTitle()
    End Sub

    Private Sub ToolBarsManager_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles toolBarMgr.ToolClick
        Select Case e.Tool.Key
            Case "btnCut"
                RTB.Selection.Cut()
            Case "btnCopy"
                RTB.Selection.Copy()
            Case "btnPaste"
                RTB.Selection.Paste()
            Case "Select All"
                RTB.Selection.SelectAll()
            Case "btnToggleOutlining"
                ' Collects the outline ranges at the caret and toggles them, passing the range
                ' found at the caret as the second argument.
                Dim rngs As New List(Of IRange)
                RTB.Outlining.GetOutlineRanges(rngs, RTB.Position)
                RTB.Outlining.ToggleOutlining(rngs, RTB.Outlining.GetOutlineRange(RTB.Position))
            Case "btnCollapseAllOutlining"
                RTB.Outlining.FullCollapse()
            Case "btnExpandAllOutlining"
                RTB.Outlining.FullExpand()
        End Select
    End Sub
    Private Sub RTB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RTB.KeyDown
        ' Paired with RTB_KeyUp: the flag stays false for as long as a key is down.
        ShouldUpdateCurrentClassEvent = False
    End Sub
    Private Sub RTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RTB.KeyUp
        ShouldUpdateCurrentClassEvent = True

        ' Releasing Space, Tab or Return asks the editor for parameter info, which comes back to
        ' RTB_NeedCodeCompletion as a ParameterInfo request.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Return Then
            RTB.ParameterInfo()
        End If
    End Sub
    Private Sub RTB_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB.SelectionChanged
        If My.Settings.ShowClassEventLists Then
            Dim pt As Point = RTB.Position
            ' GetCurrentClass may reparse and reassign Classes, whose setter rebuilds cboClasses;
            ' the combo then holds items for exactly these class objects, so the First lookup by
            ' reference below finds one.
            Dim cur As clsClass = GetCurrentClass(pt)
            Dim curEvt As clsClassEvent = GetCurrentEvent(pt, cur)
            If cur IsNot Nothing Then
                cboClasses.SelectedItem = cboClasses.Items.Cast(Of Object).Where(Function(vli As Infragistics.Win.ValueListItem) vli.DataValue Is cur).First
                ' The event combo is rebuilt from the current class before an event is selected,
                ' for the same reason.
                UpdateEventList(cur)
                If curEvt IsNot Nothing Then
                    cboEvents.SelectedItem = cboEvents.Items.Cast(Of Object).Where(Function(vli As Infragistics.Win.ValueListItem) vli.DataValue Is curEvt).First
                End If
            End If
        End If

        frmMain.CheckSelectionToolStripButtons()
    End Sub
    Private Sub cboClasses_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClasses.SelectionChangeCommitted
        If cboClasses.SelectedItem IsNot Nothing Then
            Dim c As clsClass = TryCast(cboClasses.SelectedItem.DataValue, clsClass)
            If c IsNot Nothing Then
                ' Picking a class selects its first line in the editor, and focus then returns to
                ' the editor.
                SelectClass(c)
            End If
        End If

        Me.ActiveControl = RTB
    End Sub
    Private Sub cboEvents_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEvents.SelectionChangeCommitted
        If cboEvents.SelectedItem IsNot Nothing Then
            Dim ev As clsClassEvent = TryCast(cboEvents.SelectedItem.DataValue, clsClassEvent)
            If ev IsNot Nothing Then
                ' Picking an event selects its first line in the editor, as for classes.
                SelectEvent(ev)
            End If
        End If


        Me.ActiveControl = RTB

    End Sub

    Private Sub cboClasses_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboClasses.BeforeDropDown
        ' The list is reparsed only when the text has changed since the last parse; otherwise the
        ' dropdown shows the classes already held.
        If ShouldUpdateClassList Then
            Classes = GetClasses(RTB)
            ShouldUpdateClassList = False
        End If
    End Sub
    Private Sub cboEvents_BeforeDropDown(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboEvents.BeforeDropDown
        ' The event list is rebuilt for the class at the caret on every dropdown; with the caret
        ' outside any class the list keeps its old items.
        Dim curCls As clsClass = GetCurrentClass(RTB.Position)
        If curCls IsNot Nothing Then
            UpdateEventList(curCls)
        End If
    End Sub

    Public Sub UpdateClassList()
        cboClasses.Items.Clear()
        Dim vli As Infragistics.Win.ValueListItem
        For Each c As clsClass In Classes
            ' Each item keeps the class object as its data value, which the selection handlers
            ' compare by reference.
            vli = New Infragistics.Win.ValueListItem(c, c.Name)
            cboClasses.Items.Add(vli)
        Next
    End Sub
    Public Sub UpdateEventList(ByVal c As clsClass)
        cboEvents.Items.Clear()
        Dim vli As Infragistics.Win.ValueListItem
        For Each e As clsClassEvent In c.Events
            vli = New Infragistics.Win.ValueListItem(e, e.Name)
            cboEvents.Items.Add(vli)
        Next
    End Sub
    Public Function GetCurrentClass(ByVal pt As Point) As clsClass
        If ShouldUpdateClassList Then
            Classes = GetClasses(RTB)
            ShouldUpdateClassList = False
        End If
        If Classes.Count > 0 Then
            Dim curClass As IEnumerable(Of clsClass) = From cls As clsClass In Me.Classes Where pt.Y >= cls.StartLine AndAlso pt.Y <= cls.EndLine Select cls
            If curClass.Count > 0 Then Return curClass.First
        End If
        Return Nothing
    End Function
    Public Function GetCurrentEvent(ByVal pt As Point) As clsClassEvent
        ' Unlike the overload below, this one rebuilds Classes from the editor text on every call
        ' before looking up the class and its event.
        Classes = GetClasses(RTB)
        Dim curClass As clsClass = GetCurrentClass(pt)
        If curClass IsNot Nothing Then
            Dim curEvent As IEnumerable(Of clsClassEvent) = From ev As clsClassEvent In curClass.Events Where pt.Y >= ev.StartLine AndAlso pt.Y <= ev.EndLine Select ev
            If curEvent.Count > 0 Then Return curEvent.First
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Event lookup inside a class already found, with the same inclusive line test; returns
    ''' Nothing when c is Nothing or no event holds the line.
    ''' </summary>
    Public Function GetCurrentEvent(ByVal pt As Point, ByVal c As clsClass) As clsClassEvent
        If c IsNot Nothing Then
            Dim curEvent As IEnumerable(Of clsClassEvent) = From ev As clsClassEvent In c.Events Where pt.Y >= ev.StartLine AndAlso pt.Y <= ev.EndLine Select ev
            If curEvent.Count > 0 Then Return curEvent.First
        End If
        Return Nothing
    End Function

    Public Sub SelectClass(ByVal c As clsClass)
        RTB.Selection.Clear()
        ' Selects the whole first line of the class, from column 0 to that line's length.
        RTB.Selection.SelectionStart = RTB.Source.TextPointToAbsolutePosition(New Point(0, c.StartLine))
        RTB.Selection.SelectionLength = RTB.Lines(c.StartLine).Length
    End Sub
    Public Sub SelectEvent(ByVal e As clsClassEvent)
        RTB.Selection.Clear()
        RTB.Selection.SelectionStart = RTB.Source.TextPointToAbsolutePosition(New Point(0, e.StartLine))
        RTB.Selection.SelectionLength = RTB.Lines(e.StartLine).Length
    End Sub

    Private Sub RTB_SourceStateChanged(ByVal sender As Object, ByVal e As QWhale.Editor.NotifyEventArgs) Handles RTB.SourceStateChanged
        ' Each parse reported by the editor starts the one-shot timer, so outlining runs after
        ' parsing rather than inside the state change.
        If (e.State And SourceState.Parsing) <> 0 AndAlso Not haltOutlineTimer Then
            outlineTimer.Start()
        End If
    End Sub
    Private Sub outlineTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles outlineTimer.Tick
        ' The timer stops after a single tick, so each start gives at most one outlining pass, and
        ' only when the Outline setting is on.
        If My.Settings.Outline Then DoCustomOutlining()
        outlineTimer.Stop()
    End Sub
    Public Sub DoCustomOutlining()
        Try
            RTB.Source.BeginUpdate()

            Dim outlineRange As New List(Of IRange)


            ' Bodies
            Dim startPointBody As Point
            Dim endPointBody As Point
            ' The class list is reparsed only if the text has changed since the last parse.
            If ShouldUpdateClassList Then Classes = GetClasses(RTB)
            For Each cls As clsClass In Classes
                startPointBody = New Point(0, cls.StartLine)
                endPointBody = New Point(RTB.Lines(cls.EndLine).Length, cls.EndLine)
                outlineRange.Add(New OutlineRange(startPointBody, endPointBody, 0, cls.Name & " ..."))

                For Each ev As clsClassEvent In cls.Events
                    startPointBody = New Point(0, ev.StartLine)
                    endPointBody = New Point(RTB.Lines(ev.EndLine).Length, ev.EndLine)
                    ' Events nest one level under their class at level 1, with the same line-span
                    ' rule.
                    outlineRange.Add(New OutlineRange(startPointBody, endPointBody, 1, ev.Name & " ..."))
                Next
            Next


            ' The collected ranges are passed to SetOutlineRanges together in one call.
            RTB.Outlining.SetOutlineRanges(outlineRange, True)
        Finally
            ' EndUpdate sits in Finally so the BeginUpdate above is always balanced, even when a
            ' line index or parse fails.
            RTB.Source.EndUpdate()
        End Try
    End Sub

    Private Sub RTB_NeedCodeCompletion(ByVal sender As Object, ByVal e As CodeCompletionArgs)
        Dim pt As Point = RTB.Position
        Dim ln As String = RTB.Lines(pt.Y)
        ' The word at the caret runs on to the next space or tab; with white space on both sides
        ' of the caret there is none.
        Dim inWord As Boolean = pt.X > 0 AndAlso Not Char.IsWhiteSpace(ln(pt.X - 1))
        Dim x As Integer = ln.IndexOfAny(New Char() {" "c, ControlChars.Tab}, pt.X)
        If x < 0 Then x = ln.Length
        Dim word As String = String.Empty
        ' Traced on "wait 50" with the caret at column 7: inWord is true, no space follows so x =
        ' 7, and the word is "50". With the caret after "wait " at column 5 of "wait ", the word
        ' stays empty.
        If inWord OrElse x > pt.X Then word = GetCurrentWord(New Point(x, pt.Y))

        ' The parameter the caret is in (or before); -1 is the keyword itself. Some keywords are
        ' two words long, e.g. "wait random".
        Dim parm As Integer = GetCurrentParameterIndex(pt)
        ' On "wait 50" at column 7 two tokens precede the caret, giving 1, and being inside a word
        ' lowers it to 0, the first parameter; after "wait " it is 0 without the decrement.
        If inWord Then parm -= 1
        Dim kw As clsKeyword = GetKeyWord(GetFirstWord(pt))
        Dim toks() As String = ln.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        If toks.Length > 1 AndAlso GetKeyWord(toks(0) & " " & toks(1)) IsNot Nothing Then
            kw = GetKeyWord(toks(0) & " " & toks(1))
            ' A two-word keyword counts its second word as part of the keyword, so the index drops
            ' by one more.
            parm -= 1
        End If

        If e.CompletionType = CodeCompletionType.ParameterInfo Then
            If kw Is Nothing Then Exit Sub
            Dim parms As List(Of clsParameter) = GetParameters(kw)
            Dim cur As clsParameter = Nothing
            ' An index out of range leaves no parameter highlighted, but the hint is still shown.
            If parm >= 0 AndAlso parm < parms.Count Then cur = parms(parm)
            e.Provider = New CodeCompletionHint With {.Text = "<b>" & kw.Name & "</b> " & GetParameterDisplayList(parms, cur) & "<p>" & kw.Description & "</p>"}
            e.NeedShow = True
            Exit Sub
        End If

        ' The members that fit the place of the caret: accum operators after "accum N" or
        ' "globalaccum N"; events where an event name stands (in a class, outside its events or on
        ' an event's first line); else keywords and the BSP's script and target names.
        Dim members As IListMembers = New ListMembers
        members.Images = iml
        Dim cls As clsClass = GetCurrentClass(pt)
        Dim ev As clsClassEvent = GetCurrentEvent(pt, cls)
        ' After "accum 3 " the caret stands at parameter 1, the operator position; only operators
        ' with a non-empty UseAccumPreString are offered there.
        If kw IsNot Nothing AndAlso (kw.Name = "accum" OrElse kw.Name = "globalaccum") AndAlso parm = 1 Then
            For Each op As clsOperator In Operators
                If op.UseAccumPreString <> String.Empty Then AddListMember(members, op.Name, GetOperatorDescription(op), 1)
            Next
        ElseIf cls IsNot Nothing AndAlso pt.Y > cls.StartLine AndAlso (ev Is Nothing OrElse pt.Y = ev.StartLine) Then
            For Each evt As clsEvent In EventsList
                AddListMember(members, evt.Name, GetEventDescription(evt), 2)
            Next
        Else
            For Each k As clsKeyword In KeyWords
                AddListMember(members, k.Name, GetKeywordDescription(k), 0)
            Next
            For Each ent As clsEntity In Entities
                ' Script name and target name of each entity are both offered, with image indexes
                ' 3 and 4; AddListMember drops duplicates and empty names.
                AddListMember(members, ent.ScriptName, GetScriptnameDescription(ent), 3)
                AddListMember(members, ent.TargetName, GetTargetnameDescription(ent), 4)
            Next
        End If

        If e.CompletionType = CodeCompletionType.QuickInfo Then
            ' The member of this place first ("trigger" is a keyword and an event), then any kind.
            Dim s As String = Nothing
            For i As Integer = 0 To members.Count - 1
                ' AddListMember keeps names unique, so at most one member matches and the loop
                ' order does not matter.
                If members(i).Name = word Then s = members(i).Description
            Next
            If s Is Nothing AndAlso word <> String.Empty Then
                If GetKeyWord(word) IsNot Nothing Then
                    s = GetKeywordDescription(GetKeyWord(word))
                ElseIf GetOperator(word) IsNot Nothing Then
                    s = GetOperatorDescription(GetOperator(word))
                ElseIf GetEvent(word) IsNot Nothing Then
                    s = GetEventDescription(GetEvent(word))
                ElseIf GetScriptname(word) IsNot Nothing Then
                    s = GetScriptnameDescription(GetScriptname(word))
                ElseIf GetTargetname(word) IsNot Nothing Then
                    s = GetTargetnameDescription(GetTargetname(word))
                End If
            End If
            e.Provider = New CodeCompletionHint With {.Text = s}
            e.NeedShow = s IsNot Nothing
            Exit Sub
        End If

        ' Complete Word puts a member that alone fits the word in its place; otherwise, and for
        ' List Members, the list is shown with the nearest member selected.
        Dim idx As Integer
        ' FindMember runs for every request type; its index selects the nearest member in the
        ' shown list even when no match is unique.
        If FindMember(word, members, idx) AndAlso e.CompletionType = CodeCompletionType.CompleteWord Then
            ' The word ends at x, so replacing starts word.Length characters earlier: with "wai"
            ' ending at column 7 on a line of "    wai", columns 4 to 7 are replaced.
            RTB.Selection.SelectionStart = RTB.Source.TextPointToAbsolutePosition(New Point(x - word.Length, pt.Y))
            RTB.Selection.SelectionLength = word.Length
            RTB.Selection.SelectedText = members(idx).Name
        Else
            e.Provider = members
            e.SelIndex = idx
            e.NeedShow = True
        End If
    End Sub
    Private Sub AddListMember(ByVal members As IListMembers, ByVal name As String, ByVal descr As String, ByVal img As Integer)
        ' Empty names and names already listed (an entity's scriptname is often its targetname)
        ' are skipped.
        If name = String.Empty Then Exit Sub
        ' A linear scan over the members added so far, so filling the list grows with the square
        ' of the member count.
        For i As Integer = 0 To members.Count - 1
            If members(i).Name = name Then Exit Sub
        Next
        Dim m As IListMember = members.AddMember()
        m.Name = name
        m.Description = descr
        m.ImageIndex = img
    End Sub

    Public Function GetCurrentParameterIndex(ByVal p As Point) As Integer
        Dim ln As String = RTB.Lines(p.Y)
        ' Only text before the caret counts; the result is the number of tokens there minus one,
        ' so "accum 3 " gives 1 and an empty prefix gives -1.
        ln = ln.Substring(0, p.X)
        Dim toks As String() = ln.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
        Return toks.Count - 1
    End Function
    Public Function GetParameterDisplayList(ByVal parms As List(Of clsParameter), ByVal curParm As clsParameter) As String
        Dim s As String = String.Empty
        For Each p As clsParameter In parms
            ' Optional parameters are shown in braces and required ones in square brackets, with
            ' the current one wrapped in bold: "[time] {flag}" with time current becomes
            ' "<b>[time] </b>{flag} ".
            If p Is curParm Then s &= "<b>"
            If p.Opt Then
                s &= "{" & p.Name & "} "
            Else
                s &= "[" & p.Name & "] "
            End If
            If p Is curParm Then s &= "</b>"
        Next
        Return s
    End Function
    Public Function GetKeywordDescription(ByVal kw As clsKeyword) As String
        ' The signature line comes first, then the description marked "(Keyword)", then one
        ' paragraph for each parameter.
        Dim s As String = "<b>" & kw.Name & "</b> "
        For Each p As clsParameter In kw.Parameters
            If p.Opt Then
                s &= "{" & p.Name & "} "
            Else
                s &= "[" & p.Name & "] "
            End If
        Next
        s &= "<p>(Keyword) " & kw.Description & "</p>"
        For Each p As clsParameter In kw.Parameters
            If p.Opt Then
                s &= "<p>{" & p.Name & "} (Optional) - " & p.Description & "</p>"
            Else
                s &= "<p>[" & p.Name & "] - " & p.Description & "</p>"
            End If
        Next
        Return s
    End Function
    Public Function GetOperatorDescription(ByVal op As clsOperator) As String
        ' An operator's text starts with its UseAccumPreString, then its pre-parameters, the bold
        ' name and its post-parameters, with one paragraph per parameter afterwards.
        Dim s As String = op.UseAccumPreString
        For Each p As clsParameter In op.PreParameters
            If p.Opt Then
                s &= "{" & p.Name & "} "
            Else
                s &= "[" & p.Name & "] "
            End If
        Next
        s &= "<b>" & op.Name & "</b> "
        For Each p As clsParameter In op.PostParameters
            If p.Opt Then
                s &= "{" & p.Name & "} "
            Else
                s &= "[" & p.Name & "] "
            End If
        Next
        s &= "<p>(Operator) " & op.Description & "</p>"
        For Each p As clsParameter In op.PreParameters
            If p.Opt Then
                s &= "<p>{" & p.Name & "} (Optional) - " & p.Description & "</p>"
            Else
                s &= "<p>[" & p.Name & "] - " & p.Description & "</p>"
            End If
        Next
        For Each p As clsParameter In op.PostParameters
            If p.Opt Then
                s &= "<p>{" & p.Name & "} (Optional) - " & p.Description & "</p>"
            Else
                s &= "<p>[" & p.Name & "] - " & p.Description & "</p>"
            End If
        Next

        Return s
    End Function
    Public Function GetEventDescription(ByVal ev As clsEvent) As String
        Dim s As String = "<b>" & ev.Name & "</b> "
        For Each p As clsParameter In ev.Parameters
            If p.Opt Then
                s &= "{" & p.Name & "} "
            Else
                s &= "[" & p.Name & "] "
            End If
        Next
        s &= "<p>(Event) " & ev.Description & "</p>"
        For Each p As clsParameter In ev.Parameters
            If p.Opt Then
                s &= "<p>{" & p.Name & "} (Optional) - " & p.Description & "</p>"
            Else
                s &= "<p>[" & p.Name & "] - " & p.Description & "</p>"
            End If
        Next

        Return s
    End Function
    Public Function GetScriptnameDescription(ByVal ent As clsEntity) As String
        ' The entity's class name follows the script name in parentheses.
        Dim s As String = "<b>" & ent.ScriptName & "</b> (" & ent.ClassName & ")"
        s &= "<p>A Scriptname found in the BSP file.</p>"

        Return s
    End Function
    Public Function GetTargetnameDescription(ByVal ent As clsEntity) As String
        Dim s As String = "<b>" & ent.TargetName & "</b> (" & ent.ClassName & ")"
        s &= "<p>A Targetname found in the BSP file.</p>"

        Return s
    End Function

    Public Function GetKeyWord(ByVal name As String) As clsKeyword
        ' Returns the first keyword whose name equals the given one, or Nothing when none does.
        Dim results As IEnumerable(Of clsKeyword) = From kw As clsKeyword In KeyWords Where kw.Name = name Select kw
        If results IsNot Nothing AndAlso results.Count > 0 Then Return results.ElementAt(0)
        Return Nothing
    End Function
    Public Function GetOperator(ByVal name As String) As clsOperator
        Dim results As IEnumerable(Of clsOperator) = From op As clsOperator In Operators Where op.Name = name Select op
        If results IsNot Nothing AndAlso results.Count > 0 Then Return results.ElementAt(0)
        Return Nothing
    End Function
    Public Function GetEvent(ByVal name As String) As clsEvent
        Dim results As IEnumerable(Of clsEvent) = From ev As clsEvent In EventsList Where ev.Name = name Select ev
        If results IsNot Nothing AndAlso results.Count > 0 Then Return results.ElementAt(0)
        Return Nothing
    End Function
    Public Function GetScriptname(ByVal name As String) As clsEntity
        ' Entities is searched as loaded from the BSP file; the first entity with that script name
        ' wins.
        Dim results As IEnumerable(Of clsEntity) = From ent As clsEntity In Entities Where ent.ScriptName = name Select ent
        If results IsNot Nothing AndAlso results.Count > 0 Then Return results.ElementAt(0)
        Return Nothing
    End Function
    Public Function GetTargetname(ByVal name As String) As clsEntity
        Dim results As IEnumerable(Of clsEntity) = From ent As clsEntity In Entities Where ent.TargetName = name Select ent
        If results IsNot Nothing AndAlso results.Count > 0 Then Return results.ElementAt(0)
        Return Nothing
    End Function

    Public Function GetMatchingKeywords(ByVal str As String) As List(Of clsKeyword)
        ' The GetMatching functions use String.StartsWith, so an empty string matches every entry.
        Return (From kw As clsKeyword In KeyWords Where kw.Name.StartsWith(str) Select kw).ToList
    End Function
    Public Function GetMatchingOperators(ByVal str As String) As List(Of clsOperator)
        Return (From o As clsOperator In Operators Where o.Name.StartsWith(str) Select o).ToList
    End Function
    Public Function GetMatchingEvents(ByVal str As String) As List(Of clsEvent)
        Return (From e As clsEvent In EventsList Where e.Name.StartsWith(str) Select e).ToList
    End Function
    Public Function GetMatchingScriptnames(ByVal str As String) As List(Of clsEntity)
        Return (From e As clsEntity In Entities Where e.ScriptName.StartsWith(str) Select e).ToList
    End Function
    Public Function GetMatchingTargetnames(ByVal str As String) As List(Of clsEntity)
        Return (From e As clsEntity In Entities Where e.TargetName.StartsWith(str) Select e).ToList
    End Function

    Public Function GetParameters(ByVal keyword As clsKeyword) As List(Of clsParameter)
        ' Nothing, or a keyword not held in KeyWords, yields a new empty list, so callers can
        ' range-check an index against Count without a null check.
        If keyword IsNot Nothing AndAlso KeyWords.Contains(keyword) Then
            Return keyword.Parameters
        Else
            Return New List(Of clsParameter)
        End If
    End Function
    Public Function GetCurrentWord(ByVal pt As Point) As String
        Dim ln As String = RTB.Lines(pt.Y)
        ' Takes the text before the column, trimmed, then its last space- or tab-separated piece:
        ' "  wait 50" at column 9 gives "50".
        ln = ln.Substring(0, pt.X).Trim
        If ln.Contains(" ") Or ln.Contains(ControlChars.Tab) Then
            ln = ln.Substring(ln.LastIndexOfAny(New Char() {" "c, ControlChars.Tab})).Trim
        End If
        Return ln
    End Function
    Public Function GetFirstWord(ByVal pt As Point) As String
        Dim ln As String = RTB.Lines(pt.Y).Trim
        If ln <> String.Empty Then
            ' Comment text is cut first and then everything from the first quote, so a keyword is
            ' never taken from inside either; `accum 3 set 1 // x` gives "accum".
            If ln.Contains("//") Then ln = ln.Substring(0, ln.IndexOf("//")).Trim
            If ln.Contains("""") Then ln = ln.Substring(0, ln.IndexOf(""""c)).Trim
            If ln.Contains(" ") Then ln = ln.Substring(0, ln.IndexOf(" "c)).Trim
            If ln.Contains(ControlChars.Tab) Then ln = ln.Substring(0, ln.IndexOf(ControlChars.Tab)).Trim
        End If
        Return ln
    End Function

    Private Function FindMember(ByVal name As String, ByVal members As CodeCompletion.IListMembers, ByRef idx As Integer) As Boolean
        idx = -1
        If name = String.Empty Then Return False

        ' Names are copied into a sorted list that keeps each member's original position, so an
        ' index found in the sorted order can be mapped back to the unsorted members.
        Dim list As ISortList(Of MemberItem) = New SortList(Of MemberItem)
        For i As Integer = 0 To members.Count - 1
            list.Add(New MemberItem(members(i).Name, i))
        Next
        Dim comparer As MemberItemComparer = New MemberItemComparer
        list.Sort(comparer)
        If comparer.FindPartial(list, name, idx) Then
            ' A match counts as unique only if the next sorted name does not also match: with
            ' "trigger", "wait" and "wait random" listed, "tri" is unique but "wai" is not.
            Dim unique As Boolean = idx = list.Count - 1 OrElse Not comparer.PartialCompare(name, list(idx + 1)) = 0
            idx = list(idx).Index
            Return unique
        End If

        ' With no match the name is shortened one character at a time until a prefix matches; that
        ' member's index is returned for list selection, with False so nothing is inserted. "waix"
        ' settles on the members matching "wai".
        While name <> String.Empty
            name = name.Substring(0, name.Length - 1)
            If name <> String.Empty AndAlso comparer.FindPartial(list, name, idx) Then
                idx = list(idx).Index
                Return False
            End If
        End While

        idx = -1
        Return False
    End Function
    Private Class MemberItem
        Public str As String
        Public Index As Integer
        Public Sub New(ByVal s As String, ByVal itemIndex As Integer)
            str = s
            Index = itemIndex
        End Sub
        Public Overrides Function ToString() As String
            Return str
        End Function
    End Class
    Private Class MemberItemComparer
        Implements IComparer(Of MemberItem)
        Public Function PartialCompare(ByVal x As Object, ByVal y As Object) As Integer
            Dim s1 As String = x.ToString
            Dim s2 As String = y.ToString

            ' Compares case-insensitively over the shorter length only, so it returns 0 when
            ' either string begins with the other: "wai" against "wait" gives 0 either way.
            Return String.Compare(s1, 0, s2, 0, Math.Min(s1.Length, s2.Length), True)
        End Function
        Public Function FindPartial(ByVal list As ISortList(Of MemberItem), ByVal name As String, ByRef idx As Integer) As Boolean
            list.FindFirst(New MemberItem(name, -1), idx, Me)
            ' The position FindFirst returns is accepted only if it is inside the list and its
            ' name partially matches.
            Return (idx >= 0 AndAlso idx < list.Count) AndAlso 0 = PartialCompare(name, list(idx).ToString)
        End Function

        Public Function Compare(ByVal x As MemberItem, ByVal y As MemberItem) As Integer Implements System.Collections.Generic.IComparer(Of MemberItem).Compare
            ' Full case-insensitive ordering, used to sort the member list.
            Return String.Compare(x.str, y.str, True)
        End Function
    End Class

#Region " FORMATTING "
    Public Sub Format()
        FormatText(0, RTB.Lines.Count - 1)
    End Sub
    Public Sub FormatSelection()
        Dim startLine As Integer = RTB.Source.AbsolutePositionToTextPoint(RTB.Selection.SelectionStart).Y
        ' The end line is taken from the position just past the selection.
        Dim endLine As Integer = RTB.Source.AbsolutePositionToTextPoint(RTB.Selection.SelectionStart + RTB.Selection.SelectionLength).Y
        FormatText(startLine, endLine)
    End Sub
    Private Sub FormatText(ByVal startLine As Integer, ByVal endLine As Integer)
        Dim pos As Point = RTB.Position
        RTB.BeginUpdate()


        Dim ln As String
        Dim cnt As Integer = 0

        ' Every line from the top is scanned even for a partial range, so the brace depth at
        ' startLine already counts the braces above it.
        For i As Integer = 0 To RTB.Lines.Count - 1
            ln = RTB.Lines(i)
            ' Text from a comment marker or a quote onward is ignored when counting braces.
            If ln.Contains("//") Then
                ln = ln.Substring(0, ln.IndexOf("//"))
            End If
            If ln.Contains("""") Then
                ln = ln.Substring(0, ln.IndexOf(""""c))
            End If

            If ln.Contains("}") Then
                ' A line with "}" is dedented before it is written, and the depth never drops
                ' below zero.
                If cnt > 0 Then cnt -= 1
            End If

            If i >= startLine AndAlso i <= endLine Then
                If My.Settings.UseSpaces Then
                    ' Indentation is four spaces or one tab per level. For "trigger x", "{", "wait
                    ' 5", "}" the brace lines stay at depth 0 and "wait 5" gets one level.
                    RTB.Lines(i) = New String(" "c, 4 * cnt) & RTB.Lines(i).Trim
                Else
                    RTB.Lines(i) = New String(ControlChars.Tab, cnt) & RTB.Lines(i).Trim
                End If
            End If

            If ln.Contains("{") Then
                ' A "{" raises the depth only for the lines after it.
                cnt += 1
            End If

        Next

        RTB.EndUpdate()
        ' The caret is put back at the line and column it had before reindenting.
        RTB.Position = pos
    End Sub
#End Region

#Region " BRACE COUNTING "
    Public Sub BraceCount()
        ' Errors from an earlier count are cleared before recounting.
        VbParser1.SyntaxTree.Root.Errors = New SyntaxError() {}
        Dim ln As String
        Dim cnt As Integer = 0

        For i As Integer = 0 To RTB.Lines.Count - 1
            ln = RTB.Lines(i)
            If ln.Contains("//") Then
                ln = ln.Substring(0, ln.IndexOf("//"))
            End If
            If ln.Contains("""") Then
                ln = ln.Substring(0, ln.IndexOf(""""c))
            End If

            ' A line is counted once: a line with "{" is not checked for "}", whatever else it
            ' holds.
            If ln.Contains("{") Then
                cnt += 1
                ' Depth above two is reported: a third nested "{" brings cnt to 3 and marks that
                ' brace.
                If cnt > 2 Then
                    ' The column is taken from the cut line, which keeps its start, so it matches
                    ' the brace's column in the editor; the error covers that one character.
                    Dim sp As Point = New Point(ln.IndexOf("{"c), i)
                    Dim err As New SyntaxError(sp, "Syntax Error", "Too many opening braces found.")
                    err.Range.StartPoint = sp
                    err.Range.EndPoint = New Point(sp.X + 1, sp.Y)
                    VbParser1.SyntaxTree.Root.AddError(err)
                End If
            ElseIf ln.Contains("}") Then
                cnt -= 1
                ' Any "}" that takes the depth below zero is reported, and the count is not reset
                ' afterwards.
                If cnt < 0 Then
                    Dim sp As Point = New Point(ln.IndexOf("}"c), i)
                    Dim err As New SyntaxError(sp, "Syntax Error", "Too many closing braces found.")
                    err.Range.StartPoint = sp
                    err.Range.EndPoint = New Point(sp.X + 1, sp.Y)
                    VbParser1.SyntaxTree.Root.AddError(err)
                End If
            End If
        Next

        ' The collected errors are highlighted in the editor through its ITextErrors interface.
        CType(RTB.Source, ITextErrors).HighlightSyntaxErrors()
    End Sub
#End Region
End Class
