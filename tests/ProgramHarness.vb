<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's window as My.Application does, with its settings, its start-up shortcut
''' and the user32 stand-in's record in a folder of the tests' own, and closes every message box
''' that the program shows, keeping its text.
''' </summary>
Public Class ProgramHarness
    Implements IDisposable

    Public Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public Shared ReadOnly SettingsFolder As String = Path.Combine(Folder, "settings")
    Shared ReadOnly User32Log As String = Path.Combine(Folder, "user32.log")
    Public Shared ReadOnly ShortCut As String = Path.Combine(Folder, "\Monitor Off and Lock.lnk")

    Shared Sub New()
        ' Mono knows no Startup folder, so StartUpClass puts the shortcut in the current folder.
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("HOME", Folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", SettingsFolder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", SettingsFolder)
        Environment.SetEnvironmentVariable("USER32_LOG", User32Log)
    End Sub

    ''' <summary>Every test begins on an empty settings folder, with no shortcut and an empty record.</summary>
    Public Sub New()
        If Directory.Exists(SettingsFolder) Then Directory.Delete(SettingsFolder, True)
        File.Delete(ShortCut)
        File.Delete(User32Log)
        Settings.Reload()
    End Sub

    Friend Shared ReadOnly Property Settings As Monitor_Off_and_Lock.My.MySettings
        Get
            Return Monitor_Off_and_Lock.My.MySettings.Default
        End Get
    End Property

    Public Shared Function Start() As FrmMonitorOffandLock
        Dim form As New FrmMonitorOffandLock
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Lines that reached user32, one a call, as the stand-in recorded them.</summary>
    Public Shared Function User32Calls() As String()
        If Not File.Exists(User32Log) Then Return New String() {}
        Return File.ReadAllLines(User32Log)
    End Function

    ''' <summary>Runs the action, closing each message box it shows; returns their texts.</summary>
    Public Shared Function MessagesDuring(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing AndAlso open.Visible Then
                        shown.Add(CStr(text.GetValue(open)))
                        open.Close()
                    End If
                Next
            End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>Closes what a test left open, so that no hotkey stays registered for the next.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim program = TryCast(open, FrmMonitorOffandLock)
            If program IsNot Nothing Then program.ExitToolStripMenuItem.PerformClick()
            open.Dispose()
        Next
    End Sub
End Class
