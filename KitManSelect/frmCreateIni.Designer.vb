Imports System

Partial Class frmCreateIni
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
  Friend WithEvents lstDatabase As System.Windows.Forms.ListBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtName As System.Windows.Forms.TextBox
  Friend WithEvents butAdd As System.Windows.Forms.Button
  Friend WithEvents butCancel As System.Windows.Forms.Button
  Friend WithEvents butOkay As System.Windows.Forms.Button
  Friend WithEvents butRemove As System.Windows.Forms.Button
  Friend WithEvents butDeleteFile As System.Windows.Forms.Button
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.lstDatabase = New System.Windows.Forms.ListBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtName = New System.Windows.Forms.TextBox
    Me.butAdd = New System.Windows.Forms.Button
    Me.butCancel = New System.Windows.Forms.Button
    Me.butOkay = New System.Windows.Forms.Button
    Me.butRemove = New System.Windows.Forms.Button
    Me.butDeleteFile = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'lstDatabase
    '
    Me.lstDatabase.Location = New System.Drawing.Point(8, 8)
    Me.lstDatabase.Name = "lstDatabase"
    Me.lstDatabase.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lstDatabase.Size = New System.Drawing.Size(664, 160)
    Me.lstDatabase.Sorted = True
    Me.lstDatabase.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(16, 184)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(76, 16)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Add Database"
    '
    'txtName
    '
    Me.txtName.Location = New System.Drawing.Point(104, 182)
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(568, 20)
    Me.txtName.TabIndex = 2
    Me.txtName.Text = ""
    '
    'butAdd
    '
    Me.butAdd.Location = New System.Drawing.Point(680, 8)
    Me.butAdd.Name = "butAdd"
    Me.butAdd.TabIndex = 3
    Me.butAdd.Text = "Add"
    '
    'butCancel
    '
    Me.butCancel.Location = New System.Drawing.Point(680, 216)
    Me.butCancel.Name = "butCancel"
    Me.butCancel.TabIndex = 4
    Me.butCancel.Text = "Cancel"
    '
    'butOkay
    '
    Me.butOkay.Location = New System.Drawing.Point(680, 184)
    Me.butOkay.Name = "butOkay"
    Me.butOkay.TabIndex = 5
    Me.butOkay.Text = "Okay"
    '
    'butRemove
    '
    Me.butRemove.Location = New System.Drawing.Point(680, 40)
    Me.butRemove.Name = "butRemove"
    Me.butRemove.TabIndex = 6
    Me.butRemove.Text = "Remove"
    '
    'butDeleteFile
    '
    Me.butDeleteFile.Location = New System.Drawing.Point(680, 144)
    Me.butDeleteFile.Name = "butDeleteFile"
    Me.butDeleteFile.TabIndex = 7
    Me.butDeleteFile.Text = "Delete File"
    '
    'frmCreateIni
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(762, 248)
    Me.Controls.Add(Me.butDeleteFile)
    Me.Controls.Add(Me.butRemove)
    Me.Controls.Add(Me.butOkay)
    Me.Controls.Add(Me.butCancel)
    Me.Controls.Add(Me.butAdd)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lstDatabase)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCreateIni"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Database List"
    Me.ResumeLayout(False)

  End Sub

End Class
