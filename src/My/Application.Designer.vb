Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ETScript4.frmMain
        End Sub
    End Class

End Namespace
