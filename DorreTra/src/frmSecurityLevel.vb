' Lets an operator view and toggle one user's security flags through three linked grids. GridGroup
' lists the groups, GridsubGroup lists the subgroups of the chosen group, and Grid lists that
' subgroup's entries for the user named in lblUserName. Picking a group reloads the subgroups and
' clears Grid, and focusing or selecting a subgroup refills Grid, decoding each stored status with
' EncryptSecurityLevel "D". Toggling one row or setting every row to Y or N encodes the status
' with "E" and writes it back inside a transaction on the shared connection db. Enter moves focus
' rightward, and Escape or Cancel steps back one grid, closing the form from GridGroup.
Imports System.Data.SqlClient
Imports DorreTra.DeclarationAndConnect
Imports DorreTra.GeneralProcedures

Public Class frmSecurityLevel
    ''' <summary>
    ''' Scratch SQL text shared by every handler, and each one overwrites it before use.
    ''' </summary>
    Dim mStrsql As String
    ''' <summary>
    ''' Holds the open transaction between BeginTransaction and Commit, and is reset to Nothing
    ''' afterwards.
    ''' </summary>
    Dim mSqlTran As SqlTransaction

    Private Sub frmSecurityLevel_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        GridGroup.Focus()
    End Sub

    Private Sub frmSecurityLevel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xRow As Integer
        Dim xReader As SqlDataReader


        ' Setting RowCount to 0 first clears every old value. The 20 blank rows after it act as
        ' padding (a longer list adds rows), and the loops and Down-key checks stop at the first
        ' blank cell.
        GridGroup.RowCount = 0
        GridGroup.RowCount = 20

        Grid.RowCount = 0
        Grid.RowCount = 20

        GridsubGroup.RowCount = 0
        GridsubGroup.RowCount = 20

        ' The CASE puts TRANSACTION, REPORT and OTHERS first; every other group gets 4, and with
        ' no second sort key their order is left to the database.
        mStrsql = "SELECT [group] FROM security group by [group] order by case [group] when 'TRANSACTION' then 1 when 'REPORT' then 2 when 'OTHERS' then 3 else 4 end"
        xReader = gClsDA.GetRecords(mStrsql)
        Do While xReader.Read
            ' Adds a row only when the reader outruns the grid, for example the 21st group (xRow =
            ' 20) adds row 21.
            If xRow = GridGroup.RowCount Then GridGroup.RowCount += 1
            GridGroup.Item(0, xRow).Value = xReader("group").ToString
            xRow = xRow + 1
        Loop
        xReader.Close()
        ' The shared connection is closed after each read, so the write handlers reopen it with
        ' Connect when its state is Closed.
        db.Close()

        ' Fills GridsubGroup for the group at the current row before focus and the cursor are
        ' placed.
        GridGroupCLick()

        GridGroup.Focus()
        GridGroup.CurrentCell = GridGroup.Item(0, 0)
    End Sub

    Private Sub cmdNToA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNToA.Click
        Dim xCount As Integer
        ' DefaultButton2 makes No the default, so pressing Enter at the prompt changes nothing.
        If MsgBox("Want to set all security to No", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            If db.State = ConnectionState.Closed Then Connect()
            mSqlTran = db.BeginTransaction
            Do While xCount <= Grid.RowCount - 1
                ' Stops at the first row whose code in column 3 evaluates to 0, which marks the
                ' end of the loaded entries.
                If Val(Grid.Item(3, xCount).Value) = 0 Then Exit Do
                ' The cell is set first because the encoded status below is computed from the
                ' cell's value.
                Grid.Item(0, xCount).Value = "N"
                ' The stored status is the letter encoded with the code and username; single
                ' quotes are doubled in each string literal, and the code goes in as a number via
                ' Val.
                mStrsql = "update securitylevel set status = '" & Replace(EncryptSecurityLevel("E", Trim(Grid.Item(0, xCount).Value), Grid.Item(3, xCount).Value, lblUserName.Text), "'", "''") & "' where username='" & Replace(lblUserName.Text, "'", "''") & "' and code=" & Val(Grid.Item(3, xCount).Value)
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqlTran, 0)
                xCount = xCount + 1
            Loop
            ' All row updates commit together, though the on-screen cells were already changed
            ' inside the loop.
            mSqlTran.Commit()
            mSqlTran = Nothing
            db.Close()

        End If
        Grid.Focus()
    End Sub

    Private Sub cmdYToA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYToA.Click
        Dim xCount As Integer
        If MsgBox("Want to set all security to Yes", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            If db.State = ConnectionState.Closed Then Connect()
            mSqlTran = db.BeginTransaction
            Do While xCount <= Grid.RowCount - 1
                If Val(Grid.Item(3, xCount).Value) = 0 Then Exit Do
                ' Same as the all-No loop, but writes Y into each loaded row.
                Grid.Item(0, xCount).Value = "Y"
                mStrsql = "update securitylevel set status = '" & Replace(EncryptSecurityLevel("E", Trim(Grid.Item(0, xCount).Value), Grid.Item(3, xCount).Value, lblUserName.Text), "'", "''") & "' where username='" & Replace(lblUserName.Text, "'", "''") & "' and code=" & Val(Grid.Item(3, xCount).Value)
                gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqlTran, 0)
                xCount = xCount + 1
            Loop
            mSqlTran.Commit()
            mSqlTran = Nothing
            db.Close()

        End If
        Grid.Focus()
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        GridDoubleClick()
    End Sub

    Private Sub GridDoubleClick()
        ' A blank description marks a padding row, so double-clicking or pressing Enter there does
        ' nothing.
        If Trim(Grid.Item(1, Grid.CurrentRow.Index).Value) = "" Then Exit Sub

        ' Anything other than Y becomes Y, so "N" or an empty status turns to "Y" and "Y" turns to
        ' "N".
        If Trim(Grid.Item(0, Grid.CurrentRow.Index).Value) = "Y" Then
            Grid.Item(0, Grid.CurrentRow.Index).Value = "N"
        Else
            Grid.Item(0, Grid.CurrentRow.Index).Value = "Y"
        End If
        If db.State = ConnectionState.Closed Then Connect()
        mSqlTran = db.BeginTransaction
        ' Updates only the current row; unlike the bulk loops, the code is passed to
        ' EncryptSecurityLevel through Val.
        mStrsql = "update securitylevel set status = '" & Replace(EncryptSecurityLevel("E", Trim(Grid.Item(0, Grid.CurrentRow.Index).Value), Val(Grid.Item(3, Grid.CurrentRow.Index).Value), lblUserName.Text), "'", "''") & "' where username='" & Replace(lblUserName.Text, "'", "''") & "' and code=" & Val(Grid.Item(3, Grid.CurrentRow.Index).Value)
        gClsDA.InsertUpdateDeleteRecord(mStrsql, mSqlTran, 0)
        mSqlTran.Commit()
        mSqlTran = Nothing
        db.Close()
    End Sub

    Private Sub Grid_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        ' Teal marks the grid being worked in, and Cancel sets it back to white when leaving.
        Me.Grid.DefaultCellStyle.SelectionBackColor = Color.Teal
    End Sub

    Private Sub Grid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                GridDoubleClick()
                ' Suppressing the key keeps Enter from also moving the cursor down after the
                ' toggle.
                e.SuppressKeyPress = True
            Case Keys.Escape
                GridsubGroup.Focus()
            Case Keys.Down
                ' A blank cell holds Nothing, which VB treats as equal to "", so this blocks
                ' moving into the padding rows; below the last row there is none to move to.
                If Grid.CurrentRow.Index = Grid.RowCount - 1 OrElse Grid.Item(0, Grid.CurrentRow.Index + 1).Value = "" Then
                    e.SuppressKeyPress = True
                    Exit Sub
                End If
        End Select

    End Sub

    Private Sub Grid_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyUp

    End Sub

    Private Sub GridGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGroup.Click
        GridGroupCLick()
    End Sub

    Private Sub GridGroup_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridGroup.GotFocus
    End Sub

    Private Sub GridGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridGroup.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                If GridGroup.CurrentRow.Index = GridGroup.RowCount - 1 OrElse GridGroup.Item(0, GridGroup.CurrentRow.Index + 1).Value = "" Then
                    e.SuppressKeyPress = True
                    Exit Sub
                End If
            Case Keys.Enter
                GridsubGroup.Focus()
                e.SuppressKeyPress = True
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub GridGroupCLick()
        Dim mRow As Integer
        Dim mReader As SqlDataReader
        GridsubGroup.RowCount = 0
        GridsubGroup.RowCount = 20

        ' Distinct subgroups of the selected group; there is no ORDER BY, so their order is up to
        ' the database.
        mStrsql = "SELECT distinct(subgroup) as subgroups " & _
                            " FROM security where security.[group]='" & Replace(Trim(GridGroup.Item(0, GridGroup.CurrentRow.Index).Value), "'", "''") & "'"
        mReader = gClsDA.GetRecords(mStrsql)
        Do While mReader.Read
            If mRow = GridsubGroup.RowCount Then GridsubGroup.RowCount += 1
            GridsubGroup.Item(0, mRow).Value = mReader("subgroups").ToString
            mRow = mRow + 1
        Loop
        ' Grid is emptied because its rows belong to the previously chosen subgroup.
        Grid.RowCount = 0
        Grid.RowCount = 20
        mReader.Close()
        db.Close()
    End Sub

    Private Sub GridsubGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridsubGroup.Click
        GridSubGroupClick()
    End Sub

    Private Sub GridSubGroupClick()
        Dim mRow As Integer
        Dim mReader As SqlDataReader
        Dim xcnt As Integer

        Grid.RowCount = 0
        Grid.RowCount = 20

        ' Joins each security entry to this user's securitylevel row for the chosen subgroup,
        ' skips code 9, and orders by code; days is shown only for the TRANSACTION and
        ' MODIFICATION descriptions.
        mStrsql = "SELECT status,[desc],case when [desc] in ('TRANSACTION','MODIFICATION') then Days else '' end as days,securitylevel.code as code " & _
                            "FROM security inner join securitylevel on securitylevel.code=security.code where securitylevel.username='" & Replace(Trim(lblUserName.Text), "'", "''") & "' and  security.subgroup ='" & Replace(Trim(GridsubGroup.Item(0, GridsubGroup.CurrentRow.Index).Value), "'", "''") & "' and securitylevel.code <> 9 order by security.code"

        mReader = gClsDA.GetRecords(mStrsql)
        Do While mReader.Read
            If mRow = Grid.RowCount Then Grid.RowCount += 1
            Grid.Item(0, mRow).Value = mReader("status").ToString
            Grid.Item(1, mRow).Value = mReader("desc").ToString
            Grid.Item(2, mRow).Value = mReader("days").ToString
            ' Column 3 keeps the code, the key used by every update in this form.
            Grid.Item(3, mRow).Value = mReader("Code").ToString
            mRow = mRow + 1
        Loop
        mReader.Close()
        db.Close()

        ' Decoding runs after the reader is closed and stops at the first empty status, which is
        ' the first padding row.
        For xcnt = 0 To Grid.RowCount - 1
            If Grid.Item(0, xcnt).Value = "" Then Exit For
            ' Replaces the stored encoded value with the decoded one that the toggle compares with
            ' "Y".
            Grid.Item(0, xcnt).Value = EncryptSecurityLevel("D", Grid.Item(0, xcnt).Value, Grid.Item(3, xcnt).Value, lblUserName.Text)
        Next
    End Sub

    Private Sub GridsubGroup_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridsubGroup.GotFocus
        Me.GridsubGroup.DefaultCellStyle.SelectionBackColor = Color.Teal
        ' Focusing this grid refills Grid, so Enter from GridGroup already shows the first
        ' subgroup's entries.
        GridSubGroupClick()
    End Sub

    Private Sub GridsubGroup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridsubGroup.KeyDown

        Select Case e.KeyCode
            Case Keys.Down
                If GridsubGroup.CurrentRow.Index = GridsubGroup.RowCount - 1 OrElse GridsubGroup.Item(0, GridsubGroup.CurrentRow.Index + 1).Value = "" Then
                    e.SuppressKeyPress = True
                    Exit Sub
                End If

            Case Keys.Enter
                Grid.Focus()
                e.SuppressKeyPress = True
            Case Keys.Escape
                GridGroup.Focus()
                ' Refreshing the subgroups also empties Grid, leaving no stale entries behind.
                GridGroupCLick()

        End Select

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel walks back one level at a time and closes the form only when neither Grid nor
        ' GridsubGroup has focus.
        If Grid.Focused Then
            GridsubGroup.Focus()
            Me.Grid.DefaultCellStyle.SelectionBackColor = Color.White
        ElseIf GridsubGroup.Focused Then
            GridGroup.Focus()
            Me.GridsubGroup.DefaultCellStyle.SelectionBackColor = Color.White
            ' Leaving the subgroup level clears the entries so they cannot be toggled under the
            ' wrong subgroup.
            Grid.RowCount = 0
            Grid.RowCount = 20
        Else
            Me.Close()
        End If

    End Sub

    Private Sub GridGroup_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGroup.SelectionChanged
        ' Under Mono, closing this MDI child clears the selection, leaving no current row to read.
        If GridGroup.CurrentRow Is Nothing Then Exit Sub
        GridGroupCLick()
    End Sub

    Private Sub GridsubGroup_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridsubGroup.SelectionChanged
        ' Reacting only while focused keeps the selection changes caused by GridGroupCLick
        ' refilling this grid from reloading Grid.
        If GridsubGroup.Focused Then
            GridSubGroupClick()
        End If
    End Sub
End Class
