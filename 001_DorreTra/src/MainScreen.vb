''' <summary>
''' The MDI parent that LoginForm shows after a good password. Its menu opens each screen as a child
''' through ShowForm, and its status strip carries the messages of ShowHideMessage.
''' </summary>
Public Class MainScreen

    Private Sub MainScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = gCompName
    End Sub

    Private Sub VehicleTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleTypeToolStripMenuItem.Click
        ShowForm(VehicleType, Me)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
