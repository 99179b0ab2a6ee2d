<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exit_Transaction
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exit_Transaction))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbltrn = New System.Windows.Forms.Label
        Me.PicExit = New System.Windows.Forms.PictureBox
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblshowAmt = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblmm = New System.Windows.Forms.Label
        Me.lblhh = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lbltime = New System.Windows.Forms.Label
        Me.PicEntry = New System.Windows.Forms.PictureBox
        Me.lstDevices = New System.Windows.Forms.ListBox
        Me.lblexit = New System.Windows.Forms.Label
        Me.lblentry = New System.Windows.Forms.Label
        Me.tmEntryExit = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblEntrydate = New System.Windows.Forms.Label
        Me.lblvehicleno = New System.Windows.Forms.Label
        Me.lblamt = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblvehicletype = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtInvno = New BraleNor.BraleNor
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblExitDate = New System.Windows.Forms.Label
        Me.tmTime = New System.Windows.Forms.Timer(Me.components)
        Me.dtpshowtime = New System.Windows.Forms.DateTimePicker
        Me.tmShowAmt = New System.Windows.Forms.Timer(Me.components)
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.P2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PicEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Controls.Add(Me.P2)
        Me.GroupBox1.Controls.Add(Me.P1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1008, 60)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.ErrorImage = Nothing
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(847, 15)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(152, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.ErrorImage = Nothing
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(12, 15)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(152, 36)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 3
        Me.picLogo.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(711, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(93, 43)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(221, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(93, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lbltrn
        '
        Me.lbltrn.AutoSize = True
        Me.lbltrn.Font = New System.Drawing.Font("Monotype Corsiva", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltrn.ForeColor = System.Drawing.Color.Maroon
        Me.lbltrn.Location = New System.Drawing.Point(343, 11)
        Me.lbltrn.Name = "lbltrn"
        Me.lbltrn.Size = New System.Drawing.Size(323, 45)
        Me.lbltrn.TabIndex = 0
        Me.lbltrn.Text = "-: Exit Transaction :-"
        Me.lbltrn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PicExit
        '
        Me.PicExit.Location = New System.Drawing.Point(33, 101)
        Me.PicExit.Name = "PicExit"
        Me.PicExit.Size = New System.Drawing.Size(446, 339)
        Me.PicExit.TabIndex = 3
        Me.PicExit.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Maroon
        Me.RectangleShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(28, 95)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(458, 349)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1028, 746)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.Color.Maroon
        Me.RectangleShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.RectangleShape2.BorderWidth = 2
        Me.RectangleShape2.Location = New System.Drawing.Point(537, 95)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(458, 349)
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox3.Controls.Add(Me.lblshowAmt)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.lblmm)
        Me.GroupBox3.Controls.Add(Me.lblhh)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CmdExit)
        Me.GroupBox3.Controls.Add(Me.cmdSave)
        Me.GroupBox3.Location = New System.Drawing.Point(512, 454)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(494, 199)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        '
        'lblshowAmt
        '
        Me.lblshowAmt.AutoSize = True
        Me.lblshowAmt.Font = New System.Drawing.Font("Comic Sans MS", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblshowAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblshowAmt.Location = New System.Drawing.Point(309, 31)
        Me.lblshowAmt.Name = "lblshowAmt"
        Me.lblshowAmt.Size = New System.Drawing.Size(0, 51)
        Me.lblshowAmt.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(198, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 18)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = ":"
        '
        'lblmm
        '
        Me.lblmm.AutoSize = True
        Me.lblmm.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmm.ForeColor = System.Drawing.Color.Green
        Me.lblmm.Location = New System.Drawing.Point(217, 52)
        Me.lblmm.Name = "lblmm"
        Me.lblmm.Size = New System.Drawing.Size(42, 27)
        Me.lblmm.TabIndex = 18
        Me.lblmm.Text = "mm"
        '
        'lblhh
        '
        Me.lblhh.AutoSize = True
        Me.lblhh.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblhh.ForeColor = System.Drawing.Color.Red
        Me.lblhh.Location = New System.Drawing.Point(159, 52)
        Me.lblhh.Name = "lblhh"
        Me.lblhh.Size = New System.Drawing.Size(34, 27)
        Me.lblhh.TabIndex = 17
        Me.lblhh.Text = "hh"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 23)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Total Duration :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(218, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 18)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "MM"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(161, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "HH"
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.Location = New System.Drawing.Point(270, 126)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(143, 41)
        Me.CmdExit.TabIndex = 12
        Me.CmdExit.TabStop = False
        Me.CmdExit.Text = "&Exit"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(99, 126)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(143, 41)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lbltime
        '
        Me.lbltime.AutoSize = True
        Me.lbltime.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbltime.Location = New System.Drawing.Point(194, 13)
        Me.lbltime.Name = "lbltime"
        Me.lbltime.Size = New System.Drawing.Size(61, 23)
        Me.lbltime.TabIndex = 13
        Me.lbltime.Text = "lbltime"
        '
        'PicEntry
        '
        Me.PicEntry.Image = CType(resources.GetObject("PicEntry.Image"), System.Drawing.Image)
        Me.PicEntry.InitialImage = Nothing
        Me.PicEntry.Location = New System.Drawing.Point(543, 101)
        Me.PicEntry.Name = "PicEntry"
        Me.PicEntry.Size = New System.Drawing.Size(446, 339)
        Me.PicEntry.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEntry.TabIndex = 9
        Me.PicEntry.TabStop = False
        '
        'lstDevices
        '
        Me.lstDevices.Location = New System.Drawing.Point(12, 726)
        Me.lstDevices.Name = "lstDevices"
        Me.lstDevices.Size = New System.Drawing.Size(184, 17)
        Me.lstDevices.TabIndex = 10
        Me.lstDevices.Visible = False
        '
        'lblexit
        '
        Me.lblexit.AutoSize = True
        Me.lblexit.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblexit.Location = New System.Drawing.Point(149, 62)
        Me.lblexit.Name = "lblexit"
        Me.lblexit.Size = New System.Drawing.Size(209, 30)
        Me.lblexit.TabIndex = 11
        Me.lblexit.Text = "*** Exit Image ***"
        '
        'lblentry
        '
        Me.lblentry.AutoSize = True
        Me.lblentry.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblentry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblentry.Location = New System.Drawing.Point(652, 63)
        Me.lblentry.Name = "lblentry"
        Me.lblentry.Size = New System.Drawing.Size(224, 30)
        Me.lblentry.TabIndex = 12
        Me.lblentry.Text = "*** Entry Image ***"
        '
        'tmEntryExit
        '
        Me.tmEntryExit.Enabled = True
        Me.tmEntryExit.Interval = 500
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(99, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sr. No. :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(65, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Vehicle No. :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(89, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Amount :"
        '
        'lblEntrydate
        '
        Me.lblEntrydate.AutoSize = True
        Me.lblEntrydate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrydate.ForeColor = System.Drawing.Color.Maroon
        Me.lblEntrydate.Location = New System.Drawing.Point(195, 149)
        Me.lblEntrydate.Name = "lblEntrydate"
        Me.lblEntrydate.Size = New System.Drawing.Size(43, 18)
        Me.lblEntrydate.TabIndex = 10
        Me.lblEntrydate.Text = "lbldt"
        '
        'lblvehicleno
        '
        Me.lblvehicleno.AutoSize = True
        Me.lblvehicleno.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvehicleno.ForeColor = System.Drawing.Color.Maroon
        Me.lblvehicleno.Location = New System.Drawing.Point(194, 100)
        Me.lblvehicleno.Name = "lblvehicleno"
        Me.lblvehicleno.Size = New System.Drawing.Size(102, 18)
        Me.lblvehicleno.TabIndex = 4
        Me.lblvehicleno.Text = "lblvehicleno"
        '
        'lblamt
        '
        Me.lblamt.AutoSize = True
        Me.lblamt.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblamt.ForeColor = System.Drawing.Color.Maroon
        Me.lblamt.Location = New System.Drawing.Point(195, 125)
        Me.lblamt.Name = "lblamt"
        Me.lblamt.Size = New System.Drawing.Size(59, 18)
        Me.lblamt.TabIndex = 6
        Me.lblamt.Text = "lblamt"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(57, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 18)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "VehicleType :"
        '
        'lblvehicletype
        '
        Me.lblvehicletype.AutoSize = True
        Me.lblvehicletype.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvehicletype.ForeColor = System.Drawing.Color.Maroon
        Me.lblvehicletype.Location = New System.Drawing.Point(195, 74)
        Me.lblvehicletype.Name = "lblvehicletype"
        Me.lblvehicletype.Size = New System.Drawing.Size(119, 18)
        Me.lblvehicletype.TabIndex = 8
        Me.lblvehicletype.Text = "lblvehicletype"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(167, 18)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Entry Date / Time :"
        '
        'txtInvno
        '
        Me.txtInvno.AutoSkip = False
        Me.txtInvno.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.txtInvno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvno.CheckKey = BraleNor.BraleNor._CheckKey.Numeric
        Me.txtInvno.CustomCharacterString = Nothing
        Me.txtInvno.DateSeparator = BraleNor.BraleNor._DateSeparator.SLASH
        Me.txtInvno.ErrorMessage = Nothing
        Me.txtInvno.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvno.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtInvno.Location = New System.Drawing.Point(198, 44)
        Me.txtInvno.MaxLength = 8
        Me.txtInvno.Name = "txtInvno"
        Me.txtInvno.RegularExpression = ""
        Me.txtInvno.Size = New System.Drawing.Size(84, 26)
        Me.txtInvno.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblExitDate)
        Me.GroupBox2.Controls.Add(Me.lbltime)
        Me.GroupBox2.Controls.Add(Me.txtInvno)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblvehicletype)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblamt)
        Me.GroupBox2.Controls.Add(Me.lblvehicleno)
        Me.GroupBox2.Controls.Add(Me.lblEntrydate)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 454)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(494, 199)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 18)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Exit Date / Time :"
        '
        'lblExitDate
        '
        Me.lblExitDate.AutoSize = True
        Me.lblExitDate.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExitDate.ForeColor = System.Drawing.Color.Maroon
        Me.lblExitDate.Location = New System.Drawing.Point(195, 174)
        Me.lblExitDate.Name = "lblExitDate"
        Me.lblExitDate.Size = New System.Drawing.Size(53, 18)
        Me.lblExitDate.TabIndex = 15
        Me.lblExitDate.Text = "lblEdt"
        '
        'tmTime
        '
        Me.tmTime.Enabled = True
        '
        'dtpshowtime
        '
        Me.dtpshowtime.CalendarFont = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpshowtime.CustomFormat = "dd-MM-yyyy     hh:mm:ss tt"
        Me.dtpshowtime.Enabled = False
        Me.dtpshowtime.Font = New System.Drawing.Font("Vrinda", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpshowtime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpshowtime.Location = New System.Drawing.Point(519, 616)
        Me.dtpshowtime.Name = "dtpshowtime"
        Me.dtpshowtime.Size = New System.Drawing.Size(260, 27)
        Me.dtpshowtime.TabIndex = 13
        Me.dtpshowtime.Visible = False
        '
        'tmShowAmt
        '
        Me.tmShowAmt.Enabled = True
        Me.tmShowAmt.Interval = 500
        '
        'P1
        '
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(711, 8)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(104, 45)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P1.TabIndex = 8
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'P2
        '
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(203, 11)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(104, 45)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P2.TabIndex = 9
        Me.P2.TabStop = False
        Me.P2.Visible = False
        '
        'Exit_Transaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblentry)
        Me.Controls.Add(Me.lblexit)
        Me.Controls.Add(Me.lstDevices)
        Me.Controls.Add(Me.PicEntry)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PicExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpshowtime)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "Exit_Transaction"
        Me.Text = "Exit Transaction"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PicEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbltrn As System.Windows.Forms.Label
    Friend WithEvents PicExit As System.Windows.Forms.PictureBox
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents PicEntry As System.Windows.Forms.PictureBox
    Friend WithEvents lstDevices As System.Windows.Forms.ListBox
    Friend WithEvents lblexit As System.Windows.Forms.Label
    Friend WithEvents lblentry As System.Windows.Forms.Label
    Friend WithEvents tmEntryExit As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblEntrydate As System.Windows.Forms.Label
    Friend WithEvents lblvehicleno As System.Windows.Forms.Label
    Friend WithEvents lblamt As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblvehicletype As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInvno As BraleNor.BraleNor
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbltime As System.Windows.Forms.Label
    Friend WithEvents tmTime As System.Windows.Forms.Timer
    Friend WithEvents dtpshowtime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblmm As System.Windows.Forms.Label
    Friend WithEvents lblhh As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblExitDate As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblshowAmt As System.Windows.Forms.Label
    Friend WithEvents tmShowAmt As System.Windows.Forms.Timer
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
End Class
