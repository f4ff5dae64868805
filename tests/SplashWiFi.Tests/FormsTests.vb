Public Class FormsTests
    <Fact>
    Sub StartShowsTheConnectionManagerBesideTheMainForm()
        NewMachine()
        ' Typed as Object so that GetType reaches the protected startup members below by
        ' reflection.
        Dim app As Object = Global.SplashWiFi.My.MyProject.Application
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnStartup raises Startup, whose handler shows My.Forms.UI; an empty argument collection
        ' stands for a start with no command line arguments.
        app.GetType().GetMethod("OnStartup", flags).Invoke(app, {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
        ' OnCreateMainForm sets MainForm, which the Assert.Same below expects to be the default
        ' frmMain instance.
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        main.Show()

        Assert.True(Global.SplashWiFi.My.MyProject.Forms.UI.Visible)
        Assert.Equal("connect", Global.SplashWiFi.My.MyProject.Forms.UI.btnConnect.Tag)
        Assert.Same(Global.SplashWiFi.My.MyProject.Forms.frmMain, main)
        Assert.Contains("Hosted network status", Global.SplashWiFi.My.MyProject.Forms.frmMain.txtOutput.Text)
    End Sub

    <Fact>
    Sub ReloadListsTheConnectionsButTheVirtualAdapter()
        Dim form = NewMainForm()
        form.cboNetworkList.Items.Clear()
        Click(form.lblRefreshNetwork)
        Dim names = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Select(Function(nic) nic.Name)
        Assert.Equal(names, form.cboNetworkList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub DefaultFillsTheDefaultSsidAndKey()
        Dim form = NewMainForm()
        form.txtSsid.Text = "other"
        form.chkShowPassword.Checked = True
        Click(form.lblDefault)
        Assert.Equal("wifi_hotspot", form.txtSsid.Text)
        Assert.Equal("12345678", form.txtKey.Text)
        Assert.False(form.chkShowPassword.Checked)
    End Sub

    <Fact>
    Sub ShowRevealsThePasswordOnBothForms()
        Dim main = NewMainForm()
        main.chkShowPassword.Checked = True
        ' NullChar as PasswordChar means the key shows as typed.
        Assert.Equal(ControlChars.NullChar, main.txtKey.PasswordChar)
        main.chkShowPassword.Checked = False
        Assert.Equal("*"c, main.txtKey.PasswordChar)

        ' Created directly, so this is a separate instance from My.Forms.UI.
        Dim manager As New Global.SplashWiFi.UI()
        manager.Show()
        manager.chkBoxShowPass.Checked = True
        Assert.Equal(ControlChars.NullChar, manager.txtPassword.PasswordChar)
        manager.chkBoxShowPass.Checked = False
        Assert.Equal("*"c, manager.txtPassword.PasswordChar)
    End Sub

    <Fact>
    Sub AnEmptySsidOrAShortKeyDisablesSave()
        Dim form = NewMainForm()
        form.txtSsid.Text = ""
        Assert.False(form.lblSetAllow.Enabled)
        form.txtSsid.Text = "net"
        Assert.True(form.lblSetAllow.Enabled)
        ' Seven characters disable saving and eight enable it, so the key needs at least eight
        ' characters, as the default "12345678" has.
        form.txtKey.Text = "1234567"
        Assert.False(form.lblSetAllow.Enabled)
        form.txtKey.Text = "12345678"
        Assert.True(form.lblSetAllow.Enabled)
    End Sub

    <Fact>
    Sub RefreshListsTheConnectionsAndAllowsConnect()
        Dim manager As New Global.SplashWiFi.UI()
        manager.Show()
        ' Blanked first, so the assertion proves the refresh itself sets "connect".
        manager.btnConnect.Tag = ""
        manager.btnRefreshConnection.PerformClick()
        Assert.Equal("connect", manager.btnConnect.Tag)
        ' The message carries the combo's item count, for example "3 connections found" for three
        ' items.
        Assert.Equal(manager.txtcBoxConnection.Items.Count & " connections found", manager.lblMessage.Text)
    End Sub
End Class
