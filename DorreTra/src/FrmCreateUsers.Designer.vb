<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateUsers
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.copy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GpbSave = New System.Windows.Forms.GroupBox
        Me.txtUserName = New BraleNor.BraleNor
        Me.txtPassword = New BraleNor.BraleNor
        Me.txtMasterRight = New BraleNor.BraleNor
        Me.txtDefaultRight = New BraleNor.BraleNor
        Me.txtConfirmPassword = New BraleNor.BraleNor
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdCopyrights = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.cmdAssignSecurity = New System.Windows.Forms.Button
        Me.cmdShowPassword = New System.Windows.Forms.Button
        Me.cmdDeleteUser = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpbSave.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(322, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "GENERATE USER PASSWORD"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Grid)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 84)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(814, 440)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.Silver
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.copy})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.GridColor = System.Drawing.Color.Black
        Me.Grid.Location = New System.Drawing.Point(6, 10)
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(802, 421)
        Me.Grid.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Sr.No"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "User Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 300
        '
        'Column3
        '
        Me.Column3.HeaderText = "Password"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 190
        '
        'Column4
        '
        Me.Column4.HeaderText = "Default Rights"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 125
        '
        'Column5
        '
        Me.Column5.HeaderText = "Master Rights"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 125
        '
        'Column6
        '
        Me.Column6.HeaderText = "Mode"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 50
        '
        'Column7
        '
        Me.Column7.HeaderText = ""
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 200
        Me.Column7.Visible = False
        '
        'copy
        '
        Me.copy.HeaderText = "Column8"
        Me.copy.Name = "copy"
        Me.copy.Visible = False
        '
        'GpbSave
        '
        Me.GpbSave.Controls.Add(Me.txtUserName)
        Me.GpbSave.Controls.Add(Me.txtPassword)
        Me.GpbSave.Controls.Add(Me.txtMasterRight)
        Me.GpbSave.Controls.Add(Me.txtDefaultRight)
        Me.GpbSave.Controls.Add(Me.txtConfirmPassword)
        Me.GpbSave.Controls.Add(Me.btnSave)
        Me.GpbSave.Controls.Add(Me.Label6)
        Me.GpbSave.Controls.Add(Me.Label5)
        Me.GpbSave.Controls.Add(Me.Label4)
        Me.GpbSave.Controls.Add(Me.Label3)
        Me.GpbSave.Controls.Add(Me.Label2)
        Me.GpbSave.Location = New System.Drawing.Point(26, 521)
        Me.GpbSave.Name = "GpbSave"
        Me.GpbSave.Size = New System.Drawing.Size(814, 117)
        Me.GpbSave.TabIndex = 1
        Me.GpbSave.TabStop = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.LightCyan
        Me.txtUserName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUserName.CustomCharacterString = Nothing
        Me.txtUserName.ErrorMessage = Nothing
        Me.txtUserName.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtUserName.Location = New System.Drawing.Point(164, 16)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RegularExpression = ""
        Me.txtUserName.Size = New System.Drawing.Size(295, 23)
        Me.txtUserName.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.LightCyan
        Me.txtPassword.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPassword.CustomCharacterString = Nothing
        Me.txtPassword.ErrorMessage = Nothing
        Me.txtPassword.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtPassword.Location = New System.Drawing.Point(164, 49)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RegularExpression = ""
        Me.txtPassword.Size = New System.Drawing.Size(295, 23)
        Me.txtPassword.TabIndex = 3
        '
        'txtMasterRight
        '
        Me.txtMasterRight.AutoSkip = False
        Me.txtMasterRight.BackColor = System.Drawing.Color.LightCyan
        Me.txtMasterRight.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMasterRight.CustomCharacterString = Nothing
        Me.txtMasterRight.ErrorMessage = Nothing
        Me.txtMasterRight.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMasterRight.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtMasterRight.Location = New System.Drawing.Point(637, 49)
        Me.txtMasterRight.MaxLength = 1
        Me.txtMasterRight.Name = "txtMasterRight"
        Me.txtMasterRight.RegularExpression = ""
        Me.txtMasterRight.Size = New System.Drawing.Size(45, 23)
        Me.txtMasterRight.TabIndex = 9
        Me.txtMasterRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDefaultRight
        '
        Me.txtDefaultRight.AutoSkip = False
        Me.txtDefaultRight.BackColor = System.Drawing.Color.LightCyan
        Me.txtDefaultRight.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefaultRight.CustomCharacterString = Nothing
        Me.txtDefaultRight.ErrorMessage = Nothing
        Me.txtDefaultRight.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultRight.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtDefaultRight.Location = New System.Drawing.Point(636, 16)
        Me.txtDefaultRight.MaxLength = 1
        Me.txtDefaultRight.Name = "txtDefaultRight"
        Me.txtDefaultRight.RegularExpression = ""
        Me.txtDefaultRight.Size = New System.Drawing.Size(45, 23)
        Me.txtDefaultRight.TabIndex = 7
        Me.txtDefaultRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.BackColor = System.Drawing.Color.LightCyan
        Me.txtConfirmPassword.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConfirmPassword.CustomCharacterString = Nothing
        Me.txtConfirmPassword.ErrorMessage = Nothing
        Me.txtConfirmPassword.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmPassword.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtConfirmPassword.Location = New System.Drawing.Point(164, 83)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.RegularExpression = ""
        Me.txtConfirmPassword.Size = New System.Drawing.Size(295, 23)
        Me.txtConfirmPassword.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Purple
        Me.btnSave.Location = New System.Drawing.Point(704, 44)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 31)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(480, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Master Rights          :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(480, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Default Rights         :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Confirm Password  :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password                 :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "User Name               :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CmdExit)
        Me.GroupBox3.Controls.Add(Me.cmdCopyrights)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.cmdAssignSecurity)
        Me.GroupBox3.Controls.Add(Me.cmdShowPassword)
        Me.GroupBox3.Controls.Add(Me.cmdDeleteUser)
        Me.GroupBox3.Controls.Add(Me.cmdEdit)
        Me.GroupBox3.Controls.Add(Me.CmdAdd)
        Me.GroupBox3.Location = New System.Drawing.Point(846, 84)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(161, 450)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.White
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.Purple
        Me.CmdExit.Location = New System.Drawing.Point(6, 392)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(147, 48)
        Me.CmdExit.TabIndex = 7
        Me.CmdExit.Text = "E&xit"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdCopyrights
        '
        Me.cmdCopyrights.BackColor = System.Drawing.Color.White
        Me.cmdCopyrights.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyrights.ForeColor = System.Drawing.Color.Purple
        Me.cmdCopyrights.Location = New System.Drawing.Point(6, 338)
        Me.cmdCopyrights.Name = "cmdCopyrights"
        Me.cmdCopyrights.Size = New System.Drawing.Size(147, 48)
        Me.cmdCopyrights.TabIndex = 6
        Me.cmdCopyrights.Text = "&Copy Rights"
        Me.cmdCopyrights.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Purple
        Me.Button7.Location = New System.Drawing.Point(6, 284)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(147, 48)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "&NoteBook"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'cmdAssignSecurity
        '
        Me.cmdAssignSecurity.BackColor = System.Drawing.Color.White
        Me.cmdAssignSecurity.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssignSecurity.ForeColor = System.Drawing.Color.Purple
        Me.cmdAssignSecurity.Location = New System.Drawing.Point(6, 230)
        Me.cmdAssignSecurity.Name = "cmdAssignSecurity"
        Me.cmdAssignSecurity.Size = New System.Drawing.Size(147, 48)
        Me.cmdAssignSecurity.TabIndex = 4
        Me.cmdAssignSecurity.Text = "Assign &Security"
        Me.cmdAssignSecurity.UseVisualStyleBackColor = False
        '
        'cmdShowPassword
        '
        Me.cmdShowPassword.BackColor = System.Drawing.Color.White
        Me.cmdShowPassword.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowPassword.ForeColor = System.Drawing.Color.Purple
        Me.cmdShowPassword.Location = New System.Drawing.Point(6, 176)
        Me.cmdShowPassword.Name = "cmdShowPassword"
        Me.cmdShowPassword.Size = New System.Drawing.Size(147, 48)
        Me.cmdShowPassword.TabIndex = 3
        Me.cmdShowPassword.Text = "Show &Passwords"
        Me.cmdShowPassword.UseVisualStyleBackColor = False
        '
        'cmdDeleteUser
        '
        Me.cmdDeleteUser.BackColor = System.Drawing.Color.White
        Me.cmdDeleteUser.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteUser.ForeColor = System.Drawing.Color.Purple
        Me.cmdDeleteUser.Location = New System.Drawing.Point(6, 122)
        Me.cmdDeleteUser.Name = "cmdDeleteUser"
        Me.cmdDeleteUser.Size = New System.Drawing.Size(147, 48)
        Me.cmdDeleteUser.TabIndex = 2
        Me.cmdDeleteUser.Text = "&Delete User"
        Me.cmdDeleteUser.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.White
        Me.cmdEdit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.Color.Purple
        Me.cmdEdit.Location = New System.Drawing.Point(6, 68)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(147, 48)
        Me.cmdEdit.TabIndex = 1
        Me.cmdEdit.Text = "&Edit User ( F3 )"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'CmdAdd
        '
        Me.CmdAdd.BackColor = System.Drawing.Color.White
        Me.CmdAdd.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdd.ForeColor = System.Drawing.Color.Purple
        Me.CmdAdd.Location = New System.Drawing.Point(6, 14)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(147, 48)
        Me.CmdAdd.TabIndex = 0
        Me.CmdAdd.Text = "&Add User ( F9 )"
        Me.CmdAdd.UseVisualStyleBackColor = False
        '
        'frmCreateUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GpbSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmCreateUsers"
        Me.Text = "Create Users"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpbSave.ResumeLayout(False)
        Me.GpbSave.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GpbSave As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdCopyrights As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents cmdAssignSecurity As System.Windows.Forms.Button
    Friend WithEvents cmdShowPassword As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteUser As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPassword As BraleNor.BraleNor
    Friend WithEvents txtMasterRight As BraleNor.BraleNor
    Friend WithEvents txtDefaultRight As BraleNor.BraleNor
    Friend WithEvents txtUserName As BraleNor.BraleNor
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents copy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPassword As BraleNor.BraleNor
End Class
