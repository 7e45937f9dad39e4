' Stand-in for the agsXMPP library (no registry serves it): the client connection, speaking XMPP
' over TCP (SASL PLAIN without TLS, resource binding, session, roster) and raising an event for
' each stanza that arrives. See the README.
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports agsXMPP.protocol.client
Imports agsXMPP.protocol.iq.roster

Namespace agsXMPP

    Public Class XmppClientConnection

        Public Delegate Sub RosterHandler(ByVal sender As Object, ByVal item As RosterItem)

        Public Event OnLogin As ObjectHandler
        Public Event OnClose As ObjectHandler
        Public Event OnError As ErrorHandler
        Public Event OnAuthError As XmppElementHandler
        Public Event OnReadXml As XmlHandler
        Public Event OnWriteXml As XmlHandler
        Public Event OnRosterStart As ObjectHandler
        Public Event OnRosterItem As RosterHandler
        Public Event OnRosterEnd As ObjectHandler
        ''' <summary>
        ''' This stub declares the agent events but never raises them, while agsXMPP raises them
        ''' when it requests the server's agents after login.
        ''' </summary>
        Public Event OnAgentStart As ObjectHandler
        Public Event OnAgentItem(ByVal sender As Object, ByVal agent As protocol.iq.agent.Agent)
        Public Event OnAgentEnd As ObjectHandler
        Public Event OnPresence(ByVal sender As Object, ByVal pres As Presence)
        Public Event OnMessage(ByVal sender As Object, ByVal msg As Message)
        Public Event OnIq As IqHandler

        Public Property Server As String
        Public Property Port As Integer = 5222
        Public Property Username As String
        Public Property Password As String
        Public Property Resource As String
        Public Property Priority As Integer
        Public Property Show As ShowType = ShowType.NONE
        ''' <summary>
        ''' This stub never reads UseSSL, so the connection is always plain TCP; in agsXMPP this
        ''' setting makes the client connect over SSL.
        ''' </summary>
        Public Property UseSSL As Boolean
        ''' <summary>
        ''' This stub never reads RegisterAccount, so no account is created; in agsXMPP this setting
        ''' makes the client register a new account before it logs in.
        ''' </summary>
        Public Property RegisterAccount As Boolean
        Public ReadOnly Property Authenticated As Boolean
        Public ReadOnly Property MessageGrabber As New MessageGrabber()
        Public ReadOnly Property IqGrabber As IqGrabber
        Public ReadOnly Property RosterManager As RosterManager

        Private Const StreamHeader As String = "<?xml version='1.0'?><stream:stream to='{0}' xmlns='jabber:client' xmlns:stream='http://etherx.jabber.org/streams' version='1.0'>"
        Private context As SynchronizationContext
        Private client As TcpClient
        Private reader As StanzaReader
        Private ReadOnly writeLock As New Object()
        Private closed As Boolean

        Public Sub New()
            IqGrabber = New IqGrabber(Me)
            RosterManager = New RosterManager(Me)
        End Sub

        ''' <summary>
        ''' Connects on a thread of its own and returns at once. XMPP_CONNECT_SERVER, when set,
        ''' names the host to connect to in place of Server.
        ''' </summary>
        Public Sub Open()
            context = SynchronizationContext.Current
            closed = False
            Dim worker As New Thread(AddressOf Run)
            worker.IsBackground = True
            worker.Start()
        End Sub

        Public Sub Close()
            Try
                Write("</stream:stream>")
            Catch ex As Exception
            End Try
            Shutdown()
        End Sub

        Public Sub Send(ByVal e As Xml.Dom.Element)
            Write(e.ToString())
        End Sub

        Public Sub SendMyPresence()
            Dim pres As New Presence()
            pres.Show = Show
            pres.Priority = Priority
            Send(pres)
        End Sub

        Private Sub Run()
            Try
                client = New TcpClient(If(Environment.GetEnvironmentVariable("XMPP_CONNECT_SERVER"), Server), Port)
                reader = New StanzaReader(client.GetStream())
                OpenStream()
                Dim plain As String = Convert.ToBase64String(Encoding.UTF8.GetBytes(ChrW(0) & Username & ChrW(0) & Password))
                Write("<auth xmlns='urn:ietf:params:xml:ns:xmpp-sasl' mechanism='PLAIN'>" & plain & "</auth>")
                Dim answer As XElement = NextElement()
                If answer.Name.LocalName <> "success" Then
                    Raise(Sub() RaiseEvent OnAuthError(Me, Xml.Dom.Element.Wrap(Of Xml.Dom.Element)(answer)))
                    Close()
                    Return
                End If
                OpenStream()
                Dim bind As XName = XName.Get("bind", "urn:ietf:params:xml:ns:xmpp-bind")
                SetAndRead(New XElement(bind, New XElement(bind.Namespace + "resource", Resource)))
                SetAndRead(New XElement(XName.Get("session", "urn:ietf:params:xml:ns:xmpp-session")))
                _Authenticated = True
                Raise(Sub() RaiseEvent OnLogin(Me))
                IqGrabber.SendIq(New RosterIq(), AddressOf RosterResult, Nothing)
                Do
                    Dim stanza As XElement = NextElement()
                    If stanza Is Nothing Then Exit Do
                    Raise(Sub() Dispatch(stanza))
                Loop
            Catch ex As Exception
                If closed Then Return
                Raise(Sub() RaiseEvent OnError(Me, ex))
            End Try
            Shutdown()
        End Sub

        ''' <summary>Opens the XMPP stream (again after authentication) and reads its features.</summary>
        Private Sub OpenStream()
            Write(String.Format(StreamHeader, Server))
            NextElement()
        End Sub

        ''' <summary>Sends an IQ set that carries child and reads the server's answer.</summary>
        Private Sub SetAndRead(ByVal child As XElement)
            Dim iq As New IQ()
            iq.Type = IqType.set
            iq.Node.Add(child)
            Send(iq)
            NextElement()
        End Sub

        ''' <summary>Closes the socket and raises OnClose, once for each Open.</summary>
        Private Sub Shutdown()
            SyncLock writeLock
                If closed Then Return
                closed = True
                _Authenticated = False
                If client IsNot Nothing Then client.Close()
            End SyncLock
            Raise(Sub() RaiseEvent OnClose(Me))
        End Sub

        ''' <summary>Raises through the context of the thread that called Open, when it has one.</summary>
        Private Sub Raise(ByVal handlers As Action)
            ' This stub raises its events through the context captured in Open, so form handlers
            ' run on the UI thread, while agsXMPP raises them on its own socket threads.
            If context Is Nothing Then
                handlers()
            Else
                context.Post(Sub(state) handlers(), Nothing)
            End If
        End Sub

        Private Sub Write(ByVal xml As String)
            SyncLock writeLock
                Dim data As Byte() = Encoding.UTF8.GetBytes(xml)
                client.GetStream().Write(data, 0, data.Length)
            End SyncLock
            Raise(Sub() RaiseEvent OnWriteXml(Me, xml))
        End Sub

        ''' <summary>The next element below the stream root, or Nothing when the stream ends.</summary>
        Private Function NextElement() As XElement
            Do
                Dim xml As String = reader.ReadNext()
                If xml Is Nothing Then Return Nothing
                Raise(Sub() RaiseEvent OnReadXml(Me, xml))
                If Not xml.StartsWith("<stream:stream") Then
                    Return XElement.Parse("<stream:stream xmlns='jabber:client' xmlns:stream='http://etherx.jabber.org/streams'>" & xml & "</stream:stream>").Elements().First()
                End If
            Loop
        End Function

        ''' <summary>Raises every handler of one stanza, in one go.</summary>
        Private Sub Dispatch(ByVal stanza As XElement)
            Select Case stanza.Name.LocalName
                Case "presence"
                    RaiseEvent OnPresence(Me, Xml.Dom.Element.Wrap(Of Presence)(stanza))
                Case "message"
                    Dim msg As Message = Xml.Dom.Element.Wrap(Of Message)(stanza)
                    RaiseEvent OnMessage(Me, msg)
                    MessageGrabber.Handle(Me, msg)
                Case "iq"
                    Dim iq As IQ = Xml.Dom.Element.Wrap(Of IQ)(stanza)
                    If iq.Type = IqType.set AndAlso RosterQuery(iq) IsNot Nothing Then
                        RaiseRosterItems(iq)
                        Dim answer As New IQ()
                        answer.Id = iq.Id
                        answer.Type = IqType.result
                        Send(answer)
                    End If
                    IqGrabber.Handle(iq)
                    RaiseEvent OnIq(Me, iq)
            End Select
        End Sub

        Private Sub RosterResult(ByVal sender As Object, ByVal iq As IQ, ByVal data As Object)
            RaiseEvent OnRosterStart(Me)
            RaiseRosterItems(iq)
            RaiseEvent OnRosterEnd(Me)
        End Sub

        Private Sub RaiseRosterItems(ByVal iq As IQ)
            Dim query As XElement = RosterQuery(iq)
            If query Is Nothing Then Return
            For Each item As XElement In query.Elements(XName.Get("item", RosterIq.Namespace))
                RaiseEvent OnRosterItem(Me, Xml.Dom.Element.Wrap(Of RosterItem)(item))
            Next
        End Sub

        Friend Shared Function RosterQuery(ByVal iq As IQ) As XElement
            Return iq.Node.Element(XName.Get("query", RosterIq.Namespace))
        End Function
    End Class

    ''' <summary>Calls back for the messages of the contacts that it holds.</summary>
    Public Class MessageGrabber
        Private ReadOnly grabbers As New List(Of Tuple(Of Jid, IComparer, MessageCB, Object))

        Public Sub Add(ByVal jid As Jid, ByVal comparer As IComparer, ByVal cb As MessageCB, ByVal data As Object)
            SyncLock grabbers
                grabbers.Add(Tuple.Create(jid, comparer, cb, data))
            End SyncLock
        End Sub

        Public Sub Remove(ByVal jid As Jid)
            SyncLock grabbers
                grabbers.RemoveAll(Function(g) g.Item2.Compare(g.Item1, jid) = 0)
            End SyncLock
        End Sub

        Friend Sub Handle(ByVal sender As Object, ByVal msg As Message)
            If msg.From Is Nothing Then Return
            Dim matching As List(Of Tuple(Of Jid, IComparer, MessageCB, Object))
            SyncLock grabbers
                matching = grabbers.FindAll(Function(g) g.Item2.Compare(g.Item1, msg.From) = 0)
            End SyncLock
            For Each g In matching
                g.Item3.Invoke(sender, msg, g.Item4)
            Next
        End Sub
    End Class

    ''' <summary>Sends IQs and calls back with the answer that carries the same id.</summary>
    Public Class IqGrabber
        Private ReadOnly connection As XmppClientConnection
        Private ReadOnly pending As New Dictionary(Of String, Tuple(Of IqCB, Object))

        Friend Sub New(ByVal connection As XmppClientConnection)
            Me.connection = connection
        End Sub

        Public Sub SendIq(ByVal iq As IQ, ByVal cb As IqCB, ByVal data As Object)
            SyncLock pending
                pending(iq.Id) = Tuple.Create(cb, data)
            End SyncLock
            connection.Send(iq)
        End Sub

        Friend Sub Handle(ByVal iq As IQ)
            If iq.Type <> IqType.result AndAlso iq.Type <> IqType.error OrElse iq.Id Is Nothing Then Return
            Dim waiting As Tuple(Of IqCB, Object) = Nothing
            SyncLock pending
                If Not pending.TryGetValue(iq.Id, waiting) Then Return
                pending.Remove(iq.Id)
            End SyncLock
            waiting.Item1.Invoke(connection, iq, waiting.Item2)
        End Sub
    End Class

    Public Class RosterManager
        Private ReadOnly connection As XmppClientConnection

        Friend Sub New(ByVal connection As XmppClientConnection)
            Me.connection = connection
        End Sub

        ''' <summary>Asks the server to remove the contact; its roster push confirms it.</summary>
        Public Sub RemoveRosterItem(ByVal jid As Jid)
            Dim iq As New RosterIq()
            iq.Type = IqType.set
            XmppClientConnection.RosterQuery(iq).Add(New XElement(XName.Get("item", RosterIq.Namespace), New XAttribute("jid", jid.Bare), New XAttribute("subscription", "remove")))
            connection.Send(iq)
        End Sub
    End Class

    ''' <summary>
    ''' Cuts the incoming stream into the stream headers and the complete elements below the
    ''' stream root, as text, by following the tags' nesting.
    ''' </summary>
    Friend Class StanzaReader
        Private ReadOnly input As IO.Stream
        Private ReadOnly decoder As Decoder = Encoding.UTF8.GetDecoder()
        Private ReadOnly text As New StringBuilder()
        Private scanned As Integer
        Private depth As Integer
        Private start As Integer

        Public Sub New(ByVal input As IO.Stream)
            Me.input = input
        End Sub

        ''' <summary>The next stream header or element, or Nothing when the stream ends.</summary>
        Public Function ReadNext() As String
            Dim buffer(4095) As Byte
            Do
                Dim found As String = Scan()
                If found IsNot Nothing Then Return If(found.Length = 0, Nothing, found)
                Dim count As Integer = input.Read(buffer, 0, buffer.Length)
                If count = 0 Then Return Nothing
                Dim chars(decoder.GetCharCount(buffer, 0, count) - 1) As Char
                decoder.GetChars(buffer, 0, count, chars, 0)
                text.Append(chars)
            Loop
        End Function

        ''' <summary>What the text read so far completes: a piece, "" for the stream's end, or Nothing.</summary>
        Private Function Scan() As String
            Do
                Dim open As Integer = IndexOf("<"c, scanned)
                If open < 0 Then Return Nothing
                Dim close As Integer = TagEnd(open)
                If close < 0 Then Return Nothing
                Dim tag As String = text.ToString(open, close - open + 1)
                scanned = close + 1
                If tag.StartsWith("<?") OrElse tag.StartsWith("<!") Then Continue Do
                If tag.StartsWith("<stream:stream") Then
                    depth = 1
                    Return Take(open)
                End If
                If depth = 1 Then start = open
                If tag.StartsWith("</") Then
                    depth -= 1
                    If depth = 0 Then Return ""
                ElseIf Not tag.EndsWith("/>") Then
                    depth += 1
                End If
                If depth = 1 Then Return Take(start)
            Loop
        End Function

        Private Function Take(ByVal from As Integer) As String
            Dim piece As String = text.ToString(from, scanned - from)
            text.Remove(0, scanned)
            scanned = 0
            Return piece
        End Function

        Private Function IndexOf(ByVal c As Char, ByVal from As Integer) As Integer
            For i As Integer = from To text.Length - 1
                If text(i) = c Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Where the tag that starts at open ends, outside quoted values; -1 if not read yet.</summary>
        Private Function TagEnd(ByVal open As Integer) As Integer
            Dim quote As Char = Nothing
            For i As Integer = open To text.Length - 1
                Dim c As Char = text(i)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c OrElse c = """"c Then
                    quote = c
                ElseIf c = ">"c Then
                    Return i
                End If
            Next
            Return -1
        End Function
    End Class

End Namespace
