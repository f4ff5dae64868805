' Runs a tray-resident window that drives the Windows hosted wireless network through netsh and
' sets Internet Connection Sharing through the NETCONLib sharing manager. Each action runs a netsh
' command through RunCommanLine, then runs "netsh wlan show hostednetwork" and passes that text to
' SetInterface, which reads fixed lines of it to enable the buttons, tray menu items and tray
' icon. The SSID, key and source connection are kept as one comma-joined string in
' My.Settings.Account, written by Set Allow and read back by GetNetworks. Closing the window only
' hides it, and the tray Exit item ends the process.
Imports NETCONLib

Public Class frmMain
    ''' <summary>
    ''' One sharing manager serves the whole form: it lists connections for the source combo box and
    ''' switches sharing on or off for each connection.
    ''' </summary>
    Dim ns As New NETCONLib.NetSharingManager
    ''' <summary>
    ''' One handler serves four labels, and the label's Name picks the netsh command. Whichever
    ''' runs, the status is queried again afterwards so the controls follow the adapter's new state.
    ''' </summary>
    Private Sub lblAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStart.Click, lblStop.Click, lblSetDisallow.Click, lblSetAllow.Click
        Dim lbl As Label = sender
        Dim ssid As String = txtSsid.Text.Trim
        Dim key As String = txtKey.Text.Trim
        Dim sourceNet As String = cboNetworkList.Text
        Dim out1 As String = String.Empty
        Dim SshareConfig As NETCONLib.INetSharingConfiguration
        Select Case lbl.Name

            Case "lblSetAllow"
                ' Double quotes are removed so they cannot end the quoted netsh arguments early.
                ' For example, an SSID typed as my"net is sent as ssid="mynet".
                out1 = RunCommanLine("netsh wlan set hostednetwork mode=allow ssid=""" & ssid.Replace("""", "") & """ key=""" & key.Replace("""", "") & """")

                ' The hosted network's virtual miniport becomes the private side and the
                ' connection whose name equals the combo box text becomes the public side. Every
                ' other connection is left as it is.
                For Each conn As NETCONLib.INetConnection In ns.EnumEveryConnection
                    Dim props As NETCONLib.INetConnectionProps = ns.NetConnectionProps(conn)
                    SshareConfig = ns.INetSharingConfigurationForINetConnection(conn)
                    If ns.SharingInstalled Then
                        If props.DeviceName.Contains("Microsoft Virtual WiFi Miniport") Then
                            'activate ms virtual wifi miniport
                            SshareConfig.EnableSharing(NETCONLib.tagSHARINGCONNECTIONTYPE.ICSSHARINGTYPE_PRIVATE)

                        ElseIf props.Name = cboNetworkList.Text Then
                            'activate source
                            SshareConfig.EnableSharing(NETCONLib.tagSHARINGCONNECTIONTYPE.ICSSHARINGTYPE_PUBLIC)

                        End If
                    End If
                Next

                ' GetNetworks splits this on every comma, so the fields come back as SSID, key and
                ' source only when none of them holds a comma.
                Dim str As String = ssid & "," & key & "," & sourceNet
                ' Saving is skipped when the stored string is already this text.
                If My.Settings.Account <> str Then
                    My.Settings.Account = str
                    My.Settings.Save()
                End If

            Case "lblSetDisallow"
                ' Sharing is turned off on every connection, not only on the two that Set Allow
                ' turned on.
                out1 = RunCommanLine("netsh wlan set hostednetwork mode=disallow")
                For Each conn As NETCONLib.INetConnection In ns.EnumEveryConnection
                    SshareConfig = ns.INetSharingConfigurationForINetConnection(conn)
                    If ns.SharingInstalled Then
                        SshareConfig.DisableSharing()
                    End If
                Next

            Case "lblStart"
                out1 = RunCommanLine("netsh wlan start hostednetwork")

            Case "lblStop"
                out1 = RunCommanLine("netsh wlan stop hostednetwork")
        End Select


        ' The command's own output is shown first and the fresh status after it. Only the status
        ' text is parsed.
        txtOutput.Text = out1
        out1 = RunCommanLine("netsh wlan show hostednetwork")
        txtOutput.Text &= vbCrLf & out1
        SetInterface(out1)

    End Sub
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user only hides the window, and Exit ends the program. Logging off or
        ' shutting down Windows lets it close.
        If e.CloseReason <> CloseReason.UserClosing Then Return
        e.Cancel = True
        NotifyIcon.BalloonTipTitle = Me.Text
        NotifyIcon.BalloonTipText = "Splash WiFi started in background"
        NotifyIcon.ShowBalloonTip(1000)
        Me.Hide()

    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The count includes this process, so a value above 1 means another copy with the same
        ' process name is already running.
        Dim count As Integer = Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length
        If count > 1 Then
            MsgBox("This soft is opening")
            End
        End If

        Dim out As String = RunCommanLine("netsh wlan show hostednetwork")
        SetInterface(out)
        txtOutput.Text = out
        chkShowPassword.Checked = My.Settings.ShowPass

        ' Puts the window at the right edge of the primary screen, 48 pixels above its bottom
        ' edge.
        Me.Left = My.Computer.Screen.Bounds.Width - Me.Width
        Me.Top = My.Computer.Screen.Bounds.Height - Me.Height - 48

        GetNetworks()
    End Sub

    ''' <summary>
    ''' Starts a hidden CMD with redirected input and output, types the command and then "exit",
    ''' reads everything CMD prints, and strips the echoed prompt and command. On any exception it
    ''' returns whatever result held, which can be the empty string.
    ''' </summary>
    Private Function RunCommanLine(ByVal command As String) As String

        Dim result As String = String.Empty
        Try

            Dim objProcess As New Process()
            Dim objProcessInfo As New ProcessStartInfo("CMD.exe", "ipconfig")
            Dim startIndex As Integer

            objProcessInfo.UseShellExecute = False
            objProcessInfo.CreateNoWindow = True
            objProcessInfo.RedirectStandardOutput = True
            objProcessInfo.RedirectStandardInput = True
            objProcessInfo.Verb = "runas"

            objProcess.StartInfo = objProcessInfo

            objProcess.Start()

            objProcess.StandardInput.WriteLine(command)
            objProcess.StandardInput.WriteLine("exit")

            Using sReader As System.IO.StreamReader = objProcess.StandardOutput
                result = sReader.ReadToEnd()
            End Using

            ' CMD closes its output as it ends: it is given a moment to finish, so that Kill does not
            ' fail on a process that has just exited and leave the output unstripped.
            objProcess.WaitForExit(1000)
            If Not objProcess.HasExited Then
                objProcess.Kill()
            End If
            objProcess.Dispose()

            ' The closing prompt line is removed only when it shows the start-up folder followed
            ' by "exit".
            Dim filter As String = Application.StartupPath & ">exit"
            ' The text after the first ">" is the echoed command. For "netsh wlan stop
            ' hostednetwork" (29 characters) with ">" at index i, startIndex is i + 31, the line
            ' feed after the echo, which Trim then removes.
            startIndex = result.IndexOf(">") + command.Length + 2
            result = result.Substring(startIndex).Replace(filter, "").Trim()

        Catch ex As Exception

        End Try

        Return result
    End Function

    Private Sub SetInterface(ByRef hostedStatus As String)
        ' Splitting on CR alone leaves a leading LF on later lines, and the Trim calls below
        ' remove it.
        Dim lines As String() = hostedStatus.Split(vbCr)
        Dim seg As String()
        Dim bSet, bStart As Boolean
        bSet = False
        bStart = False

        ' If the echoed command is still present, the status is not parsed. Start and Stop are
        ' disabled and the icon shows stopped.
        If hostedStatus.Contains("wlan show hostednetwork") Then

            lblStart.Enabled = False
            lblStop.Enabled = False
            cmsStart.Enabled = False
            cmsStop.Enabled = False

            NotifyIcon.Icon = My.Resources.wifidisconnect
            NotifyIcon.Text = "Wifi Hotspot is stopped"
        Else
            ' netsh's reply when not elevated mentions Administrator, in English or Japanese
            ' wording. Only a message is shown, and the controls keep their state.
            If hostedStatus.Contains("Administrator") Or hostedStatus.Contains("管理者") Then
                MsgBox("Run this soft as Administrator!", , Me.Text)
            Else

                seg = Nothing

                Try
                    seg = lines(2).Split(":")
                    bSet = seg(1).Trim = "Allowed" Or seg(1).Trim = "許可"
                    seg = lines(10).Split(":")
                    bSet = bSet And (seg(1).Trim <> "Not available" And seg(1).Trim <> "利用不可")

                    ' bStart is True when the status reads not started, so it marks a stopped
                    ' hotspot.
                    bStart = seg(1).Trim = "Not started" Or seg(1).Trim = "未開始"

                    ' Allowed and running enables Stop only, allowed and stopped enables Start
                    ' only, and not allowed disables both. Each menu item's Checked is the inverse
                    ' of its Enabled, so the current state shows ticked.
                    lblStop.Enabled = Not bStart And bSet
                    cmsStop.Enabled = lblStop.Enabled
                    cmsStop.Checked = Not lblStop.Enabled
                    lblStart.Enabled = Not lblStop.Enabled And bSet
                    cmsStart.Enabled = lblStart.Enabled
                    cmsStart.Checked = Not lblStart.Enabled

                    ' SSID, key, source and Set Allow are locked while the hotspot runs.
                    lblDefault.Enabled = Not lblStop.Enabled
                    lblRefreshNetwork.Enabled = Not lblStop.Enabled
                    txtSsid.Enabled = Not lblStop.Enabled
                    txtKey.Enabled = Not lblStop.Enabled
                    cboNetworkList.Enabled = Not lblStop.Enabled
                    lblSetAllow.Enabled = Not lblStop.Enabled

                    ' Disallow also needs ICS installed, because its handler disables sharing.
                    lblSetDisallow.Enabled = Not lblStop.Enabled And ns.SharingInstalled

                    If Not bStart Then
                        NotifyIcon.Icon = My.Resources.wificonnect
                        NotifyIcon.Text = "Wifi Hotspot is started"
                    Else
                        NotifyIcon.Icon = My.Resources.wifidisconnect
                        NotifyIcon.Text = "Wifi Hotspot is stopped"
                    End If
                Catch ex As Exception
                    MsgBox("SetInterface Error!")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only these three labels change colour and cursor with their Enabled state.
    ''' </summary>
    Private Sub lblSetAllow_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStart.EnabledChanged, lblStop.EnabledChanged, lblSetAllow.EnabledChanged
        Dim lbl As Label = sender
        If lbl.Enabled Then
            lbl.BackColor = System.Drawing.Color.OliveDrab
            lbl.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            lbl.BackColor = System.Drawing.Color.Gray
            lbl.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub chkShowPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPassword.CheckedChanged
        If chkShowPassword.Checked Then
            txtKey.PasswordChar = ControlChars.NullChar
        Else
            txtKey.PasswordChar = "*"c
        End If
    End Sub

    ''' <summary>
    ''' The lowercased menu text becomes the netsh verb, so "Start" runs "netsh wlan start
    ''' hostednetwork".
    ''' </summary>
    Private Sub cmsStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsStop.Click, cmsStart.Click
        Dim output As String = String.Empty
        Dim cms As ToolStripMenuItem = sender
        Dim cmd As String = cms.Text.ToLower

        output = RunCommanLine("netsh wlan " & cmd & " hostednetwork")

        txtOutput.Text = output
        output = RunCommanLine("netsh wlan show hostednetwork")
        txtOutput.Text &= vbCrLf & output

        SetInterface(output)
    End Sub

    Private Sub cmsExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsExit.Click

        ' The show-password choice is saved only here, because closing the window just hides it.
        My.Settings.ShowPass = chkShowPassword.Checked
        My.Settings.Save()
        ' Disposing the icon removes it from the tray before End stops the process.
        NotifyIcon.Dispose()
        End
    End Sub

    Private Sub cmsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAbout.Click
        Dim vers As String = My.Application.Info.Version.ToString
        Dim a As String = "Splash WiFi , HotSpot Point" + vbNewLine + _
                           "Version: " + vers + vbNewLine + _
                           "Copyright © Contoso Inc." + vbNewLine + _
                           " Dr. Alex Example"

        MsgBox(a, MsgBoxStyle.Information, Me.Text)

    End Sub

    Private Sub NotifyIcon_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.BalloonTipClicked

    End Sub

    ''' <summary>
    ''' A left click brings back the window that FormClosing hid.
    ''' </summary>
    Private Sub NotifyIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Show()
            Me.Activate()
            Me.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Set Allow is enabled only when the trimmed SSID is non-empty and the key has at least 8
    ''' characters. Each TextChanged handler checks the other field.
    ''' </summary>
    Private Sub txtSsid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSsid.TextChanged
        If txtSsid.Text.Trim.Length = 0 Then
            txtSsid.BackColor = Color.FromArgb(255, 192, 192)
            txtSsid.Focus()
            lblSetAllow.Enabled = False
        Else
            txtSsid.BackColor = Color.White
            If txtKey.Text.Length >= 8 Then
                lblSetAllow.Enabled = True
            End If
        End If

    End Sub
    Private Sub txtKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey.TextChanged
        If txtKey.Text.Length < 8 Then
            txtKey.BackColor = Color.FromArgb(255, 192, 192)
            lblSetAllow.Enabled = False
        Else
            txtKey.BackColor = Color.White
            If txtSsid.Text.Length > 0 Then
                lblSetAllow.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The 8-character default key meets the minimum, so the TextChanged handlers re-enable Set
    ''' Allow.
    ''' </summary>
    Private Sub lblDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDefault.Click
        txtSsid.Text = "wifi_hotspot"
        txtKey.Text = "12345678"
        chkShowPassword.Checked = False
    End Sub

    Private Sub lblRefreshNetwork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRefreshNetwork.Click

        GetNetworks()
    End Sub

    ''' <summary>
    ''' The hosted network's own virtual miniport is left out of the list of sources. Account must
    ''' then hold at least three comma-separated fields, or s(1) and s(2) throw.
    ''' </summary>
    Private Sub GetNetworks()
        cboNetworkList.Items.Clear()
        For Each conn As NETCONLib.INetConnection In ns.EnumEveryConnection
            Dim props As NETCONLib.INetConnectionProps = ns.NetConnectionProps(conn)

            If Not props.DeviceName.Contains("Microsoft Virtual WiFi Miniport") Then
                cboNetworkList.Items.Add(props.Name)
            End If
        Next

        Dim str As String = My.Settings.Account
        Dim s() As String = str.Split(",")
        txtSsid.Text = s(0)
        txtKey.Text = s(1)
        ' Setting Text to a saved name selects the matching list item when one exists.
        cboNetworkList.Text = s(2)
    End Sub


    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick

    End Sub

    Private Sub txtOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOutput.TextChanged

    End Sub
End Class
