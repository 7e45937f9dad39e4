Imports agsXMPP

Public Class frmChat


    Private _connection As XmppClientConnection
    Private m_Jid As Jid
    Private _nickname As String

    ''' <summary>
    ''' The lowercased bare JID is the key in Util.Forms. Dispose removes that same key, so both
    ''' must be built the same way.
    ''' </summary>
    Public Sub New(ByVal jid As Jid, ByVal con As XmppClientConnection, ByVal nickname As String)
        m_Jid = jid
        _connection = con
        _nickname = nickname

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Set the Chat Window title 
        Me.Text = "Chat with " & nickname
        'Add Form to FormCollection
        Util.Forms.Add(m_Jid.Bare.ToLower, Me)
        'Assign the callbackMessage to the Message grabber, so we can receive messages that matches the Jid
        'in this chat window
        con.MessageGrabber.Add(jid, New agsXMPP.Collections.BareJidComparer, AddressOf MessageCallback, Nothing)

        'Now send a Vcard IQ to get the Photo...
        Dim iq As New agsXMPP.protocol.iq.vcard.VcardIq(agsXMPP.protocol.client.IqType.get, jid)
        packetId = iq.Id

        con.IqGrabber.SendIq(iq, AddressOf VcardResult, Nothing)
    End Sub

    Public Property Jid() As Jid
        Get
            Return m_Jid
        End Get
        Set(ByVal Value As Jid)
            ' Dispose unregisters by the current value, so it has to stay the JID that was
            ' registered in the constructor.
            m_Jid = Value
        End Set
    End Property

    Private Sub OutgoingMessage(ByVal msg As agsXMPP.protocol.client.Message)
        'This will view the message being sent
        Me.rtfChat.SelectionColor = Color.Blue
        Me.rtfChat.AppendText("Me: ")
        Me.rtfChat.SelectionColor = Color.Black
        Me.rtfChat.AppendText(msg.Body)
        Me.rtfChat.AppendText(vbCrLf)

    End Sub

    Public Sub IncomingMessage(ByVal msg As agsXMPP.protocol.client.Message)
        'This view the message thats is received
        Me.rtfChat.SelectionColor = Color.Red
        Me.rtfChat.AppendText(_nickname & ": ")
        Me.rtfChat.SelectionColor = Color.Black
        Me.rtfChat.AppendText(msg.Body)
        Me.rtfChat.AppendText(vbCrLf)

        Dim MsgNoticed As Boolean = False

        ' With nothing selected in the roster, there is no sound and no highlight.
        If frmMain.lvwRoster.SelectedItems.Count > 0 Then
            'If the main window has no focus, play a sound and flash the taskbar icon
            If frmMain.ContainsFocus Then

            ElseIf frmMain.FlashBool = False Then
                frmMain.Sound.Play()
                MsgNoticed = True
                frmMain.FlashNow()
            End If

            ' The contact's roster row is highlighted only when another contact is selected.
            ' MsgNoticed keeps the sound to one play per message.
            If frmMain.lvwRoster.SelectedItems.Item(0).Tag = Me.Tag Then

            Else
                If MsgNoticed = False Then
                    frmMain.Sound.Play()
                    MsgNoticed = True
                End If
                frmMain.FindRosterListViewItem(Me.Jid).ImageIndex = 2
                frmMain.FindRosterListViewItem(Me.Jid).BackColor = Color.FromArgb(59, 89, 152)
                frmMain.FindRosterListViewItem(Me.Jid).ForeColor = Color.White
            End If
        End If


    End Sub


    'Handle the send button
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        'Creates a message with the content in rtfSend
        Dim msg As New agsXMPP.protocol.client.Message()
        msg.Type = agsXMPP.protocol.client.MessageType.chat
        msg.To = m_Jid
        ' An empty send box still sends a message, with an empty body.
        msg.Body = Me.rtfSend.Text
        _connection.Send(msg)

        OutgoingMessage(msg)
        rtfSend.Text = ""
    End Sub

    Private Sub MessageCallback(ByVal sender As Object, ByVal msg As agsXMPP.protocol.client.Message, ByVal data As Object)
        ' Don't need to hava an body, e.g error messages
        If InvokeRequired Then
            ' This callback can arrive off the UI thread. BeginInvoke re-runs it on the form's
            ' thread, and the Return keeps the body from running twice.
            BeginInvoke(New MessageCB(AddressOf MessageCallback), New Object() {sender, msg, data})
            Return
        End If

        ' Messages without a body are chat-state notices. Only "composing" shows the typing label,
        ' and the next message with a body hides it again.
        If Not msg.Body Is Nothing Then
            IncomingMessage(msg)
            Me.lblStatus.Text = ""
            Me.lblStatus.Visible = False
        Else
            If msg.Chatstate = agsXMPP.protocol.extensions.chatstates.Chatstate.composing Then
                Me.lblStatus.Text = Me.lblChat.Text & " is typing you a message        "
                lblStatus.Visible = True
            End If
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Close()
    End Sub

    Private Sub rtfChat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfChat.TextChanged
        'This will always auto scroll to the bottom in the chat window
        rtfChat.SelectionStart = rtfChat.Text.Length
        rtfChat.SelectionLength = 0
        rtfChat.ScrollToCaret()
    End Sub

    Private packetId As String

    Private Sub VcardResult(ByVal sender As Object, ByVal iq As agsXMPP.protocol.client.IQ, ByVal data As Object)
        If InvokeRequired Then
            ' As with MessageCallback, the reply is re-run on the UI thread before any control is
            ' touched.
            BeginInvoke(New IqCB(AddressOf VcardResult), New Object() {sender, iq, data})
            Return
        End If

        ' Error replies, or replies without a photo, leave the picture blank.
        If (iq.Type = agsXMPP.protocol.client.IqType.result) Then


            Dim VC As agsXMPP.protocol.iq.vcard.Vcard = iq.Vcard
            If VC IsNot Nothing Then
                Dim P As agsXMPP.protocol.iq.vcard.Photo = VC.Photo
                If P IsNot Nothing Then
                    Me.picPhoto.BackgroundImage = VC.Photo.Image
                End If

            End If


        End If
    End Sub

End Class
