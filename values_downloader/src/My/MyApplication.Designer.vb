Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.values_downloader.FormMain
        End Sub

    End Class
End Namespace
