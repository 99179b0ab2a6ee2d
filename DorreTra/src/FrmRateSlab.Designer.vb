<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRateSlab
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridDetails = New System.Windows.Forms.DataGridView
        Me.mFrom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtGridEntry = New System.Windows.Forms.TextBox
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Monotype Corsiva", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(135, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(221, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "-: Rate Slabs :-"
        '
        'GridDetails
        '
        Me.GridDetails.AllowUserToAddRows = False
        Me.GridDetails.AllowUserToDeleteRows = False
        Me.GridDetails.AllowUserToResizeColumns = False
        Me.GridDetails.AllowUserToResizeRows = False
        Me.GridDetails.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(10, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mFrom, Me.mTo, Me.mRate})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(186, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDetails.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridDetails.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridDetails.Enabled = False
        Me.GridDetails.EnableHeadersVisualStyles = False
        Me.GridDetails.GridColor = System.Drawing.SystemColors.ControlText
        Me.GridDetails.Location = New System.Drawing.Point(12, 53)
        Me.GridDetails.MultiSelect = False
        Me.GridDetails.Name = "GridDetails"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(97, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridDetails.RowHeadersVisible = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(186, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.GridDetails.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDetails.Size = New System.Drawing.Size(490, 382)
        Me.GridDetails.TabIndex = 7
        '
        'mFrom
        '
        Me.mFrom.Frozen = True
        Me.mFrom.HeaderText = "From"
        Me.mFrom.Name = "mFrom"
        Me.mFrom.Width = 150
        '
        'mTo
        '
        Me.mTo.HeaderText = "To"
        Me.mTo.Name = "mTo"
        Me.mTo.Width = 150
        '
        'mRate
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.mRate.DefaultCellStyle = DataGridViewCellStyle5
        Me.mRate.HeaderText = "                 Rate"
        Me.mRate.Name = "mRate"
        Me.mRate.Width = 185
        '
        'txtGridEntry
        '
        Me.txtGridEntry.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGridEntry.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGridEntry.Location = New System.Drawing.Point(162, 83)
        Me.txtGridEntry.Name = "txtGridEntry"
        Me.txtGridEntry.Size = New System.Drawing.Size(149, 23)
        Me.txtGridEntry.TabIndex = 8
        '
        'frmRateSlab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(515, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtGridEntry)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmRateSlab"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmRateSlab"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridDetails As System.Windows.Forms.DataGridView
    Friend WithEvents mFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGridEntry As System.Windows.Forms.TextBox
End Class
