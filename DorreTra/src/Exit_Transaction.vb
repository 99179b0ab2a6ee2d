' Runs the exit step for a parked vehicle. The operator enters a transaction number, and the form
' checks that this entry is still open. It then shows the stored entry photo and details, works
' out the stay and, in one parking mode, the charge. On save, it grabs a frame from a video
' capture preview and writes the exit data back to the Trn row. CalculateDuration sets
' mTotalH/mTotalM for SaveItem, and PickBillDetails sets mCode for the rate lookup; SaveItem also
' reads the on-screen labels, so it must run before clearform.
Imports System.Data.SqlClient
Imports System.IO
Public Class Exit_Transaction
    Private mStrSQL As String
    Private lreader As SqlDataReader
    Private mMode As String
    Private mSQLTran As SqlTransaction
    Private mVid As Long
    Private bmap As Image
    ''' <summary>
    ''' 1 after txtInvno loses focus, 0 when txtInvno or CmdExit gains focus; CmdExit_Click uses it
    ''' to choose between clearing the form and closing it.
    ''' </summary>
    Private ifocus As Integer
    ''' <summary>
    ''' Set True by CheckBillExist when no open row matches, so False after that call means the
    ''' number is usable.
    ''' </summary>
    Private mBillFound As Boolean
    ''' <summary>
    ''' The whole hours and leftover minutes set by CalculateDuration. SaveItem stores them as TotalH
    ''' and TotalM.
    ''' </summary>
    Private mTotalH As Integer
    Private mTotalM As Integer
    ''' <summary>
    ''' Vehicle type code of the loaded row, used as the VehicleType filter in CalculateInvoiceAmt.
    ''' </summary>
    Private mCode As Integer

    Public Property Mode() As String
        Get
            Return mMode
        End Get
        Set(ByVal Value As String)
            mMode = Value
        End Set
    End Property
    Private Sub Exit_Transaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If no device is found, the placeholder item is added but not selected, so iDevice takes
        ' SelectedIndex -1.
        LoadDeviceList()
        If lstDevices.Items.Count > 0 Then
            lstDevices.SelectedIndex = 0
        Else
            lstDevices.Items.Add("No Capture Device")
        End If
        PicExit.SizeMode = PictureBoxSizeMode.StretchImage
        iDevice = lstDevices.SelectedIndex
        OpenPreviewWindow()
        clearform()
        dtpshowtime.Value = Date.Now
        If gBusParking = "Y" Then
            P1.Visible = True
            P2.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Asks for driver descriptions at index 0, 1, 2… until the call returns False; the 100-space
    ''' buffers are filled by the call and trimmed.
    ''' </summary>
    Private Sub LoadDeviceList()
        Dim strName As String = Space(100)
        Dim strVer As String = Space(100)
        Dim bRet As Boolean
        Dim i As Integer = 0
        Do
            bRet = capGetDriverDescriptionA(i, strName, 100, strVer, 100)
            If bRet Then lstDevices.Items.Add(strName.Trim)
            i += 1
        Loop While bRet = True
    End Sub

    Private Sub OpenPreviewWindow()
        'Open Preview window in picturebox
        hHwnd = capCreateCaptureWindowA(iDevice, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, PicExit.Handle.ToInt32, 0)
        'connect to the capture device
        If SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0) Then
            'Set the preview scale
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            'Set the preview rate in milliseconds
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            'Enable preview
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            'Set the preview to application window
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, PicExit.Width, PicExit.Height, SWP_NOMOVE Or SWP_NOZORDER)
        Else
            ' A failed connect leaves no usable preview, so the capture window is removed.
            DestroyWindow(hHwnd)
        End If
    End Sub
Private Sub txtInvno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvno.GotFocus
        SelText(sender, 0, Len(sender.text))
        ifocus = 0
    End Sub
    Private Sub txtInvno_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvno.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
                ' Only Enter with a non-empty number triggers a lookup.
                If txtInvno.Text <> "" Then
                    mBillFound = False
                    CheckBillExist()
                    If mBillFound = False Then
                        PickBillDetails()
                    Else
                        MsgBox("Serial Number Not Found !!!")
                        txtInvno.Focus()
                    End If
                End If
        End Select
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' With ifocus 1 the current bill is dropped and the number box reopened; with 0 the form
        ' closes and the entry menu item is re-enabled.
        If ifocus = 1 Then
            clearform()
            txtInvno.Enabled = True
            cmdSave.Enabled = False
            txtInvno.Focus()
        ElseIf ifocus = 0 Then
            Me.Close()
            MainScreen.EntryTransactionToolStripMenuItem.Enabled = True
        End If
    End Sub
    Private Sub PickBillDetails()
        Dim ms As New MemoryStream
        Dim bytLob() As Byte
        Dim intPosition As Integer
        Dim bufferSize As Integer
        ' ExitDate is the server's getdate(), and both dates come back as style-100 text, so the
        ' stay is measured to the minute on the server clock.
        mStrSQL = "Select T.EntryImage,T.Vehicleno,convert(varchar(30),T.EntryDate,100) as EntryDate,T.Amount,T.TrnId,V.name,V.Code as vCode,convert(varchar(30),getdate(),100) as ExitDate from Trn T inner join Vehicletype V on T.Vehicletype = V.Code where T.TrnId = " & Val(Trim(txtInvno.Text)) & " "

        lreader = gClsDA.GetRecords(mStrSQL)
        ' Each returned row overwrites the labels, so the last row read is the one shown.
        Do While lreader.Read
            If Not IsDBNull(lreader(0)) Then
                ' With no buffer, GetBytes gives the image's length; the stream is read from its start.
                bufferSize = lreader.GetBytes(intPosition, 0, Nothing, 0, 0)
                ' ReDim takes the upper bound, hence size minus one.
                ReDim bytLob(bufferSize - 1)
                lreader.GetBytes(intPosition, 0, bytLob, 0, bufferSize)
                ms.Write(bytLob, 0, bufferSize)
                ' The stream is rewound after writing so FromStream decodes from the first byte.
                ms.Position = 0
                PicEntry.Image = System.Drawing.Bitmap.FromStream(ms)
                PicEntry.SizeMode = PictureBoxSizeMode.StretchImage
            End If

            CalculateDuration(CDate(lreader.Item("EntryDate")), CDate(lreader.Item("ExitDate")))

            lblvehicleno.Text = lreader.Item("Vehicleno").ToString
            mCode = CInt(lreader.Item("vCode"))
            lblEntrydate.Text = Format(CDate(lreader("EntryDate").ToString), "dd-MMM-yyyy") & "    " & Format(CDate(lreader("EntryDate").ToString), "hh:mm tt")
            lblExitDate.Text = Format(CDate(lreader("ExitDate").ToString), "dd-MMM-yyyy") & "    " & Format(CDate(lreader("ExitDate").ToString), "hh:mm tt")
            lblamt.Text = lreader.Item("amount")
            lblvehicletype.Text = lreader.Item("Name").ToString
            cmdSave.Enabled = True
            txtInvno.Enabled = False
            mBillFound = False
            cmdSave.Focus()
        Loop
        lreader.Close()
        ' Outside mode 1 the Amount stored on the row stays in lblamt.
        If gParkingMode = 1 Then CalculateInvoiceAmt()
        db.Close()
    End Sub
    ''' <summary>
    ''' Entry 10:15 and exit 12:40 give mTotalH = 2 and mTotalM = 25.
    ''' </summary>
    Private Sub CalculateDuration(ByVal lEntryDT As Date, ByVal lExitDT As Date)
        mTotalH = DateDiff(DateInterval.Hour, lEntryDT, lExitDT)
        ' Minutes are counted from entry plus the whole hours, so only the leftover minutes
        ' remain.
        mTotalM = DateDiff(DateInterval.Minute, lEntryDT.AddHours(mTotalH), lExitDT)

        ' Pads to two digits: 5 gives "05" (length 2, start 1); 12 gives "012", read from position
        ' 2 as "12"; 123 gives "123".
        lblhh.Text = Mid("0" & CStr(mTotalH), IIf(Len("0" & CStr(mTotalH)) = 2, 1, 2))
        lblmm.Text = Mid("0" & CStr(mTotalM), IIf(Len("0" & CStr(mTotalM)) = 2, 1, 2))
    End Sub
    Private Sub CalculateInvoiceAmt()
        Dim cmd As SqlCommand
        Dim lHH As Double
        Dim lMM As Integer
        Dim lRate As Long
        Dim strsql As String
        lHH = Val(lblhh.Text)
        lMM = Val(lblmm.Text)
        ' With gGraceTime 10, 2h 05m becomes 1.5 hours, and 2h 45m leaves 35 minutes, over 30, so
        ' it becomes 2.5 hours.
        If lMM <= gGraceTime Then
            If lHH > 0 Then lHH = lHH - 0.5
        Else
            lMM = lMM - gGraceTime
            If lMM > 30 Then lHH = lHH + 0.5
        End If
        ' Picks the slab whose half-open range HFrom <= hours < HTo holds the adjusted hours.
        strsql = "select rate from RateSlab where VehicleType = " & mCode & " and HFrom <= " & lHH & " and HTo > " & lHH & ""
        If db.State = ConnectionState.Closed Then Connect()
        cmd = New SqlCommand(strsql, db)
        ' When no slab matches or the rate is null, lRate ends up 0.
        lRate = IIf(IsDBNull(cmd.ExecuteScalar), 0, cmd.ExecuteScalar)
        lblshowAmt.Text = "Rs: " & Val(lRate)
        lblamt.Text = Format(Val(lRate), "0.00")
    End Sub
    Private Sub txtInvno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvno.LostFocus
        ifocus = 1
    End Sub
    Private Sub tmEntryExit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEntryExit.Tick
        ' The two labels flip each tick, so they blink opposite each other.
        lblentry.Visible = Not lblentry.Visible
        lblexit.Visible = Not lblexit.Visible
    End Sub
    Private Sub clearform()
        PicEntry.Image = Nothing
        txtInvno.Text = ""
        lblamt.Text = ""
        lblvehicleno.Text = ""
        lblvehicletype.Text = ""
        lblEntrydate.Text = ""
        lblhh.Text = ""
        lblmm.Text = ""
        lblExitDate.Text = ""
        lblshowAmt.Text = ""
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If MsgBox("Want to Save !!!", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = vbYes Then
            ' Copies the current preview frame to the clipboard so it can be taken as a bitmap.
            SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
            Dim ipar As IDataObject = Clipboard.GetDataObject
            If ipar.GetDataPresent(GetType(Bitmap)) Then
                bmap = CType(ipar.GetData(GetType(Bitmap)), System.Drawing.Bitmap)
                PicExit.Image = bmap
            Else
                ' With no bitmap on the clipboard, whatever PicExit already shows, possibly
                ' nothing, is saved.
                bmap = PicExit.Image
            End If
            ' SaveItem and the slip read txtInvno and the labels, so both must come before
            ' clearform.
            SaveItem()
            If gExitPrinting = "Y" Then SlipPrinting(Val(txtInvno.Text), "ExitSlipPrinting.rpt", Val(lblamt.Text), "")
            clearform()
        End If
        ' Runs whether or not the save was confirmed, returning the form to number entry.
        cmdSave.Enabled = False
        txtInvno.Enabled = True
        txtInvno.Focus()
    End Sub
    Private Sub SaveItem()
        Dim ms As New MemoryStream
        Dim strsql As String
        Dim lExitDT As Date
        Dim strAmt As String
        Dim cmd As SqlCommand
        ' The amount column is written only in mode 1, matching the rate computed in that mode.
        If gParkingMode = 1 Then
            strAmt = ",amount = @Amount "
        Else
            strAmt = ""
        End If
        ' Parses the label text "dd-MMM-yyyy    hh:mm tt" back into a date, so the stored exit
        ' time has minute precision.
        lExitDT = CDate(lblExitDate.Text)
        If db.State = ConnectionState.Closed Then Connect()
        ' The frame is stored as JPEG bytes; without one, ExitImage is left unchanged.
        If Not (bmap Is Nothing) Then
            bmap.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            strsql = "Update trn set ExitImage =  @Picture,ExitDate = @Date ,TotalH = @EH,TotalM = @EM " & strAmt & " where TrnID =  " & Val(txtInvno.Text) & ""
        Else
            strsql = "Update trn set ExitDate = @Date ,TotalH = @EH,TotalM = @EM " & strAmt & " where TrnID =  " & Val(txtInvno.Text) & ""
        End If
        cmd = New SqlCommand(strsql, db)
        With cmd
            If Not (bmap Is Nothing) Then .Parameters.Add(New SqlParameter("@Picture", SqlDbType.Binary)).Value = ms.ToArray
            .Parameters.Add(New SqlParameter("@Date", SqlDbType.DateTime)).Value = lExitDT
            .Parameters.Add(New SqlParameter("@EH", SqlDbType.Int)).Value = mTotalH
            .Parameters.Add(New SqlParameter("@EM", SqlDbType.Int)).Value = mTotalM
            If gParkingMode = 1 Then .Parameters.Add(New SqlParameter("@Amount", SqlDbType.Decimal)).Value = Val(lblamt.Text)
        End With
        cmd.ExecuteNonQuery()
        db.Close()
    End Sub
    Private Sub CheckBillExist()
        Dim mCount As Long
        Dim lStrSQL As String
        ' Counts rows for this number with no exit date and no exit image, that is, still-open
        ' entries.
        lStrSQL = "Select count(*) from trn where TrnId = " & Val(Trim(txtInvno.Text)) & " and ExitDate is null and ExitImage is null "
        mCount = gClsDA.GetRecordsScalar(lStrSQL)
        If mCount = 0 Then mBillFound = True
        db.Close()
    End Sub
    Private Sub ClosePreviewWindow()
        ' The driver is disconnected before its capture window is destroyed.
        SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)
        DestroyWindow(hHwnd)
    End Sub
    Private Sub CmdExit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.GotFocus
        ifocus = 0
    End Sub
    Private Sub tmTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmTime.Tick
        dtpshowtime.Value = Date.Now
        lbltime.Text = Format(dtpshowtime.Value, "dd-MMM-yyyy  hh:mm:ss tt")
    End Sub
    Private Sub tmShowAmt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmShowAmt.Tick
        lblshowAmt.Visible = Not lblshowAmt.Visible
    End Sub
End Class
