' Runs the main window's side panes and its timed auto-backup. The file browser tree lists script
' folders taken from settings. Each root is filled on a background thread, whose nodes are passed
' back to the UI thread, and the toolbar acts on the selected leaf or root. The script reference
' tree is built from XML, and selecting a node shows its usage and description. The entity list
' reads entity text from a BSP file and parses it, then lists entities that have a scriptname or
' targetname. On each abTimer tick, TickABTimer sets abDir and reloads the settings before
' AutoBackup writes numbered read-only .bak copies of each open document and prunes the oldest.
Imports System.IO
Imports System.Threading
Imports System.Text
Imports System.Environment
Imports System.Xml
Imports ETScript4.modErrorLog
Imports ETScript4.modPublicFunctions
Imports ETScript4.Commands
Imports ETScript4.clsCommands
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Variables "

#End Region

#Region "Methods"

#Region "Toolstrip Methods"

    ''' <summary>
    ''' Looks up a toolbar tool by key, using toolBarMgr when no manager is passed. It returns
    ''' Nothing when the tool found is not a StateButtonTool, so callers must check the result
    ''' before using it.
    ''' </summary>
    Private Function GetToolStripStateButton(ByVal key As String, Optional ByVal tbm As UltraToolbarsManager = Nothing) As StateButtonTool
        If tbm Is Nothing Then tbm = toolBarMgr
        Dim btn As ToolBase = tbm.Tools(key)
        If btn IsNot Nothing AndAlso TypeOf btn Is StateButtonTool Then
            Return TryCast(btn, StateButtonTool)
        End If
        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' Inserts at index 0, so the newest entry is always at the top of lvwErrorList. ImageIndex 0
    ''' marks errors and 1 marks info. The subitems fill the time column and then the message
    ''' column.
    ''' </summary>
    Public Sub WriteError(ByVal txt As String, ByVal IsError As Boolean)
        Dim item As New ListViewItem
        If IsError Then
            item.Text = "Error"
            item.ImageIndex = 0
        Else
            item.Text = "Info"
            item.ImageIndex = 1
        End If
        item.SubItems.Add(Now.ToString)
        item.SubItems.Add(txt)
        lvwErrorList.Items.Insert(0, item)
    End Sub

    ''' <summary>
    ''' The argument goes to LoadXml, so it is parsed as XML text rather than opened as a path. The
    ''' tree is cleared first, so each call replaces the whole tree.
    ''' </summary>
    Private Sub LoadTreeViewFromXmlFile(ByVal file_name As String, ByVal trv As TreeView)
        Dim doc As New XmlDocument
        doc.LoadXml(file_name)
        trv.Nodes.Clear()
        AddTreeViewChildNodes(trv.Nodes, doc.DocumentElement)
        doc = Nothing
    End Sub

    ''' <summary>
    ''' Recursively mirrors the XML element tree into TreeNodes, with dots in names replaced by
    ''' spaces (for example "wm.announce" becomes "wm announce"). The same string is used as the
    ''' node's key and its text. Elements named descr1, descr2 or NOT_IN_TREEVIEW, and their
    ''' subtrees, are skipped.
    ''' </summary>
    Private Sub AddTreeViewChildNodes(ByVal parent_nodes As TreeNodeCollection, ByVal xml_node As XmlNode)
        Dim childXmlNode As XmlNode
        Dim newNode As TreeNode
        For Each childXmlNode In xml_node.ChildNodes
            If Not (childXmlNode.Name = "descr1" Or childXmlNode.Name = "descr2" Or childXmlNode.Name = "NOT_IN_TREEVIEW") Then
                newNode = parent_nodes.Add(childXmlNode.Name.Replace(".", " "), childXmlNode.Name.Replace(".", " "))
                AddTreeViewChildNodes(newNode.Nodes, childXmlNode)
                ' EnsureVisible on every leaf expands all of its ancestors, so after loading, the
                ' tree is opened down to each leaf.
                If newNode.Nodes.Count = 0 Then
                    newNode.EnsureVisible()
                End If
            End If
        Next
    End Sub

#End Region

