Imports System.data.SqlClient
''' <summary>
''' Lists users in a grid and lets the operator add, edit or delete them and assign or copy their
''' security levels. Each grid row holds a serial number in column 0 and the name with one leading
''' space in column 1. Column 2 holds a password only while it is shown, columns 3 and 4 hold the
''' decoded default and master rights, column 5 a fixed "M", column 6 the decoded password and
''' column 7 a copy-rights marker.
''' </summary>
Public Class frmCreateUsers
    ''' <summary>
    ''' SQL text shared by all handlers; each method rebuilds it before every query, so it never
    ''' carries meaning between calls.
    ''' </summary>
    Dim mStrsql As String
    ''' <summary>
    ''' "A" while adding and "M" while modifying; UpdateTable, CheckUserName and checkpassword
    ''' branch on it, so it must be set by CmdAdd_Click or cmdEdit_Click before saving.
    ''' </summary>
    Dim mMode As String
    ''' <summary>
    ''' Grid row last edited or assigned. UpdateTable reads the old user name from this row, and the
    ''' Activated handler returns the cursor here, except when it is 0.
    ''' </summary>
    Dim mGridrow As Integer
    ''' <summary>
    ''' Transaction shared by the methods; each block begins it, commits it and sets it back to
    ''' Nothing before the next block begins a new one.
    ''' </summary>
    Dim mSqltran As SqlTransaction
    ''' <summary>
    ''' Copy-rights state: 0 means idle, 1 means waiting for the source row and 2 means waiting for
    ''' the target row; Grid_KeyDown advances it on Enter.
    ''' </summary>
    Dim mCopyRights As Integer

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal, e.g. it's becomes
    ''' it''s; every user name and encrypted value built into SQL here passes through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' The first press only leaves the edit panel: it returns focus to the grid, clears the
        ' entry boxes and locks the panel. A press made while the grid already has focus closes
        ' the form.
        If Grid.Focused = False Then
            Grid.Focus()
            ResetGpb()
            GpbSave.Enabled = False
        Else
            Me.Close()
        End If
    End Sub

    Private Sub FrmCreateUsers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Mono validates every box before a form closes, and the empty entry boxes refuse.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Prepares the panel for a new user, with both rights set to "N" as their starting value; the
    ''' row is written only when btnSave_Click calls UpdateTable with mMode "A".
    ''' </summary>
    Private Sub CmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        GpbSave.Enabled = True
        Me.txtUserName.Focus()
        mMode = "A"
        txtDefaultRight.Text = "N"
        txtMasterRight.Text = "N"
        txtUserName.Text = ""
        txtPassword.Text = ""
        txtConfirmPassword.Text = ""

    End Sub

    Private Sub FrmCreateUsers_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Restores the cursor after returning from another form such as the security-level screen;
        ' a remembered row of 0 is left alone.
        If mGridrow <> 0 Then
            Me.Grid.CurrentCell = Me.Grid.Item(1, mGridrow)
            Me.Grid.Focus()
        End If
    End Sub

    Private Sub FrmCreateUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call PickUsers()
        GpbSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Reloads the grid from the users table, skipping ESPL and putting MASTER first, then the rest
    ''' by name; rights and passwords are decoded for display.
    ''' </summary>
    Private Sub PickUsers()
        On Error GoTo PickUsersErr
        Dim mcounter As Integer
        ' Setting the count to 0 first discards every old row, so the grid then holds exactly 25
        ' blank rows before filling.
        Grid.RowCount = 0
        Grid.RowCount = 25

        mStrsql = "select * from users where username<>'ESPL' order by case when username='MASTER' then 1 else 2 end,username"
        Dim mDr As SqlDataReader
        mDr = gClsDA.GetRecords(mStrsql)
        mcounter = 0
        Do While mDr.Read
            ' The grid already has 25 rows, so a row is added for each user after the 17th; with
            ' 30 users the grid ends at 38 rows, which leaves spare blank rows below the data.
            If mcounter > 16 Then Grid.RowCount += 1
            Grid.Item(0, mcounter).Value = mcounter + 1
            ' The leading space is kept in the cell, so other code must Trim before comparing
            ' names, or compare against " MASTER" as Grid_KeyDown does.
            Grid.Item(1, mcounter).Value = Space(1) & mDr("UserName")
            ' The user name is passed along with each fixed number, so the stored value decodes
            ' only for the same name; renaming a user therefore needs the re-encoding done in
            ' UpdateTable.
            Grid.Item(3, mcounter).Value = EncryptSecurityLevel("D", mDr("Drights").ToString, 987, mDr("UserName").ToString)
            Grid.Item(4, mcounter).Value = EncryptSecurityLevel("D", mDr("mrights").ToString, 654, mDr("UserName").ToString)
            Grid.Item(5, mcounter).Value = "M"
            Grid.Item(6, mcounter).Value = EncryptPassword(mDr("Pwd").ToString, "D")
            ' After a reload, rows whose password was being shown keep showing the fresh decoded
            ' password from column 6.
            If Trim(Grid.Item(2, mcounter).Value) <> "" Then
                Grid.Item(2, mcounter).Value = Grid.Item(6, mcounter).Value
            End If
            mcounter += 1
        Loop
        mDr.Close()
        Exit Sub
