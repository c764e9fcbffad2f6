
Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WC_PrintTemplate.打印模板
        End Sub
    End Class
End Namespace
