' A form for adding or editing one vehicletype row. Load reads the row whose code equals Code into
' the text boxes, and disables the seven daily charge boxes when gParkingMode is 1. Save checks
' the inputs and builds an INSERT when Mode is "A", otherwise an UPDATE keyed on mCode. It runs
' that through gClsDA inside a transaction on the shared db connection, then refreshes VehicleType
' and closes itself. Mode and Code must be set before the form loads, because Load reads Code.
Imports System.Data.SqlClient

Public Class VehicleMaster

#Region "Declaration"
    ''' <summary>
    ''' "A" selects the insert path and any other value selects the update; the failure message
    ''' treats "M" as update.
    ''' </summary>
    Private mMode As String
    ''' <summary>
    ''' Key of the row read on load and the WHERE target of the update; the insert does not use it.
    ''' </summary>
    Private mCode As Long
    Private mStrSQL As String
    Private mSQLTran As SqlTransaction
#End Region

#Region "Property Procedures"
    Public Property Mode() As String
        Get
            Return mMode
        End Get
        Set(ByVal Value As String)
            mMode = Value
        End Set
    End Property

    Public Property Code() As Long
        Get
            Return mCode
        End Get
        Set(ByVal Value As Long)
            mCode = Value
        End Set
    End Property
#End Region

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Dispose(True)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Trim makes a name of only spaces count as empty.
        If Trim(txtname.Text) = "" Then
            MessageBox.Show("Vehicle Name is mandatory", "Mandatory fields", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtname.Focus()
            Exit Sub
        End If

        ' In parking mode 0 every daily charge must be nonzero. Val takes the leading number, so
        ' blank or "abc" gives 0 and focus moves to that box with no message. Saturday is checked
        ' before Friday.
        If gParkingMode = 0 Then
            If Val(txtMon.Text) = 0 Then
                txtMon.Focus()
                Exit Sub
            End If
            If Val(txtTue.Text) = 0 Then
                txtTue.Focus()
                Exit Sub
            End If
            If Val(txtWed.Text) = 0 Then
                txtWed.Focus()
                Exit Sub
            End If
            If Val(txtThu.Text) = 0 Then
                txtThu.Focus()
                Exit Sub
            End If
            If Val(txtSat.Text) = 0 Then
                txtSat.Focus()
                Exit Sub
            End If
            If Val(txtFri.Text) = 0 Then
                txtFri.Focus()
                Exit Sub
            End If
            If Val(txtSun.Text) = 0 Then
                txtSun.Focus()
                Exit Sub
            End If
        End If

        ' PickMstDetails and earlier saves close db, so it is reopened here before a transaction
        ' can begin.
        If db.State = ConnectionState.Closed Then
            Connect()
        End If
        mSQLTran = db.BeginTransaction
        If Mode = "A" Then
            ' Text values have single quotes doubled; charges and SequenceNo go through Val, so
            ' "12.5x" is written as 12.5 and blank as 0. trimname holds TrimText of the name.
            mStrSQL = "Insert into vehicletype (name,status,mon,tue,wed,thu,fri,sat,sun,trimname,SequenceNo) " & _
                    "values ('" & Replace(Trim(txtname.Text), "'", "''") & "','" & Replace(Trim(txtStatus.Text), "'", "''") & "'," & Val(txtMon.Text) & _
                    ", " & Val(txtTue.Text) & "," & Val(txtWed.Text) & "," & Val(txtThu.Text) & _
                    "," & Val(txtFri.Text) & ", " & Val(txtSat.Text) & "," & Val(txtSun.Text) & ",'" & Replace(TrimText(txtname.Text), "'", "''") & "'," & Val(txtSequence.Text) & ")"
        Else
            mStrSQL = "Update vehicletype set name = '" & Replace(Trim(txtname.Text), "'", "''") & "',Status = '" & _
                    Replace(Trim(txtStatus.Text), "'", "''") & "', Mon = " & Val(txtMon.Text) & ",Tue = " & Val(txtTue.Text) & ",Wed = " & _
                    Val(txtWed.Text) & ", Thu = " & Val(txtThu.Text) & ",Fri = " & Val(txtFri.Text) & ",Sat = " & _
                    Val(txtSat.Text) & ", Sun = " & Val(txtSun.Text) & ",TrimName = '" & Replace(TrimText(txtname.Text), "'", "''") & "',SequenceNo = " & Val(txtSequence.Text) & " where code  = " & mCode
        End If

        ' A False result only shows a message; the commit and refresh below still run.
        If gClsDA.InsertUpdateDeleteRecord(mStrSQL, mSQLTran, 0) = False Then
            MsgBox("Cannot " & IIf(Mode = "M", "update", "insert") & " record", MsgBoxStyle.Information)
        End If
        mSQLTran.Commit()
        mSQLTran = Nothing
        db.Close()
        VehicleType.txtSearch.Text = ""
        VehicleType.PickDetails()
        ' Clicking CmdCancel reuses its handler, which disposes and closes the form.
        CmdCancel.PerformClick()
    End Sub

    Private Sub PickMstDetails()
        ' If no row matches Code, the loop never runs and the boxes keep their current values.
        mStrSQL = "Select * from Vehicletype where code = " & Code
        Dim rdoReader As SqlDataReader
        rdoReader = gClsDA.GetRecords(mStrSQL)
        While rdoReader.Read()
            txtname.Text = rdoReader("Name").ToString()
            txtStatus.Text = rdoReader("Status").ToString()
            txtSequence.Text = rdoReader("SequenceNo") & ""
            ' Charges are only loaded in parking mode 0, matching Load, which disables these boxes
            ' in mode 1.
            If gParkingMode = 0 Then
                txtMon.Text = rdoReader("Mon")
                txtTue.Text = rdoReader("Tue")
                txtWed.Text = rdoReader("Wed")
                txtThu.Text = rdoReader("Thu")
                txtFri.Text = rdoReader("Fri")
                txtSat.Text = rdoReader("Sat")
                txtSun.Text = rdoReader("Sun")
            End If
        End While
        rdoReader.Close()
        ' Closes the shared connection after reading; cmdSave reopens it when needed.
        db.Close()
    End Sub

    Private Sub VehicleMaster_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtname.Focus()
    End Sub

    Private Sub VehicleMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PickMstDetails()
        If gParkingMode = 1 Then
            txtMon.Enabled = False
            txtTue.Enabled = False
            txtWed.Enabled = False
            txtThu.Enabled = False
            txtFri.Enabled = False
            txtSat.Enabled = False
            txtSun.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all seven charge boxes. A zero value shows a message and cancels, which
    ''' keeps focus in the box. The entered value is then copied forward to the next day only if
    ''' that day is still 0, in the order Mon, Tue, Wed, Thu, Fri, Sat, Sun. For example, typing 40
    ''' in Mon with Tue blank sets Tue to "40". Sun has no next day.
    ''' </summary>
    Private Sub txtFri_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFri.Validating, txtSat.Validating, txtMon.Validating, txtTue.Validating, txtWed.Validating, txtThu.Validating, txtSun.Validating
        If Val(sender.text) = 0 Then
            MsgBox("Charges Can't be Zero")
            e.Cancel = True
        End If
        If sender.name = txtMon.Name Then
            If Val(txtTue.Text) = 0 Then
                txtTue.Text = sender.text
            End If

        ElseIf sender.name = txtTue.Name Then
            If Val(txtWed.Text) = 0 Then
                txtWed.Text = sender.text
            End If
        ElseIf sender.name = txtWed.Name Then
            If Val(txtThu.Text) = 0 Then
                txtThu.Text = sender.text
            End If
        ElseIf sender.name = txtThu.Name Then
            If Val(txtFri.Text) = 0 Then
                txtFri.Text = sender.Text
            End If
        ElseIf sender.name = txtFri.Name Then
            If Val(txtSat.Text) = 0 Then
                txtSat.Text = sender.text
            End If
        ElseIf sender.name = txtSat.Name Then
            If Val(txtSun.Text) = 0 Then
                txtSun.Text = sender.text
            End If
        End If

    End Sub
End Class