PickUsersErr:
        Select Case Err.Number
            ' Runtime error 94 (invalid use of Null) resumes at the next statement, so a Null
            ' column skips one cell instead of ending the load.
            Case 94
                Resume Next
            Case Else
                MsgBox(Err.Number & " " & Err.Description)
                If Not mDr Is Nothing Then mDr.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Gives the selected user a securitylevel row for every security code they lack, encoded from
    ''' their default right, then opens the security-level form for that user. Blank rows and MASTER
    ''' are ignored.
    ''' </summary>
    Private Sub cmdAssignSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssignSecurity.Click

        If Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "" Or Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "MASTER" Then
            Grid.Focus()
            Exit Sub
        End If

        mGridrow = Grid.CurrentRow.Index

        ' The user's existing codes are wrapped in a view so the following query can LEFT JOIN
        ' against them and keep only the missing codes.
        mStrsql = "select code from securitylevel where username='" & SqlText(Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)) & "'"
        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction
        ' A GUID in "N" format is 32 hex digits with no hyphens, so the view name is a valid
        ' identifier and never clashes with another session's view.
        Dim mView As String = "Slevel" & Guid.NewGuid.ToString("N")
        mStrsql = "CREATE VIEW " & mView & " AS " & mStrsql
        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
        mSqltran.Commit()
        mSqltran = Nothing
        mStrsql = "SELECT DISTINCT security.code, [group], subgroup,[desc] FROM security LEFT JOIN " & mView & " slevel ON security.code = slevel.code Where slevel.code is null"
        Dim mCounter As Integer, mDr As SqlDataReader
        ' The array starts with two slots and grows by one per row read, so its length is always
        ' the row count plus 2; the insert loop below stops at Length - 2, e.g. 3 missing codes
        ' give length 5 and indexes 0 to 2.
        Dim mcodes() As Integer = New Integer(1) {}
        mDr = gClsDA.GetRecords(mStrsql)
        Do While mDr.Read
            ReDim Preserve mcodes(mcodes.GetUpperBound(0) + 1)
            mcodes(mCounter) = mDr("code")
            mCounter += 1
        Loop
        mDr.Close()
        mCounter = 0
        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction
        Do While mCounter <> mcodes.Length - 2
            ' Each new row's status is the user's default right from column 3, encoded with the
            ' code and the user name, matching how UpdateTable encodes new users.
            mStrsql = "insert into securitylevel(username,code,status) values ('" & SqlText(Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)) & "'," & mcodes(mCounter) & ",'" & SqlText(EncryptSecurityLevel("E", Trim(Grid.Item(3, Grid.CurrentRow.Index).Value), mcodes(mCounter), Trim(Grid.Item(1, Grid.CurrentRow.Index).Value))) & "')"
            gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
            mCounter += 1
        Loop
        mSqltran.Commit()
        mSqltran = Nothing
        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction
        ' The view is dropped in its own transaction, after the inserts are committed, since it is
        ' needed only for the join above.
        mStrsql = "DROP VIEW " & mView
        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
        mSqltran.Commit()
        mSqltran = Nothing
        db.Close()
        frmSecurityLevel.lblUserName.Text = Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)
        ShowForm(frmSecurityLevel, MainScreen)
    End Sub

    ''' <summary>
    ''' Deletes the selected user and all of their securitylevel rows in one transaction, after a
    ''' Yes/No prompt that defaults to No. Blank rows and MASTER are refused.
    ''' </summary>
    Private Sub cmdDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteUser.Click
        Dim mCurRow As Integer
        If Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "" Or Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "MASTER" Then
            Grid.Focus()
            Exit Sub
        End If

        If MsgBox("Want To Delete User " & Grid.Item(1, Grid.CurrentRow.Index).Value, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Grid.Focus()
            Exit Sub
        End If
        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction
        mStrsql = "delete from users where username = '" & SqlText(Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)) & "'"
        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
        mStrsql = "delete from securitylevel where username = '" & SqlText(Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)) & "'"
        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
        mSqltran.Commit()
        mSqltran = Nothing
        db.Close()
        mCurRow = Grid.CurrentRow.Index
        ' One blank row is appended after the removal so the grid keeps its size, and it never
        ' drops below 16 rows.
        Grid.Rows.RemoveAt(Grid.CurrentRow.Index)
        Grid.RowCount += 1
        If Grid.RowCount < 16 Then Grid.RowCount = 16
        Grid.Focus()
    End Sub

    ''' <summary>
    ''' Loads the selected row into the panel for modification. For MASTER only the password can
    ''' change, so the name and rights boxes are disabled.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "" Then
            Grid.Focus()
            Exit Sub
        End If
        GpbSave.Enabled = True
        mMode = "M"
        Me.txtUserName.Text = Trim(Grid.Item(1, Grid.CurrentRow.Index).Value)
        Me.txtPassword.Text = Trim(Grid.Item(6, Grid.CurrentRow.Index).Value)
        Me.txtConfirmPassword.Text = Trim(Grid.Item(6, Grid.CurrentRow.Index).Value)
        Me.txtDefaultRight.Text = Trim(Grid.Item(3, Grid.CurrentRow.Index).Value)
        Me.txtMasterRight.Text = Trim(Grid.Item(4, Grid.CurrentRow.Index).Value)
        mGridrow = Grid.CurrentRow.Index
        If Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "MASTER" Then
            txtUserName.Enabled = False
            txtDefaultRight.Enabled = False
            txtMasterRight.Enabled = False
            txtPassword.Focus()
        Else
            txtUserName.Enabled = True
            txtDefaultRight.Enabled = True
            txtMasterRight.Enabled = True
            txtUserName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Repeats the checks of the Validating handlers so Save cannot write empty fields or
    ''' mismatched passwords, then writes the data, clears the panel and returns to the grid.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Trim(txtUserName.Text) = "" Then
            txtUserName.Focus()
            Exit Sub
        ElseIf Trim(txtPassword.Text) = "" Then
            txtPassword.Focus()
            Exit Sub
        ElseIf Trim(txtConfirmPassword.Text) = "" Or Trim(txtConfirmPassword.Text) <> Trim(txtPassword.Text) Then
            txtConfirmPassword.Focus()
            Exit Sub
        ElseIf Trim(txtDefaultRight.Text) = "" Then
            txtDefaultRight.Focus()
            Exit Sub
        ElseIf Trim(txtMasterRight.Text) = "" Then
            txtMasterRight.Focus()
            Exit Sub
        End If
        UpdateTable()
        ResetGpb()
        Me.GpbSave.Enabled = False
        Me.Grid.Focus()
    End Sub
    ''' <summary>
    ''' Writes the panel to the database and reloads the grid. Modify mode updates the users row
    ''' found by its old name; add mode inserts the user plus one securitylevel row per security
    ''' code.
    ''' </summary>
    Private Sub UpdateTable()
        Dim mCode As Integer, mCodes() As Integer = New Integer(1) {}
        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction
        ' The transaction begun above is committed at the end unless a rename commits it first and
        ' opens another.
        If mMode = "M" Then
            mStrsql = "update users set users.pwd = '" & SqlText(EncryptPassword(Trim(Me.txtPassword.Text), "E")) & "',username='" & SqlText(Trim(Me.txtUserName.Text)) & "',drights='" & SqlText(EncryptSecurityLevel("E", Me.txtDefaultRight.Text, 987, Trim(Me.txtUserName.Text))) & "',Mrights='" & SqlText(EncryptSecurityLevel("E", Me.txtMasterRight.Text, 654, Trim(Me.txtUserName.Text))) & "' where username = '" & SqlText(Trim(Grid.Item(1, mGridrow).Value)) & "'"
            gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
            ' Statuses are encoded with the user name, so after a rename each one is decoded under
            ' the old name and encoded again under the new one.
            If Trim(Grid.Item(1, mGridrow).Value) <> Trim(Me.txtUserName.Text) Then
                mStrsql = "update securitylevel set username = '" & SqlText(Trim(Me.txtUserName.Text)) & "' where username ='" & SqlText(Trim(Grid.Item(1, mGridrow).Value)) & "'"
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
                ' The rename is committed before the read below, so the reader sees the
                ' securitylevel rows under their new name.
                mSqltran.Commit()
                mSqltran = Nothing
                mStrsql = "Select * from Securitylevel where username  = '" & SqlText(Trim(Me.txtUserName.Text)) & "'"
                Dim mDr As SqlDataReader, mStatus(1) As String
                mDr = gClsDA.GetRecords(mStrsql)
                Do While mDr.Read
                    ReDim Preserve mCodes(mCodes.GetUpperBound(0) + 1)
                    ReDim Preserve mStatus(mStatus.GetUpperBound(0) + 1)
                    mCodes(mCode) = mDr("code")
                    mStatus(mCode) = mDr("status").ToString
                    mCode += 1
                Loop
                mDr.Close()
                Dim mCounter As Integer = 0
                If db.State = ConnectionState.Closed Then Connect()
                mSqltran = db.BeginTransaction
                ' The arrays hold two extra slots, as in cmdAssignSecurity_Click, so the loop runs
                ' once per row read; with no rows the length is 2 and it does not run.
                Do Until mCounter = mCodes.Length - 2
                    mStrsql = "Update securitylevel set status = '" & SqlText(EncryptSecurityLevel("E", EncryptSecurityLevel("D", mStatus(mCounter), mCodes(mCounter), Trim(Grid.Item(1, mGridrow).Value)), mCodes(mCounter), Trim(Me.txtUserName.Text))) & "' where username = '" & SqlText(Trim(Me.txtUserName.Text)) & "' and code = " & mCodes(mCounter)
                    gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
                    mCounter += 1
                Loop

            End If
        Else
            mCode = 0
            If mMode = "A" Then
                mStrsql = "insert into users (username,Pwd,drights,mrights) values ('" & SqlText(Trim(Me.txtUserName.Text)) & "','" & SqlText(EncryptPassword(Trim(Me.txtPassword.Text), "E")) & "','" & SqlText(EncryptSecurityLevel("E", Me.txtDefaultRight.Text, 987, Trim(Me.txtUserName.Text))) & "','" & SqlText(EncryptSecurityLevel("E", Me.txtMasterRight.Text, 654, Trim(Me.txtUserName.Text))) & "')"
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
                ' The rows are first filled with the plain default right so that every code
                ' exists; the loop below replaces each status with a value encoded for its own
                ' code.
                mStrsql = "insert into securitylevel (username,code,status) select '" & SqlText(Trim(Me.txtUserName.Text)) & "',code,'" & SqlText(Me.txtDefaultRight.Text) & "' from security"
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
                mSqltran.Commit()
                mSqltran = Nothing
                db.Close()
                mStrsql = "Select * from Securitylevel where username  = '" & SqlText(Trim(Me.txtUserName.Text)) & "'"
                Dim mDr As SqlDataReader
                mDr = gClsDA.GetRecords(mStrsql)
                Do While mDr.Read
                    ReDim Preserve mCodes(mCodes.GetUpperBound(0) + 1)
                    mCodes(mCode) = mDr("code")
                    mCode += 1
                Loop
                mDr.Close()
                db.Close()
                mCode = 0
                If db.State = ConnectionState.Closed Then Connect()
                mSqltran = db.BeginTransaction
                Do Until mCode = mCodes.Length - 2
                    mStrsql = "Update securitylevel set status = '" & SqlText(EncryptSecurityLevel("E", Me.txtDefaultRight.Text, mCodes(mCode), Trim(Me.txtUserName.Text))) & "' where username = '" & SqlText(Trim(Me.txtUserName.Text)) & "' and code = " & mCodes(mCode)
                    gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
                    mCode += 1
                Loop

            End If
        End If
        ' Commits whichever transaction is open at this point: the single one for an edit without
        ' rename, or the second one of the rename and add paths.
        mSqltran.Commit()
        mSqltran = Nothing
        db.Close()
        Call PickUsers()

    End Sub


    ''' <summary>
    ''' Without arguments this overload is not a handler; it skips row 1 and, when hiding, clears
    ''' column 2 of rows 1 to 15.
    ''' </summary>
    Private Sub CmdshowPassword_Click()
        Dim mGridcurrrow As Integer, mCount As Integer
        mGridcurrrow = Grid.CurrentRow.Index
        mCount = 1
        If Not Grid.CurrentRow.Index = 1 Then
            If Grid.Item(2, Grid.CurrentRow.Index).Value = "" Then
                mCount = Grid.CurrentRow.Index
                cmdShowPassword.Text = "Hide &Passwords"
                Grid.Item(2, mCount).Value = IIf(mCount = 1, "", Grid.Item(6, mCount).Value)
            Else
                cmdShowPassword.Text = "Show &Passwords"
                Do Until mCount = 16
                    Grid.Item(2, mCount).Value = ""
                    mCount += 1
                Loop
            End If
        End If
        Grid.Focus()
    End Sub
    ''' <summary>
    ''' Starts the two-step copy: the button stays disabled and mCopyRights is 1 until Grid_KeyDown
    ''' has taken both a source and a target row.
    ''' </summary>
    Private Sub cmdCopyrights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyrights.Click
        cmdCopyrights.Enabled = False
        mCopyRights = 1
        MsgBox("Select user whose security settings you want to copy", MsgBoxStyle.Information)
        Grid.Focus()
    End Sub
    Private Sub ClearDetails()
        txtConfirmPassword.Text = ""
        txtDefaultRight.Text = ""
        txtMasterRight.Text = ""
        txtPassword.Text = ""
        txtUserName.Text = ""
    End Sub
    ''' <summary>
    ''' Finds the rows marked 1 (source) and 2 (target) in column 7, recolours them, clears every
    ''' marker, then replaces the target's securitylevel rows with the source's rights encoded again
    ''' for the target name.
    ''' </summary>
    Private Sub UpdateRights()
        Dim mcounter As Integer, mSource As String, mTarget As String, mSourceRights As String
        Dim mCodes() As Integer = New Integer(1) {}, mStatus(1) As String
        For mcounter = 0 To Grid.RowCount - 1
            If Val(Grid.Item(7, mcounter).Value) = 1 Then
                mSource = Trim(Grid.Item(1, mcounter).Value)
                ' ChangeColor works on the current row, so each marked row is made current before
                ' its colour is set.
                Grid.CurrentCell = Grid.Item(1, mcounter)
                ChangeColor(Color.Blue)
            ElseIf Val(Grid.Item(7, mcounter).Value) = 2 Then
                mTarget = Trim(Grid.Item(1, mcounter).Value)
                Grid.CurrentCell = Grid.Item(1, mcounter)
                ChangeColor(Color.Black)
            End If
            Grid.Item(7, mcounter).Value = Nothing
        Next

        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction

        ' The target's rows are deleted and committed here, and deleted again inside the insert
        ' transaction below.
        mStrsql = "delete from securitylevel where username = '" & SqlText(mTarget) & "'"

        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
        mSqltran.Commit()
        mSqltran = Nothing

        mStrsql = "Select * from securitylevel where username = '" & SqlText(mSource) & "'"
        Dim mDr As SqlDataReader
        mDr = gClsDA.GetRecords(mStrsql)
        mcounter = 0
        Do While mDr.Read
            ReDim Preserve mCodes(mCodes.GetUpperBound(0) + 1)
            ReDim Preserve mStatus(mStatus.GetUpperBound(0) + 1)
            mCodes(mcounter) = mDr("code")
            mStatus(mcounter) = mDr("status").ToString
            mcounter += 1
        Loop
        mDr.Close()

        If db.State = ConnectionState.Closed Then Connect()
        mSqltran = db.BeginTransaction

        mStrsql = "delete from securitylevel where username = '" & SqlText(mTarget) & "'"

        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)

        mcounter = 0
        Do Until mcounter = mCodes.Length - 2

            ' Nothing for an Integer is 0, so a code of 0 is never copied.
            If Not mCodes(mcounter) = Nothing Then
                ' The source status is decoded under the source name and encoded again under the
                ' target name, because the name is part of each encoding.
                mSourceRights = EncryptSecurityLevel("D", mStatus(mcounter), mCodes(mcounter), mSource)
                mSourceRights = EncryptSecurityLevel("E", mSourceRights, mCodes(mcounter), mTarget)
                mStrsql = "insert into securitylevel(Username,Code,Status)  values('" & SqlText(mTarget) & "'," & mCodes(mcounter) & ",'" & SqlText(mSourceRights) & "')"
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqltran, 0)
            End If
            mcounter += 1
        Loop

        mSqltran.Commit()
        mSqltran = Nothing
        db.Close()

    End Sub
    ''' <summary>
    ''' Sets the text colour of the whole current row; callers must make the wanted row current
    ''' first.
    ''' </summary>
    Private Sub ChangeColor(ByVal Lcolor As Color)
        Dim mcounter As Integer
        For mcounter = 0 To Grid.ColumnCount - 1
            Grid.CurrentRow.DefaultCellStyle.ForeColor = Lcolor
        Next
    End Sub
    ''' <summary>
    ''' Returns True, after a message, when any other user already has the same encoded password. In
    ''' modify mode the row's original name is excluded, so a user may keep their own password.
    ''' </summary>
    Private Function checkpassword() As Boolean
        Dim mDr As SqlDataReader
        mStrsql = "select Pwd from users where pwd = '" & SqlText(EncryptPassword(Trim(txtPassword.Text), "E")) & "' and username <> '" & SqlText(Trim(IIf(mMode = "M", Grid.Item(1, mGridrow).Value, txtUserName.Text))) & "'"
        mDr = gClsDA.GetRecords(mStrsql)
        If mDr.Read Then
            Call MsgBox("Password Exists", MsgBoxStyle.Information)
            checkpassword = True
        End If
        mDr.Close()
        db.Close()
        Exit Function

    End Function
    Private Sub RowClear()

        Grid.Item(4, Grid.CurrentRow.Index).Value = ""
        Grid.Item(1, Grid.CurrentRow.Index).Value = ""
        Grid.Item(2, Grid.CurrentRow.Index).Value = ""
        Grid.Item(3, Grid.CurrentRow.Index).Value = ""

    End Sub

    ''' <summary>
    ''' Returns True, after a message, when the typed name is already used. In modify mode the row's
    ''' original name is excluded, so saving an unchanged name passes.
    ''' </summary>
    Private Function CheckUserName() As Boolean
        mStrsql = "select username from users where username = '" & SqlText(Trim(txtUserName.Text)) & "'"
        If mMode = "M" Then mStrsql = mStrsql & " and username <> '" & SqlText(Trim(Grid.Item(1, mGridrow).Value)) & "'"
        Dim mDr As SqlDataReader
        mDr = gClsDA.GetRecords(mStrsql)
        If mDr.Read Then
            Call MsgBox("User Already Exists", MsgBoxStyle.Information)
            CheckUserName = True
        End If
        mDr.Close()
        db.Close()
        Exit Function

    End Function

    ''' <summary>
    ''' Cancelling keeps focus in the box until it holds a name that is not blank and not already
    ''' taken.
    ''' </summary>
    Private Sub txtUserName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserName.Validating

        If Trim(txtUserName.Text) = "" Or CheckUserName() = True Then
            e.Cancel = True
        End If
    End Sub

    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If Trim(Me.txtPassword.Text) = "" Then
            e.Cancel = True
        End If
        ' This runs even when the box is empty, so the database is queried on each attempt to
        ' leave the box.
        If checkpassword() = True Then e.Cancel = True

    End Sub

    Private Sub txtDefaultRight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDefaultRight.Validating
        If Trim(txtDefaultRight.Text) = "" Then
            e.Cancel = True
        End If

    End Sub

    Private Sub txtMasterRight_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMasterRight.Validating
        If Trim(txtMasterRight.Text) = "" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The empty check comes first, so a blank box is refused without the mismatch message.
    ''' </summary>
    Private Sub txtConfirmPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConfirmPassword.Validating
        If Trim(Me.txtConfirmPassword.Text) = "" Then
            e.Cancel = True
        ElseIf Trim(Me.txtConfirmPassword.Text) <> Trim(Me.txtPassword.Text) Then
            Call MsgBox("Typing Msimatch", MsgBoxStyle.Information)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' F9 and F3 act as the Add and Edit buttons. Enter either advances the copy-rights steps or,
    ''' when no copy is pending, assigns security to the row.
    ''' </summary>
    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        Select Case e.KeyCode
            Case Keys.F9
                CmdAdd.PerformClick()
            Case Keys.F3
                cmdEdit.PerformClick()
            Case Keys.Enter
                ' Compared without Trim, so the padded " MASTER" from PickUsers is what excludes
                ' the master user here.
                If Grid.Item(1, Grid.CurrentRow.Index).Value <> "" And Grid.Item(1, Grid.CurrentRow.Index).Value <> " MASTER" Then
                    If mCopyRights = 1 Then
                        mCopyRights = 2
                        Grid.Item(7, Grid.CurrentRow.Index).Value = 1
                        ChangeColor(Color.Blue)
                        MsgBox("Select user to whom you want to copy security settings", MsgBoxStyle.Information)
                        Grid.Focus()
                    ElseIf mCopyRights = 2 Then
                        ' Choosing the source row again as the target is refused and the copy
                        ' stays waiting for another row.
                        If Val(Grid.Item(7, Grid.CurrentRow.Index).Value) = 1 Then
                            MsgBox("Same party selected", MsgBoxStyle.Information)
                            Grid.Focus()
                        Else
                            Grid.Item(7, Grid.CurrentRow.Index).Value = 2
                            mCopyRights = 0
                            ChangeColor(Color.Green)
                            UpdateRights()
                            MsgBox("Copy Completed", MsgBoxStyle.Information)
                            cmdCopyrights.Enabled = True
                            Grid.Focus()
                        End If
                    Else
                        cmdAssignSecurity.PerformClick()
                    End If

                End If
                ' Suppressing the key stops the grid's own Enter handling from moving the cursor
                ' down a row.
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' Toggles column 2. When it is empty on the current row, only that row's password is shown;
    ''' otherwise rows 0 to 15 are cleared. Nothing happens on row 0, and the cursor is put back
    ''' where it was.
    ''' </summary>
    Private Sub CmdshowPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowPassword.Click
        Dim mGridcurrrow As Integer, mCount As Integer
        mGridcurrrow = Grid.CurrentRow.Index
        mCount = 0
        If Not Grid.CurrentRow.Index = 0 Then
            If Grid.Item(2, Grid.CurrentRow.Index).Value = "" Then
                mCount = Grid.CurrentRow.Index
                cmdShowPassword.Text = "Hide &Passwords"
                Grid.CurrentCell = Grid.Item(0, mCount)
                Grid.Item(2, mCount).Value = IIf(mCount = 0, "", Grid.Item(6, mCount).Value)
            Else
                cmdShowPassword.Text = "Show &Passwords"
                Grid.CurrentCell = Grid.Item(0, mCount)
                ' Only rows 0 to 15 are cleared, so a password shown further down stays visible.
                Do Until mCount = 16
                    Grid.Item(2, mCount).Value = ""
                    mCount += 1
                Loop
            End If
        End If
        Grid.CurrentCell = Grid.Item(0, mGridcurrrow)
        Grid.Focus()
    End Sub
    ''' <summary>
    ''' Clears every entry box after a save or when leaving the panel; the focus and enabled state
    ''' are set by the callers.
    ''' </summary>
    Private Sub ResetGpb()
        txtUserName.Text = ""
        txtPassword.Text = ""
        txtConfirmPassword.Text = ""
        txtDefaultRight.Text = ""
        txtMasterRight.Text = ""
    End Sub
End Class
