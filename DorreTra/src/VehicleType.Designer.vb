<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleType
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Grid = New System.Windows.Forms.DataGridView
        Me.mName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mMon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mTue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mWed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mThu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mFri = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mSat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mSun = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mSequence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.GridSlab = New System.Windows.Forms.DataGridView
        Me.sFrom = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdModify = New System.Windows.Forms.Button
        Me.cmdRateSlab = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSlab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Crimson
        Me.Label1.Location = New System.Drawing.Point(330, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vehicle Types"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Search :"
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.LightCyan
        Me.txtSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtSearch.Location = New System.Drawing.Point(94, 52)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(286, 26)
        Me.txtSearch.TabIndex = 2
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(10, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mName, Me.mStatus, Me.mMon, Me.mTue, Me.mWed, Me.mThu, Me.mFri, Me.mSat, Me.mSun, Me.mSequence, Me.mCode})
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(186, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.GhostWhite
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(12, 88)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.RowHeadersVisible = False
        Me.Grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(826, 290)
        Me.Grid.TabIndex = 3
        '
        'mName
        '
        Me.mName.HeaderText = "Name"
        Me.mName.Name = "mName"
        Me.mName.Width = 220
        '
        'mStatus
        '
        Me.mStatus.HeaderText = "Status"
        Me.mStatus.Name = "mStatus"
        Me.mStatus.Width = 80
        '
        'mMon
        '
        Me.mMon.HeaderText = "Mon"
        Me.mMon.Name = "mMon"
        Me.mMon.Width = 60
        '
        'mTue
        '
        Me.mTue.HeaderText = "Tue"
        Me.mTue.Name = "mTue"
        Me.mTue.Width = 60
        '
        'mWed
        '
        Me.mWed.HeaderText = "Wed"
        Me.mWed.Name = "mWed"
        Me.mWed.Width = 60
        '
        'mThu
        '
        Me.mThu.HeaderText = "Thu"
        Me.mThu.Name = "mThu"
        Me.mThu.Width = 60
        '
        'mFri
        '
        Me.mFri.HeaderText = "Fri"
        Me.mFri.Name = "mFri"
        Me.mFri.Width = 60
        '
        'mSat
        '
        Me.mSat.HeaderText = "Sat"
        Me.mSat.Name = "mSat"
        Me.mSat.Width = 60
        '
        'mSun
        '
        Me.mSun.HeaderText = "Sun"
        Me.mSun.Name = "mSun"
        Me.mSun.Width = 60
        '
        'mSequence
        '
        Me.mSequence.HeaderText = "Seq"
        Me.mSequence.Name = "mSequence"
        Me.mSequence.Width = 50
        '
        'mCode
        '
        Me.mCode.HeaderText = "Code"
        Me.mCode.Name = "mCode"
        Me.mCode.Width = 55
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 388)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Rate Slabs :"
        '
        'GridSlab
        '
        Me.GridSlab.AllowUserToAddRows = False
        Me.GridSlab.AllowUserToDeleteRows = False
        Me.GridSlab.AllowUserToResizeRows = False
        Me.GridSlab.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.GridSlab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridSlab.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridSlab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSlab.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sFrom, Me.sTo, Me.sRate})
        Me.GridSlab.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridSlab.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridSlab.EnableHeadersVisualStyles = False
        Me.GridSlab.Location = New System.Drawing.Point(12, 410)
        Me.GridSlab.Name = "GridSlab"
        Me.GridSlab.ReadOnly = True
        Me.GridSlab.RowHeadersVisible = False
        Me.GridSlab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridSlab.Size = New System.Drawing.Size(420, 180)
        Me.GridSlab.TabIndex = 5
        Me.GridSlab.TabStop = False
        '
        'sFrom
        '
        Me.sFrom.HeaderText = "From"
        Me.sFrom.Name = "sFrom"
        Me.sFrom.Width = 120
        '
        'sTo
        '
        Me.sTo.HeaderText = "To"
        Me.sTo.Name = "sTo"
        Me.sTo.Width = 120
        '
        'sRate
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.sRate.DefaultCellStyle = DataGridViewCellStyle3
        Me.sRate.HeaderText = "Rate"
        Me.sRate.Name = "sRate"
        Me.sRate.Width = 155
        '
        'cmdAdd
        '
        Me.cmdAdd.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdAdd.Location = New System.Drawing.Point(470, 420)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(115, 28)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdModify
        '
        Me.cmdModify.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModify.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdModify.Location = New System.Drawing.Point(597, 420)
        Me.cmdModify.Name = "cmdModify"
        Me.cmdModify.Size = New System.Drawing.Size(115, 28)
        Me.cmdModify.TabIndex = 7
        Me.cmdModify.Text = "&Modify"
        Me.cmdModify.UseVisualStyleBackColor = True
        '
        'cmdRateSlab
        '
        Me.cmdRateSlab.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRateSlab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRateSlab.Location = New System.Drawing.Point(724, 420)
        Me.cmdRateSlab.Name = "cmdRateSlab"
        Me.cmdRateSlab.Size = New System.Drawing.Size(115, 28)
        Me.cmdRateSlab.TabIndex = 8
        Me.cmdRateSlab.Text = "&Rate Slab"
        Me.cmdRateSlab.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdExit.Location = New System.Drawing.Point(724, 562)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(115, 28)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'VehicleType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(850, 602)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdRateSlab)
        Me.Controls.Add(Me.cmdModify)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.GridSlab)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "VehicleType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vehicle Type"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSlab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents mName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mTue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mWed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mThu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mFri As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mSat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mSun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mSequence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GridSlab As System.Windows.Forms.DataGridView
    Friend WithEvents sFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdModify As System.Windows.Forms.Button
    Friend WithEvents cmdRateSlab As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
