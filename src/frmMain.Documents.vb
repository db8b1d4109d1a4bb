' Runs the main MDI form's startup and shutdown and its document file commands. On load it makes
' sure the app-data folder exists and opens documents from the command line or from the remembered
' list. It then makes the user pick an etmain\maps folder if none is stored, and sets up the
' script reference, file browser, autobackup and MDI client. On closing it collects the changed
' frmDoc children, asks about them or closes them, and stores the open file paths through
' RememberDocs. NewFile, the OpenFile overloads and the SaveFile/SaveFileAs overloads keep each
' frmDoc's flags in step: DocSaved lets SaveFile write straight to FilePath, otherwise it falls
' through to SaveFileAs.
Imports System.IO

Partial Public Class frmMain
    Inherits Form

#Region "Form events"

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Load AppDataPath
        AppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & Application.ProductName
        ' The folder has to exist before template.txt is looked up in it and before the AutoBackup
        ' subfolder path below is used.
        If Not Directory.Exists(AppDataPath) Then Directory.CreateDirectory(AppDataPath)

        'Get folder paths
        abDir = AppDataPath & "\AutoBackup"

        'Setup syntax highlighting
        CreateKeyWordCollection()

        'Load autosaved docs
        If My.Settings.RDList Is Nothing Then My.Settings.RDList = New Specialized.StringCollection
        ' Command-line arguments are only read when remembering is off or the list is empty, so
        ' with remembered docs any passed files are ignored; RDList was made non-null just above,
        ' so the non-short-circuit Or is fine.
        If Not My.Settings.RememberDocs Or My.Settings.RDList.Count = 0 Then
            For Each item As String In Environment.GetCommandLineArgs
                ' Clearing WolfPath here makes the folder prompt further down run again during
                ' this same load.
                If item = "-resetWolfPath" Then
                    My.Settings.WolfPath = String.Empty
                    My.Settings.Save()
                ElseIf File.Exists(item) AndAlso item.EndsWith(".script") Then
                    ' The executable's own path also comes through GetCommandLineArgs, but only
                    ' existing files ending in ".script" are opened.
                    OpenFile(item)
                End If
            Next
            ' Opens a blank document when no file was opened from the arguments.
            If MdiChildren.OfType(Of frmDoc).Count = 0 Then _
            NewFile()
        ElseIf My.Settings.RememberDocs AndAlso My.Settings.RDList.Count > 0 Then
            ' Remembered paths go through OpenFile(path), which only skips paths already open.
            For i As Integer = 0 To My.Settings.RDList.Count - 1
                OpenFile(My.Settings.RDList(i))
            Next
        End If

        'Set etmain\maps folder path
        TopMost = True
        If My.Settings.WolfPath = String.Empty Then
            MessageBox.Show("Please select your 'Wolfenstein - Enemy Territory\etmain\maps' mapping installation.", "Select W:ET Directory", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Using fb As New FolderBrowserDialog
                fb.Description = "Select your 'W:ET\etmain\maps' directory."
                Dim DialogResult As DialogResult
                Dim selected As Boolean = False
                DialogResult = DialogResult.Cancel

                ' Leaves the loop only on OK with a folder ending in \etmain\maps; for example
                ' "C:\ET\etmain" is rejected and asked for again, while "C:\ET\etmain\maps" is
                ' accepted.
                Do While Not selected Or Not DialogResult = DialogResult.OK
                    DialogResult = fb.ShowDialog
                    If DialogResult = DialogResult.OK Then
                        ' EndsWith compares case-sensitively, so a folder typed with different
                        ' capitals is rejected.
                        If fb.SelectedPath.EndsWith("\etmain\maps".Replace("\"c, Path.DirectorySeparatorChar)) Then
                            selected = True
                        Else
                            selected = False
                            MessageBox.Show("Please select your 'etmain\maps' directory instead.", "Select etmain\maps Directory", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        ' Cancelling the dialog ends the whole application, because End stops the
                        ' process right after Close.
                        Me.Close()
                        End
                    End If
                Loop
                My.Settings.WolfPath = fb.SelectedPath
                ' ScriptsPath is the starting folder for the open and save dialogs, and it only
                ' takes the maps folder when it is still empty.
                If My.Settings.ScriptsPath = String.Empty Then My.Settings.ScriptsPath = My.Settings.WolfPath
                My.Settings.Save()
            End Using
        End If
        ' TopMost was only raised so that the prompts above show over the form.
        TopMost = False

        'Setup error icons
        imlErrorList.Images.Add("error", SystemIcons.Error)
        imlErrorList.Images.Add("info", SystemIcons.Information)

        'Setup etscript reference and file browser
        LoadTreeViewFromXmlFile(My.Resources.IntelXML, tvScriptRef)
        tvScriptRef.CollapseAll()
        RefreshFileBrowser()

        'Setup autobackup
        If My.Settings.AutoBackup Then
            EnableAutoBackup()
        Else
            DisableAutoBackup()
        End If

        'Setup MDI
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MdiClient Then
                Dim container As New MdiContainer(ctl)
            End If
        Next
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim DocsChanged As New List(Of frmDoc)
        For Each doc As frmDoc In MdiChildren.OfType(Of frmDoc)
            If doc.DocChanged Then DocsChanged.Add(doc)
        Next
        ' With several changed docs a combined dialog is shown, with exactly one the doc is closed
        ' so its own close handling decides, and with none the app exits.
        If DocsChanged.Count > 1 Then
            Dim sc As New frmSaveChanges(DocsChanged)
            Dim dr As DialogResult
            dr = sc.ShowDialog()
            If dr = Windows.Forms.DialogResult.Yes Then
                ' Documents that have never been saved get a Save As dialog. Cancelling it leaves
                ' that document changed, and the exit is cancelled.
                For Each item As frmDoc In sc.DocsToSave
                    If item.DocSaved Then
                        SaveFile(item)
                    Else
                        SaveFileAs(item)
                    End If
                Next
                ' Runs after the saves so that paths picked in Save As dialogs are recorded.
                RememberDocs()
                ' The exit stays cancelled while any selected doc is still changed, such as one
                ' whose Save As was cancelled.
                e.Cancel = sc.DocsToSave.Any(Function(doc) doc.DocChanged)
            ElseIf dr = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            ElseIf dr = Windows.Forms.DialogResult.No Then
                ' No discards the edits, and the remembered list is still stored.
                RememberDocs()
                e.Cancel = False
            End If
        ElseIf DocsChanged.Count = 1 Then

            'If the doc has changed, we need to close it here.
            RememberDocs()
            ' RememberDocs ran first, while this doc was still an MDI child, so its path is kept.
            ' If the doc is still visible after Close, its close was refused and the exit is
            ' cancelled.
            DocsChanged(0).Close()
            If DocsChanged(0).Visible Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        Else
            RememberDocs()
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole stored list, and untitled docs with an empty FilePath are left out.
    ''' </summary>
    Private Sub RememberDocs()
        If My.Settings.RememberDocs Then
            My.Settings.RDList = New Specialized.StringCollection
            For Each doc As frmDoc In MdiChildren.OfType(Of frmDoc)
                If doc.FilePath <> "" Then My.Settings.RDList.Add(doc.FilePath)
            Next
            My.Settings.Save()
        End If
    End Sub

    Private Sub frmMain_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        UpdateTitle()
        CheckToolstripButtons()

        'Load script names
        Dim doc As frmDoc = GetDoc()
        ' With no active document the entity list is cleared instead of loaded.
        If doc IsNot Nothing Then
            LoadScriptNames(doc)
        Else
            lstEntities.Items.Clear()
        End If
    End Sub

#End Region

#Region "File Operations"

    Public Function NewFile() As frmDoc
        'Start new map/script
        Dim newDoc As New frmDoc
        ' Counts every MDI child before the new one joins, so with two open the name is "Untitled
        ' 3"; after some are closed a name can repeat.
        Dim nm As String = "Untitled " & MdiChildren.Length + 1
        newDoc.Text = nm
        newDoc.MdiParent = Me
        newDoc.MapName = nm
        newDoc.FilePath = String.Empty
        newDoc.Show()

        'Load template if any
        If My.Settings.UseTemplate Then
            ' A template.txt in the app-data folder takes priority over the built-in template.
            If File.Exists(AppDataPath & "\template.txt") Then
                newDoc.RTB.LoadFile(AppDataPath & "\template.txt")
            Else
                newDoc.RTB.Text = My.Resources.def_template
            End If
        End If

        'Set title and class variables
        newDoc.DocSaved = False
        ' The flags are reset after the template is loaded, so the template text doesn't count as
        ' an unsaved edit.
        newDoc.DocChanged = False
        newDoc.UpdateTitle()
        Return newDoc
    End Function

    Public Sub OpenFile()
        Using opf As New OpenFileDialog With {.Title = "Open Script File(s)",
                                               .Multiselect = True,
                                               .Filter = "W:ET Script Files (*.script)|*.script|All Files|*.*",
                                               .InitialDirectory = My.Settings.ScriptsPath}
            If opf.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Each selected file goes through OpenFile(path) so the already-open check applies
                ' to every one.
                For Each path As String In opf.FileNames
                    OpenFile(path)
                Next
            End If
        End Using
    End Sub

    Public Function OpenFile(ByVal path As String) As frmDoc
        'Check if file already opened
        For Each item As frmDoc In MdiChildren.OfType(Of frmDoc)
            ' This is a plain string comparison, so the same file reached by a path written
            ' differently is not caught.
            If item.FilePath = path Then
                ThrowError("The following file is already open:" & nl & item.FilePath, "", False, True, _
                               "The following file is already open: " & item.FilePath, False, "", True, _
                                "The following file is already open:" & item.FilePath)
                ' An empty path skips creating a doc below, so the existing doc is activated
                ' instead and Nothing is returned.
                path = String.Empty
                item.Activate()
                Exit For
            End If
        Next

        'Add script to load to UltraTabbedMDI
        Dim doc As frmDoc = Nothing
        If path <> String.Empty Then
            doc = New frmDoc
            doc.FilePath = path
            doc.MdiParent = Me
            doc.Text = doc.MapName
            doc.Show()
            doc.OpenFile(path)
            ' Cleared after loading so the freshly loaded text doesn't count as an unsaved edit.
            doc.DocChanged = False
            doc.DocSaved = True
            doc.UpdateTitle()
            AddToRecentFilesList(path)

            'Save a backup
            If My.Settings.AB_BackupOnLoad Then AutoBackup(doc)
        End If
        Return doc
    End Function

    ''' <summary>
    ''' Saves the active document, and UpdateTitle then refreshes the main form's title.
    ''' </summary>
    Public Sub SaveFile()
        Dim doc As frmDoc = GetDoc()
        If Not doc Is Nothing Then
            If doc.DocSaved Then
                SaveFile(doc)
            Else
                SaveFileAs(doc)
            End If
            UpdateTitle()
        End If
    End Sub

    Public Sub SaveFile(ByVal doc As frmDoc)
        If Not doc Is Nothing Then
            If doc.DocSaved Then
                ' The backup runs before the file is written.
                If My.Settings.AB_BackupOnSave Then AutoBackup(doc)
                doc.SaveFile(doc.FilePath)
                doc.DocSaved = True
                doc.DocChanged = False
                doc.UpdateTitle()
            Else
                SaveFileAs(doc)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save As uses this overload, and the doc takes the new path as its FilePath.
    ''' </summary>
    Public Sub SaveFile(ByVal doc As frmDoc, ByVal path As String)
        If Not doc Is Nothing Then
            If My.Settings.AB_BackupOnSave Then AutoBackup(doc)
            doc.SaveFile(path)
            doc.FilePath = path
            doc.DocSaved = True
            doc.DocChanged = False
            doc.UpdateTitle()
        End If
    End Sub

    Public Sub SaveFileAs()
        Dim doc As frmDoc = GetDoc()
        If Not doc Is Nothing Then
            SaveFileAs(doc)
        End If
    End Sub

    Public Sub SaveFileAs(ByVal doc As frmDoc)
        Using sf As New SaveFileDialog With {.Filter = "W:ET Script Files (*.script)|*.script|All Files|*.*",
                                             .InitialDirectory = My.Settings.ScriptsPath}
            sf.Title = "Save Script File (" & doc.MapName & ")"
            ' Cancelling leaves the doc untouched and still changed, which frmMain_FormClosing
            ' relies on to cancel the exit.
            If sf.ShowDialog = Windows.Forms.DialogResult.OK Then
                SaveFile(doc, sf.FileName)
            End If
        End Using
    End Sub

#End Region

End Class
