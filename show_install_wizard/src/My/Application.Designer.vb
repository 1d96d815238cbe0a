Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.show_install_wizard.MainForm
        End Sub

    End Class

End Namespace
