<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeUser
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdChangeUser = New System.Windows.Forms.Button
        Me.txtPass = New BraleNor.BraleNor
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password"
        '
        'CmdChangeUser
        '
        Me.CmdChangeUser.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdChangeUser.ForeColor = System.Drawing.Color.Purple
        Me.CmdChangeUser.Location = New System.Drawing.Point(290, 14)
        Me.CmdChangeUser.Name = "CmdChangeUser"
        Me.CmdChangeUser.Size = New System.Drawing.Size(117, 40)
        Me.CmdChangeUser.TabIndex = 2
        Me.CmdChangeUser.Text = "Change User"
        Me.CmdChangeUser.UseVisualStyleBackColor = True
        '
        'txtPass
        '
        Me.txtPass.BackColor = System.Drawing.Color.LightCyan
        Me.txtPass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPass.CustomCharacterString = Nothing
        Me.txtPass.ErrorMessage = Nothing
        Me.txtPass.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtPass.Location = New System.Drawing.Point(123, 24)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.RegularExpression = ""
        Me.txtPass.Size = New System.Drawing.Size(150, 23)
        Me.txtPass.TabIndex = 0
        '
        'frmChangeUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 75)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.CmdChangeUser)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmChangeUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change User"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdChangeUser As System.Windows.Forms.Button
    Friend WithEvents txtPass As BraleNor.BraleNor
End Class
