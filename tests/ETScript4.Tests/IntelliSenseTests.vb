Imports ETScript4
Imports System.Drawing
Imports QWhale.Syntax.CodeCompletion

Public Class IntelliSenseTests

    ' Two classes; game_manager has the events spawn (lines 2-7) and "trigger open" (8-11), door1
    ' has spawn (17-19) and a free line (16) outside its events.
    Private Shared ReadOnly Lines As String() = {
        "game_manager", "{", vbTab & "spawn", vbTab & "{", vbTab & vbTab & "accum 1 set 0", vbTab & vbTab & "trig",
        vbTab & vbTab & "wai", vbTab & "}", vbTab & "trigger open", vbTab & "{", vbTab & vbTab & "wait random ", vbTab & "}", "}",
        "", "door1", "{", vbTab, vbTab & "spawn", vbTab & "{", vbTab & "}", "}"}

    ''' <summary>A new document holding Lines, with entities as if read from its BSP.</summary>
    Private Shared Function NewDoc() As frmDoc
        UI.Main()
        UI.CloseDocs()
        Global.ETScript4.My.MySettings.Default.ShowClassEventLists = True
        Dim doc = UI.Main().NewFile()
        doc.RTB.Text = String.Join(vbCrLf, Lines)
        doc.Entities = New List(Of clsEntity) From {New clsEntity("func_door", "door1", "door1"),
                                                   New clsEntity("trigger_multiple", "", "gate_t"),
                                                   New clsEntity("script_mover", "lift", "lift_t")}
        UI.Pump()
        Return doc
    End Function

    ''' <summary>Runs an IntelliSense command (a tool of the main window) with the caret at col,
    ''' line and returns what frmDoc's handler put into the editor's arguments.</summary>
    Private Shared Function Ask(ByVal doc As frmDoc, ByVal tool As String, ByVal col As Integer, ByVal line As Integer) As CodeCompletionArgs
        Dim got As CodeCompletionArgs = Nothing
        Dim h As CodeCompletionEvent = Sub(s, e) got = e
        AddHandler doc.RTB.NeedCodeCompletion, h
        doc.RTB.Position = New Point(col, line)
        UI.Click(tool)
        RemoveHandler doc.RTB.NeedCodeCompletion, h
        Return got
    End Function

    Private Shared Function Names(ByVal e As CodeCompletionArgs) As List(Of String)
        Dim m = DirectCast(e.Provider, IListMembers)
        Return Enumerable.Range(0, m.Count).Select(Function(i) m(i).Name).ToList()
    End Function

    Private Shared Function Member(ByVal e As CodeCompletionArgs, ByVal name As String) As IListMember
        Dim m = DirectCast(e.Provider, IListMembers)
        Return Enumerable.Range(0, m.Count).Select(Function(i) m(i)).First(Function(x) x.Name = name)
    End Function

    ''' <summary>List Members: accum operators after "accum N", events on a free line of a
    ''' class, else keywords and distinct BSP script and target names; the member matching the
    ''' word at the caret is preselected; typing "." (one of the parser's completion characters) lists them too.</summary>
    <Fact>
    Public Sub ListMembersFitThePlaceOfTheCaret()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Dim e = Ask(doc, "btnListMembers", 10, 4)
                   Assert.True(e.NeedShow)
                   Dim accumOps = Operators.Where(Function(o) o.UseAccumPreString <> String.Empty).Select(Function(o) o.Name)
                   Assert.Equal(accumOps, Names(e))
                   Assert.Equal(13, Names(e).Count)
                   Assert.Equal("set", Names(e)(e.SelIndex))
                   Assert.Equal(1, Member(e, "inc").ImageIndex)
                   Assert.True(doc.RTB.CodeCompletionBox.Visible)

                   e = Ask(doc, "btnListMembers", 1, 16)
                   Assert.Equal(EventsList.Select(Function(x) x.Name), Names(e))
                   Assert.Equal(2, Member(e, "spawn").ImageIndex)
                   Assert.Contains("(Event) Raised when the current entity spawns", Member(e, "spawn").Description)

                   e = Ask(doc, "btnListMembers", 6, 5)
                   Dim kws = KeyWords.Select(Function(k) k.Name).Distinct()
                   Assert.Equal(kws.Concat({"door1", "gate_t", "lift", "lift_t"}), Names(e))
                   Assert.Equal({0, 3, 4, 3, 4}, {"wait", "door1", "gate_t", "lift", "lift_t"}.Select(Function(n) Member(e, n).ImageIndex))
                   Assert.Equal("trigger", Names(e)(e.SelIndex))
                   Assert.Contains("(Keyword) Calls a specified Event", Member(e, "trigger").Description)

                   Dim got As CodeCompletionArgs = Nothing
                   AddHandler doc.RTB.NeedCodeCompletion, Sub(s, a) got = a
                   UI.Type(doc.RTB, "x"c)
                   Assert.Null(got)
                   UI.Type(doc.RTB, "."c)
                   Assert.Equal(vbTab & vbTab & "trigx.", doc.RTB.Lines(5))
                   Assert.Equal(CodeCompletionType.ListMembers, got.CompletionType)
               End Sub)
    End Sub

    ''' <summary>Complete Word: a unique prefix is completed in place; a prefix that several
    ''' members share shows the list at the first of them, which stays open when Space is released.</summary>
    <Fact>
    Public Sub CompleteWordCompletesUniquePrefixElseLists()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Dim e = Ask(doc, "btnCompleteKeyword", 6, 5)
                   Assert.False(e.NeedShow)
                   Assert.Equal(vbTab & vbTab & "trigger", doc.RTB.Lines(5))
                   Assert.False(doc.RTB.CodeCompletionBox.Visible)

                   e = Ask(doc, "btnCompleteKeyword", 5, 6)
                   Assert.True(e.NeedShow)
                   Assert.Equal("wait", Names(e)(e.SelIndex))
                   Assert.Equal(vbTab & vbTab & "wai", doc.RTB.Lines(6))
                   UI.Raise(doc, "RTB_KeyUp", doc.RTB, New KeyEventArgs(Keys.Space))
                   Assert.True(doc.RTB.CodeCompletionBox.Visible)
               End Sub)
    End Sub

    ''' <summary>A member picked from the list (double-click) replaces the word at the caret.</summary>
    <Fact>
    Public Sub PickedMemberReplacesWord()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Ask(doc, "btnListMembers", 5, 6)
                   Dim box = doc.RTB.CodeCompletionBox
                   Assert.True(box.Visible)
                   Assert.Equal("wait", box.SelectedItem.ToString())
                   box.SelectedIndex = box.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToList().IndexOf("wait random")
                   box.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
                   Assert.False(box.Visible)
                   Assert.Equal(vbTab & vbTab & "wait random", doc.RTB.Lines(6))
               End Sub)
    End Sub

    ''' <summary>Quick Info: the description of the word under the caret, as the member of
    ''' that place ("trigger" on an event line is the event); nothing for no word.</summary>
    <Fact>
    Public Sub QuickInfoDescribesWordUnderCaret()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Dim e = Ask(doc, "btnQuickInfo", 11, 4)
                   Assert.True(e.NeedShow)
                   Assert.Equal(doc.GetOperatorDescription(doc.GetOperator("set")), DirectCast(e.Provider, CodeCompletionHint).Text)
                   Assert.Contains("(Operator) Sets the value of an accum.", DirectCast(e.Provider, CodeCompletionHint).Text)

                   e = Ask(doc, "btnQuickInfo", 3, 8)
                   Assert.Contains("(Event) A user-defined Event", DirectCast(e.Provider, CodeCompletionHint).Text)

                   e = Ask(doc, "btnQuickInfo", 1, 16)
                   Assert.False(e.NeedShow)
               End Sub)
    End Sub

    ''' <summary>Parameter Info: the keyword starting the line with its parameters, the current
    ''' one in bold (two-word keywords count as one), and its description; shown after Space too.</summary>
    <Fact>
    Public Sub ParameterInfoMarksCurrentParameter()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Dim e = Ask(doc, "btnParameterInfo", 10, 4)
                   Assert.True(e.NeedShow)
                   Dim kw = doc.GetKeyWord("accum")
                   Assert.Equal("<b>accum</b> [index] <b>[operator] </b>[value] <p>" & kw.Description & "</p>", DirectCast(e.Provider, CodeCompletionHint).Text)

                   Dim got As CodeCompletionArgs = Nothing
                   AddHandler doc.RTB.NeedCodeCompletion, Sub(s, a) got = a
                   doc.RTB.Position = New Point(14, 10)
                   UI.Raise(doc, "RTB_KeyUp", doc.RTB, New KeyEventArgs(Keys.Space))
                   Dim p = doc.GetKeyWord("wait random").Parameters
                   Assert.StartsWith("<b>wait random</b> <b>[" & p(0).Name & "] </b>[" & p(1).Name & "]", DirectCast(got.Provider, CodeCompletionHint).Text)

                   got = Nothing
                   doc.RTB.Position = New Point(1, 16)
                   UI.Raise(doc, "RTB_KeyUp", doc.RTB, New KeyEventArgs(Keys.Space))
                   Assert.False(got.NeedShow)
               End Sub)
    End Sub

    ''' <summary>The class and event combos follow the caret; picking a class or an event
    ''' selects its line.</summary>
    <Fact>
    Public Sub CombosFollowCaretAndPickSelectsLine()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   doc.RTB.Position = New Point(2, 10)
                   Assert.Equal("game_manager", doc.cboClasses.SelectedItem.DisplayText)
                   Assert.Equal({"spawn", "trigger open"}, doc.cboEvents.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText))
                   Assert.Equal("trigger open", doc.cboEvents.SelectedItem.DisplayText)
                   doc.RTB.Position = New Point(1, 18)
                   Assert.Equal("door1", doc.cboClasses.SelectedItem.DisplayText)
                   Assert.Equal({"spawn"}, doc.cboEvents.Items.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText))

                   doc.cboClasses.SelectedIndex = 0
                   UI.Raise(doc, "cboClasses_SelectionChanged", doc.cboClasses, EventArgs.Empty)
                   Assert.Equal("game_manager", doc.RTB.Selection.SelectedText)
                   doc.cboEvents.SelectedIndex = 1
                   UI.Raise(doc, "cboEvents_SelectionChanged", doc.cboEvents, EventArgs.Empty)
                   Assert.Equal(vbTab & "trigger open", doc.RTB.Selection.SelectedText)
                   Assert.Equal("trigger open", doc.cboEvents.SelectedItem.DisplayText)
               End Sub)
    End Sub

    ''' <summary>Next/Previous Class and Event step from the caret's class and event and wrap
    ''' around, also after an edit has rebuilt the class list.</summary>
    <Fact>
    Public Sub NextPreviousClassAndEventWrapAround()
        UI.Run(Sub()
                   Dim doc = NewDoc()
                   Dim at = Function(tool As String) As Integer
                                UI.Click(tool)
                                Return doc.RTB.Position.Y
                            End Function
                   doc.RTB.Position = New Point(0, 16)
                   Assert.Equal(0, at("btnNextClass"))
                   Assert.Equal(14, at("btnNextClass"))
                   Assert.Equal(0, at("btnPrevClass"))
                   Assert.Equal(14, at("btnPrevClass"))

                   doc.RTB.Position = New Point(2, 4)
                   Assert.Equal(8, at("btnNextEvent"))
                   Assert.Equal(2, at("btnNextEvent"))
                   Assert.Equal(8, at("btnPrevEvent"))
                   Assert.Equal(2, at("btnPrevEvent"))

                   ' A class added after door1; then typing in door1 (into the editor's text view, as
                   ' the keyboard does) leaves the combos stale until the next step rebuilds them.
                   doc.RTB.Position = New Point(0, 20)
                   doc.RTB.Selection.SelectedText = "}" & vbCrLf & "lift" & vbCrLf & "{" & vbCrLf & vbTab & "spawn" & vbCrLf & vbTab & "{" & vbCrLf & vbTab & "}" & vbCrLf
                   Dim view = UI.View(doc.RTB)
                   doc.RTB.Position = New Point(1, 16)
                   view.SelectedText = "x"
                   Assert.Equal(21, at("btnNextClass"))
                   doc.RTB.Position = New Point(1, 16)
                   view.SelectedText = "x"
                   Assert.Equal(0, at("btnPrevClass"))
                   Assert.Equal(21, at("btnPrevClass"))
                   doc.RTB.Position = New Point(2, 4)
                   view.SelectedText = vbLf
                   Assert.Equal(9, at("btnNextEvent"))
               End Sub)
    End Sub
End Class
