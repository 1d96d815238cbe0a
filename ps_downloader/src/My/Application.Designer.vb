Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ps_downloader.FormMain
        End Sub

    End Class

End Namespace
