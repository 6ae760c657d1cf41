' Keeps a tray-resident form that turns the display off, or locks the workstation and then turns
' the display off, when a global hotkey fires, the tray icon is clicked or the program starts.
' Hotkey choices are edited on the form as modifier checkboxes plus a key combo box, copied
' between those controls and My.Settings by AppSetting, and registered with user32 under ids 1020
' (monitor off) and 2020 (lock). CheckFSameKey builds the display strings checkMoff and checkLock,
' which the clash checks, the error messages and the RemRegHotKey settings all reuse. WndProc maps
' a fired id back to MonitorOff or MonitorOffNLock. Closing by the user only hides the form; the
' Exit menu items unregister both hotkeys and set CloseAllowed so the close goes through.
Imports IWshRuntimeLibrary

Public Class FrmMonitorOffandLock

    ''' <summary>
    ''' Win32 global hotkey registration tied to this form's handle; RegisterHotKey returns 0 on
    ''' failure, which AssignCtrlKeyToRegNRegIt treats as the key being taken.
    ''' </summary>
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Int32, ByVal fsModifiers As Int32, ByVal vk As Int32) As Int32
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, ByVal id As Int32) As Int32
    ''' <summary>
    ''' Modifier bit flags OR-ed together into fsModifiers, e.g. Ctrl + Shift gives 2 Or 4 = 6.
    ''' </summary>
    Public Const MOD_ALT = &H1
    Public Const MOD_CTRL = &H2
    Public Const MOD_Shift = &H4
    ''' <summary>
    ''' Message Windows posts to the registering window when a hotkey fires; its WParam carries the
    ''' id given to RegisterHotKey.
    ''' </summary>
    Public Const WM_HOTKEY = &H312

    ''' <summary>
    ''' Sent to this form's own handle with WM_SYSCOMMAND and SC_MONITORPOWER; an lParam of 2 asks
    ''' for the display to power off.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage( _
ByVal hWnd As Int32, _
ByVal hMsg As Int32, _
ByVal wParam As Int32, _
ByVal lParam As Int32 _
) As Int32
    End Function

    Private Const HWND_BROADCAST As Integer = &HFFFF

    Private Const SC_MONITORPOWER As Integer = &HF170
    Private Const WM_SYSCOMMAND As Int16 = &H112S
    Private Const GWL_EXSTYLE As Integer = -20
    Private Const WS_EX_TOOLWINDOW As Integer = &H80
    Private Const WS_EX_APPWINDOW As Integer = &H40000

    ''' <summary>
    ''' Locks the session at once; MonitorOffNLock calls it before powering the display off.
    ''' </summary>
    Private Declare Function LockWorkStation Lib "user32.dll" () As Long

    Dim HotKeyMoffCtrl As Int32 = Nothing
    Dim HotKeyMoffAlt As Int32 = Nothing
    Dim HotKeyMoffShift As Int32 = Nothing
    Dim HotKeyLockCtrl As Int32 = Nothing
    Dim HotKeyLockAlt As Int32 = Nothing
    Dim HotKeyLockShift As Int32 = Nothing
    Dim checkLock As String
    Dim checkMoff As String
    ''' <summary>
    ''' Modifier flags stored as text (e.g. "2" for Ctrl), or Nothing when unchecked; CLng turns
    ''' them back into numbers for RegisterHotKey.
    ''' </summary>
    Dim MoffKeyCtrl As String
    Dim MoffKeyAlt As String
    Dim MoffKeyShift As String
    Dim LockKeyCtrl As String
    Dim LockKeyAlt As String
    Dim LockKeyShift As String
    ''' <summary>
    ''' Set when RegisterHotKey fails during Apply, read and cleared by ButtonApply_Click to keep
    ''' the form open instead of saving the launch options.
    ''' </summary>
    Dim UnableToRegMoff As Boolean = False
    Dim UnableToRegLock As Boolean = False
    ''' <summary>
    ''' Manages the start-up shortcut; AppName and appPath must be set before its check, create and
    ''' delete calls, as Load and the Options menu do.
    ''' </summary>
    Dim StartUpCls As New StartUpClass
    Dim PgName As String = "Monitor Off and Lock"

    ''' <summary>
    ''' Runs once on start: first-run help, hide to tray, restore saved hotkeys and register them,
    ''' then perform any saved launch action.
    ''' </summary>
    Private Sub LocknOff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An unset first-run setting shows the tray balloon and the help form once, then stores 1
        ' so later starts skip this block.
        If My.Settings.AppSet1stRun = Nothing Then
            NotifyIcon1.ShowBalloonTip(5000)
            System.Threading.Thread.Sleep(2000)
            Dim HelpDragIcon As New frmFirstRun
            HelpDragIcon.Show()
            My.Settings.AppSet1stRun = 1
            My.Settings.Save()
        End If

        ShowHideFormOrNotifyIcon("Off")
        ' Clearing the remembered registered strings at start means nothing counts as already
        ' registered before CheckRegAppSett runs.
        My.Settings.RemRegHotKeyMOff = Nothing
        My.Settings.RemRegHotKeyLock = Nothing

        ' Controls must hold the saved choices before CheckRegAppSett, because registration reads
        ' the checkboxes and combo boxes, not the settings.
        AppSetting("Get")
        CheckRegAppSett()

        StartUpCls.AppName = PgName
        StartUpCls.appPath = My.Computer.FileSystem.CurrentDirectory & "\" & PgName & ".exe"
        CheckfShortCut()

        ' The radio buttons were loaded from these same settings, so when start-with-Windows is
        ' set, CheckfShortCut has already run the same action and it may happen twice.
        If My.Settings.AppSetRadioBtnStartMonOff = True Then
            MonitorOff()
        End If
        If My.Settings.AppSetRadioBtnStartwMonOffnLock = True Then
            MonitorOffNLock()
        End If

        ' Called last, so the Lock hotkey registered above is released again and its controls are
        ' disabled.
        DisableAtFrLoad()
        NotifyIcon1.Text = "Click x 1 for Monitor Off"

    End Sub

    ''' <summary>
    ''' Throws away unsaved edits by reloading every control from My.Settings before hiding; hotkey
    ''' registrations are left as they were.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        AppSetting("Get")
        ShowHideFormOrNotifyIcon("Off")
        DisableAtFrLoad()
    End Sub

    ''' <summary>
    ''' Syncs the start-up shortcut with its checkbox, re-registers both hotkeys from the controls,
    ''' and saves the launch options only if both registrations succeed.
    ''' </summary>
    Private Sub ButtonApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply.Click

        'for add/remove shortcut to startup
        If CkboxStartwWin.Checked = True Then
            ' A shortcut is only created when CheckStartUpShortCut does not report "Exists", so
            ' Apply never makes a duplicate.
            If StartUpCls.CheckStartUpShortCut() = "Exists" Then
            Else
                StartUpCls.CreateShortCut()
            End If
        Else
            StartUpCls.DeleteShortCut()
        End If
        'for set checkbox as the 
        If StartUpCls.CheckStartUpShortCut() = "Exists" Then
            ' The checkbox mirrors the shortcut state just read back, so a create or delete that
            ' did not take effect shows as unchecked or checked.
            CkboxStartwWin.Checked = True
        Else
            CkboxStartwWin.Checked = False
        End If

        CheckRegAppSett()

        ' On a failed registration the form stays visible for another try; the flags are reset so
        ' the next Apply starts clean.
        If UnableToRegMoff = True Or UnableToRegLock = True Then
            UnableToRegMoff = False
            UnableToRegLock = False
            'do not contiue the next process
        Else 'the hotkey were registered successfully
            ShowHideFormOrNotifyIcon("Off")

            ' The start-up and launch options are written here, as AppSetting("SetLock") copies
            ' them only when the Lock hotkey registers.
            My.Settings.AppSetCkboxStartwWin = CkboxStartwWin.Checked
            If RadioBtnStartwMonOff.Checked = True Then
                My.Settings.AppSetRadioBtnStartMonOff = True
            Else
                My.Settings.AppSetRadioBtnStartMonOff = False
            End If


            If RadioBtnStartwMonOffnLock.Checked = True Then
                My.Settings.AppSetRadioBtnStartwMonOffnLock = True
            Else
                My.Settings.AppSetRadioBtnStartwMonOffnLock = False
            End If

            My.Settings.Save()
        End If

        DisableAtFrLoad()
        
    End Sub

    ''' <summary>
    ''' At start, enables the launch-option group and runs the chosen launch action only when
    ''' start-with-Windows is saved as on.
    ''' </summary>
    Private Sub CheckfShortCut()
        If My.Settings.AppSetCkboxStartwWin = True Then
            GroupBoxPg1stStart.Enabled = True
            If RadioBtnStartwMonOff.Checked = True Then
                MonitorOff()
            End If
            If RadioBtnStartwMonOffnLock.Checked = True Then
                MonitorOffNLock()
            End If
        Else
            GroupBoxPg1stStart.Enabled = False
        End If
    End Sub

    'Checking the registered hotkey
    Private Sub CheckRegAppSett()

        'Check if monitor off hotkey is set to "none"

        If ComboBoxMoff.Text = "None" Then
            ' A key of "None" means no hotkey: the id is released, its modifiers cleared on screen
            ' and "None" written to settings, so it stays off after restart.
            UnregisterHotKey(Me.Handle, 1020)
            ResetAllCtrlToFalse("Moff")
            WriteToAppSetToFalse_None("Moff")
        Else
            ' When both hotkeys build the same string, the user is told and the Monitor Off
            ' registration is left untouched rather than replaced.
            If CheckFSameKey() = True Then
                DisplayMsgBox() 'for exist combo box or check box trigger when same key already there
            Else
                'if unique key then register the hot key
                UnregisterHotKey(Me.Handle, 1020)
                ' Unregistering first releases the previous combination, so only the new one stays
                ' active under id 1020.
                AssignCtrlKeyToRegNRegIt("SetMoff")
            End If
        End If

        'Check if Lock hotkey is set to "none"

        If ComboBoxLock.Text = "None" Then
            UnregisterHotKey(Me.Handle, 2020)
            ResetAllCtrlToFalse("Lock")
            WriteToAppSetToFalse_None("Lock")
        Else
            ' The clash is tested again here but the message is not repeated; a clashing Lock
            ' hotkey is simply not re-registered.
            If CheckFSameKey() = False Then
                UnregisterHotKey(Me.Handle, 2020)
                AssignCtrlKeyToRegNRegIt("SetLock")
            End If
        End If

    End Sub

    'Check if same key is pressed for Monitor off and Lock
    Private Function CheckFSameKey() As Boolean

        'Monitor Off compile
        checkMoff = Nothing

        ' Modifiers are appended in a fixed Ctrl, Alt, Shift order so the same set always yields
        ' the same text, e.g. Ctrl and Alt with F9 gives "Ctrl + Alt + F9".
        If CheckBoxMoffCtrl.Checked = True Then
            checkMoff = "Ctrl + "
            HotKeyMoffCtrl = MOD_CTRL
        End If
        If CheckBoxMoffAlt.Checked = True Then
            checkMoff = checkMoff & "Alt + "
            HotKeyMoffAlt = MOD_ALT
        End If

        If CheckBoxMoffShift.Checked = True Then
            checkMoff = checkMoff & "Shift + "
            HotKeyMoffShift = MOD_Shift
        End If

        ' The key name from the combo box ends the string; checkMoff and checkLock are kept in
        ' fields because the registration messages and the RemRegHotKey settings read them later.
        checkMoff = checkMoff + ComboBoxMoff.Text

        'Lock compile
        checkLock = Nothing
        If CheckBoxLockCtrl.Checked = True Then
            checkLock = "Ctrl + "
            HotKeyLockCtrl = MOD_CTRL
        End If
        If CheckBoxLockAlt.Checked = True Then
            checkLock = checkLock & "Alt + "
            HotKeyLockAlt = MOD_ALT
        End If
        If CheckBoxLockShift.Checked = True Then
            checkLock = checkLock & "Shift + "
            HotKeyLockShift = MOD_Shift
        End If

        checkLock = checkLock + ComboBoxLock.Text

        ' Equal strings mean identical modifier sets and key, which counts as a clash.
        If checkLock = checkMoff Then
            Return True
        Else
            Return False
        End If

    End Function

    'check if the hotkey already registered before then don't register again
    Private Function CheckfKeyHvRegb4OrNot(ByVal WhoSent As String) As Boolean
        ' True only when the remembered string for the named hotkey equals the one CheckFSameKey
        ' last built.
        If WhoSent = "Moff" Then
            If My.Settings.RemRegHotKeyMOff = checkMoff Then
                Return True
            End If
        End If

        If WhoSent = "Lock" Then
            If My.Settings.RemRegHotKeyLock = checkLock Then
                Return True
            End If
        End If
        Return False
    End Function

    'Assigning Ctrl Key to cbCtrl, cbAlt, cbShift checkbox for the registered hotkey to save
    Private Sub AssignCtrlKeyToRegNRegIt(ByVal WhoSend As String)
        ' KeysConverter turns the combo box text, such as "F9", into the Keys value passed as the
        ' virtual-key code.
        Dim kc As New KeysConverter

        If WhoSend = "SetMoff" Then

            ' Each checked box contributes its flag; an unchecked one is left as Nothing, which
            ' adds no bit to the OR below.
            If CheckBoxMoffCtrl.Checked = True Then
                MoffKeyCtrl = MOD_CTRL
            Else
                MoffKeyCtrl = Nothing
            End If

            If CheckBoxMoffAlt.Checked = True Then
                MoffKeyAlt = MOD_ALT
            Else
                MoffKeyAlt = Nothing
            End If

            If CheckBoxMoffShift.Checked = True Then
                MoffKeyShift = MOD_Shift
            Else
                MoffKeyShift = Nothing
            End If

            ' Registration result decides persistence: only a successful combination is copied to
            ' settings and remembered, so a failed one is never restored on the next start.
            If RegisterHotKey(Me.Handle, 1020, CLng(MoffKeyCtrl) Or CLng(MoffKeyAlt) Or CLng(MoffKeyShift), kc.ConvertFromString(ComboBoxMoff.Text)) = 0 Then
                MsgBox("Unable to register Monitor Off hotKey:  " & checkMoff & vbCr & vbCr & "the hotkey could be registered to other program, please try another hotkey.")
                UnableToRegMoff = True
                ' On failure the key is shown and saved as "None", so this hotkey stays
                ' unregistered until the user picks another key.
                ComboBoxMoff.Text = "None"
                WriteToAppSetToFalse_None("Moff")
            Else
                ' Settings are changed in memory here; My.Settings.Save is called only from Load
                ' and ButtonApply_Click.
                AppSetting("SetMoff")
                My.Settings.RemRegHotKeyMOff = checkMoff
            End If
        End If

        If WhoSend = "SetLock" Then

            If CheckBoxLockCtrl.Checked = True Then
                LockKeyCtrl = MOD_CTRL
            Else
                LockKeyCtrl = Nothing
            End If
            If CheckBoxLockAlt.Checked = True Then
                LockKeyAlt = MOD_ALT
            Else
                LockKeyAlt = Nothing
            End If
            If CheckBoxLockShift.Checked = True Then
                LockKeyShift = MOD_Shift
            Else
                LockKeyShift = Nothing
            End If

            ' Same flow as Monitor Off, under id 2020; success also stores the start-up options
            ' through AppSetting("SetLock").
            If RegisterHotKey(Me.Handle, 2020, CLng(LockKeyCtrl) Or CLng(LockKeyAlt) Or CLng(LockKeyShift), kc.ConvertFromString(ComboBoxLock.Text)) = 0 Then
                MsgBox("Unable to register monitor off and Lock hotKey:  " & checkLock & vbCr & vbCr & "the hotkey could be registered to other program, please try another hotkey.")
                UnableToRegLock = True
                ComboBoxLock.Text = "None"
                WriteToAppSetToFalse_None("Lock")
            Else
                AppSetting("SetLock")
                My.Settings.RemRegHotKeyLock = checkLock
            End If

        End If

    End Sub

    'Assignn all ctrl key false
    Private Sub ResetAllCtrlToFalse(ByVal WhoSent As String)

        ' Only the checkboxes change; callers write the matching settings separately through
        ' WriteToAppSetToFalse_None.
        If WhoSent = "Moff" Then
            CheckBoxMoffCtrl.Checked = False
            CheckBoxMoffAlt.Checked = False
            CheckBoxMoffShift.Checked = False
        End If

        If WhoSent = "Lock" Then
            CheckBoxLockCtrl.Checked = False
            CheckBoxLockAlt.Checked = False
            CheckBoxLockShift.Checked = False
        End If

        If WhoSent = "Both" Then
            CheckBoxMoffCtrl.Checked = False
            CheckBoxMoffAlt.Checked = False
            CheckBoxMoffShift.Checked = False
            CheckBoxLockCtrl.Checked = False
            CheckBoxLockAlt.Checked = False
            CheckBoxLockShift.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Marks a hotkey as unset in settings, including the remembered registered string.
    ''' </summary>
    Private Sub WriteToAppSetToFalse_None(ByVal WhoSent As String)

        If WhoSent = "Moff" Then
            My.Settings.AppSettMOffCtrl = False
            My.Settings.AppSettMOffAlt = False
            My.Settings.AppSettMOffShift = False
            My.Settings.AppSettMOffComboBox = "None"
            My.Settings.RemRegHotKeyMOff = "None"
        End If

        If WhoSent = "Lock" Then
            My.Settings.AppSettLockCtrl = False
            My.Settings.AppSettLockComboBox = "None"
            My.Settings.RemRegHotKeyLock = "None"
            My.Settings.AppSettLockAlt = False
            My.Settings.AppSettLockShift = False
        End If

    End Sub

    'assign values to setting
    Private Sub AppSetting(ByVal WhoSend As String)

        ' Copies settings into the controls; setting a checkbox here raises its CheckedChanged
        ' handler, which may uncheck it again if it builds a clash.
        If WhoSend = "Get" Then
            CheckBoxMoffCtrl.Checked = My.Settings.AppSettMOffCtrl
            CheckBoxMoffAlt.Checked = My.Settings.AppSettMOffAlt
            CheckBoxMoffShift.Checked = My.Settings.AppSettMOffShift
            ComboBoxMoff.Text = My.Settings.AppSettMOffComboBox
            CheckBoxLockCtrl.Checked = My.Settings.AppSettLockCtrl
            ComboBoxLock.Text = My.Settings.AppSettLockComboBox
            CheckBoxLockAlt.Checked = My.Settings.AppSettLockAlt
            CheckBoxLockShift.Checked = My.Settings.AppSettLockShift
            CkboxStartwWin.Checked = My.Settings.AppSetCkboxStartwWin
            RadioBtnStartwMonOff.Checked = My.Settings.AppSetRadioBtnStartMonOff
            RadioBtnStartwMonOffnLock.Checked = My.Settings.AppSetRadioBtnStartwMonOffnLock
        End If

        ' Copies one hotkey's controls into settings; only called after that hotkey registered
        ' successfully.
        If WhoSend = "SetMoff" Then
            My.Settings.AppSettMOffCtrl = CheckBoxMoffCtrl.Checked
            My.Settings.AppSettMOffAlt = CheckBoxMoffAlt.Checked
            My.Settings.AppSettMOffShift = CheckBoxMoffShift.Checked
            My.Settings.AppSettMOffComboBox = ComboBoxMoff.Text
        End If

        If WhoSend = "SetLock" Then
            My.Settings.AppSettLockCtrl = CheckBoxLockCtrl.Checked
            My.Settings.AppSettLockAlt = CheckBoxLockAlt.Checked
            My.Settings.AppSettLockShift = CheckBoxLockShift.Checked
            My.Settings.AppSettLockComboBox = ComboBoxLock.Text
            ' ButtonApply_Click also writes the start-up options, whether the Lock hotkey registers
            ' or not.
            My.Settings.AppSetCkboxStartwWin = CkboxStartwWin.Checked
            My.Settings.AppSetRadioBtnStartMonOff = RadioBtnStartwMonOff.Checked
            My.Settings.AppSetRadioBtnStartwMonOffnLock = RadioBtnStartwMonOffnLock.Checked
        End If

    End Sub

    'do this when hotkey is pressed
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Only hotkey messages are handled here; every message, hotkey or not, still reaches the
        ' base WndProc for normal processing.
        If m.Msg = WM_HOTKEY Then

            ' 1020 and 2020 are the ids used by RegisterHotKey in AssignCtrlKeyToRegNRegIt.
            If m.WParam.ToInt32 = 1020 Then
                MonitorOff()
            End If

            If m.WParam.ToInt32 = 2020 Then
                MonitorOffNLock()
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    'Clear the registered global hotkey(s)
    Private Sub ClearD_RegisteredHotkeys(ByVal WhoSent As String)
        ' Releases hotkeys by id for "Moff", "Lock" or "Both"; any other text does nothing.
        If WhoSent = "Moff" Then
            UnregisterHotKey(Me.Handle, 1020)
        End If

        If WhoSent = "Lock" Then
            UnregisterHotKey(Me.Handle, 2020)
        End If

        If WhoSent = "Both" Then
            UnregisterHotKey(Me.Handle, 1020)
            UnregisterHotKey(Me.Handle, 2020)
        End If
    End Sub

    'Display msgbox to inform user 
    Private Sub DisplayMsgBox()
        MsgBox("Hotkey sequences must be unique for each hotkey", MsgBoxStyle.Information)
    End Sub

    '*** Check if the same hotkey were pressed
    ' for Monitor Off
    Private Sub CheckBoxMoffCtrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMoffCtrl.CheckedChanged
        ' Checking a modifier that makes both hotkeys identical is undone at once; the uncheck
        ' raises this handler again, which does nothing because Checked is then False.
        If CheckBoxMoffCtrl.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxMoffCtrl.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBoxMoffAlt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMoffAlt.CheckedChanged
        If CheckBoxMoffAlt.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxMoffAlt.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBoxMoffShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMoffShift.CheckedChanged
        If CheckBoxMoffShift.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxMoffShift.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user pick, so setting Text to "None" here or in
    ''' AppSetting does not call this handler again.
    ''' </summary>
    Private Sub ComboBoxMoff_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMoff.SelectionChangeCommitted
        If ComboBoxMoff.Text <> "None" Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                ComboBoxMoff.Text = "None"
            End If
        End If
    End Sub

    ' for Lock
    Private Sub CheckBoxLockCtrl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLockCtrl.CheckedChanged
        If CheckBoxLockCtrl.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxLockCtrl.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBoxLockAlt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLockAlt.CheckedChanged
        If CheckBoxLockAlt.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxLockAlt.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBoxLockShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLockShift.CheckedChanged
        If CheckBoxLockShift.Checked = True Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                CheckBoxLockShift.Checked = False
            End If
        End If
    End Sub

    Private Sub ComboBoxLock_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLock.SelectionChangeCommitted
        If ComboBoxLock.Text <> "None" Then
            If CheckFSameKey() = True Then 'for exist combo box or check box trigger when same key already there
                DisplayMsgBox()
                ComboBoxLock.Text = "None"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the start-with-Windows checkbox from the real shortcut before the form is shown,
    ''' since the shortcut can change outside this form.
    ''' </summary>
    Private Sub ToolStripMenuItemOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemOption.Click
        StartUpCls.AppName = PgName
        StartUpCls.appPath = My.Computer.FileSystem.CurrentDirectory & "\" & PgName & ".exe"

        'for set checkbox as the 
        If StartUpCls.CheckStartUpShortCut() = "Exists" Then
            CkboxStartwWin.Checked = True
        Else
            CkboxStartwWin.Checked = False
        End If

        ShowHideFormOrNotifyIcon("On")
    End Sub

    ''' <summary>
    ''' The form and the tray icon are shown alternately: "On" shows and centres the form and hides
    ''' the icon; any other value hides the form and shows the icon.
    ''' </summary>
    Private Sub ShowHideFormOrNotifyIcon(ByVal OnOff As String)
        If OnOff = "On" Then
            Me.Show()
            Activate()
            CenterToScreen()
            NotifyIcon1.Visible = False
        Else
            Me.Visible = False
            Me.ShowInTaskbar = False
            NotifyIcon1.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Set only by the two Exit menu handlers; while False, a user close is turned into a hide.
    ''' </summary>
    Dim CloseAllowed As Boolean

    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' A user close is cancelled and unsaved edits are reloaded from settings, matching Cancel;
        ' closes for other reasons, such as shutdown, proceed.
        If CloseAllowed = False And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            AppSetting("Get")
        End If
        ' The form is hidden on every close path, so the tray icon reappears even when closing is
        ' cancelled.
        ShowHideFormOrNotifyIcon("Off")
        MyBase.OnFormClosing(e)
    End Sub

    ''' <summary>
    ''' Hotkeys are released and CloseAllowed set before Close, so OnFormClosing lets this close
    ''' through.
    ''' </summary>
    Private Sub ToolStripMenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemExit.Click
        CloseAllowed = True
        ClearD_RegisteredHotkeys("Both")
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        CloseAllowed = True
        ClearD_RegisteredHotkeys("Both")
        Me.Close()
    End Sub

    Private Sub MonitorOff()
        ' A 300 ms pause precedes the power-off message; the same delay and message follow the
        ' lock in MonitorOffNLock.
        System.Threading.Thread.Sleep(300)
        SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
    End Sub

    ''' <summary>
    ''' The session is locked first, then the display is powered off, so it goes dark on the lock
    ''' screen.
    ''' </summary>
    Private Sub MonitorOffNLock()
        LockWorkStation()
        System.Threading.Thread.Sleep(300)
        SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
    End Sub

    ''' <summary>
    ''' Left click turns the display off; right click opens the tray menu.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MonitorOff()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show()
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' Unchecking start-with-Windows also clears both launch options, so no launch action is saved
    ''' without the start-up shortcut.
    ''' </summary>
    Private Sub CkboxStartwWin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkboxStartwWin.CheckedChanged
        If CkboxStartwWin.Checked = True Then
            GroupBoxPg1stStart.Enabled = True
        Else
            GroupBoxPg1stStart.Enabled = False
            RadioBtnStartwMonOff.Checked = False
            RadioBtnStartwMonOffnLock.Checked = False
        End If
    End Sub

    Private Sub ButtonInfoStartwWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfoStartwWin.Click
        MsgBox("If you just want to run the program when Windows start (without turning off monitor and/or lock it), you can ignore the following two options.")
    End Sub

    Private Sub ButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfoFirstStart.Click
        MsgBox("Please note that, your monitor will not be off (or lock) until Windows start loading 'Monitor Off and Lock'." & vbCr & vbCr & _
               "'Monitor Off and Lock' might not be the first program Windows load, the loading order is determine by Windows." & vbCr & _
               "(meaning, which program to start loading first is decided by Windows).")
    End Sub


    ''' <summary>
    ''' Opens the help page address in the system's default handler for web links.
    ''' </summary>
    Private Sub WatchInternetHelpVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WatchInternetHelpVideoToolStripMenuItem.Click
        Process.Start("http://www.vendor-site.example/Product/MonitorOffandLock.html")
    End Sub

    Private Sub ShowDragIconHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDragIconHelpToolStripMenuItem.Click
        frmFirstRun.Show()
    End Sub

    Private Sub btnDeselectBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectBoth.Click
        RadioBtnStartwMonOff.Checked = False
        RadioBtnStartwMonOffnLock.Checked = False
    End Sub

    ''' <summary>
    ''' Runs after Load, Cancel and Apply: disables the Lock controls and releases id 2020, so the
    ''' Lock hotkey is not left registered after any of these.
    ''' </summary>
    Private Sub DisableAtFrLoad()
        GroupBox2.Enabled = False
        RadioBtnStartwMonOffnLock.Enabled = False

        ClearD_RegisteredHotkeys("Lock")
        Me.Text = "Monitor Off and Lock Free Version"
    End Sub

    ''' <summary>
    ''' Sets the product label on the AboutBox default instance before showing it.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.LabelProductName.Text = "Monitor Off and Lock Free Version"
        AboutBox.Show()
    End Sub
End Class
