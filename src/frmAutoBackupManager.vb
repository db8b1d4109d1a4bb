' Lets the user browse, open and delete automatic backup files, where each subfolder of
' AppDataPath\AutoBackup holds one map's backups. On load the map combo and date calendar are
' hosted in toolbar containers and the combo is filled with the subfolder names. Picking a map
' triggers RefreshList, which shows every file of that map with its write time, size and shell
' icon, while a calendar change filters the same folder to one write date. Each list item's Tag
' holds a FileTag whose ToString yields the full path, and the toolbar handlers read that path to
' open or delete files. After deleting, the list is rebuilt and the map folder is removed once it
' holds no .bak file.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class frmAutoBackupManager

	''' <summary>
	''' Stored as a ListViewItem.Tag; ToString returns the full path, so code that calls
	''' Tag.ToString gets a usable file path rather than the type name.
	''' </summary>
	Private Structure FileTag
		Dim FileName As String
		Dim WriteDate As Date

		Public Overrides Function ToString() As String
			Return FileName
		End Function
	End Structure
#Region "Visual Components"

	Private ReadOnly Property OpenButton() As Infragistics.Win.UltraWinToolbars.ButtonTool
		Get
			Return CType(Me.ToolBarsManager.Tools("btnOpen"), Infragistics.Win.UltraWinToolbars.ButtonTool)
		End Get
	End Property
	Private ReadOnly Property DeleteButton() As Infragistics.Win.UltraWinToolbars.ButtonTool
		Get
			Return CType(Me.ToolBarsManager.Tools("btnDelete"), Infragistics.Win.UltraWinToolbars.ButtonTool)
		End Get
	End Property
	Private ReadOnly Property DeleteAllButton() As Infragistics.Win.UltraWinToolbars.ButtonTool
		Get
			Return CType(Me.ToolBarsManager.Tools("btnDeleteAll"), Infragistics.Win.UltraWinToolbars.ButtonTool)
		End Get
	End Property

