' Starts the portal stand-in with the sample accounts and points the proxy setting at it, as the
' README's start command does.
Public Class PortalFixture
    Implements IDisposable

    ''' <summary>
    ''' Started once for all PortalTests and killed in Dispose.
    ''' </summary>
    Private ReadOnly portal As Process

    Public Sub New()
        ' Port 0 makes the system pick a free port, which is then released for the portal to bind.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        portal = Process.Start(New ProcessStartInfo("mono", "portal.exe " & port & " accounts.txt") With {.WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardOutput = True})
        ' Waits for the portal's first line, written only after its listener has started, so no
        ' request is sent too early.
        portal.StandardOutput.ReadLine()
        ' The form's requests go through this proxy, so they reach the portal whatever host they
        ' name.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        portal.Kill()
    End Sub
End Class

Public Class PortalTests
    Implements IClassFixture(Of PortalFixture)

    Private Function SignIn(user As String, password As String) As Global.SplashWiFi.UI
        Dim manager As New Global.SplashWiFi.UI()
        manager.Show()
        manager.txtUser.Text = user
        manager.txtPassword.Text = password
        manager.btnConnect.PerformClick()
        Return manager
    End Function

    <Fact>
    Sub ConnectLogsAKnownUserIn()
        ' The accounts file must hold "123456785,wifi2026": the form is expected to strip
        ' "12.345.678-5" to digits before sending, then show the portal's 200 answer.
        Dim manager = SignIn("12.345.678-5", "wifi2026")
        Assert.Equal("123456785", manager.txtUser.Text)
        Assert.Equal("User 123456785 is connected", manager.lblMessage.Text)
    End Sub

    <Fact>
    Sub ConnectWithAWrongPasswordShowsTheRefusal()
        ' A wrong password gets the portal's 403, whose code should show in the message.
        Assert.Contains("403", SignIn("12.345.678-5", "wrong").lblMessage.Text)
    End Sub

    <Fact>
    Sub LinkOpensItsAddressInTheBrowser()
        Dim script As String = Path.Combine(Folder, "browser.sh")
        Dim opened As String = Path.Combine(Folder, "opened.txt")
        File.Delete(opened)
        ' The script writes its first argument to opened.txt, and BROWSER names it, so the link is
        ' expected to open through that variable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", script)

        Dim manager As New Global.SplashWiFi.UI()
        Raise(manager.lblPassMessage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(manager.lblPassMessage.Links(0)))
        ' The browser starts apart from the test, so this polls up to 100 times, 100 ms apart,
        ' about ten seconds.
        For wait = 1 To 100
            If File.Exists(opened) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("http://wifi-portal.example/change", File.ReadAllText(opened).Trim())
    End Sub
End Class
