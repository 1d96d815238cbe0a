Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.device_config.MainForm
        End Sub

    End Class

End Namespace
