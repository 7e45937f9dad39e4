' Stand-in for the agsXMPP library (no registry serves it): the XML elements and stanzas that the
' program's forms read and write. Each typed element is a view on one XElement, so what a form
' sets on it is what the connection sends. See the README.

Namespace agsXMPP.Xml.Dom

    Public Class Element
        Friend Node As XElement

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal ns As String)
            Node = New XElement(XName.Get(name, ns))
        End Sub

        ''' <summary>Gives the typed view T on a node, or Nothing for no node.</summary>
        Friend Shared Function Wrap(Of T As {Element, New})(ByVal node As XElement) As T
            If node Is Nothing Then Return Nothing
            Dim e As New T()
            e.Node = node
            Return e
        End Function

        Friend Function Child(ByVal name As String) As XElement
            Return Node.Element(Node.Name.Namespace + name)
        End Function

        Protected Function GetTag(ByVal name As String) As String
            Dim c As XElement = Child(name)
            Return If(c Is Nothing, Nothing, c.Value)
        End Function

        Protected Sub SetTag(ByVal name As String, ByVal value As String)
            Node.SetElementValue(Node.Name.Namespace + name, value)
        End Sub

        Protected Function GetAttribute(ByVal name As String) As String
            Dim a As XAttribute = Node.Attribute(name)
            Return If(a Is Nothing, Nothing, a.Value)
        End Function

        Protected Sub SetAttribute(ByVal name As String, ByVal value As Object)
            Node.SetAttributeValue(name, If(value Is Nothing, Nothing, value.ToString()))
        End Sub

        ''' <summary>Reads an attribute or tag as a value of the enum T, or gives missing.</summary>
        Protected Shared Function Parse(Of T As Structure)(ByVal text As String, ByVal missing As T) As T
            Dim value As T = Nothing
            Return If(text IsNot Nothing AndAlso [Enum].TryParse(text, value), value, missing)
        End Function

        Public Overrides Function ToString() As String
            Return Node.ToString(SaveOptions.DisableFormatting)
        End Function
    End Class

End Namespace

