<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UI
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
        Me.lblurl = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.txtcBoxConnection = New System.Windows.Forms.ComboBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnRefreshConnection = New System.Windows.Forms.Button()
        Me.lblPassMessage = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.chkBoxShowPass = New System.Windows.Forms.CheckBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblurl
        '
        Me.lblurl.AutoSize = True
        Me.lblurl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblurl.ForeColor = System.Drawing.Color.IndianRed
        Me.lblurl.Location = New System.Drawing.Point(68, 17)
        Me.lblurl.Name = "lblurl"
        Me.lblurl.Size = New System.Drawing.Size(51, 13)
        Me.lblurl.TabIndex = 0
        Me.lblurl.Text = "R.U.T. ID"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(121, 17)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(202, 13)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://wifi-portal.example/"
        '
        'lblDevice
        '
        Me.lblDevice.AutoSize = True
        Me.lblDevice.Location = New System.Drawing.Point(6, 82)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(113, 13)
        Me.lblDevice.TabIndex = 3
        Me.lblDevice.Text = "Available Connections"
        '
        'txtcBoxConnection
        '
        Me.txtcBoxConnection.FormattingEnabled = True
        Me.txtcBoxConnection.Location = New System.Drawing.Point(9, 98)
        Me.txtcBoxConnection.Name = "txtcBoxConnection"
        Me.txtcBoxConnection.Size = New System.Drawing.Size(280, 21)
        Me.txtcBoxConnection.TabIndex = 4
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(12, 136)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(63, 13)
        Me.lblUser.TabIndex = 5
        Me.lblUser.Text = "User Name"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(12, 152)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(159, 20)
        Me.txtUser.TabIndex = 6
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(12, 195)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(12, 211)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.txtPassword.Size = New System.Drawing.Size(159, 20)
        Me.txtPassword.TabIndex = 8
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(216, 150)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 48)
        Me.btnConnect.TabIndex = 9
        Me.btnConnect.Tag = ""
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnRefreshConnection
        '
        Me.btnRefreshConnection.Location = New System.Drawing.Point(297, 96)
        Me.btnRefreshConnection.Name = "btnRefreshConnection"
        Me.btnRefreshConnection.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshConnection.TabIndex = 10
        Me.btnRefreshConnection.Text = "Refresh"
        Me.btnRefreshConnection.UseVisualStyleBackColor = True
        '
        'lblPassMessage
        '
        Me.lblPassMessage.AutoSize = True
        Me.lblPassMessage.Location = New System.Drawing.Point(6, 234)
        Me.lblPassMessage.Name = "lblPassMessage"
        Me.lblPassMessage.Size = New System.Drawing.Size(88, 13)
        Me.lblPassMessage.TabIndex = 11
        Me.lblPassMessage.TabStop = True
        Me.lblPassMessage.Text = "Password Change"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(6, 52)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(257, 13)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "(Not using a valid registration number or password)"
        '
        'chkBoxShowPass
        '
        Me.chkBoxShowPass.AutoSize = True
        Me.chkBoxShowPass.Location = New System.Drawing.Point(177, 212)
        Me.chkBoxShowPass.Name = "chkBoxShowPass"
        Me.chkBoxShowPass.Size = New System.Drawing.Size(95, 17)
        Me.chkBoxShowPass.TabIndex = 13
        Me.chkBoxShowPass.Text = "Show Password"
        Me.chkBoxShowPass.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(9, 37)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(263, 13)
        Me.lblMessage.TabIndex = 14
        Me.lblMessage.Text = "Please report problems with using this applet"
        '
        'UI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 264)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.chkBoxShowPass)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.lblPassMessage)
        Me.Controls.Add(Me.btnRefreshConnection)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.txtcBoxConnection)
        Me.Controls.Add(Me.lblDevice)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblurl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "UI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Splash WiFi Connection Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblurl As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDevice As System.Windows.Forms.Label
    Friend WithEvents txtcBoxConnection As System.Windows.Forms.ComboBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnRefreshConnection As System.Windows.Forms.Button
    Friend WithEvents lblPassMessage As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents chkBoxShowPass As System.Windows.Forms.CheckBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label

End Class
