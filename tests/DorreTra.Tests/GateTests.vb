''' <summary>
''' The gate screens, opened from MainScreen's menu: vehicle entry and vehicle exit, with two
''' vehicle types (CAR 20 and SCOOTER 10 every day; SCOOTER's hourly slabs) and the settings as the
''' login would read them (parking mode 1, grace 10 minutes, exit slips printed).
''' </summary>
Public Class GateTests
    ''' <summary>
    ''' The constructor runs before each test. The vehicletype rows leave code out, and the tests
    ''' rely on CAR and SCOOTER getting codes 1 and 2. The rateslab rows are type 2 with from-hours,
    ''' to-hours and fee.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        Db.Value("insert into vehicletype (name,status,mon,tue,wed,thu,fri,sat,sun,trimname,sequenceno) values " &
                 "('CAR','',20,20,20,20,20,20,20,'CAR',1), ('SCOOTER','',10,10,10,10,10,10,10,'SCOOTER',2); " &
                 "insert into rateslab values (2,0,1,5), (2,1,2,15), (2,2,2.5,20), (2,2.5,3,22)")
        ' These globals are set directly because no test here goes through the login that would
        ' read them.
        gPrintDestination = 1 : gParkingMode = 1 : gGraceTime = 10 : gExitPrinting = "Y"
        gVehNoMandatory = "N" : gAdvImageCap = "N" : gBusParking = "N"
        ' A test that failed half-way leaves its screens open.
        Ui.Run(Sub() Application.OpenForms.Cast(Of Form).ToList.ForEach(Sub(Open) Open.Close()))
    End Sub

    Private Shared Function Menu() As MainScreen
        DorreTra.My.MyProject.Forms.MainScreen.Show()
        Return DorreTra.My.MyProject.Forms.MainScreen
    End Function

    ''' <summary>The newest job of a report in the printer folder.</summary>
    Private Shared Function Printed(ByVal Report As String) As String
        ' Max compares the paths as strings, so it finds the newest job only as far as the part
        ' after the dash sorts in the order the jobs were written.
        Dim Jobs = IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printer"), Report & "-*.txt")
        Return IO.File.ReadAllText(Jobs.Max)
    End Function

    <Theory>
    <InlineData(1)>
    <InlineData(0)>
    Public Sub EntrySavesTheVehicleWithTheChargeAndCameraFrameAndPrintsTheSlip(ByVal Destination As Integer)
        ' Destination 1 writes the slip to the printer folder, and 0 opens it in frmViewReport,
        ' which the test then closes.
        gPrintDestination = Destination
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Screen.EntryTransactionToolStripMenuItem.PerformClick()
                   Dim Entry As EntryTransaction = DorreTra.My.MyProject.Forms.EntryTransaction
                   ' While the entry screen is open, the exit menu item is disabled, and CmdExit
                   ' re-enables it below.
                   Assert.False(Screen.ExitTransactionToolStripMenuItem.Enabled)
                   ' The first grid row is CAR at its daily rate of 20.
                   Assert.Equal({"CAR", "20"}, {Entry.Grid.Item(1, 0).Value, Entry.txtAmt.Text})
                   ' Raise calls the protected OnKeyDown. Down in the number box moves the grid to
                   ' SCOOTER and the amount to 10.
                   Raise(Entry.txtVehicleno, "OnKeyDown", New KeyEventArgs(Keys.Down))
                   Assert.Equal({"SCOOTER", "10"}, {Entry.Grid.CurrentRow.Cells(1).Value, Entry.txtAmt.Text})
                   Dim Typed As New KeyPressEventArgs("k"c)
                   Raise(Entry.txtVehicleno, "OnKeyPress", Typed)
                   ' The key press upper-cases the typed letter in place, so 'k' arrives as 'K'.
                   Assert.Equal("K"c, Typed.KeyChar)
                   Entry.txtVehicleno.Text = "KA01AB1234"
                   ' The answer is queued before the click because the confirmation box is modal.
                   Ui.Reply("Yes")
                   Entry.cmdSave.PerformClick()
                   Assert.Equal("Want to Save ....", Ui.Said.Single)
                   ' psql's unaligned output separates the columns with '|' and shows booleans as
                   ' t. The saved row is SCOOTER at 10, with an entry frame longer than 1000
                   ' bytes.
                   Assert.Equal("100001|2|KA01AB1234|10.00|t", Db.Value("select trnid, vehicletype, vehicleno, amount, length(entryimage) > 1000 from trn"))
                   If Destination = 1 Then
                       Assert.Contains("{Trn.trnid} = 100001", Printed("SlipPrinting"))
                   Else
                       Assert.Contains("{Trn.trnid} = 100001", DorreTra.My.MyProject.Forms.frmViewReport.crvView.Text)
                       DorreTra.My.MyProject.Forms.frmViewReport.Close()
                   End If
                   ' After the save, the screen moves to the next number and clears the vehicle
                   ' number for the next car.
                   Assert.Equal({"100002", ""}, {Entry.txtInvno.Text, Entry.txtVehicleno.Text})
                   Entry.CmdExit.PerformClick()
                   Assert.True(Screen.ExitTransactionToolStripMenuItem.Enabled)
                   Screen.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData("Y", "", "OK", "Enter Vehicle Number !!!")>
    <InlineData("N", "AB1", "No", "Want to Save with Invalid Vehicle Number ....")>
    Public Sub EntryRefusesAnEmptyMandatoryNumberAndAsksAboutAShortOne(ByVal Mandatory As String, ByVal Number As String, ByVal Answer As String, ByVal Asked As String)
        gVehNoMandatory = Mandatory
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Screen.EntryTransactionToolStripMenuItem.PerformClick()
                   Dim Entry As EntryTransaction = DorreTra.My.MyProject.Forms.EntryTransaction
                   Entry.txtVehicleno.Text = Number
                   Ui.Reply(Answer)
                   Entry.cmdSave.PerformClick()
                   Assert.Equal(Asked, Ui.Said.Single)
                   Assert.Equal("0", Db.Value("select count(*) from trn"))
                   Screen.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EntryWhoseNumberAnotherStationSavedFirstIsNotCommittedNorPrinted()
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Screen.EntryTransactionToolStripMenuItem.PerformClick()
                   Dim Entry As EntryTransaction = DorreTra.My.MyProject.Forms.EntryTransaction
                   ' The row is inserted after the screen has opened, taking 100001, the number an
                   ' earlier test shows the screen's first save uses, so this save collides as if
                   ' another station had saved first.
                   Db.Value("insert into trn (trnid, vehicleno) values (100001, 'OTHER')")
                   Entry.txtVehicleno.Text = "KA01AB1234"
                   Ui.Reply("Yes")
                   Entry.cmdSave.PerformClick()
                   Assert.Equal({"Want to Save ....", "Cannot insert record"}, Ui.Said)
                   ' The other station's row is unchanged and has no entry frame, so nothing of
                   ' this failed save was written.
                   Assert.Equal("OTHER|t", Db.Value("select vehicleno, entryimage is null from trn"))
                   ' Save stays enabled so the user can try again.
                   Assert.True(Entry.cmdSave.Enabled)
                   Screen.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EntryStoresTodayUnderADayFirstCulture()
        Ui.Run(Sub() DayFirst(Sub()
                                  Dim Screen As MainScreen = Menu()
                                  Screen.EntryTransactionToolStripMenuItem.PerformClick()
                                  DorreTra.My.MyProject.Forms.EntryTransaction.txtVehicleno.Text = "KA01AB1234"
                                  Ui.Reply("Yes")
                                  DorreTra.My.MyProject.Forms.EntryTransaction.cmdSave.PerformClick()
                                  Screen.Close()
                              End Sub))
        ' Under a day-first culture, the stored entry date must still be today's date.
        Assert.Equal("t", Db.Value("select entrydate::date = current_date from trn"))
    End Sub

    ''' <summary>Advanced capture: the still shows the frame copied on the click; after Cancel, Save takes a new frame.</summary>
    <Fact>
    Public Sub EntryCaptureShowsTheFrameTakenThenAndSavesNoCancelledStill()
        gAdvImageCap = "Y"
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Screen.EntryTransactionToolStripMenuItem.PerformClick()
                   Dim Entry As EntryTransaction = DorreTra.My.MyProject.Forms.EntryTransaction
                   ' The clipboard is emptied so that the still can only come from the capture
                   ' click.
                   Clipboard.Clear()
                   Entry.cmdCaptureImage.PerformClick()
                   Dim Still As Image = Entry.picCapture.Image
                   Assert.NotNull(Still)
                   ' The second click cancels the still, so Save must take a fresh frame.
                   Entry.cmdCaptureImage.PerformClick()
                   Ui.Reply("Yes")
                   Entry.cmdSave.PerformClick()
                   Using Jpeg As New IO.MemoryStream
                       Still.Save(Jpeg, Imaging.ImageFormat.Jpeg)
                       ' The stored image must differ from the cancelled still's JPEG bytes.
                       Assert.NotEqual(BitConverter.ToString(Jpeg.ToArray).Replace("-", "").ToLower, Db.Value("select encode(entryimage, 'hex') from trn"))
                   End Using
                   Screen.Close()
               End Sub)
    End Sub

    ''' <summary>A ticket looked up by its number on the entry screen, with a picture over a megabyte or none.</summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub EntryLooksUpATicketWithALargePictureOrNone(ByVal Pictured As Boolean)
        Dim Large As String
        Using Frame As New Bitmap(32, 24), Jpeg As New IO.MemoryStream
            Frame.Save(Jpeg, Imaging.ImageFormat.Jpeg)
            ' The JPEG's start marker, 17 comment segments of 64 KB, then the rest of the JPEG.
            Large = "decode('ffd8' || repeat('fffeffff' || repeat('00', 65533), 17) || '" & BitConverter.ToString(Jpeg.ToArray, 2).Replace("-", "") & "', 'hex')"
        End Using
        Db.Value("insert into trn (trnid, vehicletype, vehicleno, amount, entryimage) values (100001, 1, 'KA01AB1234', 20, " & If(Pictured, Large, "null") & ")")
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Screen.EntryTransactionToolStripMenuItem.PerformClick()
                   Dim Entry As EntryTransaction = DorreTra.My.MyProject.Forms.EntryTransaction
                   Entry.txtInvno.Text = "100001"
                   Raise(Entry.txtInvno, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' The vehicle number must load either way, and a picture is shown only when one
                   ' is stored.
                   Assert.Equal({"KA01AB1234", Pictured.ToString}, {Entry.txtVehicleno.Text, (Entry.picCapture.Image IsNot Nothing).ToString})
                   Screen.Close()
               End Sub)
    End Sub

    ''' <summary>A SCOOTER that came in the given minutes ago, looked up on the exit screen.</summary>
    Private Shared Function LookUp(ByVal Screen As MainScreen, ByVal MinutesAgo As Integer) As Exit_Transaction
        ' localtimestamp minus the interval makes the entry exactly MinutesAgo old when the insert
        ' runs. The entry image is a fixed base64 literal, so PicEntry has something to show.
        Db.Value("insert into trn (trnid, trntype, entrydate, vehicletype, vehicleno, amount, entryimage) values (100001, 'VT', " &
                 "localtimestamp - interval '" & MinutesAgo & " minutes', 2, 'KA01AB1234', 10, decode('" &
                 "iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAIAAACQd1PeAAAADElEQVR4nGP4//8/AAX+Av4N70a4AAAAAElFTkSuQmCC', 'base64'))")
        Screen.ExitTransactionToolStripMenuItem.PerformClick()
        Dim Leave As Exit_Transaction = DorreTra.My.MyProject.Forms.Exit_Transaction
        Leave.txtInvno.Text = "100001"
        ' Keys.Return and Keys.Enter are the same key value, so this triggers the same lookup as
        ' Enter.
        Raise(Leave.txtInvno, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Return Leave
    End Function

    <Fact>
    Public Sub ExitShowsTheEntryChargesTheSlabSavesAndPrintsOnce()
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   ' 165 minutes is 2 h 45. The 45 minutes are past the 10-minute grace and over
                   ' half an hour, so the stay is charged in the 2.5–3 h slab, 22.00, while the
                   ' hours label still shows 02.
                   Dim Leave As Exit_Transaction = LookUp(Screen, 165)
                   ' While the exit screen is open, the entry menu item is disabled.
                   Assert.False(Screen.EntryTransactionToolStripMenuItem.Enabled)
                   Assert.NotNull(Leave.PicEntry.Image)
                   Assert.Equal({"KA01AB1234", "SCOOTER", "02", "22.00"}, {Leave.lblvehicleno.Text, Leave.lblvehicletype.Text, Leave.lblhh.Text, Leave.lblamt.Text})
                   ' The minutes label is read rather than fixed, because seconds can pass between
                   ' the insert and the lookup.
                   Dim Minutes As String = Leave.lblmm.Text
                   Ui.Reply("Yes")
                   Leave.cmdSave.PerformClick()
                   ' The stored totalh and totalm must match the labels, with an exit frame over
                   ' 1000 bytes and an exit date set.
                   Assert.Equal("t|t|2|" & Val(Minutes) & "|22.00", Db.Value("select length(exitimage) > 1000, exitdate is not null, totalh, totalm, amount from trn"))
                   Assert.Contains("{Trn.trnid} = 100001", Printed("ExitSlipPrinting"))
                   Leave.txtInvno.Text = "100001"
                   Raise(Leave.txtInvno, "OnKeyDown", New KeyEventArgs(Keys.Return))
                   ' A second lookup of the same ticket now fails, so a ticket can be exited and
                   ' printed only once.
                   Assert.Equal("Serial Number Not Found !!!", Ui.Said.Last)
                   Leave.CmdExit.PerformClick()
                   Assert.True(Screen.EntryTransactionToolStripMenuItem.Enabled)
                   Screen.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Minutes up to the grace time take half an hour off (none under an hour); past it, more than half
    ''' an hour adds half an hour (2 h 45 in the test above). Slabs: 0-1 h 5, 1-2 h 15, 2-2.5 h 20, 2.5-3 h 22.
    ''' </summary>
    <Theory>
    <InlineData(5, "5.00")>
    <InlineData(125, "15.00")>
    <InlineData(135, "20.00")>
    Public Sub ExitFeeFollowsGraceAndHalfHours(ByVal MinutesAgo As Integer, ByVal Fee As String)
        ' 5 minutes is in the first slab, and nothing is taken off under an hour, so the fee is
        ' 5.00. 125 minutes is 2 h 05, within grace, so half an hour comes off, giving 1.5 h and
        ' 15.00. 135 minutes is 2 h 15, past grace but not over half an hour, so it stays in the
        ' 2–2.5 h slab at 20.00.
        Ui.Run(Sub()
                   Dim Screen As MainScreen = Menu()
                   Assert.Equal(Fee, LookUp(Screen, MinutesAgo).lblamt.Text)
                   Screen.Close()
               End Sub)
    End Sub
End Class
