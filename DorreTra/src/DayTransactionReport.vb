' Lists parking transactions from Trn for a date range in a grid, filtered by vehicle type, a
' vehicle-number fragment and optionally rows not yet exited, and keeps a running total and count.
' PickDetails builds and runs the query and leaves the period in lDatefrom and lDateto;
' cmdPrintSumm_Click reuses that period, so a list should be run before the summary is printed.
' Selecting a row loads its entry and exit pictures. The listed rows can be staged in
' tempreporttable for ExcelReport. iFocus, set by the focus handlers, decides whether Exit clears
' the results or closes the form.
Imports System.Data.SqlClient

Partial Public Class DayTransactionReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With iFocus 1 Exit clears the results and sends the focus to DtpFrom, whose GotFocus sets
    ''' iFocus to 0, so a second Exit closes the form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        If iFocus = 1 Then
            lblamt.Text = ""
            lblDelAmt.Text = ""
            lblrecords.Text = ""
            ' Dropping to zero rows discards every filled cell, and going back to 22 leaves only
            ' blank rows.
            Grid.RowCount = 0
            Grid.RowCount = 22
            DtpFrom.Focus()
        ElseIf iFocus = 0 Then
            Me.Close()
        End If
    End Sub


    Private Sub DayTransactionReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lDate As Date
        With Grid
            .RowCount = 22
        End With
        ' The pending-only option is offered only when gRemVeh is set.
        If gRemVeh Then chkpending.Visible = True
        Call PickVehicleType()
        ' Index 0 is the ALL entry that PickVehicleType inserts first, so it must run before this
        ' line.
        cmbVehicletype.SelectedIndex = 0
        DtpFrom.Value = Date.Now
        Dtpto.Value = Date.Now
        lblamt.Text = ""
        lblDelAmt.Text = ""
        ' Both time filters default to 9 AM today, but they stay unchecked, so listing uses whole
        ' days until the user ticks them.
        lDate = Date.Today.AddHours(9)
        DtpTF.Value = lDate
        DtpTF.Checked = False
        DtpTT.Value = lDate
        DtpTT.Checked = False
    End Sub


    ''' <summary>
    ''' Builds the filter, runs the query, fills one grid row per transaction and totals the amounts
    ''' into lblamt and the count into lblrecords.
    ''' </summary>
    Sub PickDetails()

        Grid.RowCount = 0
        Grid.RowCount = 22
        Dim Condi As String = ""
        Dim lVehicleType As Long, lSortField As String
        Dim iRow As Integer
        Dim lCmd As SqlCommand
        lblamt.Text = ""
        lblDelAmt.Text = ""
        lblrecords.Text = ""
        ' Times apply only when both time boxes are ticked and pending is off; the From date is
        ' joined to DtpTF's time and the To date to DtpTT's time.
        If DtpTF.Checked And DtpTT.Checked And chkpending.Checked = False Then
            lDatefrom = CStr(DtpFrom.Value.Date) & "  " & Format(DtpTF.Value, "hh:mm:ss tt")
            lDateto = CStr(Dtpto.Value.Date) & "  " & Format(DtpTT.Value, "hh:mm:ss tt")
        Else
            ' Otherwise whole days are used: the From date with no time, which is midnight, up to
            ' 11:59:59 PM on the To date.
            lDatefrom = DtpFrom.Value.ToShortDateString
            lDateto = CStr(Dtpto.Value.Date) & "  " & "11:59:59 PM"
        End If
        TotRecords = 0
        ' Each item is the name, 250 spaces, then the code, so text from position 251 on is spaces
        ' followed by the code when the name is at most 250 characters, and Val skips the leading
        ' spaces. For "ALL" the text from 251 is three spaces and "0", giving 0.
        lVehicleType = Val(Mid(cmbVehicletype.SelectedItem.ToString, 251))
        ' Pending lists rows with no exit yet; otherwise only rows whose amount is not zero.
        If chkpending.CheckState = CheckState.Checked Then
            Condi = " and T.ExitDate is null"
        Else
            Condi = " and T.Amount <> 0"
        End If
        ' Type 0, the ALL entry, adds no type filter.
        If lVehicleType <> 0 Then Condi = Condi & " and T.VehicleType = " & lVehicleType & ""
        ' Single quotes are doubled because the text goes straight into the SQL; the match can
        ' fall anywhere in the number.
        If Trim(txtVehicleno.Text) <> "" Then Condi = Condi & " and T.VehicleNo like '%" & txtVehicleno.Text.Replace("'", "''") & "%'"
        lblamt.Text = ""
        If gAdvImageCap = "Y" Then
            lSortField = " order by V.SequenceNo,T.ExitDate"
        Else
            lSortField = " order by T.Trnid,T.EntryDate"
        End If

        ' Parking mode 1 matches on the exit date, but not for pending rows, whose null exit date
        ' could never fall in the range.
        If gParkingMode = 1 And chkpending.Checked = False Then
            mStrSQL = "Select T.TrnId,convert(varchar(30),T.EntryDate,100) as EntryDate,convert(varchar(30),T.ExitDate,100) as ExitDate,V.name,T.Vehicleno,T.amount," & _
                      "T.VehicleType from Trn T left join Vehicletype V on T.Vehicletype = V.Code where T.ExitDate between @From and @To " & Condi & " " & lSortField
        Else
            mStrSQL = "Select T.TrnId,convert(varchar(30),T.EntryDate,100) as EntryDate,convert(varchar(30),T.ExitDate,100) as ExitDate,V.name,T.Vehicleno,T.amount," & _
                      "T.VehicleType from Trn T left join Vehicletype V on T.Vehicletype = V.Code where T.EntryDate between @From and @To " & Condi & " " & lSortField
        End If
        If db.State = ConnectionState.Closed Then Connect()
        lCmd = New SqlCommand(mStrSQL, db)
        lCmd.Parameters.Add(New SqlParameter("@From", SqlDbType.DateTime)).Value = lDatefrom
        lCmd.Parameters.Add(New SqlParameter("@To", SqlDbType.DateTime)).Value = lDateto
        lreader = lCmd.ExecuteReader
        iRow = 0
        Do While lreader.Read()
            Grid.Item(0, iRow).Value = lreader.Item("TrnId")
            ' The converted text is parsed back to a date so that the date and time can be shown
            ' in the grid's own format.
            Grid.Item(1, iRow).Value = Format(CDate(lreader.Item("EntryDate").ToString), "dd-MMM-yyyy") + "    " + Format(CDate(lreader.Item("EntryDate").ToString), "hh:mm tt")
            If IsDBNull(lreader.Item("ExitDate")) = False Then Grid.Item(2, iRow).Value = Format(CDate(lreader.Item("ExitDate").ToString), "dd-MMM-yyyy") + "    " + Format(CDate(lreader.Item("ExitDate").ToString), "hh:mm tt")
            Grid.Item(3, iRow).Value = lreader.Item("name").ToString
            Grid.Item(4, iRow).Value = lreader.Item("Vehicleno").ToString()
            Grid.Item(5, iRow).Value = lreader.Item("Amount")
            Grid.Item(6, iRow).Value = lreader.Item("VehicleType")
            ' The total lives only in the label text; Val reads it back for each row. For amounts
            ' 50 and 30 the label goes from "" (0) to "50.00" to "80.00".
            lblamt.Text = Format(Val(lblamt.Text) + lreader.Item("Amount"), "0.00")
            TotRecords += 1
            lblrecords.Text = TotRecords
            iRow += 1
            ' Past the first 22 rows the grid grows so that one blank row stays below the last
            ' record: after the 21st record iRow is 21 and RowCount 22 becomes 23.
            If Grid.RowCount = (iRow + 1) Then
                Grid.RowCount += 1
            End If
        Loop
        Grid.Focus()
        lreader.Close()
        ' Pictures follow whatever row is current once the list is filled.
        Call FillImage()
    End Sub

    ''' <summary>
    ''' Each code sits after 250 spaces of padding, out of sight in the list; PickDetails reads it
    ''' back from that position.
    ''' </summary>
    Private Sub PickVehicleType()
        Dim I As Integer = 1
        cmbVehicletype.Items.Insert(0, "ALL" + Space(250) + "0")
        mStrSQL = "select name,code from Vehicletype"
        lreader = gClsDA.GetRecords(mStrSQL)
        Do While lreader.Read()
            cmbVehicletype.Items.Insert(I, lreader.Item("name").ToString + Space(250) + lreader.Item("code").ToString)
            I += 1
        Loop
        lreader.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Call PickDetails()
    End Sub

    ''' <summary>The TrnId of the selected row, 0 for a blank row or none.</summary>
    Private Function SelectedTrnId() As Long
        If Grid.CurrentRow Is Nothing Then Return 0
        ' A blank row's empty cell gives Val("") and so 0.
        Return Val(Grid.Item(0, Grid.CurrentRow.Index).Value & "")
    End Function

    ''' <summary>
    ''' Shows the selected row's entry and exit pictures from Trn; a picture not stored leaves its
    ''' box empty. It reads with a reader of its own, apart from the form's lreader.
    ''' </summary>
    Private Sub FillImage()
        Dim lCmd As SqlCommand
        Dim lImgReader As SqlDataReader
        PicEntry.Image = Nothing
        PicExit.Image = Nothing
        ' A blank or missing row skips the query and leaves both boxes empty.
        If SelectedTrnId() = 0 Then Exit Sub
        If db.State = ConnectionState.Closed Then Connect()
        lCmd = New SqlCommand("Select EntryImage,ExitImage from Trn where TrnId = @TrnId", db)
        lCmd.Parameters.Add(New SqlParameter("@TrnId", SqlDbType.Int)).Value = CInt(SelectedTrnId())
        lImgReader = lCmd.ExecuteReader
        Do While lImgReader.Read
            ' A stored picture is a byte array, read through a memory stream.
            If Not IsDBNull(lImgReader.Item("EntryImage")) Then PicEntry.Image = Image.FromStream(New IO.MemoryStream(CType(lImgReader.Item("EntryImage"), Byte())))
            If Not IsDBNull(lImgReader.Item("ExitImage")) Then PicExit.Image = Image.FromStream(New IO.MemoryStream(CType(lImgReader.Item("ExitImage"), Byte())))
        Loop
        lImgReader.Close()
    End Sub

    ''' <summary>
    ''' Click is handled too, so clicking the row that is already selected loads its pictures again.
    ''' </summary>
    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged, Grid.Click
        Call FillImage()
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        ' Enter keeps the selected row, instead of stepping to the next, and goes on to its slip.
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps the grid from stepping down a row.
            e.Handled = True
            cmdPrintSlip.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the next filter and Up back to the one before; Up does not also step a
    ''' date or time.
    ''' </summary>
    Private Sub DtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpFrom.KeyDown, Dtpto.KeyDown, DtpTF.KeyDown, DtpTT.KeyDown, chkpending.KeyDown, txtVehicleno.KeyDown
        Checkkeyvalue(e)
        If e.KeyCode = Keys.Up Then e.SuppressKeyPress = True
    End Sub

    Private Sub cmbVehicletype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVehicletype.KeyDown
        ' Up and Down choose the type, so only Enter moves on.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{tab}")
    End Sub

    ' iFocus is 0 while the first filter holds the focus, so Exit closes the form; once the focus
    ' has moved on it is 1, and Exit clears the results and comes back here. A mouse click on Exit
    ' takes the focus from here too (Exit is then already the active control): that click closes.
    Private Sub DtpFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpFrom.GotFocus
        iFocus = 0
    End Sub

    Private Sub DtpFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpFrom.LostFocus
        If Me.ActiveControl IsNot cmdExit Then iFocus = 1
    End Sub

    Private Sub txtVehicleno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehicleno.GotFocus
        SelText(txtVehicleno)
        ' From the vehicle-number box Exit clears the results rather than closing.
        iFocus = 1
    End Sub

    Private Sub txtVehicleno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVehicleno.KeyPress
        ' Typed letters are raised to upper case before they reach the box.
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub Dtpto_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Dtpto.Validating
        ' Only the dates are compared, so times on the same day never trigger this; cancelling
        ' keeps the focus on Dtpto.
        If Dtpto.Value.Date < DtpFrom.Value.Date Then
            MsgBox("To Date can not be before From Date !!!", MsgBoxStyle.Information)
            e.Cancel = True
        End If
    End Sub

    Private Sub cmdPrintSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintSlip.Click
        ' The selected row's slip is printed again as the Entry screen prints it.
        If SelectedTrnId() <> 0 Then SlipPrinting(SelectedTrnId(), "SlipPrinting.rpt")
    End Sub

    ''' <summary>
    ''' Stages the listed rows, in the grid's order, in TempReportTable under this machine's mark
    ''' and this form's name (replacing what was staged there before) for ExcelReport.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim lCmd As SqlCommand
        If db.State = ConnectionState.Closed Then Connect()
        ' Earlier rows under the same machine and form marks are removed first, so each export
        ' holds only the current list.
        lCmd = New SqlCommand("delete from tempreporttable where sysmark = @SysMark and repmark = @RepMark", db)
        lCmd.Parameters.AddWithValue("@SysMark", gMachineName & sysip)
        lCmd.Parameters.AddWithValue("@RepMark", Me.Name)
        lCmd.ExecuteNonQuery()
        strsql = "insert into tempreporttable (sysmark,repmark,intfield1,intfield2,strfield1,strfield2,strfield3,strfield4,decfield1) " & _
                 "values (@SysMark,@RepMark,@TrnId,@Order,@Type,@VehicleNo,@Entry,@Exit,@Amount)"
        irow = 0
        ' Rows are taken from the top until the first one with an empty TrnId cell or the end of
        ' the grid.
        Do While irow < Grid.RowCount AndAlso Grid.Item(0, irow).Value IsNot Nothing
            lCmd = New SqlCommand(strsql, db)
            With lCmd.Parameters
                .AddWithValue("@SysMark", gMachineName & sysip)
                .AddWithValue("@RepMark", Me.Name)
                .AddWithValue("@TrnId", Grid.Item(0, irow).Value)
                ' The order is the 1-based grid position, so the first row is staged with 1.
                .AddWithValue("@Order", irow + 1)
                .AddWithValue("@Type", Grid.Item(3, irow).Value & "")
                .AddWithValue("@VehicleNo", Grid.Item(4, irow).Value & "")
                .AddWithValue("@Entry", Grid.Item(1, irow).Value & "")
                .AddWithValue("@Exit", Grid.Item(2, irow).Value & "")
                .AddWithValue("@Amount", Grid.Item(5, irow).Value)
            End With
            lCmd.ExecuteNonQuery()
            irow += 1
        Loop
        Call ExcelReport()
    End Sub

    ''' <summary>
    ''' Prints the summary of the period last listed, on the date PickDetails matched (the exit date
    ''' in parking mode 1), the way SlipPrinting prints a slip.
    ''' </summary>
    Private Sub cmdPrintSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintSumm.Click
        ' The summary report is opened from the Reports folder under the application directory.
        gRPT.FileName = My.Application.Info.DirectoryPath & "\Reports\DaySummary.rpt"
        ShowHideMessage(True, "R", "")
        GenDsn()
        ' lDatefrom and lDateto are those of the last listing. The "yyyy,M,d,H,m,s" pattern gives
        ' the report's DateTime arguments, with 24-hour time, so 11:59:59 PM becomes 23,59,59.
        gRPT.RecordSelectionFormula = "{Trn." & IIf(gParkingMode = 1, "ExitDate", "EntryDate") & "} in DateTime(" & Format(lDatefrom, "yyyy,M,d,H,m,s") & ") to DateTime(" & Format(lDateto, "yyyy,M,d,H,m,s") & ")"
        gRPT.ReportDefinition.ReportObjects.Item("CompName").Text = gCompName
        gRPT.ReportDefinition.ReportObjects.Item("CompAddress").Text = gCompAddress
        gRPT.ReportDefinition.ReportObjects.Item("Period").Text = "From : " & Format(lDatefrom, "dd-MM-yyyy hh:mm tt") & "   To : " & Format(lDateto, "dd-MM-yyyy hh:mm tt")

        ' Destination 0 previews the report and 1 sends it to the printer; any other value does
        ' neither.
        If gPrintDestination = 0 Then
            frmViewReport.crvView.ReportSource = gRPT
            frmViewReport.Show()
        ElseIf gPrintDestination = 1 Then
            gRPT.PrintToPrinter(1, True, 0, 0)
        End If
        ShowHideMessage(False, "D", "")
    End Sub


End Class
