Imports System.Data.SqlClient

Partial Public Class DayTransactionReport
    Inherits System.Windows.Forms.Form


    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' When iFocus is 1, this button clears the results instead of closing the form.
        If iFocus = 1 Then
            lblamt.Text = ""
            lblDelAmt.Text = ""
            lblrecords.Text = ""
            Grid.RowCount = 0
            Grid.RowCount = 22
            DtpFrom.Focus()
        ElseIf iFocus = 0 Then
            Me.Close()
        End If
    End Sub


    Private Sub DayTransactionReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lDate As String
        With Grid
            .RowCount = 22
        End With
        If gRemVeh Then chkpending.Visible = True
        Call PickVehicleType()
        cmbVehicletype.SelectedIndex = 0
        DtpFrom.Value = Date.Now
        Dtpto.Value = Date.Now
        lblamt.Text = ""
        lblDelAmt.Text = ""
        ' The time pickers default to 09:00 AM but start unticked, so no time filter applies until
        ' the user ticks them.
        lDate = Format(Date.Now, "MM/dd/yyyy") & " " & "09:00 AM"
        DtpTF.Value = lDate
        DtpTF.Checked = False
        DtpTT.Value = lDate
        DtpTT.Checked = False
    End Sub


    Sub PickDetails()

        ' Dropping to zero rows clears the previous results before the grid is set back to 22
        ' blank rows.
        Grid.RowCount = 0
        Grid.RowCount = 22
        Dim Condi As String = ""
        Dim lPeakHrs As Long, lSortField As String
        Dim iRow As Integer
        lblamt.Text = ""
        lblDelAmt.Text = ""
        lblrecords.Text = ""
        ' The time range is used only when both time pickers are ticked. Otherwise the range runs
        ' from midnight of the from-date to 11:59:59 PM of the to-date.
        If DtpTF.Checked And DtpTT.Checked And chkpending.Checked = False Then
            lDatefrom = CStr(DtpFrom.Value.Date) & "  " & Format(DtpTF.Value, "hh:mm:ss tt")
            lDateto = CStr(Dtpto.Value.Date) & "  " & Format(DtpTT.Value, "hh:mm:ss tt")
        Else
            lDatefrom = CStr(DtpFrom.Value.ToShortDateString)
            lDateto = CStr(Dtpto.Value.Date) & "  " & "11:59:59 PM"
        End If
        TotRecords = 0
        ' Each list item is the name, then 250 spaces, then the code, so reading from position 251
        ' lands in the padding and Val skips the spaces. For example, "ALL" plus 250 spaces plus
        ' "0" gives "   0", which is 0, meaning no type filter. This holds while names are at most
        ' 250 characters.
        lPeakHrs = Val(Mid(cmbVehicletype.SelectedItem.ToString, 251))
        ' Pending means no exit recorded yet. Otherwise only rows with a non-zero amount are
        ' listed.
        If chkpending.CheckState = CheckState.Checked Then
            Condi = " and T.ExitDate is null"
        Else
            Condi = " and T.Amount <> 0"
        End If
        If lPeakHrs <> 0 Then Condi = Condi & " and T.VehicleType = " & lPeakHrs & ""
        ' Quotes are doubled so the typed number stays inside the SQL literal. The match is on any
        ' part of the number.
        If Trim(txtVehicleno.Text) <> "" Then Condi = Condi & " and T.VehicleNo like '%" & txtVehicleno.Text.Replace("'", "''") & "%'"
        lblamt.Text = ""
        If gAdvImageCap = "Y" Then
            lSortField = " order by V.SequenceNo,T.ExitDate"
        Else
            lSortField = " order by T.Trnid,T.EntryDate"
        End If

        ' In parking mode 1 the date range applies to the exit time. Pending vehicles have no exit
        ' date, so they are always matched on entry time.
        If gParkingMode = 1 And chkpending.Checked = False Then
            mStrSQL = "Select T.TrnId,convert(varchar(30),T.EntryDate,100) as EntryDate,convert(varchar(30),T.ExitDate,100) as ExitDate,V.name,T.Vehicleno,T.amount," & _
                      "T.VehicleType from Trn T left join Vehicletype V on T.Vehicletype = V.Code where T.ExitDate between '" & lDatefrom & "' and  '" & lDateto & "' " & Condi & " " & lSortField
        Else
            mStrSQL = "Select T.TrnId,convert(varchar(30),T.EntryDate,100) as EntryDate,convert(varchar(30),T.ExitDate,100) as ExitDate,V.name,T.Vehicleno,T.amount," & _
                      "T.VehicleType from Trn T left join Vehicletype V on T.Vehicletype = V.Code where T.EntryDate between '" & lDatefrom & "' and  '" & lDateto & "' " & Condi & " " & lSortField
        End If
        lreader = gClsDA.GetRecords(mStrSQL)
        iRow = 0
        Do While lreader.Read()
            Grid.Item(0, iRow).Value = lreader.Item("TrnId")
            Grid.Item(1, iRow).Value = Format(CDate(lreader.Item("EntryDate").ToString), "dd-MMM-yyyy") + "    " + Format(CDate(lreader.Item("EntryDate").ToString), "hh:mm tt")
            ' The exit cell stays blank for vehicles still inside.
            If IsDBNull(lreader.Item("ExitDate")) = False Then Grid.Item(2, iRow).Value = Format(CDate(lreader.Item("ExitDate").ToString), "dd-MMM-yyyy") + "    " + Format(CDate(lreader.Item("ExitDate").ToString), "hh:mm tt")
            Grid.Item(3, iRow).Value = lreader.Item("name").ToString
            Grid.Item(4, iRow).Value = lreader.Item("Vehicleno").ToString()
            Grid.Item(5, iRow).Value = lreader.Item("Amount")
            Grid.Item(6, iRow).Value = lreader.Item("VehicleType")
            ' The total is rebuilt from the label text each row. Val of the empty label is 0.
            lblamt.Text = Format(Val(lblamt.Text) + lreader.Item("Amount"), "0.00")
            TotRecords += 1
            lblrecords.Text = TotRecords
            iRow += 1
            ' When the last row gets filled, one more row is added, so a blank row always stays
            ' below the data.
            If Grid.RowCount = (iRow + 1) Then
                Grid.RowCount += 1
            End If
        Loop
        Grid.Focus()
        lreader.Close()
        Call FillImage()
    End Sub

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


End Class
