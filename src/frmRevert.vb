''' <summary>
''' Lists the automatic backups of the open document and lets the user revert to one or compare
''' against one. Backups are read from the AutoBackup folder under the application data path, in a
''' subfolder named after the map; the constructor sets that name once and both listing routines
''' read it. Each row shows the file name, last-write date and time, size in kB and shell icon, and
''' its Tag holds a FileTag whose ToString gives the full path used by the OK and compare actions.
''' The toolbar calendar filters the list to one day, and any failure in that filter falls back to
''' the full list.
''' </summary>
Public Class frmRevert

    Private Structure FileTag

        Dim FileName As String
        Dim WriteDate As DateTime

        Public Overrides Function ToString() As String

            Return FileName

        End Function

    End Structure

    Private map As String
    Private doc As frmDoc

    Public Sub New(ByVal _doc As frmDoc)

        InitializeComponent()

        doc = _doc

        ' When FilePath is empty the subfolder is "Untitled"; otherwise MapName loses its
        ' extension, so "Town.map" gives "Town".
        If doc.FilePath = String.Empty Then map = "Untitled" Else map = IO.Path.GetFileNameWithoutExtension(doc.MapName)

        ' Places the calendar control inside the toolbar's container tool, so it is shown on the
        ' toolbar.
        DirectCast(UltraToolbarsManager1.Tools("calContainer"), Infragistics.Win.UltraWinToolbars.ControlContainerTool).Control = cal

        ' This must run after map is assigned, because the backup path is built from it.
        RefreshList()

    End Sub

    Private Sub RefreshList()

        list.Items.Clear()

        Dim path As String = modErrorLog.AppDataPath & "\AutoBackup\" & map

        ' If the folder does not exist, the list simply stays empty.
        If IO.Directory.Exists(path) Then

            For Each File As String In IO.Directory.GetFiles(path)

                Dim Item As New ListViewItem(IO.Path.GetFileName(File))
                Dim Tag As New FileTag With {.FileName = File, .WriteDate = IO.File.GetLastWriteTime(File).Date}

                Item.Tag = Tag

                Item.SubItems.Add(IO.File.GetLastWriteTime(File).Date.ToString(My.Settings.DateFormat) & ", " & IO.File.GetLastWriteTime(File).ToString(My.Settings.TimeFormat))

                Dim f As New IO.FileInfo(File)

                ' The size is in kilobytes rounded to two places, so 1536 bytes shows as "1.5 kB".
                Item.SubItems.Add(Math.Round(f.Length / 1024, 2) & " kB")

                Dim Info As SHFILEINFO = GetImageHandle(File)

                ' Images are keyed by the icon's system image-list index, so files that return the
                ' same index share one image-list entry.
                If Not iml.Images.ContainsKey(Info.iIcon.ToString) Then iml.Images.Add(Info.iIcon.ToString, Icon.FromHandle(Info.hIcon))

                Item.ImageKey = Info.iIcon.ToString

                list.Items.Add(Item)

            Next

        End If

    End Sub

    Private Sub list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list.SelectedIndexChanged

        ' OK is enabled only while a row is selected, and btnOK_Click depends on this when it
        ' reads SelectedItems(0).
        btnOK.Enabled = list.SelectedItems.Count > 0

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' FileTag.ToString returns the full backup path, not the displayed name.
        Dim f As String = list.SelectedItems(0).Tag.ToString

        If IO.File.Exists(f) Then

            If MessageBox.Show("Are you sure you want to revert the current file to the selected backup?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                doc.OpenFile(f)

                ' After the backup is loaded, the document is flagged as changed.
                doc.DocChanged = True

            End If

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub ViewChanges()

        If list.SelectedItems.Count > 0 Then

            Dim f As String = list.SelectedItems(0).Tag.ToString
            ' Compares the document's current source text with the selected backup file.
            Dim frm As New frmViewChanges(doc.RTB.Source.Text, f)

            frm.ShowDialog()

        End If

    End Sub

    Private Sub list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles list.DoubleClick

        ViewChanges()

    End Sub

    Private Sub cal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cal.ValueChanged

        If cal.Value IsNot Nothing Then

            Dim d1 As Date

            If Date.TryParse(cal.Value.ToString, d1) Then

                Dim path As String = modErrorLog.AppDataPath & "\AutoBackup\" & map

                If IO.Directory.Exists(path) Then

                    list.Items.Clear()

                    Dim di As New IO.DirectoryInfo(path)
                    Dim r As List(Of IO.FileInfo) = di.GetFiles().ToList
                    ' Keeps files whose last-write day equals the chosen day; the time of day is
                    ' ignored.
                    Dim f As List(Of IO.FileInfo) = (From q As IO.FileInfo In r Where IO.File.GetLastWriteTime(q.FullName).Date = d1.Date Select q).ToList

                    For Each q As IO.FileInfo In f

                        Dim Item As New ListViewItem(q.Name)
                        Dim Tag As New FileTag With {.FileName = q.FullName, .WriteDate = IO.File.GetLastWriteTime(q.FullName).Date}

                        Item.Tag = Tag

                        Item.SubItems.Add(IO.File.GetLastWriteTime(q.FullName).Date.ToString(My.Settings.DateFormat) & ", " & IO.File.GetLastWriteTime(q.FullName).ToString(My.Settings.TimeFormat))

                        Item.SubItems.Add(Math.Round(q.Length / 1024, 2) & " kB")

                        Dim Info As SHFILEINFO = GetImageHandle(q.FullName)

                        If Not iml.Images.ContainsKey(Info.iIcon.ToString) Then iml.Images.Add(Info.iIcon.ToString, Icon.FromHandle(Info.hIcon))

                        Item.ImageKey = Info.iIcon.ToString

                        list.Items.Add(Item)

                    Next

                    ' Returning here skips the fallback below. No value, an unparsable date or a
                    ' missing folder reaches RefreshList, which shows every backup.
                    Exit Sub

                End If

            End If

        End If

        RefreshList()

    End Sub

    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        ' Only the btnViewChanges key is handled; other tool clicks do nothing here.
        Select Case e.Tool.Key

            Case "btnViewChanges"

                ViewChanges()

        End Select

    End Sub

End Class
