Imports ETScript4
Imports System.Drawing
Imports QWhale.Common
Imports QWhale.Editor.TextSource

''' <summary>
''' Each test builds its own document through Doc or opens a script, and changes shared settings
''' only inside Try/Finally blocks that put them back. This matters because the settings object and
''' the main form are default instances shared by every test in the run.
''' </summary>
Public Class EditorTests

    ''' <summary>A new document holding text (lines split by vbLf), the only one open.</summary>
    Private Shared Function Doc(ByVal text As String) As frmDoc
        UI.CloseDocs()
        Dim d = UI.Main().NewFile()
        ' Setting Text replaces whatever NewFile put in the new document (FileTests shows New
        ' filling in a template), so each test starts from exactly the text it passes.
        d.RTB.Text = text
        UI.Pump()
        Return d
    End Function

    ''' <summary>Selects from (x1, y1) to (x2, y2).</summary>
    Private Shared Sub SelectText(ByVal d As frmDoc, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        ' TextPointToAbsolutePosition turns a (column, line) point into a character offset. For
        ' example, in "wait 50" & vbLf & "trigger self go", (5, 0) gives 5 and (7, 0) gives 7, so
        ' the selection covers "50".
        Dim a = d.RTB.Source.TextPointToAbsolutePosition(New Point(x1, y1))
        d.RTB.Selection.SelectionStart = a
        ' The length is the difference of the two offsets, so (x2, y2) is expected to lie at or
        ' after (x1, y1) in the text.
        d.RTB.Selection.SelectionLength = d.RTB.Source.TextPointToAbsolutePosition(New Point(x2, y2)) - a
    End Sub

    ''' <summary>Cut, Undo, Redo, Paste, Select All and Copy through the Edit menu, which
    ''' enables Undo only once there is something to undo.</summary>
    <Fact>
    Public Sub EditCommands()
        UI.Run(Sub()
                   Dim d = Doc("wait 50" & vbLf & "trigger self go")
                   Dim frm = UI.Main()
                   Dim undo = frm.toolBarMgr.Tools("btnUndo")
                   ' The dropdown handler is raised by name with the mnuEdit tool in its
                   ' arguments, so Undo's state is recomputed as it would be when the Edit menu
                   ' opens. Nothing has been edited yet, so Undo must be off.
                   UI.Raise(frm, "ToolBarsManager_BeforeToolDropdown", frm.toolBarMgr, New Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs(frm.toolBarMgr.Tools("mnuEdit")))
                   Assert.False(undo.SharedProps.Enabled)
                   SelectText(d, 5, 0, 7, 0)
                   UI.Click("btnCut")
                   Assert.Equal("wait " & vbLf & "trigger self go", d.RTB.Text)
                   UI.Raise(frm, "ToolBarsManager_BeforeToolDropdown", frm.toolBarMgr, New Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs(frm.toolBarMgr.Tools("mnuEdit")))
                   Assert.True(undo.SharedProps.Enabled)
                   UI.Click("btnUndo")
                   Assert.Equal("wait 50" & vbLf & "trigger self go", d.RTB.Text)
                   UI.Click("btnRedo")
                   Assert.Equal("wait " & vbLf & "trigger self go", d.RTB.Text)
                   ' "trigger self go" is 15 characters long, so (15, 1) is the end of the last
                   ' line and the pasted "50" is appended there.
                   d.RTB.Position = New Point(15, 1)
                   UI.Click("btnPaste")
                   Assert.Equal("wait " & vbLf & "trigger self go50", d.RTB.Text)
                   UI.Click("btnSelectAll")
                   Assert.Equal(d.RTB.Text.Length, d.RTB.Selection.SelectionLength)
                   UI.Click("btnCopy")
                   ' The editor holds a bare vbLf, but the copied text carries
                   ' Environment.NewLine, so Copy converts line breaks on the way to the
                   ' clipboard.
                   Assert.Equal("wait " & Environment.NewLine & "trigger self go50", Clipboard.GetText())
               End Sub)
    End Sub

    ''' <summary>The Find/Replace dialog finds the next match (wrapping), replaces one and
    ''' replaces all; Go To moves the caret to a line and refuses a line outside the text.</summary>
    <Fact>
    Public Sub FindReplaceAndGoTo()
        UI.Run(Sub()
                   Dim d = Doc("wait 50" & vbLf & "WAIT 60" & vbLf & "wait 70")
                   d.RTB.Position = New Point(0, 1)
                   UI.Click("btnFindReplace")
                   Dim dlg = Application.OpenForms.Cast(Of Form)().First(Function(f) f.Text = "Find and Replace")
                   ' The boxes are taken in control order: the first receives the search text and
                   ' the second the replacement.
                   Dim boxes = dlg.Controls.OfType(Of TextBox)().ToList()
                   Dim btn = Function(t As String) dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = t)
                   boxes(0).Text = "wait"
                   boxes(1).Text = "delay"
                   ' "wait" matches "WAIT", so the search ignores case, and the caret ends just
                   ' after the match at column 4.
                   btn("Find Next").PerformClick()
                   Assert.Equal(New Point(4, 1), d.RTB.Position)
                   btn("Replace").PerformClick()
                   Assert.Equal("wait 50" & vbLf & "delay 60" & vbLf & "wait 70", d.RTB.Text)
                   Assert.Equal(New Point(4, 2), d.RTB.Position)
                   btn("Find Next").PerformClick()
                   Assert.Equal(New Point(4, 0), d.RTB.Position)
                   btn("Replace All").PerformClick()
                   Assert.Equal("delay 50" & vbLf & "delay 60" & vbLf & "delay 70", d.RTB.Text)
                   btn("Close").PerformClick()

                   Dim refused As String = Nothing
                   ' The Go To dialog first gets 4 for a text of three lines. It must stay
                   ' visible, which is recorded in refused. It then gets 2, which it accepts.
                   UI.Answer(Sub(f)
                                 Dim box = f.Controls.OfType(Of TextBox)().First()
                                 Dim ok = f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK")
                                 box.Text = "4"
                                 ok.PerformClick()
                                 refused = If(f.Visible, "stayed", "closed")
                                 box.Text = "2"
                                 ok.PerformClick()
                             End Sub)
                   UI.Click("btnGoTo")
                   Assert.Equal("stayed", refused)
                   Assert.Equal(New Point(0, 1), d.RTB.Position)
               End Sub)
    End Sub

    ''' <summary>Insert Map Name, Insert Date and Insert Comment (frmAddComment: each line
    ''' behind "// "; Cancel inserts nothing) at the caret.</summary>
    <Fact>
    Public Sub InsertMapNameDateAndComment()
        UI.Run(Sub()
                   ' The caret of a fresh document is at (0, 0), so every insertion below lands in
                   ' front of the "}".
                   Dim d = Doc("}")
                   UI.Click("btnInsertMapname")
                   Assert.Equal(d.MapName & "}", d.RTB.Text)
                   ' The text is reset before each insertion so every assertion checks only one
                   ' command's output.
                   d.RTB.Text = "}"
                   UI.Click("btnInsertDate")
                   Assert.Equal(Now.ToShortDateString & "}", d.RTB.Text)
                   d.RTB.Text = "}"
                   UI.Answer(Sub(f)
                                 ' The comment is given with vbCrLf breaks, but the editor
                                 ' receives vbLf. Each line gets "// " in front, and a break is
                                 ' added before the existing "}".
                                 CType(f, frmAddComment).txtComment.Text = "first" & vbCrLf & "second"
                                 CType(f, frmAddComment).btnOK.PerformClick()
                             End Sub)
                   UI.Click("btnInsertComment")
                   Assert.Equal("// first" & vbLf & "// second" & vbLf & "}", d.RTB.Text)
                   UI.Answer(Sub(f)
                                 CType(f, frmAddComment).txtComment.Text = "third"
                                 CType(f, frmAddComment).btnCancel.PerformClick()
                             End Sub)
                   UI.Click("btnInsertComment")
                   Assert.Equal("// first" & vbLf & "// second" & vbLf & "}", d.RTB.Text)
               End Sub)
    End Sub

    ''' <summary>Format Document indents each line by its brace depth (tabs), a
    ''' closing brace lining up with its opening line, braces in comments and strings not
    ''' counted; Format Selection re-indents only the selected lines, with spaces under UseSpaces.</summary>
    <Fact>
    Public Sub FormatDocumentAndSelection()
        UI.Run(Sub()
                   ' The setting is kept so the Finally block can restore it. Later tests, such as
                   ' LineCommands, read UseSpaces to work out the expected indent.
                   Dim useSpaces = Global.ETScript4.My.MySettings.Default.UseSpaces
                   Try
                       ' The input mixes a wrongly indented "  {", an unindented "spawn {", a "}"
                       ' inside a comment and a "}" inside a string. None of the last two may
                       ' change the depth.
                       Dim d = Doc("game_manager" & vbLf & "  {" & vbLf & "spawn {" & vbLf & "wait 5 // }" & vbLf & "print ""}""" & vbLf & "}" & vbLf & "  }")
                       Global.ETScript4.My.MySettings.Default.UseSpaces = False
                       UI.Click("btnFormatDoc")
                       Dim t = vbTab
                       ' Depth trace: "{" sits at 0 and raises the depth to 1, "spawn {" gets one
                       ' tab and raises it to 2, and the comment and print lines get two tabs.
                       ' Each "}" drops back to the indent of its opening line, giving one tab and
                       ' then none. The two spaces before "{" are removed.
                       Assert.Equal("game_manager" & vbLf & "{" & vbLf & t & "spawn {" & vbLf & t & t & "wait 5 // }" & vbLf & t & t & "print ""}""" & vbLf & t & "}" & vbLf & "}", d.RTB.Text)
                       Global.ETScript4.My.MySettings.Default.UseSpaces = True
                       SelectText(d, 2, 3, 1, 4)
                       UI.Click("btnFormatSel")
                       ' Depth 2 with UseSpaces gives eight spaces, four per level, while the
                       ' lines outside the selection keep their tabs.
                       Assert.Equal("game_manager" & vbLf & "{" & vbLf & t & "spawn {" & vbLf & "        wait 5 // }" & vbLf & "        print ""}""" & vbLf & t & "}" & vbLf & "}", d.RTB.Text)
                   Finally
                       Global.ETScript4.My.MySettings.Default.UseSpaces = useSpaces
                   End Try
               End Sub)
    End Sub

    ''' <summary>Line commands: comment / indent / uncomment (the selection still covering the same
    ''' lines), indent / unindent (the text shown following), untabify / tabify, lowercase, and the
    ''' whitespace (keeping the selection shown) and word wrap toggles that go round through SyntaxSettings.</summary>
    <Fact>
    Public Sub LineCommands()
        UI.Run(Sub()
                   Dim d = Doc("a" & vbLf & "b" & vbLf & "c")
                   SelectText(d, 0, 0, 0, 2)
                   UI.Click("btnComment")
                   Assert.Equal("//a" & vbLf & "//b" & vbLf & "c", d.RTB.Text)
                   Assert.Equal("//a" & vbLf & "//b" & vbLf, d.RTB.Selection.SelectedText)
                   UI.Click("btnIndent")
                   ' Indent puts the indent before "//", and Uncomment then removes the "//" that
                   ' follows the leading whitespace, leaving the indent in front of the letters.
                   UI.Click("btnUncomment")
                   Dim ind = If(Global.ETScript4.My.MySettings.Default.UseSpaces, "    ", vbTab)
                   Assert.Equal(ind & "a" & vbLf & ind & "b" & vbLf & "c", d.RTB.Text)
                   Assert.Equal(ind & "a" & vbLf & ind & "b" & vbLf, d.RTB.Selection.SelectedText)
                   UI.Click("btnUnindent")
                   Assert.Equal("a" & vbLf & "b" & vbLf & "c", d.RTB.Text)

                   SelectText(d, 0, 1, 1, 2)
                   UI.Click("btnIndent")
                   UI.Click("btnIndent")
                   Assert.Equal("a" & vbLf & ind & ind & "b" & vbLf & ind & ind & "c", d.RTB.Text)
                   UI.Click("btnUnindent")
                   Assert.Equal("a" & vbLf & ind & "b" & vbLf & ind & "c", d.RTB.Text)
                   Assert.Equal(d.RTB.Text, UI.View(d.RTB).Text.Replace(vbCr, ""))
                   ' One line starts with a tab and the other with four spaces. Untabify turns the
                   ' tab into four spaces, and Tabify turns each run of four into a tab.
                   d.RTB.Text = vbTab & "B" & vbLf & "    C"
                   UI.Click("btnSelectAll")
                   UI.Click("btnUntabifySel")
                   Assert.Equal("    B" & vbLf & "    C", d.RTB.Text)
                   UI.Click("btnTabifySel")
                   Assert.Equal(vbTab & "B" & vbLf & vbTab & "C", d.RTB.Text)
                   UI.Click("btnConvertToLowercase")
                   Assert.Equal(vbTab & "b" & vbLf & vbTab & "c", d.RTB.Text)

                   ' SyntaxSettings is used only to read the editor's current state back through
                   ' LoadFromEdit.
                   Dim ss As New QWhale.Editor.Dialogs.SyntaxSettings()
                   UI.Click("btnSelectAll")
                   UI.Click("btnViewWhitespace")
                   Assert.Equal(d.RTB.Text.Length, UI.View(d.RTB).SelectedText.Length)
                   UI.Click("btnWordwrap")
                   ss.LoadFromEdit(d.RTB)
                   Assert.True(ss.WhiteSpaceVisible AndAlso ss.WordWrap)
                   ' The second whitespace click turns whitespace off but leaves word wrap on, so
                   ' the two toggles are independent of each other, and neither touches the text.
                   UI.Click("btnViewWhitespace")
                   ss.LoadFromEdit(d.RTB)
                   Assert.False(ss.WhiteSpaceVisible)
                   Assert.True(ss.WordWrap)
                   Assert.Equal(vbTab & "b" & vbLf & vbTab & "c", d.RTB.Text)
               End Sub)
    End Sub

    ''' <summary>Bookmarks toggled from the menu and the gutter, next / previous wrapping
    ''' around, written to the .bms on save and read back on open (its comment and malformed
    ''' lines skipped), and cleared.</summary>
    <Fact>
    Public Sub BookmarksSavedAndRestored()
        UI.Run(Sub()
                   UI.CloseDocs()
                   Dim p = UI.Script("hB_bm.script", "a" & vbCrLf & "b" & vbCrLf & "c" & vbCrLf & "d" & vbCrLf & "e")
                   Dim frm = UI.Main()
                   Dim d = frm.OpenFile(p)
                   ' A bookmark keeps its column as well as its line, which is why the .bms line
                   ' below reads "1,1".
                   d.RTB.Position = New Point(1, 1)
                   UI.Click("btnToggleBM")
                   d.RTB.Position = New Point(0, 3)
                   ' The gutter double-click handler is raised by name and toggles a bookmark at
                   ' the caret's line, 3.
                   UI.Raise(d, "RTB_GutterDblClick", d.RTB, EventArgs.Empty)
                   d.RTB.Position = New Point(0, 2)
                   UI.Click("btnToggleBM")
                   UI.Click("btnToggleBM")
                   d.RTB.Position = New Point(0, 4)
                   UI.Click("btnNextBM")
                   Assert.Equal(1, d.RTB.Position.Y)
                   UI.Click("btnPrevBM")
                   Assert.Equal(3, d.RTB.Position.Y)
                   UI.Click("btnSave")
                   Dim bms = Path.ChangeExtension(p, "bms")
                   ' The .bms holds a comment header followed by one "column,line" entry per
                   ' bookmark.
                   Assert.Equal({"// Bookmarks for ETScript", "1,1", "0,3"}, File.ReadAllLines(bms))

                   UI.CloseDocs()
                   File.AppendAllText(bms, vbLf & "x,2" & vbLf & "0,2,3" & vbLf & "-1,2" & vbLf & "// 0,4")
                   d = frm.OpenFile(p)
                   Assert.Equal({New Point(1, 1), New Point(0, 3)}, d.RTB.Source.BookMarks.Select(Function(b) b.Position).ToArray())
                   UI.Click("btnClearAllBM")
                   Assert.Equal(0, d.RTB.Source.BookMarks.Count)
                   UI.CloseDocs()
                   File.Delete(p)
                   File.Delete(bms)
                   ' Opening creates a backup folder named after the script without its extension,
                   ' and it is removed here so later runs start clean.
                   Dim bak = AppDataPath & "\AutoBackup\hB_bm"
                   If Directory.Exists(bak) Then Directory.Delete(bak, True)
               End Sub)
    End Sub

    ''' <summary>Once the text has changed, outlining holds a level-0 range for each class
    ''' and a level-1 range for each event; Toggle collapses the range at the caret, Collapse All
    ''' and Expand All all of them.</summary>
    <Fact>
    Public Sub OutliningOfClassesAndEvents()
        UI.Run(Sub()
                   Dim d = Doc("game_manager" & vbLf & "{" & vbLf & "spawn" & vbLf & "{" & vbLf & "wait 5" & vbLf & "}" & vbLf & "}" & vbLf & "door" & vbLf & "{" & vbLf & "trigger open" & vbLf & "{" & vbLf & "}" & vbLf & "}")
                   UI.Pump(800)
                   Dim all As New List(Of IRange)
                   ' Ranges are gathered at column 0 of every line. A range spanning several lines
                   ' is returned once per line, hence the Distinct that follows.
                   For y = 0 To d.RTB.Lines.Count - 1
                       d.RTB.Outlining.GetOutlineRanges(all, New Point(0, y))
                   Next
                   Dim rs = all.Distinct().Cast(Of OutlineRange)().OrderBy(Function(r) r.StartPoint.Y).ToList()
                   Assert.Equal({"0:0-6:game_manager ...", "1:2-5:spawn ...", "0:7-12:door ...", "1:9-11:trigger open ..."},
                                rs.Select(Function(r) r.Level & ":" & r.StartPoint.Y & "-" & r.EndPoint.Y & ":" & r.Text).ToArray())
                   ' The door range ends at (1, 12), just after the closing brace on its last
                   ' line.
                   Assert.Equal(New Point(1, 12), rs(2).EndPoint)
                   d.RTB.Position = New Point(0, 4)
                   UI.Click("btnToggleOutlining")
                   Assert.Equal({False, True, False, False}, rs.Select(Function(r) r.Collapsed).ToArray())
                   UI.Click("btnCollapseAllOutlining")
                   Assert.True(rs.All(Function(r) r.Collapsed))
                   UI.Click("btnExpandAllOutlining")
                   Assert.True(rs.All(Function(r) Not r.Collapsed))
               End Sub)
    End Sub

    ''' <summary>Bracket Count marks a third opening level and a closing brace too many (and
    ''' those after it) on their braces; braces in comments and strings are not counted; a run
    ''' on mended text clears the marks.</summary>
    <Fact>
    Public Sub BracketCountMarksTooManyBraces()
        UI.Run(Sub()
                   Dim d = Doc("a {" & vbLf & "b {" & vbLf & "wait 5 // {" & vbLf & "print ""{""" & vbLf & "  c {" & vbLf & "}" & vbLf & "}" & vbLf & "}" & vbLf & " }" & vbLf & "}")
                   UI.Click("btnBracketCount")
                   Dim errs = d.VbParser1.SyntaxTree.Root.Errors
                   Assert.Equal({"4,4:Too many opening braces found.", "1,8:Too many closing braces found.", "0,9:Too many closing braces found."},
                                errs.Select(Function(e) e.Range.StartPoint.X & "," & e.Range.StartPoint.Y & ":" & e.Description).ToArray())
                   ' Each mark covers just the brace, one column wide.
                   Assert.Equal(New Point(5, 4), errs(0).Range.EndPoint)
                   d.RTB.Text = "a {" & vbLf & "}"
                   UI.Click("btnBracketCount")
                   ' Balanced text gives an empty error list, so a new run replaces the earlier
                   ' marks instead of adding to them.
                   Assert.Empty(d.VbParser1.SyntaxTree.Root.Errors)
               End Sub)
    End Sub

    ''' <summary>The Options dialog loads the saved settings; Apply saves them and applies them
    ''' to the open document (line numbers, indenting with spaces, custom colours reaching the
    ''' scheme's styles by index); a Default button and OK do the same on closing; the date example
    ''' follows the format; Reset Template writes the built-in template; enabling Auto-Backup in
    ''' the same OK keeps the other changes and backs the document up once.</summary>
    <Fact>
    Public Sub OptionsLoadSaveAndApply()
        UI.Run(Sub()
                   Dim st = Global.ETScript4.My.MySettings.Default
                   Dim d = Doc("a")
                   Dim tpl = AppDataPath & "\template.txt"
                   ' The template file is kept, or noted as absent, so the Finally block can put
                   ' it back as it was.
                   Dim oldTpl = If(File.Exists(tpl), File.ReadAllText(tpl), Nothing)
                   Dim abDir = AppDataPath & "\AutoBackup\Untitled"
                   Dim baks = Function() If(Directory.Exists(abDir), Directory.GetFiles(abDir, "*.bak"), {})
                   ' The backups that already exist are noted so that only those made by this test
                   ' are counted and deleted.
                   Dim before = baks()
                   Try
                       st.UseSpaces = False
                       st.kwForeColor = Color.Red
                       ' The values are saved before the dialog opens, so the checks that follow
                       ' prove that the dialog loads from the saved settings.
                       st.Save()
                       UI.Click("btnOptions")
                       Dim o = Global.ETScript4.My.MyProject.Forms.frmOptions
                       Assert.False(o.chkUseSpaces.Checked)
                       Assert.Equal(Color.Red, o.kwForeColor.Color)
                       o.cboDateFormat.Text = "yyyy"
                       ' The example is today's date formatted with the text typed, and "yyyy"
                       ' gives just the year.
                       Assert.Equal("Example: " & Date.Today.Year, o.lblDateFormatExample.Text)
                       o.btnResetTemplate.PerformClick()
                       Assert.Equal(Global.ETScript4.My.Resources.def_template, File.ReadAllText(tpl))
                       o.chkLineNumbers.Checked = False
                       o.chkUseSpaces.Checked = True
                       o.chkUseCustomScheme.Checked = True
                       o.comForeColor.Color = Color.Lime
                       o.strBackColor.Color = Color.Olive
                       o.btnApply.PerformClick()
                       Dim styles = d.VbParser1.Scheme.Styles
                       ' The assertion ties style index 2 to the keyword colour, index 6 to the
                       ' comment fore colour and index 8 to the string back colour.
                       Assert.Equal({Color.Red, Color.Lime, Color.Olive}, {styles(2).ForeColor, styles(6).ForeColor, styles(8).BackColor})
                       ' Masking with PaintLineNumbers isolates that one flag, which is None once
                       ' line numbers are off.
                       Assert.Equal(QWhale.Editor.GutterOptions.None, d.RTB.Gutter.Options And QWhale.Editor.GutterOptions.PaintLineNumbers)
                       UI.Click("btnIndent")
                       Assert.Equal("    a", d.RTB.Text)
                       Dim tabs = o.tabCtrl.Controls.OfType(Of TabControl)().First()
                       tabs.SelectedTab = tabs.TabPages.Cast(Of TabPage)().First(Function(t) t.Contains(o.btnKwDefault))
                       o.btnKwDefault.PerformClick()
                       o.chkLineNumbers.Checked = True
                       o.cboDateFormat.Text = "yyyy.MM"
                       o.chkAB_Enable.Checked = True
                       ' Turning on backup-on-enable together with the other changes must produce
                       ' exactly one new backup and still keep every other change.
                       o.chkAB_BackupOnEnable.Checked = True
                       o.btnOK.PerformClick()
                       UI.Pump()
                       Assert.Single(baks().Except(before))
                       Assert.Equal(Color.Blue, styles(2).ForeColor)
                       Assert.Equal(QWhale.Editor.GutterOptions.PaintLineNumbers, d.RTB.Gutter.Options And QWhale.Editor.GutterOptions.PaintLineNumbers)
                       ' Reload reads the stored values, so the date format seen afterwards is the
                       ' one OK saved.
                       st.Reload()
                       Assert.Equal("yyyy.MM", st.DateFormat)
                   Finally
                       For Each f In baks().Except(before)
                           ' The attributes are reset before deleting because the backups may be
                           ' read-only (see FileTests.Cleanup).
                           File.SetAttributes(f, FileAttributes.Normal)
                           File.Delete(f)
                       Next
                       ' The settings changed here are set back to fixed values and saved, so the
                       ' tests that follow see them unchanged.
                       st.AutoBackup = False
                       st.UseCustomScheme = False
                       st.DateFormat = ""
                       st.comForeColor = Color.Green
                       st.strBackColor = Color.Transparent
                       st.Save()
                       If oldTpl Is Nothing Then File.Delete(tpl) Else File.WriteAllText(tpl, oldTpl)
                   End Try
               End Sub)
    End Sub

    ''' <summary>Settings store: a colour and a flag still at their defaults come back from
    ''' Save and Reload with another setting changed (Mono writes them empty: Color.Empty, False).</summary>
    <Fact>
    Public Sub UntouchedDefaultsSurviveSave()
        UI.Run(Sub()
                   UI.Main()
                   Dim exe = Reflection.Assembly.GetEntryAssembly().GetName().Name
                   ' The user.config is found under the local application data folder by its path
                   ' containing the entry assembly's name.
                   Dim cfg = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories).First(Function(f) f.Contains(exe))
                   Dim saved = File.ReadAllText(cfg)
                   Dim st = Global.ETScript4.My.MySettings.Default
                   Try
                       ' Deleting the file and reloading returns every setting to its default
                       ' before only WolfPath is changed.
                       File.Delete(cfg)
                       st.Reload()
                       st.WolfPath = UI.MapsDir
                       st.Save()
                       st.Reload()
                       ' kwForeColor and DrawLinenumbers were never touched, so they must come
                       ' back as their defaults rather than as empty values.
                       Assert.Equal(Color.Blue, st.kwForeColor)
                       Assert.True(st.DrawLinenumbers)
                   Finally
                       ' The original settings file is written back and reloaded so the other
                       ' tests keep their stored state.
                       File.WriteAllText(cfg, saved)
                       st.Reload()
                   End Try
               End Sub)
    End Sub
End Class
