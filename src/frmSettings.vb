''' <summary>
''' Settings dialog that fills three checkboxes from My.Settings on Load and writes them back in
''' Sacuvaj, which both Apply and OK call. Cancel closes without saving. Edits to any checkbox or
''' interval control enable Apply. When callingForm is set before showing, Load un-maximizes it and
''' FormClosed restores the captured state. Sacuvaj also pushes the always-on-top choice onto that
''' form.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' Counts edits since the last save. Sacuvaj resets it to zero, and it is not read anywhere in
    ''' this class.
    ''' </summary>
    Private _brojPromena As Integer = 0

    ''' <summary>
    ''' Calling form from which is this form called from! Form mora da bude non-Modal
    ''' </summary>
    ''' <remarks></remarks>
    Public callingForm As frmMain
    Private callingFormState As FormWindowState

    Private Sub Sacuvaj()
        'Always on Top
        If My.Settings.AlwaysOnTop Xor chkOnTop.CheckState Then
            ' The body re-reads the checkbox and, when a caller is set, mirrors the value onto its
            ' TopMost and its menu item's check mark, so both match without a restart.
            My.Settings.AlwaysOnTop = CBool(chkOnTop.CheckState)
            If Not callingForm Is Nothing Then
                callingForm.TopMost = My.Settings.AlwaysOnTop
                callingForm.AlwaysOnTopToolStripMenuItem.Checked = My.Settings.AlwaysOnTop
            End If
        End If

        'Start With Windows
        If My.Settings.StartWithWindows Xor chkStartWithWindows.CheckState Then
            My.Settings.StartWithWindows = CBool(chkStartWithWindows.CheckState)
        End If


        ' Starts False, so an Indeterminate checkbox state is stored as False.
        Dim boolState As Boolean
        If chkUseBuiltInProxy.CheckState = CheckState.Checked Then
            boolState = True
        ElseIf chkUseBuiltInProxy.CheckState = CheckState.Unchecked Then
            boolState = False
        End If
        ' The proxy choice is only announced as needing a restart, unlike always-on-top, which is
        ' applied live above.
        If Not My.Settings.UseBuiltInProxy = boolState Then
            My.Settings.UseBuiltInProxy = boolState
            MsgBox("Changes will take effect when you restart FaceBook @DeskTop!!")
        End If

        ' After persisting, the counter is cleared and Apply is disabled until the next edit
        ' handler runs.
        My.Settings.Save()
        _brojPromena = 0
        btnApply.Enabled = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Sacuvaj()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Sacuvaj()
    End Sub

    Private Sub frmSettings_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not callingForm Is Nothing Then
            ' Holds the state captured in Load. If the caller was not maximized, the field keeps
            ' its default, FormWindowState.Normal.
            callingForm.WindowState = callingFormState
        End If
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not callingForm Is Nothing Then
            ' Only a maximized caller is remembered and switched to Normal. Any other state is
            ' left as it is.
            If callingForm.WindowState = FormWindowState.Maximized Then
                callingFormState = callingForm.WindowState
                callingForm.WindowState = FormWindowState.Normal
            End If
        End If


        If My.Settings.AlwaysOnTop Then
            chkOnTop.CheckState = CheckState.Checked
        Else
            chkOnTop.CheckState = CheckState.Unchecked
        End If

        If My.Settings.StartWithWindows Then
            chkStartWithWindows.CheckState = CheckState.Checked
        Else
            chkStartWithWindows.CheckState = CheckState.Unchecked
        End If

        ToolTip1.SetToolTip(chkUseBuiltInProxy, "* Slower loading of Facebook." & vbNewLine & "* Some options are disabled (i.e chat).")
        If My.Settings.UseBuiltInProxy Then
            chkUseBuiltInProxy.CheckState = CheckState.Checked
        Else
            chkUseBuiltInProxy.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' A single handler for seven checkboxes. Load's assignments also raise it when they change a
    ''' box, which enables Apply before any user edit.
    ''' </summary>
    Private Sub chkOnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnTop.CheckedChanged, chkUseBuiltInProxy.CheckedChanged, chkNotifyMessage.CheckedChanged, chkNotifyShares.CheckedChanged, chkNotifyPokes.CheckedChanged, chkNotifyNotification.CheckedChanged, chkNotifyFriendRequests.CheckedChanged
        _brojPromena += 1
        btnApply.Enabled = True
    End Sub

    Private Sub chkStartWithWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartWithWindows.CheckedChanged
        _brojPromena += 1
        btnApply.Enabled = True
    End Sub

    Private Sub FacebookNotifierInterval_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacebookNotifierInterval.ValueChanged, WeatherNotifierInterval.ValueChanged
        _brojPromena += 1
        btnApply.Enabled = True
    End Sub

    Private Sub chkUseBuiltInProxy_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseBuiltInProxy.MouseHover
        ' Turning the tooltip off and on again re-arms it, so it shows on each hover.
        ToolTip1.Active = False
        ToolTip1.Active = True
    End Sub
End Class
