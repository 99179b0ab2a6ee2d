' Records vehicle entry tickets: on load the form fills a grid of vehicle types with a charge per
' weekday, lists the webcam drivers, opens a live preview inside picCapture and proposes the next
' ticket number. Choosing a grid row, by the arrow keys in the vehicle-number box or by a click,
' runs fillCharges, which copies today's charge into txtAmt. Save inserts or updates a Trn row in
' a transaction, as Mode is "A" or "M", then stores a JPEG still from the camera, prints a slip
' and resets the form. Pressing Enter in txtInvno loads an existing ticket's image and details.
' The shared db connection is opened and closed around each step.
Imports System.Data.SqlClient 'For Using the SQLDataReader.
Imports System.IO
Imports System.Drawing.Imaging

Public Class EntryTransaction
    ''' <summary>
    ''' SQL text shared by PickDetails, cmdSave_Click and DellBill; each one overwrites it before
    ''' use.
    ''' </summary>
    Dim mStrSQL As String
    Dim mFrm As Form
    Dim mInvoked, mCtrl As Boolean
    Dim mCurrRow As Integer
    ''' <summary>
    ''' Shared by PickDetails and PickBillDetails; each closes it before db.Close so the connection
    ''' can be reused.
    ''' </summary>
    Dim lreader As SqlDataReader
#Region "   Controls   "
    Dim mMode As String

    ''' <summary>
    ''' "A" makes Save insert a new Trn row; "M" makes it update the row whose TrnId is in txtInvno.
    ''' </summary>
    Public Property Mode() As String
        Get
            Return mMode
        End Get
        Set(ByVal value As String)
            mMode = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the Save transaction; it is set to Nothing after the commit or the rollback.
    ''' </summary>
    Private mSQLTran As SqlTransaction

