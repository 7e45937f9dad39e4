Imports System.Threading

''' <summary>The program's start, its borderless window, tray menu, settings dialog and login help.</summary>
Public Class WindowTests

    <Fact>
    Sub StartsFromTheStartCommandToTheMainWindow()
        ' Launches the built executable through mono with its path quoted so spaces in the build
        ' directory survive, and without shell execution so the returned Process can be killed
        ' later.
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FacebookChatDesktop.exe")
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                Dim found As Boolean = False
                ' Polls up to 80 times with a 250 ms pause between tries, giving the window
                ' roughly 20 seconds to appear before the test fails.
                For i As Integer = 1 To 80
                    Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name ""Facebook Chat @DeskTop""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    ' xdotool prints one window id per match, so any non-blank output means a
                    ' window with that exact title exists.
                    found = search.StandardOutput.ReadToEnd().Trim() <> ""
                    ' Output is read to the end before waiting, so a full pipe cannot leave
                    ' xdotool blocked while the test waits for it to exit.
                    search.WaitForExit()
                    If found Then Exit For
                    Thread.Sleep(250)
                Next
                Assert.True(found, "main window shown")
                ' The program must still be running once its window is found.
                Assert.False(program.HasExited)
            Finally
                ' Kill sits in Finally so the launched program never outlives the test, even when
                ' an assertion throws.
                program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub WindowButtonsAndHeaderDrag()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   ' The same button toggles: the first click maximizes and the second returns the
                   ' window to Normal.
                   Ui.Click(form.pbMaximize)
                   Assert.True(Ui.WaitFor(Function() form.WindowState = FormWindowState.Maximized))
                   Ui.Click(form.pbMaximize)
                   Assert.True(Ui.WaitFor(Function() form.WindowState = FormWindowState.Normal))

                   ' With the cursor at (400,300) and the press at header offset (30,5), the drag
                   ' must place the form at 400-30=370, 300-5=295, keeping the grabbed point under
                   ' the cursor.
                   Cursor.Position = New Point(400, 300)
                   Ui.Raise(form.agpHeader, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 5, 0))
                   Ui.Raise(form.agpHeader, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 5, 0))
                   Assert.Equal(New Point(370, 295), form.Location)

                   ' Minimizing hides the form rather than leaving it on the taskbar, and the tray
                   ' item's text flips to "Restore".
                   Ui.Click(form.pbMinimize)
                   Assert.True(Ui.WaitFor(Function() Not form.Visible))
                   Assert.Equal("Restore", form.RestoreToolStripMenuItem.Text)
                   form.WindowState = FormWindowState.Normal
                   Ui.Click(form.pbClose)
                   Assert.True(form.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub TrayMenuAndDoubleClick()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   ' While the window is shown, this item hides it, and its text then reads
                   ' "Restore".
                   form.RestoreToolStripMenuItem.PerformClick()
                   Assert.False(form.Visible)
                   Assert.Equal("Restore", form.RestoreToolStripMenuItem.Text)
                   Ui.Raise(form.trayNotifyIcon, "OnDoubleClick", EventArgs.Empty)
                   Assert.True(form.Visible)

                   Ui.Click(form.pbMinimize)
                   Assert.True(Ui.WaitFor(Function() Not form.Visible))
                   ' After minimizing, the same item brings the form back in Normal state and its
                   ' text reverts to "Minimize".
                   form.RestoreToolStripMenuItem.PerformClick()
                   Assert.True(Ui.WaitFor(Function() form.Visible AndAlso form.WindowState = FormWindowState.Normal))
                   Assert.Equal("Minimize", form.RestoreToolStripMenuItem.Text)

                   form.AlwaysOnTopToolStripMenuItem.PerformClick()
                   Assert.True(form.TopMost)
                   ' Reload re-reads stored settings, so the assertion checks the persisted value
                   ' rather than the in-memory one.
                   Ui.Settings.Reload()
                   Assert.True(Ui.Settings.AlwaysOnTop)

                   form.AboutFacebookIntoDesktopToolStripMenuItem.PerformClick()
                   Assert.Single(Application.OpenForms.OfType(Of AboutBox)())

                   form.CloseToolStripMenuItem.PerformClick()
                   ' Closing from the tray must also close the About box, leaving no open forms.
                   Assert.True(Ui.WaitFor(Function() Application.OpenForms.Count = 0))
               End Sub)
    End Sub

    <Fact>
    Sub FileExitClosesTheProgram()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   form.ExitToolStripMenuItem.PerformClick()
                   Assert.True(form.IsDisposed)
                   ' The tray icon must be hidden on exit, or it would linger after the form is
                   ' gone.
                   Assert.False(form.trayNotifyIcon.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub SettingsLoadAndOkSavesForTheNextStart()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   Dim applyBefore, applyAfterChange As Boolean
                   ' The handler's captured values are asserted only after the Settings click
                   ' returns.
                   Ui.WhenOpen(Of frmSettings)(
                       Sub(s)
                           ' Apply starts disabled and becomes enabled only once a setting
                           ' changes.
                           applyBefore = s.btnApply.Enabled
                           s.chkOnTop.Checked = True
                           applyAfterChange = s.btnApply.Enabled
                           s.btnOK.PerformClick()
                       End Sub)
                   form.SettingsToolStripMenuItem.PerformClick()

                   Assert.False(applyBefore)
                   Assert.True(applyAfterChange)
                   Assert.True(form.TopMost)
                   Ui.Settings.Reload()
                   Assert.True(Ui.Settings.AlwaysOnTop)
               End Sub)
    End Sub

    <Fact>
    Sub SettingsApplyTellsOfRestartCancelDropsAndMaximisedWindowComesBack()
        Ui.Run(Sub()
                   ' The stored value is set before the form exists, so the dialog's checkbox must
                   ' load it as checked.
                   Ui.Settings.StartWithWindows = True
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   form.WindowState = FormWindowState.Maximized
                   Dim loaded As Boolean
                   Dim whileOpen As FormWindowState
                   Dim message As String = Nothing
                   Dim applyAfterSave As Boolean = True
                   Ui.WhenOpen(Of frmSettings)(
                       Sub(s)
                           ' The maximized window must be back in Normal state while the dialog is
                           ' open, and maximized again afterwards.
                           whileOpen = form.WindowState
                           loaded = s.chkStartWithWindows.Checked
                           s.chkUseBuiltInProxy.Checked = True
                           Ui.WhenMessageBox(Sub(text) message = text)
                           ' Apply saves the proxy change and reports that a restart is needed,
                           ' then disables itself until the next change.
                           s.btnApply.PerformClick()
                           applyAfterSave = s.btnApply.Enabled
                           s.chkStartWithWindows.Checked = False
                           ' The StartWithWindows change made after Apply is discarded by Cancel,
                           ' so the reload below still finds it True.
                           s.btnCancel.PerformClick()
                       End Sub)
                   form.SettingsToolStripMenuItem.PerformClick()

                   Assert.True(loaded)
                   Assert.Equal(FormWindowState.Normal, whileOpen)
                   Assert.Equal(FormWindowState.Maximized, form.WindowState)
                   Assert.Contains("restart", message)
                   Assert.False(applyAfterSave)
                   Ui.Settings.Reload()
                   Assert.True(Ui.Settings.UseBuiltInProxy)
                   Assert.True(Ui.Settings.StartWithWindows)
               End Sub)
    End Sub

    <Fact>
    Sub LoginHelpIconShowsUsernameHelpAndCancelDoesNotConnect()
        Ui.Run(Sub()
                   Dim form As frmMain = Ui.Main()
                   form.Show()
                   Dim help As String = Nothing
                   Ui.WhenOpen(Of frmLogin)(
                       Sub(login)
                           Ui.WhenMessageBox(Sub(text) help = text)
                           ' Clicking the login dialog's picture shows a message box whose help
                           ' text mentions the username.
                           Ui.Click(login.PictureBox1)
                           login.cmdCancel.PerformClick()
                       End Sub)
                   form.ConnectToolStripMenuItem.PerformClick()

                   Assert.Contains("username", help)
                   ' Cancelling the login leaves Connect enabled and the list view visible.
                   Assert.True(form.ConnectToolStripMenuItem.Enabled)
                   Assert.True(form.agpListview.Visible)
               End Sub)
    End Sub

End Class
