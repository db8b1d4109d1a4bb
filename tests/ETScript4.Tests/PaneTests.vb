Imports ETScript4
Imports System.Text
Imports System.Xml
Imports Infragistics.Win.UltraWinToolbars

''' <summary>The panes of the main window: script reference, file browser, error list, entity list.</summary>
Public Class PaneTests

    ''' <summary>The tree shows each command (dots as spaces); selecting one shows its usage
    ''' and description from IntelXML.</summary>
    <Fact>
    Public Sub ScriptReferenceShowsUsageAndDescription()
        ' The XML element setglobalfog.1 is expected in the tree as a node keyed "setglobalfog 1",
        ' and the node's parent text must equal the XML parent element's name, so the tree mirrors
        ' the resource's two levels.
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   Dim doc As New XmlDocument
                   doc.LoadXml(Global.ETScript4.My.Resources.IntelXML)
                   Dim cmd = doc.SelectSingleNode("//setglobalfog.1")
                   Dim node = frm.tvScriptRef.Nodes.Find("setglobalfog 1", True).Single()
                   Assert.Equal(cmd.ParentNode.Name, node.Parent.Text)
                   frm.tvScriptRef.SelectedNode = node
                   ' Selecting the node fills the usage and description boxes from the command
                   ' element's first and second child elements, in that order.
                   Assert.Equal(cmd.ChildNodes(0).InnerText, frm.txtSC_Usage.Text)
                   Assert.Equal(cmd.ChildNodes(1).InnerText, frm.txtSC_Descr.Text)
                   ' The children of a command element are data for the text boxes, so a name such
                   ' as descr1 must not turn into a tree node.
                   Assert.Empty(frm.tvScriptRef.Nodes.Find("descr1", True))
               End Sub)
    End Sub

    ''' <summary>The browser lists the maps folder's scripts; open, rename (frmRenameFile),
    ''' delete (after Yes) act on the selected file.</summary>
    <Fact>
    Public Sub FileBrowserOpensRenamesAndDeletes()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim p = UI.Script("hC_fb.script", "game_manager {}")
                   FileTool("btnRefresh")
                   ' With no node selected, a double-click opens nothing and the context menu stays shut.
                   frm.tvFileBrowser.SelectedNode = Nothing
                   ' No node is selected at this point, so the double-click must not open a
                   ' document, and the dropdown event below is expected to come back cancelled.
                   UI.Raise(frm, "tvFileBrowser_MouseDoubleClick", frm.tvFileBrowser, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                   Dim menu As New BeforeToolDropdownEventArgs(frm.FileBrowserToolBar.Tools("ContextMenu"))
                   UI.Raise(frm, "FileBrowserToolBar_BeforeToolDropdown", frm.FileBrowserToolBar, menu)
                   Assert.True(menu.Cancel)
                   ' Nodes are added by a populator thread, so the test polls for the node instead
                   ' of reading the tree right after the refresh.
                   Dim node = WaitNode(frm, p)
                   Assert.Equal("hC_fb.script", node.Text)
                   Assert.Equal(UI.MapsDir, node.Parent.Name)
                   frm.tvFileBrowser.SelectedNode = node
                   FileTool("btnOpen")
                   Assert.Equal(p, frm.GetDoc().FilePath)
                   UI.CloseDocs()

                   ' UI.Answer handles the next dialog: it types the new name into frmRenameFile
                   ' and sets DialogResult OK, which closes the modal form so btnRename can carry
                   ' on.
                   UI.Answer(Sub(f)
                                 DirectCast(f, frmRenameFile).txtName.Text = "hC_fb2.script"
                                 f.DialogResult = DialogResult.OK
                             End Sub)
                   FileTool("btnRename")
                   Dim renamed = Path.Combine(UI.MapsDir, "hC_fb2.script")
                   Assert.True(File.Exists(renamed))
                   Assert.False(File.Exists(p))
                   ' The file is renamed on disk, and the same node is updated in place: its text
                   ' becomes the new file name and its Tag holds the new full path.
                   Assert.Equal("hC_fb2.script", node.Text)
                   Assert.Equal(renamed, node.Tag)

                   UI.AnswerBox(DialogResult.Yes)
                   FileTool("btnDelete")
                   Assert.False(File.Exists(renamed))
                   ' Once the node has been removed from the tree, its TreeView property is
                   ' Nothing.
                   Assert.Null(node.TreeView)
                   CleanBackups()
               End Sub)
    End Sub

    ''' <summary>Folders: Add Folder takes the folder picked in the dialog and remembers it;
    ''' a folder without scripts is left out; Remove Folder forgets a root.</summary>
    <Fact>
    Public Sub FileBrowserAddsAndRemovesFolders()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   Dim dir = Path.Combine(Path.GetTempPath(), "hC_folder")
                   Dim empty = Path.Combine(Path.GetTempPath(), "hC_empty")
                   Directory.CreateDirectory(dir)
                   Directory.CreateDirectory(empty)
                   File.WriteAllText(Path.Combine(dir, "hC_x.script"), "")
                   Dim s = Global.ETScript4.My.MySettings.Default
                   ' Clearing FBFolders starts from no remembered folders; the Finally block
                   ' clears it again and restores WolfPath, so later tests see the same settings.
                   s.FBFolders = Nothing
                   Try
                       ' PickFolder drives the folder dialog that btnAddDirectory opens, so the
                       ' picked path is what gets stored in FBFolders.
                       UI.Answer(Sub(f) PickFolder(f, dir))
                       FileTool("btnAddDirectory")
                       Assert.Contains(dir, s.FBFolders.Cast(Of String)())
                       WaitNode(frm, Path.Combine(dir, "hC_x.script"))

                       ' The empty folder goes straight into the settings without the dialog;
                       ' after the refresh it must be missing from the tree because it holds no
                       ' script.
                       s.FBFolders.Add(empty)
                       ' A maps folder that is gone is left out.
                       s.WolfPath = Path.Combine(UI.MapsDir, "hC_gone")
                       FileTool("btnRefresh")
                       WaitNode(frm, Path.Combine(dir, "hC_x.script"))
                       ' With searchAllChildren False, Find looks only at root nodes, so this
                       ' checks that dir appears exactly once as a root, keyed by its path.
                       Assert.Equal(1, frm.tvFileBrowser.Nodes.Find(dir, False).Length)
                       Assert.Empty(frm.tvFileBrowser.Nodes.Find(empty, False))

                       ' Nodes(dir) looks the root up by key, which is the folder path.
                       frm.tvFileBrowser.SelectedNode = frm.tvFileBrowser.Nodes(dir)
                       FileTool("btnRemoveDirectory")
                       Assert.DoesNotContain(dir, s.FBFolders.Cast(Of String)())
                       Assert.Empty(frm.tvFileBrowser.Nodes.Find(dir, False))
                   Finally
                       s.FBFolders = Nothing
                       s.WolfPath = UI.MapsDir
                       s.Save()
                       Directory.Delete(dir, True)
                       Directory.Delete(empty, True)
                   End Try
               End Sub)
    End Sub

    ''' <summary>Messages go to the top of the error list and into Errorlog.txt, which stays
    ''' read-only; an exception's list entry is its message and its log entry the whole trace.</summary>
    <Fact>
    Public Sub ErrorListNewestFirstAndLogged()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   ' Judging by the assertions, the call with an empty second argument and False
                   ' is listed as Info, and the exception overload is listed as Error.
                   ThrowError("hC_first")
                   ThrowError("hC_second", "", False)
                   Dim ex As Exception
                   Try
                       Throw New InvalidOperationException("hC_third")
                   Catch e As Exception
                       ex = e
                   End Try
                   ThrowError(ex)
                   Dim rows = frm.lvwErrorList.Items
                   ' New entries go to the top of the list, so row 0 is the last call; column 0 is
                   ' the level and sub-item 2 is the message.
                   Assert.Equal({"Error", "hC_third"}, {rows(0).Text, rows(0).SubItems(2).Text})
                   Assert.Equal({"Info", "hC_second"}, {rows(1).Text, rows(1).SubItems(2).Text})
                   Assert.Equal({"Error", "hC_first"}, {rows(2).Text, rows(2).SubItems(2).Text})
                   Dim log = AppDataPath & "\Errorlog.txt"
                   Dim text = File.ReadAllText(log)
                   ' LastIndexOf is used because the log grows across runs, so only the newest
                   ' entries count; i1 < i2 < i3 checks that they were written in call order.
                   Dim i1 = text.LastIndexOf("- Error: hC_first")
                   Dim i2 = text.LastIndexOf("- Info: hC_second")
                   ' In the log, the exception's whole ToString text (type, message and stack
                   ' trace) follows "- Error: ", while the list shows only the message.
                   Dim i3 = text.LastIndexOf("- Error: " & ex.ToString())
                   Assert.True(i1 >= 0 AndAlso i1 < i2 AndAlso i2 < i3, text)
                   Assert.True(File.GetAttributes(log).HasFlag(FileAttributes.ReadOnly))

                   ' View Log hands the log to the desktop's opener, here an xdg-open that notes it.
                   Dim bin = Path.Combine(Path.GetTempPath(), "hC_bin")
                   Directory.CreateDirectory(bin)
                   Dim opened = Path.Combine(bin, "opened.txt")
                   File.Delete(opened)
                   File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
                   Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
                   Dim oldPath = Environment.GetEnvironmentVariable("PATH")
                   ' bin is put in front of PATH so that this xdg-open is found before any other;
                   ' the Finally block puts the old PATH back even if the click throws.
                   Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
                   Try
                       UI.Click("btnViewLog")
                       Dim sw = Stopwatch.StartNew()
                       ' The opener runs in another process, so the test waits up to 10000 ms for
                       ' its note, pumping messages meanwhile.
                       While Not File.Exists(opened) AndAlso sw.ElapsedMilliseconds < 10000
                           UI.Pump()
                       End While
                   Finally
                       Environment.SetEnvironmentVariable("PATH", oldPath)
                   End Try
                   ' The log path is built with backslashes, so it is turned into a slash path and
                   ' made full before comparing with what the opener received.
                   Assert.Equal(Path.GetFullPath(log.Replace("\", "/")), File.ReadAllText(opened).Trim())
               End Sub)
    End Sub

    ''' <summary>The BSP beside the script fills the entity list (named entities only, each
    ''' once); the three filters narrow it; Select BSP loads another map's entities, and their
    ''' names become reserved words of the highlighter.</summary>
    <Fact>
    Public Sub EntityListFromBspFiltersAndSelectBsp()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   UI.CloseDocs()
                   Dim p = UI.Script("hC_ents.script", "game_manager {}")
                   ' The hC_wall entity is written twice and worldspawn has no names, so the list
                   ' is expected to show hC_wall once and to leave worldspawn out.
                   Bsp(Path.ChangeExtension(p, "bsp"), Ent("worldspawn", "", "") & Ent("func_explosive", "hC_wall", "hC_wall_t") &
                       Ent("trigger_multiple", "", "hC_Trig") & Ent("func_explosive", "hC_wall", "hC_wall_t"))
                   Dim doc = frm.OpenFile(p)
                   ' Rows come back lower-cased as scriptname|targetname|classname; an entity
                   ' without a scriptname begins with "|".
                   Assert.Equal({"hc_wall|hc_wall_t|func_explosive", "|hc_trig|trigger_multiple"}, Rows(frm))

                   Filter(frm, "wall", "Scriptname")
                   Assert.Equal({"hc_wall|hc_wall_t|func_explosive"}, Rows(frm))
                   Filter(frm, "trig", "Targetname")
                   Assert.Equal({"|hc_trig|trigger_multiple"}, Rows(frm))
                   Filter(frm, "trigger", "Type")
                   Assert.Equal({"|hc_trig|trigger_multiple"}, Rows(frm))
                   ' An empty filter text brings back the full list of two rows.
                   Filter(frm, "", "Type")
                   Assert.Equal(2, Rows(frm).Length)

                   Dim other = Path.Combine(Path.GetTempPath(), "hC_other.bsp")
                   Bsp(other, Ent("script_mover", "hC_tank", ""))
                   UI.Answer(Sub(f)
                                 Dim ctls = All(f)
                                 ' The first editable combo box in the open dialog gets the BSP
                                 ' path, and pressing Open accepts it.
                                 ctls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = other
                                 ctls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                             End Sub)
                   UI.ClickTool(frm, "EntityListToolBarMgr_ToolClick", frm.EntityListToolBarMgr, "btnSelectBSP")
                   Assert.Equal({"hc_tank||script_mover"}, Rows(frm))
                   ' The loaded entity names are also added to the "idents" reserved words of the
                   ' open document's highlighter.
                   Assert.Contains("hc_tank", Reswords(doc))
                   File.Delete(other)
                   UI.CloseDocs()
                   CleanBackups()
               End Sub)
    End Sub

    ''' <summary>Rules: a script with no BSP beside it takes the maps folder's BSP of the same
    ''' name (and says so); the entity lump is read from the offset the header gives; a script
    ''' with no BSP at all has no entities.</summary>
    <Fact>
    Public Sub BspFromMapsFolderAndOffset()
        UI.Run(Sub()
                   Dim frm = UI.Main()
                   Dim dir = Path.Combine(UI.MapsDir, "hC_sub")
                   Directory.CreateDirectory(dir)
                   Dim script = Path.Combine(dir, "hC_mf.script")
                   ' Offset 144 puts 128 zero bytes between the 16-byte header and the entities,
                   ' so the parse succeeds only if the reader seeks to the offset in the header.
                   Bsp(Path.Combine(UI.MapsDir, "hC_mf.bsp"), Ent("func_door", "hC_door", ""), 144)
                   ' hC_sub holds no BSP, so the reader falls back to hC_mf.bsp in the maps
                   ' folder; the note it writes lands in row 0 of the error list.
                   Dim ents = frm.ParseBSPFile(frm.ReadBSPFile(script))
                   Assert.Equal("hc_door", ents.Single().ScriptName)
                   Assert.Contains("hC_mf.bsp", frm.lvwErrorList.Items(0).SubItems(2).Text)
                   ' hC_none.bsp exists neither beside the script nor in the maps folder, so the
                   ' parse yields an empty list.
                   Assert.Empty(frm.ParseBSPFile(frm.ReadBSPFile(Path.Combine(dir, "hC_none.script"))))
                   Directory.Delete(dir, True)
                   File.Delete(Path.Combine(UI.MapsDir, "hC_mf.bsp"))
               End Sub)
    End Sub

#Region "Helpers"

    Private Shared Sub FileTool(ByVal key As String)
        UI.ClickTool(UI.Main(), "FileBrowserToolBar_ToolClick", UI.Main().FileBrowserToolBar, key)
    End Sub

    ''' <summary>Waits for the populator thread to add the file's node.</summary>
    Private Shared Function WaitNode(ByVal frm As frmMain, ByVal file As String) As TreeNode
        ' The helper tries up to 100 times, pumping with UI.Pump(20) between tries, then fails the
        ' test with the file name.
        For i = 1 To 100
            Dim found = frm.tvFileBrowser.Nodes.Find(file, True)
            If found.Length > 0 Then Return found(0)
            UI.Pump(20)
        Next
        Throw New Xunit.Sdk.XunitException("no node for " & file)
    End Function

    ''' <summary>Opens the folder dialog's tree down to the folder, selects it and presses OK.</summary>
    Private Shared Sub PickFolder(ByVal f As Form, ByVal dir As String)
        Dim ctls = All(f)
        Dim tree = ctls.OfType(Of TreeView)().Single()
        ' The path is walked from the first child of "My Computer"; for example, /tmp/hC_folder
        ' splits into tmp and hC_folder, and each part must match exactly one child node's text.
        Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "My Computer")
        node.Expand()
        node = node.Nodes(0)
        For Each part In dir.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = part)
        Next
        tree.SelectedNode = node
        ctls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
    End Sub

    ''' <summary>
    ''' Depth-first, with each control placed before its descendants, so helpers can search every
    ''' nested control of a dialog.
    ''' </summary>
    Friend Shared Function All(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each child As Control In c.Controls
            l.Add(child)
            l.AddRange(All(child))
        Next
        Return l
    End Function

    Private Shared Function Ent(ByVal cls As String, ByVal script As String, ByVal target As String) As String
        ' Each entity is a brace block of quoted key/value lines; scriptname and targetname are
        ' written only when they are not empty, so Ent("worldspawn", "", "") holds just classname.
        Dim s = "{" & vbLf & """classname"" """ & cls & """" & vbLf
        If script <> "" Then s &= """scriptname"" """ & script & """" & vbLf
        If target <> "" Then s &= """targetname"" """ & target & """" & vbLf
        Return s & "}" & vbLf
    End Function

    ''' <summary>A BSP file: id, version, then offset and length of the entity lump.</summary>
    Private Shared Sub Bsp(ByVal file As String, ByVal entities As String, Optional ByVal offset As Integer = 16)
        Dim bytes = Encoding.ASCII.GetBytes(entities)
        Using w As New BinaryWriter(IO.File.Create(file))
            ' The header is 16 bytes: four chars, then three Integers written as 4 bytes each.
            w.Write("IBSP".ToCharArray())
            w.Write(47)
            w.Write(offset)
            w.Write(bytes.Length)
            ' VB array bounds are upper bounds, so New Byte(offset - 17) holds offset - 16 zero
            ' bytes; with the default offset of 16 it is empty and the entities follow the header
            ' directly.
            w.Write(New Byte(offset - 17) {})
            w.Write(bytes)
        End Using
    End Sub

    Private Shared Sub Filter(ByVal frm As frmMain, ByVal text As String, ByVal type As String)
        ' The filter text and the column type are set on the toolbar tools first; btnFilter then
        ' applies them.
        DirectCast(frm.EntityListToolBarMgr.Tools("txtFilter"), TextBoxTool).Text = text
        DirectCast(frm.EntityListToolBarMgr.Tools("cboFilter"), ComboBoxTool).Text = type
        UI.ClickTool(frm, "EntityListToolBarMgr_ToolClick", frm.EntityListToolBarMgr, "btnFilter")
    End Sub

    Private Shared Function Rows(ByVal frm As frmMain) As String()
        ' Every sub-item's text is joined with "|", so an empty column shows as an empty field
        ' between separators.
        Return frm.lstEntities.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>The reserved words of the document's lexer block "idents".</summary>
    Private Shared Function Reswords(ByVal doc As frmDoc) As List(Of String)
        Dim blk = doc.RTB.Lexer.Scheme.States(0).Blocks.Values.First(Function(b) b.Name = "idents")
        ' ReswordSets does not expose its Items property publicly, so the collection is read
        ' through reflection.
        Dim sets As IEnumerable = blk.ReswordSets.GetType().GetProperty("Items", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(blk.ReswordSets)
        Return sets.Cast(Of QWhale.Syntax.Lexer.ILexReswordSet)().SelectMany(Function(r) r.Reswords).ToList()
    End Function

    ''' <summary>Removes the auto-backup folders the tests' documents made.</summary>
    Friend Shared Sub CleanBackups()
        Dim ab = AppDataPath & "\AutoBackup"
        If Not Directory.Exists(ab) Then Return
        ' Only folders matching hC_* are removed; each file is set to Normal first so that a
        ' read-only attribute cannot block Directory.Delete.
        For Each d In Directory.GetDirectories(ab, "hC_*")
            For Each f In Directory.GetFiles(d)
                File.SetAttributes(f, FileAttributes.Normal)
            Next
            Directory.Delete(d, True)
        Next
    End Sub

#End Region

End Class