#End Region
    ''' <summary>
    ''' The proposed ticket number from GenVno, also shown in txtInvno.
    ''' </summary>
    Private mVid As Long

    ''' <summary>
    ''' The device list is filled before iDevice is read, because the selected list index is used as
    ''' the driver index. With no driver, the placeholder item is added but not selected, so
    ''' SelectedIndex stays -1 and iDevice gets -1.
    ''' </summary>
    Private Sub EntryTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PickDetails()
        LoadDeviceList()
        If lstDevices.Items.Count > 0 Then
            lstDevices.SelectedIndex = 0
        Else
            lstDevices.Items.Add("No Capture Device")
        End If

        picCapture.SizeMode = PictureBoxSizeMode.StretchImage
        WebCam.iDevice = lstDevices.SelectedIndex
        OpenPreviewWindow()
        mVid = GenVno()
        txtInvno.Text = mVid
        dtpshowtime.Value = Date.Now

        ' A parking mode of 1 stops the blinking amount label and hides it.
        If gParkingMode = 1 Then
            tmShowAmt.Enabled = False
            lblshowAmt.Visible = False
        End If

        If gBusParking = "Y" Then
            P1.Visible = True
            P2.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False
        End If

        ' The capture button appears only with advanced image capture; otherwise Save grabs the
        ' frame itself.
        If gAdvImageCap = "Y" Then
            cmdCaptureImage.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Asks for driver descriptions at indexes 0, 1, 2 and so on, adding each trimmed name, until a
    ''' call returns False. List positions therefore match driver indexes.
    ''' </summary>
    Private Sub LoadDeviceList()
        Dim szName As String
        Dim szVer As String
        Dim RetValue As Boolean

        ' The buffers are 100 characters long to match the lengths passed to the call.
        szName = Space(100)
        szVer = Space(100)

        Dim i As Integer
        i = 0
        Do
            RetValue = WebCam.capGetDriverDescriptionA(i, szName, 100, szVer, 100)

            If RetValue = True Then
                lstDevices.Items.Add(szName.Trim)
            End If
            i = i + 1
        Loop While RetValue = True
    End Sub

    ''' <summary>
    ''' Creates a 640x480 child capture window inside picCapture and connects it to driver iDevice.
    ''' On success it turns on scaling, a 66 ms preview rate (about 15 frames a second) and preview,
    ''' then resizes the window to picCapture. On failure the window is destroyed.
    ''' </summary>
    Private Sub OpenPreviewWindow()
        WebCam.hHwnd = WebCam.capCreateCaptureWindowA(WebCam.iDevice, WebCam.WS_VISIBLE Or WebCam.WS_CHILD, 0, 0, 640, 480, _
        picCapture.Handle.ToInt32, 0)

        ' connect to the webcam
        If WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_DRIVER_CONNECT, WebCam.iDevice, 0) Then
            WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_SET_SCALE, True, 0)
            WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_SET_PREVIEWRATE, 66, 0)
            WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_SET_PREVIEW, True, 0)
            ' Show the webcam in the picture control
            WebCam.SetWindowPos(WebCam.hHwnd, WebCam.HWND_BOTTOM, 0, 0, picCapture.Width, picCapture.Height, WebCam.SWP_NOMOVE Or WebCam.SWP_NOZORDER)
        Else
            ' stop if no webcam driver was found
            WebCam.DestroyWindow(WebCam.hHwnd)
        End If

    End Sub
    ''' <summary>
    ''' Resets the grid to three empty rows, then writes one row per vehicle type into columns 1 to
    ''' 10. Columns 3 to 9 hold the weekday charges that fillCharges matches by header, and column
    ''' 10 holds the code Save uses as the vehicle type. The grid grows so that at least one empty
    ''' row trails the data: with 3 types, rows 0 to 2 are filled and RowCount becomes 4.
    ''' </summary>
    Sub PickDetails()
        ' Setting the count to 0 first drops the values left from the previous fill.
        Grid.RowCount = 0
        Grid.RowCount = 3
        mStrSQL = "Select * from Vehicletype order by sequenceno,name"
        lreader = gClsDA.GetRecords(mStrSQL)
        Dim gridrowno As Integer = 0
        While lreader.Read
            'fill the row with the vehicle type and its charges
            Grid.Item(1, gridrowno).Value = lreader("name").ToString
            Grid.Item(2, gridrowno).Value = lreader("status").ToString
            Grid.Item(3, gridrowno).Value = lreader("mon").ToString
            Grid.Item(4, gridrowno).Value = lreader("tue").ToString
            Grid.Item(5, gridrowno).Value = lreader("wed").ToString
            Grid.Item(6, gridrowno).Value = lreader("thu").ToString
            Grid.Item(7, gridrowno).Value = lreader("fri").ToString
            Grid.Item(8, gridrowno).Value = lreader("sat").ToString
            Grid.Item(9, gridrowno).Value = lreader("sun").ToString
            Grid.Item(10, gridrowno).Value = lreader("code")
            gridrowno = gridrowno + 1
            If Grid.RowCount = gridrowno Then
                Grid.RowCount = Grid.RowCount + 1
            End If
        End While
        lreader.Close()
        db.Close()
        fillCharges()
        txtVehicleno.Focus()
    End Sub

    ''' <summary>
    ''' ifocus is 1 after a text box or CmdExit loses focus and 0 after one gains it. With 1, the
    ''' button only returns focus to a text box; with 0, it closes the form and re-enables the main
    ''' screen's exit-transaction menu item.
    ''' </summary>
    Private Sub cmdexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        If ifocus = 1 Then
            If txtInvno.Enabled = True Then
                txtInvno.Focus()
            Else
                txtVehicleno.Focus()
            End If
        ElseIf ifocus = 0 Then
            Me.Close()
            MainScreen.ExitTransactionToolStripMenuItem.Enabled = True
        End If
    End Sub
    Dim bmap As Image
    Dim ifocus As Integer
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim msg As String


        ' An empty number is blocked only when gVehNoMandatory is "Y". A number under 4
        ' characters, such as "AB1", gets the invalid-number question.
        If Trim(txtVehicleno.Text) = "" Then
            If gVehNoMandatory = "Y" Then
                MsgBox("Enter Vehicle Number !!!")
                txtVehicleno.Focus()
                Exit Sub
            Else
                msg = "Want to Save without Vehicle Number ...."
            End If
        Else
            If Len(txtVehicleno.Text) < 4 Then
                msg = "Want to Save with Invalid Vehicle Number ...."
            Else
                msg = "Want to Save ...."
            End If
        End If

        ' Adds vbOKOnly (0) when the number is mandatory, which leaves Yes as the default;
        ' otherwise vbDefaultButton2 makes No the default.
        If MsgBox(msg, vbYesNo + vbQuestion + IIf(gVehNoMandatory = "Y", vbOKOnly, vbDefaultButton2)) = vbYes Then
            ' Disabled so a second save cannot start during this one; they are re-enabled on
            ' failure or by ClearForm.
            cmdSave.Enabled = False
            cmdCaptureImage.Enabled = False
            ' Without advanced capture, or when no still was taken, the current preview frame is
            ' copied to the clipboard and read back as a bitmap.
            If gAdvImageCap <> "Y" OrElse picCapture.Image Is Nothing Then
                WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_EDIT_COPY, 0, 0)
                Dim ObjData As IDataObject = Clipboard.GetDataObject()
                If ObjData.GetDataPresent(GetType(System.Drawing.Bitmap)) Then
                    bmap = CType(ObjData.GetData(GetType(System.Drawing.Bitmap)), Image)
                    picCapture.Image = bmap
                Else
                    ' With no bitmap on the clipboard no image is saved; what picCapture shows may
                    ' be another ticket's, looked up by its number.
                    bmap = Nothing
                End If
            End If

            ' Earlier helpers close db, so it is reopened only when closed.
            If db.State = ConnectionState.Closed Then
                Connect()
            End If
            mSQLTran = db.BeginTransaction()
            If mMode = "A" Then
                ' The TrnId is the number in txtInvno and the type is the grid code. Quotes in the
                ' vehicle number are doubled, so O'NEIL is sent as O''NEIL.
                mStrSQL = "Insert into Trn (TrnId,Trntype,entrydate,vehicletype,vehicleno,amount) values (" & _
                          Val(txtInvno.Text) & ",'VT',@EntryDate," & _
                          Val(Grid.CurrentRow.Cells(10).Value) & ", '" & Replace(Trim(txtVehicleno.Text), "'", "''") & "'," & _
                          Val(txtAmt.Text) & ")"
            ElseIf mMode = "M" Then
                mStrSQL = "Update Trn set EntryDate = @EntryDate,vehicleno = '" & Replace(Trim(txtVehicleno.Text), "'", "''") & "', " & _
                          "vehicletype = " & Val(Grid.CurrentRow.Cells(10).Value) & ",amount = " & Val(txtAmt.Text) & _
                          "  where TrnId = " & Val(txtInvno.Text) & ""
            End If

            ' The date goes as a parameter, so the server reads it whatever the culture's date order.
            Dim lCmd As New SqlCommand(mStrSQL, db, mSQLTran)
            lCmd.Parameters.Add(New SqlParameter("@EntryDate", SqlDbType.DateTime)).Value = Date.Now
            Dim lSaved As Boolean
            Try
                ' True only when a row was affected; updating a TrnId that does not exist affects
                ' 0 rows and counts as a failure.
                lSaved = lCmd.ExecuteNonQuery() > 0
            Catch ex As Exception
                ' For example a number that another station saved first.
            End Try
            If Not lSaved Then
                ' Nothing is committed, no image or slip follows, and the entry stays on screen.
                MsgBox("Cannot " & IIf(Mode = "M", "update", "insert") & " record", MsgBoxStyle.Information)
                mSQLTran.Rollback()
                mSQLTran = Nothing
                db.Close()
                cmdSave.Enabled = True
                cmdCaptureImage.Enabled = True
                Exit Sub
            End If
            mSQLTran.Commit()
            mSQLTran = Nothing

            ' The image is written after the commit, as a separate update outside the transaction.
            If bmap IsNot Nothing Then
                SaveImage()
            End If

            ' The first rate returned for this vehicle type is passed to SlipPrinting with the
            ' ticket number.
            mStrSQL = "select top 1 rate from RateSlab where VehicleType = " & Val(Grid.CurrentRow.Cells(10).Value) & ""
            Dim dbl As Double
            dbl = gClsDA.GetRecordsScalar(mStrSQL)
            db.Close()

            SlipPrinting(Val(txtInvno.Text), "SlipPrinting.rpt", dbl, "")
            ClearForm()
            picCapture.Image = Nothing
        End If
        ' Runs whether or not the user confirmed; PickDetails refills the grid and resets the
        ' current row.
        fillCharges()
        PickDetails()
        txtVehicleno.Focus()
    End Sub
    ''' <summary>
    ''' The caption decides the action. Capture freezes a still into bmap and closes the preview so
    ''' picCapture shows the still; Cancel reopens the preview.
    ''' </summary>
    Private Sub cmdCaptureImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaptureImage.Click
        If cmdCaptureImage.Text = "&Capture Image" Then
            'Call copy command
            WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_EDIT_COPY, 0, 0)
            Dim ObjData As IDataObject = Clipboard.GetDataObject()
            ' The data is taken before the preview closes, and closing it keeps the live window
            ' from drawing over the still.
            ClosePreviewWindow()
            If ObjData.GetDataPresent(GetType(System.Drawing.Bitmap)) Then
                bmap = CType(ObjData.GetData(GetType(System.Drawing.Bitmap)), Image)
                picCapture.Image = bmap
            End If
            cmdCaptureImage.Text = "&Cancel"
        ElseIf cmdCaptureImage.Text = "&Cancel" Then
            ' The still is dropped, so Save grabs a fresh frame.
            picCapture.Image = Nothing
            OpenPreviewWindow()
            cmdCaptureImage.Text = "&Capture Image"
        End If
        txtVehicleno.Focus()
    End Sub
    ''' <summary>
    ''' Encodes bmap as JPEG in memory and writes the bytes, as a parameter, to EntryImage of this
    ''' ticket's row. It runs on db without a transaction and closes db afterwards.
    ''' </summary>
    Private Sub SaveImage()
        Dim objMStream As New MemoryStream()
        bmap.Save(objMStream, ImageFormat.Jpeg)

        ' Insert the picture into the table 
        Dim sqlUpdate As String
        sqlUpdate = "Update trn set EntryImage =  @Picture where TrnID =  " & Val(txtInvno.Text) & ""
        Dim sqlCmd As SqlCommand = New SqlCommand(sqlUpdate, db)
        sqlCmd.Parameters.Add(New SqlParameter("@Picture", SqlDbType.Binary)).Value = objMStream.ToArray()
        sqlCmd.ExecuteNonQuery()
        db.Close()
    End Sub
    ''' <summary>
    ''' Disconnects the driver and destroys the capture window; OpenPreviewWindow must run again to
    ''' show a preview.
    ''' </summary>
    Private Sub ClosePreviewWindow()
        WebCam.SendMessage(WebCam.hHwnd, WebCam.WM_CAP_DRIVER_DISCONNECT, _
        WebCam.iDevice, 0)
        WebCam.DestroyWindow(WebCam.hHwnd)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the ticket shown in txtInvno.
    ''' </summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If (MsgBox("Want to Delete !!!", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            DellBill()
            picCapture.Image = Nothing
        Else
            txtVehicleno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on with a Tab unless the number is mandatory and empty. Up and Down move the
    ''' grid selection by one row, asking first when a vehicle number is entered, then refresh the
    ''' charge. SuppressKeyPress keeps the text box from acting on the arrow keys.
    ''' </summary>
    Private Sub txtVehicleno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVehicleno.KeyDown
        Dim iCurrRow As Integer
        Dim strNextCell As String
        Select Case e.KeyCode
            Case Keys.Enter
                If gVehNoMandatory = "Y" And Trim(txtVehicleno.Text) = "" Then
                    txtVehicleno.Focus()
                    Exit Sub
                Else
                    SendKeys.Send("{tab}")
                End If

            Case Keys.Up

                If Trim(txtVehicleno.Text) <> "" Then
                    If MsgBox("Want to Change Vehicle Type !!!", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then
                        Exit Sub
                    End If
                End If

                If Grid.CurrentRow.Index > 0 Then
                    Grid.CurrentCell = Grid.Item(1, Grid.CurrentRow.Index - 1)
                End If
                fillCharges()
                e.SuppressKeyPress = True

            Case Keys.Down
                ' The name in the next row decides the stop. With 3 types and row 2 current, row 3
                ' is the trailing empty row, so the key is ignored; in VB an empty string also
                ' equals Nothing.
                iCurrRow = Grid.CurrentRow.Index + 1
                strNextCell = Grid.Item(1, iCurrRow).Value
                If strNextCell = Nothing Then
                    e.SuppressKeyPress = True
                    Exit Sub
                End If

                If Trim(txtVehicleno.Text) <> "" Then
                    If MsgBox("Want to Change Charges !!!", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then
                        Exit Sub
                    End If
                End If

                If Grid.CurrentRow.Index < Grid.RowCount - 1 Then
                    Grid.CurrentCell = Grid.Item(1, Grid.CurrentRow.Index + 1)
                End If
                fillCharges()
                e.SuppressKeyPress = True

        End Select
    End Sub

    ''' <summary>
    ''' Scans columns 3 to 9 for a header that matches today's abbreviated day name, ignoring case:
    ''' on a Tuesday, "Tue" matches a TUE header. If today's cell is empty, txtAmt keeps its
    ''' previous value.
    ''' </summary>
    Private Sub fillCharges()
        Dim i As Integer = 3
        While i <= 9
            If Grid.CurrentRow.Cells.Item(i).Value <> "" Then
                If UCase(Grid.Columns(i).HeaderText) = UCase(Date.Now.ToString("ddd")) Then
                    txtAmt.Text = Val(Grid.CurrentRow.Cells.Item(i).Value.ToString)
                    lblshowAmt.Text = "Rs: " & Val(txtAmt.Text)
                End If
            End If
            i = i + 1
        End While
    End Sub

    ''' <summary>
    ''' The next number is the highest TrnId plus one; when the helper returns 0, numbering starts
    ''' at 100001. It is worked out when the form loads or resets, not at save.
    ''' </summary>
    Private Function GenVno() As Long
        Dim strSQL As String = "Select max(Trnid)+1 as TrnID from trn "
        GenVno = gClsDA.GetRecordsScalar(strSQL)
        If GenVno = 0 Then
            GenVno = 100001
        End If
        db.Close()
    End Function
    ''' <summary>
    ''' Handles both text boxes: it selects the whole text on entry and sets ifocus to 0.
    ''' </summary>
    Private Sub txtInvno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvno.GotFocus, txtVehicleno.GotFocus
        SelText(sender, 0, Len(sender.Text))
        ifocus = 0
    End Sub
    Private Sub txtInvno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvno.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                PickBillDetails()
        End Select
    End Sub
    Dim mBillFound As Boolean
    ''' <summary>
    ''' mBillFound starts True and becomes False once a row is read, so it ends True only when no
    ''' ticket matched.
    ''' </summary>
    Private Sub PickBillDetails()
        Dim stream As New MemoryStream()
        Dim retFieldOrdinal As Integer = 0
        Dim chunkSize As Integer
        Dim buffer As Byte()
        Dim strSQL As String
        mBillFound = True
        ' EntryImage is the first column selected, so ordinal 0 refers to it.
        strSQL = "Select EntryImage,EntryDate,VehicleNo,Amount from Trn where TrnId = " & Val(txtInvno.Text) & " "
        lreader = gClsDA.GetRecords(strSQL)
        While lreader.Read
            ' A ticket saved without a camera has no image.
            If Not IsDBNull(lreader(retFieldOrdinal)) Then
                ' With no buffer, GetBytes gives the image's length; the stream is read from its start.
                chunkSize = lreader.GetBytes(retFieldOrdinal, 0, Nothing, 0, 0)
                ' A 20000-byte image gives a buffer with indexes 0 to 19999.
                ReDim buffer(chunkSize - 1)
                lreader.GetBytes(retFieldOrdinal, 0, buffer, 0, chunkSize)
                stream.Write(buffer, 0, chunkSize)
                stream.Position = 0
                '--------------- Display The Current Image :
                ' convert the memory stream into the displayable image.
                picCapture.Image = Image.FromStream(stream)
                picCapture.SizeMode = PictureBoxSizeMode.StretchImage
            End If
            txtAmt.Text = lreader("amount")
            txtVehicleno.Text = lreader("Vehicleno").ToString
            lblEntrydate.Text = "Date :" & lreader("EntryDate").ToString
            mBillFound = False
        End While

        lreader.Close()
        db.Close()
    End Sub
    ''' <summary>
    ''' Restarts the preview so it is live again after a still, clears the fields, proposes a new
    ''' number and restores the capture caption and both buttons.
    ''' </summary>
    Private Sub ClearForm()
        ClosePreviewWindow()
        OpenPreviewWindow()
        txtAmt.Text = ""
        txtVehicleno.Text = ""
        txtInvno.Text = ""
        mVid = GenVno()
        txtInvno.Text = mVid
        cmdCaptureImage.Text = "&Capture Image"
        cmdSave.Enabled = True
        cmdCaptureImage.Enabled = True
    End Sub
    ''' <summary>
    ''' Clicking an empty cell reloads the grid; otherwise the amount is cleared and worked out
    ''' again from the clicked row.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        If (Grid.CurrentCell.Value = "") Then
            PickDetails()
        Else
            lblshowAmt.Text = ""
            txtAmt.Text = ""
            fillCharges()
            txtVehicleno.Focus()
        End If
    End Sub
    Private Sub CmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClosePreviewWindow()
        OpenPreviewWindow()
    End Sub
    ''' <summary>
    ''' ifocus is read by cmdexit_Click.
    ''' </summary>
    Private Sub txtInvno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvno.LostFocus, txtVehicleno.LostFocus
        ifocus = 1
    End Sub
    ''' <summary>
    ''' Deletes the ticket by number inside a transaction, which is committed whether or not the
    ''' helper reports success. It then closes the preview without reopening it and clears the
    ''' fields.
    ''' </summary>
    Private Sub DellBill()
        Dim sqlTran As SqlTransaction
        If db.State = ConnectionState.Closed Then
            Connect()
        End If
        sqlTran = db.BeginTransaction()
        mStrSQL = "Delete from trn where TrnId = " & Val(txtInvno.Text) & ""

        If Not gClsDA.InsertUpdateDeleteRecord(mStrSQL, sqlTran, 0) Then
            MsgBox("Cannot Delete record", MsgBoxStyle.Information)
        End If
        sqlTran.Commit()
        sqlTran = Nothing

        ClosePreviewWindow()
        txtAmt.Text = ""
        txtVehicleno.Text = ""
        txtInvno.Text = ""
        txtInvno.Focus()
    End Sub
    Private Sub txtInvno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtInvno.Validating, txtVehicleno.Validating

    End Sub

    Private Sub txtVehicleno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVehicleno.KeyPress
        ' Upper-cases each character as it is typed.
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    Private Sub tmShowAmt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmShowAmt.Tick
        ' Toggling visibility on each tick makes the amount blink.
        lblshowAmt.Visible = Not lblshowAmt.Visible
    End Sub

    Private Sub CmdExit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.GotFocus
        ifocus = 0
    End Sub

    Private Sub tmTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmTime.Tick
        ' tmTime runs at the default Timer interval of 100 ms to keep the clock label current.
        dtpshowtime.Value = Date.Now
        ' Shows the day, the abbreviated month, the year and a 12-hour time with AM or PM.
        lbltime.Text = Format(dtpshowtime.Value, "dd-MMM-yyyy  hh:mm:ss tt")
    End Sub

    Private Sub CmdExit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.LostFocus
        ifocus = 1
    End Sub

    Private Sub PicExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicExit.Click
        ' The picture acts as a second exit button.
        CmdExit.PerformClick()
    End Sub
End Class
