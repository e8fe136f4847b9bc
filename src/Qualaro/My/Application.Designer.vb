Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Qualaro.Main
        End Sub
    End Class
End Namespace
