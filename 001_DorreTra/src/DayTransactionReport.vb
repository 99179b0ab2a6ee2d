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
End Class
