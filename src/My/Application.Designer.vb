Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Clean_me_desktop.Form1
        End Sub
    End Class
End Namespace
