''' <summary>
''' The MDI parent that LoginForm shows after a good password. Its menu opens each screen as a child
''' through ShowForm, and its status strip carries the messages of ShowHideMessage.
''' </summary>
Public Class MainScreen

    Private Sub MainScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = gCompName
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
