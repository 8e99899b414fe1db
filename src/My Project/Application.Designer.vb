Namespace My
    Partial Friend Class MyApplication
        ' 起動時のメインフォームは通信管理画面
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.H88xxRS_Net.CommForm
        End Sub
    End Class
End Namespace
