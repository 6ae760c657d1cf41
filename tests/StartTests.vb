''' <summary>
''' Checks the start-up path. Start opens the window on the settings as they stand, so the first-run
''' value is still at its default. StartAgain marks the first run as past before it opens the
''' window.
''' </summary>
Public Class StartTests
    Inherits ProgramHarness

    <Fact>
    Public Sub FirstStartMarksTheFirstRunShowsHelpAndKeepsLockDisabled()
        ' Start, not StartAgain, so this is a first start. The saved first-run value reads back as
        ' 1 afterwards.
        Dim form = Start()

        Assert.Empty(Shown)
        Assert.Equal("Monitor Off and Lock Free Version", form.Text)
        Assert.False(form.GroupBox2.Enabled)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(open) TypeOf open Is frmFirstRun AndAlso open.Visible)
        Settings.Reload()
        Assert.Equal(1, Settings.AppSet1stRun)
    End Sub

    <Fact>
    Public Sub SettingsSavedAtTheFirstStartKeepTheirDefaultsForTheNextStart()
        ' The second pass reads the file the first pass saved. There MySettings_SettingsSaving
        ' wrote each default out as its value, so both combo boxes show None again with no
        ' message.
        For launch = 1 To 2
            Dim form = Start()

            Assert.Empty(Shown)
            Assert.Equal("None", form.ComboBoxMoff.Text)
            Assert.Equal("None", form.ComboBoxLock.Text)
            form.Dispose()
            Settings.Reload()
        Next
    End Sub

    <Fact>
    Public Sub HotkeySavedEarlierIsRegisteredAgainAtStart()
        SaveMonitorOffHotkey()
        Dim form = StartAgain()

        Assert.Empty(Shown)
        Assert.Contains("RegisterHotKey id=1020 modifiers=3 key=116 registered", User32Calls())
        ' Past the first run, no first-run window opens.
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(open) TypeOf open Is frmFirstRun))
    End Sub
End Class
