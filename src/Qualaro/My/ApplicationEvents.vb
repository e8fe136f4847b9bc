Namespace My
    Partial Friend Class MyApplication
        ' The library's settings class cannot save itself on exit, so the program does it.
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            My.Settings.Save()
        End Sub
    End Class
End Namespace