#End Region

	Private Sub frmAutoBackupManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting with no calendar date makes cal_ValueChanged fall back to the unfiltered
        ' RefreshList until the user picks a day.
        Me.cal.Value = Nothing
        CType(Me.ToolBarsManager.Tools("cboMapContainer"), Infragistics.Win.UltraWinToolbars.ControlContainerTool).Control = Me.cboMap
        CType(Me.ToolBarsManager.Tools("calContainer"), Infragistics.Win.UltraWinToolbars.ControlContainerTool).Control = Me.cal
		Me.LoadMapList()
		' Clears the combo text after filling it, so no map appears chosen and the list stays
		' empty until the user selects one.
		Me.cboMap.Text = String.Empty
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Me.Close()
	End Sub

	Private Sub LoadMapList()
		Me.cboMap.Items.Clear()
		For Each MapDir As String In Directory.GetDirectories(AppDataPath & "\AutoBackup")
			Me.cboMap.Items.Add(Path.GetFileName(MapDir))
		Next
	End Sub

	''' <summary>
	''' Lists every file of the selected map without any date filter; it clears the list first, so
	''' exiting early leaves it empty.
	''' </summary>
	Private Sub RefreshList()
		Me.list.Items.Clear()
		If Me.cboMap.SelectedItem Is Nothing Then Exit Sub

		Dim MapName As String = Me.cboMap.SelectedItem.ToString()
		If MapName = String.Empty OrElse Not Directory.Exists(AppDataPath & "\AutoBackup\" & MapName) Then
			Exit Sub
		End If

		Dim itm As ListViewItem
		Dim fi As FileInfo
		Dim shfi As SHFILEINFO

		For Each backupFile As String In Directory.GetFiles(AppDataPath & "\AutoBackup\" & MapName)

			itm = New ListViewItem(Path.GetFileName(backupFile))
			Dim fileTagData As New FileTag
			fileTagData.FileName = backupFile
            ' Only the date part is kept, matching the day-level comparison used by the calendar
            ' filter.
            fileTagData.WriteDate = File.GetLastWriteTime(backupFile).Date
			itm.Tag = fileTagData
            itm.SubItems.Add(File.GetLastWriteTime(backupFile).Date.ToString(My.Settings.DateFormat) & ", " & File.GetLastWriteTime(backupFile).ToString(My.Settings.TimeFormat))
			fi = New FileInfo(backupFile)
			' Size in kilobytes rounded to two places, e.g. 1536 bytes gives 1536 / 1024 = 1.5 kB.
			itm.SubItems.Add(CStr(Math.Round(fi.Length / 1024, 2)) & " kB")

			' Icons are cached in the image list under their system image-list index, so each icon
			' is added once and shared by all items that return it.
			shfi = Me.GetImageHandle(backupFile)
			If Not iml.Images.ContainsKey(shfi.iIcon.ToString) Then
				iml.Images.Add(shfi.iIcon.ToString, System.Drawing.Icon.FromHandle(shfi.hIcon))
			End If
			itm.ImageKey = shfi.iIcon.ToString
			Me.list.Items.Add(itm)
		Next
	End Sub

	''' <summary>
	''' Asks the shell for the small icon of the given file; the icon handle comes back in hIcon and
	''' its system image-list index in iIcon, which callers use as the cache key.
	''' </summary>
	Private Function GetImageHandle(ByVal file As String) As SHFILEINFO
		Dim shInfo As New SHFILEINFO
		shInfo.szDisplayName = New String(Chr(0), 260)
		shInfo.szTypeName = New String(Chr(0), 80)

		SHGetFileInfo(file, 0, shInfo, Marshal.SizeOf(shInfo), SHGFI_ICON Or SHGFI_SMALLICON)
		Return shInfo
	End Function

	Private Sub ToolBarsManager_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ToolBarsManager.ToolClick
		Select Case e.Tool.Key
			Case "btnOpen"
				If Me.list.SelectedItems.Count > 0 Then
					Dim FileName As String = Me.list.SelectedItems(0).Tag.ToString
					If FileName <> String.Empty Then
						Dim frm As frmDoc = frmMain.OpenFile(FileName)
						If Not frm Is Nothing Then
							' Clearing the path and marking the document changed but unsaved
							' detaches it from the backup file; the title number is the current
							' MDI child count, e.g. three open children give "Untitled Backup 3".
							frm.FilePath = ""
                            frm.MapName = "Untitled Backup " & frmMain.MdiChildren.Length
							frm.DocSaved = False
							frm.DocChanged = True
							frm.UpdateTitle()
							frm.Activate()
						End If
					End If
				End If

			Case "btnDelete"
				If Me.list.SelectedItems.Count > 0 Then
					Dim filePath As String = Me.list.SelectedItems(0).Tag.ToString
					If filePath <> String.Empty Then
						If MessageBox.Show("Are you sure you want to delete the selected backup?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
							' Resetting attributes to Normal lets File.Delete remove a backup that
							' is marked read-only.
							File.SetAttributes(filePath, FileAttributes.Normal)
							File.Delete(filePath)
							' Calling the calendar handler rebuilds the list with the current date
							' filter, or with all files when no date is set.
							cal_ValueChanged(cal, EventArgs.Empty)
							' Runs after the list refresh; the map folder is removed only once no
							' *.bak files remain in it.
							CheckDeleteFolder()
						End If
					End If
				End If

			Case "btnDeleteAll"
				If Me.list.Items.Count > 0 Then
					If MessageBox.Show("Are you sure you want to delete all backups of the selected map?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
						Dim filePath As String
						' Loops over the items that were shown, so with a date set only that day's
						' backups are deleted; the list is rebuilt only after the loop ends.
						For Each itm As ListViewItem In Me.list.Items
							filePath = itm.Tag.ToString
							If filePath <> String.Empty Then
								File.SetAttributes(filePath, FileAttributes.Normal)
								File.Delete(filePath)
							End If
						Next
						cal_ValueChanged(cal, EventArgs.Empty)
						CheckDeleteFolder()
					End If
				End If
		End Select
	End Sub

	''' <summary>
	''' The map folder counts as empty once no *.bak file remains in it; other file types are
	''' ignored by this check.
	''' </summary>
	Private Sub CheckDeleteFolder()
		Dim MapName As String = Me.cboMap.SelectedItem.ToString()
		If MapName <> String.Empty AndAlso IO.Directory.Exists(AppDataPath & "\AutoBackup\" & MapName) Then
			If New IO.DirectoryInfo(AppDataPath & "\AutoBackup\" & MapName).GetFiles("*.bak").Count = 0 Then
				Directory.Delete(AppDataPath & "\AutoBackup\" & MapName)
			End If
		End If
	End Sub

	Private Sub list_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles list.SelectedIndexChanged
		' Open and Delete need a selected item; Delete All is left as set by the map combo.
		Me.OpenButton.SharedProps.Enabled = Me.list.SelectedItems.Count > 0
		Me.DeleteButton.SharedProps.Enabled = Me.list.SelectedItems.Count > 0
	End Sub

	Private Sub cboMap_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMap.SelectedIndexChanged
        ' An empty map name disables all three actions; otherwise Delete All is enabled and Open
        ' and Delete follow the current selection.
        If Me.cboMap.SelectedItem.ToString = String.Empty Then
            Me.OpenButton.SharedProps.Enabled = False
            Me.DeleteButton.SharedProps.Enabled = False
            Me.DeleteAllButton.SharedProps.Enabled = False
        Else
            Me.OpenButton.SharedProps.Enabled = Me.list.SelectedItems.Count > 0
            Me.DeleteButton.SharedProps.Enabled = Me.list.SelectedItems.Count > 0
            Me.DeleteAllButton.SharedProps.Enabled = True
            ' Shows all files of the new map regardless of any date set in the calendar.
            Me.RefreshList()
        End If
	End Sub

	''' <summary>
	''' Reloading on each drop-down picks up map folders created since the form was loaded.
	''' </summary>
	Private Sub cboMap_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMap.DropDown
		Me.LoadMapList()
	End Sub

	''' <summary>
	''' Filters the selected map's files to one write date; each guard that cannot filter falls back
	''' to RefreshList instead.
	''' </summary>
	Private Sub cal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cal.ValueChanged
		If Me.cal.Value Is Nothing Then
			Me.RefreshList()
			Exit Sub
		End If

		Dim dateSelected As DateTime
		' The calendar value is read through its string form, so a value that does not parse as a
		' date shows the unfiltered list.
		If Not Date.TryParse(cal.Value.ToString, dateSelected) Then
			Me.RefreshList()
			Exit Sub
		End If

		If Me.cboMap.SelectedItem Is Nothing Then
			Me.RefreshList()
			Exit Sub
		End If

		Dim MapName As String = Me.cboMap.SelectedItem.ToString()
		Dim backupDir As String = AppDataPath & "\AutoBackup\" & MapName
		If Not IO.Directory.Exists(backupDir) Then
			Me.RefreshList()
			Exit Sub
		End If

		Me.list.Items.Clear()
		Dim dInfo As DirectoryInfo = New DirectoryInfo(backupDir)
		Dim allFiles As List(Of FileInfo) = dInfo.GetFiles().ToList()
		Dim itm As ListViewItem
		' Only the day is compared, so a file written at 23:59 on the chosen day matches and one
		' written at 00:01 the next day does not.
		Dim foundFiles As List(Of FileInfo) = allFiles _
            .Where(Function(f) File.GetLastWriteTime(f.FullName).Date = dateSelected.Date).ToList()

        For Each fi As IO.FileInfo In foundFiles

            itm = New ListViewItem(fi.Name)
            Dim fileTagData As New FileTag
            fileTagData.FileName = fi.FullName
            fileTagData.WriteDate = File.GetLastWriteTime(fi.FullName).Date
            itm.Tag = fileTagData
            itm.SubItems.Add(File.GetLastWriteTime(fi.FullName).Date.ToString(My.Settings.DateFormat) & ", " & File.GetLastWriteTime(fi.FullName).ToString(My.Settings.TimeFormat))
            itm.SubItems.Add(CStr(Math.Round(fi.Length / 1024, 2)) & " kB")

            Dim shfi As SHFILEINFO = Me.GetImageHandle(fi.FullName)
            If Not iml.Images.ContainsKey(shfi.iIcon.ToString) Then
                iml.Images.Add(shfi.iIcon.ToString, System.Drawing.Icon.FromHandle(shfi.hIcon))
            End If
            itm.ImageKey = shfi.iIcon.ToString
            Me.list.Items.Add(itm)
        Next

	End Sub
End Class
