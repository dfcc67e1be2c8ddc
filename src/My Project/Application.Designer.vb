Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Changer.GENETIX
        End Sub
    End Class
End Namespace
