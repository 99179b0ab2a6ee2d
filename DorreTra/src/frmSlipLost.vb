Imports System.Data.SqlClient
Imports System.IO
Public Class frmSlipLost
    Private mStrSQL As String
    Private lreader As SqlDataReader
    Private mMode As String
    Private mSQLTran As SqlTransaction
    Private mVid As Long
    Dim bmap As Image
    Private ifocus As Integer
    Private mBillFound As Boolean

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub txtInvno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvno.KeyDown, txtname.KeyDown, txtaddr.KeyDown, txtMobile.KeyDown, txtLic.KeyDown
        If sender.name = "txtInvno" Then
            Select Case e.KeyCode
                Case Keys.Enter
                    ' CheckBillExist only ever sets this to True, so it is reset before each
                    ' lookup.
                    mBillFound = False
                    CheckBillExist()
                    If mBillFound = False Then
                        PickBillDetails()
                    Else
                        MsgBox("Vehicle of Bill No. " & Val(txtInvno.Text) & " already Exit from Parking")
                        txtInvno.Focus()
                    End If
            End Select
            ' The owner's boxes are BraleNor boxes, which move to the next box on Enter (and back
            ' on Up) themselves; Checkkeyvalue here sent a second Tab that skipped a box.
        End If
    End Sub
    Private Sub CheckBillExist()
        Dim mCount As Long
        Dim lstr As String
        ' Zero open rows, whether the ticket has exited or never existed, sets mBillFound and is
        ' reported as already exited. Val keeps only the leading number, e.g. "12A" gives 12 and
        ' "" gives 0.
        lstr = "Select count(*) from trn where TrnId = " & Val(Trim(txtInvno.Text)) & " and ExitDate is null and ExitImage is null "
        mCount = gClsDA.GetRecordsScalar(lstr)
        If mCount = 0 Then
            mBillFound = True
        End If
        db.Close()
    End Sub

    Private Sub frmSlipLost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDeviceList()
        If lstDevices.Items.Count > 0 Then
            lstDevices.SelectedIndex = 0
        Else
            lstDevices.Items.Add("No Capture Device")
        End If
        PicExit.SizeMode = PictureBoxSizeMode.StretchImage
        ' With no driver the placeholder is added but not selected, so iDevice becomes -1.
        iDevice = lstDevices.SelectedIndex
        OpenPreviewWindow("EXIT")
        clearform()

    End Sub

    Private Sub LoadDeviceList()
        Dim strName As String = Space(100)
        Dim strVer As String = Space(100)
        Dim bRet As Boolean
        Dim i As Integer : i = 0
        ' Driver indices are tried from 0 and the first one the call rejects ends the list.
        Do
            'Get Drivers one by one
            bRet = capGetDriverDescriptionA(i, strName, 100, strVer, 100)
            'If there is driver, add it to the list box
            If bRet Then
                lstDevices.Items.Add(strName.Trim)
            End If
            i = i + 1
        Loop Until bRet = False 'Repeat until there is no more driver

    End Sub

    ''' <summary>
    ''' hHwnd holds a single capture window, so the current preview has to be closed before another
    ''' is opened.
    ''' </summary>
    Private Sub OpenPreviewWindow(ByVal mstr As String)
        Dim ihandle As System.IntPtr
        Dim iDeviceChar As String
        If mstr = "EXIT" Then
            iDeviceChar = CStr(iDevice)
            ihandle = PicExit.Handle
            hHwnd = capCreateCaptureWindowA(iDeviceChar, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, ihandle.ToInt32, 0)
        ElseIf mstr = "OWNER" Then
            iDeviceChar = CStr(iDevice)
            ihandle = PicOwner.Handle
            hHwnd = capCreateCaptureWindowA(iDeviceChar, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, ihandle.ToInt32, 0)
        End If
        If SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0) Then
            'SET THE PREVIEW SCALE
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            'PICTURE BOX IS ALSO SCALED and then CHANGE THE
            'PREVIEW RATE (MS)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            'START PREVIEWING THE IMAGE:
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            ' The owner preview is also sized from PicExit; this works because both picture boxes
            ' are 312 by 225.
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, PicExit.Width, PicExit.Height, SWP_NOMOVE Or SWP_NOZORDER)
        Else
            DestroyWindow(hHwnd)
        End If

    End Sub

    Private Sub clearform()
        PicEntry.Image = Nothing
        PicOwner.Image = Nothing
        txtInvno.Text = ""
        lblamt.Text = ""
        lblvehicleno.Text = ""
        lblvehicletype.Text = ""
        lblEntrydate.Text = ""
    End Sub

    Private Sub cmdCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCapture.Click
        ' The button caption is the capture state, so both captions must match the strings tested
        ' here.
        If Me.cmdCapture.Text = "Capture Image" Then
            ClosePreviewWindow()
            PicExit.Image = Nothing
            OpenPreviewWindow("OWNER")
            cmdCapture.Text = "Save Image"
        ElseIf Me.cmdCapture.Text = "Save Image" Then
            ' GetPicture must run before ClosePreviewWindow, because it copies the frame from the
            ' open capture window.
            GetPicture()
            ClosePreviewWindow()
            OpenPreviewWindow("EXIT")
            cmdCapture.Text = "Capture Image"
            ' Save is enabled only after an owner picture has been taken.
            cmdSave.Enabled = True

            txtname.Focus()
        End If
    End Sub

    Private Sub ClosePreviewWindow()
        SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)
        DestroyWindow(hHwnd)
    End Sub

    Private Sub GetPicture()
        Dim Data As IDataObject
        'GET VIDEO BMP and PUT TO CLIPBOARD
        SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
        'READ FROM CLIPBOARD
        Data = Clipboard.GetDataObject()
        ' Copying the frame replaces the clipboard contents; with no bitmap there, PicOwner keeps
        ' its old image.
        If Data.GetDataPresent(GetType(System.Drawing.Bitmap)) Then
            bmap = CType(Data.GetData(GetType(System.Drawing.Bitmap)), Bitmap)
            PicOwner.Image = bmap
            PicOwner.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    Private Sub PickBillDetails()
        Dim mstr As String
        Dim bytExitImage As Byte()
        Dim mExitData As New MemoryStream
        Dim offset As Integer
        Dim count As Integer

        offset = 0
        mstr = "Select T.EntryImage,T.Vehicleno,T.EntryDate,T.Amount,T.TrnId,V.name from Trn T inner join Vehicletype V on T.Vehicletype = V.Code where T.TrnId = " & Val(Trim(txtInvno.Text)) & " "
        lreader = gClsDA.GetRecords(mstr)
        Do While lreader.Read
            ' The first argument of GetBytes is the column ordinal, so offset 0 reads EntryImage,
            ' the first selected column.
            ' A ticket saved without a camera has no image. With no buffer, GetBytes gives the
            ' image's length; the stream is read from its start.
            If Not IsDBNull(lreader(offset)) Then
                count = lreader.GetBytes(offset, 0, Nothing, 0, 0)
                ReDim bytExitImage(count - 1)
                lreader.GetBytes(offset, 0, bytExitImage, 0, count)
                mExitData.Write(bytExitImage, 0, count)
                mExitData.Position = 0
                PicEntry.Image = Image.FromStream(mExitData)
                PicEntry.SizeMode = PictureBoxSizeMode.StretchImage
            End If
            lblvehicleno.Text = lreader!Vehicleno.ToString
            lblEntrydate.Text = "Date :" & lreader!EntryDate.ToString
            lblamt.Text = CStr(lreader!amount)
            lblvehicletype.Text = lreader!Name.ToString
            ' The ticket box is locked so the details shown stay tied to this ticket.
            txtInvno.Enabled = False
            mBillFound = False
            cmdSave.Focus()
        Loop
        lreader.Close()
        db.Close()
    End Sub

    ''' <summary>
    ''' Stores the owner's details and picture on the ticket shown and closes it as an exit now, with
    ''' the exit camera's current frame as the exit picture; then the form waits for the next ticket.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim msOwner As New MemoryStream
        Dim msExit As New MemoryStream
        Dim Data As IDataObject
        Dim cmd As SqlCommand
        ' Save Image reopened the exit preview, so the frame copied here is the exit picture.
        SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
        Data = Clipboard.GetDataObject()
        If Data.GetDataPresent(GetType(System.Drawing.Bitmap)) Then CType(Data.GetData(GetType(System.Drawing.Bitmap)), Bitmap).Save(msExit, System.Drawing.Imaging.ImageFormat.Jpeg)
        If Not (PicOwner.Image Is Nothing) Then PicOwner.Image.Save(msOwner, System.Drawing.Imaging.ImageFormat.Jpeg)
        mStrSQL = "Update trn set OwnerName = @Name, OwnerAddress = @Address, OwnerMobile = @Mobile, OwnerLicence = @Licence, OwnerImage = @Owner, ExitImage = @Picture, ExitDate = @Date where TrnId = @TrnId"
        If db.State = ConnectionState.Closed Then Connect()
        cmd = New SqlCommand(mStrSQL, db)
        With cmd
            .Parameters.Add(New SqlParameter("@Name", SqlDbType.VarChar)).Value = txtname.Text
            .Parameters.Add(New SqlParameter("@Address", SqlDbType.VarChar)).Value = txtaddr.Text
            .Parameters.Add(New SqlParameter("@Mobile", SqlDbType.VarChar)).Value = txtMobile.Text
            .Parameters.Add(New SqlParameter("@Licence", SqlDbType.VarChar)).Value = txtLic.Text
            .Parameters.Add(New SqlParameter("@Owner", SqlDbType.Binary)).Value = IIf(msOwner.Length = 0, DBNull.Value, msOwner.ToArray)
            .Parameters.Add(New SqlParameter("@Picture", SqlDbType.Binary)).Value = IIf(msExit.Length = 0, DBNull.Value, msExit.ToArray)
            .Parameters.Add(New SqlParameter("@Date", SqlDbType.DateTime)).Value = Now
            .Parameters.Add(New SqlParameter("@TrnId", SqlDbType.Int)).Value = Val(Trim(txtInvno.Text))
        End With
        cmd.ExecuteNonQuery()
        db.Close()
        clearform()
        txtname.Text = ""
        txtaddr.Text = ""
        txtMobile.Text = ""
        txtLic.Text = ""
        cmdSave.Enabled = False
        txtInvno.Enabled = True
        txtInvno.Focus()
    End Sub
End Class
