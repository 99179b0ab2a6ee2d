Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Login window that lists companies from ServerName.txt and their Control tables, then checks a
''' typed password against the users table or a set of maintenance keywords. Load builds a
''' per-session master password, fills the grid through GetCompanies and InitGrid, stores machine
''' identity settings and sets the user's short date format. OK_Click connects to the selected row's
''' database, then either runs a keyword task and ends the program, or authenticates and calls Login
''' to copy Control settings into globals before showing MainScreen. The grid's hidden second column
''' carries the database name that Grid_KeyDown and OK_Click copy into gDBaseName.
''' </summary>
Public Class LoginForm
    ''' <summary>
    ''' Per-session master password built in LoginForm_Load; typing it logs in as MASTER without a
    ''' users lookup.
    ''' </summary>
    Private mMyPassWord As String
    Private mTry As Integer
    Private mStrSql As String
    Private mReader As SqlClient.SqlDataReader
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Long, ByVal LCType As Long, ByVal lpLCData As String) As Boolean
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Long
    Private Const LOCALE_SSHORTDATE = &H1F
    Private Const WM_SETTINGCHANGE = &H1A
    Private Const HWND_BROADCAST = &HFFFF&

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim mTrans As SqlClient.SqlTransaction
        Dim mStr, mBranchCode As String
        Dim mCtlReader As SqlClient.SqlDataReader
        Dim mPassword As String = Trim(txtPass.Text)

        ' Blank padding rows added in LoginForm_Load have an empty company cell, so choosing one
        ' stops here.
        If Grid.Item(0, Grid.CurrentRow.Index).Value = "" Then Exit Sub
        gCompName = Grid.Item(0, Grid.CurrentRow.Index).Value.ToString
        gDBaseName = Grid.Item(1, Grid.CurrentRow.Index).Value.ToString
        ' Any open connection is closed before Connect and ConnectMaster run with the names just
        ' taken from the selected row.
        If db.State = ConnectionState.Open Then db.Close()
        Connect()
        ConnectMaster()

        ' Each maintenance keyword below runs its task and then ends the program with End instead
        ' of logging in.
        If mPassword = "RESETPWD" Then
            ResetMasterPassword()
            MsgBox("Password Changed", MsgBoxStyle.Information)
            End
        End If
        If mPassword = mMyPassWord Then
            gUser = "MASTER"
        ElseIf mPassword = "PACK" Then
            lblCaption.Text = "COMPACTING DATABASE"
            Application.DoEvents()
            CompactDatabase()
            End
        ElseIf mPassword = "SETTRNTYPE" Then
            ' Stored in the registry settings and read back into gTransactionType on the next
            ' LoginForm_Load.
            Dim r As String = UCase(InputBox("Enter Transaction Type "))
            SaveSetting("ESPL", "SETTING", "TRNTYPE", r)
            End
        ElseIf mPassword = "EXTEND" Then
            ' Reconnects if needed, because the update must run inside a transaction on db.
            If db.State = ConnectionState.Closed Then Connect()
            mTrans = db.BeginTransaction
            mStr = "update control set wextnd = 'Y'"
            gClsDA.InsertUpdateDeleteRecord(mStr, mTrans)
            mTrans.Commit()
            mTrans = Nothing
            db.Close()
            MsgBox("Warranty extended", MsgBoxStyle.Information)
            End
        ElseIf mPassword = "SETCOUNTERONE" Then
            If db.State = ConnectionState.Closed Then Connect()
            mTrans = db.BeginTransaction
            mStr = "update control set ctr = 1"
            gClsDA.InsertUpdateDeleteRecord(mStr, mTrans)
            mTrans.Commit()
            mTrans = Nothing
            db.Close()
            End
        ElseIf mPassword = "SETBRANCH" Then
            ' The current CompTel value prefills the input box; a null becomes an empty string.
            mStr = "Select CompTel from Control"
            mCtlReader = gClsDA.GetRecords(mStr)
            mCtlReader.Read()
            mBranchCode = IIf(IsDBNull(mCtlReader("CompTel")), "", mCtlReader("CompTel"))
            mCtlReader.Close()
            mBranchCode = InputBox("Enter Branch Code", , UCase(mBranchCode))
            ' An empty reply, including Cancel on the InputBox, leaves Control unchanged.
            If mBranchCode <> "" Then
                If db.State = ConnectionState.Closed Then Connect()
                mTrans = db.BeginTransaction
                mStr = "Update Control set CompTel ='" & Replace(UCase(mBranchCode), "'", "''") & "'"
                gClsDA.InsertUpdateDeleteRecord(mStr, mTrans)
                mTrans.Commit()
                mTrans = Nothing
                db.Close()
            End If
            End
        ElseIf mPassword = "GENSERIAL" And Trim(Grid.Item(0, Grid.CurrentRow.Index).Value.ToString) <> "" Then
            FrmGenSerial.ShowDialog()
            End
            Exit Sub
        ElseIf mPassword = "GENAMC" And Trim(Grid.Item(0, Grid.CurrentRow.Index).Value.ToString) <> "" Then
            ' lMode is set before ShowDialog so the form opens in its AMC mode.
            FrmGenSerial.lMode = "AMC"
            FrmGenSerial.ShowDialog()
            End
            Exit Sub
        Else
            ' A suffix of REMVEH in any case sets gRemVeh and is stripped; for "abc123remveh"
            ' (length 12), Mid from 7 gives "remveh", leaving the password "abc123".
            If Len(mPassword) > 6 Then
                If UCase(Mid(mPassword, Len(mPassword) - 5)) = "REMVEH" Then
                    gRemVeh = True
                    mPassword = Mid(mPassword, 1, Len(mPassword) - 6)
                End If
            End If
            ' Users are found by the encoded password alone, not by name; single quotes are
            ' doubled so the value stays inside the SQL literal.
            mStrSql = "Select username,pwd,drights,mrights from users where pwd = '" & Replace(EncryptPassword(mPassword, "E"), "'", "''") & "'"
            mReader = gClsDA.GetRecords(mStrSql)
            ' If several users share the password, the last row read sets the globals.
            While mReader.Read
                gUser = mReader(0).ToString
                gEncryptUser = mReader(0).ToString
                gPassword = mPassword
                gEncryptPassword = mReader(1).ToString
                ' Both rights columns are decoded with mode "D", each with its own numeric
                ' argument and the user name.
                gDRights = EncryptSecurityLevel("D", mReader("Drights").ToString, 987, mReader("UserName").ToString)
                gMRights = EncryptSecurityLevel("D", mReader("mrights").ToString, 654, mReader("UserName").ToString)
            End While
            gMasterRights = gMRights
            mReader.Close()
            db.Close()
            ' With no matching row, gUser keeps whatever it held before, so this check needs it to
            ' be blank at this point.
            If Trim(gUser) = "" Then
                MsgBox("Invalid Password", MsgBoxStyle.Critical)
                db.Close()
                dbMaster.Close()
                txtPass.Text = ""
                db.Close()
                Exit Sub
            End If
        End If
        ' Reached by the MASTER path and by a successful user lookup; Cancel then closes this form
        ' after MainScreen is shown.
        Login()
        MainScreen.Show()
        Me.Cancel.PerformClick()
        db.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub txtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in the password box acts as the OK button.
                Me.OK.PerformClick()
        End Select
    End Sub

    Private Sub LoginForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' With no company in the first row there is nothing to log into, so the form closes
        ' itself.
        If Grid.Item(0, 0).Value = "" Then
            Me.Cancel.PerformClick()
        Else
            txtPass.Focus()
        End If
    End Sub

    Private Sub LoginForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Randomize()
        ' A number built from the current year, month and day plus a random multiple of the day,
        ' cut to the first 11 characters of its text.
        mMyPassWord = Mid(Year(Now) + Month(Now) + DateAndTime.Day(Now) * Rnd() + 2479.82 * DateAndTime.Day(Now), 1, 11)
        ' Rounds on the 11th character: "4983.123457" has 7 there, so it keeps "4983.1234" and
        ' appends 5+1, giving "4983.12346".
        If Val(Mid(mMyPassWord, 11, 1)) > 5 Then mMyPassWord = Mid(mMyPassWord, 1, 9) & Val(Mid(mMyPassWord, 10, 1)) + 1
        ' When GetCompanies returns True, which happens as soon as a Connect succeeds, none of the
        ' setup in the Else branch runs.
        If GetCompanies() = True Then
        Else
            If Trim(Grid.Columns(0).Name) = "" Then
                Connect()
                mReader = gClsDA.GetRecords("Select compName1 from Control")
                ' Fallback single row: the company from Control with "EsOptical" in the hidden
                ' database column.
                Dim s(1) As String
                s(0) = Convert.ToString(mReader("compname1"))
                s(1) = "EsOptical"
                Grid.Rows.Add(s)
                mReader.Close()
                db.Close()
                db = Nothing
            End If
            ' Pads the grid to eight rows; the extra rows stay blank and are rejected by OK_Click.
            If Grid.RowCount < 8 Then Grid.RowCount = 8
            Dim mSysIp, mLocalIp As String
            ' When SYSIP is unset, a value is built from five characters of the host name, five
            ' characters of the local IP ending one before its last, and five characters of the
            ' current time's text from position 4; the loop then reads it back.
            Do
                mSysIp = GetSetting("ESPL", "SETTING", "SYSIP", "")
                If mSysIp = "" Then
                    mLocalIp = Mid(ws1.LocalHostName, 1, 5) & Mid(ws1.LocalIP, Len(ws1.LocalIP) - 5, 5) & Mid(Now, 4, 5)
                    SaveSetting("ESPL", "SETTING", "SYSIP", mLocalIp)
                End If
            Loop While mSysIp = ""
            sysip = ws1.LocalIP
            gMachineName = ws1.LocalHostName
            ' Hyphens in the machine name are replaced with Z before it is stored globally.
            gMachineName = Replace(gMachineName, "-", "Z")
            If Trim(gMachineName) = "" Then
                MsgBox("Machine Name Missing ,Please contact Network/Hardware Vendor")
                End
            End If
            If Trim(sysip) = "" Then
                MsgBox("Sysip Missing ,Please contact Network/Hardware Vendor")
                ' A missing IP is reported but not fatal; "LOCAL" stands in and loading continues.
                sysip = "LOCAL"
            End If
            gTransactionType = UCase(GetSetting("ESPL", "SETTING", "TRNTYPE", ""))
            ' Failure skips nothing else, since this is the last step of loading.
            If ChangeSysDateFormat() = False Then
                MsgBox("Could not Change Date Format " & vbLf & " Please Contact your system Administrator to change date format to 'MM/dd/yyyy'")
                Exit Sub
            End If
        End If
    End Sub

    Function GetCompanies() As Boolean
        On Error GoTo GetCompaniesErr
        InitGrid()
        Dim f As StreamReader
        Dim mStr As String
        ' The first line must be non-empty and at least one more line must follow; the first
        ' line's text is not kept here.
        f = My.Computer.FileSystem.OpenTextFileReader(My.Application.Info.DirectoryPath & "\ServerName.txt")
        mStr = f.ReadLine
        If mStr = "" Then
            MsgBox("Server Name not specified", MsgBoxStyle.Critical)
            End
        End If
        If f.EndOfStream Then
            MsgBox("Database Name not specified", MsgBoxStyle.Critical)
            End
        End If
        ' Seeds mStr so the While is entered; blank lines jump back to TryAgain, so the loop ends
        ' at end of file.
        mStr = "EsOptical"
        While mStr <> ""
TryAgain:
            If f.EndOfStream Then Exit While
            mStr = f.ReadLine
            If Trim(mStr) = "" Then GoTo TryAgain
            ' Each remaining line names a database; if Connect reports True the function returns
            ' True at once, otherwise that database's companies are added with the line as the
            ' hidden value.
            gDBaseName = LTrim(mStr)
            If Connect() = True Then
                GetCompanies = True
                f.Close()
                Exit Function
            End If
            mReader = gClsDA.GetRecords("Select compName1 from Control")
            While mReader.Read
                Dim s(1) As String
                s(0) = Convert.ToString(mReader(0))
                s(1) = mStr
                Grid.Rows.Add(s)
            End While
            mReader.Close()
            db.Close()
        End While
        f.Close()
        Exit Function
GetCompaniesErr:
        ' Error 53 is file not found and ends the program; any other error is shown and the
        ' function returns False.
        If Err.Number = 53 Then
            MsgBox("ServerName.txt" & vbNewLine & "File not found", MsgBoxStyle.Critical)
            End
        Else
            MsgBox(Err.Number & vbNewLine & Err.Description, MsgBoxStyle.Information)
            If f IsNot Nothing Then f.Close()
        End If
    End Function
    Private Sub InitGrid()
        With Grid
            .Columns.Add("Company", "COMPANY")
            .Columns.Add("Database", "DATABASE")
            .Columns(0).Width = 688
            ' The hidden second column holds the database name, and disabling sorting keeps rows
            ' in file order.
            .Columns(1).Visible = False
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With
    End Sub
    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                gDBaseName = Convert.ToString(Grid.CurrentRow.Cells(1).Value)
                txtPass.Focus()
                ' Marking the key handled stops the grid's own Enter action of moving to the next
                ' row.
                e.Handled = True
        End Select
    End Sub

    Private Sub Login()
        CheckVersion()
        mStrSql = "Select * from Control"
        mReader = gClsDA.GetRecords(mStrSql)
        ' Every Control row overwrites the globals, so the last row read wins; text columns are
        ' trimmed.
        While mReader.Read
            gCompAddress = Trim(mReader("Address").ToString) & " " & Trim(mReader("Address1").ToString)
            gCompAddress1 = Trim(mReader("Address").ToString)
            gCompAddress2 = Trim(mReader("Address1").ToString)
            gCompTel = Trim(mReader("Tel").ToString)
            gCompName = Trim(mReader("Compname1").ToString)
            gCompTIN = Trim(mReader("TIN").ToString)
            gBackupDrive = Trim(mReader("BackupDrive").ToString)
            gFyear = mReader("FinYear")
            gFyearFrom = mReader("FyearFrom")
            gFyearTo = mReader("FyearTo")
            gBankLock = mReader("BankLock")
            gDefBank = mReader("DefaultBank")
            gPrintDestination = mReader("PrintDest")
            gParkingMode = mReader("ParkingMode")
            gExitPrinting = mReader("ExitPrinting").ToString
            gBusParking = mReader("BusParking").ToString
            gVehNoMandatory = mReader("VehNoMandatory").ToString
            gAdvImageCap = mReader("AdvImageCap").ToString
            gGraceTime = mReader("GraceTime")
        End While
        mReader.Close()
        db.Close()
    End Sub
    Private Function ChangeSysDateFormat() As Boolean
        Dim mUsers() As String
        Dim mStr As String = "", mLoop As Byte
        mUsers = Registry.Users.GetSubKeyNames
        For mLoop = 0 To UBound(mUsers)
            ' HKEY_USERS subkeys are security identifiers; this keeps the last one longer than 30
            ' characters that is not a Classes key.
            If Len(mUsers(mLoop)) > 30 And InStr(mUsers(mLoop), "Classes") = 0 Then mStr = mUsers(mLoop)
        Next
        Dim mReadKey As Microsoft.Win32.RegistryKey = Registry.Users.OpenSubKey(mStr & "\Control Panel\International", True)
        ' A missing key opens as Nothing, which Convert.ToString turns into an empty string, so
        ' the function returns False.
        If Convert.ToString(mReadKey).Trim = String.Empty Then
            ChangeSysDateFormat = False
        Else
            ' Sets the short date format to month/day/year for that user.
            mReadKey.SetValue("sShortDate", "MM/dd/yyyy")
            mReadKey.Close()
            ChangeSysDateFormat = True
        End If
    End Function

    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub
End Class
