' Main window of a chat client built on the agsXMPP library. It keeps one XmppClientConnection,
' created fresh by auto sign-in or the Connect menu, and shows a loading panel until OnLogin or
' OnAuthError brings back the roster and chat panels. The connection raises its events off the UI
' thread, so each handler first re-posts itself through BeginInvoke and only then touches
' controls. Roster pushes fill lvwRoster, with each row's Tag holding the contact's JID string.
' Presence updates move rows between Groups(0) (online) and Groups(1) (offline) and set their
' icons, while messages and row selection open frmChat forms embedded in agpChat. The form also
' draws its own window chrome, uses a tray icon and flashes its taskbar button through
' FlashWindowEx, with FlashBool recording whether flashing is on.
Imports System.Media
Imports agsXMPP
Imports agsXMPP.protocol.client


Partial Public Class frmMain

#Region "Class Structures Declarations"

    ''' <summary>
    ''' Managed copy of the Win32 FLASHWINFO record passed to FlashWindowEx. The field order and
    ''' Integer/IntPtr sizes make up the layout the API reads, and cbSize must be filled with
    ''' Marshal.SizeOf before the call.
    ''' </summary>
    Public Structure FLASHWINFO
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public uCount As Integer
        Public dwTimeout As Integer
    End Structure

#End Region

#Region "Class-Level Attributes "

    ''' <summary>
    ''' WithEvents means every Handles XmppCon clause below follows whatever object is assigned
    ''' here. Assigning a new connection detaches the handlers from the old one and attaches them to
    ''' the new one.
    ''' </summary>
    Private WithEvents XmppCon As XmppClientConnection
    ''' <summary>
    ''' Column last passed to SortListview. A request for the same column toggles the order, and a
    ''' different column restarts at Ascending.
    ''' </summary>
    Private sortColumn As Integer = 0
    ''' <summary>
    ''' Holds the Id of the vCard request sent in XmppCon_OnLogin.
    ''' </summary>
    Dim packetId As String
    ''' <summary>
    ''' Negated cursor position inside the header at MouseDown. Adding it to the screen cursor
    ''' position in MouseMove gives the new form location.
    ''' </summary>
    Private mouse_offset As Point
    ''' <summary>
    ''' Set by FlashNow and cleared by FlashStop. frmMain_Activated checks it so that it only calls
    ''' FlashStop while flashing is on.
    ''' </summary>
    Public FlashBool As Boolean = False
    ''' <summary>
    ''' Built once, when the form is constructed, from the embedded Message sound resource.
    ''' </summary>
    Public Sound As New SoundPlayer(My.Resources.Message)

#End Region

#Region "Class-level Imports"
    ''' <summary>
    ''' The structure is passed ByRef, so the marshaller hands the API a pointer to it, as the Win32
    ''' signature requires.
    ''' </summary>
    Private Declare Function FlashWindowEx _
        Lib "user32.dll" (ByRef pfwi As FLASHWINFO) As Integer

    Const FLASHW_CAPTION As Integer = &H1
    Const FLASHW_TRAY As Integer = &H2
    ''' <summary>
    ''' 1 Or 2 = 3, which flashes both the window caption and the taskbar button.
    ''' </summary>
    Const FLASHW_ALL As Integer = FLASHW_CAPTION Or FLASHW_TRAY
    ''' <summary>
    ''' A flag value of 0 tells FlashWindowEx to stop flashing and restore the window.
    ''' </summary>
    Const FLASHW_STOP As Integer = &H0

#End Region

