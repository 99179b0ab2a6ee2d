' Edits the rate slabs of one vehicle type in a three-column grid, where column 0 is From, 1 is To
' and 2 is Rate. Loading clears the grid, seeds row 0 as 0 to 999 and fills rows from RateSlab for
' Code. All typing goes into one floating text box that Setloc keeps over the current cell. Enter
' runs columnincrement, which checks and writes the value, then moves from To to Rate to the next
' row's To. When a row ends at 999 or has no rate, SaveItems replaces the stored slabs in one
' transaction and the form closes.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.xml
Public Class frmRateSlab
    ''' <summary>
    ''' Vehicle type whose slabs are loaded and saved; Code reads and writes this same value.
    ''' </summary>
    Private mCode As Long
    Public Property Code() As Long
        Get
            Return mCode
        End Get
        Set(ByVal value As Long)
            mCode = value
        End Set
    End Property

    Private mStrSQL As String
    ''' <summary>
    ''' Holds a transaction only while SaveItems runs, from BeginTransaction to Commit.
    ''' </summary>
    Private mSQLTran As SqlTransaction

    Private Sub frmRateSlab_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar() = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub frmRateSlab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PickMstDetails()
        With GridDetails
            ' Sixteen rows at least; more slabs than that keep all their rows and the spare one.
            If .RowCount < 16 Then .RowCount = 16
        End With
    End Sub
    Private Sub PickMstDetails()

        Dim mRowIndex As Integer
        ' Dropping to zero rows and back to 16 clears values left from an earlier load.
        GridDetails.RowCount = 0
        GridDetails.RowCount = 16
        columnincrement()
        ' Row 0 starts as 0 to 999, so an empty table still offers one open slab; any loaded rows
        ' overwrite it.
        defaultvalue()
        mStrSQL = "Select * from RateSlab where VehicleType = " & Code
        Dim mdr As SqlDataReader = gClsDA.GetRecords(mStrSQL)
        While mdr.Read()
            GridDetails(0, mRowIndex).Value = mdr("HFrom").ToString
            GridDetails(1, mRowIndex).Value = mdr("HTo").ToString
            GridDetails(2, mRowIndex).Value = mdr("Rate")
            ' Each pass resets the box to row 0's To, so editing starts on the first slab's To.
            txtGridEntry.Text = GridDetails(1, 0).Value
            mRowIndex += 1
            ' Once the reads reach row 14 the grid grows, so 15 slabs leave rows 15 and 16 empty
            ' in 17 rows.
            If GridDetails.RowCount = mRowIndex + 1 Then
                GridDetails.RowCount = GridDetails.RowCount + 1
            End If
        End While
        mdr.Close()
        ' SaveItems reconnects when it finds db closed.
        db.Close()
        txtGridEntry.Focus()
    End Sub
    Private Sub columnincrement()
        If GridDetails.CurrentCell.ColumnIndex = 2 Then
            If GridDetails.CurrentCell.RowIndex > 0 Then
                ' Rates must rise row by row: with 5.00 above, typing 5 or 4 is refused and the
                ' cursor stays. A zero entry skips this check.
                If Val(txtGridEntry.Text) <> 0 And Val(txtGridEntry.Text) <= Val(GridDetails(2, GridDetails.CurrentCell.RowIndex - 1).Value) Then
                    MsgBox("Rate Can't be less than Previous Rate")
                    Exit Sub
                End If
            End If
            ' As on loading, one empty row stays below the current one for the reads of the next row.
            If GridDetails.RowCount = GridDetails.CurrentCell.RowIndex + 1 Then
                GridDetails.RowCount = GridDetails.RowCount + 1
            End If
            ' Nonzero text is always written as 0.00; zero is written only on the row whose To is
            ' 999, and otherwise the cell keeps its value.
            If Val(txtGridEntry.Text) <> 0 And Val(GridDetails(2, GridDetails.CurrentCell.RowIndex + 1).Value) <> 0 Then
                GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentCell.RowIndex).Value = Format(Val(txtGridEntry.Text), "0.00")
            ElseIf Val(txtGridEntry.Text) = 0 And Val(GridDetails(1, GridDetails.CurrentCell.RowIndex).Value) = 999 Then
                GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentCell.RowIndex).Value = Format(Val(txtGridEntry.Text), "0.00")
            ElseIf Val(txtGridEntry.Text) <> 0 Then
                GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentCell.RowIndex).Value = Format(Val(txtGridEntry.Text), "0.00")
            End If
        End If
        If GridDetails.CurrentCell.ColumnIndex = 1 Then
            ' To must exceed From: with From 100, typing 100 is refused.
            If Val(txtGridEntry.Text) <= Val(GridDetails(0, GridDetails.CurrentCell.RowIndex).Value) Then
                MsgBox("To Can't be less than From")
                Exit Sub
            End If
            GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentCell.RowIndex).Value = txtGridEntry.Text
            ' Loads this row's rate into the box for the Rate cell that the move below selects.
            txtGridEntry.Text = GridDetails(GridDetails.CurrentCell.ColumnIndex + 1, GridDetails.CurrentRow.Index).Value
        End If
        If GridDetails.CurrentCell.ColumnIndex < 2 Then
            GridDetails.CurrentCell = GridDetails(GridDetails.CurrentCell.ColumnIndex + 1, GridDetails.CurrentCell.RowIndex)
            If Val(GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentRow.Index).Value) <> 0 Then
                txtGridEntry.Text = GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentRow.Index).Value
            End If
        ElseIf Val(GridDetails(1, GridDetails.CurrentCell.RowIndex).Value) < 999 And Val(GridDetails(2, GridDetails.CurrentCell.RowIndex).Value) <> 0 Then
            GridDetails.CurrentCell = GridDetails(1, GridDetails.CurrentCell.RowIndex + 1)
            ' Copying the To above into the new From joins ranges end to end, so row 1 starts at
            ' 100.
            GridDetails(0, GridDetails.CurrentCell.RowIndex).Value = GridDetails(1, GridDetails.CurrentCell.RowIndex - 1).Value
            If GridDetails.CurrentCell.ColumnIndex = 1 Then
                txtGridEntry.Text = GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentRow.Index).Value
            End If
            ' An empty To on the new row is offered as 999, the value that ends the slabs.
            If Val(txtGridEntry.Text) = 0 Then
                txtGridEntry.Text = 999
            End If
        Else
            ' Finishing on a row with no rate makes the row above the last slab: with 0 to 100 at
            ' 5, 100 to 200 at 8 and a 0.00 row 2, row 1's To becomes 999 and row 2 is not saved.
            If GridDetails.CurrentCell.RowIndex > 0 And Val(GridDetails(2, GridDetails.CurrentCell.RowIndex).Value) = 0 Then
                If Val(GridDetails(1, GridDetails.CurrentCell.RowIndex - 1).Value) < 999 Then
                    GridDetails(1, GridDetails.CurrentCell.RowIndex - 1).Value = "999"
                End If
            End If
            SaveItems()
            Me.Dispose(True)
            ' The saved slabs are reloaded on the VehicleType form before this one closes.
            VehicleType.PickRateDetails()
            Me.Close()
            Exit Sub
        End If
        Setloc()
    End Sub
    ''' <summary>
    ''' The cell rectangle is measured from the grid, so the grid's Top and Left are added to place
    ''' the box over the cell.
    ''' </summary>
    Private Sub Setloc()
        With GridDetails
            txtGridEntry.Visible = True
            txtGridEntry.BackColor = Color.LemonChiffon
            txtGridEntry.BorderStyle = BorderStyle.Fixed3D
            txtGridEntry.Visible = True
            txtGridEntry.Top = .Top + .GetCellDisplayRectangle(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex, True).Top
            txtGridEntry.Height = .CurrentCell.Size.Height
            txtGridEntry.Left = .Left + .GetCellDisplayRectangle(.CurrentCell.ColumnIndex, .CurrentCell.RowIndex, True).Left
            txtGridEntry.Width = .CurrentCell.Size.Width
        End With
    End Sub
    Private Sub defaultvalue()
        GridDetails(0, 0).Value = "0"
        GridDetails(1, 0).Value = "999"
        txtGridEntry.Text = GridDetails(1, 0).Value
    End Sub
    Private Sub txtGridEntry_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGridEntry.GotFocus
        Seltxt()
    End Sub

    Private Sub txtGridEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGridEntry.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes without saving; only the Enter path reaches SaveItems.
                Me.Dispose(True)
                Me.Close()
            Case Keys.Enter
                columnincrement()
                Seltxt()
            Case Keys.Up
                ' Up from a Rate cell goes to the To cell of the same row.
                If GridDetails.CurrentCell.ColumnIndex = 2 Then
                    GridDetails.CurrentCell = GridDetails(GridDetails.CurrentCell.ColumnIndex - 1, GridDetails.CurrentCell.RowIndex)
                    txtGridEntry.Text = GridDetails(1, GridDetails.CurrentRow.Index).Value
                ElseIf GridDetails.CurrentCell.ColumnIndex = 1 And GridDetails.CurrentCell.RowIndex > 0 Then
                    ' Up from a To cell moves to the Rate cell of the row above; the first row has none.
                    GridDetails.CurrentCell = GridDetails(GridDetails.CurrentCell.ColumnIndex + 1, GridDetails.CurrentCell.RowIndex - 1)
                    txtGridEntry.Text = GridDetails(GridDetails.CurrentCell.ColumnIndex, GridDetails.CurrentRow.Index).Value
                End If
                Setloc()
                Seltxt()
        End Select
    End Sub

    ''' <summary>
    ''' Runs on focus and after each move, passing the box's text from position 0 over its full
    ''' length to SelText.
    ''' </summary>
    Sub Seltxt()
        Call SelText(txtGridEntry, 0, Len(txtGridEntry.Text))
    End Sub

    Private Sub SaveItems()
        If db.State = ConnectionState.Closed Then
            Call Connect()
        End If
        ' The delete and the inserts share one transaction and are committed together.
        mSQLTran = db.BeginTransaction

        ' Every stored slab of this type is deleted, then the grid is written back in full.
        mStrSQL = "Delete from RateSlab where Vehicletype = " & mCode
        gClsDA.InsertUpdateDeleteRecord(mStrSQL, mSQLTran, 0)

        For i = 0 To GridDetails.RowCount - 1
            ' Rows with an empty or zero rate are skipped, so blank rows and a 0.00 final row are
            ' not stored.
            If Val(GridDetails(2, i).Value) = 0 Then
                Continue For
            ElseIf Val(GridDetails(2, i).Value) <> 0 Then
                Dim mFrom As Double = GridDetails(0, i).Value
                Dim mTo As Double = GridDetails(1, i).Value
                Dim mRate As Double = GridDetails(2, i).Value
                mStrSQL = "insert into RateSlab (Vehicletype,HFrom,HTo,Rate) values (" & mCode & "," & mFrom & "," & mTo & "," & mRate & ")"
                gClsDA.InsertUpdateDeleteRecord(mStrSQL, mSQLTran, 0)
            End If
        Next
        mSQLTran.Commit()
        mSQLTran = Nothing
    End Sub

End Class
