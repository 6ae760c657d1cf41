Public Class FeatureTests
    Inherits ProgramHarness

    Const MonitorOff As String = "SendMessage message=0x112 wParam=0xF170 lParam=2"

    <Fact>
    Public Sub OptionShowsTheSavedSettingsAndWhetherTheShortcutExists()
        SaveMonitorOffHotkey()
        ' An empty file is enough, since the check box follows whether the shortcut file exists,
        ' not what it holds.
        File.WriteAllText(ShortCut, "")
        Dim form = StartAgain()
        ' Cancel hides the window first, so Option is seen showing it again.
        form.ButtonCancel.PerformClick()

        form.ToolStripMenuItemOption.PerformClick()

        Assert.True(form.Visible)
        Assert.False(form.NotifyIcon1.Visible)
        Assert.True(form.CheckBoxMoffCtrl.Checked And form.CheckBoxMoffAlt.Checked And Not form.CheckBoxMoffShift.Checked)
        Assert.Equal("F5", form.ComboBoxMoff.Text)
        Assert.True(form.CkboxStartwWin.Checked)
    End Sub

    <Fact>
    Public Sub ApplyRegistersAndSavesTheMonitorOffHotkey()
        Dim form = StartAgain()

        form.CheckBoxMoffCtrl.Checked = True
        form.CheckBoxMoffAlt.Checked = True
        Choose(form.ComboBoxMoff, "F5")
        form.ButtonApply.PerformClick()

        ' Shown stays empty because a successful registration raises no message box.
        Assert.Empty(Shown)
        ' Ctrl and Alt give modifiers 3 (MOD_ALT 1 plus MOD_CONTROL 2 in RegisterHotKey), F5 is
        ' virtual key 116, and 1020 is the id used for the Monitor Off hotkey.
        Assert.Contains("RegisterHotKey id=1020 modifiers=3 key=116 registered", User32Calls())
        Assert.False(form.Visible)
        Assert.True(form.NotifyIcon1.Visible)
        ' Reload drops the values held in memory and reads the saved file, so the checks below
        ' prove that Apply saved them.
        Settings.Reload()
        Assert.True(Settings.AppSettMOffCtrl And Settings.AppSettMOffAlt And Not Settings.AppSettMOffShift)
        Assert.Equal("F5", Settings.AppSettMOffComboBox)
    End Sub

    <Fact>
    Public Sub PressingTheHotkeyTurnsTheMonitorOff()
        SaveMonitorOffHotkey()
        Dim form = StartAgain()
        ' No monitor-off call is logged after the start alone, so the one logged after the press
        ' can only come from the press.
        Assert.DoesNotContain(MonitorOff, User32Calls())

        PressHotkey(form, 1020)

        Assert.Contains(MonitorOff, User32Calls())
    End Sub

    <Fact>
    Public Sub HotkeyThatAnotherProgramHoldsIsRefusedAndNothingIsSaved()
        SaveMonitorOffHotkey()
        Dim form = StartAgain()

        form.CheckBoxMoffAlt.Checked = False
        form.CheckBoxMoffShift.Checked = True
        ' The harness registers Ctrl + Shift + F5 for window 1 before Apply, so the program's own
        ' RegisterHotKey for that combination fails.
        ApplyWhileAnotherProgramHolds(form, FrmMonitorOffandLock.MOD_CTRL Or FrmMonitorOffandLock.MOD_Shift, Keys.F5)

        Assert.StartsWith("Unable to register Monitor Off hotKey:  Ctrl + Shift + F5", Shown.Single())
        ' After the failure the form and the settings in memory are cleared to None, and the
        ' window stays open.
        Assert.Equal("None", form.ComboBoxMoff.Text)
        Assert.Equal("None", Settings.AppSettMOffComboBox)
        Assert.False(Settings.AppSettMOffCtrl Or Settings.AppSettMOffShift)
        Assert.True(form.Visible)
        ' The saved file still holds F5, so the failed Apply changed only the values in memory.
        Settings.Reload()
        Assert.Equal("F5", Settings.AppSettMOffComboBox)
    End Sub

    <Fact>
    Public Sub ChoosingNoneAndApplyReleasesTheHotkey()
        SaveMonitorOffHotkey()
        Dim form = StartAgain()

        Choose(form.ComboBoxMoff, "None")
        form.ButtonApply.PerformClick()

        ' LastUser32Call takes the last line for id 1020, so an earlier register line cannot pass
        ' this check; the release must come last.
        Assert.Equal("UnregisterHotKey id=1020 released", LastUser32Call(1020))
    End Sub

    <Fact>
    Public Sub CancelAndTheCloseBoxHideTheWindowAndRestoreTheSavedValues()
        SaveMonitorOffHotkey()
        Dim form = StartAgain()

        ' The same steps run for Cancel and for the close box. Both must hide the window and not
        ' dispose it, and both must restore the saved Ctrl + Alt + F5.
        For Each leave As Action In {Sub() form.ButtonCancel.PerformClick(), Sub() form.Close()}
            ' Option shows the window again on each pass, since the previous pass left it hidden.
            form.ToolStripMenuItemOption.PerformClick()
            form.CheckBoxMoffShift.Checked = True
            Choose(form.ComboBoxMoff, "F6")

            leave()

            Assert.False(form.IsDisposed)
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon1.Visible)
            Assert.False(form.CheckBoxMoffShift.Checked)
            Assert.Equal("F5", form.ComboBoxMoff.Text)
        Next
    End Sub

    <Fact>
    Public Sub StartWithWindowsKeepsTheShortcutAndTheLaunchOption()
        Dim form = StartAgain()
        form.ToolStripMenuItemOption.PerformClick()
        form.CkboxStartwWin.Checked = True
        ' Checking the box enables the group that holds the launch options.
        Assert.True(form.GroupBoxPg1stStart.Enabled)
        form.RadioBtnStartwMonOff.Checked = True
        form.ButtonApply.PerformClick()

        ' The stub shortcut is a text file of "Name=value" lines, so the target can be matched as
        ' a whole line.
        Assert.Contains("TargetPath=" & Path.GetDirectoryName(ShortCut) & "\Monitor Off and Lock.exe", File.ReadAllLines(ShortCut))
        form.ExitToolStripMenuItem.PerformClick()
        ' The log is cleared, so the monitor-off call on the next start can only come from the
        ' saved launch option.
        ForgetUser32Calls()
        Dim nextStart = StartAgain()
        Assert.Contains(MonitorOff, User32Calls())

        nextStart.ToolStripMenuItemOption.PerformClick()
        Assert.True(nextStart.CkboxStartwWin.Checked)
        nextStart.btnDeselectBoth.PerformClick()
        Assert.False(nextStart.RadioBtnStartwMonOff.Checked)
        nextStart.RadioBtnStartwMonOff.Checked = True
        ' Unchecking the box clears both launch options as well.
        nextStart.CkboxStartwWin.Checked = False
        Assert.False(nextStart.RadioBtnStartwMonOff.Checked Or nextStart.RadioBtnStartwMonOffnLock.Checked)
        nextStart.ButtonApply.PerformClick()

        Assert.False(File.Exists(ShortCut))
        Settings.Reload()
        Assert.False(Settings.AppSetRadioBtnStartMonOff)
    End Sub

    <Fact>
    Public Sub LeftClickOnTheTrayIconTurnsTheMonitorOff()
        Dim form = StartAgain()

        LeftClickTrayIcon(form)

        Assert.Contains(MonitorOff, User32Calls())
    End Sub

    <Fact>
    Public Sub ExitFromEitherMenuReleasesTheHotkeyAndCloses()
        SaveMonitorOffHotkey()
        ' Each exit item is tried on a fresh start, because exiting disposes the form.
        Dim menus As Func(Of FrmMonitorOffandLock, ToolStripMenuItem)() = {Function(program) program.ExitToolStripMenuItem, Function(program) program.ToolStripMenuItemExit}
        For Each menu In menus
            Dim form = StartAgain()

            menu(form).PerformClick()

            Assert.True(form.IsDisposed)
            Assert.Equal("UnregisterHotKey id=1020 released", LastUser32Call(1020))
        Next
    End Sub

    <Fact>
    Public Sub HelpAboutAndTheQuestionMarkButtonsShowTheirText()
        Dim form = StartAgain()

        form.ShowDragIconHelpToolStripMenuItem.PerformClick()
        form.AboutToolStripMenuItem.PerformClick()
        form.ButtonInfoStartwWin.PerformClick()
        form.CkboxStartwWin.Checked = True
        form.ButtonInfoFirstStart.PerformClick()

        Assert.True(Application.OpenForms.OfType(Of frmFirstRun).Single().Visible)
        Assert.Equal("Monitor Off and Lock Free Version", Application.OpenForms.OfType(Of AboutBox).Single().LabelProductName.Text)
        ' Only message boxes reach Shown; the first-run and about windows stay open. So the count
        ' of 2 comes from the two info buttons, in click order.
        Assert.Equal(2, Shown.Count)
        Assert.StartsWith("If you just want to run the program when Windows start", Shown(0))
        Assert.StartsWith("Please note that, your monitor will not be off (or lock)", Shown(1))
    End Sub
End Class
