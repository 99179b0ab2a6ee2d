''' <summary>The login screen, on the database stand-in reset to its seed.</summary>
Public Class LoginTests
    Public Sub New()
        Db.Reset()
    End Sub

    <Fact>
    Public Sub ListsTheSeededCompany()
        Ui.Run(Sub()
                   Using Screen As New LoginForm
                       Screen.Show()
                       ' Row 0 lists the single seeded company.
                       Assert.Equal("CITY PARKING LTD", Screen.Grid.Item(0, 0).Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordSaysInvalidAndClearsTheBox()
        Ui.Run(Sub()
                   Using Screen As LoginForm = Login("NOSUCH")
                       Assert.Contains("Invalid Password", Ui.Said)
                       Assert.Equal("", Screen.txtPass.Text)
                       ' After a refused password the main screen must stay hidden.
                       Assert.False(DorreTra.My.MyProject.Forms.MainScreen.Visible)
                   End Using
               End Sub)
    End Sub

    <Theory>
    <InlineData("MASTERPWD", False)>
    <InlineData("MASTERPWDREMVEH", True)>
    Public Sub GoodPasswordOpensMainScreenAndClosesLogin(ByVal Password As String, ByVal RemVeh As Boolean)
        Ui.Run(Sub()
                   Dim Screen As LoginForm = Login(Password)
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Assert.Equal("MASTER", gUser)
                   ' Only the REMVEH password sets gRemVeh, which the day report's pending filter
                   ' depends on.
                   Assert.Equal(RemVeh, gRemVeh)
                   Assert.True(Main.Visible)
                   ' A good login disposes the login form rather than hiding it.
                   Assert.True(Screen.IsDisposed)
                   Main.ExitToolStripMenuItem.PerformClick()
                   Assert.True(Main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub OkSignsIntoTheDatabaseOfTheCompanyPicked()
        Dim File As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerName.txt")
        Dim Server() As String = IO.File.ReadAllLines(File)
        Dim HostPort() As String = Server(0).Split(","c)
        ' A second company, listed last: a database with only its control row.
        Db.Value("create database other")
        ' Db.Value always targets the database named in ServerName.txt, so the new database's
        ' table is made by a direct psql call with -d other.
        Db.Shell("psql", "-h " & HostPort(0) & " -p " & HostPort(1) & " -d other -c ""create table control (compname1 text); insert into control values ('OTHER LTD')""")
        ' A third line in ServerName.txt lists the second database as another company.
        IO.File.WriteAllLines(File, {Server(0), Server(1), "other"})
        Try
            Ui.Run(Sub()
                       ' The first company's row is the current one, as when picked with the mouse.
                       Login("MASTERPWD")
                       ' Both values must stay on the first company, since its grid row is the
                       ' current one.
                       Assert.Equal({"parking", "CITY PARKING LTD"}, {gDBaseName, gCompName})
                       DorreTra.My.MyProject.Forms.MainScreen.ExitToolStripMenuItem.PerformClick()
                   End Sub)
        Finally
            ' Finally puts back the original server file and drops the extra database even if an
            ' assert fails, so later tests see only the seed.
            IO.File.WriteAllLines(File, Server)
            Db.Value("drop database other with (force)")
        End Try
    End Sub

    <Fact>
    Public Sub EnterOnAnEmptyCompanyRowGoesToThePassword()
        Ui.Run(Sub()
                   Using Screen As New LoginForm
                       Screen.Show()
                       ' Row 1 is the empty row after the single seeded company.
                       Screen.Grid.CurrentCell = Screen.Grid.Item(0, 1)
                       Raise(Screen.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                       Assert.Same(Screen.txtPass, Screen.ActiveControl)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutTheDateFormatKeyTheLoginAsksForTheMonthFirstFormat()
        ' A registry whose user profile lacks the key for the date format.
        Dim NoProfile As String = IO.Path.Combine(IO.Path.GetTempPath, "dorretra-no-profile")
        ' An empty user folder gives Mono a registry profile that has no date-format key.
        IO.Directory.CreateDirectory(IO.Path.Combine(NoProfile, "Users", "s-1-5-21-1000000000-1000000000-1000000000-1001"))
        ' The test program runs as the Driver, with only the password NOSUCH, and what it prints
        ' is captured.
        Dim Printed As String = Db.Shell("env", "MONO_REGISTRY_PATH=" & NoProfile & " mono DorreTra.Tests.exe NOSUCH", AppDomain.CurrentDomain.BaseDirectory)
        Assert.Contains("change date format to 'MM/dd/yyyy'", Printed)
    End Sub

    <Fact>
    Public Sub CharCheckLetsBackspaceAndEnterThrough()
        ' Backspace (8) and carriage return (13) must come back unchanged.
        Assert.Equal({ChrW(8), ChrW(13)}, {CharCheck(vbBack), CharCheck(vbCr)})
    End Sub

    <Fact>
    Public Sub ADateQueryWithoutAValueGivesTheEmptyDate()
        ' max over the empty trn table is null, which must give New Date rather than throw.
        Ui.Run(Sub() Assert.Equal(New Date, gClsDA.GetRecordsScalarDate("select max(entrydate) from trn")))
    End Sub

    ''' <summary>Starts the login screen in a process of its own (the Driver), since these passwords end the program.</summary>
    Private Shared Function Maintenance(ByVal ParamArray Arguments() As String) As String
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' The first argument is the password, and the rest are the Driver's queued answers, in
        ' order.
        Return Db.Shell("mono", "DorreTra.Tests.exe " & String.Join(" ", Arguments), Folder)
    End Function

    <Theory>
    <InlineData("EXTEND", "Warranty extended", "select wextnd from control", "Y")>
    <InlineData("SETCOUNTERONE", "", "select ctr from control", "1")>
    <InlineData("SETBRANCH", "b7", "select comptel from control", "B7")>
    <InlineData("PACK", "", "select nextcompactdate::date = current_date from control", "t")>
    Public Sub MaintenancePasswordsStoreInControlAndEnd(ByVal Password As String, ByVal Input As String, ByVal Sql As String, ByVal Expected As String)
        ' For EXTEND, "Warranty extended" is the expected message, and the answer given is OK. For
        ' the other passwords, Input itself is the reply, such as "b7" for SETBRANCH, which is
        ' stored upper-cased as B7.
        Dim Printed As String = Maintenance(Password, If(Input = "Warranty extended", "OK", Input))
        If Input = "Warranty extended" Then Assert.Contains(Input, Printed)
        Assert.Equal(Expected, Db.Value(Sql))
    End Sub

    <Fact>
    Public Sub ResetPasswordRestoresTheDefaultMasterPassword()
        Dim Seeded As String = Db.Value("select pwd from users where username = 'MASTER'")
        Db.Value("update users set pwd = 'other' where username = 'MASTER'")
        ' The box that reports the change is answered OK, and its text appears in the printed
        ' output.
        Assert.Contains("Password Changed", Maintenance("RESETPWD", "OK"))
        Assert.Equal(Seeded, Db.Value("select pwd from users where username = 'MASTER'"))
    End Sub

    <Fact>
    Public Sub SetTransactionTypeStoresTheTypeAsASetting()
        Maintenance("SETTRNTYPE", "vt")
        ' The lower-case reply is saved upper-cased through the VB GetSetting/SaveSetting store
        ' under ESPL, SETTING.
        Assert.Equal("VT", GetSetting("ESPL", "SETTING", "TRNTYPE", ""))
    End Sub

    <Theory>
    <InlineData("GENSERIAL", "FrmGenSerial: Generate Serial")>
    <InlineData("GENAMC", "FrmGenSerial: Generate AMC Serial")>
    Public Sub SerialPasswordsOpenTheSerialDialogThatMakesNoKey(ByVal Password As String, ByVal Shown As String)
        ' The "<close>" answer makes the Driver print the dialog's name and title and then close
        ' it, so the last non-empty output line identifies which dialog opened.
        Assert.Equal(Shown, Maintenance(Password, "<close>").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last.Trim)
    End Sub
End Class
