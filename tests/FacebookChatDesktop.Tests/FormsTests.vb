Imports agsXMPP.protocol.client

''' <summary>The about box, the profile pane, the subscribe form and the roster's context menu.</summary>
Public Class FormsTests

    ''' <summary>
    ''' The About menu item opens exactly one AboutBox, found through Application.OpenForms. OK
    ''' disposes it and does not just hide it.
    ''' </summary>
    <Fact>
    Sub AboutBoxShowsTitleAndVersionAndOkCloses()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   form.AboutToolStripMenuItem.PerformClick()
                   Dim about As AboutBox = Application.OpenForms.OfType(Of AboutBox)().Single()
                   Assert.Equal("Facebook Chat @DeskTop", about.lblTitle.Text)
                   Assert.StartsWith("Version 0.5", about.lblVersion.Text)
                   about.btnOK.PerformClick()
                   Assert.True(about.IsDisposed)
               End Sub)
    End Sub

    ''' <summary>
    ''' The second item of the roster's context menu opens the selected contact's profile. That
    ''' profile is an frmVcard hosted inside the chat pane, not a separate window, and its fields
    ''' fill asynchronously.
    ''' </summary>
    <Fact>
    Sub ProfileShowsTheContactsVcardAndCloses()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   Ui.RosterItem(form, "bob").Selected = True
                   form.ctxMnuRoster.MenuItems(1).PerformClick()
                   Dim card As frmVcard = form.agpChat.Controls.OfType(Of frmVcard)().Single()
                   Assert.True(Ui.WaitFor(Function() card.lblFullname.Text = "Bob Brown"))
                   Assert.Equal("Bobby", card.lblNickname.Text)
                   Assert.NotNull(card.picPhoto.Image)
                   Ui.Click(card.lblClose)
                   ' Clicking the close label disposes the card.
                   Assert.True(card.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub RemoveTakesTheContactOutOnceTheServerConfirms()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("carol")
                   ' With no row selected, Remove does nothing. The pump gives any server round
                   ' trip time to show, and all 3 rows stay.
                   form.ctxMnuRoster.MenuItems(2).PerformClick()
                   Ui.Pump(300)
                   Assert.Equal(3, form.lvwRoster.Items.Count)

                   Ui.RosterItem(form, "dave").Selected = True
                   form.ctxMnuRoster.MenuItems(2).PerformClick()
                   ' The row is still there right after the click and goes only once the server
                   ' confirms the removal.
                   Assert.NotNull(Ui.RosterItem(form, "dave"))
                   Assert.True(Ui.WaitFor(Function() Ui.RosterItem(form, "dave") Is Nothing))

                   form.DisconnectToolStripMenuItem.PerformClick()
                   Assert.True(Ui.WaitFor(Function() form.ConnectToolStripMenuItem.Enabled))
                   ' After signing in again the server sends 2 items, so the removal was kept on
                   ' the server and not only in the list.
                   Ui.SignIn("carol")
                   Assert.Equal(2, form.lvwRoster.Items.Count)
                   Assert.Null(Ui.RosterItem(form, "dave"))
               End Sub)
    End Sub

    <Fact>
    Sub ChatFromTheContextMenuOpensThePane()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   Ui.RosterItem(form, "bob").Selected = True
                   ' Bob's pane is closed first so that the context menu is seen to reopen it.
                   Ui.Click(Util.Forms("bob@chat.facebook.com").PictureBox2)
                   Assert.Empty(Util.Forms)
                   ' The first context-menu item opens a chat pane for the selected row, just as
                   ' selecting the row does.
                   form.ctxMnuRoster.MenuItems(0).PerformClick()
                   Assert.True(Util.Forms.ContainsKey("bob@chat.facebook.com"))
               End Sub)
    End Sub

    <Fact>
    Sub SubscribeRequestsAreAllowedOrRefused()
        Ui.Run(Sub()
                   Using eve As New Peer("eve"), dave As New Peer("dave")
                       Dim form As frmMain = Ui.SignIn("bob")
                       ' The check takes both the presence type and bob's bare JID as the sender,
                       ' so the same lambda serves the allow case and the refuse case.
                       Dim fromBob As Func(Of Presence, PresenceType, Boolean) = Function(p, type) p.Type = type AndAlso p.From.Bare = "bob@chat.facebook.com"

                       eve.Send("<presence to='bob@chat.facebook.com' type='subscribe'/>")
                       Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSubscribe)().Any()))
                       Dim request As frmSubscribe = Application.OpenForms.OfType(Of frmSubscribe)().Single()
                       Assert.Contains("eve@chat.facebook.com", request.lblFrom.Text)
                       ' Allow disposes the request form and answers with "subscribed". Each
                       ' request must be closed before the next one, because Single expects only
                       ' one form open.
                       request.cmdAllow.PerformClick()
                       Assert.True(request.IsDisposed)
                       Assert.NotNull(eve.WaitFor(Of Presence)(Function(p) fromBob(p, PresenceType.subscribed)))

                       dave.Send("<presence to='bob@chat.facebook.com' type='subscribe'/>")
                       Assert.True(Ui.WaitFor(Function() Application.OpenForms.OfType(Of frmSubscribe)().Any()))
                       request = Application.OpenForms.OfType(Of frmSubscribe)().Single()
                       Assert.Contains("dave@chat.facebook.com", request.lblFrom.Text)
                       ' Refuse answers with "unsubscribed".
                       request.cmdRefuse.PerformClick()
                       Assert.NotNull(dave.WaitFor(Of Presence)(Function(p) fromBob(p, PresenceType.unsubscribed)))
                   End Using
               End Sub)
    End Sub

End Class
