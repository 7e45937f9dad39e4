Imports System.Reflection
Imports System.Threading
Imports agsXMPP

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as its UI thread would: every test runs on one STA thread with a
''' Windows Forms synchronization context, as the program has one UI thread (Mono's context posts
''' to the thread that made the first one).
''' </summary>
Module Ui

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread

    Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(
                Sub()
                    SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                    For Each item As Action In work.GetConsumingEnumerable()
                        item()
                    Next
                End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(
                Sub()
                    ResetSettings()
                    Try
                        body()
                    Catch ex As Exception
                        failure = ex
                    Finally
                        CloseAll()
                        done.Set()
                    End Try
                End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Signs out and closes every window that the test left open.</summary>
    Private Sub CloseAll()
        For Each f As frmMain In mainForms
            If Not f.IsDisposed AndAlso Not f.ConnectToolStripMenuItem.Enabled Then f.DisconnectToolStripMenuItem.PerformClick()
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.IsDisposed Then f.Dispose()
        Next
        ' Mono leaves a tray icon disposed through its form's container to a finalizer that
        ' fails once the display is gone.
        For Each f As frmMain In mainForms
            GC.SuppressFinalize(f.trayNotifyIcon)
        Next
        Util.Forms.Clear()
    End Sub

    Sub ResetSettings()
        With Settings()
            .SignInAutomatically = False
            .AlwaysOnTop = False
            .RememberMe = False
            .StartWithWindows = False
            .UseBuiltInProxy = False
            .Username = ""
            .Password = ""
            .Save()
        End With
    End Sub

    ''' <summary>The default frmMain of this thread, the one that frmChat reaches.</summary>
    Function Main() As frmMain
        Dim form As frmMain = Global.Facebook_Chat_Desktop.My.MyProject.Forms.frmMain
        If Not mainForms.Contains(form) Then mainForms.Add(form)
        Return form
    End Function

    Private ReadOnly mainForms As New List(Of frmMain)

    ''' <summary>Processes window messages until the condition holds; False after the timeout.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(20)
        Loop While Date.Now < deadline
        Return False
    End Function

    Sub Pump(ByVal milliseconds As Integer)
        Dim deadline As Date = Date.Now.AddMilliseconds(milliseconds)
        WaitFor(Function() Date.Now > deadline)
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Sub Click(ByVal c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Calls the method that raises one of the object's events, as a user's action does.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
    End Sub

    Function Settings() As Global.Facebook_Chat_Desktop.My.MySettings
        Return Global.Facebook_Chat_Desktop.My.MySettings.Default
    End Function

    ''' <summary>Runs act on the first visible form that matches, once it opens (also inside a modal loop).</summary>
    Sub WhenOpen(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim timer As New Windows.Forms.Timer()
        timer.Interval = 50
        AddHandler timer.Tick,
            Sub()
                Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                If f Is Nothing Then Return
                timer.Stop()
                act(f)
            End Sub
        timer.Start()
    End Sub

    Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        WhenOpen(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T)))
    End Sub

    ''' <summary>Closes the next message box and gives its text to read.</summary>
    Sub WhenMessageBox(ByVal read As Action(Of String))
        WhenOpen(Function(f) f.GetType().Name = "MessageBoxForm",
                 Sub(f)
                     read(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                     f.Close()
                 End Sub)
    End Sub

    ''' <summary>Signs in through File > Connect and the login dialog; waits for the roster.</summary>
    Function SignIn(ByVal user As String, Optional ByVal rememberMe As Boolean = False, Optional ByVal automatically As Boolean = False) As frmMain
        Dim form As frmMain = Main()
        form.Show()
        WhenOpen(Of frmLogin)(
            Sub(login)
                login.txtJid.Text = user
                Find(Of TextBox)(login, "txtPassword").Text = user & "pass"
                login.chkRememberMe.Checked = rememberMe
                login.chkSignIn.Checked = automatically
                login.cmdLogin.PerformClick()
            End Sub)
        form.ConnectToolStripMenuItem.PerformClick()
        Assert.True(WaitFor(Function() form.txtStatus.Text = "Online"), "signed in as " & user)
        Return form
    End Function

    Function RosterItem(ByVal form As frmMain, ByVal user As String) As ListViewItem
        Return form.FindRosterListViewItem(New Jid(user & "@chat.facebook.com"))
    End Function

End Module

''' <summary>The other side: a contact signed in with the agsXMPP stand-in, recording what it gets.</summary>
Class Peer
    Implements IDisposable

    Public ReadOnly Connection As New XmppClientConnection()
    Public ReadOnly Received As New Concurrent.ConcurrentQueue(Of Xml.Dom.Element)

    Sub New(ByVal user As String)
        Connection.Server = "chat.facebook.com"
        Connection.Username = user
        Connection.Password = user & "pass"
        Connection.Resource = "Peer"
        AddHandler Connection.OnPresence, Sub(s, p) Received.Enqueue(p)
        AddHandler Connection.OnMessage, Sub(s, m) Received.Enqueue(m)
        AddHandler Connection.OnIq, Sub(s, iq) Received.Enqueue(iq)
        ' Opened off the UI thread, so that its events come on its own thread.
        Tasks.Task.Run(Sub() Connection.Open()).Wait()
        Assert.True(Ui.WaitFor(Function() Connection.Authenticated), user & " signed in")
        Connection.SendMyPresence()
    End Sub

    Function WaitFor(Of T As Xml.Dom.Element)(ByVal match As Func(Of T, Boolean)) As T
        Dim found As T = Nothing
        Ui.WaitFor(Function()
                       found = Received.OfType(Of T)().FirstOrDefault(match)
                       Return found IsNot Nothing
                   End Function)
        Return found
    End Function

    Sub Say(ByVal toUser As String, ByVal body As String)
        Send("<message type='chat' to='" & toUser & "@chat.facebook.com'><body>" & body & "</body></message>")
    End Sub

    Sub Send(ByVal xml As String)
        Connection.Send(New RawElement(xml))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Connection.Close()
    End Sub
End Class

''' <summary>XML written as it is, for what the stand-in has no member to build.</summary>
Class RawElement
    Inherits Xml.Dom.Element

    Private ReadOnly xml As String

    Sub New(ByVal xml As String)
        Me.xml = xml
    End Sub

    Public Overrides Function ToString() As String
        Return xml
    End Function
End Class
