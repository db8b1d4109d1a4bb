' A dialog that lists every frmDoc open as an MDI child of frmMain, showing its title and file
' path and keeping the form itself in each row's Tag. Toolbar buttons activate the first selected
' document or save or close all selected ones, after which the list is rebuilt. RefreshList runs
' on each activation and after each toolbar click, reselects the active document and disables the
' buttons when no documents remain.
Imports QWhale
Imports Infragistics.Win.UltraWinToolbars

Public Class frmWindows

    Private Sub frmWindows_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        list.Columns.Add("Name")
        list.Columns.Add("Path")
        ' Integer division gives Name a third of the width and Path the rest minus 3 pixels; for a
        ' 300-pixel list that is 100 and 197.
        list.Columns(0).Width = list.Width \ 3
        list.Columns(1).Width = list.Width * 2 \ 3 - 3
        list.Items.Clear()
        Dim lvi As ListViewItem
        ' OfType skips MDI children that are not frmDoc, so other child windows never appear.
        For Each frm As frmDoc In frmMain.MdiChildren.OfType(Of frmDoc)()
            lvi = New ListViewItem(frm.Text)
            ' Storing the form in Tag lets the toolbar and double-click handlers act on it
            ' directly, without a lookup by name.
            lvi.Tag = frm
            lvi.SubItems.Add(frm.FilePath)
            lvi.ImageIndex = 0
            list.Items.Add(lvi)
        Next
    End Sub

    Private Sub ToolBarsManager_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ToolBarsManager.ToolClick
        Select Case e.Tool.Key
            Case "btnActivate"
                If list.SelectedItems.Count > 0 Then
                    ' Activate uses only the first selected row, while Save and Close loop over
                    ' every selected row.
                    Dim frm As frmDoc = TryCast(list.SelectedItems(0).Tag, frmDoc)
                    If frm IsNot Nothing Then
                        frm.Activate()
                    End If
                End If
            Case "btnSave"
                For Each lvi As ListViewItem In list.SelectedItems
                    Dim frm As frmDoc = TryCast(lvi.Tag, frmDoc)
                    If frm IsNot Nothing Then
                        frmMain.SaveFile(frm)
                    End If
                Next
            Case "btnClose"
                For Each lvi As ListViewItem In list.SelectedItems
                    Dim frm As frmDoc = TryCast(lvi.Tag, frmDoc)
                    If frm IsNot Nothing Then
                        frm.Close()
                    End If
                Next
        End Select
        ' Rebuilding after every tool click drops rows for closed forms and picks up titles or
        ' paths changed by a save.
        RefreshList()
    End Sub

    Private Sub RefreshList()
        list.Items.Clear()
        Dim lvi As ListViewItem
        For Each frm As frmDoc In frmMain.MdiChildren.OfType(Of frmDoc)()
            lvi = New ListViewItem
            lvi.Text = frm.Text
            lvi.Tag = frm
            lvi.SubItems.Add(frm.FilePath)
            lvi.ImageIndex = 0
            list.Items.Add(lvi)
            ' TryCast yields Nothing when the active child is not a frmDoc, so then no row is
            ' selected.
            If TryCast(frmMain.ActiveMdiChild, frmDoc) Is frm Then
                lvi.Selected = True
            End If
        Next
        list.Refresh()
        ' The buttons depend only on whether any document is listed, not on whether a row is
        ' selected.
        Dim mustEnable As Boolean = list.Items.Count > 0
        ToolBarsManager.Tools("btnActivate").SharedProps.Enabled = mustEnable
        ToolBarsManager.Tools("btnClose").SharedProps.Enabled = mustEnable
        ToolBarsManager.Tools("btnSave").SharedProps.Enabled = mustEnable
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmWindows_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Rebuilding on every activation keeps the list current when documents were opened or
        ' closed while this window was inactive.
        RefreshList()
    End Sub

    ''' <summary>
    ''' Double-click mirrors btnActivate and acts on the first selected row only.
    ''' </summary>
    Private Sub list_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list.MouseDoubleClick
        If list.SelectedItems.Count > 0 Then
            Dim frm As frmDoc = TryCast(list.SelectedItems(0).Tag, frmDoc)
            If frm IsNot Nothing Then
                frm.Activate()
            End If
        End If
    End Sub
End Class
