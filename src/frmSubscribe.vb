Imports agsXMPP
Imports agsXMPP.protocol.client

''' <summary>
''' Asks the user whether to accept a contact's subscription request, and sends the answer over the
''' connection it was given.
''' </summary>
Public Class frmSubscribe

    Private _connection As XmppClientConnection
    Private m_Jid As Jid

    Public Sub New(ByVal con As XmppClientConnection, ByVal jid As Jid)
        _connection = con
        m_Jid = jid

        InitializeComponent()
        ' Only the bare address is shown, so requests from different resources of one contact look
        ' the same.
        Me.lblFrom.Text = jid.Bare & " wants to add you as a friend."
    End Sub

    ''' <summary>
    ''' Answers the request with a subscribed or unsubscribed presence, then closes.
    ''' </summary>
    Private Sub Answer(ByVal type As PresenceType)
        Dim pres As New Presence()
        ' The answer goes to the bare JID and drops any resource the request came from.
        pres.To = New Jid(m_Jid.Bare)
        pres.Type = type
        _connection.Send(pres)
        Me.Close()
    End Sub

    Private Sub cmdAllow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllow.Click
        Answer(PresenceType.subscribed)
    End Sub

    Private Sub cmdRefuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefuse.Click
        Answer(PresenceType.unsubscribed)
    End Sub

End Class
