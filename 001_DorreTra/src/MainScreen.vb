''' <summary>
''' The MDI parent that LoginForm shows after a good password. Its menu opens each screen as a child
''' through ShowForm, and its status strip carries the messages of ShowHideMessage.
''' </summary>
Public Class MainScreen

    Private Sub MainScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = gCompName
    End Sub

    ' Entry and exit share the one capture window (hHwnd), so each disables the other's item while
    ' it is open; their Exit buttons enable it again.
    Private Sub EntryTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntryTransactionToolStripMenuItem.Click
        ExitTransactionToolStripMenuItem.Enabled = False
        EntryTransaction.Mode = "A"
        ShowForm(EntryTransaction, Me)
    End Sub

    Private Sub ExitTransactionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitTransactionToolStripMenuItem.Click
        EntryTransactionToolStripMenuItem.Enabled = False
        ShowForm(Exit_Transaction, Me)
    End Sub

    Private Sub DayTransactionReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayTransactionReportToolStripMenuItem.Click
        ShowForm(DayTransactionReport, Me)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SlipLostToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlipLostToolStripMenuItem.Click
        ShowForm(frmSlipLost, Me)
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        ShowForm(frmSettings, Me)
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupToolStripMenuItem.Click
        ShowForm(frmBackUp, Me)
    End Sub
End Class