#Region "File Browser View"


    ''' <summary>
    ''' Passes the node's display text on, which still has spaces where the XML names have dots;
    ''' GetDescription turns them back.
    ''' </summary>
    Private Sub tvSC_AfterSelect(ByVal sender As Object, _
          ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvScriptRef.AfterSelect

        Dim cmd As String
        cmd = tvScriptRef.SelectedNode.Text
        GetDescription(cmd)

    End Sub

    ''' <summary>
    ''' Reloads the embedded IntelXML resource on each call and only searches elements two levels
    ''' below the root. Each match must have the usage text as its first child and the description
    ''' as its second. If nothing matches, both text boxes keep their earlier contents. If several
    ''' match, the last one wins.
    ''' </summary>
    Public Sub GetDescription(ByVal cmd As String)
        Dim xmlParentNode As XmlNode
        Dim xmlChildNode As XmlNode

        Dim doc As New XmlDocument
        doc.LoadXml(My.Resources.IntelXML)

        For Each xmlParentNode In doc.DocumentElement.ChildNodes
            For Each xmlChildNode In xmlParentNode.ChildNodes
                ' Reverses the dot-to-space change from AddTreeViewChildNodes, so "wm announce"
                ' matches the element "wm.announce".
                If xmlChildNode.Name = cmd.Replace(" ", ".") Then
                    txtSC_Usage.Text = xmlChildNode.ChildNodes(0).InnerText
                    txtSC_Descr.Text = xmlChildNode.ChildNodes(1).InnerText

                    ' The tooltips repeat the full text, so long usage or description strings can
                    ' be read even when the box cuts them off.
                    tt.SetUltraToolTip(txtSC_Usage, New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(txtSC_Usage.Text, Infragistics.Win.ToolTipImage.Info, "Usage", Infragistics.Win.DefaultableBoolean.Default))
                    tt.SetUltraToolTip(txtSC_Descr, New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(txtSC_Descr.Text, Infragistics.Win.ToolTipImage.Info, "Description", Infragistics.Win.DefaultableBoolean.Default))
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Node keys are full directory paths, and Find searches every level. A folder that is already
    ''' in the tree is therefore only selected, not added a second time, and no populator is started
    ''' for it.
    ''' </summary>
    Private Sub AddFileBrowserDir(ByVal dir As String)
        Dim nodes As TreeNode() = tvFileBrowser.Nodes.Find(dir, True)
        Dim dirNode As TreeNode = Nothing

        If Not nodes Is Nothing AndAlso nodes.Length > 0 Then
            tvFileBrowser.SelectedNode = nodes(0)
            tvFileBrowser.Select()
        ElseIf Directory.GetFiles(dir, "*.script").Length > 0 Then
            dirNode = New TreeNode(Path.GetFileName(dir))
            dirNode.Tag = dir
            dirNode.Name = dir

            Dim imlIndex As Integer = GetImageInIML(dir, imlFileBrowser)
            dirNode.ImageIndex = imlIndex
            dirNode.SelectedImageIndex = imlIndex

            tvFileBrowser.Nodes.Add(dirNode)
        End If

        ' The root is added on the UI thread right away, while its children are filled on a
        ' background thread. The tree can show an empty root briefly, and Find in later calls
        ' already sees the root.
        If dirNode IsNot Nothing Then
            Dim populator As New TreeviewPopulator()

            Dim popFunc As Func(Of TreeNode, TreeNode, Boolean) = AddressOf NodeAdd
            populator.Node = dirNode
            populator.NodeFunction = popFunc
            ' IsBackground lets the application exit without waiting for a population that is
            ' still running.
            Dim populatorThread As New Thread(New ThreadStart(AddressOf populator.ThreadStart))
            populatorThread.IsBackground = True
            populatorThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Called by TreeviewPopulator from its worker thread to attach n2 under n1. When called off
    ''' the UI thread, it re-invokes itself through Invoke, which blocks the worker until the UI
    ''' thread has added the node. This keeps every change to tvFileBrowser on its owning thread.
    ''' </summary>
    Private Function NodeAdd(ByVal n1 As TreeNode, ByVal n2 As TreeNode) As Boolean
        If tvFileBrowser.InvokeRequired Then
            Dim d As New NodeAddDelegate(AddressOf NodeAdd)

            tvFileBrowser.Invoke(d, n1, n2)
        Else
            ' The image is chosen from n2.Name, the same way AddFileBrowserDir does it for roots.
            Dim imlIndex As Integer = GetImageInIML(n2.Name, imlFileBrowser)
            n2.ImageIndex = imlIndex
            n2.SelectedImageIndex = imlIndex
            n1.Nodes.Add(n2)

        End If
    End Function

    ''' <summary>
    ''' Only nodes with no children and a non-empty Tag are opened, so folder nodes that have
    ''' children are ignored.
    ''' </summary>
    Private Sub OpenFileBrowserNode(ByVal node As TreeNode)
        If node IsNot Nothing AndAlso node.Tag.ToString <> String.Empty AndAlso node.Nodes.Count = 0 Then
            OpenFile(node.Tag.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Applies to leaf nodes only. The tree node is updated only after File.Move succeeds, so the
    ''' node and the file on disk stay in step when the move fails.
    ''' </summary>
    Private Sub RenameFileBrowserNode(ByVal node As TreeNode)


        If node IsNot Nothing AndAlso node.Tag.ToString <> String.Empty AndAlso node.Nodes.Count = 0 Then
            Dim dlg As New frmRenameFile(node.Tag.ToString)
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Nodes.ContainsKey looks only among root nodes. If a root already uses the new
                ' path as its key, the rename is dropped without a message.
                If tvFileBrowser.Nodes.ContainsKey(dlg.NewFullPath) = False Then
                    Try
                        File.Move(node.Tag.ToString, dlg.NewFullPath)
                        node.Text = Path.GetFileName(dlg.NewFullPath)
                        node.Name = dlg.NewFullPath
                        node.Tag = dlg.NewFullPath
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the user confirms, the node is removed even when the file no longer exists on disk,
    ''' which clears stale entries.
    ''' </summary>
    Private Sub DeleteFileBrowserNode(ByVal node As TreeNode)


        If node IsNot Nothing AndAlso node.Tag.ToString <> String.Empty AndAlso node.Nodes.Count = 0 Then
            If MessageBox.Show("Are you sure you want to permanently delete the selected file?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If File.Exists(node.Tag.ToString) = True Then
                    File.Delete(node.Tag.ToString)
                End If
                node.Remove()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every action works on tvFileBrowser.SelectedNode. The right-click handler below sets that
    ''' node first, so the toolbar acts on the node under the pointer.
    ''' </summary>
    Private Sub FileBrowserToolBar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles FileBrowserToolBar.ToolClick
        Select Case e.Tool.Key
            Case "btnOpen" : OpenFileBrowserNode(tvFileBrowser.SelectedNode)
            Case "btnRename" : RenameFileBrowserNode(tvFileBrowser.SelectedNode)
            Case "btnDelete" : DeleteFileBrowserNode(tvFileBrowser.SelectedNode)
            Case "btnRefresh" : RefreshFileBrowser()
            Case "btnAddDirectory"
                Using dlg As New FolderBrowserDialog()

                    dlg.Description = "Select directory"
                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' FBFolders can be Nothing before any folder has been saved, so it is
                        ' created on first use. Folders are saved to settings before the tree is
                        ' updated.
                        If My.Settings.FBFolders Is Nothing Then My.Settings.FBFolders = New Specialized.StringCollection
                        My.Settings.FBFolders.Add(dlg.SelectedPath)
                        AddFileBrowserDir(dlg.SelectedPath)
                        My.Settings.Save()
                    End If
                End Using
            Case "btnRemoveDirectory"

                ' Only root nodes (those with no parent) count as removable folders. Root nodes
                ' are keyed by full path, so Name matches the stored setting.
                If tvFileBrowser.SelectedNode IsNot Nothing AndAlso tvFileBrowser.SelectedNode.Parent Is Nothing Then

                    Dim path As String = tvFileBrowser.SelectedNode.Name
                    If My.Settings.FBFolders Is Nothing Then My.Settings.FBFolders = New Specialized.StringCollection
                    If My.Settings.FBFolders.Contains(path) Then
                        My.Settings.FBFolders.Remove(path)
                    End If
                    tvFileBrowser.Nodes.Remove(tvFileBrowser.SelectedNode)
                    My.Settings.Save()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Roots are rebuilt in this order: WolfPath, then ScriptsPath unless it equals WolfPath, then
    ''' each saved folder that still exists. A repeated path is only selected by AddFileBrowserDir,
    ''' not added twice.
    ''' </summary>
    Private Sub RefreshFileBrowser()
        tvFileBrowser.Nodes.Clear()
        If Directory.Exists(My.Settings.WolfPath) Then AddFileBrowserDir(My.Settings.WolfPath)
        If My.Settings.ScriptsPath <> My.Settings.WolfPath And Directory.Exists(My.Settings.ScriptsPath) Then AddFileBrowserDir(My.Settings.ScriptsPath)
        If My.Settings.FBFolders IsNot Nothing Then
            For Each dir As String In My.Settings.FBFolders
                If Directory.Exists(dir) Then
                    AddFileBrowserDir(dir)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A right-click does not change the selection by itself in a TreeView. Selecting the node
    ''' under the pointer makes the toolbar act on the clicked node.
    ''' </summary>
    Private Sub tvFileBrowser_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvFileBrowser.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim node As TreeNode = tvFileBrowser.GetNodeAt(e.X, e.Y)
            If node IsNot Nothing Then
                tvFileBrowser.SelectedNode = node
            End If
        End If
    End Sub

    Private Sub tvFileBrowser_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvFileBrowser.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso tvFileBrowser.SelectedNode IsNot Nothing AndAlso tvFileBrowser.SelectedNode.Nodes.Count = 0 Then
            OpenFileBrowserNode(tvFileBrowser.SelectedNode)
        End If
    End Sub

    Private Sub FileBrowserToolBar_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles FileBrowserToolBar.BeforeToolDropdown
        ' The dropdown is cancelled while no node or a folder node is selected.
        If tvFileBrowser.SelectedNode Is Nothing OrElse tvFileBrowser.SelectedNode.Nodes.Count <> 0 Then e.Cancel = True
    End Sub


#End Region

#Region "EntityList"

    ''' <summary>
    ''' Returns the entity text of a BSP map, or an empty string when the path is empty, has another
    ''' extension, or no BSP file is found. For a .script file it looks for a same-named .bsp next
    ''' to the script, then in My.Settings.WolfPath. Using the fallback is reported through
    ''' ThrowError.
    ''' </summary>
    Public Function ReadBSPFile(ByVal file As String) As String
        Dim txt As String = String.Empty

        If file <> String.Empty Then
            Dim goodToGo As Boolean = False
            Dim bspPath As String = Nothing

            If Path.GetExtension(file) = ".bsp" Then
                bspPath = file
                goodToGo = True
            ElseIf Path.GetExtension(file) = ".script" Then
                bspPath = Path.ChangeExtension(file, "bsp")
                If Not IO.File.Exists(bspPath) Then
                    Dim bspFile As String = Path.Combine(My.Settings.WolfPath, Path.GetFileName(bspPath))
                    If IO.File.Exists(bspFile) Then
                        goodToGo = True
                        ThrowError("BSP file '" & Path.GetFileName(bspPath) & "' could not be found in the same directory as the script file, but a BSP file with the same name in your etmain\maps directory has been imported instead.", "", False, True, "", False, "", True, "")
                        bspPath = bspFile
                    Else
                        goodToGo = False
                    End If
                Else
                    goodToGo = True

                End If
            End If

            If goodToGo Then
                Dim enc As New ASCIIEncoding()


                Using reader As New BinaryReader(IO.File.OpenRead(bspPath))
                ' The header starts with a 4-byte identifier and an Int32. Both are skipped
                ' without being checked.
                reader.ReadChars(4)


                reader.ReadInt32()

                ' The first offset and length pair after those fields marks the block that is
                ' read. Its bytes are decoded as ASCII, and LF is changed to the platform newline
                ' so ParseBSPFile can split on it.
                Dim dirOffset As Integer = reader.ReadInt32()
                Dim dirLength As Integer = reader.ReadInt32()


                reader.BaseStream.Position = dirOffset
                Dim bytes() As Byte = reader.ReadBytes(dirLength)
                reader.Close()
                txt = enc.GetString(bytes).Replace(vbLf, NewLine)
                End Using

            End If
        End If
        Return txt
    End Function

    ''' <summary>
    ''' Splits the text into lines and reads brace-delimited blocks of quoted key/value pairs into
    ''' clsEntity objects. Only classname, scriptname and targetname are kept, all lowercased. An
    ''' empty input gives an empty list.
    ''' </summary>
    Public Function ParseBSPFile(ByVal txt As String) As List(Of clsEntity)
        Dim lstEntities As New List(Of clsEntity)

        Dim newEntity As New clsEntity

        ' NewLine.ToCharArray splits on CR and LF separately, so each CRLF produces an extra empty
        ' line, which the empty-line test below skips.
        For Each line As String In txt.Split(NewLine.ToCharArray)
            If line.Trim = "{" Then
                newEntity = New clsEntity
            ElseIf line.Trim = "}" Then
                lstEntities.Add(newEntity)
            ElseIf line.Trim <> String.Empty Then
                ' Splitting on quote-space-quote turns "classname" "func_door" into "classname and
                ' func_door" (each keeping one outer quote). Substring then strips the leading
                ' quote from the key and the trailing quote from the value. Lines that do not
                ' split into exactly two parts are ignored.
                Dim lineArr() As String = line.Trim.Split(New String() {""" """}, StringSplitOptions.RemoveEmptyEntries)
                If lineArr.Count = 2 Then
                    Dim key As String = lineArr(0).Substring(1).ToLower()
                    Dim value As String = lineArr(1).Substring(0, lineArr(1).Length - 1).ToLower()
                    Select Case key
                        Case "classname" : newEntity.ClassName = value
                        Case "scriptname" : newEntity.ScriptName = value
                        Case "targetname" : newEntity.TargetName = value
                    End Select
                End If
            End If
        Next

        ' Duplicates (same class, scriptname and targetname) are removed with EntityComparer.
        Return Distinct(lstEntities).ToList
    End Function

    ''' <summary>
    ''' Fills the entity list only while its dock pane is visible. Entities with neither a
    ''' scriptname nor a targetname are skipped. Contains is case-sensitive and parsed values are
    ''' lowercase, so a filter with capital letters matches no parsed entity. A filterType outside
    ''' the three cases leaves the list unchanged.
    ''' </summary>
    Public Sub LoadScriptNames(ByVal doc As frmDoc, ByVal filter As String, ByVal filterType As String)
        If DockManager.ControlPanes("dockEntityList").IsVisible Then
            ' The sorter is cleared so it does not reorder the list while items are being added.
            lstEntities.ListViewItemSorter = Nothing
            Select Case filterType
                Case "Scriptname"
                    lstEntities.Items.Clear()
                    For Each entity In doc.Entities
                        If Not (entity.ScriptName = String.Empty And entity.TargetName = String.Empty) Then
                            If entity.ScriptName.Contains(filter) Then
                                Dim newItem As New ListViewItem(entity.ScriptName)
                                newItem.SubItems.Add(entity.TargetName)
                                newItem.SubItems.Add(entity.ClassName)
                                lstEntities.Items.Add(newItem)
                            End If
                        End If
                    Next
                Case "Targetname"
                    lstEntities.Items.Clear()
                    For Each entity In doc.Entities
                        If Not (entity.ScriptName = String.Empty And entity.TargetName = String.Empty) Then
                            If entity.TargetName.Contains(filter) Then
                                Dim newItem As New ListViewItem(entity.ScriptName)
                                newItem.SubItems.Add(entity.TargetName)
                                newItem.SubItems.Add(entity.ClassName)
                                lstEntities.Items.Add(newItem)
                            End If
                        End If
                    Next
                Case "Type"
                    lstEntities.Items.Clear()
                    For Each entity In doc.Entities
                        If Not (entity.ScriptName = String.Empty And entity.TargetName = String.Empty) Then
                            If entity.ClassName.Contains(filter) Then
                                Dim newItem As New ListViewItem(entity.ScriptName)
                                newItem.SubItems.Add(entity.TargetName)
                                newItem.SubItems.Add(entity.ClassName)
                                lstEntities.Items.Add(newItem)
                            End If
                        End If
                    Next
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unfiltered form of LoadScriptNames. It has the same visibility check and skip rule, and the
    ''' same columns: scriptname, targetname and classname.
    ''' </summary>
    Public Sub LoadScriptNames(ByVal doc As frmDoc)
        If DockManager.ControlPanes("dockEntityList").IsVisible Then
            lstEntities.ListViewItemSorter = Nothing
            lstEntities.Items.Clear()
            For Each entity In doc.Entities
                If Not (entity.ScriptName = String.Empty And entity.TargetName = String.Empty) Then
                    Dim newItem As New ListViewItem(entity.ScriptName)
                    newItem.SubItems.Add(entity.TargetName)
                    newItem.SubItems.Add(entity.ClassName)
                    lstEntities.Items.Add(newItem)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' An empty filter text falls back to the unfiltered list. The combo box text picks which field
    ''' the filter is tested against.
    ''' </summary>
    Private Sub EntityListToolBarMgr_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles EntityListToolBarMgr.ToolClick
        Dim doc As frmDoc = GetDoc()
        Select Case e.Tool.Key
            Case "btnFilter"
                Dim txtTool As TextBoxTool = TryCast(EntityListToolBarMgr.Tools("txtFilter"), TextBoxTool)
                Dim cboTool As ComboBoxTool = TryCast(EntityListToolBarMgr.Tools("cboFilter"), ComboBoxTool)

                If txtTool IsNot Nothing AndAlso cboTool IsNot Nothing Then
                    If txtTool.Text = String.Empty Then
                        LoadScriptNames(doc)
                    Else
                        LoadScriptNames(doc, txtTool.Text, cboTool.Text)
                    End If
                End If
            Case "btnSelectBSP"
                Using dlg As New OpenFileDialog
                    dlg.Title = "Select BSP File"
                    dlg.Multiselect = False
                    dlg.Filter = "BSP Files (*.bsp)|*.bsp"
                    dlg.InitialDirectory = My.Settings.WolfPath

                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Replaces the document's entities with those from the chosen BSP, passes
                        ' them to the lexer, and then refreshes the list.
                        doc.Entities = ParseBSPFile(ReadBSPFile(dlg.FileName))
                        AddScriptTargetnamesToLexer(doc.RTB, doc.Entities)
                        LoadScriptNames(doc)
                    End If
                End Using
        End Select

    End Sub

#End Region

#Region "Auto-Backup"

    Private Sub abTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles abTimer.Tick
        TickABTimer()
    End Sub
    ''' <summary>
    ''' When AB_BackupOnEnable is set, a backup runs at once before the timer is enabled. The status
    ''' panel is made bold to show the enabled state.
    ''' </summary>
    Public Sub EnableAutoBackup()
        If My.Settings.AB_BackupOnEnable Then TickABTimer()
        StatusBar.Panels("pnlAB").Text = "Auto-Backup enabled."
        StatusBar.Panels("pnlAB").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        abTimer.Enabled = True
    End Sub

    Public Sub DisableAutoBackup()
        StatusBar.Panels("pnlAB").Text = "Auto-Backup disabled."
        StatusBar.Panels("pnlAB").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
        abTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Must run before AutoBackup(doc), because it sets abDir, which AutoBackup builds its folders
    ''' from. Reload rereads the saved settings, so changes to AB_Interval or AutoBackup made since
    ''' startup take effect on this tick.
    ''' </summary>
    Public Sub TickABTimer()
        abDir = AppDataPath & "\AutoBackup"
        If Not Directory.Exists(abDir) Then
            Directory.CreateDirectory(abDir)
        End If

        My.Settings.Reload()

        ' AB_Interval is in minutes and the timer uses milliseconds. For example, 5 becomes 5 × 60
        ' × 1000 = 300000.
        abTimer.Interval = My.Settings.AB_Interval * 60 * 1000

        If My.Settings.AutoBackup Then
            For Each doc As frmDoc In Me.MdiChildren.OfType(Of frmDoc)
                AutoBackup(doc)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Backs up only the active document, when there is one.
    ''' </summary>
    Private Sub AutoBackup()
        Dim doc As frmDoc = GetDoc()

        If doc IsNot Nothing Then
            AutoBackup(doc)
        End If
    End Sub

    ''' <summary>
    ''' The timer is stopped while files are written and pruned, and restarted at the end. Backups
    ''' go to abDir\&lt;name&gt;\&lt;name&gt;_&lt;n&gt;.bak, where &lt;name&gt; is "Untitled" for
    ''' unsaved documents or the map name without its extension.
    ''' </summary>
    Private Sub AutoBackup(ByVal doc As frmDoc)
        abTimer.Stop()
        Try
            Dim DocName As String
            If doc.FilePath = String.Empty Then
                DocName = "Untitled"
            Else
                DocName = Path.GetFileNameWithoutExtension(doc.MapName)
            End If

            Dim thisABDir = abDir & "\" & DocName
            If Not Directory.Exists(thisABDir) Then
                Directory.CreateDirectory(thisABDir)
            End If

            Dim currentBackups As New List(Of String)
            Dim bakNumbers As New List(Of Integer)

            ' This count includes the new backup written below, so the trim loop keeps at most
            ' maxBackups files.
            Dim numBaks As Integer = Directory.GetFiles(thisABDir, "*.bak").Length + 1

            Dim numToTake As Integer = 1

            For Each bakFile As String In Directory.GetFiles(thisABDir, "*.bak")
                currentBackups.Add(bakFile)
                ' The number is read from after the last underscore, with the 4-character ".bak"
                ' removed: "Map_12.bak" gives "12". Files whose suffix is not an integer are not
                ' numbered but still count toward numBaks.
                Dim bakNumberString As String = bakFile.Substring(bakFile.LastIndexOf("_") + 1)
                Dim bakNumber As Integer
                If Integer.TryParse(bakNumberString.Substring(0, bakNumberString.Length - 4), bakNumber) Then
                    bakNumbers.Add(bakNumber)
                End If
            Next

            bakNumbers.Sort()

            numToTake = 1

            Dim conflictHash As New Hashtable(bakNumbers.Count)

            For Each i As Integer In bakNumbers
                conflictHash(i) = Nothing
            Next

            ' Picks the lowest positive number not in use. With backups 1, 2 and 4 present,
            ' numToTake ends at 3, so a gap left by pruning is filled before the numbers grow.
            Do While conflictHash.ContainsKey(numToTake)
                numToTake += 1
            Loop

            doc.BackupFile(thisABDir & "\" & DocName & "_" & numToTake & ".bak")
            ' The backup is marked read-only. The pruning loop must therefore set it back to
            ' Normal before File.Delete, which fails on read-only files.
            File.SetAttributes(thisABDir & "\" & DocName & "_" & numToTake & ".bak", FileAttributes.ReadOnly)

            Me.StatusBar.Panels("pnlAB_LastSaved").Text = "Last Auto-Backup(s) saved on " & Date.Today.ToString(My.Settings.DateFormat) & ", at " & TimeOfDay.ToString(My.Settings.TimeFormat) & "."
            ThrowError("Last Auto-Backup(s) saved on " & Date.Today.ToString(My.Settings.DateFormat) & ", at " & TimeOfDay.ToString(My.Settings.TimeFormat) & ".", "", False, True, "", False, "", True, "")

            ' Deletes the file with the oldest last-write time until the count is no more than
            ' maxBackups. The first pass chooses from the list read before the new backup was
            ' written. Later passes reread the folder. For example, 5 old files with maxBackups of
            ' 5 gives numBaks of 6, so one file is deleted, the reread finds 5, and the loop ends.
            Do While numBaks > maxBackups
                Dim oldestDate As Date = Date.MaxValue
                Dim oldestFile As String = String.Empty
                For Each bakFile In currentBackups
                    Dim fileWriteTime As Date = File.GetLastWriteTime(bakFile)
                    ' The <= test means that when write times are equal, the last such file in the
                    ' list is deleted.
                    If fileWriteTime <= oldestDate Then
                        oldestFile = bakFile
                        oldestDate = fileWriteTime
                    End If
                Next
                File.SetAttributes(oldestFile, FileAttributes.Normal)
                File.Delete(oldestFile)

                currentBackups = New List(Of String)
                currentBackups.AddRange(Directory.GetFiles(thisABDir, "*.bak"))
                numBaks = currentBackups.Count
            Loop

            abTimer.Start()
        Catch ex As Exception
            ThrowError(ex, "", True, True, True, True)
            ThrowError("Auto-Backup has been disabled after a critical error.", "", True, True, "", False, "", True, "")
            abTimer.Start()
            DisableAutoBackup()
        End Try
    End Sub

#End Region

End Class
