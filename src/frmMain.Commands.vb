' Turns every toolbar and menu click in the main window into an editor or window command, choosing
' the command by the clicked tool's key. Most commands act on the active document returned by
' GetDoc and do nothing when no document is open. Those commands then work through the document's
' editor control (RTB) or through helper methods on the document form. Other keys toggle docked
' panes, open dialogs, reset the saved layout or change settings. Recent-file keys carry a
' generated suffix, so they are checked after the Select Case rather than listed in it.
Imports Infragistics.Win.UltraWinTabbedMdi
Imports System.IO
Imports QWhale.Editor
Imports QWhale.Editor.TextSource
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports QWhale.Common
Imports QWhale.Editor.Dialogs
Imports QWhale.Syntax
Imports System.Collections.Generic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Single handler for all tool clicks, dispatching on e.Tool.Key; the per-document cases all
    ''' fetch the active document first and skip the action when GetDoc returns Nothing, so a click
    ''' with no open document never reaches the editor.
    ''' </summary>
    Private Sub ToolBarsManager_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles toolBarMgr.ToolClick
        Select Case e.Tool.Key
            Case "btnNew"
                Call NewFile()
            Case "btnOpen"
                OpenFile()
            Case "btnSave"
                Call SaveFile()
            Case "btnSaveAs"
                Call SaveFileAs()
            Case "btnSaveAll"
                ' Only MDI children that are document forms are saved; any other child window is
                ' skipped by the OfType filter.
                For Each doc In Me.MdiChildren.OfType(Of frmDoc)
                    Call SaveFile(doc)
                Next
            Case "btnSaveAsTemplate"
                Dim dc As frmDoc = GetDoc()
                If dc IsNot Nothing Then
                    ' Writes the active document's full text to template.txt under AppDataPath,
                    ' replacing any template saved before.
                    dc.RTB.SaveFile(AppDataPath & "\template.txt")
                End If
            Case "btnRevertToBackup"
                Dim dc As frmDoc = GetDoc()
                If dc IsNot Nothing Then
                    ' The revert dialog is given the active document and shown modally, so the
                    ' main window waits until the user has finished with it.
                    Dim f As New frmRevert(dc)
                    f.ShowDialog()
                End If
            Case "btnClose"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.Close()
                End If
            Case "btnLock"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Locking makes the editor read-only and puts a lock image on the document's
                    ' MDI tab as a visible cue; unlocking below clears both.
                    doc.RTB.ReadOnly = True
                    Me.MdiManager.TabFromForm(doc).Settings.TabAppearance.Image = My.Resources.lock
                End If
            Case "btnUnlock"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.ReadOnly = False
                    ' Setting the tab image to Nothing removes the lock cue added by btnLock.
                    Me.MdiManager.TabFromForm(doc).Settings.TabAppearance.Image = Nothing
                End If
            Case "btnExit"
                Me.Close()
            Case "btnCut"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.Cut()
                End If
            Case "btnCopy"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.Copy()
                End If
            Case "btnPaste"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.Paste()
                End If
            Case "btnSelectAll"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.SelectAll()
                End If
            Case "btnFindReplace"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.DisplaySearchDialog(Me)
                End If
            Case "btnGoTo"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.DisplayGotoLineDialog(Me)
                End If
            Case "btnViewLog"
                ' The log is opened only if it exists, through the shell's association for .txt
                ' files; under Mono, whose shell execute opens no documents, through xdg-open.
                If File.Exists(AppDataPath & "\Errorlog.txt") Then
                    If Path.DirectorySeparatorChar = "/"c Then
                        Process.Start("xdg-open", """" & (AppDataPath & "\Errorlog.txt").Replace("\"c, "/"c) & """")
                    Else
                        Process.Start(AppDataPath & "\Errorlog.txt")
                    End If
                End If
            Case "btnUndo"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Undo and redo go through the editor's text source cast to IUndo, so the
                    ' history they use belongs to the source rather than to the view.
                    DirectCast(doc.RTB.Source, IUndo).Undo()
                End If
            Case "btnRedo"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    DirectCast(doc.RTB.Source, IUndo).Redo()
                End If
            Case "btnInsertDate"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Replaces the current selection, or inserts at the caret when nothing is
                    ' selected, with today's date in the current culture's short date format.
                    doc.RTB.Selection.SelectedText = Now.Date.ToShortDateString
                End If
            Case "btnInsertMapname"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Inserts the document's MapName at the selection in the same way.
                    doc.RTB.Selection.SelectedText = doc.MapName
                End If
            Case "btnInsertComment"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    Dim comment As New frmAddComment()
                    ' The comment text is inserted as a block only when the dialog returns OK;
                    ' cancelling leaves the document untouched.
                    If comment.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        doc.RTB.InsertBlock(comment.Comment)
                    End If
                End If
            Case "btnViewKeywords"
                ' Each pane toggle is skipped when the matching state button's Tag holds the
                ' "DontClick" marker; otherwise the docked pane's Closed flag is flipped, so one
                ' click shows a hidden pane and the next hides it.
                If GetToolStripStateButton("btnViewKeywords", Nothing).Tag IsNot "DontClick" Then
                    Dim pane As DockableControlPane = Me.DockManager.ControlPanes("dockScriptRef")
                    If pane IsNot Nothing Then
                        pane.Closed = Not pane.Closed
                    End If
                End If
            Case "btnFileBrowser"
                If GetToolStripStateButton("btnFileBrowser", Nothing).Tag IsNot "DontClick" Then
                    Dim pane As DockableControlPane = Me.DockManager.ControlPanes("dockFileBrowser")
                    If pane IsNot Nothing Then
                        pane.Closed = Not pane.Closed
                    End If
                End If
            Case "btnViewErrorList"
                If GetToolStripStateButton("btnViewErrorList", Nothing).Tag IsNot "DontClick" Then
                    Dim pane As DockableControlPane = Me.DockManager.ControlPanes("dockErrorList")
                    If pane IsNot Nothing Then
                        pane.Closed = Not pane.Closed
                    End If
                End If
            Case "btnViewEntityList"
                If GetToolStripStateButton("btnViewEntityList", Nothing).Tag IsNot "DontClick" Then
                    Dim pane As DockableControlPane = Me.DockManager.ControlPanes("dockEntityList")
                    If pane IsNot Nothing Then
                        pane.Closed = Not pane.Closed
                        ' After the entity pane is toggled, script names are reloaded from the
                        ' active document only if the pane is now visible, so a freshly shown list
                        ' reflects the current document and hiding it does no work.
                        Dim doc As frmDoc = GetDoc()
                        If doc IsNot Nothing Then
                            If pane.IsVisible = True Then
                                LoadScriptNames(doc)
                            End If
                        End If
                    End If
                End If
            Case "btnViewQuickFind"
            Case "btnListMembers"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.ListMembers()
                End If
            Case "btnParameterInfo"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.ParameterInfo()
                End If
            Case "btnQuickInfo"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.QuickInfo()
                End If
            Case "btnCompleteKeyword"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.CompleteWord()
                End If
            Case "btnToggleOutlining"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    Dim list As New List(Of IRange)
                    ' Collects the outline ranges at the caret into the list, then toggles them
                    ' together with the single range returned for the caret position.
                    DirectCast(doc.RTB.Outlining, ICollapsable).GetOutlineRanges(list, doc.RTB.Position)
                    DirectCast(doc.RTB.Outlining, ICollapsable).ToggleOutlining(list, DirectCast(doc.RTB.Outlining, ICollapsable).GetOutlineRange(doc.RTB.Position))
                End If
            Case "btnCollapseAllOutlining"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Collapses or, in the next case, expands every outline region in the document
                    ' at once.
                    DirectCast(doc.RTB.Outlining, ICollapsable).FullCollapse()
                End If
            Case "btnExpandAllOutlining"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    DirectCast(doc.RTB.Outlining, ICollapsable).FullExpand()
                End If
            Case "btnAccumList"
                frmAccumList.Show(Me)
            Case "btnBracketCount"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Bracket counting, formatting and comment handling are delegated to methods
                    ' on the document form rather than to the editor control.
                    doc.BraceCount()
                End If
            Case "btnFormatDoc"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.Format()
                End If
            Case "btnFormatSel"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.FormatSelection()
                End If
            Case "btnTabifySel"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Tabify and UnTabify act only on the current selection.
                    doc.RTB.Selection.Tabify()
                End If
            Case "btnUntabifySel"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.UnTabify()
                End If
            Case "btnViewWhitespace"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' The settings are read from the editor, one flag is flipped and the settings
                    ' are applied back, so a click toggles visible whitespace while leaving the
                    ' other read settings as they were.
                    Dim ss As ISyntaxSettings = New SyntaxSettings()
                    ss.LoadFromEdit(doc.RTB)
                    ss.WhiteSpaceVisible = Not ss.WhiteSpaceVisible
                    ss.ApplyToEdit(doc.RTB)
                End If
            Case "btnWordwrap"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Same load, flip and apply round trip, here for word wrap.
                    Dim ss As ISyntaxSettings = New SyntaxSettings()
                    ss.LoadFromEdit(doc.RTB)
                    ss.WordWrap = Not ss.WordWrap
                    ss.ApplyToEdit(doc.RTB)
                End If
            Case "btnComment"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.CommentSelection()
                End If
            Case "btnUncomment"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.UnCommentSelection()
                End If
            Case "btnIndent"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Indent and UnIndent shift the selected lines by one level.
                    doc.RTB.Selection.Indent()
                End If
            Case "btnUnindent"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Selection.UnIndent()
                End If
            Case "btnConvertToLowercase"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Replaces the selection with its lowercase form; with an empty selection the
                    ' replacement is also empty, so nothing changes.
                    doc.RTB.Selection.SelectedText = doc.RTB.Selection.SelectedText.ToLower
                End If
            Case "btnNextClass"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Class navigation starts from the class at the caret; when the caret is in no
                    ' class, nothing happens.
                    Dim c As clsClass = doc.GetCurrentClass(doc.RTB.Position)
                    If c IsNot Nothing Then
                        ' The position in doc.Classes is used as the combo index, so this relies
                        ' on cboClasses listing the classes in the same order.
                        Dim index As Integer = doc.Classes.IndexOf(c)
                        ' Wraps to the first class after the last: with 3 items and the current
                        ' index 2, 2 is not below 2, so index 0 is selected.
                        If index < doc.cboClasses.Items.Count - 1 Then
                            doc.cboClasses.SelectedIndex = index + 1
                        Else
                            doc.cboClasses.SelectedIndex = 0
                        End If
                        ' The new combo entry's DataValue is passed to SelectClass only when it
                        ' holds a value, which moves the editor to that class.
                        If doc.cboClasses.SelectedItem IsNot Nothing AndAlso doc.cboClasses.SelectedItem.DataValue IsNot Nothing Then
                            doc.SelectClass(TryCast(doc.cboClasses.SelectedItem.DataValue, clsClass))
                        End If
                    End If
                End If
            Case "btnPrevClass"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    Dim c As clsClass = doc.GetCurrentClass(doc.RTB.Position)
                    If c IsNot Nothing Then
                        Dim index As Integer = doc.Classes.IndexOf(c)
                        ' Wraps backwards: from index 0 the last entry (Items.Count - 1) is
                        ' selected; otherwise the entry before the current one.
                        If index > 0 Then
                            doc.cboClasses.SelectedIndex = index - 1
                        Else
                            doc.cboClasses.SelectedIndex = doc.cboClasses.Items.Count - 1
                        End If
                        If doc.cboClasses.SelectedItem IsNot Nothing AndAlso doc.cboClasses.SelectedItem.DataValue IsNot Nothing Then
                            doc.SelectClass(TryCast(doc.cboClasses.SelectedItem.DataValue, clsClass))
                        End If
                    End If
                End If
            Case "btnNextEvent"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    Dim ev As clsClassEvent = Nothing
                    ' Event navigation needs both a current class and an event at the caret; if
                    ' either is missing, ev stays Nothing and the block below is skipped.
                    Dim c As clsClass = doc.GetCurrentClass(doc.RTB.Position)
                    If c IsNot Nothing Then
                        ev = doc.GetCurrentEvent(doc.RTB.Position, c)
                        ' The event combo is refilled for the current class before it is indexed,
                        ' so its items match c.Events and the index from IndexOf lines up with
                        ' them.
                        doc.UpdateEventList(c)
                    End If
                    If ev IsNot Nothing Then
                        Dim index As Integer = c.Events.IndexOf(ev)
                        ' Wraps to the first event after the last, just as class navigation does:
                        ' with 4 events and the current index 3, index 0 is chosen.
                        If index < doc.cboEvents.Items.Count() - 1 Then
                            doc.cboEvents.SelectedIndex = index + 1
                        Else
                            doc.cboEvents.SelectedIndex = 0
                        End If
                        If doc.cboEvents.SelectedItem IsNot Nothing AndAlso doc.cboEvents.SelectedItem.DataValue IsNot Nothing Then
                            ' SelectEvent receives the chosen event from the combo's DataValue and
                            ' moves the editor to it.
                            doc.SelectEvent(TryCast(doc.cboEvents.SelectedItem.DataValue, clsClassEvent))
                        End If
                    End If
                End If
            Case "btnPrevEvent"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    Dim ev As clsClassEvent = Nothing
                    Dim c As clsClass = doc.GetCurrentClass(doc.RTB.Position)
                    If c IsNot Nothing Then
                        ev = doc.GetCurrentEvent(doc.RTB.Position, c)
                        ' Refilled here too, so the backward step below indexes the current
                        ' class's events.
                        doc.UpdateEventList(c)
                    End If
                    If ev IsNot Nothing Then
                        Dim index As Integer = c.Events.IndexOf(ev)
                        ' From the first event the selection wraps to the last one; otherwise it
                        ' steps back by one.
                        If index > 0 Then
                            doc.cboEvents.SelectedIndex = index - 1
                        Else
                            doc.cboEvents.SelectedIndex = doc.cboEvents.Items.Count() - 1
                        End If
                        If doc.cboEvents.SelectedItem IsNot Nothing AndAlso doc.cboEvents.SelectedItem.DataValue IsNot Nothing Then
                            doc.SelectEvent(TryCast(doc.cboEvents.SelectedItem.DataValue, clsClassEvent))
                        End If
                    End If
                End If
            Case "btnAutoBackupManager"
                ' The auto-backup timer is stopped while the modal backup manager is open and
                ' restarted once it closes, so no timed backup runs while backups are being
                ' managed.
                Me.abTimer.Stop()
                frmAutoBackupManager.ShowDialog(Me)
                Me.abTimer.Start()
            Case "btnTools"
            Case "btnSplit"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.DoSplit()
                End If
            Case "btnResetWindowLayout"
                ' The layout is reset only after the user confirms with Yes.
                If MessageBox.Show("Are you sure you want to reset the window layout?" & nl & "This includes docked windows and the Menu & Toolbars!", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    ' Each of the dock, MDI and toolbar layouts is loaded from its default XML
                    ' file only if that file exists under DefaultSettings; any missing file leaves
                    ' that part of the layout as it is.
                    If File.Exists(Application.StartupPath & "\DefaultSettings\dockMgr.xml") Then
                        DockManager.LoadFromXML(Application.StartupPath & "\DefaultSettings\dockMgr.xml")
                    End If
                    If File.Exists(Application.StartupPath & "\DefaultSettings\mdiMgr.xml") Then
                        MdiManager.LoadFromXml(Application.StartupPath & "\DefaultSettings\mdiMgr.xml")
                    End If
                    If File.Exists(Application.StartupPath & "\DefaultSettings\toolBarMgr.xml") Then
                        toolBarMgr.LoadFromXml(Application.StartupPath & "\DefaultSettings\toolBarMgr.xml")
                    End If
                End If
            Case "btnCloseAll"
                CloseAllDocs()
            Case "btnWindows"
                frmWindows.Show(Me)
            Case "btnCustomize"
                Me.toolBarMgr.Customize()
            Case "btnOptions"
                frmOptions.Show(Me)
            Case "btnClearRecentFiles"
                ' The recent-files list is replaced with an empty collection and saved at once, so
                ' the cleared list persists across restarts.
                My.Settings.RecentFiles = New System.Collections.Specialized.StringCollection
                My.Settings.Save()
            Case "btnToggleBM"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' The bookmark is toggled at the caret position.
                    Dim pos As Point = doc.RTB.Position
                    doc.RTB.Source.BookMarks.ToggleBookMark(pos, Integer.MaxValue)
                End If
            Case "btnClearAllBM"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Source.BookMarks.ClearAllBookMarks()
                End If
            Case "btnNextBM"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    ' Bookmark navigation and clearing act on the bookmarks held by the editor's
                    ' text source.
                    doc.RTB.Source.BookMarks.GotoNextBookMark()
                End If
            Case "btnPrevBM"
                Dim doc As frmDoc = GetDoc()
                If doc IsNot Nothing Then
                    doc.RTB.Source.BookMarks.GotoPrevBookMark()
                End If
            Case "btnAbout"
                frmAbout.Show(Me)
        End Select
        ' Recent-file tools have keys made of a fixed prefix plus a suffix, so they cannot be
        ' fixed Case labels; the file path is read from the clicked button's Tag and opened.
        If e.Tool.Key.StartsWith("btnRecentFile_") Then
            Dim fileName As String = GetToolStripButton(e.Tool.Key, Nothing).Tag.ToString
            OpenFile(fileName)
        End If
    End Sub



End Class
