Namespace My
    ' Startup shows the Connection Manager beside frmMain, the tray program's main form.
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            My.Forms.UI.Show()
        End Sub
    End Class
End Namespace
