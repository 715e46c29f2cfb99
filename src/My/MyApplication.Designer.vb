Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NormeRio.MainForm
        End Sub
    End Class
End Namespace
