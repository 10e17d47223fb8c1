Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents butOkay As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butKitManAppDir As System.Windows.Forms.Button
    Friend WithEvents txtKitManAppDir As System.Windows.Forms.TextBox
    Friend WithEvents butKitManSelectIniDir As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents checkShowAdminLogon As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents checkProtectConfig As System.Windows.Forms.CheckBox
    Friend WithEvents labelProtectConfigPassword As System.Windows.Forms.Label
    Friend WithEvents txtProtectConfigPassword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents checkAutoLogon As System.Windows.Forms.CheckBox
    Friend WithEvents txtAutoLogonUser As System.Windows.Forms.TextBox
    Friend WithEvents labelAutoLogonPassword As System.Windows.Forms.Label
    Friend WithEvents txtAutoLogonPassword As System.Windows.Forms.TextBox
    Friend WithEvents labelAutoLogonUser As System.Windows.Forms.Label
    Friend WithEvents txtKitManSelectDBListDir As System.Windows.Forms.TextBox
    Friend WithEvents checkProtectDBList As System.Windows.Forms.CheckBox
    Friend WithEvents labelProtectDBListPassword As System.Windows.Forms.Label
    Friend WithEvents txtProtectDBListPassword As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.butOkay = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtKitManAppDir = New System.Windows.Forms.TextBox
        Me.butKitManAppDir = New System.Windows.Forms.Button
        Me.butKitManSelectIniDir = New System.Windows.Forms.Button
        Me.txtKitManSelectDBListDir = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.checkShowAdminLogon = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.checkAutoLogon = New System.Windows.Forms.CheckBox
        Me.labelAutoLogonUser = New System.Windows.Forms.Label
        Me.txtAutoLogonUser = New System.Windows.Forms.TextBox
        Me.txtAutoLogonPassword = New System.Windows.Forms.TextBox
        Me.labelAutoLogonPassword = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.checkProtectDBList = New System.Windows.Forms.CheckBox
        Me.labelProtectDBListPassword = New System.Windows.Forms.Label
        Me.txtProtectDBListPassword = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.checkProtectConfig = New System.Windows.Forms.CheckBox
        Me.labelProtectConfigPassword = New System.Windows.Forms.Label
        Me.txtProtectConfigPassword = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'butOkay
        '
        Me.butOkay.Location = New System.Drawing.Point(504, 320)
        Me.butOkay.Name = "butOkay"
        Me.butOkay.TabIndex = 7
        Me.butOkay.Text = "Okay"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(504, 352)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 6
        Me.butCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "KitMan Application Directory"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "KitMan DB List File Directory"
        '
        'txtKitManAppDir
        '
        Me.txtKitManAppDir.Location = New System.Drawing.Point(160, 22)
        Me.txtKitManAppDir.Name = "txtKitManAppDir"
        Me.txtKitManAppDir.Size = New System.Drawing.Size(376, 20)
        Me.txtKitManAppDir.TabIndex = 10
        Me.txtKitManAppDir.Text = ""
        '
        'butKitManAppDir
        '
        Me.butKitManAppDir.Location = New System.Drawing.Point(536, 21)
        Me.butKitManAppDir.Name = "butKitManAppDir"
        Me.butKitManAppDir.Size = New System.Drawing.Size(24, 23)
        Me.butKitManAppDir.TabIndex = 11
        Me.butKitManAppDir.Text = "..."
        '
        'butKitManSelectIniDir
        '
        Me.butKitManSelectIniDir.Location = New System.Drawing.Point(536, 45)
        Me.butKitManSelectIniDir.Name = "butKitManSelectIniDir"
        Me.butKitManSelectIniDir.Size = New System.Drawing.Size(24, 23)
        Me.butKitManSelectIniDir.TabIndex = 13
        Me.butKitManSelectIniDir.Text = "..."
        '
        'txtKitManSelectDBListDir
        '
        Me.txtKitManSelectDBListDir.Location = New System.Drawing.Point(160, 46)
        Me.txtKitManSelectDBListDir.Name = "txtKitManSelectDBListDir"
        Me.txtKitManSelectDBListDir.Size = New System.Drawing.Size(376, 20)
        Me.txtKitManSelectDBListDir.TabIndex = 12
        Me.txtKitManSelectDBListDir.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtKitManAppDir)
        Me.GroupBox1.Controls.Add(Me.butKitManAppDir)
        Me.GroupBox1.Controls.Add(Me.butKitManSelectIniDir)
        Me.GroupBox1.Controls.Add(Me.txtKitManSelectDBListDir)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(568, 80)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Application Directories"
        '
        'checkShowAdminLogon
        '
        Me.checkShowAdminLogon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkShowAdminLogon.Location = New System.Drawing.Point(16, 24)
        Me.checkShowAdminLogon.Name = "checkShowAdminLogon"
        Me.checkShowAdminLogon.Size = New System.Drawing.Size(144, 24)
        Me.checkShowAdminLogon.TabIndex = 16
        Me.checkShowAdminLogon.Text = "Show Admin Logon"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.checkAutoLogon)
        Me.GroupBox2.Controls.Add(Me.labelAutoLogonUser)
        Me.GroupBox2.Controls.Add(Me.txtAutoLogonUser)
        Me.GroupBox2.Controls.Add(Me.txtAutoLogonPassword)
        Me.GroupBox2.Controls.Add(Me.labelAutoLogonPassword)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(568, 80)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Auto Logon"
        '
        'checkAutoLogon
        '
        Me.checkAutoLogon.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkAutoLogon.Location = New System.Drawing.Point(16, 28)
        Me.checkAutoLogon.Name = "checkAutoLogon"
        Me.checkAutoLogon.Size = New System.Drawing.Size(144, 24)
        Me.checkAutoLogon.TabIndex = 17
        Me.checkAutoLogon.Text = "Auto Logon"
        '
        'labelAutoLogonUser
        '
        Me.labelAutoLogonUser.Location = New System.Drawing.Point(176, 24)
        Me.labelAutoLogonUser.Name = "labelAutoLogonUser"
        Me.labelAutoLogonUser.Size = New System.Drawing.Size(168, 16)
        Me.labelAutoLogonUser.TabIndex = 8
        Me.labelAutoLogonUser.Text = "Auto Logon User Name"
        '
        'txtAutoLogonUser
        '
        Me.txtAutoLogonUser.Location = New System.Drawing.Point(352, 22)
        Me.txtAutoLogonUser.Name = "txtAutoLogonUser"
        Me.txtAutoLogonUser.Size = New System.Drawing.Size(208, 20)
        Me.txtAutoLogonUser.TabIndex = 10
        Me.txtAutoLogonUser.Text = ""
        '
        'txtAutoLogonPassword
        '
        Me.txtAutoLogonPassword.Location = New System.Drawing.Point(352, 46)
        Me.txtAutoLogonPassword.Name = "txtAutoLogonPassword"
        Me.txtAutoLogonPassword.Size = New System.Drawing.Size(208, 20)
        Me.txtAutoLogonPassword.TabIndex = 12
        Me.txtAutoLogonPassword.Text = ""
        '
        'labelAutoLogonPassword
        '
        Me.labelAutoLogonPassword.Location = New System.Drawing.Point(176, 48)
        Me.labelAutoLogonPassword.Name = "labelAutoLogonPassword"
        Me.labelAutoLogonPassword.Size = New System.Drawing.Size(168, 16)
        Me.labelAutoLogonPassword.TabIndex = 9
        Me.labelAutoLogonPassword.Text = "Auto Logon Password"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.checkProtectDBList)
        Me.GroupBox3.Controls.Add(Me.labelProtectDBListPassword)
        Me.GroupBox3.Controls.Add(Me.txtProtectDBListPassword)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(568, 56)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Protect Database List"
        '
        'checkProtectDBList
        '
        Me.checkProtectDBList.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkProtectDBList.Location = New System.Drawing.Point(16, 20)
        Me.checkProtectDBList.Name = "checkProtectDBList"
        Me.checkProtectDBList.Size = New System.Drawing.Size(144, 24)
        Me.checkProtectDBList.TabIndex = 17
        Me.checkProtectDBList.Text = "Protect Database List"
        '
        'labelProtectDBListPassword
        '
        Me.labelProtectDBListPassword.Location = New System.Drawing.Point(176, 24)
        Me.labelProtectDBListPassword.Name = "labelProtectDBListPassword"
        Me.labelProtectDBListPassword.Size = New System.Drawing.Size(168, 16)
        Me.labelProtectDBListPassword.TabIndex = 8
        Me.labelProtectDBListPassword.Text = "Protect Database List Password"
        '
        'txtProtectDBListPassword
        '
        Me.txtProtectDBListPassword.Location = New System.Drawing.Point(352, 22)
        Me.txtProtectDBListPassword.Name = "txtProtectDBListPassword"
        Me.txtProtectDBListPassword.Size = New System.Drawing.Size(208, 20)
        Me.txtProtectDBListPassword.TabIndex = 10
        Me.txtProtectDBListPassword.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.checkProtectConfig)
        Me.GroupBox4.Controls.Add(Me.labelProtectConfigPassword)
        Me.GroupBox4.Controls.Add(Me.txtProtectConfigPassword)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(568, 56)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Protect Config"
        '
        'checkProtectConfig
        '
        Me.checkProtectConfig.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkProtectConfig.Location = New System.Drawing.Point(16, 20)
        Me.checkProtectConfig.Name = "checkProtectConfig"
        Me.checkProtectConfig.Size = New System.Drawing.Size(144, 24)
        Me.checkProtectConfig.TabIndex = 17
        Me.checkProtectConfig.Text = "Protect Config"
        '
        'labelProtectConfigPassword
        '
        Me.labelProtectConfigPassword.Location = New System.Drawing.Point(176, 24)
        Me.labelProtectConfigPassword.Name = "labelProtectConfigPassword"
        Me.labelProtectConfigPassword.Size = New System.Drawing.Size(168, 16)
        Me.labelProtectConfigPassword.TabIndex = 8
        Me.labelProtectConfigPassword.Text = "Protect Config Password"
        '
        'txtProtectConfigPassword
        '
        Me.txtProtectConfigPassword.Location = New System.Drawing.Point(352, 22)
        Me.txtProtectConfigPassword.Name = "txtProtectConfigPassword"
        Me.txtProtectConfigPassword.Size = New System.Drawing.Size(208, 20)
        Me.txtProtectConfigPassword.TabIndex = 10
        Me.txtProtectConfigPassword.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.checkShowAdminLogon)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 304)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 72)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Options"
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(586, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butOkay)
        Me.Controls.Add(Me.butCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
