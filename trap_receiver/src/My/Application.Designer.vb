Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.trap_receiver.MainForm
        End Sub

    End Class

End Namespace
