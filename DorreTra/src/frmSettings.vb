''' <summary>
''' A settings menu form in which selecting the first list item shows a caption and description, and
''' clicking it or pressing Enter opens the programme settings dialog modally. Loading the form
''' preselects that item, and a timer toggles the caption's visibility to make it blink.
''' </summary>
Public Class frmSettings

    Private Sub lvItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvItems.Click


        ' Only the first item opens a dialog, and any other selection does nothing.
        If lvItems.Items(0).Selected Then
            frmProgrammeSettings.ShowDialog()
            ' A form shown with ShowDialog is not disposed on close, so it is released here.
            frmProgrammeSettings.Dispose()
        End If
    End Sub
    Private Sub lvItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvItems.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' The click handler ignores its arguments, so passing Nothing is enough.
            lvItems_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub lvItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvItems.SelectedIndexChanged


        If lvItems.Items(0).Selected Then
            lblCaptions.Text = "Programme Settings"
            lblDescription.Text = "Settings related to Programs can be Changed as per user requirnment. eg. Address Setting, Phone Number Setting, Financial Year Setting, Printer Setting Etc"

        Else
            ' Any other selection, or none at all, blanks both labels.
            lblCaptions.Text = ""
            lblDescription.Text = ""
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Selected raises SelectedIndexChanged, which fills the labels as the form opens.
        lvItems.Items(0).Selected = True
    End Sub

    Private Sub tmCaption_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmCaption.Tick
        lblCaptions.Visible = Not lblCaptions.Visible
    End Sub
End Class
