Imports System.Windows.Forms
Imports System.Net
Imports System.Net.Mail

Public Class UI

    Private WC As New WebClient()
    Private URL As String = "http://wifi-portal.example"

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        ' Runs before the Tag check, so the show-password choice is stored on every click, even
        ' when no connection is attempted.
        Call saveCreds()
        ' The designer sets Tag to an empty string, so the connect steps run only once Tag holds
        ' "connect".
        If(btnConnect.Tag = "connect") Then
            ReplaceAll()
            Call connect(txtUser.Text, txtPassword.Text)
        End If

    End Sub


    Private Sub chkBoxShowPass_CheckedChanged(sender As Object, e As EventArgs) Handles chkBoxShowPass.CheckedChanged
        ' If it is checked then set it to an empty character otherwise a asteriks is set
        txtPassword.PasswordChar = IIf(chkBoxShowPass.Checked, "", "*")
    End Sub

    Private Sub btnRefreshConnection_Click(sender As Object, e As EventArgs) Handles btnRefreshConnection.Click
        Call refreshConnection(True)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim LL As LinkLabel = CType(sender, LinkLabel)
        ' The label's own text is the address opened, so editing that text changes the link
        ' target.
        Process.Start(LL.Text)
    End Sub

    Private Sub lblPassMessage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblPassMessage.LinkClicked
        Dim LL As LinkLabel = CType(sender, LinkLabel)
        Process.Start(URL + "/change")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim LL As LinkLabel = CType(sender, LinkLabel)
        Process.Start(URL + "/change")
    End Sub

    Private Sub saveCreds()
        ' Show the password if the option is checked
        My.Settings.ShowPass = chkBoxShowPass.Checked
    End Sub

    Private Sub loadCreds()
        ' Show the password if the option is checked
        chkBoxShowPass.Checked = My.Settings.ShowPass
    End Sub
End Class
