Imports System.Reflection
Imports System.Text.RegularExpressions
Imports ETScript4
Imports Infragistics.Win.UltraWinToolbars

Public Class FileTests

    ''' <summary>File > New opens "Untitled N" with the built-in template, then with
    ''' template.txt once Save as Template has written it.</summary>
    <Fact>
    Public Sub NewUsesBuiltInTemplateThenSavedTemplate()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim tpl = AppDataPath & "\template.txt"
                   If File.Exists(tpl) Then File.Delete(tpl)
                   UI.Click("btnNew")
                   Dim doc = frm.GetDoc()
                   Assert.Equal("Untitled 1", doc.Text)
                   Assert.Equal(Global.ETScript4.My.Resources.def_template.Replace(vbCrLf, vbLf), doc.RTB.Text.Replace(vbCrLf, vbLf))
                   Assert.Contains("game_manager", doc.RTB.Text)
                   doc.RTB.Text = "// my template"
                   UI.Click("btnSaveAsTemplate")
                   Dim doc2 = frm.NewFile()
                   Assert.Equal("Untitled 2", doc2.Text)
                   Assert.Equal("// my template", doc2.RTB.Text.TrimEnd())
                   File.Delete(tpl)
               End Sub)
    End Sub

    ''' <summary>The documents open at exit (one of them changed and saved through the prompt)
    ''' are remembered and reopen at the next start;
    ''' without remembered documents (and no .script argument) the start opens one new document.</summary>
    <Fact>
    Public Sub StartReopensRememberedDocsElseOneNewDocument()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   Dim s = Global.ETScript4.My.MySettings.Default
                   UI.CloseDocs()
                   Dim a = UI.Script("hA_start1.script", "// one"), b = UI.Script("hA_start2.script", "// two")
                   frm.OpenFile(a)
                   frm.OpenFile(b).RTB.Text = "// two changed"
                   s.RememberDocs = True
                   UI.AnswerBox(DialogResult.Yes)
                   UI.Raise(frm, "frmMain_FormClosing", frm, New FormClosingEventArgs(CloseReason.UserClosing, False))
                   Assert.Equal("// two changed", File.ReadAllText(b))
                   UI.CloseDocs()
                   Start(frm)
                   Assert.Equal({a, b}, Docs(frm).Select(Function(d) d.FilePath).OrderBy(Function(x) x))
                   s.RememberDocs = False
                   s.RDList.Clear()
                   s.Save()
                   UI.CloseDocs()
                   Start(frm)
                   Assert.Equal({"Untitled 1"}, Docs(frm).Select(Function(d) d.Text))
                   UI.CloseDocs()
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>With no maps folder stored the start asks for one, refuses a folder that is
    ''' not ...etmain/maps (host separator) and stores the one that is.</summary>
    <Fact>
    Public Sub FirstRunAsksForMapsFolderAndStoresIt()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   Dim s = Global.ETScript4.My.MySettings.Default
                   UI.CloseDocs()
                   s.WolfPath = String.Empty
                   s.Save()
                   Dim asked As New List(Of String)
                   Answers(Sub(f) asked.Add(f.Text),
                           Sub(f) DirectCast(Owner(f), FolderBrowserDialog).SelectedPath = Path.GetDirectoryName(UI.MapsDir),
                           Sub(f) asked.Add(f.Text),
                           Sub(f) DirectCast(Owner(f), FolderBrowserDialog).SelectedPath = UI.MapsDir)
                   Start(frm)
                   Assert.Equal({"Select W:ET Directory", "Select etmain\maps Directory"}, asked)
                   s.Reload()
                   Assert.Equal(UI.MapsDir, s.WolfPath)
                   UI.CloseDocs()
               End Sub)
    End Sub

    ''' <summary>Run as its own process: a .script named on the command line opens (it enters
    ''' the stored recent files), and -resetWolfPath clears the stored maps folder.</summary>
    <Fact>
    Public Sub CommandLineOpensScriptAndResetsWolfPath()
        Dim home = Path.Combine(Path.GetTempPath(), "hA_home_" & Guid.NewGuid().ToString("N"))
        Dim script = Path.Combine(home, "hA_cmd.script")
        Directory.CreateDirectory(home)
        File.WriteAllText(script, "// cmd")
        Dim wolf = "(<setting name=""WolfPath"" serializeAs=""String"">\s*<value>)([^<]*)(</value>)"
        Try
            Dim cfg = Launch(home, """" & script & """", Function(t) t.Contains("<string>" & script & "</string>"))
            Assert.NotNull(cfg)
            File.WriteAllText(cfg, Regex.Replace(File.ReadAllText(cfg), wolf, "$1/x/etmain/maps$3"))
            Assert.NotNull(Launch(home, "-resetWolfPath", Function(t) Regex.Match(t, wolf).Groups(2).Value.Trim() = ""))
        Finally
            Directory.Delete(home, True)
            Cleanup()
        End Try
    End Sub

    ''' <summary>File > Open opens the files picked together, backing each up on load; opening
    ''' an open file again (untitled documents open too) activates it and reports it once in the error list.</summary>
    <Fact>
    Public Sub OpenSeveralBacksUpAndReportsAlreadyOpen()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Cleanup()
                   Dim a = UI.Script("hA_open1.script", "// one"), b = UI.Script("hA_open2.script", "// two")
                   Global.ETScript4.My.MySettings.Default.AB_BackupOnLoad = True
                   Global.ETScript4.My.MySettings.Default.Save()
                   UI.Answer(Sub(f) Pick(f, """hA_open1.script"" ""hA_open2.script"""))
                   UI.Click("btnOpen")
                   Assert.Equal({"hA_open1.script", "hA_open2.script"}, Docs(frm).Select(Function(d) d.Text).OrderBy(Function(x) x))
                   Assert.Equal("// two", File.ReadAllText(AppDataPath & "\AutoBackup\hA_open2\hA_open2_1.bak"))
                   frm.NewFile()
                   frm.NewFile()
                   Dim errors = frm.lvwErrorList.Items.Count
                   Assert.Null(frm.OpenFile(a))
                   UI.Pump()
                   Assert.Equal(a, frm.GetDoc().FilePath)
                   Assert.Equal(4, Docs(frm).Count)
                   Assert.Equal(errors + 1, frm.lvwErrorList.Items.Count)
                   Assert.Contains("already open", frm.lvwErrorList.Items(0).SubItems(2).Text)
                   UI.CloseDocs()
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>Save writes the text and the .bms bookmarks beside it and drops the '*';
    ''' Save on a new document asks for a path (Save As); Save All saves every document, and the main title follows.</summary>
    <Fact>
    Public Sub SaveSaveAsAndSaveAllWriteTextAndBookmarks()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim a = UI.Script("hA_save1.script", "// one")
                   Dim doc = frm.OpenFile(a)
                   doc.RTB.Text = "// changed" & vbLf & "wait 5"
                   Assert.Equal("hA_save1.script*", doc.Text)
                   doc.RTB.Position = New Drawing.Point(0, 1)
                   UI.Click("btnToggleBM")
                   UI.Click("btnSave")
                   Assert.Equal("// changed" & vbLf & "wait 5", File.ReadAllText(a).Replace(vbCr, ""))
                   Assert.Equal({"// Bookmarks for ETScript", "0,1"}, File.ReadAllLines(Path.ChangeExtension(a, "bms")))
                   Assert.Equal("hA_save1.script", doc.Text)
                   Assert.StartsWith("hA_save1.script - [", frm.Text)

                   Dim b = Path.Combine(UI.MapsDir, "hA_save2.script")
                   Dim nd = frm.NewFile()
                   UI.Answer(Sub(f) Pick(f, b))
                   UI.Click("btnSave")
                   Assert.Equal(b, nd.FilePath)
                   Assert.Equal("hA_save2.script", nd.Text)
                   Assert.True(File.Exists(b) AndAlso File.Exists(Path.ChangeExtension(b, "bms")))

                   doc.RTB.Text = "// all1"
                   nd.RTB.Text = "// all2"
                   UI.Click("btnSaveAll")
                   Assert.Equal("// all1", File.ReadAllText(a))
                   Assert.Equal("// all2", File.ReadAllText(b))
                   Assert.StartsWith("hA_save2.script - [", frm.Text)
                   Assert.Equal({"hA_save1.script", "hA_save2.script"}, Docs(frm).Select(Function(d) d.Text).OrderBy(Function(x) x))
                   UI.CloseDocs()
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>One changed document asks once, Yes/No/Cancel: Exit answered Cancel keeps the
    ''' program and the document; Close answered Yes saves it and closes it, and the main title
    ''' follows the document left; Yes on a new document with its Save As cancelled keeps it open.</summary>
    <Fact>
    Public Sub CloseAndExitAskOnceForOneChangedDocument()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim a = UI.Script("hA_close1.script", "// one")
                   Dim doc = frm.OpenFile(a)
                   Dim other = frm.NewFile()
                   doc.RTB.Text = "// changed"
                   Dim asked = 0
                   UI.Answer(Sub(f)
                                 asked += 1
                                 f.DialogResult = DialogResult.Cancel
                             End Sub)
                   Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
                   UI.Raise(frm, "frmMain_FormClosing", frm, e)
                   Assert.True(e.Cancel)
                   Assert.False(doc.IsDisposed)
                   doc.Activate()
                   UI.Pump()
                   UI.Answer(Sub(f)
                                 asked += 1
                                 f.DialogResult = DialogResult.Yes
                             End Sub)
                   UI.Click("btnClose")
                   Assert.Equal(2, asked)
                   Assert.True(doc.IsDisposed)
                   Assert.Equal("// changed", File.ReadAllText(a))
                   Assert.StartsWith(other.Text & " - [ " & Application.ProductName & " ]", frm.Text)
                   other.RTB.Text = "// typed"
                   UI.Answer(Sub(f)
                                 UI.AnswerBox(DialogResult.Cancel)
                                 f.DialogResult = DialogResult.Yes
                             End Sub)
                   UI.Click("btnClose")
                   Assert.False(other.IsDisposed)
                   Assert.Equal("// typed", other.RTB.Text)
                   UI.CloseDocs()
                   Assert.Equal(Application.ProductName, frm.Text)
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>Several changed documents go through frmSaveChanges, all checked and ready to
    ''' save: Cancel keeps them open; on Exit, Don't Save lets the program close with nothing
    ''' written; Save with a new document's Save As cancelled keeps all open, on Exit and Close All;
    ''' Save saves only the checked ones and Close All then closes all.</summary>
    <Fact>
    Public Sub SeveralChangedDocumentsGoThroughSaveChanges()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim a = UI.Script("hA_many1.script", "// one"), b = UI.Script("hA_many2.script", "// two")
                   Dim da = frm.OpenFile(a), db = frm.OpenFile(b)
                   da.RTB.Text = "// one changed"
                   db.RTB.Text = "// two changed"
                   Dim canSave = False
                   UI.Answer(Sub(f)
                                 canSave = DirectCast(f, frmSaveChanges).btnSave.Enabled
                                 DirectCast(f, frmSaveChanges).btnCancel.PerformClick()
                             End Sub)
                   UI.Click("btnCloseAll")
                   Assert.True(canSave)
                   Assert.Equal(2, Docs(frm).Count)

                   Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
                   UI.Answer(Sub(f) DirectCast(f, frmSaveChanges).btnClose.PerformClick())
                   UI.Raise(frm, "frmMain_FormClosing", frm, e)
                   Assert.False(e.Cancel)
                   Assert.Equal("// one", File.ReadAllText(a))

                   Dim nd = frm.NewFile()
                   nd.RTB.Text = "// new"
                   Dim saveNewOnly = Sub(f As Form)
                                         Dim sc = DirectCast(f, frmSaveChanges)
                                         For Each i In sc.list.Items.Cast(Of ListViewItem)()
                                             i.Checked = i.Tag Is nd
                                         Next
                                         UI.AnswerBox(DialogResult.Cancel)
                                         sc.btnSave.PerformClick()
                                     End Sub
                   e = New FormClosingEventArgs(CloseReason.UserClosing, False)
                   UI.Answer(saveNewOnly)
                   UI.Raise(frm, "frmMain_FormClosing", frm, e)
                   Assert.True(e.Cancel)
                   UI.Answer(saveNewOnly)
                   UI.Click("btnCloseAll")
                   Assert.Equal(3, Docs(frm).Count)
                   nd.ClosedByCloseAll = True
                   nd.Close()

                   UI.Answer(Sub(f)
                                 Dim sc = DirectCast(f, frmSaveChanges)
                                 sc.list.Items.Cast(Of ListViewItem)().First(Function(i) i.Tag Is db).Checked = False
                                 sc.btnSave.PerformClick()
                             End Sub)
                   UI.Click("btnCloseAll")
                   Assert.Empty(Docs(frm))
                   Assert.Equal("// one changed", File.ReadAllText(a))
                   Assert.Equal("// two", File.ReadAllText(b))
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>Opened files show newest first under Recent Files (at most 10; a listed file
    ''' keeps its place); an item opens its file; Clear empties the menu.</summary>
    <Fact>
    Public Sub RecentFilesListOpenAndClear()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   UI.Click("btnClearRecentFiles")
                   For i = 1 To 11
                       frm.AddToRecentFilesList(Path.Combine(UI.MapsDir, "hA_r" & i & ".script"))
                   Next
                   Dim r3 = UI.Script("hA_r3.script", "// r3")
                   frm.OpenFile(r3)
                   UI.CloseDocs()
                   UI.Dropdown("mnuRecentFiles")
                   Dim items = Enumerable.Range(1, 10).Select(Function(i) frm.toolBarMgr.Tools("btnRecentFile_" & i).SharedProps).ToList()
                   Assert.All(items, Sub(p) Assert.True(p.Visible))
                   Assert.Equal("1. hA_r11.script", items(0).Caption)
                   Assert.Equal("9. hA_r3.script", items(8).Caption)
                   Assert.Equal("10. hA_r2.script", items(9).Caption)
                   UI.Click("btnRecentFile_9")
                   Assert.Equal(r3, frm.GetDoc().FilePath)
                   UI.Click("btnClearRecentFiles")
                   UI.Dropdown("mnuRecentFiles")
                   Assert.False(items(0).Visible)
                   UI.CloseDocs()
                   Cleanup()
               End Sub)
    End Sub

    ''' <summary>Lock makes the editor read-only with the lock image on its tab, and the File
    ''' menu then offers Unlock only; Unlock undoes it.</summary>
    <Fact>
    Public Sub LockAndUnlock()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim doc = frm.NewFile()
                   Dim text = doc.RTB.Text
                   UI.Click("btnLock")
                   Assert.True(doc.RTB.ReadOnly)
                   Assert.NotNull(frm.MdiManager.TabFromForm(doc).Settings.TabAppearance.Image)
                   UI.Click("btnSelectAll")
                   UI.Click("btnCut")
                   Assert.Equal(text, doc.RTB.Text)
                   UI.Dropdown("mnuFile")
                   Assert.Equal({False, True}, Enabled(frm, "btnLock", "btnUnlock"))
                   UI.Click("btnUnlock")
                   Assert.False(doc.RTB.ReadOnly)
                   Assert.Null(frm.MdiManager.TabFromForm(doc).Settings.TabAppearance.Image)
                   UI.Dropdown("mnuFile")
                   Assert.Equal({True, False}, Enabled(frm, "btnLock", "btnUnlock"))
                   UI.CloseDocs()
               End Sub)
    End Sub

    ''' <summary>With no document (the last one closed) the file and edit commands are off,
    ''' also when the File and Edit menus open; with one they follow what the editor can do.</summary>
    <Fact>
    Public Sub MenuItemsEnabledOnlyWhenTheyCanAct()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim keys = {"btnSave", "btnClose", "btnLock", "btnSelectAll", "mnuInsert", "btnCut", "btnCopy", "btnUndo", "btnRedo"}
                   Dim doc = frm.NewFile()
                   UI.Pump()
                   Assert.Equal({True, True, True, True, True, False, False}, Enabled(frm, keys.Take(7).ToArray()))
                   UI.Click("btnClose")
                   Assert.All(Enabled(frm, keys), Sub(x) Assert.False(x))
                   For Each k In keys
                       frm.toolBarMgr.Tools(k).SharedProps.Enabled = True
                   Next
                   UI.Dropdown("mnuFile")
                   UI.Dropdown("mnuEdit")
                   Assert.All(Enabled(frm, keys), Sub(x) Assert.False(x))

                   doc = frm.NewFile()
                   doc.RTB.Selection.SelectAll()
                   doc.RTB.Selection.SelectedText = "x"
                   doc.RTB.Selection.SelectAll()
                   UI.Dropdown("mnuEdit")
                   Assert.Equal({True, True, True, False}, Enabled(frm, "btnCut", "btnCopy", "btnUndo", "btnRedo"))
                   UI.Click("btnUndo")
                   UI.Dropdown("mnuEdit")
                   Assert.True(Enabled(frm, "btnRedo")(0))
                   UI.CloseDocs()
               End Sub)
    End Sub

    Private Shared Function Docs(ByVal frm As frmMain) As List(Of frmDoc)
        Return frm.MdiChildren.OfType(Of frmDoc)().ToList()
    End Function

    Private Shared Function Enabled(ByVal frm As frmMain, ParamArray keys() As String) As Boolean()
        Return keys.Select(Function(k) frm.toolBarMgr.Tools(k).SharedProps.Enabled).ToArray()
    End Function

    ''' <summary>Runs the main window's Load again, as a start of the program does.</summary>
    Private Shared Sub Start(ByVal frm As frmMain)
        UI.Raise(frm, "frmMain_Load", frm, EventArgs.Empty)
        UI.Pump()
    End Sub

    ''' <summary>The file or folder dialog of Mono's that shows the given window.</summary>
    Private Shared Function Owner(ByVal f As Form) As CommonDialog
        Return DirectCast(f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), CommonDialog)
    End Function

    ''' <summary>Types names into a file dialog's name box and presses its Open/Save button.</summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal names As String)
        Dim fd = Owner(f)
        DirectCast(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(fd), ComboBox).Text = names
        DirectCast(GetType(FileDialog).GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(fd), Button).PerformClick()
    End Sub

    ''' <summary>Answers the next dialogs in turn; each step may act on its dialog, which then closes with OK.</summary>
    Private Shared Sub Answers(ParamArray steps() As Action(Of Form))
        If steps.Length = 0 Then Return
        UI.Answer(Sub(f)
                      Answers(steps.Skip(1).ToArray())
                      steps(0)(f)
                      f.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

    ''' <summary>Starts the program as a process with its own HOME and waits until its stored
    ''' settings pass done; gives the settings file (Nothing after 60 s).</summary>
    Private Shared Function Launch(ByVal home As String, ByVal args As String, ByVal done As Func(Of String, Boolean)) As String
        Dim psi As New ProcessStartInfo("mono", """" & GetType(frmMain).Assembly.Location & """ " & args) With {.UseShellExecute = False}
        psi.EnvironmentVariables("HOME") = home
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Try
                Dim sw = Stopwatch.StartNew()
                Do While sw.Elapsed.TotalSeconds < 60
                    Threading.Thread.Sleep(250)
                    For Each cfg In Directory.GetFiles(home, "user.config", SearchOption.AllDirectories)
                        Try
                            If done(File.ReadAllText(cfg)) Then Return cfg
                        Catch ex As IOException
                        End Try
                    Next
                Loop
                Return Nothing
            Finally
                If Not p.HasExited Then p.Kill()
                p.WaitForExit(5000)
            End Try
        End Using
    End Function

    ''' <summary>Deletes the read-only backups these tests' files left in the app-data folders (the test run's and the program's).</summary>
    Private Shared Sub Cleanup()
        For Each ab In {AppDataPath & "\AutoBackup", Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ETScript4", "AutoBackup")}
            If Not Directory.Exists(ab) Then Continue For
            For Each d In Directory.GetDirectories(ab, "hA_*")
                For Each f In Directory.GetFiles(d)
                    File.SetAttributes(f, FileAttributes.Normal)
                Next
                Directory.Delete(d, True)
            Next
        Next
    End Sub
End Class
