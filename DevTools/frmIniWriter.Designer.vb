<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIniWriter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIniFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnWriteFolder As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIniFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents lstContents As System.Windows.Forms.ListBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtContent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOkay As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents btnGetFile As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIniFileName = New System.Windows.Forms.TextBox()
        Me.btnWriteFolder = New System.Windows.Forms.Button()
        Me.txtIniFileLocation = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstContents = New System.Windows.Forms.ListBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtContent = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOkay = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.btnGetFile = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ini File Name:"
        '
        'txtIniFileName
        '
        Me.txtIniFileName.Location = New System.Drawing.Point(104, 16)
        Me.txtIniFileName.Name = "txtIniFileName"
        Me.txtIniFileName.Size = New System.Drawing.Size(336, 20)
        Me.txtIniFileName.TabIndex = 0
        Me.txtIniFileName.Text = ""
        '
        'btnWriteFolder
        '
        Me.btnWriteFolder.Location = New System.Drawing.Point(440, 48)
        Me.btnWriteFolder.Name = "btnWriteFolder"
        Me.btnWriteFolder.Size = New System.Drawing.Size(32, 23)
        Me.btnWriteFolder.TabIndex = 0
        Me.btnWriteFolder.Text = "..."
        '
        'txtIniFileLocation
        '
        Me.txtIniFileLocation.BackColor = System.Drawing.Color.White
        Me.txtIniFileLocation.Location = New System.Drawing.Point(104, 48)
        Me.txtIniFileLocation.Name = "txtIniFileLocation"
        Me.txtIniFileLocation.ReadOnly = True
        Me.txtIniFileLocation.Size = New System.Drawing.Size(336, 20)
        Me.txtIniFileLocation.TabIndex = 1
        Me.txtIniFileLocation.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ini File Location"
        '
        'lstContents
        '
        Me.lstContents.Location = New System.Drawing.Point(104, 80)
        Me.lstContents.Name = "lstContents"
        Me.lstContents.Size = New System.Drawing.Size(336, 186)
        Me.lstContents.TabIndex = 4
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(448, 240)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete File"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(448, 104)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(72, 23)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(448, 80)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 23)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Add"
        '
        'txtContent
        '
        Me.txtContent.BackColor = System.Drawing.Color.White
        Me.txtContent.Location = New System.Drawing.Point(104, 286)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Size = New System.Drawing.Size(336, 20)
        Me.txtContent.TabIndex = 8
        Me.txtContent.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "New Content"
        '
        'btnOkay
        '
        Me.btnOkay.Location = New System.Drawing.Point(448, 272)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(72, 23)
        Me.btnOkay.TabIndex = 11
        Me.btnOkay.Text = "Okay"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(448, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Location = New System.Drawing.Point(448, 152)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(72, 23)
        Me.btnEncrypt.TabIndex = 12
        Me.btnEncrypt.Text = "Encrypt"
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Location = New System.Drawing.Point(448, 176)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(72, 23)
        Me.btnDecrypt.TabIndex = 13
        Me.btnDecrypt.Text = "Decrypt"
        '
        'btnGetFile
        '
        Me.btnGetFile.Location = New System.Drawing.Point(440, 16)
        Me.btnGetFile.Name = "btnGetFile"
        Me.btnGetFile.Size = New System.Drawing.Size(32, 23)
        Me.btnGetFile.TabIndex = 14
        Me.btnGetFile.Text = "..."
        '
        'frmIniWriter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(530, 328)
        Me.Controls.Add(Me.btnGetFile)
        Me.Controls.Add(Me.btnDecrypt)
        Me.Controls.Add(Me.btnEncrypt)
        Me.Controls.Add(Me.btnOkay)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lstContents)
        Me.Controls.Add(Me.txtIniFileLocation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnWriteFolder)
        Me.Controls.Add(Me.txtIniFileName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIniWriter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ini Writer"
        Me.ResumeLayout(False)

    End Sub

End Class
