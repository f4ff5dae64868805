Public Class HotspotTests
    ' Saves "test_net" with a key and the first listed Source, as a user does before starting.
    Private Function SavedMainForm() As Global.SplashWiFi.frmMain
        Dim form = NewMainForm()
        form.txtSsid.Text = "test_net"
        form.txtKey.Text = "secret123"
        ' Index 0 picks the first listed connection as the Source; its text becomes the account's
        ' third field.
        form.cboNetworkList.SelectedIndex = 0
        Click(form.lblSetAllow)
        Return form
    End Function

    <Fact>
    Sub LoadShowsTheStatusAndSetsStartAndStop()
        Dim form = NewMainForm()
        Assert.Matches("Mode +: Disallowed", form.txtOutput.Text)
        Assert.Matches("Status +: Not available", form.txtOutput.Text)
        Assert.False(form.lblStart.Enabled)
        Assert.False(form.lblStop.Enabled)
        ' The disabled Start label is expected to be painted gray as well.
        Assert.Equal(Drawing.Color.Gray, form.lblStart.BackColor)
    End Sub

    <Fact>
    Sub SaveAllowsTheHostedNetworkAndStoresTheAccount()
        Dim form = SavedMainForm()
        Assert.Matches("Mode +: Allowed", form.txtOutput.Text)
        Assert.Matches("SSID name +: ""test_net""", form.txtOutput.Text)
        ' The account is stored as "ssid,key,source", here "test_net,secret123," followed by the
        ' selected connection's name.
        Assert.Equal("test_net,secret123," & form.cboNetworkList.Text, Global.SplashWiFi.My.MySettings.Default.Account)
        Assert.True(form.lblStart.Enabled)
        Assert.False(form.lblStop.Enabled)
    End Sub

    <Fact>
    Sub StartAndStopLabelsRunTheHostedNetwork()
        Dim form = SavedMainForm()
        Click(form.lblStart)
        Assert.Matches("Status +: Started", form.txtOutput.Text)
        Assert.True(form.lblStop.Enabled)
        Assert.False(form.lblStart.Enabled)
        ' While the network runs, the SSID box is locked.
        Assert.False(form.txtSsid.Enabled)
        Click(form.lblStop)
        Assert.Matches("Status +: Not started", form.txtOutput.Text)
        Assert.True(form.lblStart.Enabled)
    End Sub

    <Fact>
    Sub TrayMenuStartsAndStopsTheHostedNetwork()
        Dim form = SavedMainForm()
        ' Tray menu items have PerformClick, so no reflection is needed here.
        form.cmsStart.PerformClick()
        Assert.Matches("Status +: Started", form.txtOutput.Text)
        Assert.True(form.cmsStop.Enabled)
        form.cmsStop.PerformClick()
        Assert.Matches("Status +: Not started", form.txtOutput.Text)
        Assert.True(form.cmsStart.Enabled)
    End Sub

    <Fact>
    Sub ClosingHidesTheWindowButLetsWindowsEndTheSession()
        Dim form = NewMainForm()
        Dim byUser As New FormClosingEventArgs(CloseReason.UserClosing, False)
        ' A user's close is expected to be cancelled and only hide the window, while the
        ' WindowsShutDown close below must stay uncancelled so the session can end.
        Raise(form, "OnFormClosing", byUser)
        Assert.True(byUser.Cancel)
        Assert.False(form.Visible)
        Dim shutdown As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
        Raise(form, "OnFormClosing", shutdown)
        Assert.False(shutdown.Cancel)
    End Sub

    <Fact>
    Sub DeleteDisallowsTheHostedNetwork()
        Dim form = SavedMainForm()
        Click(form.lblSetDisallow)
        Assert.Matches("Mode +: Disallowed", form.txtOutput.Text)
        Assert.False(form.lblStart.Enabled)
        Assert.False(form.lblStop.Enabled)
    End Sub
End Class
