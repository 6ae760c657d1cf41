<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's window as My.Application does, with its settings, its start-up shortcut
''' and the user32 stand-in's record in a folder of the tests' own; closes every message box that
''' the program shows, keeping its text in Shown; and reaches the window as Windows and a user do.
''' </summary>
Public Class ProgramHarness
    Implements IDisposable

    Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Shared ReadOnly SettingsFolder As String = Path.Combine(Folder, "settings")
    Shared ReadOnly User32Log As String = Path.Combine(Folder, "user32.log")
    ' Mono knows no Startup folder, so StartUpClass puts the shortcut in the current folder.
    Public Shared ReadOnly ShortCut As String = Path.Combine(Folder, "\Monitor Off and Lock.lnk")
    Public Shared ReadOnly AllUsersShortCut As String = Path.Combine(Folder, "\Microsoft\Windows\Start Menu\Programs\Startup\Monitor Off and Lock.lnk")

    Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Int32, ByVal fsModifiers As Int32, ByVal vk As Int32) As Int32
    Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Int32) As Int32

    Public ReadOnly Shown As New List(Of String)
    Dim Watcher As Timer

    Shared Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("HOME", Folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", SettingsFolder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", SettingsFolder)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", Folder & "/")
        Environment.SetEnvironmentVariable("USER32_LOG", User32Log)
    End Sub

    ''' <summary>Every test begins on an empty settings folder, with no shortcut and an empty record.</summary>
    Public Sub New()
        If Directory.Exists(SettingsFolder) Then Directory.Delete(SettingsFolder, True)
        File.Delete(ShortCut)
        File.Delete(AllUsersShortCut)
        ForgetUser32Calls()
        Settings.Reload()
    End Sub

    Friend Shared ReadOnly Property Settings As Monitor_Off_and_Lock.My.MySettings
        Get
            Return Monitor_Off_and_Lock.My.MySettings.Default
        End Get
    End Property

    Public Function Start() As FrmMonitorOffandLock
        If Watcher Is Nothing Then
            Watcher = New Timer With {.Interval = 50}
            AddHandler Watcher.Tick, AddressOf CloseMessageBoxes
            Watcher.Start()
        End If
        Dim form As New FrmMonitorOffandLock
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>A later start, on the settings saved so far, past the first run.</summary>
    Public Function StartAgain() As FrmMonitorOffandLock
        Settings.AppSet1stRun = 1
        Settings.Save()
        Settings.Reload()
        Return Start()
    End Function

    ''' <summary>Ctrl + Alt + F5 for Monitor Off, as Apply leaves it; saved by the next StartAgain.</summary>
    Public Shared Sub SaveMonitorOffHotkey()
        Settings.AppSettMOffCtrl = True
        Settings.AppSettMOffAlt = True
        Settings.AppSettMOffComboBox = "F5"
    End Sub

    Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing AndAlso open.Visible Then
                Shown.Add(CStr(text.GetValue(open)))
                open.Close()
            End If
        Next
    End Sub

    ''' <summary>Lines that reached user32, one a call, as the stand-in recorded them, less the window.</summary>
    Public Shared Function User32Calls() As String()
        If Not File.Exists(User32Log) Then Return New String() {}
        Return File.ReadAllLines(User32Log).Select(Function(line) Text.RegularExpressions.Regex.Replace(line, " hwnd=\S+", "")).ToArray()
    End Function

    ''' <summary>The last call recorded for the hotkey id: whether it was left registered or released.</summary>
    Public Shared Function LastUser32Call(ByVal id As Integer) As String
        Return User32Calls().Last(Function(line) line.Contains(" id=" & id & " "))
    End Function

    Public Shared Sub ForgetUser32Calls()
        File.Delete(User32Log)
    End Sub

    ''' <summary>A key chosen from the list, as a user does.</summary>
    Public Shared Sub Choose(ByVal box As ComboBox, ByVal key As String)
        box.SelectedItem = key
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Apply while another program (window 1) holds the combination.</summary>
    Public Shared Sub ApplyWhileAnotherProgramHolds(ByVal form As FrmMonitorOffandLock, ByVal modifiers As Integer, ByVal key As Keys)
        Assert.NotEqual(0, RegisterHotKey(New IntPtr(1), 1, modifiers, key))
        Try
            form.ButtonApply.PerformClick()
        Finally
            UnregisterHotKey(New IntPtr(1), 1)
        End Try
    End Sub

    ''' <summary>A registered hotkey pressed: Windows posts WM_HOTKEY with its id to the window.</summary>
    Public Shared Sub PressHotkey(ByVal form As FrmMonitorOffandLock, ByVal id As Integer)
        GetType(Form).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Message.Create(form.Handle, FrmMonitorOffandLock.WM_HOTKEY, New IntPtr(id), IntPtr.Zero)})
    End Sub

    Public Shared Sub LeftClickTrayIcon(ByVal form As FrmMonitorOffandLock)
        GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
    End Sub

    ''' <summary>Closes what a test left open, so that no hotkey stays registered for the next.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim program = TryCast(open, FrmMonitorOffandLock)
            If program IsNot Nothing Then program.ExitToolStripMenuItem.PerformClick()
            open.Dispose()
        Next
        If Watcher IsNot Nothing Then Watcher.Dispose()
    End Sub
End Class
