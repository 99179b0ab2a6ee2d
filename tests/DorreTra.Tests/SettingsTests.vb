''' <summary>Settings and backup: the Utility menu's screens, and where slips go.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test starts from the
    ''' database as Db.Reset leaves it. Values a test never sets, such as control.address1, come
    ''' from that reset.
    ''' </summary>
    Public Sub New()
        Db.Reset()
    End Sub

    ''' <summary>Utility > Settings, then a click on its one item, Programme Settings (a modal dialog).</summary>
    Private Shared Sub OpenProgrammeSettings(ByVal Main As MainScreen)
        ' The menu click shows frmSettings as its default instance. Reading lvItems through
        ' My.MyProject.Forms therefore reaches the same form that is on screen.
        Main.SettingsToolStripMenuItem.PerformClick()
        Dim Items As ListView = DorreTra.My.MyProject.Forms.frmSettings.lvItems
        ' Raising OnClick directly stands in for a mouse click on the list. The Programme Settings
        ' dialog it opens is modal, so this call blocks. Meanwhile the Ui timer hands the dialog
        ' to the action already queued with Ui.Reply, which means callers must queue that reply
        ' before calling this helper.
        Raise(Items, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Utility > Backup, a folder chosen with its "..." button, then OK.</summary>
    Private Shared Function BackUpTo(ByVal Main As MainScreen, ByVal Chosen As String) As frmBackUp
        Main.BackupToolStripMenuItem.PerformClick()
        Dim Backup As frmBackUp = DorreTra.My.MyProject.Forms.frmBackUp
        ' The chosen path is set on fileDB before the "..." button is pressed, so the folder
        ' chooser starts on Chosen. The reply then accepts it unchanged.
        Backup.fileDB.SelectedPath = Chosen
        ' This reply must be queued before cmdOpen. The button opens a modal form and does not
        ' return until the timer's action presses that form's AcceptButton.
        Ui.Reply(New Action(Of Form)(Sub(Dialog) CType(Dialog.AcceptButton, Button).PerformClick()))
        Backup.cmdOpen.PerformClick()
        ' OK runs the backup. Callers read the returned form afterwards: IsDisposed shows it
        ' closed after a success, and OK_Button.Enabled shows the state left after a failure.
        Backup.OK_Button.PerformClick()
        Return Backup
    End Function

    ''' <summary>Runs the body with the main screen shown under a day-first culture, as on a British machine.</summary>
    Private Shared Sub DayFirst(ByVal Body As Action(Of MainScreen))
        ' Showing the main screen and running the body both happen on the Ui worker thread. Only
        ' the body runs under en-GB, because Ui.DayFirst swaps that thread's culture and restores
        ' it afterwards.
        Ui.Run(Sub()
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Try
                       Main.Show()
                       Ui.DayFirst(Sub() Body(Main))
                   Finally
                       ' Exit sits in Finally so that a failed assertion in the body still closes
                       ' the main screen, which leaves the shared default forms closed for the
                       ' next test.
                       Main.ExitToolStripMenuItem.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgrammeSettingsSaveIntoControlAndShowOnReopen()
        ' The read-back text is captured on the UI thread and asserted only after Ui.Run returns,
        ' so a failed comparison is reported outside the dialog.
        Dim Shown As String = ""
        ' The print destination is set to 0 first, so finding 1 afterwards proves the dialog's
        ' save wrote it.
        Db.Value("update control set printdest = 0")
        Ui.Run(Sub()
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Main.Show()
                   ' This first queued action answers the first dialog opened below: it fills the
                   ' fields and saves. The second queued action then answers the reopened dialog.
                   Ui.Reply(New Action(Of Form)(Sub(Dialog)
                                                    Dim Settings As frmProgrammeSettings = Dialog
                                                    Settings.ESPLTBAddress.Text = "45 Harbour Lane"
                                                    Settings.ESPLTBEmail.Text = "gate@example.org"
                                                    Settings.dtpFYearTo.Value = #3/31/2028#
                                                    Settings.txtPrintDest.Text = "1"
                                                    Settings.btnSave.PerformClick()
                                                End Sub))
                   OpenProgrammeSettings(Main)
                   Ui.Reply(New Action(Of Form)(Sub(Dialog)
                                                    Dim Settings As frmProgrammeSettings = Dialog
                                                    ' The fields are read back as the reopened dialog
                                                    ' shows them. The date goes through
                                                    ' ToShortDateString under the worker thread's own
                                                    ' culture.
                                                    Shown = Settings.ESPLTBAddress.Text & "|" & Settings.dtpFYearTo.Value.ToShortDateString & "|" & Settings.txtPrintDest.Text
                                                    Settings.Cancel_Button.PerformClick()
                                                End Sub))
                   OpenProgrammeSettings(Main)
                   Main.ExitToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("45 Harbour Lane|03/31/2028|1", Shown)
        ' concat_ws joins the control columns with "|", and ::date drops the time of day. address1
        ' is never typed into the dialog, so the reset value in the middle shows that the save
        ' leaves it alone.
        Assert.Equal("45 Harbour Lane|CITY CENTRE|gate@example.org|2028-03-31|1", Db.Value("select concat_ws('|', address, address1, email, fyearto::date, printdest) from control"))
    End Sub

    <Fact>
    Public Sub ProgrammeSettingsSaveTheirDatesUnderADayFirstCulture()
        DayFirst(Sub(Main)
                     Ui.Reply(New Action(Of Form)(Sub(Dialog)
                                                      ' A VB date literal is always month/day/year
                                                      ' whatever the culture, so this is the end of March
                                                      ' even though en-GB is current.
                                                      CType(Dialog, frmProgrammeSettings).dtpFYearTo.Value = #3/31/2028#
                                                      CType(Dialog, frmProgrammeSettings).btnSave.PerformClick()
                                                  End Sub))
                     OpenProgrammeSettings(Main)
                 End Sub)
        ' Only fyearto is changed in the dialog. fyearfrom and currdate keep their reset values,
        ' and reading fyearto back as the end of March shows the save did not swap day and month
        ' under en-GB.
        Assert.Equal("2026-04-01|2028-03-31|2026-04-01", Db.Value("select concat_ws('|', fyearfrom::date, fyearto::date, currdate::date) from control"))
    End Sub

    ''' <summary>The print destination is read at login; a slip then goes to the viewer (0) or the printer (1).</summary>
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub SlipsGoWhereThePrintDestinationReadAtLoginSays(ByVal PrintDest As Integer)
        ' The update must come before Login, because the destination is read at login.
        Db.Value("update control set printdest = " & PrintDest)
        Dim Printer As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printer")
        ' The Printer folder is deleted first, so its existence after the run can only come from
        ' this slip being printed.
        If IO.Directory.Exists(Printer) Then IO.Directory.Delete(Printer, True)
        Ui.Run(Sub()
                   ' Setting the default instance to Nothing drops any earlier viewer, so the
                   ' viewer checked below is the one this slip opened.
                   DorreTra.My.MyProject.Forms.frmViewReport = Nothing
                   Login("MASTERPWD")
                   SlipPrinting(7, "SlipPrinting.rpt")
                   If PrintDest = 0 Then
                       Dim View As frmViewReport = DorreTra.My.MyProject.Forms.frmViewReport
                       Assert.True(View.Visible)
                       Assert.Contains("Selection: {Trn.trnid} = 7", View.crvView.Text)
                       View.Close()
                   End If
                   DorreTra.My.MyProject.Forms.MainScreen.Close()
               End Sub)
        ' The folder exists exactly when the destination is 1: with 0 the slip goes to the viewer
        ' and nothing is written here.
        Assert.Equal(PrintDest = 1, IO.Directory.Exists(Printer))
        ' Single requires the printed slip to be the only file in the folder.
        If PrintDest = 1 Then Assert.Contains("Selection: {Trn.trnid} = 7", IO.File.ReadAllText(IO.Directory.GetFiles(Printer).Single))
    End Sub

    <Fact>
    Public Sub BackupDumpsTheDatabaseAndCopiesTheProgramToTheChosenFolder()
        ' The process id in the folder name keeps concurrent test runs from sharing a backup
        ' folder.
        Dim Chosen As String = IO.Path.Combine(IO.Path.GetTempPath, "dorretra-backup-" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Chosen)
        Ui.Run(Sub()
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Main.Show()
                   ' The form is disposed only if OK finished the backup and closed it.
                   Assert.True(BackUpTo(Main, Chosen).IsDisposed)
                   Main.ExitToolStripMenuItem.PerformClick()
               End Sub)
        ' The copy goes under a subfolder named for today's weekday, as WeekdayName gives it under
        ' the test thread's culture.
        Dim Copy As String = IO.Path.Combine(Chosen, WeekdayName(Weekday(Now)))
        Assert.True(IO.File.Exists(IO.Path.Combine(Copy, "DorreTra.exe")))
        ' pg_restore -l lists the contents of an archive. Finding the control table proves
        ' parking.bak is a readable database dump, not merely a file with that name.
        Assert.Contains("TABLE public control", Db.Shell("pg_restore", "-l """ & IO.Path.Combine(Copy, "Data", "parking.bak") & """"))
        ' PostgreSQL returns a boolean as the text "t", so this checks that lastbackup was stamped
        ' with today.
        Assert.Equal("t", Db.Value("select lastbackup::date = current_date from control"))
        IO.Directory.Delete(Chosen, True)
    End Sub

    <Fact>
    Public Sub BackupUnderADayFirstCultureStoresTodayInTodaysFolder()
        ' CreateDirectory returns the folder's DirectoryInfo, and FullName gives the absolute path
        ' handed to the folder chooser.
        Dim Chosen As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "dorretra-backup-" & Process.GetCurrentProcess.Id)).FullName
        DayFirst(Sub(Main) Assert.True(BackUpTo(Main, Chosen).IsDisposed))
        ' The weekday name is computed back on the test thread, outside en-GB, so the backup's
        ' folder must match the name the test thread expects.
        Assert.True(IO.Directory.Exists(IO.Path.Combine(Chosen, WeekdayName(Weekday(Now)))))
        Assert.Equal("t", Db.Value("select lastbackup::date = current_date from control"))
        IO.Directory.Delete(Chosen, True)
    End Sub

    <Fact>
    Public Sub AFailedBackupSaysSoAndLeavesOkReady()
        Dim Chosen As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "dorretra-backup-" & Process.GetCurrentProcess.Id)).FullName
        ' A file where today's folder would go.
        IO.File.WriteAllText(IO.Path.Combine(Chosen, WeekdayName(Weekday(Now))), "")
        Ui.Run(Sub()
                   Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
                   Main.Show()
                   ' BackUpTo returns the form after OK whether the backup succeeded or not.
                   Dim Backup As frmBackUp = BackUpTo(Main, Chosen)
                   ' Exactly one message box was answered: the failure report.
                   Assert.Single(Ui.Said)
                   Assert.True(Backup.OK_Button.Enabled)
                   ' The status bar stays empty after a failure.
                   Assert.Equal("", Main.stsMessage.Text)
                   ' A failed backup leaves the form open, so the test closes it before exiting.
                   Backup.Close()
                   Main.ExitToolStripMenuItem.PerformClick()
               End Sub)
        IO.Directory.Delete(Chosen, True)
    End Sub
End Class
