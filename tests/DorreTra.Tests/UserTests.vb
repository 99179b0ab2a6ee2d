''' <summary>Users, security levels and change user, through MainScreen's Utility menu.</summary>
Public Class UserTests
    Public Sub New()
        ' Each test starts from the reset users and levels, with MASTER as the only user.
        Db.Reset()
    End Sub

    ''' <summary>Logs in as MASTER and opens Users from the menu.</summary>
    Private Shared Function OpenUsers() As frmCreateUsers
        ' Logging in as MASTER comes first, because the Users menu checks the signed-in user's
        ' rights.
        Login("MASTERPWD")
        DorreTra.My.MyProject.Forms.MainScreen.UsersToolStripMenuItem.PerformClick()
        ' The menu click opens the default instance, which is the form returned here.
        Return DorreTra.My.MyProject.Forms.frmCreateUsers
    End Function

    Private Shared Function Valid(ByVal Box As Control) As Boolean
        ' Validating handlers refuse a value by setting Cancel. A fresh CancelEventArgs starts
        ' uncancelled, so the method returns True when no handler objects.
        Dim Leaving As New ComponentModel.CancelEventArgs
        Raise(Box, "OnValidating", Leaving)
        Return Not Leaving.Cancel
    End Function

    Private Shared Sub AddUser(ByVal Users As frmCreateUsers, ByVal Name As String, ByVal Password As String, ByVal Rights As String, Optional ByVal MasterRights As String = "N")
        ' Add is pressed before the boxes are filled, as a user would do.
        Users.CmdAdd.PerformClick()
        Users.txtUserName.Text = Name
        Users.txtPassword.Text = Password
        Users.txtConfirmPassword.Text = Password
        ' Rights and MasterRights are Y or N. The default right is the level stored for each
        ' screen when the user is added.
        Users.txtDefaultRight.Text = Rights
        Users.txtMasterRight.Text = MasterRights
        Users.btnSave.PerformClick()
    End Sub

    ''' <summary>Presses Edit on the first user after MASTER and types a new name.</summary>
    Private Shared Sub EditName(ByVal Users As frmCreateUsers, ByVal Name As String)
        ' Row 0 is MASTER, so row 1 is the first user added.
        SelectRow(Users.Grid, 1)
        Users.cmdEdit.PerformClick()
        Users.txtUserName.Text = Name
    End Sub

    Private Shared Sub SelectRow(ByVal Grid As DataGridView, ByVal Row As Integer)
        ' Column 1 holds the user name. Making one of its cells current selects the row.
        Grid.CurrentCell = Grid.Item(1, Row)
    End Sub

    Private Shared Sub Finish()
        ' Exit closes the main screen, so a later Login or UsersOpens starts from a fresh main
        ' screen.
        DorreTra.My.MyProject.Forms.MainScreen.ExitToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub AddRefusesAMismatchAnExistingNameOrPasswordAndStoresTheUser()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   Users.CmdAdd.PerformClick()
                   Users.txtUserName.Text = "MASTER"
                   ' Each refusal below adds one message, in the order the boxes are validated.
                   Assert.False(Valid(Users.txtUserName))
                   Users.txtUserName.Text = "CLERK"
                   Users.txtPassword.Text = "MASTERPWD"
                   ' A password already held by MASTER is refused for a new user.
                   Assert.False(Valid(Users.txtPassword))
                   Users.txtPassword.Text = "CLERKPWD"
                   Users.txtConfirmPassword.Text = "CLERKPWX"
                   Assert.False(Valid(Users.txtConfirmPassword))
                   ' The third message is compared as the screen spells it.
                   Assert.Equal({"User Already Exists", "Password Exists", "Typing Msimatch"}, Ui.Said)
                   Users.txtConfirmPassword.Text = "CLERKPWD"
                   ' And, not AndAlso, runs all three validations, and each must now pass without
                   ' adding a message.
                   Assert.True(Valid(Users.txtUserName) And Valid(Users.txtPassword) And Valid(Users.txtConfirmPassword))
                   Users.btnSave.PerformClick()
                   ' The grid shows names with a leading space. Columns 3 and 4 show the default
                   ' and master rights.
                   Assert.Equal({" CLERK", "N", "N"}, {Users.Grid.Item(1, 1).Value, Users.Grid.Item(3, 1).Value, Users.Grid.Item(4, 1).Value})
                   ' One level a registered screen (nine codes), stored for the new user.
                   Assert.Equal("9", Db.Value("select count(*) from securitylevel where username = 'CLERK'"))
                   ' The screen closes though its entry boxes are empty again.
                   Users.Close()
                   ' Closing an MDI child shown without ShowDialog disposes it.
                   Assert.True(Users.IsDisposed)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub EditChangesTheNameAndPassword()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   EditName(Users, "CASHIER")
                   Users.txtPassword.Text = "CASHPWD"
                   Users.txtConfirmPassword.Text = "CASHPWD"
                   Users.btnSave.PerformClick()
                   ' Column 6 holds the stored password as typed.
                   Assert.Equal({" CASHIER", "CASHPWD"}, {Users.Grid.Item(1, 1).Value, Users.Grid.Item(6, 1).Value})
                   ' The nine levels followed the rename to the new name.
                   Assert.Equal("9", Db.Value("select count(*) from securitylevel where username = 'CASHIER'"))
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub EditSavesTheEditedUserThoughAnotherRowIsSelected()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   AddUser(Users, "GUARD", "GUARDPWD", "N")
                   EditName(Users, "CASHIER")
                   SelectRow(Users.Grid, 2)
                   Users.btnSave.PerformClick()
                   Assert.Equal("CASHIER,GUARD,MASTER", Db.Value("select string_agg(username, ',' order by username) from users"))
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameKeepsTheUsersLevels()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "Y")
                   EditName(Users, "CASHIER")
                   ' Changing the default right while editing must not rewrite the levels already
                   ' stored.
                   Users.txtDefaultRight.Text = "N"
                   Users.btnSave.PerformClick()
                   ' The levels stored at the add stay; the default right is for levels added later.
                   Finish()
                   ' CLERK's password is unchanged by the rename, and Users still opens, so the Y
                   ' levels stored at the add survived under the new name.
                   Assert.True(UsersOpens("CLERKPWD"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameRefusesAnotherUsersName()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   AddUser(Users, "GUARD", "GUARDPWD", "N")
                   EditName(Users, "GUARD")
                   ' Renaming to another user's name is refused.
                   Assert.False(Valid(Users.txtUserName))
                   Users.txtUserName.Text = "CLERK"
                   ' Keeping the user's own name is accepted, so only one message is said.
                   Assert.True(Valid(Users.txtUserName))
                   Assert.Equal({"User Already Exists"}, Ui.Said)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameTakesTheUsersOwnPassword()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   EditName(Users, "CASHIER")
                   ' On an edit, the user's own password is not treated as one that already
                   ' exists.
                   Assert.True(Valid(Users.txtPassword))
                   Assert.Empty(Ui.Said)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowPasswordsShowsTheUsersPasswordAndHidesItAgain()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   SelectRow(Users.Grid, 1)
                   Users.cmdShowPassword.PerformClick()
                   ' While passwords are shown, column 2 holds the selected user's password. The
                   ' second press empties it again.
                   Assert.Equal("CLERKPWD", Users.Grid.Item(2, 1).Value)
                   Users.cmdShowPassword.PerformClick()
                   Assert.Equal("", Users.Grid.Item(2, 1).Value)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesAUserButNeverMaster()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   SelectRow(Users.Grid, 0)
                   ' Delete on MASTER's row asks nothing and removes nothing. The single message
                   ' asserted below comes from the second press.
                   Users.cmdDeleteUser.PerformClick()
                   SelectRow(Users.Grid, 1)
                   ' The Yes reply is queued before the press so that it answers the confirmation
                   ' box.
                   Ui.Reply("Yes")
                   Users.cmdDeleteUser.PerformClick()
                   ' The double space inside the message is as the screen writes it.
                   Assert.Equal({"Want To Delete User  CLERK"}, Ui.Said)
                   Assert.Equal("MASTER", Db.Value("select string_agg(username, ',') from users"))
                   ' Deleting a user also deletes that user's levels.
                   Assert.Equal("0", Db.Value("select count(*) from securitylevel where username = 'CLERK'"))
                   Finish()
               End Sub)
    End Sub

    ''' <summary>Logs in as the user and opens Users from the menu; whether it opened.</summary>
    Private Shared Function UsersOpens(ByVal Password As String) As Boolean
        Login(Password)
        Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
        Main.UsersToolStripMenuItem.PerformClick()
        ' The Users form opens as the only MDI child, so a denied menu leaves zero children. The
        ' result is stored before Finish closes the screen.
        UsersOpens = Main.MdiChildren.Length = 1
        Finish()
    End Function

    <Fact>
    Public Sub CopyRightsCopiesOneUsersLevelsToAnother()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   AddUser(Users, "GUARD", "GUARDPWD", "Y")
                   Users.cmdCopyrights.PerformClick()
                   ' The first Enter picks the source, GUARD, whose default right was Y.
                   SelectRow(Users.Grid, 2)
                   Raise(Users.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   SelectRow(Users.Grid, 1)
                   ' The second Enter picks the target, CLERK.
                   Raise(Users.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("Copy Completed", Ui.Said.Last)
                   Finish()
                   ' CLERK was added with N, so opening Users now shows that GUARD's levels were
                   ' copied.
                   Assert.True(UsersOpens("CLERKPWD"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ASecondCopyOfRightsCopiesFromItsOwnSource()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   AddUser(Users, "GUARD", "GUARDPWD", "Y")
                   AddUser(Users, "PORTER", "PORTERPWD", "N")
                   ' PORTER (row 3, N) is copied onto CLERK first, then GUARD (row 2, Y). Users
                   ' opens for CLERK only if the second copy takes GUARD's rows rather than
                   ' reusing PORTER from the first copy.
                   For Each Source In {3, 2}
                       Users.cmdCopyrights.PerformClick()
                       For Each Row In {Source, 1}
                           SelectRow(Users.Grid, Row)
                           Raise(Users.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                       Next
                   Next
                   Finish()
                   Assert.True(UsersOpens("CLERKPWD"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AssignSecurityTogglesALevelAndSetsThemAll()
        Ui.Run(Sub()
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   SelectRow(Users.Grid, 1)
                   Users.cmdAssignSecurity.PerformClick()
                   Dim Levels As frmSecurityLevel = DorreTra.My.MyProject.Forms.frmSecurityLevel
                   ' Shown joins the level column of the first four rows, for example "YYNN" after
                   ' two toggles.
                   Dim Shown As Func(Of String) = Function() String.Join("", Enumerable.Range(0, 4).Select(Function(Row) Levels.Grid.Item(0, Row).Value))
                   Levels.GridGroup.CurrentCell = Levels.GridGroup.Item(0, 2)
                   Levels.GridsubGroup.CurrentCell = Levels.GridsubGroup.Item(0, 1)
                   ' After the group and subgroup are chosen, a click on the subgroup grid loads
                   ' that subgroup's levels for the user.
                   Raise(Levels.GridsubGroup, "OnClick", EventArgs.Empty)
                   Assert.Equal({"OTHERS", "UTILITY", "USERS", "NNNN"}, {Levels.GridGroup.Item(0, 2).Value, Levels.GridsubGroup.Item(0, 1).Value, Levels.Grid.Item(1, 0).Value, Shown()})
                   SelectRow(Levels.Grid, 0)
                   ' A double-click toggles row 0, and Enter toggles row 1.
                   Raise(Levels.Grid, "OnDoubleClick", EventArgs.Empty)
                   SelectRow(Levels.Grid, 1)
                   Raise(Levels.Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' Reloading the subgroup proves the toggles were stored, not just shown.
                   Raise(Levels.GridsubGroup, "OnClick", EventArgs.Empty)
                   Assert.Equal("YYNN", Shown())
                   ' Each set-all asks for confirmation, so a Yes is queued before each press.
                   Ui.Reply("Yes")
                   Levels.cmdYToA.PerformClick()
                   Raise(Levels.GridsubGroup, "OnClick", EventArgs.Empty)
                   Assert.Equal("YYYY", Shown())
                   Ui.Reply("Yes")
                   Levels.cmdNToA.PerformClick()
                   Raise(Levels.GridsubGroup, "OnClick", EventArgs.Empty)
                   Assert.Equal("NNNN", Shown())
                   ' Exit steps back from the levels to the subgroups and the groups, then closes.
                   For Each Pane In {1, 2, 3}
                       Levels.btnCancel.PerformClick()
                   Next
                   ' And evaluates both sides: the form is gone and the main screen is still
                   ' shown.
                   Assert.True(Levels.IsDisposed And DorreTra.My.MyProject.Forms.MainScreen.Visible)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub AssignSecurityOpensThoughAnEarlierViewWasLeftBehind()
        Ui.Run(Sub()
                   ' As a call that failed before dropping its view, or one on another workstation, leaves it.
                   Db.Value("create view slevel as select code from securitylevel")
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   SelectRow(Users.Grid, 1)
                   Users.cmdAssignSecurity.PerformClick()
                   ' The form opened for CLERK despite the leftover view.
                   Assert.Equal("CLERK", DorreTra.My.MyProject.Forms.frmSecurityLevel.lblUserName.Text)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub ALevelListLongerThanTheGridLoads()
        Ui.Run(Sub()
                   ' generate_series adds twenty levels, EXTRA 1 to EXTRA 20 with codes 101 to
                   ' 120, under the same group and subgroup.
                   Db.Value("insert into security select 'OTHERS', 'UTILITY', 100 + g, 'EXTRA ' || g from generate_series(1, 20) g")
                   Dim Users As frmCreateUsers = OpenUsers()
                   AddUser(Users, "CLERK", "CLERKPWD", "N")
                   SelectRow(Users.Grid, 1)
                   Users.cmdAssignSecurity.PerformClick()
                   Dim Levels As frmSecurityLevel = DorreTra.My.MyProject.Forms.frmSecurityLevel
                   Levels.GridGroup.CurrentCell = Levels.GridGroup.Item(0, 2)
                   Levels.GridsubGroup.CurrentCell = Levels.GridsubGroup.Item(0, 1)
                   Raise(Levels.GridsubGroup, "OnClick", EventArgs.Empty)
                   ' Reading row 23 requires the grid to hold at least 24 rows. The added level
                   ' shows N for CLERK.
                   Assert.Equal({"EXTRA 20", "N"}, {Levels.Grid.Item(1, 23).Value, Levels.Grid.Item(0, 23).Value})
                   Finish()
               End Sub)
    End Sub

    <Theory>
    <InlineData("N", "N", False)>
    <InlineData("Y", "N", True)>
    <InlineData("N", "Y", True)>
    Public Sub TheMenuOpensAScreenOnlyWhenTheUsersLevelOrMasterRightsAllowIt(ByVal Rights As String, ByVal MasterRights As String, ByVal Opens As Boolean)
        Ui.Run(Sub()
                   ' Users opens when either the stored levels (Rights) or the master rights are
                   ' Y.
                   AddUser(OpenUsers(), "CLERK", "CLERKPWD", Rights, MasterRights)
                   Finish()
                   Assert.Equal(Opens, UsersOpens("CLERKPWD"))
                   ' An open screen says nothing; a refusal says only Access Denied.
                   Assert.Equal(If(Opens, "", "Access Denied"), String.Join(",", Ui.Said))
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingLevelIsStoredFromTheUsersDefaultRights()
        Ui.Run(Sub()
                   AddUser(OpenUsers(), "CLERK", "CLERKPWD", "N")
                   Finish()
                   ' Code 6 is the level that decides the Users screen in these tests.
                   Db.Value("delete from securitylevel where username = 'CLERK' and code = 6")
                   ' With the level gone, the default right N is used, so Users is refused.
                   Assert.False(UsersOpens("CLERKPWD"))
                   ' The check also stores the missing level again, as exactly one row.
                   Assert.Equal("1", Db.Value("select count(*) from securitylevel where username = 'CLERK' and code = 6"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyStoredLevelDeniesTheScreen()
        Ui.Run(Sub()
                   AddUser(OpenUsers(), "CLERK", "CLERKPWD", "Y")
                   Finish()
                   ' An empty status is not read as Y, even though CLERK's default right is Y.
                   Db.Value("update securitylevel set status = '' where username = 'CLERK' and code = 6")
                   Assert.False(UsersOpens("CLERKPWD"))
                   Assert.Equal("Access Denied", Ui.Said.Last)
               End Sub)
    End Sub

    <Fact>
    Public Sub AUserWithAPasswordOfMoreThanTenLettersSignsIn()
        Ui.Run(Sub()
                   ' The password has thirteen letters.
                   AddUser(OpenUsers(), "CLERK", "CLERKPASSWORD", "Y")
                   Finish()
                   Assert.True(UsersOpens("CLERKPASSWORD"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeUserSwitchesByPasswordAndRefusesAWrongOne()
        Ui.Run(Sub()
                   AddUser(OpenUsers(), "CLERK", "CLERKPWD", "N")
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Main.ChangeUserToolStripMenuItem.PerformClick()
                   Dim Change As frmChangeUser = DorreTra.My.MyProject.Forms.frmChangeUser
                   Change.txtPass.Text = "NOSUCH"
                   ' A wrong password is refused with one message.
                   Change.CmdChangeUser.PerformClick()
                   Assert.Equal({"Invalid Password"}, Ui.Said)
                   ' A wrong password keeps MASTER signed in: the menu still opens a screen for MASTER.
                   Main.VehicleTypeToolStripMenuItem.PerformClick()
                   Assert.Equal({"Invalid Password"}, Ui.Said)
                   Assert.Contains(DorreTra.My.MyProject.Forms.VehicleType, Main.MdiChildren)
                   Change.txtPass.Text = "CLERKPWD"
                   Change.CmdChangeUser.PerformClick()
                   ' The module's gUser and gMasterRights now hold CLERK and CLERK's master right.
                   Assert.Equal({"CLERK", "N"}, {gUser, gMasterRights})
                   ' A successful change closes the form.
                   Assert.True(Change.IsDisposed)
                   Main.UsersToolStripMenuItem.PerformClick()
                   ' CLERK's N rights now deny Users.
                   Assert.Equal("Access Denied", Ui.Said.Last)
                   Finish()
               End Sub)
    End Sub

    <Fact>
    Public Sub PasswordsRoundTripThroughTheCompanyKey()
        ' gCompName is the key that EncryptPassword reads, so it must be set before either call.
        gCompName = "CITY PARKING LTD"
        ' "E" encrypts and "D" decrypts.
        Dim Stored As String = EncryptPassword("MASTERPWD", "E")
        Assert.NotEqual("MASTERPWD", Stored)
        Assert.Equal("MASTERPWD", EncryptPassword(Stored, "D"))
    End Sub

    <Fact>
    Public Sub LevelsRoundTripOnlyForTheirOwnCodeAndUser()
        Ui.Run(Sub()
                   For Each Level In {"Y", "N"}
                       ' A level encrypted for code 6 and user CLERK decrypts back to itself for
                       ' the same code and user.
                       Assert.Equal(Level, EncryptSecurityLevel("D", EncryptSecurityLevel("E", Level, 6, "CLERK"), 6, "CLERK"))
                   Next
                   ' A correct round trip says nothing.
                   Assert.Empty(Ui.Said)
                   ' A level copied from another code decrypts to three different letters: a breach, read as N.
                   Assert.Equal("N", EncryptSecurityLevel("D", EncryptSecurityLevel("E", "Y", 6, "CLERK"), 7, "CLERK"))
                   ' The mismatch is reported once, as Security Breach.
                   Assert.Equal({"Security Breach"}, Ui.Said)
               End Sub)
    End Sub
End Class
