''' <summary>
''' The day transaction report, opened from the main screen's Report menu after a
''' login, on today's entries and exits put into Trn with drawn pictures.
''' </summary>
Public Class DayReportTests
    Implements IDisposable

    ''' <summary>
    ''' The four rows are built around today's midnight. 100000 entered at 21:00 and left at 22:00
    ''' the day before, with no pictures. 100001 is a CAR from 08:15 to 09:30 with blue and orange
    ''' frames. 100002 is a BIKE from 10:30 to 11:00 with only an entry frame. 100003 is a CAR that
    ''' entered at 13:30 and has not left. Amounts are 40, 10 and 40.
    ''' </summary>
    Public Sub New()
        Db.Reset()
        Dim Day As Date = Date.Today
        Db.Value("insert into vehicletype (code,name,sequenceno) values (1,'CAR',1),(2,'BIKE',2);" &
                 "insert into trn (trnid,trntype,entrydate,exitdate,vehicletype,vehicleno,amount,entryimage,exitimage) values " &
                 "(100000,'VT','" & Stamp(Day.AddHours(-3)) & "','" & Stamp(Day.AddHours(-2)) & "',1,'KA09ZZ0000',40,null,null)," &
                 "(100001,'VT','" & Stamp(Day.AddHours(8.25)) & "','" & Stamp(Day.AddHours(9.5)) & "',1,'KA01AB1234',40," & Picture(Color.Blue) & "," & Picture(Color.Orange) & ")," &
                 "(100002,'VT','" & Stamp(Day.AddHours(10.5)) & "','" & Stamp(Day.AddHours(11)) & "',2,'KA02CD5678',10," & Picture(Color.Green) & ",null)," &
                 "(100003,'VT','" & Stamp(Day.AddHours(13.5)) & "',null,1,'MH12XY9999',40," & Picture(Color.Red) & ",null)")
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, closing the MainScreen that Open's login showed, so the
    ''' next test logs in afresh.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() DorreTra.My.MyProject.Forms.MainScreen.Close())
    End Sub

    ''' <summary>
    ''' The year-first form is read by PostgreSQL the same way under any date style, unlike the
    ''' month-first literals used elsewhere.
    ''' </summary>
    Private Shared Function Stamp(ByVal When_ As Date) As String
        Return When_.ToString("yyyy-MM-dd HH:mm")
    End Function

    ''' <summary>Logs in and opens the report from the Report menu, as a user does.</summary>
    Private Shared Function Open(Optional ByVal Password As String = "MASTERPWD") As DayTransactionReport
        Login(Password)
        DorreTra.My.MyProject.Forms.MainScreen.DayTransactionReportToolStripMenuItem.PerformClick()
        ' This is the My.Forms default instance, which the test expects to be the form the menu
        ' click showed.
        Return DorreTra.My.MyProject.Forms.DayTransactionReport
    End Function

    Private Shared Function Listed(ByVal Screen As DayTransactionReport) As String
        ' Rows whose first cell is Nothing, such as the grid's blank row, are skipped. After OK
        ' the result is "100001,100002,100003".
        Return String.Join(",", From Row As DataGridViewRow In Screen.Grid.Rows Where Row.Cells(0).Value IsNot Nothing Select CStr(Row.Cells(0).Value))
    End Function

    ''' <summary>What the action wrote as a new file into a folder beside the program.</summary>
    Private Shared Function Written(ByVal Folder As String, ByVal Act As Action) As String
        ' The folder is taken relative to the test program's folder and created if missing, so
        ' GetFiles never fails on a first run.
        Folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Folder)
        IO.Directory.CreateDirectory(Folder)
        Dim Before() As String = IO.Directory.GetFiles(Folder)
        Act()
        ' Only files that were not there before the action count. Single throws if the action
        ' wrote none or more than one, which fails the test.
        Return IO.File.ReadAllText(IO.Directory.GetFiles(Folder).Except(Before).Single)
    End Function

    <Fact>
    Public Sub OkListsTodaysTransactionsWithTotalsAndCount()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.cmdOK.PerformClick()
                   ' 100000 is left out because it entered before today. The total 90.00 is 40 +
                   ' 10 + 40 over the three listed rows.
                   Assert.Equal("100001,100002,100003", Listed(Screen))
                   Assert.Equal("3", Screen.lblrecords.Text)
                   Assert.Equal("90.00", Screen.lblamt.Text)
                   ' Column 3 shows the vehicle type name, CAR for code 1, rather than the code.
                   Assert.Equal("CAR", Screen.Grid.Item(3, 0).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' Expected lists per filter: index 2 of the type list keeps only the BIKE row 100002. "KA0"
    ''' matches KA01 and KA02 but not MH12. 10:00–14:00 keeps the entries at 10:30 and 13:30 but not
    ''' 08:15. Pending keeps 100003, the only row without an exit.
    ''' </summary>
    <Theory>
    <InlineData("type", "100002")>
    <InlineData("number", "100001,100002")>
    <InlineData("time", "100002,100003")>
    <InlineData("pending", "100003")>
    Public Sub FiltersNarrowTheList(ByVal Filter As String, ByVal Expected As String)
        Ui.Run(Sub()
                   ' Only the pending case logs in with the REMVEH password, and the assert below
                   ' ties chkpending's visibility to that login.
                   Dim Screen As DayTransactionReport = Open(If(Filter = "pending", "MASTERPWDREMVEH", "MASTERPWD"))
                   Assert.Equal(Filter = "pending", Screen.chkpending.Visible)
                   Select Case Filter
                       Case "type" : Screen.cmbVehicletype.SelectedIndex = 2
                       Case "number" : Screen.txtVehicleno.Text = "KA0"
                       Case "time"
                           Screen.DtpTF.Checked = True
                           Screen.DtpTF.Value = Date.Today.AddHours(10)
                           Screen.DtpTT.Checked = True
                           Screen.DtpTT.Value = Date.Today.AddHours(14)
                       Case "pending" : Screen.chkpending.Checked = True
                   End Select
                   Screen.cmdOK.PerformClick()
                   Assert.Equal(Expected, Listed(Screen))
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectingARowShowsItsPictures()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.cmdOK.PerformClick()
                   ' After OK the first row, 100001, is current, so its orange exit frame is
                   ' shown.
                   Assert.Equal(Color.Orange.ToArgb, CType(Screen.PicExit.Image, Bitmap).GetPixel(0, 0).ToArgb)
                   ' Moving to 100002, which has no exit frame, must clear PicExit rather than
                   ' keep 100001's orange picture.
                   Screen.Grid.CurrentCell = Screen.Grid.Item(0, 1)
                   Assert.Equal(Color.Green.ToArgb, CType(Screen.PicEntry.Image, Bitmap).GetPixel(0, 0).ToArgb)
                   Assert.Null(Screen.PicExit.Image)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintSlipPrintsTheSelectedRowsSlip()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.cmdOK.PerformClick()
                   ' Row 2 is 100003, so the print job's selection formula must name that trnid.
                   Screen.Grid.CurrentCell = Screen.Grid.Item(0, 2)
                   Dim Job As String = Written("Printer", AddressOf Screen.cmdPrintSlip.PerformClick)
                   Assert.Contains("Report: SlipPrinting.rpt", Job)
                   Assert.Contains("{Trn.trnid} = 100003", Job)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintWritesTheSheetWithTheListedRowsAndTheTotal()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.txtVehicleno.Text = "KA0"
                   Screen.cmdOK.PerformClick()
                   ' Empty lines are dropped by the split, so Sheet(5) is the sixth non-empty
                   ' line, whatever line endings the sheet uses.
                   Dim Sheet() As String = Written("Excel", AddressOf Screen.cmdPrint.PerformClick).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                   Assert.Equal("Trn.No.,Entry Date,Exit Date,Vehicle Type,Vehicle No.,Amount", Sheet(5))
                   Assert.StartsWith("100001,", Sheet(6))
                   Assert.EndsWith(",CAR,KA01AB1234,40.00", Sheet(6))
                   Assert.StartsWith("100002,", Sheet(7))
                   ' With "KA0" only 100001 and 100002 are listed, so the count is 2 and the total
                   ' is 40 + 10 = 50.00.
                   Assert.Equal(",,,Total No.: 2,        Amount :,50.00", Sheet(8))
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintSummaryPrintsTheListedPeriod()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.cmdOK.PerformClick()
                   Dim Job As String = Written("Printer", AddressOf Screen.cmdPrintSumm.PerformClick)
                   Assert.Contains("Report: DaySummary.rpt", Job)
                   ' The period runs from today 0:00:00 to 23:59:59, with month and day written
                   ' without leading zeros, for example "2026,1,5".
                   Assert.Contains("{Trn.EntryDate} in DateTime(" & Format(Date.Today, "yyyy,M,d") & ",0,0,0) to DateTime(" & Format(Date.Today, "yyyy,M,d") & ",23,59,59)", Job)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClearsTheResultsThenCloses()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.txtVehicleno.Focus()
                   Screen.cmdOK.PerformClick()
                   Screen.cmdExit.Focus()
                   ' With results listed, the first Exit click only clears the grid and the count,
                   ' and the form stays open.
                   Screen.cmdExit.PerformClick()
                   Assert.Equal("", Listed(Screen))
                   Assert.Equal("", Screen.lblrecords.Text)
                   Assert.False(Screen.IsDisposed)
                   Screen.cmdExit.Focus()
                   ' With nothing listed, the second Exit click closes and disposes the form.
                   Screen.cmdExit.PerformClick()
                   Assert.True(Screen.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnderADayFirstCultureTheFormOpensAndListsToday()
        Ui.Run(Sub() DayFirst(Sub()
                                  Dim Screen As DayTransactionReport = Open()
                                  ' The from-time starts at 09:00, yet 100001 (08:15) is still
                                  ' listed below, so the time filter applies only once DtpTF is
                                  ' checked, as the time filter case does.
                                  Assert.Equal(Date.Today.AddHours(9), Screen.DtpTF.Value)
                                  Screen.cmdOK.PerformClick()
                                  Assert.Equal("100001,100002,100003", Listed(Screen))
                              End Sub))
    End Sub

    <Fact>
    Public Sub ToDateBeforeFromDateIsRefused()
        Ui.Run(Sub()
                   Dim Screen As DayTransactionReport = Open()
                   Screen.Dtpto.Focus()
                   ' Yesterday comes before the from-date, so leaving Dtpto must refuse it.
                   Screen.Dtpto.Value = Date.Today.AddDays(-1)
                   Screen.txtVehicleno.Focus()
                   Assert.Contains("To Date can not be before From Date !!!", Ui.Said)
                   ' Focus stays on Dtpto instead of moving to txtVehicleno.
                   Assert.Same(Screen.Dtpto, Screen.ActiveControl)
                   ' The date is put back to today so the form is left with a valid range.
                   Screen.Dtpto.Value = Date.Today
               End Sub)
    End Sub
End Class
