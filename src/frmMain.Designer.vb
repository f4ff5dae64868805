<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSetAllow = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.chkShowPassword = New System.Windows.Forms.CheckBox()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmsAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmsAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtSsid = New System.Windows.Forms.TextBox()
        Me.lblDefault = New System.Windows.Forms.Label()
        Me.cboNetworkList = New System.Windows.Forms.ComboBox()
        Me.lblRefreshNetwork = New System.Windows.Forms.Label()
        Me.lblSetDisallow = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmsAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "SSID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password"
        '
        'lblSetAllow
        '
        Me.lblSetAllow.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetAllow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetAllow.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetAllow.ForeColor = System.Drawing.Color.Red
        Me.lblSetAllow.Location = New System.Drawing.Point(20, 142)
        Me.lblSetAllow.Name = "lblSetAllow"
        Me.lblSetAllow.Size = New System.Drawing.Size(74, 35)
        Me.lblSetAllow.TabIndex = 1
        Me.lblSetAllow.Text = "Save"
        Me.lblSetAllow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStart
        '
        Me.lblStart.BackColor = System.Drawing.Color.Green
        Me.lblStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStart.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStart.ForeColor = System.Drawing.Color.White
        Me.lblStart.Location = New System.Drawing.Point(19, 192)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(100, 42)
        Me.lblStart.TabIndex = 1
        Me.lblStart.Text = "Start"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStop
        '
        Me.lblStop.BackColor = System.Drawing.Color.Red
        Me.lblStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStop.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStop.ForeColor = System.Drawing.Color.White
        Me.lblStop.Location = New System.Drawing.Point(216, 192)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(95, 42)
        Me.lblStop.TabIndex = 1
        Me.lblStop.Text = "Stop"
        Me.lblStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(88, 50)
        Me.txtKey.MaxLength = 50
        Me.txtKey.Name = "txtKey"
        Me.txtKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtKey.Size = New System.Drawing.Size(145, 20)
        Me.txtKey.TabIndex = 1
        Me.txtKey.Text = "12345678"
        '
        'txtOutput
        '
        Me.txtOutput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtOutput.Location = New System.Drawing.Point(0, 248)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutput.Size = New System.Drawing.Size(336, 199)
        Me.txtOutput.TabIndex = 3
        Me.txtOutput.TabStop = False
        Me.txtOutput.Text = resources.GetString("txtOutput.Text")
        '
        'chkShowPassword
        '
        Me.chkShowPassword.AutoSize = True
        Me.chkShowPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowPassword.Location = New System.Drawing.Point(241, 53)
        Me.chkShowPassword.Name = "chkShowPassword"
        Me.chkShowPassword.Size = New System.Drawing.Size(52, 17)
        Me.chkShowPassword.TabIndex = 2
        Me.chkShowPassword.Text = "Show"
        Me.chkShowPassword.UseVisualStyleBackColor = True
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.cmsAction
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "Splash WiFi Started"
        Me.NotifyIcon.Visible = True
        '
        'cmsAction
        '
        Me.cmsAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsStart, Me.cmsStop, Me.ToolStripSeparator2, Me.cmsAbout, Me.cmsExit, Me.ToolStripSeparator1})
        Me.cmsAction.Name = "cmsAction"
        Me.cmsAction.Size = New System.Drawing.Size(108, 104)
        '
        'cmsStart
        '
        Me.cmsStart.Name = "cmsStart"
        Me.cmsStart.Size = New System.Drawing.Size(107, 22)
        Me.cmsStart.Text = "Start"
        '
        'cmsStop
        '
        Me.cmsStop.Name = "cmsStop"
        Me.cmsStop.Size = New System.Drawing.Size(107, 22)
        Me.cmsStop.Text = "Stop"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(104, 6)
        '
        'cmsAbout
        '
        Me.cmsAbout.Name = "cmsAbout"
        Me.cmsAbout.Size = New System.Drawing.Size(107, 22)
        Me.cmsAbout.Text = "About"
        '
        'cmsExit
        '
        Me.cmsExit.Name = "cmsExit"
        Me.cmsExit.Size = New System.Drawing.Size(107, 22)
        Me.cmsExit.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(104, 6)
        '
        'txtSsid
        '
        Me.txtSsid.Location = New System.Drawing.Point(88, 21)
        Me.txtSsid.MaxLength = 50
        Me.txtSsid.Name = "txtSsid"
        Me.txtSsid.Size = New System.Drawing.Size(145, 20)
        Me.txtSsid.TabIndex = 0
        Me.txtSsid.Text = "splash_wifi"
        '
        'lblDefault
        '
        Me.lblDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDefault.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefault.Location = New System.Drawing.Point(238, 21)
        Me.lblDefault.Name = "lblDefault"
        Me.lblDefault.Size = New System.Drawing.Size(49, 21)
        Me.lblDefault.TabIndex = 1
        Me.lblDefault.Text = "Default"
        Me.lblDefault.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboNetworkList
        '
        Me.cboNetworkList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNetworkList.FormattingEnabled = True
        Me.cboNetworkList.Location = New System.Drawing.Point(88, 85)
        Me.cboNetworkList.Name = "cboNetworkList"
        Me.cboNetworkList.Size = New System.Drawing.Size(168, 21)
        Me.cboNetworkList.TabIndex = 4
        '
        'lblRefreshNetwork
        '
        Me.lblRefreshNetwork.AutoSize = True
        Me.lblRefreshNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRefreshNetwork.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefreshNetwork.ForeColor = System.Drawing.Color.Red
        Me.lblRefreshNetwork.Location = New System.Drawing.Point(259, 90)
        Me.lblRefreshNetwork.Name = "lblRefreshNetwork"
        Me.lblRefreshNetwork.Size = New System.Drawing.Size(52, 16)
        Me.lblRefreshNetwork.TabIndex = 1
        Me.lblRefreshNetwork.Text = "Reload"
        Me.lblRefreshNetwork.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetDisallow
        '
        Me.lblSetDisallow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSetDisallow.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetDisallow.ForeColor = System.Drawing.Color.Red
        Me.lblSetDisallow.Location = New System.Drawing.Point(249, 149)
        Me.lblSetDisallow.Name = "lblSetDisallow"
        Me.lblSetDisallow.Size = New System.Drawing.Size(62, 21)
        Me.lblSetDisallow.TabIndex = 1
        Me.lblSetDisallow.Text = "Delete"
        Me.lblSetDisallow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Source"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 447)
        Me.Controls.Add(Me.cboNetworkList)
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.lblStart)
        Me.Controls.Add(Me.lblRefreshNetwork)
        Me.Controls.Add(Me.lblSetDisallow)
        Me.Controls.Add(Me.lblDefault)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSetAllow)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.txtSsid)
        Me.Controls.Add(Me.chkShowPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Splash WiFi"
        Me.cmsAction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSetAllow As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblStop As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents chkShowPassword As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmsAction As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSsid As System.Windows.Forms.TextBox
    Friend WithEvents lblDefault As System.Windows.Forms.Label
    Friend WithEvents cboNetworkList As System.Windows.Forms.ComboBox
    Friend WithEvents lblRefreshNetwork As System.Windows.Forms.Label
    Friend WithEvents lblSetDisallow As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
