Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.dbsadmin.frmWanAdmin
        End Sub
    End Class
End Namespace
