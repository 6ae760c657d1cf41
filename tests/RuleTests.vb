''' <summary>
''' Tests the rules that link the two hotkeys and the two shortcut locations. Monitor Off must
''' refuse the combination saved for Lock, whichever is chosen last, the key or a modifier. The Lock
''' hotkey, id 2020, is registered and then released both at load and after a failed Apply. A
''' shortcut in the all-users Startup folder counts as start-with-Windows and is deleted when the
''' box is cleared.
''' </summary>
Public Class RuleTests
    Inherits ProgramHarness

    ''' <summary>
    ''' Sets Lock to Ctrl + Alt + F5 in memory only; the next StartAgain saves it.
    ''' </summary>
    Sub SaveLockHotkey()
        Settings.AppSettLockCtrl = True
        Settings.AppSettLockAlt = True
        Settings.AppSettLockComboBox = "F5"
    End Sub

    <Fact>
    Public Sub MonitorOffCannotTakeTheSavedLockCombination()
        SaveLockHotkey()
        Dim form = StartAgain()

        form.CheckBoxMoffCtrl.Checked = True
        form.CheckBoxMoffAlt.Checked = True
        Choose(form.ComboBoxMoff, "F5")
        ' The key that would complete Lock's combination is refused, and the box goes back to
        ' None.
        Assert.Equal("None", form.ComboBoxMoff.Text)

        form.CheckBoxMoffAlt.Checked = False
        Choose(form.ComboBoxMoff, "F5")
        form.CheckBoxMoffAlt.Checked = True
        ' With the key already chosen, the modifier that completes the clash is refused instead.
        Assert.False(form.CheckBoxMoffAlt.Checked)

        ' Each refusal shows one message.
        Assert.Equal({"Hotkey sequences must be unique for each hotkey", "Hotkey sequences must be unique for each hotkey"}, Shown)
    End Sub

    <Fact>
    Public Sub LockHotkeyIsReleasedAfterLoadAndAfterAFailedApply()
        SaveLockHotkey()
        Dim form = StartAgain()
        Assert.Contains("RegisterHotKey id=2020 modifiers=3 key=116 registered", User32Calls())
        Assert.Equal("UnregisterHotKey id=2020 released", LastUser32Call(2020))

        form.CheckBoxMoffCtrl.Checked = True
        Choose(form.ComboBoxMoff, "F6")
        ' The log is cleared, so the checks below see only the calls made by the failed Apply.
        ForgetUser32Calls()
        ApplyWhileAnotherProgramHolds(form, FrmMonitorOffandLock.MOD_CTRL, Keys.F6)

        Assert.StartsWith("Unable to register Monitor Off hotKey", Shown.Single())
        Assert.Contains("RegisterHotKey id=2020 modifiers=3 key=116 registered", User32Calls())
        Assert.Equal("UnregisterHotKey id=2020 released", LastUser32Call(2020))
    End Sub

    <Fact>
    Public Sub AllUsersShortcutCountsAndIsDeletedToo()
        ' Only the all-users file exists, yet the box shows as checked.
        File.WriteAllText(AllUsersShortCut, "")
        Dim form = StartAgain()
        form.ToolStripMenuItemOption.PerformClick()
        Assert.True(form.CkboxStartwWin.Checked)

        form.ButtonApply.PerformClick()
        ' Apply with the box checked adds no per-user shortcut while the all-users one exists.
        Assert.False(File.Exists(ShortCut))

        form.ToolStripMenuItemOption.PerformClick()
        form.CkboxStartwWin.Checked = False
        form.ButtonApply.PerformClick()
        Assert.False(File.Exists(AllUsersShortCut))
    End Sub
End Class
