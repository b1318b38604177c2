Public Class frmPassword

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click
        ' Closing returns control to the caller, which then reads PasswordBox.
        Me.Close()
    End Sub

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PasswordBox.Focus()
    End Sub
End Class
