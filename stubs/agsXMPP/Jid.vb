' Stand-in for the agsXMPP library (no registry serves it): the JID, the handler delegates and
' the JID comparer that the program's forms use. See the README.

Namespace agsXMPP

    Public Delegate Sub ObjectHandler(ByVal sender As Object)
    Public Delegate Sub ErrorHandler(ByVal sender As Object, ByVal ex As Exception)
    Public Delegate Sub XmlHandler(ByVal sender As Object, ByVal xml As String)
    Public Delegate Sub XmppElementHandler(ByVal sender As Object, ByVal e As Xml.Dom.Element)
    Public Delegate Sub IqHandler(ByVal sender As Object, ByVal iq As protocol.client.IQ)
    Public Delegate Sub IqCB(ByVal sender As Object, ByVal iq As protocol.client.IQ, ByVal data As Object)
    Public Delegate Sub MessageCB(ByVal sender As Object, ByVal msg As protocol.client.Message, ByVal data As Object)

    ''' <summary>
    ''' An XMPP address, user@server/resource, where the user and the resource may be missing.
    ''' </summary>
    Public Class Jid
        Public ReadOnly Property User As String
        Public ReadOnly Property Server As String
        Public ReadOnly Property Resource As String

        Public Sub New(ByVal jid As String)
            Dim address As String = jid
            Dim slash As Integer = jid.IndexOf("/"c)
            If slash >= 0 Then
                Resource = jid.Substring(slash + 1)
                address = jid.Substring(0, slash)
            End If
            Dim at As Integer = address.IndexOf("@"c)
            User = If(at >= 0, address.Substring(0, at), Nothing)
            Server = address.Substring(at + 1)
        End Sub

        Public ReadOnly Property Bare As String
            Get
                Return If(User Is Nothing, Server, User & "@" & Server)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return If(Resource Is Nothing, Bare, Bare & "/" & Resource)
        End Function
    End Class

End Namespace

Namespace agsXMPP.Collections

    ''' <summary>
    ''' Compares two JIDs by their bare part, case-insensitively; 0 means the same contact.
    ''' </summary>
    Public Class BareJidComparer
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return String.Compare(CType(x, Jid).Bare, CType(y, Jid).Bare, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Namespace
