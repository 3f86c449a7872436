<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preferences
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preferences))
        Me.grpAudio = New System.Windows.Forms.GroupBox
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnPlay = New System.Windows.Forms.Button
        Me.chkRepeat = New System.Windows.Forms.CheckBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.lblFilename = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.rdWav = New System.Windows.Forms.RadioButton
        Me.rdAlarm = New System.Windows.Forms.RadioButton
        Me.grpMessage = New System.Windows.Forms.GroupBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnFont = New System.Windows.Forms.Button
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.FontDialog = New System.Windows.Forms.FontDialog
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.btnSnooze = New System.Windows.Forms.Button
        Me.MediaPlayer = New AxWMPLib.AxWindowsMediaPlayer
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpAudio.SuspendLayout()
        Me.grpMessage.SuspendLayout()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAudio
        '
        Me.grpAudio.Controls.Add(Me.btnStop)
        Me.grpAudio.Controls.Add(Me.btnPlay)
        Me.grpAudio.Controls.Add(Me.chkRepeat)
        Me.grpAudio.Controls.Add(Me.btnBrowse)
        Me.grpAudio.Controls.Add(Me.lblFilename)
        Me.grpAudio.Controls.Add(Me.CheckBox1)
        Me.grpAudio.Controls.Add(Me.rdWav)
        Me.grpAudio.Controls.Add(Me.rdAlarm)
        Me.grpAudio.Location = New System.Drawing.Point(12, 12)
        Me.grpAudio.Name = "grpAudio"
        Me.grpAudio.Size = New System.Drawing.Size(174, 118)
        Me.grpAudio.TabIndex = 1
        Me.grpAudio.TabStop = False
        Me.grpAudio.Text = "Alarm Style / Audio"
        '
        'btnStop
        '
        Me.btnStop.Image = My.Resources.Resources.stopbtn
        Me.btnStop.Location = New System.Drawing.Point(143, 68)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(25, 23)
        Me.btnStop.TabIndex = 6
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnPlay
        '
        Me.btnPlay.Location = New System.Drawing.Point(100, 68)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(43, 23)
        Me.btnPlay.TabIndex = 5
        Me.btnPlay.Text = "Play"
        Me.btnPlay.UseVisualStyleBackColor = True
        '
        'chkRepeat
        '
        Me.chkRepeat.AutoSize = True
        Me.chkRepeat.Location = New System.Drawing.Point(100, 42)
        Me.chkRepeat.Name = "chkRepeat"
        Me.chkRepeat.Size = New System.Drawing.Size(61, 17)
        Me.chkRepeat.TabIndex = 5
        Me.chkRepeat.Text = "Repeat"
        Me.chkRepeat.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(7, 68)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilename.Location = New System.Drawing.Point(5, 94)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(73, 12)
        Me.lblFilename.TabIndex = 4
        Me.lblFilename.Text = "Audio File Name"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(193, 164)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Repeat"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'rdWav
        '
        Me.rdWav.AutoSize = True
        Me.rdWav.Location = New System.Drawing.Point(7, 42)
        Me.rdWav.Name = "rdWav"
        Me.rdWav.Size = New System.Drawing.Size(68, 17)
        Me.rdWav.TabIndex = 3
        Me.rdWav.Text = "Audio file"
        Me.rdWav.UseVisualStyleBackColor = True
        '
        'rdAlarm
        '
        Me.rdAlarm.AutoSize = True
        Me.rdAlarm.Checked = True
        Me.rdAlarm.Location = New System.Drawing.Point(7, 19)
        Me.rdAlarm.Name = "rdAlarm"
        Me.rdAlarm.Size = New System.Drawing.Size(83, 17)
        Me.rdAlarm.TabIndex = 2
        Me.rdAlarm.TabStop = True
        Me.rdAlarm.Text = "Alarm sound"
        Me.rdAlarm.UseVisualStyleBackColor = True
        '
        'grpMessage
        '
        Me.grpMessage.Controls.Add(Me.btnReset)
        Me.grpMessage.Controls.Add(Me.btnFont)
        Me.grpMessage.Controls.Add(Me.txtMessage)
        Me.grpMessage.Location = New System.Drawing.Point(12, 136)
        Me.grpMessage.Name = "grpMessage"
        Me.grpMessage.Size = New System.Drawing.Size(174, 92)
        Me.grpMessage.TabIndex = 1
        Me.grpMessage.TabStop = False
        Me.grpMessage.Text = "Alarm Message"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(90, 54)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 8
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(9, 54)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(75, 23)
        Me.btnFont.TabIndex = 7
        Me.btnFont.Text = "Font"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.Color.Black
        Me.txtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.txtMessage.Location = New System.Drawing.Point(7, 19)
        Me.txtMessage.MaximumSize = New System.Drawing.Size(158, 30)
        Me.txtMessage.MaxLength = 50
        Me.txtMessage.MinimumSize = New System.Drawing.Size(158, 20)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(158, 20)
        Me.txtMessage.TabIndex = 6
        Me.txtMessage.Text = "Type your message here.."
        '
        'FontDialog
        '
        Me.FontDialog.Color = System.Drawing.Color.Transparent
        Me.FontDialog.ShowColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "mp3 files (*.mp3)|*.mp3|WAV files (*.wav)|*.wav|WMA files (*.wma)|*.wma"
        '
        'btnSnooze
        '
        Me.btnSnooze.Location = New System.Drawing.Point(21, 234)
        Me.btnSnooze.Name = "btnSnooze"
        Me.btnSnooze.Size = New System.Drawing.Size(75, 23)
        Me.btnSnooze.TabIndex = 9
        Me.btnSnooze.Text = "Set Snooze"
        Me.btnSnooze.UseVisualStyleBackColor = True
        '
        'MediaPlayer
        '
        Me.MediaPlayer.Enabled = True
        Me.MediaPlayer.Location = New System.Drawing.Point(184, 234)
        Me.MediaPlayer.Name = "MediaPlayer"
        Me.MediaPlayer.OcxState = CType(resources.GetObject("MediaPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaPlayer.Size = New System.Drawing.Size(11, 23)
        Me.MediaPlayer.TabIndex = 10
        Me.MediaPlayer.Visible = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(102, 234)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "OK"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Preferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(199, 273)
        Me.Controls.Add(Me.MediaPlayer)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSnooze)
        Me.Controls.Add(Me.grpMessage)
        Me.Controls.Add(Me.grpAudio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Preferences"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences"
        Me.grpAudio.ResumeLayout(False)
        Me.grpAudio.PerformLayout()
        Me.grpMessage.ResumeLayout(False)
        Me.grpMessage.PerformLayout()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAudio As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents rdWav As System.Windows.Forms.RadioButton
    Friend WithEvents rdAlarm As System.Windows.Forms.RadioButton
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents grpMessage As System.Windows.Forms.GroupBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents btnSnooze As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents MediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents btnStop As System.Windows.Forms.Button
End Class
