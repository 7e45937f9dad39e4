Imports agsXMPP

Public Class frmVcard

    ''' <summary>
    ''' Asks the server for the contact's vCard; VcardResult shows it when the answer comes.
    ''' </summary>
    Public Sub New(ByVal jid As Jid, ByVal con As XmppClientConnection)
        InitializeComponent()
        Me.lblVcard.Text = jid.Bare

        ' The answer arrives later on the connection's thread, and IqGrabber matches it to this
        ' request by its id before it calls VcardResult.
        Dim iq As New agsXMPP.protocol.iq.vcard.VcardIq(agsXMPP.protocol.client.IqType.get, jid)
        con.IqGrabber.SendIq(iq, AddressOf VcardResult, Nothing)
    End Sub

    Private Sub VcardResult(ByVal sender As Object, ByVal iq As agsXMPP.protocol.client.IQ, ByVal data As Object)
        ' The callback can come from a thread other than the form's, so it calls itself again
        ' through BeginInvoke and only changes the controls on the UI thread.
        If InvokeRequired Then
            BeginInvoke(New IqCB(AddressOf VcardResult), New Object() {sender, iq, data})
            Return
        End If

        ' Error replies leave the profile blank.
        Dim vcard As agsXMPP.protocol.iq.vcard.Vcard = iq.Vcard
        If iq.Type = agsXMPP.protocol.client.IqType.result AndAlso vcard IsNot Nothing Then
            Me.lblFullname.Text = vcard.Fullname
            Me.lblNickname.Text = vcard.Nickname
            ' If the vCard has no photo, the picture box keeps whatever it showed before.
            If vcard.Photo IsNot Nothing Then
                Me.picPhoto.Image = vcard.Photo.Image
            End If
        End If
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        Close()
    End Sub

End Class
