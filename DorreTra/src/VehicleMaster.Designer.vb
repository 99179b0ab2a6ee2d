<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleMaster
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSequence = New BraleNor.BraleNor
        Me.Label11 = New System.Windows.Forms.Label
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.txtSun = New BraleNor.BraleNor
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtSat = New BraleNor.BraleNor
        Me.txtFri = New BraleNor.BraleNor
        Me.txtThu = New BraleNor.BraleNor
        Me.txtWed = New BraleNor.BraleNor
        Me.txtTue = New BraleNor.BraleNor
        Me.txtMon = New BraleNor.BraleNor
        Me.txtStatus = New BraleNor.BraleNor
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtname = New BraleNor.BraleNor
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Crimson
        Me.Label1.Location = New System.Drawing.Point(118, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vehicle Master"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txtSequence)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.CmdCancel)
        Me.GroupBox1.Controls.Add(Me.txtSun)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.txtSat)
        Me.GroupBox1.Controls.Add(Me.txtFri)
        Me.GroupBox1.Controls.Add(Me.txtThu)
        Me.GroupBox1.Controls.Add(Me.txtWed)
        Me.GroupBox1.Controls.Add(Me.txtTue)
        Me.GroupBox1.Controls.Add(Me.txtMon)
        Me.GroupBox1.Controls.Add(Me.txtStatus)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 335)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details"
        '
        'txtSequence
        '
        Me.txtSequence.AutoSkip = False
        Me.txtSequence.BackColor = System.Drawing.Color.LightCyan
        Me.txtSequence.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSequence.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtSequence.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtSequence.CustomCharacterString = Nothing
        Me.txtSequence.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtSequence.ErrorMessage = Nothing
        Me.txtSequence.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSequence.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtSequence.Location = New System.Drawing.Point(127, 104)
        Me.txtSequence.MaxLength = 2
        Me.txtSequence.Name = "txtSequence"
        Me.txtSequence.RegularExpression = ""
        Me.txtSequence.Size = New System.Drawing.Size(30, 26)
        Me.txtSequence.TabIndex = 7
        Me.txtSequence.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 18)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Sequence No:"
        '
        'CmdCancel
        '
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmdCancel.Location = New System.Drawing.Point(212, 295)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(105, 28)
        Me.CmdCancel.TabIndex = 23
        Me.CmdCancel.Text = "&Exit"
        Me.CmdCancel.UseVisualStyleBackColor = True
        '
        'txtSun
        '
        Me.txtSun.AutoSkip = False
        Me.txtSun.BackColor = System.Drawing.Color.LightCyan
        Me.txtSun.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSun.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtSun.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtSun.CustomCharacterString = Nothing
        Me.txtSun.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtSun.ErrorMessage = Nothing
        Me.txtSun.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSun.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtSun.Location = New System.Drawing.Point(350, 256)
        Me.txtSun.MaxLength = 3
        Me.txtSun.Name = "txtSun"
        Me.txtSun.RegularExpression = ""
        Me.txtSun.Size = New System.Drawing.Size(60, 26)
        Me.txtSun.TabIndex = 21
        Me.txtSun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSave.Location = New System.Drawing.Point(92, 295)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(105, 28)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'txtSat
        '
        Me.txtSat.AutoSkip = False
        Me.txtSat.BackColor = System.Drawing.Color.LightCyan
        Me.txtSat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSat.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtSat.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtSat.CustomCharacterString = Nothing
        Me.txtSat.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtSat.ErrorMessage = Nothing
        Me.txtSat.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSat.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtSat.Location = New System.Drawing.Point(350, 224)
        Me.txtSat.MaxLength = 3
        Me.txtSat.Name = "txtSat"
        Me.txtSat.RegularExpression = ""
        Me.txtSat.Size = New System.Drawing.Size(60, 26)
        Me.txtSat.TabIndex = 19
        Me.txtSat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFri
        '
        Me.txtFri.AutoSkip = False
        Me.txtFri.BackColor = System.Drawing.Color.LightCyan
        Me.txtFri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFri.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtFri.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtFri.CustomCharacterString = Nothing
        Me.txtFri.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtFri.ErrorMessage = Nothing
        Me.txtFri.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFri.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtFri.Location = New System.Drawing.Point(350, 192)
        Me.txtFri.MaxLength = 3
        Me.txtFri.Name = "txtFri"
        Me.txtFri.RegularExpression = ""
        Me.txtFri.Size = New System.Drawing.Size(60, 26)
        Me.txtFri.TabIndex = 17
        Me.txtFri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThu
        '
        Me.txtThu.AutoSkip = False
        Me.txtThu.BackColor = System.Drawing.Color.LightCyan
        Me.txtThu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtThu.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtThu.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtThu.CustomCharacterString = Nothing
        Me.txtThu.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtThu.ErrorMessage = Nothing
        Me.txtThu.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThu.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtThu.Location = New System.Drawing.Point(350, 159)
        Me.txtThu.MaxLength = 3
        Me.txtThu.Name = "txtThu"
        Me.txtThu.RegularExpression = ""
        Me.txtThu.Size = New System.Drawing.Size(60, 26)
        Me.txtThu.TabIndex = 15
        Me.txtThu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWed
        '
        Me.txtWed.AutoSkip = False
        Me.txtWed.BackColor = System.Drawing.Color.LightCyan
        Me.txtWed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWed.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtWed.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtWed.CustomCharacterString = Nothing
        Me.txtWed.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtWed.ErrorMessage = Nothing
        Me.txtWed.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWed.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtWed.Location = New System.Drawing.Point(350, 127)
        Me.txtWed.MaxLength = 3
        Me.txtWed.Name = "txtWed"
        Me.txtWed.RegularExpression = ""
        Me.txtWed.Size = New System.Drawing.Size(60, 26)
        Me.txtWed.TabIndex = 13
        Me.txtWed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTue
        '
        Me.txtTue.AutoSkip = False
        Me.txtTue.BackColor = System.Drawing.Color.LightCyan
        Me.txtTue.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTue.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtTue.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtTue.CustomCharacterString = Nothing
        Me.txtTue.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtTue.ErrorMessage = Nothing
        Me.txtTue.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTue.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtTue.Location = New System.Drawing.Point(350, 95)
        Me.txtTue.MaxLength = 3
        Me.txtTue.Name = "txtTue"
        Me.txtTue.RegularExpression = ""
        Me.txtTue.Size = New System.Drawing.Size(60, 26)
        Me.txtTue.TabIndex = 11
        Me.txtTue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMon
        '
        Me.txtMon.AutoSkip = False
        Me.txtMon.BackColor = System.Drawing.Color.LightCyan
        Me.txtMon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMon.CheckKey = BraleNor.BraleNor._CheckKey.No
        Me.txtMon.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtMon.CustomCharacterString = Nothing
        Me.txtMon.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtMon.ErrorMessage = Nothing
        Me.txtMon.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMon.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtMon.Location = New System.Drawing.Point(350, 63)
        Me.txtMon.MaxLength = 3
        Me.txtMon.Name = "txtMon"
        Me.txtMon.RegularExpression = ""
        Me.txtMon.Size = New System.Drawing.Size(60, 26)
        Me.txtMon.TabIndex = 9
        Me.txtMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStatus
        '
        Me.txtStatus.AutoSkip = False
        Me.txtStatus.BackColor = System.Drawing.Color.LightCyan
        Me.txtStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStatus.CustomCharacterString = Nothing
        Me.txtStatus.ErrorMessage = Nothing
        Me.txtStatus.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtStatus.Location = New System.Drawing.Point(127, 69)
        Me.txtStatus.MaxLength = 5
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.RegularExpression = ""
        Me.txtStatus.Size = New System.Drawing.Size(108, 26)
        Me.txtStatus.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(294, 258)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 18)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Sun :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(297, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Sat :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(304, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 18)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Fri :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(295, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 18)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Thu :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(289, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Wed :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(295, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tue :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(291, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Mon :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Status :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(60, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name :"
        '
        'txtname
        '
        Me.txtname.AutoSkip = False
        Me.txtname.BackColor = System.Drawing.Color.LightCyan
        Me.txtname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtname.CustomCharacterString = Nothing
        Me.txtname.ErrorMessage = Nothing
        Me.txtname.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtname.Location = New System.Drawing.Point(127, 31)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.RegularExpression = ""
        Me.txtname.Size = New System.Drawing.Size(286, 26)
        Me.txtname.TabIndex = 3
        '
        'VehicleMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(456, 397)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VehicleMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VehicleMaster"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtname As BraleNor.BraleNor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSun As BraleNor.BraleNor
    Friend WithEvents txtSat As BraleNor.BraleNor
    Friend WithEvents txtFri As BraleNor.BraleNor
    Friend WithEvents txtThu As BraleNor.BraleNor
    Friend WithEvents txtWed As BraleNor.BraleNor
    Friend WithEvents txtTue As BraleNor.BraleNor
    Friend WithEvents txtMon As BraleNor.BraleNor
    Friend WithEvents txtStatus As BraleNor.BraleNor
    Friend WithEvents txtSequence As BraleNor.BraleNor
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
