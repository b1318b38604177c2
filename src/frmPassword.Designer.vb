Partial Class frmPassword
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox

    'このメソッドはデザイナで必要です。 
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SubmitButton = New System.Windows.Forms.Button
        Me.PasswordBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'SubmitButton
        '
        Me.SubmitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubmitButton.Location = New System.Drawing.Point(96, 88)
        Me.SubmitButton.Name = "btnOK"
        Me.SubmitButton.Size = New System.Drawing.Size(96, 32)
        Me.SubmitButton.TabIndex = 2
        Me.SubmitButton.Text = "OK"
        '
        'PasswordBox
        '
        Me.PasswordBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordBox.Location = New System.Drawing.Point(56, 40)
        Me.PasswordBox.Name = "txtPassword"
        Me.PasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordBox.Size = New System.Drawing.Size(176, 26)
        Me.PasswordBox.TabIndex = 1
        Me.PasswordBox.Text = ""
        Me.PasswordBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmPassword
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 142)
        Me.Controls.Add(Me.PasswordBox)
        Me.Controls.Add(Me.SubmitButton)
        Me.Name = "frmPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter Password:"
        Me.ResumeLayout(False)

    End Sub

End Class
