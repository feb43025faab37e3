Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LiveCamAID.設定
        End Sub
    End Class
End Namespace
