' Keeps the main window's menu and toolbar commands in step with the active document, and manages
' the recent-files list and Close All. Two paths set command states: the BeforeToolDropdown
' handler recomputes only the items of the menu about to open, while CheckToolstripButtons
' recomputes nearly all of them at once. Document-dependent states come from GetDoc, which yields
' the active MDI child only when it is a frmDoc, and tools are looked up by key through
' GetToolStripButton. The recent-files list lives in My.Settings. AddToRecentFilesList adds to it
' and FillRecentFilesList rebuilds the numbered menu buttons from it; both reload settings first
' so they work on the last saved copy.
Imports System.ComponentModel
Imports QWhale.Common
Imports QWhale.Editor
Imports QWhale.Editor.TextSource
Imports QWhale.Syntax
Imports QWhale.Syntax.Controls
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinDock

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs just before a menu drops down, so each item's enabled state reflects the document that
    ''' is active at that moment rather than at the last CheckToolstripButtons call. Only the branch
    ''' for the opening menu's key runs; other keys fall through and change nothing.
    ''' </summary>
    Private Sub ToolBarsManager_BeforeToolDropdown(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs) Handles toolBarMgr.BeforeToolDropdown

        Select Case e.Tool.Key
            Case "mnuFile"
                Dim doc = GetDoc()
                GetToolStripButton("btnSave").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnSaveAs").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnSaveAll").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnSaveAsTemplate").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnClose").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnRevertToBackup").SharedProps.Enabled = doc IsNot Nothing
                ' Lock and Unlock are mutually exclusive: with a document open, exactly one is
                ' enabled, depending on whether the editor is currently read-only.
                GetToolStripButton("btnLock").SharedProps.Enabled = (doc IsNot Nothing AndAlso Not doc.RTB.ReadOnly)
                GetToolStripButton("btnUnlock").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.ReadOnly)

            Case "mnuEdit"
                Dim doc = GetDoc()

                ' The editor's text source is cast to IUndo to ask whether an undo or redo step
                ' exists. The AndAlso keeps the cast and call from running when there is no
                ' document.
                GetToolStripButton("btnUndo").SharedProps.Enabled = (doc IsNot Nothing AndAlso (CType(doc.RTB.Source, IUndo)).CanUndo())
                GetToolStripButton("btnRedo").SharedProps.Enabled = (doc IsNot Nothing AndAlso (CType(doc.RTB.Source, IUndo)).CanRedo())
                GetToolStripButton("btnCut").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanCut())
                GetToolStripButton("btnCopy").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanCopy())
                GetToolStripButton("btnPaste").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanPaste())
                GetToolStripButton("btnFindReplace").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnGoto").SharedProps.Enabled = doc IsNot Nothing

                GetToolStripButton("btnSelectAll").SharedProps.Enabled = doc IsNot Nothing
                ' These submenus hang off the Edit menu and are switched on or off here, so a
                ' disabled submenu cannot be opened at all when no document is active.
                Me.toolBarMgr.Tools("mnuInsert").SharedProps.Enabled = doc IsNot Nothing
                Me.toolBarMgr.Tools("mnuAdvanced").SharedProps.Enabled = doc IsNot Nothing
                Me.toolBarMgr.Tools("mnuBookmarks").SharedProps.Enabled = doc IsNot Nothing
                Me.toolBarMgr.Tools("mnuIntellisense").SharedProps.Enabled = doc IsNot Nothing
                Me.toolBarMgr.Tools("mnuClassesEvents").SharedProps.Enabled = doc IsNot Nothing
                Me.toolBarMgr.Tools("mnuOutlining").SharedProps.Enabled = doc IsNot Nothing


            Case "mnuAdvanced"
                Dim doc = GetDoc()
                ' With no document, the buttons keep their previous state. The Advanced submenu
                ' itself is disabled in that case by the mnuEdit branch and by
                ' CheckToolstripButtons.
                If doc IsNot Nothing Then
                    ' The selection-only commands need at least one selected character; a
                    ' zero-length selection (just a caret) disables all four.
                    Dim enabled As Boolean = (doc.RTB.Selection.SelectionLength > 0)
                    GetToolStripButton("btnFormatSel").SharedProps.Enabled = enabled
                    GetToolStripButton("btnTabifySel").SharedProps.Enabled = enabled
                    GetToolStripButton("btnUntabifySel").SharedProps.Enabled = enabled
                    GetToolStripButton("btnConvertToLowercase").SharedProps.Enabled = enabled
                End If
            Case "mnuBookMarks"
                Dim doc = GetDoc()
                If doc IsNot Nothing Then
                    ' Next, Previous and Clear All are only useful once the document's text source
                    ' holds at least one bookmark.
                    Dim enabled As Boolean = (doc.RTB.Source.BookMarks.Count > 0)
                    GetToolStripButton("btnNextBM").SharedProps.Enabled = enabled
                    GetToolStripButton("btnPrevBM").SharedProps.Enabled = enabled
                    GetToolStripButton("btnClearAllBM").SharedProps.Enabled = enabled
                End If
            Case "mnuTools"
                Dim doc = GetDoc()
                GetToolStripButton("btnAccumList").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnBracketCount").SharedProps.Enabled = doc IsNot Nothing
            Case "mnuWindow"
                Dim doc = GetDoc()
                GetToolStripButton("btnSplit").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnCloseAll").SharedProps.Enabled = doc IsNot Nothing
                GetToolStripButton("btnWindows").SharedProps.Enabled = doc IsNot Nothing
                If doc IsNot Nothing Then
                    ' The same button both creates and removes the split, so its caption is chosen
                    ' from the current state. A missing or hidden horizontal split editor means
                    ' "Split Document"; a visible one means "Remove Split".
                    If doc.RTB.HorzSplitEdit Is Nothing OrElse Not CType(doc.RTB.HorzSplitEdit, IControl).Visible Then
                        CType(GetToolStripButton("btnSplit").SharedProps(), ToolPropsBase).Caption = "Split Document"
                    Else
                        CType(GetToolStripButton("btnSplit").SharedProps(), ToolPropsBase).Caption = "Remove Split"
                    End If
                End If
            Case "mnuView"
                ' Each View state button is checked exactly when its docking pane is not closed.
                Dim ssen As Infragistics.Win.UltraWinToolbars.StateButtonTool = GetToolStripStateButton("btnViewKeywords", Nothing)
                Dim pn As DockableControlPane = Me.DockManager.ControlPanes("dockScriptRef")
                If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                    ' The Tag holds "DontClick" only while Checked is being assigned and is
                    ' cleared straight afterwards. Anything reading the Tag during that change can
                    ' therefore tell that it came from this synchronisation rather than from the
                    ' user.
                    ssen.Tag = "DontClick"
                    ssen.Checked = Not pn.Closed
                    ssen.Tag = Nothing
                End If
                ssen = GetToolStripStateButton("btnFileBrowser", Nothing)
                pn = Me.DockManager.ControlPanes("dockFileBrowser")
                If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                    ssen.Tag = "DontClick"
                    ssen.Checked = Not pn.Closed
                    ssen.Tag = Nothing
                End If
                ssen = GetToolStripStateButton("btnViewEntityList", Nothing)
                pn = Me.DockManager.ControlPanes("dockEntityList")
                If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                    ssen.Tag = "DontClick"
                    ssen.Checked = Not pn.Closed
                    ssen.Tag = Nothing
                End If
                ssen = GetToolStripStateButton("btnViewErrorList", Nothing)
                pn = Me.DockManager.ControlPanes("dockErrorList")
                If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                    ssen.Tag = "DontClick"
                    ssen.Checked = Not pn.Closed
                    ssen.Tag = Nothing
                End If


            Case "mnuRecentFiles"
                ' The recent-files menu is rebuilt from settings every time it opens, so files
                ' added since the last opening appear.
                FillRecentFilesList()

        End Select
    End Sub

    ''' <summary>
    ''' Closes every document window after giving the user one chance to save all changed documents
    ''' together.
    ''' </summary>
    Public Sub CloseAllDocs()

        ' Only documents flagged as changed go to the save dialog; if none are changed, the dialog
        ' is skipped and everything closes.
        Dim lxDocs As New List(Of frmDoc)
        For Each frm As frmDoc In Me.MdiChildren.OfType(Of frmDoc)
            If frm.DocChanged Then lxDocs.Add(frm)
        Next

        If lxDocs.Count > 0 Then
            Dim frms As New frmSaveChanges(lxDocs)
            ' Yes saves the documents the user picked, Cancel abandons Close All, and any other
            ' result closes every window without saving.
            Dim d = frms.ShowDialog()
            If d = DialogResult.Yes Then
                For Each docChanged In frms.DocsToSave
                    ' Documents with DocSaved set go through SaveFile; the rest go through
                    ' SaveFileAs, and cancelling that cancels Close All.
                    If docChanged.DocSaved Then
                        SaveFile(docChanged)
                    Else
                        SaveFileAs(docChanged)
                    End If
                Next
                ' If any picked document is still marked changed after the save attempts, the
                ' method stops before closing anything, so no unsaved work is discarded.
                If frms.DocsToSave.Any(Function(doc) doc.DocChanged) Then Exit Sub
            ElseIf d = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        For Each Doc As frmDoc In Me.MdiChildren.OfType(Of frmDoc)
            ' The flag is set before Close, so it is already true while that form is closing.
            Doc.ClosedByCloseAll = True
            Doc.Close()
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the enabled state of every document-related command in one pass, so that toolbar
    ''' buttons are correct even when their menu is never opened. Any exception is handed to
    ''' ThrowError instead of propagating to the caller.
    ''' </summary>
    Public Sub CheckToolstripButtons()
        Try
            Dim doc = GetDoc()
            GetToolStripButton("btnSave").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnSaveAs").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnSaveAll").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnSaveAsTemplate").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnClose").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnRevertToBackup").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnLock").SharedProps.Enabled = (doc IsNot Nothing AndAlso Not doc.RTB.ReadOnly)
            GetToolStripButton("btnUnlock").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.ReadOnly)

            GetToolStripButton("btnUndo").SharedProps.Enabled = (doc IsNot Nothing AndAlso (CType(doc.RTB.Source, IUndo)).CanUndo())
            GetToolStripButton("btnRedo").SharedProps.Enabled = (doc IsNot Nothing AndAlso (CType(doc.RTB.Source, IUndo)).CanRedo())
            GetToolStripButton("btnCut").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanCut())
            GetToolStripButton("btnCopy").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanCopy())
            GetToolStripButton("btnPaste").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.CanPaste())
            GetToolStripButton("btnFindReplace").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnGoto").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnSelectAll").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuInsert").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuAdvanced").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuBookmarks").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuIntellisense").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuClassesEvents").SharedProps.Enabled = doc IsNot Nothing
            Me.toolBarMgr.Tools("mnuOutlining").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnFormatDoc").SharedProps.Enabled = doc IsNot Nothing

            ' These four are first enabled by document presence alone; the selection check further
            ' down then refines them when a document exists.
            GetToolStripButton("btnFormatSel").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnTabifySel").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnUntabifySel").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnViewWhitespace").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnWordwrap").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnComment").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnUncomment").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnIndent").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnUnindent").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnConvertToLowercase").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnToggleBM").SharedProps.Enabled = doc IsNot Nothing
            ' Like the selection commands, these are narrowed further down by the bookmark count
            ' once a document is known to exist.
            GetToolStripButton("btnNextBM").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnPrevBM").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnClearAllBM").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnToggleOutlining").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnCollapseAllOutlining").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnExpandAllOutlining").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnListMembers").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnQuickInfo").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnCompleteKeyWord").SharedProps.Enabled = doc IsNot Nothing

            ' Must come after the blanket assignments above, because it overrides them. For
            ' example, an open document with an empty selection ends with btnFormatSel disabled,
            ' even though it was just enabled.
            If doc IsNot Nothing Then
                Dim enabled As Boolean = (doc.RTB.Selection.SelectionLength > 0)
                GetToolStripButton("btnFormatSel").SharedProps.Enabled = enabled
                GetToolStripButton("btnTabifySel").SharedProps.Enabled = enabled
                GetToolStripButton("btnUntabifySel").SharedProps.Enabled = enabled
                GetToolStripButton("btnConvertToLowercase").SharedProps.Enabled = enabled
            End If

            If doc IsNot Nothing Then
                Dim enabled As Boolean = (doc.RTB.Source.BookMarks.Count > 0)
                GetToolStripButton("btnNextBM").SharedProps.Enabled = enabled
                GetToolStripButton("btnPrevBM").SharedProps.Enabled = enabled
                GetToolStripButton("btnClearAllBM").SharedProps.Enabled = enabled
            End If

            GetToolStripButton("btnAccumList").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnBracketCount").SharedProps.Enabled = doc IsNot Nothing

            GetToolStripButton("btnSplit").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnCloseAll").SharedProps.Enabled = doc IsNot Nothing
            GetToolStripButton("btnWindows").SharedProps.Enabled = doc IsNot Nothing
            If doc IsNot Nothing Then
                If doc.RTB.HorzSplitEdit Is Nothing OrElse Not CType(doc.RTB.HorzSplitEdit, IControl).Visible Then
                    CType(GetToolStripButton("btnSplit").SharedProps(), ToolPropsBase).Caption = "Split Document"
                Else
                    CType(GetToolStripButton("btnSplit").SharedProps(), ToolPropsBase).Caption = "Remove Split"
                End If
            End If

            ' Same pane-to-button mirroring as the View menu branch, including the temporary
            ' "DontClick" tag.
            Dim ssen As Infragistics.Win.UltraWinToolbars.StateButtonTool = GetToolStripStateButton("btnViewKeywords", Nothing)
            Dim pn As DockableControlPane = Me.DockManager.ControlPanes("dockScriptRef")
            If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                ssen.Tag = "DontClick"
                ssen.Checked = Not pn.Closed
                ssen.Tag = Nothing
            End If
            ssen = GetToolStripStateButton("btnFileBrowser", Nothing)
            pn = Me.DockManager.ControlPanes("dockFileBrowser")
            If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                ssen.Tag = "DontClick"
                ssen.Checked = Not pn.Closed
                ssen.Tag = Nothing
            End If
            ssen = GetToolStripStateButton("btnViewEntityList", Nothing)
            pn = Me.DockManager.ControlPanes("dockEntityList")
            If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                ssen.Tag = "DontClick"
                ssen.Checked = Not pn.Closed
                ssen.Tag = Nothing
            End If
            ssen = GetToolStripStateButton("btnViewErrorList", Nothing)
            pn = Me.DockManager.ControlPanes("dockErrorList")
            If pn IsNot Nothing AndAlso ssen IsNot Nothing Then
                ssen.Tag = "DontClick"
                ssen.Checked = Not pn.Closed
                ssen.Tag = Nothing
            End If
        Catch ex As Exception
            ThrowError(ex, "", True, True, True, True)
        End Try

    End Sub

    ''' <summary>
    ''' A lighter update for when only the selection has changed. It applies the same rule as
    ''' CheckToolstripButtons: the buttons are enabled only with an active document and a selection
    ''' length above zero.
    ''' </summary>
    Public Sub CheckSelectionToolStripButtons()
        Dim doc = GetDoc()
        GetToolStripButton("btnFormatSel").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.SelectionLength > 0)
        GetToolStripButton("btnConvertToLowercase").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.SelectionLength > 0)
        GetToolStripButton("btnTabifySel").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.SelectionLength > 0)
        GetToolStripButton("btnUntabifySel").SharedProps.Enabled = (doc IsNot Nothing AndAlso doc.RTB.Selection.SelectionLength > 0)
    End Sub

    ''' <summary>
    ''' Puts a file at the front of the stored recent-files list and keeps at most ten entries. A
    ''' file already in the list, matched as an exact case-sensitive string, leaves the list order
    ''' unchanged.
    ''' </summary>
    Public Sub AddToRecentFilesList(ByVal file As String)
        ' Reloading first means the edit starts from the last saved list, not from a copy this
        ' process read earlier.
        My.Settings.Reload()
        Dim lst As System.Collections.Specialized.StringCollection = My.Settings.RecentFiles
        If Not lst.Contains(file) Then
            lst.Insert(0, file)
            If lst.Count > 10 Then
                ' Trims from the end back to index 10. With eleven entries after the insert, only
                ' index 10 (the oldest) is removed, leaving ten.
                For i As Integer = lst.Count - 1 To 10 Step -1
                    lst.RemoveAt(i)
                Next
            End If
        End If
        My.Settings.RecentFiles = lst
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Hides all ten recent-file buttons, then shows one per non-empty stored path. Each shown
    ''' button carries the full path in its Tag and the file name in its caption.
    ''' </summary>
    Public Sub FillRecentFilesList()
        Dim btn As ButtonTool
        Dim idx As Integer

        Dim s = My.Settings
        ' make sure we are using the most recent version of their settings
        s.Reload()

        ' clear all recent files items
        For i As Integer = 1 To 10
            ' Clearing the Tag as well as hiding the button leaves no stale path on a slot that is
            ' not refilled below.
            btn = GetToolStripButton("btnRecentFile_" & CStr(i))
            If btn IsNot Nothing Then
                btn.SharedProps.Visible = False
                btn.Tag = Nothing
            End If
        Next
        ' loop through the StringCollection and add each file name to the recent files menu
        idx = 0
        ' A settings store that has never held the list can return Nothing, so an empty collection
        ' is put in place before the loop.
        If s.RecentFiles Is Nothing Then
            s.RecentFiles = New System.Collections.Specialized.StringCollection
        End If
        For Each i As String In s.RecentFiles
            ' Empty entries are skipped without using up a number. Entries "a\x.txt", "" and
            ' "b\y.txt" give the captions "1. x.txt" and "2. y.txt" on buttons 1 and 2.
            If i <> String.Empty Then
                idx += 1
                btn = GetToolStripButton("btnRecentFile_" & CStr(idx))
                CType(btn.SharedProps(), ToolPropsBase).Caption = CStr(idx) & ". " & IO.Path.GetFileName(i)
                btn.Tag = i
                btn.SharedProps.Visible = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns Nothing both when no MDI child is active and when the active child is some other
    ''' kind of form, so callers only need the single Nothing check.
    ''' </summary>
    Public Function GetDoc() As frmDoc
        If ActiveMdiChild IsNot Nothing Then
            Return TryCast(ActiveMdiChild, frmDoc)
        End If
        Return Nothing
    End Function

    Public Sub UpdateTitle()
        Dim doc = GetDoc()
        If doc IsNot Nothing Then
            Text = doc.Text & " - [ " & Application.ProductName & " ]"
        Else
            Text = Application.ProductName
        End If
    End Sub

    ''' <summary>
    ''' Looks a tool up by key in the given toolbar manager, or in the form's own toolBarMgr when
    ''' none is passed. It returns Nothing when the tool found is not a ButtonTool. Most callers use
    ''' the result's SharedProps directly, so the keys they pass must name existing button tools.
    ''' </summary>
    Private Function GetToolStripButton(ByVal key As String, Optional ByVal tbm As UltraToolbarsManager = Nothing) As ButtonTool
        If tbm Is Nothing Then tbm = toolBarMgr
        Dim stb As ToolBase = tbm.Tools(key)
        If stb IsNot Nothing AndAlso TypeOf stb Is ButtonTool Then
            Return TryCast(stb, ButtonTool)
        End If
        Return Nothing
    End Function

End Class
