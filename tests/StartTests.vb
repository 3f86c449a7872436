''' <summary>
''' Checks what a start of the program shows and what it restores. One test reads the clock box a
''' few times to see that it follows the time of day. The other sets alarm and Preferences values,
''' leaves the program by each way out, reloads the saved settings and starts a second program. Both
''' programs run one after the other, never together, and the second must show the values the first
''' set.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_ClockBoxShowsTheTimeOfDayEachSecond()
        Using p As New Program()
            ' The clock box may be empty right after start, so the test waits for a first time
            ' before reading it.
            Program.WaitFor(Function() p.Run(Function() App.Forms.Alarm.TimeBox.Text <> ""))
            Dim first = p.Run(Function() App.Forms.Alarm.TimeBox.Text)
            ' The first time shown must trail the real time by 0 to 2 seconds.
            Assert.InRange((Now.TimeOfDay - Date.Parse(first).TimeOfDay).TotalSeconds, 0, 2)
            ' Waits up to 3 seconds for the text to change, which shows it updates.
            Program.WaitFor(Function() p.Run(Function() App.Forms.Alarm.TimeBox.Text) <> first, 3)
        End Using
    End Sub

    ''' <summary>What the program saves on its way out, the next start restores; the last
    ''' three ways out are taken after the window was minimised to the tray, the first of them once it is back.</summary>
    <Theory>
    <InlineData("File, Exit")>
    <InlineData("File, Exit after the tray")>
    <InlineData("title bar")>
    <InlineData("title bar, with a second typed after Set Alarm")>
    <InlineData("tray Exit")>
    <InlineData("alert Close")>
    Public Sub WayOut_SavesSettings_NextStartRestoresThem(wayOut As String)
        Dim file = Program.AudioFile
        Dim font As New Font(FontFamily.GenericSerif, 12, FontStyle.Italic)
        ' Only the last title-bar case types a second after Set Alarm.
        Dim typed = wayOut.EndsWith("typed after Set Alarm")
        Using p As New Program()
            ' "File, Exit after the tray", "tray Exit" and "alert Close" go to the tray first.
            If wayOut <> "File, Exit" AndAlso Not wayOut.StartsWith("title bar") Then
                Dim hidden = False
                ' Set once the window has left the taskbar, which is how reaching the tray is
                ' detected.
                p.Run(Sub() AddHandler App.Forms.Alarm.SizeChanged, Sub() hidden = Not App.Forms.Alarm.ShowInTaskbar)
                p.Minimise()
                Program.WaitFor(Function() hidden)
            End If
            If wayOut = "File, Exit after the tray" Then
                p.Run(Sub() App.Forms.Alarm.OpenToolStripMenuItem.PerformClick())
                Program.WaitFor(Function() p.Shown())
            End If
            ' Set after the trip to the tray, which under Mono can raise Load again and restore the saved ones.
            p.Run(Sub()
                      With App.Forms.Alarm
                          .numHour.Value = 7 : .numMin.Value = 5 : .numSec.Value = 3 : .cmdDay.Text = "PM"
                          If typed Then
                              ' Set Alarm fills the emptied box with 0, and Mono's Value then stays 0 while 3 is typed;
                              ' the minute box is left empty.
                              Program.Empty(.numSec) : .btnSet.PerformClick() : .btnOff.PerformClick()
                              ' The minute box is emptied after Off Alarm, and the restored minute
                              ' is expected to read 0.
                              .numSec.Controls.OfType(Of TextBox).Single().Text = "3" : Program.Empty(.numMin)
                          End If
                      End With
                      With App.Forms.Preferences
                          ' The message is the way out itself, so a value left over from another
                          ' case cannot pass.
                          .txtMessage.Text = wayOut : .txtMessage.ForeColor = Color.Red : .txtMessage.Font = font
                          .rdWav.Checked = True : .OpenFileDialog.FileName = file : .lblFilename.Text = file
                      End With
                  End Sub)
            p.Run(Sub()
                      With App.Forms.Alarm
                          Select Case wayOut
                              Case "File, Exit", "File, Exit after the tray" : .ExitToolStripMenuItem.PerformClick()
                              Case "title bar", "title bar, with a second typed after Set Alarm" : .Close()
                              Case "tray Exit" : .ExitToolStripMenuItem1.PerformClick()
                              Case "alert Close"
                                  ' With the item checked, closing the alert ends the program.
                                  .CloseAfterAlarmToolStripMenuItem.Checked = True
                                  App.Forms.Notify.Show()
                                  App.Forms.Notify.btnClose.PerformClick()
                          End Select
                      End With
                  End Sub)
            Assert.True(p.Ended())
        End Using
        ' Reloads the saved settings, so the second program reads what the first one wrote rather
        ' than values still held in memory.
        DaltaTra.My.MySettings.Default.Reload()
        Using p As New Program()
            p.Run(Sub()
                      With App.Forms.Alarm
                          ' Hour 7, seconds 3 and PM are restored; the minute is 5, or 0 when the
                          ' emptied box was saved.
                          Assert.Equal({"7", If(typed, "0", "5"), "3", "PM"}, { .numHour.Text, .numMin.Text, .numSec.Text, .cmdDay.Text})
                      End With
                      With App.Forms.Preferences
                          Assert.Equal(wayOut, .txtMessage.Text)
                          ' The colour is compared by ARGB, and the font only by size and style.
                          Assert.Equal(Color.Red.ToArgb(), .txtMessage.ForeColor.ToArgb())
                          Assert.Equal({font.Size, font.Style}, { .txtMessage.Font.Size, .txtMessage.Font.Style})
                          Assert.True(.rdWav.Checked)
                          Assert.Equal({file, file}, { .OpenFileDialog.FileName, .lblFilename.Text})
                      End With
                  End Sub)
        End Using
    End Sub
End Class
