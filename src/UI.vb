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
        openPage(LL.Text)
    End Sub

    Private Sub lblPassMessage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblPassMessage.LinkClicked
        openPage(URL + "/change")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        openPage(URL + "/change")
    End Sub

    Private Sub openPage(page As String)
        ' Mono on Linux no longer hands an address to the desktop's opener, so xdg-open is named there.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", page)
        Else
            Process.Start(page)
        End If
    End Sub

    Private Sub saveCreds()
        ' Show the password if the option is checked
        My.Settings.ShowPass = chkBoxShowPass.Checked
    End Sub

    Private Sub loadCreds()
        ' Show the password if the option is checked
        chkBoxShowPass.Checked = My.Settings.ShowPass
    End Sub

    Private Sub UI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call loadCreds()
        Call refreshConnection(False)
    End Sub

    Private Sub refreshConnection(showMessage As Boolean)
        ' Lists every connection by name and selects the first; Connect works only when one is listed.
        Dim ns As New NETCONLib.NetSharingManager
        txtcBoxConnection.Items.Clear()
        For Each conn As NETCONLib.INetConnection In ns.EnumEveryConnection
            txtcBoxConnection.Items.Add(ns.NetConnectionProps(conn).Name)
        Next
        If txtcBoxConnection.Items.Count > 0 Then
            txtcBoxConnection.SelectedIndex = 0
            btnConnect.Tag = "connect"
        Else
            btnConnect.Tag = ""
        End If
        If showMessage Then
            lblMessage.Text = txtcBoxConnection.Items.Count & " connections found"
        End If
    End Sub

    Private Sub ReplaceAll()
        ' The R.U.T. ID is sent without its dots, hyphen and spaces.
        txtUser.Text = txtUser.Text.Replace(".", "").Replace("-", "").Replace(" ", "")
    End Sub

    Private Sub connect(user As String, pass As String)
        ' Logs in at the portal and shows its answer; a refusal or an unreachable portal shows the error.
        Dim fields As New System.Collections.Specialized.NameValueCollection
        fields.Add("user", user)
        fields.Add("password", pass)
        Try
            lblMessage.Text = System.Text.Encoding.UTF8.GetString(WC.UploadValues(URL + "/login", fields))
        Catch ex As WebException
            lblMessage.Text = ex.Message
        End Try
    End Sub
End Class
