Public Class frmRenameFile

    ''' <summary>
    ''' The folder part of the path, with its last separator, kept as given.
    ''' </summary>
    Private folder As String

    ''' <summary>
    ''' Starts with the file's current name in the box.
    ''' </summary>
    ''' <param name="path">Full path of the file to rename</param>
    Public Sub New(ByVal path As String)

        InitializeComponent()

        folder = path.Substring(0, path.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
        txtName.Text = path.Substring(folder.Length)

    End Sub

    ''' <summary>
    ''' The file's new full path: the name in the box, in the file's folder.
    ''' </summary>
    Public ReadOnly Property NewFullPath() As String
        Get
            Return folder & txtName.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' OK stays disabled while the name is empty, so an empty name is never returned.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        btnOK.Enabled = txtName.Text.Trim <> String.Empty
    End Sub

End Class
