Public Class Util

    ''' <summary>
    ''' The open chat panes, keyed by the contact's lowercased bare JID; frmChat adds itself when
    ''' it is made and removes itself when it is disposed.
    ''' </summary>
    Public Shared Forms As New Dictionary(Of String, frmChat)

End Class
