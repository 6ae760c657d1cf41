<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMonitorOffandLock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMonitorOffandLock))
        Me.ComboBoxLock = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStripAbout = New System.Windows.Forms.MenuStrip()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WatchInternetHelpVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowDragIconHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBoxLockShift = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLockCtrl = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLockAlt = New System.Windows.Forms.CheckBox()
        Me.CkboxStartwWin = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxMoffShift = New System.Windows.Forms.CheckBox()
        Me.ComboBoxMoff = New System.Windows.Forms.ComboBox()
        Me.CheckBoxMoffCtrl = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMoffAlt = New System.Windows.Forms.CheckBox()
        Me.ButtonApply = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxPg1stStart = New System.Windows.Forms.GroupBox()
        Me.btnDeselectBoth = New System.Windows.Forms.Button()
        Me.ButtonInfoFirstStart = New System.Windows.Forms.Button()
        Me.RadioBtnStartwMonOffnLock = New System.Windows.Forms.RadioButton()
        Me.RadioBtnStartwMonOff = New System.Windows.Forms.RadioButton()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ButtonInfoStartwWin = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStripAbout.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxPg1stStart.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxLock
        '
        Me.ComboBoxLock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLock.FormattingEnabled = True
        Me.ComboBoxLock.Items.AddRange(New Object() {"None", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"})
        Me.ComboBoxLock.Location = New System.Drawing.Point(285, 34)
        Me.ComboBoxLock.Name = "ComboBoxLock"
        Me.ComboBoxLock.Size = New System.Drawing.Size(91, 28)
        Me.ComboBoxLock.TabIndex = 7
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemOption, Me.ToolStripMenuItemExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(129, 56)
        '
        'ToolStripMenuItemOption
        '
        Me.ToolStripMenuItemOption.Name = "ToolStripMenuItemOption"
        Me.ToolStripMenuItemOption.Size = New System.Drawing.Size(128, 26)
        Me.ToolStripMenuItemOption.Text = "&Option"
        '
        'ToolStripMenuItemExit
        '
        Me.ToolStripMenuItemExit.Name = "ToolStripMenuItemExit"
        Me.ToolStripMenuItemExit.Size = New System.Drawing.Size(128, 26)
        Me.ToolStripMenuItemExit.Text = "&Exit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(250, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "+"
        '
        'MenuStripAbout
        '
        Me.MenuStripAbout.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStripAbout.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripAbout.Name = "MenuStripAbout"
        Me.MenuStripAbout.Size = New System.Drawing.Size(523, 29)
        Me.MenuStripAbout.TabIndex = 8
        Me.MenuStripAbout.Text = "MenuStrip1"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(46, 25)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WatchInternetHelpVideoToolStripMenuItem, Me.ShowDragIconHelpToolStripMenuItem})
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(54, 25)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'WatchInternetHelpVideoToolStripMenuItem
        '
        Me.WatchInternetHelpVideoToolStripMenuItem.Name = "WatchInternetHelpVideoToolStripMenuItem"
        Me.WatchInternetHelpVideoToolStripMenuItem.Size = New System.Drawing.Size(335, 26)
        Me.WatchInternetHelpVideoToolStripMenuItem.Text = "Watch Help Video (Internet required)"
        '
        'ShowDragIconHelpToolStripMenuItem
        '
        Me.ShowDragIconHelpToolStripMenuItem.Name = "ShowDragIconHelpToolStripMenuItem"
        Me.ShowDragIconHelpToolStripMenuItem.Size = New System.Drawing.Size(335, 26)
        Me.ShowDragIconHelpToolStripMenuItem.Text = "Show help on ""Unhide Icon"""
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(64, 25)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBoxLock)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLockShift)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLockCtrl)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLockAlt)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 129)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(499, 81)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Choose the hotkey to turn monitor off and &Lock your computer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(140, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "+"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(60, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "+"
        '
        'CheckBoxLockShift
        '
        Me.CheckBoxLockShift.AutoSize = True
        Me.CheckBoxLockShift.Location = New System.Drawing.Point(185, 38)
        Me.CheckBoxLockShift.Name = "CheckBoxLockShift"
        Me.CheckBoxLockShift.Size = New System.Drawing.Size(62, 24)
        Me.CheckBoxLockShift.TabIndex = 2
        Me.CheckBoxLockShift.Text = "Shift"
        Me.CheckBoxLockShift.UseVisualStyleBackColor = True
        '
        'CheckBoxLockCtrl
        '
        Me.CheckBoxLockCtrl.AutoSize = True
        Me.CheckBoxLockCtrl.Location = New System.Drawing.Point(12, 39)
        Me.CheckBoxLockCtrl.Name = "CheckBoxLockCtrl"
        Me.CheckBoxLockCtrl.Size = New System.Drawing.Size(55, 24)
        Me.CheckBoxLockCtrl.TabIndex = 0
        Me.CheckBoxLockCtrl.Text = "Ctrl"
        Me.CheckBoxLockCtrl.UseVisualStyleBackColor = True
        '
        'CheckBoxLockAlt
        '
        Me.CheckBoxLockAlt.AutoSize = True
        Me.CheckBoxLockAlt.Location = New System.Drawing.Point(97, 38)
        Me.CheckBoxLockAlt.Name = "CheckBoxLockAlt"
        Me.CheckBoxLockAlt.Size = New System.Drawing.Size(48, 24)
        Me.CheckBoxLockAlt.TabIndex = 1
        Me.CheckBoxLockAlt.Text = "Alt"
        Me.CheckBoxLockAlt.UseVisualStyleBackColor = True
        '
        'CkboxStartwWin
        '
        Me.CkboxStartwWin.AutoSize = True
        Me.CkboxStartwWin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkboxStartwWin.Location = New System.Drawing.Point(24, 221)
        Me.CkboxStartwWin.Name = "CkboxStartwWin"
        Me.CkboxStartwWin.Size = New System.Drawing.Size(172, 24)
        Me.CkboxStartwWin.TabIndex = 11
        Me.CkboxStartwWin.Text = "&Start with Windows"
        Me.CkboxStartwWin.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(142, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "+"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMoffShift)
        Me.GroupBox1.Controls.Add(Me.ComboBoxMoff)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMoffCtrl)
        Me.GroupBox1.Controls.Add(Me.CheckBoxMoffAlt)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 76)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose the hotkey to turn &Monitor off"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(252, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "+"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "+"
        '
        'CheckBoxMoffShift
        '
        Me.CheckBoxMoffShift.AutoSize = True
        Me.CheckBoxMoffShift.Location = New System.Drawing.Point(186, 36)
        Me.CheckBoxMoffShift.Name = "CheckBoxMoffShift"
        Me.CheckBoxMoffShift.Size = New System.Drawing.Size(62, 24)
        Me.CheckBoxMoffShift.TabIndex = 2
        Me.CheckBoxMoffShift.Text = "Shift"
        Me.CheckBoxMoffShift.UseVisualStyleBackColor = True
        '
        'ComboBoxMoff
        '
        Me.ComboBoxMoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMoff.FormattingEnabled = True
        Me.ComboBoxMoff.Items.AddRange(New Object() {"None", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"})
        Me.ComboBoxMoff.Location = New System.Drawing.Point(287, 32)
        Me.ComboBoxMoff.Name = "ComboBoxMoff"
        Me.ComboBoxMoff.Size = New System.Drawing.Size(91, 28)
        Me.ComboBoxMoff.TabIndex = 3
        '
        'CheckBoxMoffCtrl
        '
        Me.CheckBoxMoffCtrl.AutoSize = True
        Me.CheckBoxMoffCtrl.Location = New System.Drawing.Point(12, 36)
        Me.CheckBoxMoffCtrl.Name = "CheckBoxMoffCtrl"
        Me.CheckBoxMoffCtrl.Size = New System.Drawing.Size(55, 24)
        Me.CheckBoxMoffCtrl.TabIndex = 0
        Me.CheckBoxMoffCtrl.Text = "Ctrl"
        Me.CheckBoxMoffCtrl.UseVisualStyleBackColor = True
        '
        'CheckBoxMoffAlt
        '
        Me.CheckBoxMoffAlt.AutoSize = True
        Me.CheckBoxMoffAlt.Location = New System.Drawing.Point(98, 36)
        Me.CheckBoxMoffAlt.Name = "CheckBoxMoffAlt"
        Me.CheckBoxMoffAlt.Size = New System.Drawing.Size(48, 24)
        Me.CheckBoxMoffAlt.TabIndex = 1
        Me.CheckBoxMoffAlt.Text = "Alt"
        Me.CheckBoxMoffAlt.UseVisualStyleBackColor = True
        '
        'ButtonApply
        '
        Me.ButtonApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonApply.Location = New System.Drawing.Point(77, 387)
        Me.ButtonApply.Name = "ButtonApply"
        Me.ButtonApply.Size = New System.Drawing.Size(115, 35)
        Me.ButtonApply.TabIndex = 14
        Me.ButtonApply.Text = "Apply"
        Me.ButtonApply.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(320, 387)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(115, 35)
        Me.ButtonCancel.TabIndex = 15
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'GroupBoxPg1stStart
        '
        Me.GroupBoxPg1stStart.Controls.Add(Me.btnDeselectBoth)
        Me.GroupBoxPg1stStart.Controls.Add(Me.ButtonInfoFirstStart)
        Me.GroupBoxPg1stStart.Controls.Add(Me.RadioBtnStartwMonOffnLock)
        Me.GroupBoxPg1stStart.Controls.Add(Me.RadioBtnStartwMonOff)
        Me.GroupBoxPg1stStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPg1stStart.Location = New System.Drawing.Point(45, 251)
        Me.GroupBoxPg1stStart.Name = "GroupBoxPg1stStart"
        Me.GroupBoxPg1stStart.Size = New System.Drawing.Size(467, 119)
        Me.GroupBoxPg1stStart.TabIndex = 13
        Me.GroupBoxPg1stStart.TabStop = False
        Me.GroupBoxPg1stStart.Text = "When program &First start (or run) :"
        '
        'btnDeselectBoth
        '
        Me.btnDeselectBoth.Location = New System.Drawing.Point(32, 76)
        Me.btnDeselectBoth.Name = "btnDeselectBoth"
        Me.btnDeselectBoth.Size = New System.Drawing.Size(131, 28)
        Me.btnDeselectBoth.TabIndex = 8
        Me.btnDeselectBoth.Text = "Deselect both"
        Me.btnDeselectBoth.UseVisualStyleBackColor = True
        '
        'ButtonInfoFirstStart
        '
        Me.ButtonInfoFirstStart.Location = New System.Drawing.Point(297, 33)
        Me.ButtonInfoFirstStart.Name = "ButtonInfoFirstStart"
        Me.ButtonInfoFirstStart.Size = New System.Drawing.Size(48, 23)
        Me.ButtonInfoFirstStart.TabIndex = 2
        Me.ButtonInfoFirstStart.Text = "?"
        Me.ButtonInfoFirstStart.UseVisualStyleBackColor = True
        '
        'RadioBtnStartwMonOffnLock
        '
        Me.RadioBtnStartwMonOffnLock.AutoSize = True
        Me.RadioBtnStartwMonOffnLock.Location = New System.Drawing.Point(32, 49)
        Me.RadioBtnStartwMonOffnLock.Name = "RadioBtnStartwMonOffnLock"
        Me.RadioBtnStartwMonOffnLock.Size = New System.Drawing.Size(269, 21)
        Me.RadioBtnStartwMonOffnLock.TabIndex = 1
        Me.RadioBtnStartwMonOffnLock.TabStop = True
        Me.RadioBtnStartwMonOffnLock.Text = "Start program &with monitor off and lock"
        Me.RadioBtnStartwMonOffnLock.UseVisualStyleBackColor = True
        '
        'RadioBtnStartwMonOff
        '
        Me.RadioBtnStartwMonOff.AutoSize = True
        Me.RadioBtnStartwMonOff.Location = New System.Drawing.Point(32, 22)
        Me.RadioBtnStartwMonOff.Name = "RadioBtnStartwMonOff"
        Me.RadioBtnStartwMonOff.Size = New System.Drawing.Size(212, 21)
        Me.RadioBtnStartwMonOff.TabIndex = 0
        Me.RadioBtnStartwMonOff.TabStop = True
        Me.RadioBtnStartwMonOff.Text = "Start &program with monitor off"
        Me.RadioBtnStartwMonOff.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "The program icon is here"
        Me.NotifyIcon1.BalloonTipTitle = "Monitor Off and Lock"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Click x 1 for Monitor Off, Double click for Off and Lock"
        Me.NotifyIcon1.Visible = True
        '
        'ButtonInfoStartwWin
        '
        Me.ButtonInfoStartwWin.Location = New System.Drawing.Point(198, 221)
        Me.ButtonInfoStartwWin.Name = "ButtonInfoStartwWin"
        Me.ButtonInfoStartwWin.Size = New System.Drawing.Size(48, 23)
        Me.ButtonInfoStartwWin.TabIndex = 12
        Me.ButtonInfoStartwWin.Text = "?"
        Me.ButtonInfoStartwWin.UseVisualStyleBackColor = True
        '
        'FrmMonitorOffandLock
        '
        Me.AcceptButton = Me.ButtonApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(523, 439)
        Me.Controls.Add(Me.MenuStripAbout)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CkboxStartwWin)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonApply)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.GroupBoxPg1stStart)
        Me.Controls.Add(Me.ButtonInfoStartwWin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMonitorOffandLock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor Off and Lock"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStripAbout.ResumeLayout(False)
        Me.MenuStripAbout.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxPg1stStart.ResumeLayout(False)
        Me.GroupBoxPg1stStart.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxLock As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MenuStripAbout As System.Windows.Forms.MenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WatchInternetHelpVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDragIconHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLockShift As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLockCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLockAlt As System.Windows.Forms.CheckBox
    Friend WithEvents CkboxStartwWin As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxMoffShift As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxMoff As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxMoffCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMoffAlt As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonApply As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPg1stStart As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeselectBoth As System.Windows.Forms.Button
    Friend WithEvents ButtonInfoFirstStart As System.Windows.Forms.Button
    Friend WithEvents RadioBtnStartwMonOffnLock As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnStartwMonOff As System.Windows.Forms.RadioButton
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ButtonInfoStartwWin As System.Windows.Forms.Button

End Class
