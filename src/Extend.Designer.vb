Partial Class Extend
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainButton As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'MainButton
        '
        Me.MainButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MainButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainButton.Location = New System.Drawing.Point(56, 32)
        Me.MainButton.Name = "btnInstall"
        Me.MainButton.Size = New System.Drawing.Size(184, 40)
        Me.MainButton.TabIndex = 0
        Me.MainButton.Text = "入力"
        '
        'Extend
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 102)
        Me.Controls.Add(Me.MainButton)
        Me.Name = "Extend"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extend"
        Me.ResumeLayout(False)

    End Sub

End Class
