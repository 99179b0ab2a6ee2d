' Builds an Excel sheet through late-bound automation from rows in tempreporttable that belong to
' this machine and this form, then shows Excel to the user. ExcelReport writes the title rows, a
' header, one formatted row per record and a totals row. It then calls SheetHAlign, SheetFont,
' SheetBorders and RowHeight, which style the fixed top rows of wSheet and so must run after
' wSheet is set. The fields exApp, wBook, wSheet and lreader are shared across these methods.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports VB = Microsoft.VisualBasic
Partial Public Class DayTransactionReport
    Inherits System.Windows.Forms.Form

    '************************************************************************************
    'Function Name  :   ExcelReport
    'Created On     :   02-FEB-2011
    'Comments       :   export data from tempreporttable to Excel
    'Modified On    :   23 OCT 2012
    '************************************************************************************
    Sub ExcelReport()
        ' Error 53 resumes at the next statement; any other error shows its text and closes the
        ' reader, ending the sub.
        On Error GoTo ExcelReportErr

        Dim strQry1 As String ' store sql string 
        Dim irowpos As Integer
        Dim TotAmt As Double


        exApp = CreateObject("Excel.Application")
        wBook = exApp.Workbooks.Add
        wSheet = Nothing
        exApp.Sheets.Add()

        ' A sheet is added first, but all output goes to the sheet named Sheet1.
        wSheet = exApp.Sheets("Sheet1")
        With wSheet
            .Cells(1, 1) = gCompName
            .Cells(2, 1) = gCompAddress & " " & gCompAddress1 & " " & gCompAddress2
            .Cells(4, 1) = "From  : " & Format(DtpFrom.Value, "dd-MM-yyyy") + "   To   : " & Format(Dtpto.Value, "dd-MM-yyyy")

            .Cells(6, 1) = "Trn.No."
            .Cells(6, 2) = "Entry Date"
            .Cells(6, 3) = "Exit Date"
            .Cells(6, 4) = "Vehicle Type"
            .Cells(6, 5) = "Vehicle No."
            .Cells(6, 6) = "Amount"
            ' Rows 1 to 5 are merged across A:F so the title text spans the table width.
            .Range("A00001:F00001").Merge()
            .Range("A00002:F00002").Merge()
            .Range("A00003:F00003").Merge()
            .Range("A00004:F00004").Merge()
            .Range("A00005:F00005").Merge()
            TotAmt = 0
            ' Single quotes are doubled so a quote in a name cannot end the SQL literal; the
            ' filter limits the export to rows marked by this machine and form.
            strQry1 = "Select * from tempreporttable where tempreporttable.sysmark='" & Replace(gMachineName & sysip, "'", "''") & "'and tempreporttable.repmark='" & Replace(Me.Name, "'", "''") & "' order by intfield2 "


            lreader = gClsDA.GetRecords(strQry1)
            ' Data starts under header row 6, so after the loop irowpos is one past the last
            ' record: three records fill rows 7 to 9 and totals go on row 10, while no records put
            ' totals on row 7.
            irowpos = 7
            While lreader.Read

                .Cells(irowpos, 1).value = lreader.Item("intfield1").ToString()
                ' The leading apostrophe makes Excel keep the value as text instead of converting
                ' it.
                .Cells(irowpos, 2).Value = "'" + lreader.Item("strfield3").ToString()
                .Cells(irowpos, 3).Value = "'" + lreader.Item("strfield4").ToString()
                .Cells(irowpos, 4).Value = "'" + lreader.Item("strfield1").ToString()
                .Cells(irowpos, 5).Value = "'" + lreader.Item("strfield2").ToString()
                .Cells(irowpos, 6).Value = lreader.Item("decfield1").ToString()


                ' The string is implicitly converted back to Double for the sum.
                TotAmt += lreader.Item("decfield1").ToString()

                ' The fill is reapplied from row 7 down to the current row on each pass.
                .range("A7:f" & irowpos).Interior.ColorIndex = 36
                .range("A7:f" & irowpos).Interior.Pattern = 1
                .Range("A" & irowpos & ":F" & irowpos).Font.Bold = True
                ' Edges 7 to 10 are left, top, bottom and right; LineStyle 1 is a continuous line.
                .Range("A" & irowpos & ":F" & irowpos).Borders(7).LineStyle = 1
                .Range("A" & irowpos & ":F" & irowpos).Borders(8).LineStyle = 1
                .Range("A" & irowpos & ":F" & irowpos).Borders(9).LineStyle = 1
                .Range("A" & irowpos & ":F" & irowpos).Borders(10).LineStyle = 1

                irowpos = irowpos + 1
            End While
            lreader.Close()
            ' This range also covers the totals row, so the total gets two decimals.
            .Range("F7:F" & irowpos).NumberFormat = "0.00"


            ' ****** DISPLAY OF TOTALS *****
            .range("A" & irowpos & ":f" & irowpos).Interior.ColorIndex = 17
            .range("A" & irowpos & ":f" & irowpos).Interior.Pattern = 1

            ' The count is taken from lblrecords, not from the rows read here.
            .cells(irowpos, 4).value = "Total No.: " + lblrecords.Text
            .cells(irowpos, 5).value = "        Amount :"
            .cells(irowpos, 6).value = TotAmt
            .Range("A" & irowpos & ":F" & irowpos).Borders(7).LineStyle = 1
            .Range("A" & irowpos & ":F" & irowpos).Borders(8).LineStyle = 1
            .Range("A" & irowpos & ":F" & irowpos).Borders(9).LineStyle = 1
            .Range("A" & irowpos & ":F" & irowpos).Borders(10).LineStyle = 1


            SheetHAlign()
            SheetFont()
            SheetBorders()
            RowHeight()
            .range("A1:f" & irowpos).Font.Name = "Courier New"

            .PageSetup.LeftMargin = 0.1
            .PageSetup.RightMargin = 0.1
            .PageSetup.TopMargin = 0.2
            .PageSetup.BottomMargin = 0.2
            .PageSetup.CenterHorizontally = True
            ' Paper size 9 is A4, and orientation 2 is landscape.
            .PageSetup.PaperSize = 9
            .PageSetup.Orientation = 2

            ' Value -4131 left-aligns column A, which overrides the centring of A6 done by
            ' SheetHAlign.
            .Range("A6:A" & irowpos).HorizontalAlignment = -4131
        End With

        wBook.Sheets("sheet1").Select()
        exApp.visible = True


        ' Dropping the references leaves the visible Excel instance open for the user.
        exApp = Nothing
        wBook = Nothing

        exApp = Nothing

        Exit Sub

ExcelReportErr:
        Select Case Err.Number
            Case 53  ' File does not exist.
                Resume Next
        End Select
        MsgBox(Err.Description)
        If lreader IsNot Nothing Then lreader.Close()

    End Sub

    ' Rows 1 to 5 (company, address, period) are merged over A:F; they and the header row 6 are
    ' centred (-4108).
    Sub SheetHAlign()
        wSheet.Range("A1:F6").HorizontalAlignment = -4108
    End Sub

    ' The company name is large; the title rows and the header row are bold.
    Sub SheetFont()
        wSheet.Range("A1:F1").Font.Size = 14
        wSheet.Range("A1:F6").Font.Bold = True
    End Sub

    ' The header row gets the same four continuous edges as the data rows.
    Sub SheetBorders()
        For vI = 7 To 10
            wSheet.Range("A6:F6").Borders(vI).LineStyle = 1
        Next
    End Sub

    ''' <summary>
    ''' Row 1 is made taller for the 14-point company name.
    ''' </summary>
    Sub RowHeight()
        wSheet.Rows(1).RowHeight = 24
        wSheet.Rows(6).RowHeight = 20
    End Sub

End Class
