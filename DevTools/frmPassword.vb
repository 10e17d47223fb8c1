' Password prompt that returns its result in the shared ReturnedPassword: Load clears it and
' focuses the text box, OK stores the typed text and closes, and Cancel closes and leaves it
' empty.
Partial Public Class frmPassword

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        ReturnedPassword = txtPassword.Text
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReturnedPassword = ""
        txtPassword.Focus()
    End Sub
End Class