#Region "Class-Level Delegates"

    ''' <summary>
    ''' Both signatures match the connection's events, so the handlers can wrap themselves and
    ''' re-post to the UI thread through BeginInvoke.
    ''' </summary>
    Public Delegate Sub OnPresenceDelegate(ByVal sender As Object, ByVal pres As Presence)
    Public Delegate Sub OnMessageDelegate(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message)
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so that agpHeader exists before its MouseDown handler is
    ''' attached. MouseMove is wired through a Handles clause instead.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler agpHeader.MouseDown, AddressOf agpHeader_MouseDown
    End Sub

    ''' <summary>
    ''' Opens a conversation for a roster row as a child form filling agpChat. The form's Name is
    ''' set to the row's display text so that lvwRoster_SelectedIndexChanged can find it again with
    ''' Controls.Find. Incoming messages pass BringToFront False, which leaves the chat currently on
    ''' top in place.
    ''' </summary>
    Private Sub Chat(ByVal itm As ListViewItem, ByVal BringToFront As Boolean)

        Dim frmChat As frmChat = New frmChat(New Jid(CStr(itm.Tag)), XmppCon, itm.Text)
        ' A Form has to be non-top-level before it can be added to another control's Controls
        ' collection; Windows Forms rejects adding a top-level form.
        frmChat.TopLevel = False
        Me.agpChat.Controls.Add(frmChat)
        frmChat.Dock = DockStyle.Fill
        frmChat.lblChat.Text = itm.Text
        ' This name is the lookup key used by Controls.Find in lvwRoster_SelectedIndexChanged.
        frmChat.Name = itm.Text
        frmChat.Tag = itm.Tag
        frmChat.Show()
        If (BringToFront) Then
            frmChat.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Callback that IqGrabber runs when the reply to the vCard request from XmppCon_OnLogin
    ''' arrives. It can run on the connection's thread, so it re-posts itself to the UI thread
    ''' first.
    ''' </summary>
    Private Sub VcardResult(ByVal sender As Object, ByVal iq As IQ, ByVal data As Object)


        If (Me.InvokeRequired) Then
            ' BeginInvoke only queues the call and returns at once; the Else branch then runs
            ' later on the UI thread with the same arguments.
            Me.BeginInvoke(New IqCB(AddressOf VcardResult), New Object() {sender, iq, data})
        Else
            If iq.Type = IqType.result Then

                ' Finally getting the VCARD element
                Dim vcard As agsXMPP.protocol.iq.vcard.Vcard = iq.Vcard

                If Not vcard Is Nothing Then
                    ' If the photo of the vcard is not set, this will be null
                    Dim photo As agsXMPP.protocol.iq.vcard.Photo = vcard.Photo

                    ' The name labels are filled inside this branch too, so a vCard without a
                    ' photo leaves picPhoto, lblKorisnik and lblNickname unchanged.
                    If photo IsNot Nothing Then
                        ' Get the image from iq 
                        picPhoto.Image = vcard.Photo.Image

                        lblKorisnik.Text = vcard.Fullname
                        lblNickname.Text = vcard.Nickname

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bringing the window to the front ends any taskbar flashing started by FlashNow.
    ''' </summary>
    Private Sub frmMain_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If FlashBool = True Then
            FlashStop()
        End If
    End Sub

    ''' <summary>
    ''' Fills the status list, prepares the roster and, if the setting is on, signs in without
    ''' waiting for the Connect menu.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first four entries are ShowType names, which cboStatus_SelectedValueChanged turns
        ' back into enum values with Enum.Parse. "online" is handled there separately because it
        ' maps to ShowType.NONE.
        Me.cboStatus.Items.AddRange(New Object() {ShowType.away.ToString, ShowType.xa.ToString, ShowType.chat.ToString, ShowType.dnd.ToString, "online"})
        ' "offline" is not in the list, so it is only shown as text and nothing is selected.
        Me.cboStatus.Text = "offline"

        lvwRoster.ContextMenu = ctxMnuRoster

        Me.InitRosterListView()

        If My.Settings.SignInAutomatically Then
            ' Assigning a new instance rebinds all the WithEvents handlers to it before Open
            ' raises any events.
            XmppCon = Nothing
            XmppCon = New XmppClientConnection()

            Dim loginForm As New frmLogin(XmppCon)
            loginForm.Show()
            loginForm.Login()

            Try
                ' If Open throws, the exception is dropped and the panels are left as they were
                ' before the call.
                XmppCon.Open()
                ' The panels stay hidden until XmppCon_OnLogin or XmppCon_OnAuthError makes them
                ' visible again.
                agpListview.Visible = False
                agpChat.Visible = False

                agpLoading.BringToFront()

            Catch ex As Exception

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Remembers where in the header the drag starts, as the offset from the cursor to the form.
    ''' </summary>
    Private Sub agpHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Example: a press at (30,10) inside the header stores (-30,-10). When the cursor is later
        ' at screen point (500,300), MouseMove places the form at (470,290).
        mouse_offset = New Point(-e.X, -e.Y)
    End Sub

    ''' <summary>
    ''' The form only moves while the left button is held, so hovering over the header does nothing.
    ''' </summary>
    Private Sub agpHeader_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles agpHeader.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim mousePos As Point
            mousePos = System.Windows.Forms.Control.MousePosition
            ' Offset changes the local copy in place, since Point is a value type.
            mousePos.Offset(mouse_offset.X, mouse_offset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub pbMinimize_Click(sender As System.Object, e As System.EventArgs) Handles pbMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub pbMaximize_Click(sender As System.Object, e As System.EventArgs) Handles pbMaximize.Click
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub pbClose_Click(sender As System.Object, e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every way out closes this form first, so the tray icon is taken down while the display is
    ''' still there.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        trayNotifyIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Does nothing until the connection is authenticated. For example, choosing "dnd" parses to
    ''' ShowType.dnd, while "online" sends ShowType.NONE, which is plain availability. txtStatus
    ''' reads "Offline" for every choice other than "online", including away and dnd. SendMyPresence
    ''' then announces the new state.
    ''' </summary>
    Private Sub cboStatus_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedValueChanged
        If XmppCon IsNot Nothing AndAlso XmppCon.Authenticated Then

            If Me.cboStatus.Text = "online" Then
                XmppCon.Show = ShowType.NONE
                txtStatus.Text = "Online"
            Else
                txtStatus.Text = "Offline"
                XmppCon.Show = CType(System.Enum.Parse(GetType(ShowType), Me.cboStatus.Text), ShowType)
            End If

            XmppCon.SendMyPresence()
        End If

    End Sub

    ''' <summary>
    ''' Moving the caret to the end and scrolling to it keeps the newest log line in view after
    ''' every append.
    ''' </summary>
    Private Sub rtfDebug_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfDebug.TextChanged
        Me.rtfDebug.SelectionStart = rtfDebug.Text.Length
        Me.rtfDebug.SelectionLength = 0
        Me.rtfDebug.ScrollToCaret()
    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a fresh connection for each attempt and only connects if the login dialog returns OK.
    ''' The dialog receives the connection object before Open is called.
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click
        XmppCon = Nothing
        XmppCon = New XmppClientConnection()

        Dim loginForm As New frmLogin(XmppCon)
        If loginForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The roster is cleared before Open, so the items from the previous session don't mix
            ' with the new roster push.
            Me.InitRosterListView()


            ' Events for this attempt arrive later through OnLogin or OnAuthError, which bring the
            ' hidden panels back.
            XmppCon.Open()
            agpListview.Visible = False
            agpChat.Visible = False

            agpLoading.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Closes the connection, then disposes every embedded frmChat. Other children of agpChat, such
    ''' as vCard forms, are left in place.
    ''' </summary>
    Private Sub DisconnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectToolStripMenuItem.Click
        XmppCon.Close()


        ' The loop runs backwards because disposing a child removes it from Controls. A forward
        ' index would then skip the control that moves into the freed slot.
        For index = agpChat.Controls.Count - 1 To 0 Step -1
            If TypeOf agpChat.Controls(index) Is frmChat Then
                agpChat.Controls(index).Dispose()
            End If
        Next

    End Sub

    Private Sub LogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogToolStripMenuItem.Click

        ' Only the log box's visibility and z-order change; the Read and Write handlers keep
        ' appending to it while it is hidden.
        If LogToolStripMenuItem.CheckState = Windows.Forms.CheckState.Checked Then
            rtfDebug.Visible = True
            rtfDebug.BringToFront()
        Else
            rtfDebug.Visible = False
            rtfDebug.SendToBack()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim about As AboutBox = New AboutBox()
        about.Show()

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim settingsForm As frmSettings = New frmSettings()
        ' The settings dialog receives a reference to this form and is shown modally.
        settingsForm.callingForm = Me
        settingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Minimizing hides the window entirely, which removes it from the taskbar and leaves the tray
    ''' icon as the way back. The tray menu text follows the state, so its item always offers the
    ''' opposite action.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If FormWindowState.Minimized = Me.WindowState Then

            Me.Hide()
            RestoreToolStripMenuItem.Text = "Restore"

        Else
            Me.Show()
            RestoreToolStripMenuItem.Text = "Minimize"
        End If

    End Sub

    Private Sub trayNotifyIcon_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles trayNotifyIcon.BalloonTipClicked

        Try
            ' Show the window when the bubble is clicked.
            Me.Show()
        Catch ex As Exception
            ' but the user may have closed the window.
        End Try
    End Sub
    Private Sub trayNotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles trayNotifyIcon.DoubleClick
        ' Show the window if the tray entry is clicked
        Me.Show()
    End Sub


    ''' <summary>
    ''' Application.Exit raises FormClosing on this form, so frmMain_FormClosing still hides the
    ''' tray icon.
    ''' </summary>
    Private Sub closeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' Exit when the menu is clicked
        Application.Exit()
    End Sub

    Private Sub TraySettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TraySettingsToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Toggles between hidden-and-minimized and shown-and-normal. Setting WindowState raises
    ''' Resize, which repeats the Hide or Show and sets the same menu text.
    ''' </summary>
    Private Sub restoreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreToolStripMenuItem.Click
        ' Show the window when the menu item is selected.

        If Me.WindowState <> FormWindowState.Minimized Then
            Me.Hide()
            Me.WindowState = FormWindowState.Minimized
            RestoreToolStripMenuItem.Text = "Restore"

        Else
            Me.Show()
            Me.WindowState = FormWindowState.Normal

            RestoreToolStripMenuItem.Text = "Minimize"
        End If


    End Sub

    Private Sub AboutFacebookIntoDesktopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFacebookIntoDesktopToolStripMenuItem.Click

        Dim about As AboutBox = New AboutBox()
        about.Show()


    End Sub
    ''' <summary>
    ''' CheckState converts to Boolean as nonzero = True, so Checked sets TopMost and Unchecked
    ''' clears it. The setting is saved at once so that it survives a restart.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.CheckStateChanged
        My.Settings.AlwaysOnTop = AlwaysOnTopToolStripMenuItem.CheckState
        Me.TopMost = AlwaysOnTopToolStripMenuItem.CheckState
        My.Settings.Save()
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegisterToolStripMenuItem.Click

    End Sub

#Region "Roster CRUD Methods"

    Public Function FindRosterListViewItem(ByVal jid As Jid) As ListViewItem
        Dim itm As ListViewItem
        For Each itm In Me.lvwRoster.Items

            If jid.Bare.ToLower() = itm.Tag.ToString().ToLower() Then
                Return itm
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Clear removes all items and columns, so the single column is added again each time. Its
    ''' width is the roster panel width minus 40.
    ''' </summary>
    Private Sub InitRosterListView()
        Me.lvwRoster.Clear()
        Me.lvwRoster.MultiSelect = False

        Me.lvwRoster.Columns.Add("Friends", agpListview.Width - 40, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' With MultiSelect off, the first selected item is the only one there can be. Returns Nothing
    ''' when nothing is selected.
    ''' </summary>
    Private Function GetSelectedListViewItem() As ListViewItem
        If Me.lvwRoster.SelectedItems.Count > 0 Then
            Return Me.lvwRoster.SelectedItems(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Maps a presence to an icon index: 0 offline (unavailable, unsubscribed or subscribe), 1
    ''' available, 2 chat, 3 away, 4 xa, 5 dnd, and 0 for any other show value. XmppCon_OnPresence
    ''' treats any index above 0 as online; for example, dnd gives 5, and the row goes into
    ''' Groups(0).
    ''' </summary>
    Private Function GetRosterImageIndex(ByVal pres As Presence) As Integer
        If pres.Type = PresenceType.unsubscribed OrElse pres.Type = PresenceType.unavailable Then
            Return 0
        End If
        If pres.Type = PresenceType.subscribe Then
            Return 0
        End If
        Select Case pres.Show
            Case ShowType.NONE
                Return 1
            Case ShowType.chat
                Return 2
            Case ShowType.xa
                Return 4
            Case ShowType.away
                Return 3
            Case ShowType.dnd
                Return 5
        End Select
        Return 0
    End Function
#End Region


    ''' <summary>
    ''' Header clicks always pass changeSort True, so clicking the same column again flips its
    ''' order.
    ''' </summary>
    Private Sub lvwRoster_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwRoster.ColumnClick
        Me.SortListview(e.Column, True)
    End Sub


    ''' <summary>
    ''' Brings an existing chat for the selected row to the front, or opens one if none is found by
    ''' display text. For an existing chat the row's icon is reset to 1 in the online group or 0
    ''' otherwise, so a row showing away (3) becomes 1. Its colors are reset to black on white.
    ''' </summary>
    Private Sub lvwRoster_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvwRoster.SelectedIndexChanged
        If lvwRoster.SelectedItems.Count > 0 Then

            Dim match() As Control = agpChat.Controls.Find(lvwRoster.SelectedItems(0).Text, True)

            If match.Length > 0 Then

                Dim frmChat As frmChat

                'FIND our form by name if it exists'

                frmChat = match(0)
                frmChat.BringToFront()

                ' Groups(0) is the online group that XmppCon_OnPresence fills, which is why it
                ' selects icon 1 here.
                If lvwRoster.SelectedItems.Item(0).Group.Equals(lvwRoster.Groups(0)) Then
                    lvwRoster.SelectedItems.Item(0).ImageIndex = 1
                Else
                    lvwRoster.SelectedItems.Item(0).ImageIndex = 0
                End If

                lvwRoster.SelectedItems(0).BackColor = Color.White
                lvwRoster.SelectedItems(0).ForeColor = Color.Black

            Else
                Chat(lvwRoster.SelectedItems(0), True)
            End If

        End If
    End Sub

#Region "Private Core Functions"

    ''' <summary>
    ''' Presence updates call it with (0, False) while sortColumn is 0: the first block flips the
    ''' order and the second block flips it back, so the order stays the same. A header click passes
    ''' True and flips once. A click on a new column records that column and starts at Ascending.
    ''' </summary>
    Private Sub SortListview(ByVal column As Integer, ByVal changeSort As Boolean)
        If column <> sortColumn Then
            ' we sort a new column: always ascending
            sortColumn = column
            Me.lvwRoster.Sorting = SortOrder.Ascending
        Else
            ' we sort the same column only when we want it.
            If Me.lvwRoster.Sorting = SortOrder.Ascending Then
                Me.lvwRoster.Sorting = SortOrder.Descending
            Else
                Me.lvwRoster.Sorting = SortOrder.Ascending
            End If
        End If

        ' ListViewItem's ccomparer helper class don't work when sort order is set,
        ' so we implement our own sorting in the presence handler
        If changeSort = False Then
            If column <> sortColumn Then
                ' we sort a new column: always ascending
                sortColumn = column
                Me.lvwRoster.Sorting = SortOrder.Ascending
            Else
                ' we sort the same column only when we want it.
                If Me.lvwRoster.Sorting = SortOrder.Ascending Then
                    Me.lvwRoster.Sorting = SortOrder.Descending
                Else
                    Me.lvwRoster.Sorting = SortOrder.Ascending
                End If
            End If
        End If

        ' Sort runs with whatever sorter is currently set. The comparer for the new column and
        ' order is installed only after this call.
        Me.lvwRoster.Sort()
        Me.lvwRoster.ListViewItemSorter = New ListViewItemComparer(column, Me.lvwRoster.Sorting)
    End Sub

#End Region
    ''' <summary>
    ''' Opens the selected contact's vCard as a child form filling the chat panel. It is built from
    ''' the row's JID and shares the current connection.
    ''' </summary>
    Private Sub ctxMnuRosterVcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxMnuRosterVcard.Click
        Dim itm As ListViewItem = Me.GetSelectedListViewItem()

        If itm IsNot Nothing Then
            Dim frmVcard As frmVcard = New frmVcard(New Jid(itm.Tag.ToString()), XmppCon)
            frmVcard.TopLevel = False
            Me.agpChat.Controls.Add(frmVcard)
            frmVcard.Dock = DockStyle.Fill
            frmVcard.Show()
        End If
    End Sub

    ''' <summary>
    ''' A chat is only opened when Util.Forms has no entry keyed by the row's JID string.
    ''' </summary>
    Private Sub ctxMnuRosterChat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMnuRosterChat.Click
        Dim itm As ListViewItem = Me.GetSelectedListViewItem()

        If (itm IsNot Nothing) Then
            If Not Util.Forms.ContainsKey(itm.Tag) Then
                Me.Chat(itm, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only sends the removal request. The row disappears when the server's roster push with
    ''' subscription remove reaches XmppCon_OnRosterItem.
    ''' </summary>
    Private Sub ctxMnuRosterDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxMnuRosterDelete.Click

        Dim itm As ListViewItem = Me.GetSelectedListViewItem()

        If itm IsNot Nothing Then
            XmppCon.RosterManager.RemoveRosterItem(New Jid(CStr(itm.Tag)))
        End If
    End Sub

#Region "XMPP Events"

    Private Sub XmppCon_OnError(ByVal sender As Object, ByVal ex As Exception) Handles XmppCon.OnError

    End Sub

    ''' <summary>
    ''' Shows the error message and restores the panels that Connect or auto sign-in hid, so the
    ''' user can try again.
    ''' </summary>
    Private Sub XmppCon_OnAuthError(ByVal sender As Object, ByVal ex As agsXMPP.Xml.Dom.Element) Handles XmppCon.OnAuthError
        If Me.InvokeRequired Then
            Me.BeginInvoke(New XmppElementHandler(AddressOf XmppCon_OnAuthError), New Object() {sender, ex})

        Else

            MsgBox("Authentication error: wrong password or non-existing username!" & vbCrLf & "Try again!", MsgBoxStyle.OkOnly, "Facebook Chat @Desktop")

            agpLoading.SendToBack()

            agpListview.Visible = True
            agpChat.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Logs each outgoing stanza. The selection is moved to the end before setting SelectionColor
    ''' so that the color applies to the text appended next: a blue "SEND: " prefix and then black
    ''' XML. Each AppendText raises TextChanged, which scrolls the log.
    ''' </summary>
    Private Sub XmppCon_OnWriteXml(ByVal sender As Object, ByVal xml As String) Handles XmppCon.OnWriteXml
        If Me.InvokeRequired Then
            Me.BeginInvoke(New XmlHandler(AddressOf XmppCon_OnWriteXml), New Object() {sender, xml})
        Else
            Me.rtfDebug.SelectionStart = rtfDebug.Text.Length
            Me.rtfDebug.SelectionLength = 0
            Me.rtfDebug.SelectionColor = Color.Blue
            Me.rtfDebug.AppendText("SEND: ")
            Me.rtfDebug.SelectionColor = Color.Black
            rtfDebug.AppendText(xml)
            Me.rtfDebug.AppendText(vbNewLine)
        End If

    End Sub

    ''' <summary>
    ''' Same as the outgoing log, but incoming stanzas get a red "RECV: " prefix.
    ''' </summary>
    Private Sub XmppCon_OnReadXml(ByVal sender As Object, ByVal xml As String) Handles XmppCon.OnReadXml
        If Me.InvokeRequired Then
            Me.BeginInvoke(New XmlHandler(AddressOf XmppCon_OnReadXml), New Object() {sender, xml})
        Else
            Me.rtfDebug.SelectionStart = rtfDebug.Text.Length
            Me.rtfDebug.SelectionLength = 0
            Me.rtfDebug.SelectionColor = Color.Red
            Me.rtfDebug.AppendText("RECV: ")
            Me.rtfDebug.SelectionColor = Color.Black
            rtfDebug.AppendText(xml)
            Me.rtfDebug.AppendText(vbNewLine)
        End If

    End Sub

    ''' <summary>
    ''' BeginUpdate suspends repainting of the list while the roster items arrive. It must be paired
    ''' with the EndUpdate in XmppCon_OnRosterEnd.
    ''' </summary>
    Private Sub XmppCon_OnRosterStart(ByVal sender As Object) Handles XmppCon.OnRosterStart
        If Me.InvokeRequired Then
            Me.BeginInvoke(New ObjectHandler(AddressOf XmppCon_OnRosterStart), New Object() {sender})
        Else
            ' Disable painting of the roster. Will be enabled again on the OnRosterEnd
            ' event
            Me.lvwRoster.BeginUpdate()
        End If
    End Sub

    Private Sub XmppCon_OnRosterEnd(ByVal sender As Object) Handles XmppCon.OnRosterEnd
        If Me.InvokeRequired Then
            Me.BeginInvoke(New ObjectHandler(AddressOf XmppCon_OnRosterEnd), New Object() {sender})
        Else
            ' This enables the listview, and paints all new items.
            Me.lvwRoster.EndUpdate()

            ' "online" is a listed entry, so setting Text selects it. That raises
            ' cboStatus_SelectedValueChanged, which sends the first presence now that the
            ' connection is authenticated.
            Me.cboStatus.Text = "online"

        End If
    End Sub


    ''' <summary>
    ''' Adds or updates a row for each roster push, and removes the row when the subscription is
    ''' remove. New and updated rows show the contact's name, or the JID string when no name is set.
    ''' They go to the offline group until a presence arrives.
    ''' </summary>
    Private Sub XmppCon_OnRosterItem(ByVal sender As Object, ByVal item As agsXMPP.protocol.iq.roster.RosterItem) Handles XmppCon.OnRosterItem
        If Me.InvokeRequired Then
            Me.BeginInvoke(New agsXMPP.XmppClientConnection.RosterHandler(AddressOf XmppCon_OnRosterItem), New Object() {sender, item})
        Else
            If item.Subscription <> agsXMPP.protocol.iq.roster.SubscriptionType.remove Then
                Dim rosterItem As ListViewItem = Me.FindRosterListViewItem(item.Jid)

                ' Add new RosterItem
                If rosterItem Is Nothing Then
                    rosterItem = New ListViewItem()
                    ' IIf evaluates both of its branches, so Jid.ToString() is called even when
                    ' Name is used.
                    rosterItem.Text = IIf(item.Name IsNot Nothing, item.Name, item.Jid.ToString())
                    rosterItem.ImageIndex = 0

                    ' The JID string stored here is what FindRosterListViewItem compares and what
                    ' the chat and vCard forms are built from.
                    rosterItem.Tag = item.Jid.ToString()
                    ' XmppCon_OnPresence writes SubItems(1) for the status and SubItems(2) for the
                    ' resource, so every row needs these two placeholders before any presence
                    ' arrives.
                    rosterItem.SubItems.AddRange(New String() {"", ""})
                    Me.lvwRoster.Items.Add(rosterItem)

                    ' Always put the item into Offline group.
                    ' We will update it later when the status for this item arrives.
                    rosterItem.Group = lvwRoster.Groups(1)
                Else
                    ' Update existing RosterItem

                    ' Always put the item into Offline group.
                    ' We will update it later when the status for this item arrives.
                    rosterItem.Group = lvwRoster.Groups(1)

                    'Update the Text to the new Nickname
                    rosterItem.Text = IIf(item.Name IsNot Nothing, item.Name, item.Jid.ToString())

                End If
            Else
                Dim removedItem As ListViewItem = Me.FindRosterListViewItem(item.Jid)

                If removedItem IsNot Nothing Then
                    removedItem.Remove()
                End If
            End If
        End If
    End Sub

    Private Sub XmppCon_OnAgentStart(ByVal sender As Object) Handles XmppCon.OnAgentStart
    End Sub

    Private Sub XmppCon_OnAgentEnd(ByVal sender As Object) Handles XmppCon.OnAgentEnd
    End Sub

    Private Sub XmppCon_OnAgentItem(ByVal sender As Object, ByVal agent As agsXMPP.protocol.iq.agent.Agent) Handles XmppCon.OnAgentItem

    End Sub

    ''' <summary>
    ''' After sign-in, requests the user's own vCard, which VcardResult handles. It then swaps the
    ''' menus and docks the roster to the left and the chat area to fill the rest, in front of the
    ''' loading panel.
    ''' </summary>
    Private Sub XmppCon_OnLogin(ByVal sender As Object) Handles XmppCon.OnLogin
        If Me.InvokeRequired Then
            Me.BeginInvoke(New ObjectHandler(AddressOf XmppCon_OnLogin), New Object() {sender})
        Else

            Dim getVcard As New agsXMPP.protocol.iq.vcard.VcardIq(IqType.get, New Jid(XmppCon.Username & "@" & XmppCon.Server))
            packetId = getVcard.Id

            XmppCon.IqGrabber.SendIq(getVcard, AddressOf VcardResult, Nothing)

            ConnectToolStripMenuItem.Enabled = False
            DisconnectToolStripMenuItem.Enabled = True

            agpChat.Visible = True
            agpListview.Visible = True

            agpListview.Dock = DockStyle.Left
            agpChat.Dock = DockStyle.Fill
            agpLoading.SendToBack()

        End If
    End Sub

    ''' <summary>
    ''' A subscribe request opens frmSubscribe for the sender. Subscribed, unsubscribe and
    ''' unsubscribed are not shown in the list. Any other presence updates the sender's row: for
    ''' example, available with show away gives icon 3 and the online group, while unavailable gives
    ''' 0 and the offline group. Senders with no row are ignored.
    ''' </summary>
    Private Sub XmppCon_OnPresence(ByVal sender As Object, ByVal pres As Presence) Handles XmppCon.OnPresence

        If Me.InvokeRequired Then
            Me.BeginInvoke(New OnPresenceDelegate(AddressOf XmppCon_OnPresence), New Object() {sender, pres})
        Else
            If pres.Type = PresenceType.subscribe Then

                Dim frmSubscribe As frmSubscribe = New frmSubscribe(XmppCon, pres.From)
                frmSubscribe.Show()
            ElseIf pres.Type <> PresenceType.subscribed AndAlso pres.Type <> PresenceType.unsubscribe AndAlso pres.Type <> PresenceType.unsubscribed Then

                Dim itm As ListViewItem = Me.FindRosterListViewItem(pres.From)

                If itm IsNot Nothing Then
                    Dim imgIndex As Integer = Me.GetRosterImageIndex(pres)
                    itm.ImageIndex = imgIndex
                    itm.SubItems(1).Text = pres.Status
                    itm.SubItems(2).Text = pres.From.Resource
                    If imgIndex > 0 Then
                        itm.Group = Me.lvwRoster.Groups(0)
                    Else
                        itm.Group = Me.lvwRoster.Groups(1)
                    End If
                End If

            End If
            ' Runs after every presence, including subscribe requests, with (0, False), which
            ' re-sorts the list without changing its order.
            SortListview(0, False)
        End If

    End Sub

    ''' <summary>
    ''' An incoming message from a roster contact opens a chat in the background if none exists yet,
    ''' checked first by the sender's bare JID and then by the row's Tag. Messages from senders not
    ''' in the roster open nothing here.
    ''' </summary>
    Private Sub XmppCon_OnMessage(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message) Handles XmppCon.OnMessage
        If Me.InvokeRequired Then
            Me.BeginInvoke(New OnMessageDelegate(AddressOf XmppCon_OnMessage), New Object() {sender, msg})
        Else
            If Not Util.Forms.ContainsKey(msg.From.Bare) Then

                Dim itm As ListViewItem = Me.FindRosterListViewItem(msg.From)

                If (itm IsNot Nothing) Then
                    If (Not Util.Forms.ContainsKey(itm.Tag)) Then
                        Me.Chat(itm, False)
                    End If

                End If
            End If
        End If

    End Sub

    Private Sub XmppCon_OnIq(ByVal sender As Object, ByVal iq As agsXMPP.protocol.client.IQ) Handles XmppCon.OnIq
        If Me.InvokeRequired Then
            Me.BeginInvoke(New IqHandler(AddressOf XmppCon_OnIq), New Object() {sender, iq})
        Else
            Dim e As agsXMPP.Xml.Dom.Element = iq.Query
            If e IsNot Nothing Then
                ' The exact type comparison means only a query parsed as the Version element is
                ' answered; every other IQ is ignored.
                If e.GetType() Is GetType(agsXMPP.protocol.iq.version.Version) Then
                    Dim v As agsXMPP.protocol.iq.version.Version = CType(e, agsXMPP.protocol.iq.version.Version)
                    If iq.Type = IqType.get Then
                        ' SwitchDirection swaps From and To, and the same IQ with its Id is sent
                        ' back as the result. This lets the requester match the reply to its
                        ' query.
                        iq.SwitchDirection()
                        iq.Type = IqType.result
                        v.Name = "MiniClient"
                        v.Ver = "0.5"
                        v.Os = Environment.OSVersion.ToString()
                        XmppCon.Send(iq)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the menus and status box and empties the roster. Embedded chat forms are not removed
    ''' here.
    ''' </summary>
    Private Sub XmppCon_OnClose(ByVal sender As Object) Handles XmppCon.OnClose
        If Me.InvokeRequired Then
            Me.BeginInvoke(New agsXMPP.ObjectHandler(AddressOf XmppCon_OnClose), New Object() {sender})
        Else
            Me.ConnectToolStripMenuItem.Enabled = True
            Me.DisconnectToolStripMenuItem.Enabled = False
            ' The index is cleared first so that no entry stays selected when the unlisted
            ' "offline" text is shown.
            Me.cboStatus.SelectedIndex = -1
            Me.cboStatus.Text = "offline"

            Me.InitRosterListView()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Starts flashing the caption and taskbar button of this form and sets FlashBool so that the
    ''' next activation stops it. Reading Me.Handle creates the window handle if it does not exist
    ''' yet.
    ''' </summary>
    Public Sub FlashNow()

        'Flash Bool
        FlashBool = True

        'Flash Form

        Dim f As FLASHWINFO = New FLASHWINFO()

        ' We want to flash the systray item

        f.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(f)
        f.hwnd = Me.Handle  'pass in the handle to this form
        f.dwFlags = FLASHW_ALL  'specify that you want to flash both the caption of the form and the task bar.
        f.dwTimeout = 1000  'the length of time in milliseconds between flash
        FlashWindowEx(f)  'send the message to Windows


    End Sub

    ''' <summary>
    ''' Stops flashing by sending FLASHW_STOP for the same handle. cbSize still has to be filled,
    ''' because the API checks the size of the structure it receives.
    ''' </summary>
    Public Sub FlashStop()

        'Flash Bool
        FlashBool = False

        Dim f As FLASHWINFO = New FLASHWINFO()

        f.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(f)
        f.hwnd = Me.Handle  'pass in the handle to this form
        f.dwFlags = FLASHW_STOP  'specify that you want to stop flashing the caption.
        f.dwTimeout = 1000  'the length of time in milliseconds between flash
        FlashWindowEx(f)  'send the message to Windows


    End Sub
End Class
