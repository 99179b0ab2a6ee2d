''' <summary>
''' The vehicle-type list: the types with their charges in the entry screen's order, narrowed by
''' txtSearch, and the rate slabs of the selected type. VehicleMaster and frmRateSlab reload it
''' (PickDetails, PickRateDetails) when they save.
''' </summary>
Public Class VehicleType
    Private mStrSQL As String

    Private Sub VehicleType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PickDetails()
    End Sub

    Public Sub PickDetails()
        Dim LDAC As New SqlDataAdapter
        Dim LDST As New DataSet
        If db.State = ConnectionState.Closed Then Connect()
        mStrSQL = "Select * from Vehicletype where name like @Search order by sequenceno,name"
        LDAC.SelectCommand = New SqlCommand(mStrSQL, db)
        LDAC.SelectCommand.Parameters.AddWithValue("@Search", "%" & Trim(txtSearch.Text) & "%")
        ' Filled before the grid, since each row added moves the selection and reads the slabs.
        LDAC.Fill(LDST)
        Grid.Rows.Clear()
        For Each LRow As DataRow In LDST.Tables(0).Rows
            Grid.Rows.Add(LRow("Name"), LRow("Status"), LRow("Mon"), LRow("Tue"), LRow("Wed"), LRow("Thu"), LRow("Fri"), LRow("Sat"), LRow("Sun"), LRow("SequenceNo"), LRow("Code"))
        Next
        PickRateDetails()
    End Sub

    Public Sub PickRateDetails()
        GridSlab.Rows.Clear()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        If db.State = ConnectionState.Closed Then Connect()
        mStrSQL = "Select HFrom,HTo,Rate from RateSlab where VehicleType = @Code order by HFrom"
        Dim LCMD As New SqlCommand(mStrSQL, db)
        LCMD.Parameters.AddWithValue("@Code", Grid.CurrentRow.Cells(mCode.Index).Value)
        Dim mdr As SqlDataReader = LCMD.ExecuteReader
        While mdr.Read()
            GridSlab.Rows.Add(mdr("HFrom"), mdr("HTo"), mdr("Rate"))
        End While
        mdr.Close()
    End Sub

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' Closing the screen clears the selection too, after the slab grid is gone.
        If Not Me.Disposing Then PickRateDetails()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        PickDetails()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        VehicleMaster.Mode = "A"
        ShowForm(VehicleMaster, MainScreen)
    End Sub

    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        VehicleMaster.Mode = "M"
        VehicleMaster.Code = Grid.CurrentRow.Cells(mCode.Index).Value
        ShowForm(VehicleMaster, MainScreen)
    End Sub

    Private Sub cmdRateSlab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRateSlab.Click
        If Grid.CurrentRow Is Nothing Then Exit Sub
        frmRateSlab.Code = Grid.CurrentRow.Cells(mCode.Index).Value
        ShowForm(frmRateSlab, MainScreen)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
