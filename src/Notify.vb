Public Class Notify

    ''' <summary>
    ''' Message, font and colour are read from the Preferences controls at load, so later edits
    ''' there don't reach an open window.
    ''' </summary>
    Private Sub Notify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Preferences.txtMessage.Text
        Label1.Font = Preferences.txtMessage.Font
        Label1.ForeColor = Preferences.txtMessage.ForeColor

        If Preferences.rdAlarm.Checked Then
            ' BackgroundLoop repeats until My.Computer.Audio.Stop is called, so each exit path
            ' calls it.
            My.Computer.Audio.Play("C:/Program Files/DaltaTra/alarm.wav", AudioPlayMode.BackgroundLoop)
        End If

        If Preferences.rdWav.Checked Then
            Preferences.MediaPlayer.URL = Preferences.OpenFileDialog.FileName
        End If

        If Preferences.rdWav.Checked And Preferences.chkRepeat.Checked Then
            ' Loop mode plays the file again each time it ends, until Notify_FormClosed ends it.
            Preferences.MediaPlayer.settings.setMode("loop", True)
        End If
    End Sub

    Private Sub btnSnooze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnooze.Click

        'Begin Snooze
        Alarm.lblState.Text = "Alarm on : [" & TimeOfDay.AddMinutes(Snooze.NumericUpDown1.Value) & "]"
        My.Computer.Audio.Stop()
        Preferences.MediaPlayer.close()
        Me.Close()
        'End Snooze

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        My.Computer.Audio.Stop()
        ' When checked, the whole application exits instead of only this window.
        If Alarm.CloseAfterAlarmToolStripMenuItem.Checked Then
            My.Computer.Audio.Stop()
            Preferences.MediaPlayer.close()
            Alarm.Close()
            Application.Exit()
        Else
            My.Computer.Audio.Stop()
            Preferences.MediaPlayer.close()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including the title-bar button, so the built-in sound and the chosen
    ''' audio file stop too, and the file's loop mode ends.
    ''' </summary>
    Private Sub Notify_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Computer.Audio.Stop()
        Preferences.MediaPlayer.close()
        Preferences.MediaPlayer.settings.setMode("loop", False)
    End Sub
End Class
