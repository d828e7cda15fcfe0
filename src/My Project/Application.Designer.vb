Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CyviMex.MainForm
        End Sub
    End Class
End Namespace
