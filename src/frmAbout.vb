Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "About " & Application.ProductName
        lblName.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    ''' <summary>
    ''' The form is shown modeless, so the button closes it itself.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
