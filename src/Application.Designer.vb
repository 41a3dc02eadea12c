Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RM_root_chu.Form1
        End Sub
    End Class
End Namespace
