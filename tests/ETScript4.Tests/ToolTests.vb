Imports ETScript4
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars

''' <summary>The tools and dialogs: accum list, auto-backup, backup manager, revert, window, about.</summary>
Public Class ToolTests

    Private Shared ReadOnly AccumScript As String = ("game_manager|{|\tspawn|\t{|\t\tglobalaccum 1 set 0|\t\t// globalaccum 2 set 0|" &
        "\t\tglobalaccum 1 inc 1|\t}|}|door|{|\ttrigger open|\t{|\t\taccum 3 set 1|\t\twm_announce ""accum 4 set 1""|" &
        "\t\taccum 3 abort_if_equal 1|\t}|}|").Replace("|", vbCrLf).Replace("\t", vbTab)

    ''' <summary>Global accums and the caret's class's accums are listed with their lines
    ''' (none from comments or strings); double-clicking a line selects it in the editor.</summary>
    <Fact>
    Public Sub AccumListShowsAccumsAndSelectsTheirLines()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim doc = frm.NewFile()
                   doc.RTB.Text = AccumScript
                   ' Either reading of this point puts the caret on a line inside door's block, so
                   ' door must be the class the dialog picks for its local list.
                   doc.RTB.Position = New Drawing.Point(2, 15)
                   UI.Click("btnAccumList")
                   Dim al = Global.ETScript4.My.MyProject.Forms.frmAccumList
                   ' The Activated handler is raised by hand because the dialog fills its lists
                   ' when it is activated, and the form is not activated in this test run.
                   UI.Raise(al, "frmAccumList_Activated", al, EventArgs.Empty)
                   ' The commented-out globalaccum 2 must not appear, so the list has exactly one
                   ' entry.
                   Assert.Equal({"globalaccum 1"}, al.lstGlobal.Items.Cast(Of Accum)().Select(Function(a) a.Name).ToArray())
                   al.lstGlobal.SelectedIndex = 0
                   Assert.Equal({5, 7}, al.lstGlobalLoc.Items.Cast(Of Integer)().ToArray())
                   Assert.Equal("door", al.cboClasses.SelectedItem.ToString())
                   Assert.Equal({"accum 3"}, al.lstLocal.Items.Cast(Of Accum)().Select(Function(a) a.Name).ToArray())
                   al.lstLocal.SelectedIndex = 0
                   Assert.Equal({14, 16}, al.lstLocalLoc.Items.Cast(Of Integer)().ToArray())
                   al.lstGlobalLoc.SelectedIndex = 1
                   UI.Raise(al, "lstGlobalLoc_DoubleClick", al.lstGlobalLoc, EventArgs.Empty)
                   Assert.Equal(vbTab & vbTab & "globalaccum 1 inc 1", doc.RTB.Selection.SelectedText)
                   al.Close()
                   UI.CloseDocs()
               End Sub)
    End Sub

    ''' <summary>Enabling shows it in the status bar; a backup is a numbered read-only copy
    ''' taking the lowest free number; with 50 kept the oldest goes, so 50 stay.</summary>
    <Fact>
    Public Sub AutoBackupKeepsFiftyNumberedReadOnlyCopies()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   ' Enabling and then disabling checks that the status panel's text and bold font
                   ' follow the state, before any backup file is written.
                   frm.EnableAutoBackup()
                   Assert.Equal("Auto-Backup enabled.", frm.StatusBar.Panels("pnlAB").Text)
                   Assert.Equal(DefaultableBoolean.True, frm.StatusBar.Panels("pnlAB").Appearance.FontData.Bold)
                   frm.DisableAutoBackup()
                   Assert.Equal("Auto-Backup disabled.", frm.StatusBar.Panels("pnlAB").Text)

                   ' Backups for a script go in a folder named after the script's file name
                   ' without its extension. Each copy is named that name, an underscore, a number
                   ' and .bak.
                   Dim dir = AppDataPath & "\AutoBackup\hC_ab"
                   PaneTests.CleanBackups()
                   Directory.CreateDirectory(dir)
                   ' Fifty copies fill the limit. Each is dated i hours after midnight, except
                   ' copy 7, which is dated an hour before midnight. That makes copy 7 the oldest
                   ' without it being the lowest number.
                   For i = 1 To 50
                       Dim f = dir & "\hC_ab_" & i & ".bak"
                       File.WriteAllText(f, "old " & i)
                       File.SetLastWriteTime(f, New Date(2020, 1, 1).AddHours(If(i = 7, -1, i)))
                       ' The copies are read-only like real backups, so pruning has to remove a
                       ' file that carries that attribute.
                       File.SetAttributes(f, FileAttributes.ReadOnly)
                   Next
                   SetBackupOn(True)
                   ' Opening the file makes a backup. Numbers 1 to 50 are all taken, so the new
                   ' copy is 51. Copy 7 is the oldest, so it is removed and 50 files stay.
                   Dim doc = frm.OpenFile(UI.Script("hC_ab.script", "new text"))
                   Assert.Equal(50, Directory.GetFiles(dir, "*.bak").Length)
                   Assert.False(File.Exists(dir & "\hC_ab_7.bak"))
                   Assert.Equal("new text", File.ReadAllText(dir & "\hC_ab_51.bak"))
                   Assert.True(File.GetAttributes(dir & "\hC_ab_51.bak").HasFlag(FileAttributes.ReadOnly))
                   Assert.StartsWith("Last Auto-Backup(s) saved on ", frm.StatusBar.Panels("pnlAB_LastSaved").Text)
                   ' Saving makes another backup. Copy 7 has gone, so 7 is now the lowest free
                   ' number and the new copy reuses it. Copy 1, dated 01:00, is now the oldest, so
                   ' it is the one removed.
                   frm.SaveFile(doc)
                   Assert.Equal(50, Directory.GetFiles(dir, "*.bak").Length)
                   Assert.True(File.Exists(dir & "\hC_ab_7.bak"))
                   Assert.False(File.Exists(dir & "\hC_ab_1.bak"))
                   UI.CloseDocs()
                   PaneTests.CleanBackups()
               End Sub)
    End Sub

    ''' <summary>The manager lists a map's backups, filters them by date, opens one as a new
    ''' unsaved document, deletes one of two (the folder stays) and then all (the folder goes).</summary>
    <Fact>
    Public Sub BackupManagerOpensFiltersAndDeletes()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   ' Backups are turned off so that nothing this test does adds a third file to
                   ' the two that Backups writes.
                   SetBackupOn(False)
                   Dim dir = AppDataPath & "\AutoBackup\hC_bm"
                   Backups(dir, "hC_bm")
                   InDialog(Sub() UI.Click("btnAutoBackupManager"),
                            Sub(f)
                                Dim bm = DirectCast(f, frmAutoBackupManager)
                                ' The map combo lists every folder under AutoBackup, so the test
                                ' checks that hC_bm is among them rather than checking the whole
                                ' list.
                                Assert.Contains("hC_bm", bm.cboMap.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
                                bm.cboMap.SelectedItem = "hC_bm"
                                Assert.Equal(2, bm.list.Items.Count)
                                ' Only _1 is dated 1 January 2020; _2 has today's date. Setting
                                ' the calendar to Nothing clears the filter again.
                                bm.cal.Value = New Date(2020, 1, 1)
                                Assert.Equal({"hC_bm_1.bak"}, bm.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                                bm.cal.Value = Nothing
                                Assert.Equal(2, bm.list.Items.Count)

                                Pick(bm.list, "hC_bm_1.bak")
                                ' Opening a backup gives a new document with no file path, an
                                ' "Untitled Backup" caption and a changed flag. Saving it
                                ' therefore needs a new path and cannot overwrite a script.
                                UI.ClickTool(bm, "ToolBarsManager_ToolClick", bm.ToolBarsManager, "btnOpen")
                                Dim doc = frm.GetDoc()
                                Assert.Equal("old", doc.RTB.Text.TrimEnd())
                                Assert.Equal("", doc.FilePath)
                                Assert.StartsWith("Untitled Backup ", doc.Text)
                                Assert.True(doc.DocChanged)

                                Pick(bm.list, "hC_bm_1.bak")
                                ' The Yes answer is queued before the click because the delete
                                ' confirmation box is modal and would otherwise block the test.
                                UI.AnswerBox(DialogResult.Yes)
                                ' Deleting one of the two leaves the folder in place. The later
                                ' Delete All removes the folder itself.
                                UI.ClickTool(bm, "ToolBarsManager_ToolClick", bm.ToolBarsManager, "btnDelete")
                                Assert.Equal({"hC_bm_2.bak"}, bm.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                                Assert.True(Directory.Exists(dir))
                                UI.AnswerBox(DialogResult.Yes)
                                UI.ClickTool(bm, "ToolBarsManager_ToolClick", bm.ToolBarsManager, "btnDeleteAll")
                                Assert.False(Directory.Exists(dir))
                            End Sub)
                   UI.CloseDocs()
                   ' Backups are turned back on because the setting is saved and persists across
                   ' tests.
                   SetBackupOn(True)
               End Sub)
    End Sub

    ''' <summary>The revert dialog lists the document's backups, filters them by date, shows
    ''' the changes against one and reverts the document to it.</summary>
    <Fact>
    Public Sub RevertListsFiltersViewsAndReverts()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   ' With backup-on-load off, opening hC_rv.script adds no backup, so the dialog
                   ' lists exactly the two made by Backups.
                   SetBackupOn(False)
                   Backups(AppDataPath & "\AutoBackup\hC_rv", "hC_rv")
                   Dim doc = frm.OpenFile(UI.Script("hC_rv.script", "new"))
                   Dim viewed As String() = Nothing
                   InDialog(Sub() UI.Click("btnRevertToBackup"),
                            Sub(f)
                                Dim rv = DirectCast(f, frmRevert)
                                Assert.Equal(2, rv.list.Items.Count)
                                rv.cal.Value = New Date(2020, 1, 1)
                                Assert.Equal({"hC_rv_1.bak"}, rv.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                                Pick(rv.list, "hC_rv_1.bak")
                                ' Double-clicking a backup opens a second modal dialog, so
                                ' InDialog is nested. The handler copies the third column of each
                                ' row before that dialog is closed.
                                InDialog(Sub() UI.Raise(rv, "list_DoubleClick", rv.list, EventArgs.Empty),
                                         Sub(v) viewed = DirectCast(v, frmViewChanges).list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text.Trim()).ToArray())
                                UI.AnswerBox(DialogResult.Yes)
                                rv.btnOK.PerformClick()
                            End Sub)
                   ' The backup's "old" line is shown as removed and the document's "new" line as
                   ' added.
                   Assert.Contains("- old", viewed)
                   Assert.Contains("+ new", viewed)
                   Assert.Equal("old", doc.RTB.Text.TrimEnd())
                   ' Reverting replaces the text in the editor without saving it, so the document
                   ' is left marked as changed.
                   Assert.True(doc.DocChanged)
                   UI.CloseDocs()
                   PaneTests.CleanBackups()
                   SetBackupOn(True)
               End Sub)
    End Sub

    ''' <summary>Split splits the editor and Remove Split undoes it (the Window menu's caption
    ''' follows); the Windows dialog activates, saves and closes documents; Close All closes the rest.</summary>
    <Fact>
    Public Sub SplitWindowsDialogAndCloseAll()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   ' Backups are off so that opening hC_w.script writes no backup files into the
                   ' AutoBackup folder.
                   SetBackupOn(False)
                   Dim p = UI.Script("hC_w.script", "one")
                   Dim d1 = frm.OpenFile(p)
                   Dim d2 = frm.NewFile()
                   ' Split acts on the active document, which is d2 since it was created last. Its
                   ' caption changes between "Remove Split" and "Split Document" with each click.
                   UI.Click("btnSplit")
                   Assert.True(d2.RTB.HorzSplitEdit.Visible)
                   Assert.Equal("Remove Split", UI.Dropdown("mnuWindow", "btnSplit").SharedProps.Caption)
                   UI.Click("btnSplit")
                   ' After the split is removed, the split editor may either be gone or only
                   ' hidden, so both states are accepted.
                   Assert.True(d2.RTB.HorzSplitEdit Is Nothing OrElse Not d2.RTB.HorzSplitEdit.Visible)
                   Assert.Equal("Split Document", UI.Dropdown("mnuWindow", "btnSplit").SharedProps.Caption)

                   UI.Click("btnWindows")
                   Dim w = Global.ETScript4.My.MyProject.Forms.frmWindows
                   ' The Windows dialog lists documents in the order they were opened. Each entry
                   ' shows the document's caption, and for d2 that is an untitled name.
                   Assert.Equal({"hC_w.script", d2.Text}, w.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   Pick(w.list, "hC_w.script")
                   UI.ClickTool(w, "ToolBarsManager_ToolClick", w.ToolBarsManager, "btnActivate")
                   Assert.Same(d1, frm.GetDoc())
                   d1.RTB.Text = "two"
                   Pick(w.list, "hC_w.script")
                   ' Save in the dialog saves the selected document to its path. The file on disk
                   ' then holds the text set just before.
                   UI.ClickTool(w, "ToolBarsManager_ToolClick", w.ToolBarsManager, "btnSave")
                   Assert.Equal("two", File.ReadAllText(p).TrimEnd())
                   Pick(w.list, d2.Text)
                   ' Closing d2 removes it from the dialog's list at once, without reopening the
                   ' dialog.
                   UI.ClickTool(w, "ToolBarsManager_ToolClick", w.ToolBarsManager, "btnClose")
                   Assert.Equal({"hC_w.script"}, w.list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
                   w.Close()

                   frm.NewFile()
                   UI.Click("btnCloseAll")
                   Assert.Empty(frm.MdiChildren)

                   ' The MDI pane's painter leaves the Graphics it is handed usable.
                   Using bmp As New Drawing.Bitmap(20, 20), g = Drawing.Graphics.FromImage(bmp)
                       ' OnPaint is protected, so it is called through reflection on the form's
                       ' single MdiClient with a Graphics from a bitmap. Drawing one pixel
                       ' afterwards would throw if the painter had disposed that Graphics or left
                       ' it unusable.
                       GetType(Control).GetMethod("OnPaint", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.Controls.OfType(Of MdiClient)().Single(), {New PaintEventArgs(g, New Drawing.Rectangle(0, 0, 20, 20))})
                       g.FillRectangle(Drawing.Brushes.Red, 0, 0, 1, 1)
                   End Using
                   SetBackupOn(True)
               End Sub)
    End Sub

    ''' <summary>View: each pane toggle closes and reopens its pane and the View menu's checks
    ''' follow; Customize hides a toolbar; Reset Window Layout brings both back.</summary>
    <Fact>
    Public Sub PaneTogglesAndCustomize()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   ' Each pair is a View menu button key and the key of the dock pane it toggles.
                   ' Each toggle is clicked twice so that every pane ends open.
                   For Each pair In {({"btnViewKeywords", "dockScriptRef"}), ({"btnFileBrowser", "dockFileBrowser"}),
                                     ({"btnViewErrorList", "dockErrorList"}), ({"btnViewEntityList", "dockEntityList"})}
                       UI.Click(pair(0))
                       Assert.True(frm.DockManager.ControlPanes(pair(1)).Closed)
                       Assert.False(DirectCast(UI.Dropdown("mnuView", pair(0)), StateButtonTool).Checked)
                       UI.Click(pair(0))
                       Assert.False(frm.DockManager.ControlPanes(pair(1)).Closed)
                       Assert.True(DirectCast(UI.Dropdown("mnuView", pair(0)), StateButtonTool).Checked)
                   Next

                   ' The toolbar is found by its Text. That same Text is what the Customize dialog
                   ' shows in its checked list.
                   Dim bar = frm._frmMain_Toolbars_Dock_Area_Top.Controls.OfType(Of ToolStrip)().Single(Function(s) s.Text = "FileToolBar")
                   InDialog(Sub() UI.Click("btnCustomize"),
                            Sub(f)
                                ' The Customize dialog is expected to hold exactly one
                                ' CheckedListBox. Single throws if it holds none or more than one.
                                Dim list = PaneTests.All(f).OfType(Of CheckedListBox)().Single()
                                list.SetItemChecked(list.Items.IndexOf(bar.Text), False)
                                f.AcceptButton.PerformClick()
                            End Sub)
                   Assert.False(bar.Visible)

                   ' Reset Window Layout reads DefaultSettings beside the running program, here the
                   ' test runner, and reopens the closed pane and shows the hidden toolbar.
                   UI.Click("btnViewErrorList")
                   Dim dst = Path.Combine(Application.StartupPath, "DefaultSettings")
                   ' The folder is created and copied from the assembly's folder only when it is
                   ' missing, and only a folder created here is deleted in Finally. A
                   ' DefaultSettings folder that already exists is left untouched.
                   Dim made = Not Directory.Exists(dst)
                   If made Then
                       Directory.CreateDirectory(dst)
                       For Each f In Directory.GetFiles(Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "DefaultSettings"))
                           File.Copy(f, Path.Combine(dst, Path.GetFileName(f)))
                       Next
                   End If
                   Try
                       UI.AnswerBox(DialogResult.Yes)
                       UI.Click("btnResetWindowLayout")
                   Finally
                       If made Then Directory.Delete(dst, True)
                   End Try
                   Assert.True(bar.Visible)
                   Assert.False(frm.DockManager.ControlPanes("dockErrorList").Closed)
               End Sub)
    End Sub

    ''' <summary>Help > About shows the program's name and version and closes.</summary>
    <Fact>
    Public Sub AboutShowsNameAndVersion()
        UI.Run(Sub()
                   UI.Main()
                   UI.Click("btnAbout")
                   Dim a = Global.ETScript4.My.MyProject.Forms.frmAbout
                   Assert.True(a.Visible)
                   ' Both labels are checked against the running program's product name and
                   ' version, not against fixed text.
                   Assert.Equal(Application.ProductName, a.lblName.Text)
                   Assert.Equal("Version " & Application.ProductVersion, a.lblVersion.Text)
                   a.btnClose.PerformClick()
                   Assert.False(a.Visible)
               End Sub)
    End Sub

#Region "Helpers"

    ''' <summary>Runs step, which shows a modal dialog, and answer inside that dialog; closes the
    ''' dialog after answer and rethrows what answer threw.</summary>
    Private Shared Sub InDialog(ByVal [step] As Action, ByVal answer As Action(Of Form))
        Dim err As Exception = Nothing
        Dim answered As Boolean
        ' The handler passed to UI.Answer receives the dialog form once step has shown it.
        UI.Answer(Sub(f)
                      Try
                          answer(f)
                      Catch ex As Exception
                          err = ex
                      Finally
                          answered = True
                          ' The dialog is closed even when answer failed, so that the modal call
                          ' in step returns. If answer already closed the dialog, it is not closed
                          ' again.
                          If f.Visible Then f.Close()
                      End Try
                  End Sub)
        [step]()
        ' ExceptionDispatchInfo rethrows the stored exception with its stack trace from inside the
        ' dialog.
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
        ' This fails the test when step showed no dialog, because the handler then never ran.
        Assert.True(answered)
    End Sub

    Private Shared Sub Pick(ByVal list As ListView, ByVal text As String)
        For Each i As ListViewItem In list.Items
            ' Items are selected only on an exact text match and every other item is deselected. A
            ' text that matches nothing leaves the list with no selection.
            i.Selected = (i.Text = text)
        Next
    End Sub

    ''' <summary>Two backups of a map: _1 ("old", 1 January 2020) and _2 ("older", today).</summary>
    Private Shared Sub Backups(ByVal dir As String, ByVal map As String)
        ' Any earlier backups are cleared first, so that the dialogs see only these two files.
        PaneTests.CleanBackups()
        Directory.CreateDirectory(dir)
        File.WriteAllText(dir & "\" & map & "_1.bak", "old")
        File.SetLastWriteTime(dir & "\" & map & "_1.bak", New Date(2020, 1, 1, 12, 0, 0))
        ' The _2 file keeps the write time the file system gives it, which is today's date. So it
        ' is excluded by a filter set to 1 January 2020.
        File.WriteAllText(dir & "\" & map & "_2.bak", "older")
        For Each f In Directory.GetFiles(dir)
            File.SetAttributes(f, FileAttributes.ReadOnly)
        Next
    End Sub

    ''' <summary>Turns the backup on load and on save on or off (saved: the program reloads settings).</summary>
    Private Shared Sub SetBackupOn(ByVal value As Boolean)
        With Global.ETScript4.My.MySettings.Default
            .AB_BackupOnLoad = value
            .AB_BackupOnSave = value
            ' The settings are saved, not only set, because the program reloads them, as the
            ' summary says. An unsaved change would not take effect.
            .Save()
        End With
    End Sub

#End Region

End Class
