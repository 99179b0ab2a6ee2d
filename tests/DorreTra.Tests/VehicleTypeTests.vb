''' <summary>
''' Vehicle types: the list screen opened from MainScreen's menu, VehicleMaster for adding
''' and modifying, and frmRateSlab for the slabs, on the database stand-in reset to its seed.
''' </summary>
Public Class VehicleTypeTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so this reset puts each test back on the seeded
    ''' database before it seeds or opens anything.
    ''' </summary>
    Public Sub New()
        Db.Reset()
    End Sub

    ''' <summary>
    ''' Opens the list the way a user would, through the main menu, with gParkingMode set to 0
    ''' first, then hands back the default VehicleType instance that the click displayed.
    ''' </summary>
    Private Shared Function OpenList() As VehicleType
        gParkingMode = 0
        Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
        Main.Show()
        Main.VehicleTypeToolStripMenuItem.PerformClick()
        Return DorreTra.My.MyProject.Forms.VehicleType
    End Function

    ''' <summary>
    ''' Closes every MDI child before closing the main form, so no list, master or slab form stays
    ''' open after the test.
    ''' </summary>
    Private Shared Sub CloseAll()
        Dim Main As MainScreen = DorreTra.My.MyProject.Forms.MainScreen
        For Each Child In Main.MdiChildren
            Child.Close()
        Next
        Main.Close()
    End Sub

    ''' <summary>
    ''' CAR gets sequence 2 and BIKE sequence 1, so lists ordered by sequence show BIKE first. The
    ''' charge is 20 and 10 respectively on all seven days.
    ''' </summary>
    Private Shared Sub Seed()
        Db.Value("insert into vehicletype (name,status,mon,tue,wed,thu,fri,sat,sun,trimname,sequenceno) values " &
                 "('CAR','A',20,20,20,20,20,20,20,'CAR',2), ('BIKE','A',10,10,10,10,10,10,10,'BIKE',1)")
    End Sub

    ''' <summary>
    ''' Joins the text of the first cell of each grid row with commas. With the seed this gives
    ''' "BIKE,CAR".
    ''' </summary>
    Private Shared Function Names(ByVal List As VehicleType) As String
        Return String.Join(",", List.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(Row) Row.Cells(0).Value.ToString))
    End Function

    ''' <summary>Types each value into the slab entry box and presses Enter.</summary>
    Private Shared Sub EnterSlabs(ByVal Slab As frmRateSlab, ByVal Values As String)
        ' Entries are split on single spaces. Each one is typed and confirmed with Enter, so "2 5"
        ' enters a To of 2 and then a rate of 5.
        For Each Entry In Values.Split(" "c)
            Slab.txtGridEntry.Text = Entry
            Raise(Slab.txtGridEntry, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Next
    End Sub

    <Fact>
    Public Sub AddingTwoTypesCopiesEachChargeOnAndListsThemInSequence()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   ' Each item holds a name, a sequence number and a Monday charge. No other day
                   ' is typed.
                   For Each Item In {"CAR 2 20", "BIKE 1 10"}
                       Dim Part() As String = Item.Split(" "c)
                       List.cmdAdd.PerformClick()
                       Dim Master As VehicleMaster = DorreTra.My.MyProject.Forms.VehicleMaster
                       Assert.Equal("A", Master.Mode)
                       Master.txtname.Text = Part(0)
                       Master.txtStatus.Text = "A"
                       Master.txtSequence.Text = Part(1)
                       Master.txtMon.Text = Part(2)
                       For Each Day In {Master.txtMon, Master.txtTue, Master.txtWed, Master.txtThu, Master.txtFri, Master.txtSat}
                           ' Validating is raised on Monday through Saturday as leaving each box
                           ' would. The assertions below expect the Monday charge to reach Sunday
                           ' as well.
                           Raise(Day, "OnValidating", New CancelEventArgs)
                       Next
                       Master.cmdSave.PerformClick()
                       ' A successful save closes and disposes the master form.
                       Assert.True(Master.IsDisposed)
                   Next
                   ' BIKE is listed before CAR even though it was added second, because its
                   ' sequence 1 is lower than CAR's 2.
                   Assert.Equal("BIKE,CAR", Names(List))
                   Assert.Equal("20.00", List.Grid.Item(List.mSun.Index, 1).Value.ToString)
                   ' Charges come back with two decimals, and Sunday equals Monday for both types.
                   Assert.Equal("BIKE|10.00|10.00|1,CAR|20.00|20.00|2", Db.Value("select string_agg(name||'|'||mon||'|'||sun||'|'||sequenceno, ',' order by name) from vehicletype"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub AZeroChargeIsRefused()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdAdd.PerformClick()
                   Dim Master As VehicleMaster = DorreTra.My.MyProject.Forms.VehicleMaster
                   Master.txtname.Text = "CAR"
                   Master.txtMon.Text = "0"
                   ' Validating sets Cancel on this args object when it refuses the value, so the
                   ' test can check it afterwards.
                   Dim Leaving As New CancelEventArgs
                   Raise(Master.txtMon, "OnValidating", Leaving)
                   Assert.Contains("Charges Can't be Zero", Ui.Said)
                   Assert.True(Leaving.Cancel)
                   Master.cmdSave.PerformClick()
                   ' The save is refused while the charge is zero, and the form stays open.
                   Assert.False(Master.IsDisposed)
                   Master.CmdCancel.PerformClick()
                   ' Cancelling leaves the table empty.
                   Assert.Equal("0", Db.Value("select count(*) from vehicletype"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub ModifyingATypeSavesItAndRefreshesTheList()
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   ' Selects column 0 of row 1, which is CAR, because BIKE sorts first.
                   List.Grid.CurrentCell = List.Grid.Item(0, 1)
                   List.cmdModify.PerformClick()
                   Dim Master As VehicleMaster = DorreTra.My.MyProject.Forms.VehicleMaster
                   Assert.Equal("CAR", Master.txtname.Text)
                   Assert.Equal("20.00", Master.txtMon.Text)
                   Master.txtname.Text = "CAR LMV"
                   Master.txtMon.Text = "25"
                   ' Sequence 0 is lower than BIKE's 1, so the renamed type moves to the top of
                   ' the list.
                   Master.txtSequence.Text = "0"
                   Master.cmdSave.PerformClick()
                   Assert.Equal("CAR LMV,BIKE", Names(List))
                   Assert.Equal("25.00", List.Grid.Item(List.mMon.Index, 0).Value.ToString)
                   ' The row is found by trimname 'CARLMV', the new name with its space removed.
                   ' Tuesday keeps its seeded 20.00 because only Monday was changed.
                   Assert.Equal("CAR LMV|25.00|20.00|0", Db.Value("select name||'|'||mon||'|'||tue||'|'||sequenceno from vehicletype where trimname = 'CARLMV'"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchNarrowsTheList()
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   Assert.Equal("BIKE,CAR", Names(List))
                   ' Typing alone narrows the grid. "AR" matches CAR but not BIKE.
                   List.txtSearch.Text = "AR"
                   Assert.Equal("CAR", Names(List))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub ThreeRateSlabsAreSavedAndShownInTheList()
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdRateSlab.PerformClick()
                   Dim Slab As frmRateSlab = DorreTra.My.MyProject.Forms.frmRateSlab
                   ' The slab form is opened for the code of grid row 0, which is BIKE.
                   Assert.Equal(CLng(List.Grid.Item(List.mCode.Index, 0).Value), Slab.Code)
                   ' The entries are three To/rate pairs. Each slab starts at the previous To, and
                   ' the first starts at 0, giving 0-2 at 5, 2-6 at 8 and 6-999 at 12.5. Once the
                   ' slab reaching 999 is entered, the form saves and closes.
                   EnterSlabs(Slab, "2 5 6 8 999 12.5")
                   Assert.True(Slab.IsDisposed)
                   Assert.Equal("0.00-2.00:5.00,2.00-6.00:8.00,6.00-999.00:12.50", Db.Value("select string_agg(hfrom||'-'||hto||':'||rate, ',' order by hfrom) from rateslab r join vehicletype v on v.code = r.vehicletype where v.name = 'BIKE'"))
                   ' The list's slab grid now shows the third slab as From, To and Rate.
                   Assert.Equal("6.00|999.00|12.50", String.Join("|", List.GridSlab.Rows(2).Cells.Cast(Of DataGridViewCell).Select(Function(Cell) Cell.Value.ToString)))
                   Assert.Equal(3, List.GridSlab.RowCount)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub UpOnTheFirstSlabStaysThere()
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdRateSlab.PerformClick()
                   Dim Slab As frmRateSlab = DorreTra.My.MyProject.Forms.frmRateSlab
                   ' Pressing Up on the first row leaves the current cell on row 0.
                   Raise(Slab.txtGridEntry, "OnKeyDown", New KeyEventArgs(Keys.Up))
                   Assert.Equal(0, Slab.GridDetails.CurrentCell.RowIndex)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub SeventeenSlabsAreEnteredAndSaved()
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdRateSlab.PerformClick()
                   ' Builds "1 1 2 2 … 16 16 999 17". That is sixteen slabs whose To and rate
                   ' equal their position, then a seventeenth slab up to 999 at rate 17.
                   EnterSlabs(DorreTra.My.MyProject.Forms.frmRateSlab, String.Join(" ", Enumerable.Range(1, 16).Select(Function(I) I & " " & I)) & " 999 17")
                   ' Seventeen rows are stored, and the rate-17 slab runs from 16 to 999.
                   Assert.Equal("17|16.00-999.00:17.00", Db.Value("select count(*)||'|'||max(hfrom||'-'||hto||':'||rate) filter (where rate = 17) from rateslab"))
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub SeventeenStoredSlabsAreAllShown()
        Seed()
        ' generate_series gives BIKE seventeen slabs, with slab g running from g-1 to g at rate g.
        ' The last slab ends at 999 instead of 17.
        Db.Value("insert into rateslab select code, g - 1, case when g = 17 then 999 else g end, g from vehicletype, generate_series(1, 17) g where name = 'BIKE'")
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdRateSlab.PerformClick()
                   Dim Slab As frmRateSlab = DorreTra.My.MyProject.Forms.frmRateSlab
                   ' Row index 16 is the seventeenth slab, so all seventeen rows are loaded into
                   ' the grid.
                   Assert.Equal("16.00|999.00|17.00", String.Join("|", Slab.GridDetails.Rows(16).Cells.Cast(Of DataGridViewCell).Select(Function(Cell) Cell.Value.ToString)))
                   CloseAll()
               End Sub)
    End Sub

    ''' <summary>
    ''' In the first case, a To of 0 is not above the starting From of 0. In the second case, a rate
    ''' of 10 follows a previous rate of 20.
    ''' </summary>
    <Theory>
    <InlineData("0", "To Can't be less than From")>
    <InlineData("2 20 5 10", "Rate Can't be less than Previous Rate")>
    Public Sub ABadSlabIsRefused(ByVal Entries As String, ByVal Message As String)
        Seed()
        Ui.Run(Sub()
                   Dim List As VehicleType = OpenList()
                   List.cmdRateSlab.PerformClick()
                   Dim Slab As frmRateSlab = DorreTra.My.MyProject.Forms.frmRateSlab
                   EnterSlabs(Slab, Entries)
                   ' Exactly one message is shown, and it is the one for this case.
                   Assert.Equal(Message, Ui.Said.Single)
                   Assert.False(Slab.IsDisposed)
                   CloseAll()
                   ' Nothing reaches the table, not even the valid 0-2 slab entered before the
                   ' refused one in the second case.
                   Assert.Equal("0", Db.Value("select count(*) from rateslab"))
               End Sub)
    End Sub
End Class
