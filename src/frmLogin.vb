Option Explicit On

Imports agsXMPP
Imports System.Security.Cryptography


''' <summary>
''' Login dialog that copies the typed username and password onto the XMPP connection passed in by
''' the caller, and saves or clears the remembered credentials and check box settings.
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    Private _connection As XmppClientConnection
    ''' <summary>
    ''' True when the username box held an @ at the previous text change, so the warning fires only
    ''' when an @ first appears.
    ''' </summary>
    Private _jidHadAt As Boolean

    Public Sub New(ByVal con As XmppClientConnection)
        MyBase.New()
        InitializeComponent()
        ' Starts as Cancel, so closing the form any way other than through Login reports Cancel to
        ' the caller.
        Me.DialogResult = DialogResult.Cancel
        _connection = con
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.Username IsNot Nothing Then
            Me.txtJid.Text = My.Settings.Username
        End If
        ' The remembered password is kept encrypted for this user; one saved in plain text by an
        ' earlier version can't be read back and is left to be typed again.
        If Not String.IsNullOrEmpty(My.Settings.Password) Then
            Try
                Me.txtPassword.Text = System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.Password), Nothing, DataProtectionScope.CurrentUser))
            Catch ex As Exception
            End Try
        End If
        ' Remember me?
        If My.Settings.RememberMe = True Then
            Me.chkRememberMe.CheckState = CheckState.Checked
        Else
            Me.chkRememberMe.CheckState = CheckState.Unchecked
        End If
        ' Sign in automatically?
        If My.Settings.SignInAutomatically = True Then
            Me.chkSignIn.CheckState = CheckState.Checked
        Else
            Me.chkSignIn.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Login()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Sub Login()
        Dim jid As New Jid(Me.txtJid.Text & "@chat.facebook.com")
        _connection.Server = jid.Server
        _connection.Username = jid.User
        _connection.Password = Me.txtPassword.Text
        _connection.Resource = "MiniClient"
        _connection.Priority = 10
        _connection.Port = 5222
        _connection.UseSSL = False
        _connection.RegisterAccount = False
        ' Set before the settings are saved, so the caller sees OK once Close runs.
        Me.DialogResult = DialogResult.OK
        ' Remember Me?
        If Me.chkRememberMe.CheckState = CheckState.Checked Then
            My.Settings.Username = Me.txtJid.Text
            ' Stored as Base64 of the UTF-8 bytes after DPAPI protection for the current user,
            ' which is the reverse of the decoding done in frmLogin_Load.
            My.Settings.Password = Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(Me.txtPassword.Text), Nothing, DataProtectionScope.CurrentUser))
        Else
            ' Unchecking Remember Me wipes any previously saved username and password.
            My.Settings.Username = Nothing
            My.Settings.Password = Nothing
        End If
        ' Remember me?
        If My.Settings.RememberMe <> Me.chkRememberMe.CheckState Then
            ' CBool maps Unchecked (0) to False and any nonzero check state to True.
            My.Settings.RememberMe = CBool(Me.chkRememberMe.CheckState)
        End If
        ' Sign in automatically?
        If My.Settings.SignInAutomatically <> Me.chkSignIn.CheckState Then
            My.Settings.SignInAutomatically = CBool(Me.chkSignIn.CheckState)
        End If
        ' Persists every change above, including cleared credentials, before the form closes.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Same text as the warning shown by txtJid_TextChanged, here offered on demand.
        MsgBox("Your Facebook username IS NOT your e-mail." & vbNewLine & _
               "If you don't know your username:" & vbNewLine & _
               "1.Open your Internet browser" & vbNewLine & _
               "2.Click the account menu at the top right of the page" & vbNewLine & _
               "3.Choose Account Settings")
    End Sub

    Private Sub txtJid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJid.TextChanged
        ' Warns once when an @ comes in, not again on each later keystroke.
        If Me.txtJid.Text.Contains("@") AndAlso Not _jidHadAt Then
            MsgBox("Your Facebook username IS NOT your e-mail." & vbNewLine & _
                   "If you don't know your username:" & vbNewLine & _
                   "1.Open your Internet browser" & vbNewLine & _
                   "2.Click the account menu at the top right of the page" & vbNewLine & _
                   "3.Choose Account Settings")
        End If
        ' Updated after the check, so removing the @ re-arms the warning for the next time one is
        ' typed.
        _jidHadAt = Me.txtJid.Text.Contains("@")
    End Sub
End Class
