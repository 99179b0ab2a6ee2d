''' <summary>
''' Opened by the GENSERIAL and GENAMC maintenance passwords (lMode "AMC"). Licence keys are not
''' generated: the dialog only opens and closes.
''' </summary>
Public Class FrmGenSerial
    Public lMode As String

    Private Sub FrmGenSerial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If lMode = "AMC" Then Me.Text = "Generate AMC Serial"
    End Sub
End Class
