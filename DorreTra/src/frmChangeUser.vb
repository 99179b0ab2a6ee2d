Imports System.Data.SqlClient

Public Class frmChangeUser

    Private mStrsql As String
    Private mReader As SqlDataReader
    Private mMyPassWord As String
    ''' <summary>
    ''' Looks up the user by encrypted password alone. A match replaces the signed-in globals; no
    ''' match restores the previous user.
    ''' </summary>
    Private Sub CmdChangeUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChangeUser.Click
        Dim lSignedIn As String = gUser
        ' Cleared so that an empty gUser after the loop means no row matched.
        gUser = ""
        Dim lMyPassWord As String = Trim(txtPass.Text)
        If db.State = ConnectionState.Open Then db.Close()
        Call Connect()
        ' Single quotes in the encrypted text are doubled so it stays inside the quoted SQL
        ' literal.
        mStrsql = "Select username,pwd,drights,mrights from users where pwd = '" & Replace(EncryptPassword(lMyPassWord, "E"), "'", "''") & "'"
        mReader = gClsDA.GetRecords(mStrsql)
        ' If several users share the password, the last row read sets the globals.
        Do While mReader.Read
            gUser = mReader.Item(0).ToString
            gEncryptUser = mReader.Item(0).ToString
            gPassword = lMyPassWord
            gEncryptPassword = mReader.Item(1).ToString
            gDRights = EncryptSecurityLevel("D", mReader("Drights").ToString, 987, mReader("UserName").ToString)
            gMRights = EncryptSecurityLevel("D", mReader("mrights").ToString, 654, mReader("UserName").ToString)
        Loop
        ' This runs even when no row matched, so gMasterRights then takes whatever gMRights
        ' already held.
        gMasterRights = gMRights
        mReader.Close()

        db.Close()
        If Trim(gUser) <> "" Then
            Me.Dispose()
            Me.Close()
        Else
            ' Puts back the user who was signed in before the attempt.
            gUser = lSignedIn
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            db.Close()
            dbMaster.Close()
            txtPass.Text = ""
        End If
        db.Close()
    End Sub

    Private Sub frmChangeUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub txtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown
        ' Enter submits the password the same way as clicking the button.
        If e.KeyCode = Keys.Enter Then
            CmdChangeUser.PerformClick()
        End If
    End Sub
End Class
