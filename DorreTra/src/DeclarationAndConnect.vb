' Holds the application-wide connection, report, user, company and fiscal-year state shared as
' globals, and the routines that open the SQL Server connections and look for database backups.
' Connect reads the server from ServerName.txt and combines it with gDBaseName, which must already
' be set, then records gServerName; ConnectMaster and GenDsn build on that value, so Connect has
' to run first. Any connection failure shows a message and ends the process. RestoreDatabase finds
' a backup folder either from the control table's drive letter or by scanning every drive, and
' delegates the per-file check to CheckBackUpFileExists.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports CrystalDecisions.CrystalReports.Engine

Module DeclarationAndConnect
    'DataBase Related
    Public gClsDA As New DataAccess
    Public gServerName, gDBaseName, gTransactionType As String
    Public gSCB As New SqlCommandBuilder
    ''' <summary>
    ''' Both variables get their own SqlConnection instance: db for the working database and
    ''' dbMaster for the Master catalog.
    ''' </summary>
    Public db, dbMaster As New SqlConnection
    Public gRPT As New ReportClass
    Public gUser, gEncryptUser, gPassword, gEncryptPassword, gDRights, gMRights, gBackupDrive, gMachineName As String
    Public gLedgerRefresh, gLedgerSearchRefresh As Boolean
    Public sysip As String
    'General Purpose
    Public gState() As String = {"ALL", "ANDAMAN AND NICOBAR ISLANDS", "ANDHRA PRADESH", "ARUNACHAL PRADESH", "ASSAM", "BIHAR", "CHANDIGARH", "CHHATTISGARH", "DADRA AND NAGAR HAVELI", "DAMAN AND DIU", "DELHI", "GOA", "GUJARAT", "HARYANA", "HIMACHAL PRADESH", "JAMMU AND KASHMIR", "JHARKHAND", "KARNATAKA", "KERALA", "LAKSHADWEEP", "MADHYA PRADESH", "MAHARASHTRA", "MANIPUR", "MEGHALAYA", "MIZORAM", "NAGALAND", "ORISSA", "PUDUCHERRY", "PUNJAB", "RAJASTHAN", "SIKKIM", "TAMIL NADU", "TRIPURA", "UTTAR PRADESH", "UTTARAKHAND", "WEST BENGAL"}
    Public gCurrDate As Date
    Public Const gDecPlaces = "#0.00"
    Public gMasterRights, gCompName, gCompAddress, gCompAddress1, gCompAddress2, gCompTel, gCompTIN As String
    Public gFyear As Long
    Public gFyearFrom, gFyearTo As Date
    Public gSPLock, gCaskLock, gBankLock As Date
    Public gDefBank As Long
    Public gPrintDestination, gParkingMode As Integer
    Public gExitPrinting, gBusParking, gVehNoMandatory, gAdvImageCap As String
    Public gRemVeh As Boolean
    Public gGraceTime As Integer


    Public Function Connect() As Boolean
        On Error GoTo Err_Handler
        ' A missing ServerName.txt raises an error that jumps to Err_Handler, which ends the
        ' application.
        Dim oReader As IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(My.Application.Info.DirectoryPath & "\ServerName.txt")
        Dim ServerName As String
        ServerName = oReader.ReadLine()
        ' An empty file makes ReadLine return Nothing, which VB's string comparison treats as
        ' equal to "", so that case also stops here.
        If ServerName = "" Then
            MsgBox("Server Name not specified", MsgBoxStyle.Critical)
            End
        End If
        oReader.Close()
        Dim DBName As String
        DBName = gDBaseName
        ' The database name is not read from the file; it comes from gDBaseName, so it must be
        ' assigned before calling. The application ends whichever button is pressed.
        If gDBaseName = "" Then
            MsgBox("Database Name not specified", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical)
            End
        End If

        ' For example, server SRV and database Acc give "data source = SRV;Integrated
        ' Security=True;Initial catalog=Acc;Connect Timeout=600", using the Windows login rather
        ' than a SQL password.
        db.ConnectionString = "data source = " & ServerName & ";Integrated Security=True;Initial catalog=" & DBName & ";Connect Timeout=600"
        db.Open()
        ' gServerName is stored only after Open succeeds, so later callers never see a server that
        ' failed to connect.
        gServerName = ServerName
        Return False
        Exit Function
