Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GameVibe.frm_GameVibe
        End Sub
    End Class
End Namespace
