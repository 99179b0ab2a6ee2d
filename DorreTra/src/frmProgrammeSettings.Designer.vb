<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgrammeSettings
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPrintDest = New BraleNor.BraleNor
        Me.Label4 = New System.Windows.Forms.Label
        Me.ESPLTBAddress1 = New BraleNor.BraleNor
        Me.ESPLTBEmail = New BraleNor.BraleNor
        Me.Label3 = New System.Windows.Forms.Label
        Me.ESPLTBTelNo = New BraleNor.BraleNor
        Me.Label2 = New System.Windows.Forms.Label
        Me.ESPLTBAddress = New BraleNor.BraleNor
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dtpCurrDate = New System.Windows.Forms.DateTimePicker
        Me.lblCurrDate = New System.Windows.Forms.Label
        Me.dtpFYearTo = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpFYearFrom = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(780, 351)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(226, 41)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.White
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Purple
        Me.Cancel_Button.Location = New System.Drawing.Point(119, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(101, 32)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Purple
        Me.btnSave.Location = New System.Drawing.Point(7, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(99, 32)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Monotype Corsiva", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1020, 43)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "-: PROGRAMME SETTINGS :-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tcMain
        '
        Me.tcMain.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tcMain.Controls.Add(Me.TabPage1)
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMain.Location = New System.Drawing.Point(4, 51)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(1011, 284)
        Me.tcMain.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtPrintDest)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ESPLTBAddress1)
        Me.TabPage1.Controls.Add(Me.ESPLTBEmail)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ESPLTBTelNo)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ESPLTBAddress)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(5, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1003, 250)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Programme Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Brown
        Me.Label5.Location = New System.Drawing.Point(206, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "0 - Screen / 1 - Printer"
        '
        'txtPrintDest
        '
        Me.txtPrintDest.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtPrintDest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrintDest.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        Me.txtPrintDest.CheckValidation = BraleNor.BraleNor._CheckValidation.RegularExpressionValidation
        Me.txtPrintDest.CustomCharacterString = Nothing
        Me.txtPrintDest.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtPrintDest.ErrorMessage = Nothing
        Me.txtPrintDest.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintDest.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtPrintDest.Location = New System.Drawing.Point(156, 126)
        Me.txtPrintDest.Name = "txtPrintDest"
        Me.txtPrintDest.RegularExpression = ""
        Me.txtPrintDest.Size = New System.Drawing.Size(31, 23)
        Me.txtPrintDest.TabIndex = 10
        Me.txtPrintDest.Text = "0"
        Me.txtPrintDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(17, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Print Destination : "
        '
        'ESPLTBAddress1
        '
        Me.ESPLTBAddress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ESPLTBAddress1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ESPLTBAddress1.CustomCharacterString = Nothing
        Me.ESPLTBAddress1.ErrorMessage = Nothing
        Me.ESPLTBAddress1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESPLTBAddress1.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ESPLTBAddress1.Location = New System.Drawing.Point(156, 36)
        Me.ESPLTBAddress1.MaxLength = 255
        Me.ESPLTBAddress1.Name = "ESPLTBAddress1"
        Me.ESPLTBAddress1.RegularExpression = ""
        Me.ESPLTBAddress1.Size = New System.Drawing.Size(821, 23)
        Me.ESPLTBAddress1.TabIndex = 2
        '
        'ESPLTBEmail
        '
        Me.ESPLTBEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ESPLTBEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.ESPLTBEmail.CustomCharacterString = Nothing
        Me.ESPLTBEmail.ErrorMessage = Nothing
        Me.ESPLTBEmail.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESPLTBEmail.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ESPLTBEmail.Location = New System.Drawing.Point(156, 97)
        Me.ESPLTBEmail.MaxLength = 50
        Me.ESPLTBEmail.Name = "ESPLTBEmail"
        Me.ESPLTBEmail.RegularExpression = ""
        Me.ESPLTBEmail.Size = New System.Drawing.Size(249, 23)
        Me.ESPLTBEmail.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(98, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "&Email : "
        '
        'ESPLTBTelNo
        '
        Me.ESPLTBTelNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ESPLTBTelNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ESPLTBTelNo.CustomCharacterString = Nothing
        Me.ESPLTBTelNo.ErrorMessage = Nothing
        Me.ESPLTBTelNo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESPLTBTelNo.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ESPLTBTelNo.Location = New System.Drawing.Point(156, 68)
        Me.ESPLTBTelNo.MaxLength = 255
        Me.ESPLTBTelNo.Name = "ESPLTBTelNo"
        Me.ESPLTBTelNo.RegularExpression = ""
        Me.ESPLTBTelNo.Size = New System.Drawing.Size(821, 23)
        Me.ESPLTBTelNo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(84, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Te&l. No. : "
        '
        'ESPLTBAddress
        '
        Me.ESPLTBAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ESPLTBAddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ESPLTBAddress.CustomCharacterString = Nothing
        Me.ESPLTBAddress.ErrorMessage = Nothing
        Me.ESPLTBAddress.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESPLTBAddress.ForeColor = System.Drawing.Color.DarkMagenta
        Me.ESPLTBAddress.Location = New System.Drawing.Point(156, 12)
        Me.ESPLTBAddress.MaxLength = 255
        Me.ESPLTBAddress.Name = "ESPLTBAddress"
        Me.ESPLTBAddress.RegularExpression = ""
        Me.ESPLTBAddress.Size = New System.Drawing.Size(821, 23)
        Me.ESPLTBAddress.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(79, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Address : "
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.dtpCurrDate)
        Me.TabPage2.Controls.Add(Me.lblCurrDate)
        Me.TabPage2.Controls.Add(Me.dtpFYearTo)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.dtpFYearFrom)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1003, 250)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Financial Year Settings"
        '
        'dtpCurrDate
        '
        Me.dtpCurrDate.CalendarFont = New System.Drawing.Font("Segoe Condensed", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCurrDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpCurrDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCurrDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCurrDate.Location = New System.Drawing.Point(844, 16)
        Me.dtpCurrDate.Name = "dtpCurrDate"
        Me.dtpCurrDate.ShowUpDown = True
        Me.dtpCurrDate.Size = New System.Drawing.Size(129, 23)
        Me.dtpCurrDate.TabIndex = 11
        '
        'lblCurrDate
        '
        Me.lblCurrDate.AutoSize = True
        Me.lblCurrDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrDate.ForeColor = System.Drawing.Color.Black
        Me.lblCurrDate.Location = New System.Drawing.Point(724, 19)
        Me.lblCurrDate.Name = "lblCurrDate"
        Me.lblCurrDate.Size = New System.Drawing.Size(114, 16)
        Me.lblCurrDate.TabIndex = 10
        Me.lblCurrDate.Text = "Current &Date : "
        '
        'dtpFYearTo
        '
        Me.dtpFYearTo.CalendarFont = New System.Drawing.Font("Segoe Condensed", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFYearTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFYearTo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFYearTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFYearTo.Location = New System.Drawing.Point(213, 51)
        Me.dtpFYearTo.Name = "dtpFYearTo"
        Me.dtpFYearTo.ShowUpDown = True
        Me.dtpFYearTo.Size = New System.Drawing.Size(135, 23)
        Me.dtpFYearTo.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(52, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Financial Year &End : "
        '
        'dtpFYearFrom
        '
        Me.dtpFYearFrom.CalendarFont = New System.Drawing.Font("Segoe Condensed", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFYearFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFYearFrom.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFYearFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFYearFrom.Location = New System.Drawing.Point(213, 13)
        Me.dtpFYearFrom.Name = "dtpFYearFrom"
        Me.dtpFYearFrom.ShowUpDown = True
        Me.dtpFYearFrom.Size = New System.Drawing.Size(135, 23)
        Me.dtpFYearFrom.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(43, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Financial Year &Start : "
        '
        'frmProgrammeSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1020, 404)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgrammeSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ESPLTBAddress As BraleNor.BraleNor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ESPLTBEmail As BraleNor.BraleNor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ESPLTBTelNo As BraleNor.BraleNor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFYearFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpFYearTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpCurrDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCurrDate As System.Windows.Forms.Label
    Friend WithEvents ESPLTBAddress1 As BraleNor.BraleNor
    Friend WithEvents txtPrintDest As BraleNor.BraleNor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
