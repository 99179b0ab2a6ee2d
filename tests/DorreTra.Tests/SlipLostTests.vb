''' <summary>The slip-lost screen: an open ticket closed on the owner's details and picture.</summary>
Public Class SlipLostTests
    Public Sub New()
        ' Each test gets a fresh instance and therefore a freshly reset database before its own
        ' inserts.
        Db.Reset()
    End Sub

    ''' <summary>Opens the screen and looks up ticket 7, which holds KA01AB1234, a CAR.</summary>
    Private Shared Function LookUp() As frmSlipLost
        Dim Screen As frmSlipLost = DorreTra.My.MyProject.Forms.frmSlipLost
        Screen.Show()
        Screen.txtInvno.Text = "7"
        ' Enter in the ticket box triggers the lookup, so the ticket number must be typed before
        ' the key is raised.
        Raise(Screen.txtInvno, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        ' The type label shows CAR for vehicletype 1. This relies on the test's own vehicletype
        ' insert receiving id 1 in the reset table.
        Assert.Equal("KA01AB1234 CAR", Screen.lblvehicleno.Text & " " & Screen.lblvehicletype.Text)
        Return Screen
    End Function

    <Fact>
    Public Sub SaveStoresTheOwnerAndClosesTheTicket()
        Db.Value("insert into vehicletype (name) values ('CAR'); insert into trn (trnid, entrydate, vehicletype, vehicleno, amount, entryimage) values (7, now(), 1, 'KA01AB1234', 20, " & Picture(Color.Green) & ")")
        Ui.Run(Sub()
                   Dim Screen As frmSlipLost = LookUp()
                   Assert.NotNull(Screen.PicEntry.Image)
                   ' The first Capture press disables Save until the second press takes the
                   ' owner's picture.
                   Screen.cmdCapture.PerformClick()
                   Assert.False(Screen.cmdSave.Enabled)
                   Screen.cmdCapture.PerformClick()
                   Assert.NotNull(Screen.PicOwner.Image)
                   Screen.txtname.Text = "RAVI"
                   Screen.txtaddr.Text = "12 PARK ST"
                   Screen.txtMobile.Text = "98765"
                   Screen.txtLic.Text = "DL1"
                   Screen.cmdSave.PerformClick()
                   ' After a save the screen clears and re-enables the ticket box, ready for the
                   ' next ticket.
                   Assert.True(Screen.txtInvno.Enabled AndAlso Screen.txtInvno.Text = "" AndAlso Not Screen.cmdSave.Enabled)
                   Screen.txtInvno.Text = "7"
                   Raise(Screen.txtInvno, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' Looking the same ticket up again is refused, because the save set its exit.
                   Assert.Contains("Vehicle of Bill No. 7 already Exit from Parking", Ui.Said)
                   Screen.Close()
               End Sub)
        ' The row is found only with exitdate set. Both picture columns must be stored: the
        ' owner's and the exit image.
        Assert.Equal("RAVI|12 PARK ST|98765|DL1|t|t", Db.Value("select concat_ws('|', ownername, owneraddress, ownermobile, ownerlicence, ownerimage is not null, exitimage is not null) from trn where trnid = 7 and exitdate is not null"))
    End Sub

    <Fact>
    Public Sub LookUpShowsATicketSavedWithoutAPicture()
        ' entryimage is left out of this insert, so the column is null and the lookup must still
        ' succeed with no picture.
        Db.Value("insert into vehicletype (name) values ('CAR'); insert into trn (trnid, entrydate, vehicletype, vehicleno, amount) values (7, now(), 1, 'KA01AB1234', 20)")
        Ui.Run(Sub()
                   Dim Screen As frmSlipLost = LookUp()
                   Assert.Null(Screen.PicEntry.Image)
                   Screen.Close()
               End Sub)
    End Sub
End Class
