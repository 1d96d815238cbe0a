Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.serial_control.MainForm
        End Sub

    End Class

End Namespace