Err_Handler:
        ' Both branches report the error and terminate; error 5 shows only its description, and
        ' any other error also shows its number.
        Select Case Err.Number
            Case 5
                MsgBox(Err.Description, MsgBoxStyle.Critical)
                End
            Case Else
                MsgBox(Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Critical)
                End
        End Select
    End Function
    Public Sub ConnectMaster()
        ' Relies on gServerName, which only Connect sets.
        dbMaster.ConnectionString = "data source = " & gServerName & ";Integrated Security=True;Initial catalog=Master;Connect Timeout=600"
        Try
            dbMaster.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
    End Sub

    Public Sub GenDsn()
        Dim F, FileSys
        Dim DsnFolder
        FileSys = Nothing
        DsnFolder = "C:\Program Files\Common Files\ODBC\Data Sources"

        FileSys = CreateObject("Scripting.FileSystemObject")
        ' Any existing Dorretra.dsn is deleted, so the file always reflects the current
        ' gServerName and gDBaseName.
        If FileSys.FileExists(DsnFolder & "\Dorretra.dsn") Then
            FileSys.DeleteFile(DsnFolder & "\Dorretra.dsn", True)
        End If
        F = FileSys.CreateTextFile(DsnFolder & "\Dorretra.dsn", True)

        F.WriteLine("[Odbc]()")
        F.WriteLine("DRIVER=SQL Server")
        F.WriteLine("DATABASE=" & gDBaseName)
        F.WriteLine("Trusted_Connection = Yes")
        F.WriteLine("SERVER=" & gServerName)
        F.Close()
    End Sub
    ''' <summary>
    ''' This function was created to validate if a Backup folder 
    ''' exists in all the letters.
    ''' </summary>
    Public Function RestoreDatabase(Optional ByVal FromConnect As Boolean = False) As Boolean

        Dim BDrive, BPath As String
        BDrive = ""
        BPath = ""
        If FromConnect <> True Then
            Dim Dr As SqlDataReader = gClsDA.GetRecords("Select BackupDrive from control")
            Do While Dr.Read
                ' An empty BackupDrive falls back to C:\; otherwise a stored drive letter D
                ' becomes "D:\", giving "D:\BackUp " followed by the product name. If the table
                ' has several rows, the last one read wins.
                BDrive = IIf(Dr(0).ToString = "", "C:\", Dr(0).ToString & ":\")
                BPath = BDrive & "BackUp " & System.Windows.Forms.Application.ProductName
            Loop
            Dr.Close()
            RestoreDatabase = CheckBackUpFileExists(BPath)
        Else
            ' Drive names already end in ":\", so they concatenate directly; the scan stops at the
            ' first drive whose backup folder holds a file.
            For BDriveCode As Byte = 0 To My.Computer.FileSystem.Drives.Count - 1
                BDrive = My.Computer.FileSystem.Drives(BDriveCode).Name
                BPath = BDrive & "BackUp " & System.Windows.Forms.Application.ProductName
                If CheckBackUpFileExists(BPath) Then
                    RestoreDatabase = True
                    Exit For
                End If
            Next
        End If

        If RestoreDatabase Then
        End If

    End Function
    ''' <summary>
    ''' This function validates that at least one backup file is
    ''' present in a given path
    ''' </summary>
    Private Function CheckBackUpFileExists(ByVal LPath As String) As Boolean
        ' Returns True if any of fourteen files exists: gDBaseName.bak or ESOPTICAL.bak under the
        ' SUNDAY through SATURDAY Data subfolders. Every check runs even after a match, and the
        ' result stays False when none is found.
        Dim blnFileExists As Boolean = My.Computer.FileSystem.FileExists(LPath & "\SUNDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\MONDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\TUESDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\WEDNESDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\THURSDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\FRIDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\SATURDAY\Data\" & gDBaseName & ".bak")
        If blnFileExists Then CheckBackUpFileExists = True

        ' The second set checks the fixed name ESOPTICAL.bak in the same seven weekday folders,
        ' independent of gDBaseName.
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\SUNDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\MONDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\TUESDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\WEDNESDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\THURSDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\FRIDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True
        blnFileExists = My.Computer.FileSystem.FileExists(LPath & "\SATURDAY\Data\ESOPTICAL.bak")
        If blnFileExists Then CheckBackUpFileExists = True

    End Function

End Module
