Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb

Public Class frmBackUp

    ''' <summary>
    ''' lPath is the destination folder; Load sets a default, cmdOpen replaces it, and
    ''' OK_Button_Click empties it, recreates it and copies into it.
    ''' </summary>
    Dim lPath, lPathFrom As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim str As String, lsqlstring As String
        Dim lMyReader As SqlDataReader
        Dim lCmd As SqlCommand
        On Error GoTo BackUpErr
        Call ShowHideMessage(True, "D", "")

        ' Finds a BACKUP DATABASE command running on the current database from another machine;
        ' this session's own net_address is excluded, so only backups started elsewhere stop this
        ' one.
        lsqlstring = "select * from sysprocesses where dbid = db_id('" & gDBaseName & "') " & "and ltrim(cmd) = 'BACKUP DATABASE' and net_address not in " & "(select net_address from sysprocesses where spid = @@spid)"
        lMyReader = gClsDA.GetRecordsMaster(lsqlstring)

        ' A matching row means another host is already backing up, so the form closes without
        ' starting a second backup.
        If lMyReader.Read = True Then
            MsgBox("Database BackUp currently under process at " & lMyReader.Item("HostName").ToString(), MsgBoxStyle.Information)
            lMyReader.Close()
            Me.Close()
            Call ShowHideMessage(False, "D", "")
            Exit Sub
        End If
        lMyReader.Close()
        ' Disabled for the duration of the backup; both the success path and BackUpErr turn it
        ' back on.
        OK_Button.Enabled = False

        ' Data is deleted and recreated so that it holds only the .bak file written below.
        If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath.ToString & "\Data") = True Then
            My.Computer.FileSystem.DeleteDirectory(My.Application.Info.DirectoryPath.ToString & "\Data", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath.ToString & "\Data")

        ' Writes <app folder>\Data\<database>.bak.
        str = "BACKUP DATABASE " & gDBaseName & " TO DISK='" & My.Application.Info.DirectoryPath.ToString & "\Data\" & gDBaseName & ".bak' WITH COMPRESSION"
        gClsDA.InsertUpdateDeleteRecord(str, 0)
        db.Close()

        ' The UPDATE has no WHERE clause, so every row of control gets the new time.
        str = "update control set LastBackup = @Date"
        If db.State = ConnectionState.Closed Then Connect()
        lCmd = New SqlCommand(str, db)
        lCmd.Parameters.Add(New SqlParameter("@Date", SqlDbType.DateTime)).Value = Now
        lCmd.ExecuteNonQuery()
        db.Close()

        ' Copy files to CD Here
        lPathFrom = My.Application.Info.DirectoryPath.ToString
        ' Deleting and recreating the weekday folder means each run replaces the copy made on the
        ' same weekday before it. For example, this Monday's backup overwrites last Monday's.
        If My.Computer.FileSystem.DirectoryExists(lPath) = True Then
            My.Computer.FileSystem.DeleteDirectory(lPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(lPath)
        lPath = lPath & "\"
        ' Copies the whole application folder, including Data and the new .bak, overwriting any
        ' files already there.
        My.Computer.FileSystem.CopyDirectory(lPathFrom, lPath, True)

        OK_Button.Enabled = True

        Call ShowHideMessage(False, "D", "")
        Me.Close()
        Me.Dispose()
        Exit Sub

' Any failure after On Error lands here; the form stays open with OK enabled so the user can
' retry.
BackUpErr:
        MsgBox(Err.Description, , "Error In BackUp")
        OK_Button.Enabled = True
        Call ShowHideMessage(False, "D", "")

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmBackUp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OK_Button.Focus()
    End Sub

    Private Sub frmBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Weekday and WeekdayName both count from Sunday, so a Tuesday gives 3 and then the full
        ' name "Tuesday". An assembly named App would therefore back up to D:\Backup App\Tuesday.
        lPath = "D:\" & "Backup " & My.Application.Info.AssemblyName.ToString & "\" & WeekdayName(Weekday(Now), False, FirstDayOfWeek.Sunday)
        lblPath.Text = lPath
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If fileDB.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The label shows the chosen folder, while lPath also gets the weekday subfolder appended.
        lblPath.Text = fileDB.SelectedPath
        lPath = lblPath.Text & "\" & WeekdayName(Weekday(Now), False, FirstDayOfWeek.Sunday)

    End Sub

    Private Sub tmBackup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBackup.Tick
        ' Flipping Visible on each tick makes the label blink.
        lblBackup.Visible = Not lblBackup.Visible
    End Sub
End Class
