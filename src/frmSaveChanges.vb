Public Class frmSaveChanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Contains the documents the user wants to close and wants to save
    ''' </summary>
    ''' <remarks></remarks>
    Public DocsToSave As List(Of frmDoc)

    ''' <summary>
    ''' Constructor which fills the listbox
    ''' </summary>
    ''' <param name="docs">The docs to list</param>
    ''' <remarks></remarks>
    Sub New(ByVal docs As List(Of frmDoc))


        InitializeComponent()

        Me.list.Columns.Add("Name")
        Me.list.Columns.Add("Path")

        Me.list.Columns(0).Width = Me.list.Width \ 3
        ' The widths split the list about one third to two thirds. For example, a width of 383
        ' gives 127 and 252.
        Me.list.Columns(1).Width = Me.list.Width * 2 \ 3 - 3

        For Each doc As frmDoc In docs
            ' Null entries are skipped, so the list can have fewer rows than docs.
            If doc Is Nothing Then Continue For

            Dim li As New ListViewItem(doc.MapName)
            li.SubItems.Add(doc.FilePath)
            li.Tag = doc
            ' Index 0 is the only image in iml.
            li.ImageIndex = 0
            li.Checked = True
            Me.list.Items.Add(li)
        Next
        Me.btnSave.Enabled = Me.list.CheckedItems.Count > 0

        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    ''' <summary>
    ''' User wants to save some/all docs. End form and set DocsToSave to the docs the user wants to save
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim save As New List(Of frmDoc)

        For Each it As ListViewItem In Me.list.CheckedItems
            save.Add(TryCast(it.Tag, frmDoc))
        Next

        ' DocsToSave is only assigned here, so it stays Nothing when the dialog ends with No or
        ' Cancel.
        Me.DocsToSave = save


        ' Callers tell the three outcomes apart by Yes, No and Cancel, not OK.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    ''' <summary>
    ''' User closes without saving. End form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' User wants to cancel. End form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' This also runs for Esc, because this button is the form's CancelButton.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' enables or disables save button
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub list_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles list.ItemChecked
        Me.btnSave.Enabled = Me.list.CheckedItems.Count > 0
    End Sub
End Class
