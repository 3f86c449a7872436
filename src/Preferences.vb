''' <summary>
''' Handles a preferences form that picks between a built-in alarm sound and a user-chosen audio
''' file, and sets the message box's font. The built-in sound plays through My.Computer.Audio from a
''' fixed path, once when chosen or looped while Repeat and Alarm are both checked. A browsed file
''' goes to MediaPlayer by its URL, and lblFilename keeps that path for later checks. The Close
''' button and the closing form both fall back to the built-in alarm when the file option has no
''' file.
''' </summary>
Public Class Preferences

    Private Sub rdAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdAlarm.Click

        My.Computer.Audio.Play("C:/Program Files/DaltaTra/alarm.wav")

    End Sub

    Private Sub chkRepeat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRepeat.CheckedChanged

        ' Stop runs whenever Repeat and Alarm aren't both checked, so unchecking Repeat ends the
        ' loop.
        If chkRepeat.Checked And rdAlarm.Checked Then
            My.Computer.Audio.Play("C:/Program Files/DaltaTra/alarm.wav", AudioPlayMode.BackgroundLoop)
        Else : My.Computer.Audio.Stop()
        End If

    End Sub


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' The file option is selected before the dialog opens, so it stays selected even if the
        ' dialog is cancelled.
        rdWav.Checked = True


        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblFilename.Text = OpenFileDialog.FileName

            MediaPlayer.URL = OpenFileDialog.FileName

        End If


    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click


        ' The label matches the dialog's FileName only after a successful browse, so anything else
        ' shows the warning.
        If lblFilename.Text = OpenFileDialog.FileName Then
            MediaPlayer.URL = OpenFileDialog.FileName

        Else
            MessageBox.Show("Please select an audio file before playing", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click

        MediaPlayer.close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' "Audio File Name" is the label's starting text; setting Checked in code raises no Click,
        ' so no alarm sounds here.
        If lblFilename.Text = "Audio File Name" And rdWav.Checked = True Then
            MessageBox.Show("Please select an audio file", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdAlarm.Checked = True

        End If

        MediaPlayer.close()

    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        If FontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtMessage.Font = FontDialog.Font
            txtMessage.ForeColor = FontDialog.Color

        End If

    End Sub

    Private Sub txtMessage_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMessage.MouseClick

        ' A click empties the box only while it holds the starting text, so a typed message stays.
        If txtMessage.Text = "Type your message here.." Then txtMessage.Clear()

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        ' The starting text isn't restored, so later clicks no longer clear the box.
        txtMessage.Clear()

    End Sub

    Private Sub btnSnooze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnooze.Click

        If Snooze.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Snooze.NumericUpDown1.Update()
        End If

    End Sub

    Private Sub Preferences_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Same fallback as the Close button.
        If lblFilename.Text = "Audio File Name" And rdWav.Checked = True Then
            MessageBox.Show("Please select an audio file", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdAlarm.Checked = True

        End If

        ' Stops the built-in sound too, which Repeat loops.
        My.Computer.Audio.Stop()
        MediaPlayer.close()

    End Sub
End Class
