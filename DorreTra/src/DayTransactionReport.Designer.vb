Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DayTransactionReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lblexit As System.Windows.Forms.Label
    Friend WithEvents lblentry As System.Windows.Forms.Label
    Friend WithEvents PicEntry As System.Windows.Forms.PictureBox
    Friend WithEvents PicExit As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dtpto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblamt As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkpending As System.Windows.Forms.CheckBox
    Friend WithEvents cmbVehicletype As System.Windows.Forms.ComboBox
    Friend WithEvents txtVehicleno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintSlip As System.Windows.Forms.Button
    Friend WithEvents cmdPrintSumm As System.Windows.Forms.Button
    Friend WithEvents lblrecords As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TrnId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExitDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VehicleType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vehicleno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mVehicletype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDelAmt As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DtpTF As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DtpTT As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Typed As Object, these three are late-bound; member calls on them are resolved only at run
    ''' time and compile only with Option Strict Off.
    ''' </summary>
    Public exApp As Object
    Public wBook As Object
    Public wSheet As Object
    Dim lDatefrom As Date
    Dim lDateto As Date
    Dim mStrSQL As String
    ''' <summary>
    ''' An open SqlDataReader keeps its connection busy until closed, so this field must be closed
    ''' before the same connection runs another command.
    ''' </summary>
    Dim lreader As SqlDataReader
    Dim iFocus As Integer
    Dim vI As Integer
    ''' <summary>
    ''' Stays Nothing until ReDim gives it a size.
    ''' </summary>
    Dim vWsheet() As String
    Dim strsql As String
    Dim irow As Integer
    Dim TotRecords As Integer

    ''' <summary>
    ''' InitializeComponent must run first: until then every WithEvents control field below is
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing a component throws, so the
        ' form's own resources are still released.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched; components is only disposed when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DtpTF = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Dtpto = New System.Windows.Forms.DateTimePicker()
        Me.DtpTT = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbVehicletype = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtVehicleno = New System.Windows.Forms.TextBox()
        Me.chkpending = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.TrnId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntryDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExitDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VehicleType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vehicleno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mVehicletype = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblentry = New System.Windows.Forms.Label()
        Me.PicEntry = New System.Windows.Forms.PictureBox()
        Me.lblexit = New System.Windows.Forms.Label()
        Me.PicExit = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblrecords = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblamt = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDelAmt = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdPrintSlip = New System.Windows.Forms.Button()
        Me.cmdPrintSumm = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DtpFrom)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.DtpTF)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Dtpto)
        Me.GroupBox1.Controls.Add(Me.DtpTT)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbVehicletype)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtVehicleno)
        Me.GroupBox1.Controls.Add(Me.chkpending)
        Me.GroupBox1.Controls.Add(Me.cmdOK)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 92)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From :"
        '
        'DtpFrom
        '
        Me.DtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.DtpFrom.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(78, 19)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(140, 26)
        Me.DtpFrom.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(228, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Time :"
        '
        'DtpTF
        '
        Me.DtpTF.CustomFormat = "hh:mm tt"
        Me.DtpTF.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTF.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTF.Location = New System.Drawing.Point(292, 19)
        Me.DtpTF.Name = "DtpTF"
        Me.DtpTF.ShowCheckBox = True
        Me.DtpTF.ShowUpDown = True
        Me.DtpTF.Size = New System.Drawing.Size(130, 26)
        Me.DtpTF.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "To :"
        '
        'Dtpto
        '
        Me.Dtpto.CustomFormat = "dd-MMM-yyyy"
        Me.Dtpto.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtpto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtpto.Location = New System.Drawing.Point(78, 54)
        Me.Dtpto.Name = "Dtpto"
        Me.Dtpto.Size = New System.Drawing.Size(140, 26)
        Me.Dtpto.TabIndex = 5
        '
        'DtpTT
        '
        Me.DtpTT.CustomFormat = "hh:mm tt"
        Me.DtpTT.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTT.Location = New System.Drawing.Point(292, 54)
        Me.DtpTT.Name = "DtpTT"
        Me.DtpTT.ShowCheckBox = True
        Me.DtpTT.ShowUpDown = True
        Me.DtpTT.Size = New System.Drawing.Size(130, 26)
        Me.DtpTT.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(440, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 18)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Vehicle Type :"
        '
        'cmbVehicletype
        '
        Me.cmbVehicletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicletype.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVehicletype.Location = New System.Drawing.Point(567, 19)
        Me.cmbVehicletype.Name = "cmbVehicletype"
        Me.cmbVehicletype.Size = New System.Drawing.Size(200, 26)
        Me.cmbVehicletype.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(453, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Vehicle No. :"
        '
        'txtVehicleno
        '
        Me.txtVehicleno.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVehicleno.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtVehicleno.Location = New System.Drawing.Point(567, 54)
        Me.txtVehicleno.MaxLength = 20
        Me.txtVehicleno.Name = "txtVehicleno"
        Me.txtVehicleno.Size = New System.Drawing.Size(200, 26)
        Me.txtVehicleno.TabIndex = 10
        '
        'chkpending
        '
        Me.chkpending.AutoSize = True
        Me.chkpending.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpending.ForeColor = System.Drawing.Color.Maroon
        Me.chkpending.Location = New System.Drawing.Point(785, 21)
        Me.chkpending.Name = "chkpending"
        Me.chkpending.Size = New System.Drawing.Size(165, 22)
        Me.chkpending.TabIndex = 11
        Me.chkpending.Text = "Pending Vehicles"
        Me.chkpending.UseVisualStyleBackColor = True
        Me.chkpending.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(785, 50)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(120, 32)
        Me.cmdOK.TabIndex = 12
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(199, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(130, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.ColumnHeadersHeight = 28
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TrnId, Me.EntryDate, Me.ExitDate, Me.VehicleType, Me.Vehicleno, Me.mAmount, Me.mVehicletype})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Gold
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grid.EnableHeadersVisualStyles = False
        Me.Grid.Location = New System.Drawing.Point(7, 100)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(740, 420)
        Me.Grid.TabIndex = 1
        '
        'TrnId
        '
        Me.TrnId.HeaderText = "Trn. No."
        Me.TrnId.Name = "TrnId"
        Me.TrnId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TrnId.Width = 75
        '
        'EntryDate
        '
        Me.EntryDate.HeaderText = "Entry Date / Time"
        Me.EntryDate.Name = "EntryDate"
        Me.EntryDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EntryDate.Width = 180
        '
        'ExitDate
        '
        Me.ExitDate.HeaderText = "Exit Date / Time"
        Me.ExitDate.Name = "ExitDate"
        Me.ExitDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ExitDate.Width = 180
        '
        'VehicleType
        '
        Me.VehicleType.HeaderText = "Vehicle Type"
        Me.VehicleType.Name = "VehicleType"
        Me.VehicleType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VehicleType.Width = 110
        '
        'Vehicleno
        '
        Me.Vehicleno.HeaderText = "Vehicle No."
        Me.Vehicleno.Name = "Vehicleno"
        Me.Vehicleno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Vehicleno.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'mAmount
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "0.00"
        Me.mAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.mAmount.HeaderText = "Amount"
        Me.mAmount.Name = "mAmount"
        Me.mAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mAmount.Width = 70
        '
        'mVehicletype
        '
        Me.mVehicletype.HeaderText = "mVehicletype"
        Me.mVehicletype.Name = "mVehicletype"
        Me.mVehicletype.Visible = False
        '
        'lblentry
        '
        Me.lblentry.AutoSize = True
        Me.lblentry.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblentry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblentry.Location = New System.Drawing.Point(795, 98)
        Me.lblentry.Name = "lblentry"
        Me.lblentry.Size = New System.Drawing.Size(170, 23)
        Me.lblentry.TabIndex = 2
        Me.lblentry.Text = "*** Entry Image ***"
        '
        'PicEntry
        '
        Me.PicEntry.Location = New System.Drawing.Point(752, 126)
        Me.PicEntry.Name = "PicEntry"
        Me.PicEntry.Size = New System.Drawing.Size(256, 180)
        Me.PicEntry.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEntry.TabIndex = 3
        Me.PicEntry.TabStop = False
        '
        'lblexit
        '
        Me.lblexit.AutoSize = True
        Me.lblexit.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblexit.Location = New System.Drawing.Point(802, 314)
        Me.lblexit.Name = "lblexit"
        Me.lblexit.Size = New System.Drawing.Size(156, 23)
        Me.lblexit.TabIndex = 4
        Me.lblexit.Text = "*** Exit Image ***"
        '
        'PicExit
        '
        Me.PicExit.Location = New System.Drawing.Point(752, 342)
        Me.PicExit.Name = "PicExit"
        Me.PicExit.Size = New System.Drawing.Size(256, 180)
        Me.PicExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicExit.TabIndex = 5
        Me.PicExit.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 636)
        Me.ShapeContainer1.TabIndex = 7
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Maroon
        Me.RectangleShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.RectangleShape1.BorderWidth = 2
        Me.RectangleShape1.Location = New System.Drawing.Point(747, 121)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(266, 190)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.Color.Maroon
        Me.RectangleShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.RectangleShape2.BorderWidth = 2
        Me.RectangleShape2.Location = New System.Drawing.Point(747, 337)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(266, 190)
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblrecords)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblamt)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblDelAmt)
        Me.GroupBox2.Controls.Add(Me.cmdPrint)
        Me.GroupBox2.Controls.Add(Me.cmdPrintSlip)
        Me.GroupBox2.Controls.Add(Me.cmdPrintSumm)
        Me.GroupBox2.Controls.Add(Me.cmdExit)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 524)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1000, 106)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Total Records :"
        '
        'lblrecords
        '
        Me.lblrecords.AutoSize = True
        Me.lblrecords.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrecords.ForeColor = System.Drawing.Color.Maroon
        Me.lblrecords.Location = New System.Drawing.Point(180, 18)
        Me.lblrecords.Name = "lblrecords"
        Me.lblrecords.Size = New System.Drawing.Size(0, 18)
        Me.lblrecords.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(30, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Total Amount :"
        '
        'lblamt
        '
        Me.lblamt.AutoSize = True
        Me.lblamt.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblamt.ForeColor = System.Drawing.Color.Maroon
        Me.lblamt.Location = New System.Drawing.Point(180, 46)
        Me.lblamt.Name = "lblamt"
        Me.lblamt.Size = New System.Drawing.Size(0, 18)
        Me.lblamt.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 18)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Deleted Amount :"
        '
        'lblDelAmt
        '
        Me.lblDelAmt.AutoSize = True
        Me.lblDelAmt.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelAmt.ForeColor = System.Drawing.Color.Maroon
        Me.lblDelAmt.Location = New System.Drawing.Point(180, 74)
        Me.lblDelAmt.Name = "lblDelAmt"
        Me.lblDelAmt.Size = New System.Drawing.Size(0, 18)
        Me.lblDelAmt.TabIndex = 5
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(330, 34)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(143, 41)
        Me.cmdPrint.TabIndex = 6
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdPrintSlip
        '
        Me.cmdPrintSlip.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintSlip.Location = New System.Drawing.Point(490, 34)
        Me.cmdPrintSlip.Name = "cmdPrintSlip"
        Me.cmdPrintSlip.Size = New System.Drawing.Size(143, 41)
        Me.cmdPrintSlip.TabIndex = 7
        Me.cmdPrintSlip.Text = "Print &Slip"
        Me.cmdPrintSlip.UseVisualStyleBackColor = True
        '
        'cmdPrintSumm
        '
        Me.cmdPrintSumm.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintSumm.Location = New System.Drawing.Point(650, 34)
        Me.cmdPrintSumm.Name = "cmdPrintSumm"
        Me.cmdPrintSumm.Size = New System.Drawing.Size(163, 41)
        Me.cmdPrintSumm.TabIndex = 8
        Me.cmdPrintSumm.Text = "Print S&ummary"
        Me.cmdPrintSumm.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(830, 34)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(143, 41)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.TabStop = False
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'DayTransactionReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(1016, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.lblentry)
        Me.Controls.Add(Me.PicEntry)
        Me.Controls.Add(Me.lblexit)
        Me.Controls.Add(Me.PicExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "DayTransactionReport"
        Me.Text = "Day Transaction Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEntry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
