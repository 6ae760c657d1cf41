Public Class StartTests
    Inherits ProgramHarness

    <Fact>
    Public Sub FirstStartMarksTheFirstRunShowsHelpAndKeepsLockDisabled()
        Dim form As FrmMonitorOffandLock = Nothing
        Dim shown = MessagesDuring(Sub() form = Start())

        Assert.Empty(shown)
        Assert.Equal("Monitor Off and Lock Free Version", form.Text)
        Assert.False(form.GroupBox2.Enabled)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(open) TypeOf open Is frmFirstRun AndAlso open.Visible)
        Settings.Reload()
        Assert.Equal(1, Settings.AppSet1stRun)
    End Sub

    <Fact>
    Public Sub SettingsSavedAtTheFirstStartKeepTheirDefaultsForTheNextStart()
        For launch = 1 To 2
            Dim form As FrmMonitorOffandLock = Nothing
            Dim shown = MessagesDuring(Sub() form = Start())

            Assert.Empty(shown)
            Assert.Equal("None", form.ComboBoxMoff.Text)
            Assert.Equal("None", form.ComboBoxLock.Text)
            form.Dispose()
            Settings.Reload()
        Next
    End Sub
End Class
