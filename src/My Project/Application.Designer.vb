Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.appAcessoBD.frmAppBD
        End Sub

    End Class

End Namespace
