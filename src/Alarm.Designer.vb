<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alarm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Alarm))
        Me.menuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SkinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAfterAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.PreferencesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EasyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WakeUpIn5MinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WakeUpIn10MinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WakeUpIn15MinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WakeUpIn20MinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.trayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.taskbarStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreferencesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeBox = New System.Windows.Forms.TextBox
        Me.cmdDay = New System.Windows.Forms.ComboBox
        Me.btnSet = New System.Windows.Forms.Button
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.numSec = New System.Windows.Forms.NumericUpDown
        Me.numHour = New System.Windows.Forms.NumericUpDown
        Me.numMin = New System.Windows.Forms.NumericUpDown
        Me.lblState = New System.Windows.Forms.Label
        Me.btnOff = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.trayIcon2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.menuStrip.SuspendLayout()
        Me.taskbarStrip.SuspendLayout()
        CType(Me.numSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuStrip
        '
        Me.menuStrip.BackColor = System.Drawing.Color.LightGray
        Me.menuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.EasyToolStripMenuItem})
        Me.menuStrip.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip.Name = "menuStrip"
        Me.menuStrip.Size = New System.Drawing.Size(209, 24)
        Me.menuStrip.TabIndex = 0
        Me.menuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SkinToolStripMenuItem, Me.CloseAfterAlarmToolStripMenuItem, Me.ToolStripSeparator6, Me.PreferencesToolStripMenuItem1})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'SkinToolStripMenuItem
        '
        Me.SkinToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultToolStripMenuItem, Me.BlueToolStripMenuItem, Me.RedToolStripMenuItem, Me.GreenToolStripMenuItem, Me.PurpleToolStripMenuItem, Me.PinkToolStripMenuItem, Me.OrangeToolStripMenuItem})
        Me.SkinToolStripMenuItem.Name = "SkinToolStripMenuItem"
        Me.SkinToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SkinToolStripMenuItem.Text = "Skin"
        '
        'DefaultToolStripMenuItem
        '
        Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
        Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DefaultToolStripMenuItem.Text = "Default (Black)"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.BlueToolStripMenuItem.Text = "Blue"
        '
        'RedToolStripMenuItem
        '
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RedToolStripMenuItem.Text = "Red"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.GreenToolStripMenuItem.Text = "Green"
        '
        'PurpleToolStripMenuItem
        '
        Me.PurpleToolStripMenuItem.Name = "PurpleToolStripMenuItem"
        Me.PurpleToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PurpleToolStripMenuItem.Text = "Purple"
        '
        'PinkToolStripMenuItem
        '
        Me.PinkToolStripMenuItem.Name = "PinkToolStripMenuItem"
        Me.PinkToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PinkToolStripMenuItem.Text = "Pink"
        '
        'OrangeToolStripMenuItem
        '
        Me.OrangeToolStripMenuItem.Name = "OrangeToolStripMenuItem"
        Me.OrangeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.OrangeToolStripMenuItem.Text = "Orange"
        '
        'CloseAfterAlarmToolStripMenuItem
        '
        Me.CloseAfterAlarmToolStripMenuItem.Name = "CloseAfterAlarmToolStripMenuItem"
        Me.CloseAfterAlarmToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CloseAfterAlarmToolStripMenuItem.Text = "Close After Alarm"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(164, 6)
        '
        'PreferencesToolStripMenuItem1
        '
        Me.PreferencesToolStripMenuItem1.Name = "PreferencesToolStripMenuItem1"
        Me.PreferencesToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.PreferencesToolStripMenuItem1.Text = "Preferences"
        '
        'EasyToolStripMenuItem
        '
        Me.EasyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WakeUpIn5MinsToolStripMenuItem, Me.WakeUpIn10MinsToolStripMenuItem, Me.WakeUpIn15MinsToolStripMenuItem, Me.WakeUpIn20MinsToolStripMenuItem})
        Me.EasyToolStripMenuItem.Name = "EasyToolStripMenuItem"
        Me.EasyToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.EasyToolStripMenuItem.Text = "Easy"
        '
        'WakeUpIn5MinsToolStripMenuItem
        '
        Me.WakeUpIn5MinsToolStripMenuItem.Name = "WakeUpIn5MinsToolStripMenuItem"
        Me.WakeUpIn5MinsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.WakeUpIn5MinsToolStripMenuItem.Text = "Wake up in 5 mins"
        '
        'WakeUpIn10MinsToolStripMenuItem
        '
        Me.WakeUpIn10MinsToolStripMenuItem.Name = "WakeUpIn10MinsToolStripMenuItem"
        Me.WakeUpIn10MinsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.WakeUpIn10MinsToolStripMenuItem.Text = "Wake up in 10 mins"
        '
        'WakeUpIn15MinsToolStripMenuItem
        '
        Me.WakeUpIn15MinsToolStripMenuItem.Name = "WakeUpIn15MinsToolStripMenuItem"
        Me.WakeUpIn15MinsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.WakeUpIn15MinsToolStripMenuItem.Text = "Wake up in 15 mins"
        '
        'WakeUpIn20MinsToolStripMenuItem
        '
        Me.WakeUpIn20MinsToolStripMenuItem.Name = "WakeUpIn20MinsToolStripMenuItem"
        Me.WakeUpIn20MinsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.WakeUpIn20MinsToolStripMenuItem.Text = "Wake up in 20 mins"
        '
        'trayIcon
        '
        Me.trayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.trayIcon.BalloonTipText = "Alarm is enabled"
        Me.trayIcon.BalloonTipTitle = "DaltaTra"
        Me.trayIcon.ContextMenuStrip = Me.taskbarStrip
        Me.trayIcon.Icon = CType(resources.GetObject("trayIcon.Icon"), System.Drawing.Icon)
        Me.trayIcon.Text = "DaltaTra"
        Me.trayIcon.Visible = True
        '
        'taskbarStrip
        '
        Me.taskbarStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolTip
        Me.taskbarStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.PreferencesToolStripMenuItem2, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.taskbarStrip.Name = "ContextMenuStrip1"
        Me.taskbarStrip.Size = New System.Drawing.Size(136, 98)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'PreferencesToolStripMenuItem2
        '
        Me.PreferencesToolStripMenuItem2.Name = "PreferencesToolStripMenuItem2"
        Me.PreferencesToolStripMenuItem2.Size = New System.Drawing.Size(135, 22)
        Me.PreferencesToolStripMenuItem2.Text = "Preferences"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(132, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'TimeBox
        '
        Me.TimeBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TimeBox.BackColor = System.Drawing.Color.Black
        Me.TimeBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimeBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeBox.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.TimeBox.Location = New System.Drawing.Point(27, 42)
        Me.TimeBox.Name = "TimeBox"
        Me.TimeBox.ReadOnly = True
        Me.TimeBox.Size = New System.Drawing.Size(151, 31)
        Me.TimeBox.TabIndex = 1
        Me.TimeBox.TabStop = False
        Me.TimeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDay
        '
        Me.cmdDay.FormattingEnabled = True
        Me.cmdDay.Items.AddRange(New Object() {"AM", "PM"})
        Me.cmdDay.Location = New System.Drawing.Point(136, 79)
        Me.cmdDay.Name = "cmdDay"
        Me.cmdDay.Size = New System.Drawing.Size(42, 21)
        Me.cmdDay.TabIndex = 4
        Me.cmdDay.Text = "AM"
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(27, 115)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(151, 28)
        Me.btnSet.TabIndex = 5
        Me.btnSet.Text = "Set Alarm"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 1000
        '
        'numSec
        '
        Me.numSec.Location = New System.Drawing.Point(95, 79)
        Me.numSec.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numSec.Name = "numSec"
        Me.numSec.Size = New System.Drawing.Size(34, 20)
        Me.numSec.TabIndex = 3
        Me.numSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numHour
        '
        Me.numHour.BackColor = System.Drawing.SystemColors.Window
        Me.numHour.ImeMode = System.Windows.Forms.ImeMode.AlphaFull
        Me.numHour.Location = New System.Drawing.Point(27, 79)
        Me.numHour.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numHour.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numHour.Name = "numHour"
        Me.numHour.Size = New System.Drawing.Size(34, 20)
        Me.numHour.TabIndex = 1
        Me.numHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numHour.ThousandsSeparator = True
        Me.numHour.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numMin
        '
        Me.numMin.Location = New System.Drawing.Point(61, 79)
        Me.numMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numMin.Name = "numMin"
        Me.numMin.Size = New System.Drawing.Size(34, 20)
        Me.numMin.TabIndex = 2
        Me.numMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblState
        '
        Me.lblState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblState.Location = New System.Drawing.Point(27, 157)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(151, 23)
        Me.lblState.TabIndex = 12
        Me.lblState.Text = "Alarm not activated..."
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOff
        '
        Me.btnOff.Location = New System.Drawing.Point(27, 115)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(151, 28)
        Me.btnOff.TabIndex = 2
        Me.btnOff.Text = "Off Alarm"
        Me.btnOff.UseVisualStyleBackColor = True
        Me.btnOff.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'trayIcon2
        '
        Me.trayIcon2.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.trayIcon2.BalloonTipText = "Alarm is off"
        Me.trayIcon2.BalloonTipTitle = "DaltaTra"
        Me.trayIcon2.ContextMenuStrip = Me.taskbarStrip
        Me.trayIcon2.Icon = CType(resources.GetObject("trayIcon2.Icon"), System.Drawing.Icon)
        Me.trayIcon2.Text = "DaltaTra"
        '
        'Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.DaltaTra.My.Resources.Resources.back
        Me.ClientSize = New System.Drawing.Size(209, 235)
        Me.Controls.Add(Me.menuStrip)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.numHour)
        Me.Controls.Add(Me.btnOff)
        Me.Controls.Add(Me.numMin)
        Me.Controls.Add(Me.TimeBox)
        Me.Controls.Add(Me.cmdDay)
        Me.Controls.Add(Me.numSec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.menuStrip
        Me.MaximizeBox = False
        Me.Name = "Alarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DaltaTra"
        Me.menuStrip.ResumeLayout(False)
        Me.menuStrip.PerformLayout()
        Me.taskbarStrip.ResumeLayout(False)
        CType(Me.numSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAfterAlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WakeUpIn5MinsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WakeUpIn15MinsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WakeUpIn20MinsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WakeUpIn10MinsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PreferencesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmdDay As System.Windows.Forms.ComboBox
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents TimeBox As System.Windows.Forms.TextBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents numSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents taskbarStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents btnOff As System.Windows.Forms.Button
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SkinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents trayIcon2 As System.Windows.Forms.NotifyIcon

End Class
