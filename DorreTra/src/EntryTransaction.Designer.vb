<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntryTransaction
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EntryTransaction))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbltrn = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.P2 = New System.Windows.Forms.PictureBox()
        Me.picCapture = New System.Windows.Forms.PictureBox()
        Me.lstDevices = New System.Windows.Forms.ListBox()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.chksequence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sun = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbltime = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.lblshowAmt = New System.Windows.Forms.Label()
        Me.lblEntrydate = New System.Windows.Forms.Label()
        Me.txtVehicleno = New System.Windows.Forms.TextBox()
        Me.txtAmt = New BraleNor.BraleNor()
        Me.txtInvno = New BraleNor.BraleNor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdCaptureImage = New System.Windows.Forms.Button()
        Me.PicExit = New System.Windows.Forms.PictureBox()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.tmShowAmt = New System.Windows.Forms.Timer(Me.components)
        Me.dtpshowtime = New System.Windows.Forms.DateTimePicker()
        Me.tmTime = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.picLogo)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.lbltrn)
        Me.GroupBox1.Controls.Add(Me.P1)
        Me.GroupBox1.Controls.Add(Me.P2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(997, 71)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(828, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(157, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(9, 16)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(157, 36)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 4
        Me.picLogo.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(692, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(94, 43)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(201, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(94, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lbltrn
        '
        Me.lbltrn.AutoSize = True
        Me.lbltrn.Font = New System.Drawing.Font("Monotype Corsiva", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrn.ForeColor = System.Drawing.Color.Maroon
        Me.lbltrn.Location = New System.Drawing.Point(321, 12)
        Me.lbltrn.Name = "lbltrn"
        Me.lbltrn.Size = New System.Drawing.Size(342, 45)
        Me.lbltrn.TabIndex = 0
        Me.lbltrn.Text = "-: Entry Transaction :-"
        Me.lbltrn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'P1
        '
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(692, 15)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(104, 45)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P1.TabIndex = 6
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'P2
        '
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(193, 14)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(104, 45)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P2.TabIndex = 7
        Me.P2.TabStop = False
        Me.P2.Visible = False
        '
        'picCapture
        '
        Me.picCapture.Location = New System.Drawing.Point(515, 102)
        Me.picCapture.Name = "picCapture"
        Me.picCapture.Size = New System.Drawing.Size(473, 377)
        Me.picCapture.TabIndex = 1
        Me.picCapture.TabStop = False
        '
        'lstDevices
        '
        Me.lstDevices.Location = New System.Drawing.Point(5, 717)
        Me.lstDevices.Name = "lstDevices"
        Me.lstDevices.Size = New System.Drawing.Size(184, 17)
        Me.lstDevices.TabIndex = 3
        Me.lstDevices.Visible = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(130, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Monotype Corsiva", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.ColumnHeadersVisible = False
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chksequence, Me.mName, Me.Status, Me.Mon, Me.Tue, Me.Wed, Me.Thu, Me.Fri, Me.Sat, Me.Sun, Me.mCode})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(221, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Monotype Corsiva", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle8
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.GridColor = System.Drawing.SystemColors.ControlText
        Me.Grid.Location = New System.Drawing.Point(13, 97)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(97, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.RowHeadersVisible = False
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Gold
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid.RowTemplate.Height = 66
        Me.Grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(476, 244)
        Me.Grid.TabIndex = 4
        Me.Grid.TabStop = False
        '
        'chksequence
        '
        Me.chksequence.HeaderText = "chksequence"
        Me.chksequence.Name = "chksequence"
        Me.chksequence.Visible = False
        '
        'mName
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.mName.DefaultCellStyle = DataGridViewCellStyle1
        Me.mName.HeaderText = "Vehicle Type"
        Me.mName.Name = "mName"
        Me.mName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mName.Width = 480
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Width = 48
        '
        'Mon
        '
        Me.Mon.HeaderText = "Mon"
        Me.Mon.Name = "Mon"
        Me.Mon.Width = 47
        '
        'Tue
        '
        Me.Tue.HeaderText = "Tue"
        Me.Tue.Name = "Tue"
        Me.Tue.Width = 48
        '
        'Wed
        '
        Me.Wed.HeaderText = "Wed"
        Me.Wed.Name = "Wed"
        Me.Wed.Width = 47
        '
        'Thu
        '
        Me.Thu.HeaderText = "Thu"
        Me.Thu.Name = "Thu"
        Me.Thu.Width = 47
        '
        'Fri
        '
        Me.Fri.HeaderText = "Fri"
        Me.Fri.Name = "Fri"
        Me.Fri.Width = 48
        '
        'Sat
        '
        Me.Sat.HeaderText = "Sat"
        Me.Sat.Name = "Sat"
        Me.Sat.Width = 47
        '
        'Sun
        '
        Me.Sun.HeaderText = "Sun"
        Me.Sun.Name = "Sun"
        Me.Sun.Width = 48
        '
        'mCode
        '
        Me.mCode.HeaderText = "mCode"
        Me.mCode.Name = "mCode"
        Me.mCode.Width = 47
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1028, 746)
        Me.ShapeContainer1.TabIndex = 5
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Maroon
        Me.RectangleShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(510, 96)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(483, 389)
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.lbltime)
        Me.GroupBox2.Controls.Add(Me.cmdSave)
        Me.GroupBox2.Controls.Add(Me.lblshowAmt)
        Me.GroupBox2.Controls.Add(Me.lblEntrydate)
        Me.GroupBox2.Controls.Add(Me.txtVehicleno)
        Me.GroupBox2.Controls.Add(Me.txtAmt)
        Me.GroupBox2.Controls.Add(Me.txtInvno)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Monotype Corsiva", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 347)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(476, 214)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'lbltime
        '
        Me.lbltime.AutoSize = True
        Me.lbltime.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltime.ForeColor = System.Drawing.Color.Firebrick
        Me.lbltime.Location = New System.Drawing.Point(145, 20)
        Me.lbltime.Name = "lbltime"
        Me.lbltime.Size = New System.Drawing.Size(61, 23)
        Me.lbltime.TabIndex = 9
        Me.lbltime.Text = "lbltime"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(351, 161)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(119, 41)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lblshowAmt
        '
        Me.lblshowAmt.AutoSize = True
        Me.lblshowAmt.Font = New System.Drawing.Font("Comic Sans MS", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblshowAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblshowAmt.Location = New System.Drawing.Point(303, 50)
        Me.lblshowAmt.Name = "lblshowAmt"
        Me.lblshowAmt.Size = New System.Drawing.Size(89, 51)
        Me.lblshowAmt.TabIndex = 8
        Me.lblshowAmt.Text = "amt"
        '
        'lblEntrydate
        '
        Me.lblEntrydate.AutoSize = True
        Me.lblEntrydate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrydate.ForeColor = System.Drawing.Color.Maroon
        Me.lblEntrydate.Location = New System.Drawing.Point(42, 172)
        Me.lblEntrydate.Name = "lblEntrydate"
        Me.lblEntrydate.Size = New System.Drawing.Size(43, 18)
        Me.lblEntrydate.TabIndex = 7
        Me.lblEntrydate.Text = "lbldt"
        Me.lblEntrydate.Visible = False
        '
        'txtVehicleno
        '
        Me.txtVehicleno.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtVehicleno.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicleno.Location = New System.Drawing.Point(149, 107)
        Me.txtVehicleno.MaxLength = 50
        Me.txtVehicleno.Name = "txtVehicleno"
        Me.txtVehicleno.Size = New System.Drawing.Size(321, 26)
        Me.txtVehicleno.TabIndex = 4
        '
        'txtAmt
        '
        Me.txtAmt.AutoSkip = False
        Me.txtAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAmt.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        Me.txtAmt.CheckValidation = BraleNor.BraleNor._CheckValidation.No
        Me.txtAmt.CustomCharacterString = Nothing
        Me.txtAmt.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtAmt.Enabled = False
        Me.txtAmt.ErrorMessage = Nothing
        Me.txtAmt.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmt.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtAmt.Location = New System.Drawing.Point(149, 139)
        Me.txtAmt.MaxLength = 10
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.RegularExpression = ""
        Me.txtAmt.Size = New System.Drawing.Size(84, 26)
        Me.txtAmt.TabIndex = 6
        Me.txtAmt.Visible = False
        '
        'txtInvno
        '
        Me.txtInvno.AutoSkip = False
        Me.txtInvno.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtInvno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvno.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        Me.txtInvno.CustomCharacterString = Nothing
        Me.txtInvno.DateSeparator = BraleNor.BraleNor._DateSeparator.Slash
        Me.txtInvno.Enabled = False
        Me.txtInvno.ErrorMessage = Nothing
        Me.txtInvno.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvno.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtInvno.Location = New System.Drawing.Point(149, 75)
        Me.txtInvno.Name = "txtInvno"
        Me.txtInvno.RegularExpression = ""
        Me.txtInvno.Size = New System.Drawing.Size(84, 26)
        Me.txtInvno.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(37, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Amount :"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Vehicle No. :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(42, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sr. No. :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(179, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.cmdCaptureImage)
        Me.GroupBox3.Controls.Add(Me.PicExit)
        Me.GroupBox3.Location = New System.Drawing.Point(510, 491)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(498, 69)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'cmdCaptureImage
        '
        Me.cmdCaptureImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCaptureImage.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCaptureImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdCaptureImage.Location = New System.Drawing.Point(90, 17)
        Me.cmdCaptureImage.Name = "cmdCaptureImage"
        Me.cmdCaptureImage.Size = New System.Drawing.Size(198, 32)
        Me.cmdCaptureImage.TabIndex = 15
        Me.cmdCaptureImage.Text = "&Capture Image"
        Me.cmdCaptureImage.UseVisualStyleBackColor = False
        Me.cmdCaptureImage.Visible = False
        '
        'PicExit
        '
        Me.PicExit.Image = CType(resources.GetObject("PicExit.Image"), System.Drawing.Image)
        Me.PicExit.Location = New System.Drawing.Point(306, 15)
        Me.PicExit.Name = "PicExit"
        Me.PicExit.Size = New System.Drawing.Size(112, 41)
        Me.PicExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicExit.TabIndex = 0
        Me.PicExit.TabStop = False
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.Location = New System.Drawing.Point(684, 506)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(143, 41)
        Me.CmdExit.TabIndex = 9
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "&Exit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'tmShowAmt
        '
        Me.tmShowAmt.Enabled = True
        Me.tmShowAmt.Interval = 500
        '
        'dtpshowtime
        '
        Me.dtpshowtime.CalendarFont = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpshowtime.CustomFormat = "dd-MM-yyyy     hh:mm:ss tt"
        Me.dtpshowtime.Enabled = False
        Me.dtpshowtime.Font = New System.Drawing.Font("Vrinda", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpshowtime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpshowtime.Location = New System.Drawing.Point(230, 499)
        Me.dtpshowtime.Name = "dtpshowtime"
        Me.dtpshowtime.Size = New System.Drawing.Size(260, 27)
        Me.dtpshowtime.TabIndex = 9
        Me.dtpshowtime.Visible = False
        '
        'tmTime
        '
        Me.tmTime.Enabled = True
        '
        'EntryTransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lstDevices)
        Me.Controls.Add(Me.picCapture)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpshowtime)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "EntryTransaction"
        Me.Text = "EntryTransaction"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbltrn As System.Windows.Forms.Label
    Friend WithEvents picCapture As System.Windows.Forms.PictureBox
    Friend WithEvents lstDevices As System.Windows.Forms.ListBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As BraleNor.BraleNor
    Friend WithEvents txtInvno As BraleNor.BraleNor
    Friend WithEvents txtVehicleno As System.Windows.Forms.TextBox
    Friend WithEvents lblEntrydate As System.Windows.Forms.Label
    Friend WithEvents lblshowAmt As System.Windows.Forms.Label
    Friend WithEvents tmShowAmt As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents dtpshowtime As System.Windows.Forms.DateTimePicker
    Friend WithEvents tmTime As System.Windows.Forms.Timer
    Friend WithEvents lbltime As System.Windows.Forms.Label
    Friend WithEvents PicExit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chksequence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fri As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdCaptureImage As System.Windows.Forms.Button
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
End Class
