Imports System

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cboDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOkay As System.Windows.Forms.Button
    Friend WithEvents picClientLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picConfig As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.picClientLogo = New System.Windows.Forms.PictureBox
        Me.cboDatabase = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOkay = New System.Windows.Forms.Button
        Me.picConfig = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'picClientLogo
        '
        Me.picClientLogo.Image = CType(resources.GetObject("picClientLogo.Image"), System.Drawing.Image)
        Me.picClientLogo.Location = New System.Drawing.Point(8, 8)
        Me.picClientLogo.Name = "picClientLogo"
        Me.picClientLogo.Size = New System.Drawing.Size(128, 120)
        Me.picClientLogo.TabIndex = 0
        Me.picClientLogo.TabStop = False
        '
        'cboDatabase
        '
        Me.cboDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatabase.Location = New System.Drawing.Point(144, 32)
        Me.cboDatabase.Name = "cboDatabase"
        Me.cboDatabase.Size = New System.Drawing.Size(272, 21)
        Me.cboDatabase.Sorted = True
        Me.cboDatabase.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(144, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Database for connection:"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(336, 96)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 3
        Me.butCancel.Text = "Cancel"
        '
        'butOkay
        '
        Me.butOkay.Location = New System.Drawing.Point(248, 96)
        Me.butOkay.Name = "butOkay"
        Me.butOkay.TabIndex = 4
        Me.butOkay.Text = "Okay"
        '
        'picConfig
        '
        Me.picConfig.Image = CType(resources.GetObject("picConfig.Image"), System.Drawing.Image)
        Me.picConfig.Location = New System.Drawing.Point(144, 56)
        Me.picConfig.Name = "picConfig"
        Me.picConfig.Size = New System.Drawing.Size(32, 32)
        Me.picConfig.TabIndex = 5
        Me.picConfig.TabStop = False
        Me.picConfig.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(418, 128)
        Me.Controls.Add(Me.picConfig)
        Me.Controls.Add(Me.butOkay)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboDatabase)
        Me.Controls.Add(Me.picClientLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "KitMan"
        Me.ResumeLayout(False)

    End Sub

End Class
