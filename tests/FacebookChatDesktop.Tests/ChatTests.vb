Imports agsXMPP
Imports agsXMPP.protocol.client

''' <summary>Signing in to the local chat server, the roster, presence, chat and the log.</summary>
Public Class ChatTests

    ''' <summary>
    ''' Ui.SignIn returns only once the status box reads Online, so the menu and pane checks see a
    ''' connected form. The own profile labels fill in later than that, so the full name is polled
    ''' and the nickname and photo are read only after it has arrived.
    ''' </summary>
    <Fact>
    Sub SignInShowsRosterPanesAndOwnProfile()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   ' Once signed in, Connect and Disconnect are enabled the opposite way round, so
                   ' that a second sign-in cannot start.
                   Assert.False(form.ConnectToolStripMenuItem.Enabled)
                   Assert.True(form.DisconnectToolStripMenuItem.Enabled)
                   Assert.True(form.agpListview.Visible AndAlso form.agpChat.Visible)
                   Assert.True(Ui.WaitFor(Function() form.lblKorisnik.Text = "Alice Anderson"))
                   Assert.Equal("Ali", form.lblNickname.Text)
                   Assert.NotNull(Ui.Find(Of PictureBox)(form, "picPhoto").Image)
               End Sub)
    End Sub

    <Fact>
    Sub SignInWarnsOfAnEmailAndRefusesAWrongPassword()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   Dim warning As String = Nothing
                   Dim authError As String = Nothing
                   ' The handler is armed before Connect is clicked because the click only returns
                   ' after the login dialog closes. WhenOpen's timer still ticks inside that
                   ' dialog's message loop, which is where the fields are filled and submitted.
                   Ui.WhenOpen(Of frmLogin)(
                       Sub(login)
                           ' The message-box watcher is armed before the address-like text is
                           ' typed, so the warning that the text raises is captured and closed.
                           ' The plain user name then replaces it before the login is submitted.
                           Ui.WhenMessageBox(Sub(text) warning = text)
                           login.txtJid.Text = "alice@example.com"
                           login.txtJid.Text = "alice"
                           Ui.Find(Of TextBox)(login, "txtPassword").Text = "wrong"
                           login.cmdLogin.PerformClick()
                       End Sub)
                   form.ConnectToolStripMenuItem.PerformClick()
                   ' This watcher is armed only after the dialog has returned, so it catches the
                   ' later authentication error and not the e-mail warning.
                   Ui.WhenMessageBox(Sub(text) authError = text)

                   Assert.True(Ui.WaitFor(Function() authError IsNot Nothing))
                   Assert.Contains("IS NOT your e-mail", warning)
                   Assert.Contains("Authentication error", authError)
                   ' A refused password leaves both panes shown and turns Connect back on, so
                   ' another attempt can be made.
                   Assert.True(Ui.WaitFor(Function() form.agpListview.Visible AndAlso form.agpChat.Visible))
                   Assert.True(Ui.WaitFor(Function() form.ConnectToolStripMenuItem.Enabled))
               End Sub)
    End Sub

    <Fact>
    Sub RememberedAccountFillsTheDialogAndSignsInAtStart()
        Ui.Run(Sub()
                   ' Both flags are saved to the settings, which ResetSettings clears again before
                   ' the next test.
                   Dim first As frmMain = Ui.SignIn("bob", rememberMe:=True, automatically:=True)
                   first.DisconnectToolStripMenuItem.PerformClick()
                   first.Close()
                   ' SignIn's password is the user name plus "pass". The stored setting must not
                   ' hold that text as typed.
                   Assert.DoesNotContain("bobpass", Ui.Settings().Password)

                   ' A fresh dialog reads the saved account back: the user name, the password in
                   ' readable form, and both check boxes.
                   Dim login As New frmLogin(New XmppClientConnection())
                   login.Show()
                   Assert.Equal("bob", login.txtJid.Text)
                   Assert.Equal("bobpass", Ui.Find(Of TextBox)(login, "txtPassword").Text)
                   Assert.True(login.chkRememberMe.Checked AndAlso login.chkSignIn.Checked)
                   login.Close()

                   Dim again As frmMain = Ui.Main()
                   ' The first default form was closed, so Ui.Main hands out a new default
                   ' instance. Showing it signs in from the saved settings without any dialog.
                   Assert.NotSame(first, again)
                   again.Show()
                   Assert.True(Ui.WaitFor(Function() again.txtStatus.Text = "Online"))
                   Assert.NotNull(Ui.RosterItem(again, "alice"))
               End Sub)
    End Sub

    <Fact>
    Sub ContactsMoveBetweenOfflineAndOnlineWithTheIconOfTheirShow()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   Dim bob As ListViewItem = Ui.RosterItem(form, "bob")
                   ' Groups(1) holds offline contacts and Groups(0) online ones. A contact that
                   ' has not signed in starts in Groups(1).
                   Assert.Same(form.lvwRoster.Groups(1), bob.Group)
                   Assert.Same(form.lvwRoster.Groups(1), Ui.RosterItem(form, "carol").Group)
                   Using peer As New Peer("bob")
                       ' The position in this array plus one is the expected image index. An empty
                       ' show, meaning plain available presence, gives 1, "chat" gives 2, and so
                       ' on up to "dnd", which gives 5. Index 0 is offline.
                       Dim shows() As String = {"", "chat", "away", "xa", "dnd"}
                       For index As Integer = 0 To shows.Length - 1
                           Dim show As String = shows(index)
                           peer.Send("<presence>" & If(show = "", "", "<show>" & show & "</show>") & "<status>now " & show & "</status></presence>")
                           ' For example, index 2 sends a presence with show "away" and status
                           ' "now away", which should set image 3 and status text "now away". The
                           ' show is passed as the assertion message so that a failure names it.
                           Assert.True(Ui.WaitFor(Function() bob.ImageIndex = index + 1 AndAlso bob.SubItems(1).Text = "now " & show), show)
                           Assert.Same(form.lvwRoster.Groups(0), bob.Group)
                           ' The third column shows the resource, which Peer always sets to
                           ' "Peer".
                           Assert.Equal("Peer", bob.SubItems(2).Text)
                       Next
                   End Using
                   ' Disposing the peer closes its connection, so the row falls back to image 0
                   ' and the offline group.
                   Assert.True(Ui.WaitFor(Function() bob.ImageIndex = 0 AndAlso bob.Group Is form.lvwRoster.Groups(1)))
               End Sub)
    End Sub

    <Fact>
    Sub ClickingTheColumnHeaderSortsDescendingThenAscending()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   ' Raise calls the protected OnColumnClick as a real header click would. The
                   ' first click sorts the rows descending and the second sorts them ascending, so
                   ' the top row swaps between the last and the first name.
                   Ui.Raise(form.lvwRoster, "OnColumnClick", New ColumnClickEventArgs(0))
                   Assert.Equal(SortOrder.Descending, form.lvwRoster.Sorting)
                   Assert.Equal("Carol Clark", form.lvwRoster.Items(0).Text)
                   Ui.Raise(form.lvwRoster, "OnColumnClick", New ColumnClickEventArgs(0))
                   Assert.Equal(SortOrder.Ascending, form.lvwRoster.Sorting)
                   Assert.Equal("Bob Brown", form.lvwRoster.Items(0).Text)
               End Sub)
    End Sub

    <Fact>
    Sub MyStatusReachesTheContact()
        Ui.Run(Sub()
                   Using peer As New Peer("bob")
                       Ui.Main().Show()
                       ' A status is picked on the main form before sign-in. The first presence
                       ' the contact sees is still plain available with no show, so this early
                       ' choice is not sent.
                       Ui.Find(Of ComboBox)(Ui.Main(), "cboStatus").SelectedItem = "away"
                       Dim form As frmMain = Ui.SignIn("alice")
                       ' Presences are matched on the bare JID, so the sender's resource does not
                       ' matter.
                       Dim alice As Func(Of Presence, Boolean) = Function(p) p.From.Bare = "alice@chat.facebook.com"
                       Assert.NotNull(peer.WaitFor(Of Presence)(Function(p) alice(p) AndAlso p.Type = PresenceType.available AndAlso p.Show = ShowType.NONE))
                       Dim status As ComboBox = Ui.Find(Of ComboBox)(form, "cboStatus")
                       ' ShowType.ToString gives the enum names, which are the texts the status
                       ' combo box holds. Each new selection must reach the peer with that show.
                       For Each show As ShowType In {ShowType.away, ShowType.xa, ShowType.chat, ShowType.dnd}
                           status.SelectedItem = show.ToString()
                           Assert.NotNull(peer.WaitFor(Of Presence)(Function(p) alice(p) AndAlso p.Show = show))
                       Next
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub ChatWithTheSelectedContact()
        Ui.Run(Sub()
                   Using peer As New Peer("bob")
                       Dim form As frmMain = Ui.SignIn("alice")
                       Dim bob As ListViewItem = Ui.RosterItem(form, "bob")
                       ' Selecting a row opens a chat pane registered in Util.Forms under the
                       ' contact's bare JID.
                       bob.Selected = True
                       Dim pane As frmChat = Util.Forms("bob@chat.facebook.com")
                       Assert.Equal("Bob Brown", pane.lblChat.Text)
                       ' The contact's photo arrives asynchronously, so it is polled for.
                       Assert.True(Ui.WaitFor(Function() Ui.Find(Of PictureBox)(pane, "picPhoto").BackgroundImage IsNot Nothing))

                       Ui.Find(Of RichTextBox)(pane, "rtfSend").Text = "hello bob"
                       Ui.Find(Of Button)(pane, "cmdSend").PerformClick()
                       ' A sent line is echoed locally with the "Me:" prefix and also reaches the
                       ' peer as the message body.
                       Assert.Contains("Me: hello bob", pane.rtfChat.Text)
                       Assert.NotNull(peer.WaitFor(Of Message)(Function(m) m.Body = "hello bob"))

                       ' A chat-state "composing" message with no body shows the typing label. The
                       ' next message that has a body hides it again.
                       peer.Send("<message type='chat' to='alice@chat.facebook.com'><composing xmlns='http://jabber.org/protocol/chatstates'/></message>")
                       Assert.True(Ui.WaitFor(Function() pane.lblStatus.Visible))
                       peer.Say("alice", "hi alice")
                       Assert.True(Ui.WaitFor(Function() pane.rtfChat.Text.Contains("Bob Brown: hi alice")))
                       Assert.False(pane.lblStatus.Visible)

                       ' Clicking PictureBox2 closes the pane and removes its key. The row is
                       ' deselected before being selected again because reselecting an already
                       ' selected row raises no change.
                       Ui.Click(pane.PictureBox2)
                       Assert.False(Util.Forms.ContainsKey("bob@chat.facebook.com"))
                       bob.Selected = False
                       bob.Selected = True
                       Assert.True(Util.Forms.ContainsKey("bob@chat.facebook.com"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub MessageFromAnotherContactOpensItsPaneAndHighlightsItsRow()
        Ui.Run(Sub()
                   Using carol As New Peer("carol")
                       Dim form As frmMain = Ui.SignIn("alice")
                       ' Bob's pane is opened first, so that carol's message is seen to open a
                       ' second pane instead of replacing the first.
                       Ui.RosterItem(form, "bob").Selected = True
                       carol.Say("alice", "psst")
                       Assert.True(Ui.WaitFor(Function() Util.Forms.ContainsKey("carol@chat.facebook.com")))
                       Dim pane As frmChat = Util.Forms("carol@chat.facebook.com")
                       Assert.True(Ui.WaitFor(Function() pane.rtfChat.Text.Contains("Carol Clark: psst")))
                       Dim row As ListViewItem = Ui.RosterItem(form, "carol")
                       ' The row of the contact who sent the message moves to image 2 and takes
                       ' the back color RGB(59, 89, 152).
                       Assert.Equal(2, row.ImageIndex)
                       Assert.Equal(Color.FromArgb(59, 89, 152).ToArgb(), row.BackColor.ToArgb())
                       Assert.True(Util.Forms.ContainsKey("bob@chat.facebook.com"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub FlashingTheWindowGoesThroughUser32AndStopsOnActivation()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   ' FlashNow sets FlashBool, and raising OnActivated clears it, as bringing the
                   ' window to the front would.
                   form.FlashNow()
                   Assert.True(form.FlashBool)
                   Ui.Raise(form, "OnActivated", EventArgs.Empty)
                   Assert.False(form.FlashBool)
               End Sub)
    End Sub

    <Fact>
    Sub AnswersTheContactsVersionQuery()
        Ui.Run(Sub()
                   Using peer As New Peer("bob")
                       Ui.SignIn("alice")
                       ' The query is sent to alice's full JID with the resource "MiniClient", and
                       ' the answer is matched by its id.
                       peer.Send("<iq type='get' id='version1' to='alice@chat.facebook.com/MiniClient'><query xmlns='jabber:iq:version'/></iq>")
                       Dim answer As IQ = peer.WaitFor(Of IQ)(Function(iq) iq.Id = "version1")
                       Assert.Equal(IqType.result, answer.Type)
                       Dim version As protocol.iq.version.Version = answer.Query
                       Assert.Equal("MiniClient", version.Name)
                       Assert.Equal("0.5", version.Ver)
                       ' The client reports its name, version 0.5 and the operating system string
                       ' taken from Environment.OSVersion.
                       Assert.Equal(Environment.OSVersion.ToString(), version.Os)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub LogShowsTheXmlSentAndReceivedAndHides()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.SignIn("alice")
                   form.LogToolStripMenuItem.PerformClick()
                   Assert.True(form.rtfDebug.Visible)
                   ' The sign-in exchange is already in the log, so traffic is recorded even while
                   ' the log pane is hidden. Sent and received lines carry the SEND: and RECV:
                   ' prefixes.
                   Assert.Contains("SEND: <auth", form.rtfDebug.Text)
                   Assert.Contains("RECV: <success", form.rtfDebug.Text)
                   form.LogToolStripMenuItem.PerformClick()
                   Assert.False(form.rtfDebug.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub DisconnectClosesPanesAndEmptiesTheRosterAndSigningInAgainIsSeen()
        Ui.Run(Sub()
                   Using peer As New Peer("carol")
                       Dim form As frmMain = Ui.SignIn("alice")
                       Ui.RosterItem(form, "bob").Selected = True
                       form.DisconnectToolStripMenuItem.PerformClick()
                       ' Disconnect closes every chat pane at once, but the roster empties and
                       ' Connect comes back only asynchronously.
                       Assert.Empty(Util.Forms)
                       Assert.True(Ui.WaitFor(Function() form.lvwRoster.Items.Count = 0 AndAlso form.ConnectToolStripMenuItem.Enabled))
                       Assert.False(form.DisconnectToolStripMenuItem.Enabled)
                       Dim status As ComboBox = Ui.Find(Of ComboBox)(form, "cboStatus")
                       Assert.Equal("offline", status.Text)

                       Dim alice As Func(Of Presence, Boolean) = Function(p) p.From.Bare = "alice@chat.facebook.com"
                       Assert.NotNull(peer.WaitFor(Of Presence)(Function(p) alice(p) AndAlso p.Type = PresenceType.unavailable))
                       Dim seen As Xml.Dom.Element = Nothing
                       ' The queue is drained so that the available presence from the first
                       ' sign-in cannot satisfy the wait that follows the second sign-in.
                       While peer.Received.TryDequeue(seen)
                       End While
                       Ui.SignIn("alice")
                       Assert.NotNull(peer.WaitFor(Of Presence)(Function(p) alice(p) AndAlso p.Type = PresenceType.available))
                       ' The null-conditional is needed because carol's row may not exist yet
                       ' while the roster reloads.
                       Assert.True(Ui.WaitFor(Function() Ui.RosterItem(form, "carol")?.Group Is form.lvwRoster.Groups(0)))
                       Assert.Equal("online", status.Text)
                   End Using
               End Sub)
    End Sub

End Class
