''' <summary>
''' The MDI parent that LoginForm shows after a good password. Its menu opens each screen as a child
''' through ShowForm, and its status strip carries the messages of ShowHideMessage.
''' </summary>
Public Class MainScreen

    ' Security codes, one a screen (group / subgroup / description in frmSecurityLevel); 9 is never
    ' listed by frmSecurityLevel, so it is not used:
    '   TRANSACTION / TRANSACTION: 1 Entry, 2 Exit, 3 Slip Lost
    '   REPORT / REPORT:           4 Day Transaction Report
    '   OTHERS / MASTER:           5 Vehicle Type
    '   OTHERS / UTILITY:          6 Users, 7 Change User, 8 Settings, 10 Backup
    Private Sub MainScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = gCompName
        AddSecurity("TRANSACTION", "TRANSACTION", "ENTRY", 1)
        AddSecurity("TRANSACTION", "TRANSACTION", "EXIT", 2)
        AddSecurity("TRANSACTION", "TRANSACTION", "SLIP LOST", 3)
        AddSecurity("REPORT", "REPORT", "DAY TRANSACTION REPORT", 4)
        AddSecurity("OTHERS", "MASTER", "VEHICLE TYPE", 5)
        AddSecurity("OTHERS", "UTILITY", "USERS", 6)
        AddSecurity("OTHERS", "UTILITY", "CHANGE USER", 7)
        AddSecurity("OTHERS", "UTILITY", "SETTINGS", 8)
        AddSecurity("OTHERS", "UTILITY", "BACKUP", 10)
    End Sub

    ''' <summary>Whether the user may open the screen of this security code; says so when not.</summary>
    Private Function Allowed(ByVal LCode As Integer) As Boolean
        Allowed = Not SecurityLock(gUser, LCode)
        If Not Allowed Then MsgBox("Access Denied", MsgBoxStyle.Critical)
    End Function

    Private Sub UsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersToolStripMenuItem.Click
        If Allowed(6) Then ShowForm(frmCreateUsers, Me)
    End Sub

    Private Sub ChangeUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeUserToolStripMenuItem.Click
        If Allowed(7) Then ShowForm(frmChangeUser, Me)
    End Sub

    Private Sub MainScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Mono validates every box of every open screen before closing; an empty one is no reason to stay.
        e.Cancel = False
    End Sub

    ' Entry and exit share the one capture window (hHwnd), so each disables the other's item while
    ' it is open; their Exit buttons enable it again.
    Private Sub EntryTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryTransactionToolStripMenuItem.Click
        If Not Allowed(1) Then Exit Sub
        ExitTransactionToolStripMenuItem.Enabled = False
        EntryTransaction.Mode = "A"
        ShowForm(EntryTransaction, Me)
    End Sub

    Private Sub ExitTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitTransactionToolStripMenuItem.Click
        If Not Allowed(2) Then Exit Sub
        EntryTransactionToolStripMenuItem.Enabled = False
        ShowForm(Exit_Transaction, Me)
    End Sub

    Private Sub DayTransactionReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayTransactionReportToolStripMenuItem.Click
        If Allowed(4) Then ShowForm(DayTransactionReport, Me)
    End Sub

    Private Sub VehicleTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleTypeToolStripMenuItem.Click
        If Allowed(5) Then ShowForm(VehicleType, Me)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SlipLostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipLostToolStripMenuItem.Click
        If Allowed(3) Then ShowForm(frmSlipLost, Me)
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        If Allowed(8) Then ShowForm(frmSettings, Me)
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        If Allowed(10) Then ShowForm(frmBackUp, Me)
    End Sub
End Class
