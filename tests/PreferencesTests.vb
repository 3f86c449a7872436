''' <summary>
''' Exercises the Preferences dialog: the audio file, the Play and Stop buttons, the message and its
''' font, and the snooze length. OpenPreferences returns a running Program with Preferences reset to
''' a fresh install and opened modally. Because of that, tests post clicks that open further dialogs
''' and use Answer to click through them. Answer also waits for the posted click to finish. The
''' caller disposes the Program, and most tests end by answering Preferences with OK.
''' </summary>
Public Class PreferencesTests
    ''' <summary>Opens Preferences from the Options menu, as a fresh install has it: no audio file chosen.</summary>
    Private Shared Function OpenPreferences() As Program
        Dim p As New Program()
        p.Run(Sub()
                  With App.Forms.Preferences
                      ' Resets the label, the chosen file and the sound choice, because settings
                      ' saved by earlier runs would otherwise be restored.
                      .lblFilename.Text = "Audio File Name" : .OpenFileDialog.FileName = "" : .rdAlarm.Checked = True
                      ' Mono's file dialog would otherwise start in the last folder that an earlier run left in the home folder.
                      .OpenFileDialog.InitialDirectory = IO.Path.GetDirectoryName(Program.AudioFile)
                  End With
              End Sub)
        ' Posted because Preferences opens as a modal dialog, which blocks the click until it
        ' closes.
        p.Post(Sub() App.Forms.Alarm.PreferencesToolStripMenuItem1.PerformClick())
        Program.WaitFor(Function() p.Run(Function() App.Forms.Preferences.Visible))
        Return p
    End Function

    <Fact>
    Public Sub AudioFile_BrowsePicksAndPlaysIt_StopStops_PlayPlaysAgain()
        Using p = OpenPreferences()
            ' Browse opens the file dialog modally, so it is posted, and AnswerFile types the path
            ' into the dialog and clicks Open.
            p.Post(Sub() App.Forms.Preferences.btnBrowse.PerformClick())
            p.AnswerFile(Program.AudioFile)
            p.Run(Sub()
                      With App.Forms.Preferences
                          ' Choosing a file selects the audio-file option, shows the path and
                          ' starts playing it.
                          Assert.True(.rdWav.Checked)
                          Assert.Equal(Program.AudioFile, .lblFilename.Text)
                          Assert.Equal(Program.AudioFile, .MediaPlayer.URL)
                          .btnStop.PerformClick()
                          Assert.Equal("", .MediaPlayer.URL)
                          .btnPlay.PerformClick()
                          Assert.Equal(Program.AudioFile, .MediaPlayer.URL)
                      End With
                  End Sub)
            ' Closing with OK also ends the posted menu click that opened Preferences.
            p.Answer("Preferences", "OK")
            ' Closing Preferences stops the file that was playing.
            Assert.Equal("", p.Run(Function() App.Forms.Preferences.MediaPlayer.URL))
        End Using
    End Sub

    ''' <summary>OK, or the title bar's close, with "Audio file" and no file chosen, after Repeat looped the
    ''' alarm sound.</summary>
    <Theory>
    <InlineData("OK")>
    <InlineData("title bar")>
    Public Sub AudioFile_NotChosen_PlaySaysSo_AndClosingFallsBackToTheAlarmSound_AndStopsItsRepeat(way As String)
        Using p = OpenPreferences()
            p.Run(Sub()
                      ' With the built-in sound chosen, checking Repeat starts that sound.
                      App.Forms.Preferences.chkRepeat.Checked = True
                      Assert.True(Program.Sounding())
                      App.Forms.Preferences.rdWav.Checked = True
                  End Sub)
            p.Post(Sub() App.Forms.Preferences.btnPlay.PerformClick())
            ' Play with no file chosen shows an error, and nothing is handed to the player.
            Assert.Equal("Please select an audio file before playing", p.Answer("Error", "OK"))
            Assert.Equal("", p.Run(Function() App.Forms.Preferences.MediaPlayer.URL))
            p.Post(Sub() If way = "OK" Then App.Forms.Preferences.btnClose.PerformClick() Else App.Forms.Preferences.Close())
            ' Closing with no file shows a second error, then falls back to the built-in sound,
            ' and the Repeat sound that was playing stops.
            Assert.Equal("Please select an audio file", p.Answer("Error", "OK"))
            Assert.True(p.Run(Function() App.Forms.Preferences.rdAlarm.Checked))
            Program.WaitFor(Function() Not p.Run(Function() App.Forms.Preferences.Visible))
            Assert.False(p.Run(Function() Program.Sounding()))
        End Using
    End Sub

    <Fact>
    Public Sub Message_AClickEmptiesTheStartingTextOnly_FontSetsFontAndColour_ResetEmptiesIt()
        Using p = OpenPreferences()
            p.Run(Sub()
                      With App.Forms.Preferences
                          ' The starting text is emptied by a click, while text the user typed is
                          ' kept.
                          For Each typed In {"Type your message here..", "Wake up"}
                              .txtMessage.Text = typed
                              Program.Raise(.txtMessage, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                              Assert.Equal(If(typed = "Wake up", typed, ""), .txtMessage.Text)
                          Next
                          .btnReset.PerformClick()
                          Assert.Equal("", .txtMessage.Text)
                          ' Set before the font dialog opens, so its OK must carry red into the
                          ' message.
                          .FontDialog.Color = Color.Red
                      End With
                  End Sub)
            p.Post(Sub() App.Forms.Preferences.btnFont.PerformClick())
            p.Answer("Font", "OK")
            p.Run(Sub()
                      With App.Forms.Preferences
                          Assert.Equal(Color.Red, .txtMessage.ForeColor)
                          ' The message takes the font that the dialog holds after OK.
                          Assert.Equal(.FontDialog.Font, .txtMessage.Font)
                      End With
                  End Sub)
            p.Answer("Preferences", "OK")
        End Using
    End Sub

    <Fact>
    Public Sub SetSnooze_SetsTheMinutesThatTheAlertsSnoozeUses()
        Using p = OpenPreferences()
            p.Post(Sub() App.Forms.Preferences.btnSnooze.PerformClick())
            ' Sets 12 minutes in the snooze dialog just before its OK is clicked.
            p.Answer("Snooze", "OK", Sub(f) CType(f, DaltaTra.Snooze).NumericUpDown1.Value = 12)
            p.Answer("Preferences", "OK")
            p.Run(Sub()
                      ' Opened after Preferences has closed, so Snooze uses the saved 12 minutes.
                      App.Forms.Notify.Show()
                      Dim before = TimeOfDay
                      App.Forms.Notify.btnSnooze.PerformClick()
                      Program.AssertArmedIn(12, before)
                  End Sub)
        End Using
    End Sub
End Class