Namespace agsXMPP.protocol.client

    Public Enum PresenceType
        available
        subscribe
        subscribed
        unsubscribe
        unsubscribed
        unavailable
        probe
        [error]
    End Enum

    Public Enum ShowType
        NONE
        away
        chat
        dnd
        xa
    End Enum

    Public Enum MessageType
        normal
        chat
        groupchat
        headline
        [error]
    End Enum

    Public Enum IqType
        [get]
        [set]
        result
        [error]
    End Enum

    ''' <summary>What messages, presences and IQs share: their addresses and id.</summary>
    Public Class Stanza
        Inherits Xml.Dom.Element

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name, "jabber:client")
        End Sub

        Public Property [To] As Jid
            Get
                Return ToJid(GetAttribute("to"))
            End Get
            Set(ByVal value As Jid)
                SetAttribute("to", value)
            End Set
        End Property

        Public Property From As Jid
            Get
                Return ToJid(GetAttribute("from"))
            End Get
            Set(ByVal value As Jid)
                SetAttribute("from", value)
            End Set
        End Property

        Public Property Id As String
            Get
                Return GetAttribute("id")
            End Get
            Set(ByVal value As String)
                SetAttribute("id", value)
            End Set
        End Property

        ''' <summary>Swaps the addresses, so that an answer goes back to the sender.</summary>
        Public Sub SwitchDirection()
            Dim receiver As String = GetAttribute("to")
            SetAttribute("to", GetAttribute("from"))
            SetAttribute("from", receiver)
        End Sub

        Private Shared Function ToJid(ByVal text As String) As Jid
            Return If(text Is Nothing, Nothing, New Jid(text))
        End Function
    End Class

    Public Class Presence
        Inherits Stanza

        Public Sub New()
            MyBase.New("presence")
        End Sub

        Public Property Type As PresenceType
            Get
                Return Parse(GetAttribute("type"), PresenceType.available)
            End Get
            Set(ByVal value As PresenceType)
                SetAttribute("type", If(value = PresenceType.available, Nothing, value.ToString()))
            End Set
        End Property

        Public Property Show As ShowType
            Get
                Return Parse(GetTag("show"), ShowType.NONE)
            End Get
            Set(ByVal value As ShowType)
                SetTag("show", If(value = ShowType.NONE, Nothing, value.ToString()))
            End Set
        End Property

        ''' <summary>
        ''' In this stub Status can only be read, but agsXMPP's Presence also lets it be set.
        ''' </summary>
        Public ReadOnly Property Status As String
            Get
                Return GetTag("status")
            End Get
        End Property

        ''' <summary>
        ''' In this stub Priority can only be written, but agsXMPP's Presence also reads it back
        ''' from the priority tag.
        ''' </summary>
        Public WriteOnly Property Priority As Integer
            Set(ByVal value As Integer)
                SetTag("priority", value.ToString())
            End Set
        End Property
    End Class

    Public Class Message
        Inherits Stanza

        Public Sub New()
            MyBase.New("message")
        End Sub

        Public Property Type As MessageType
            Get
                Return Parse(GetAttribute("type"), MessageType.normal)
            End Get
            Set(ByVal value As MessageType)
                SetAttribute("type", value.ToString())
            End Set
        End Property

        Public Property Body As String
            Get
                Return GetTag("body")
            End Get
            Set(ByVal value As String)
                SetTag("body", value)
            End Set
        End Property

        ''' <summary>The chat-state notice that the message carries, if any.</summary>
        Public ReadOnly Property Chatstate As extensions.chatstates.Chatstate
            Get
                Dim notice As XElement = Node.Elements().FirstOrDefault(Function(c) c.Name.NamespaceName = extensions.chatstates.Namespace)
                Return Parse(If(notice Is Nothing, Nothing, notice.Name.LocalName), extensions.chatstates.Chatstate.None)
            End Get
        End Property
    End Class

    Public Class IQ
        Inherits Stanza

        Private Shared lastId As Integer

        Public Sub New()
            MyBase.New("iq")
            Id = "iq" & Threading.Interlocked.Increment(lastId)
            Type = IqType.get
        End Sub

        Public Property Type As IqType
            Get
                Return Parse(GetAttribute("type"), IqType.get)
            End Get
            Set(ByVal value As IqType)
                SetAttribute("type", value.ToString())
            End Set
        End Property

        ''' <summary>The query child, typed by its namespace where this library knows it.</summary>
        Public ReadOnly Property Query As Xml.Dom.Element
            Get
                Dim q As XElement = Node.Elements().FirstOrDefault(Function(c) c.Name.LocalName = "query")
                ' Only a jabber:iq:version query gets a typed view here, and any other query,
                ' roster included, comes back as a plain Element; agsXMPP's element factory gives
                ' typed classes for many more namespaces.
                If q IsNot Nothing AndAlso q.Name.NamespaceName = protocol.iq.version.Version.Namespace Then
                    Return Wrap(Of protocol.iq.version.Version)(q)
                End If
                Return Wrap(Of Xml.Dom.Element)(q)
            End Get
        End Property

        Public ReadOnly Property Vcard As protocol.iq.vcard.Vcard
            Get
                Return Wrap(Of protocol.iq.vcard.Vcard)(Node.Element(XName.Get("vCard", protocol.iq.vcard.Vcard.Namespace)))
            End Get
        End Property
    End Class

End Namespace

Namespace agsXMPP.protocol.extensions.chatstates

    Public Enum Chatstate
        None
        active
        composing
        paused
        inactive
        gone
    End Enum

    Module ChatstateNamespace
        Public Const [Namespace] As String = "http://jabber.org/protocol/chatstates"
    End Module

End Namespace

Namespace agsXMPP.protocol.iq.roster

    Public Enum SubscriptionType
        none
        [to]
        from
        both
        remove
    End Enum

    Public Class RosterIq
        Inherits client.IQ

        Public Const [Namespace] As String = "jabber:iq:roster"

        Public Sub New()
            Node.Add(New XElement(XName.Get("query", [Namespace])))
        End Sub
    End Class

    Public Class RosterItem
        Inherits Xml.Dom.Element

        Public ReadOnly Property Jid As Jid
            Get
                Return New Jid(GetAttribute("jid"))
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return GetAttribute("name")
            End Get
        End Property

        Public ReadOnly Property Subscription As SubscriptionType
            Get
                Return Parse(GetAttribute("subscription"), SubscriptionType.none)
            End Get
        End Property
    End Class

End Namespace

Namespace agsXMPP.protocol.iq.vcard

    Public Class VcardIq
        Inherits client.IQ

        Public Sub New(ByVal type As client.IqType, ByVal jid As Jid)
            Me.Type = type
            Me.To = jid
            Node.Add(New XElement(XName.Get("vCard", Vcard.Namespace)))
        End Sub
    End Class

    Public Class Vcard
        Inherits Xml.Dom.Element

        Public Const [Namespace] As String = "vcard-temp"

        Public ReadOnly Property Fullname As String
            Get
                Return GetTag("FN")
            End Get
        End Property

        Public ReadOnly Property Nickname As String
            Get
                Return GetTag("NICKNAME")
            End Get
        End Property

        Public ReadOnly Property Photo As Photo
            Get
                Return Wrap(Of Photo)(Child("PHOTO"))
            End Get
        End Property
    End Class

    Public Class Photo
        Inherits Xml.Dom.Element

        ''' <summary>The picture decoded from BINVAL, or Nothing when it holds none.</summary>
        Public ReadOnly Property Image As Image
            Get
                Dim data As String = GetTag("BINVAL")
                If String.IsNullOrEmpty(data) Then Return Nothing
                Return Global.System.Drawing.Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(data)))
            End Get
        End Property
    End Class

End Namespace

Namespace agsXMPP.protocol.iq.version

    Public Class Version
        Inherits Xml.Dom.Element

        Public Const [Namespace] As String = "jabber:iq:version"

        Public Property Name As String
            Get
                Return GetTag("name")
            End Get
            Set(ByVal value As String)
                SetTag("name", value)
            End Set
        End Property

        Public Property Ver As String
            Get
                Return GetTag("version")
            End Get
            Set(ByVal value As String)
                SetTag("version", value)
            End Set
        End Property

        Public Property Os As String
            Get
                Return GetTag("os")
            End Get
            Set(ByVal value As String)
                SetTag("os", value)
            End Set
        End Property
    End Class

End Namespace

Namespace agsXMPP.protocol.iq.agent

    ''' <summary>An agent entry; this stand-in never receives one.</summary>
    Public Class Agent
        Inherits Xml.Dom.Element
    End Class

End Namespace
