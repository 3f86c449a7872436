''' <summary>
''' Drives the alarm window in a running copy of the program. Each test starts a fresh Program and
''' does its clicks and reads inside Run, on the program's thread. From the test thread it waits for
''' whatever opens later, such as the alert or a modal dialog. Most tests first arm through
''' SetAlarm, which fills the hour, minute, second and AM/PM controls and clicks Set Alarm. They
''' then act and use Armed to read the resulting state. The tests cover the label's format,
''' disarming, the quick wake items, the alert's sound and buttons, skins, the tray and About.
''' </summary>
Public Class AlarmTests
    ''' <summary>
    ''' Sets all four controls before the click, so Set Alarm reads the whole time at once; day must
    ''' be text the AM/PM box accepts, such as "AM" or "PM".
    ''' </summary>
    Private Shared Sub SetAlarm(hour As Integer, min As Integer, sec As Integer, day As String)
        With App.Forms.Alarm
            .numHour.Value = hour : .numMin.Value = min : .numSec.Value = sec : .cmdDay.Text = day
            .btnSet.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Armed means the Off Alarm button shows and the label starts with the armed prefix.
    ''' </summary>
    Private Shared Function Armed() As Boolean
        With App.Forms.Alarm
            ' Each call also checks that Set Alarm and Off Alarm never show together or are both
            ' hidden, whatever the state.
            Assert.Equal(.btnSet.Visible, Not .btnOff.Visible)
            Return .btnOff.Visible AndAlso .lblState.Text.StartsWith("Alarm on : [")
        End With
    End Function

    ''' <summary>
    ''' The hour is shown as given, while minutes and seconds get two digits; for example 7, 5, 3 AM
    ''' reads "7:05:03 AM", and hour 12 with AM stays "12:05:30 AM".
    ''' </summary>
    <Theory>
    <InlineData(7, 5, 3, "AM", "7:05:03 AM")>
    <InlineData(7, 12, 3, "PM", "7:12:03 PM")>
    <InlineData(12, 5, 30, "AM", "12:05:30 AM")>
    <InlineData(10, 45, 30, "PM", "10:45:30 PM")>
    Public Sub SetAlarm_LabelPadsMinutesAndSecondsNotTheHour(hour As Integer, min As Integer, sec As Integer, day As String, shown As String)
        Using p As New Program()
            p.Run(Sub()
                      SetAlarm(hour, min, sec, day)
                      Assert.True(Armed())
                      Assert.Equal("Alarm on : [" & shown & "]", App.Forms.Alarm.lblState.Text)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SetAlarm_FillsEmptiedBoxesBeforeReadingTheTime_AndReadsTheNumbersTheBoxesShow()
        Using p As New Program()
            p.Run(Sub()
                      With App.Forms.Alarm
                          .numHour.Value = 7 : .numMin.Value = 5 : .numSec.Value = 3 : .cmdDay.Text = "AM"
                          ' The boxes are emptied through their inner text boxes, so their Value
                          ' still holds 7, 5 and 3; the label below shows that Set Alarm used what
                          ' the boxes show instead.
                          Program.Empty(.numHour) : Program.Empty(.numMin) : Program.Empty(.numSec)
                          .btnSet.PerformClick()
                          ' After the fill, the emptied hour box reads 1 and the minute and second
                          ' boxes read 0.
                          Assert.Equal("Alarm on : [1:00:00 AM]", .lblState.Text)
                          ' Typed after the fill, 45 leaves Mono's Value at 0.
                          .btnOff.PerformClick()
                          ' Writing straight into the inner text box changes what the box shows
                          ' without going through Value.
                          .numSec.Controls.OfType(Of TextBox).Single().Text = "45"
                          .btnSet.PerformClick()
                          ' Only the seconds change, from 00 to 45, so Set Alarm read the typed
                          ' text.
                          Assert.Equal("Alarm on : [1:00:45 AM]", .lblState.Text)
                      End With
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OffAlarm_OrAnyChangeOrClickOfTheTime_Disarms()
        Using p As New Program()
            p.Run(Sub()
                      With App.Forms.Alarm
                          ' Each way is keyed by a name that the failing assert reports; 1 -
                          ' SelectedIndex flips the AM/PM box between its first two items, 0 to 1
                          ' or 1 to 0.
                          Dim ways As New Dictionary(Of String, Action) From {
                              {"Off Alarm", Sub() .btnOff.PerformClick()},
                              {"hour", Sub() .numHour.Value = 8}, {"minute", Sub() .numMin.Value = 6},
                              {"second", Sub() .numSec.Value = 4}, {"AM/PM", Sub() .cmdDay.SelectedIndex = 1 - .cmdDay.SelectedIndex},
                              {"hour click", Sub() Program.Raise(.numHour, "OnClick", EventArgs.Empty)},
                              {"minute click", Sub() Program.Raise(.numMin, "OnClick", EventArgs.Empty)},
                              {"second click", Sub() Program.Raise(.numSec, "OnClick", EventArgs.Empty)}}
                          For Each way In ways
                              ' Re-arms at the start of every round, so each way is tried on an
                              ' armed alarm regardless of what the previous way left.
                              SetAlarm(7, 5, 3, "AM")
                              Assert.True(Armed())
                              way.Value.Invoke()
                              Assert.False(Armed(), way.Key)
                              Assert.Equal("Alarm not activated...", .lblState.Text)
                          Next
                      End With
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub QuickWake_ArmsAtNowPlusTheItemsMinutes()
        Using p As New Program()
            p.Run(Sub()
                      With App.Forms.Alarm
                          ' The four items run in order; 5 * (i + 1) gives 5, 10, 15 and 20
                          ' minutes for i from 0 to 3.
                          Dim items = { .WakeUpIn5MinsToolStripMenuItem, .WakeUpIn10MinsToolStripMenuItem, .WakeUpIn15MinsToolStripMenuItem, .WakeUpIn20MinsToolStripMenuItem}
                          For i = 0 To 3
                              ' Turns the alarm off first, so each item arms from the unarmed
                              ' state.
                              .btnOff.PerformClick()
                              ' Taken before the click, so the armed time must fall between before
                              ' plus the minutes and the time of day after the click plus the
                              ' minutes.
                              Dim before = TimeOfDay
                              items(i).PerformClick()
                              Assert.True(Armed())
                              Program.AssertArmedIn(5 * (i + 1), before)
                          Next
                      End With
                  End Sub)
        End Using
    End Sub

    ''' <summary>The alert opens at the armed second with the Preferences message and the
    ''' built-in sound, also on a tick a second late and with a 24-hour culture; its Close, or the title
    ''' bar's, stops the sound, closes it and leaves the program running.</summary>
    <Theory>
    <InlineData("en-US", 0, "Close")>
    <InlineData("en-US", 1, "title bar")>
    <InlineData("en-GB", 0, "Close")>
    Public Sub Alarm_GoesOffAtTheArmedSecond_CloseLeavesTheProgramRunning(culture As String, late As Integer, way As String)
        ' A machine in that culture: the program's thread starts in it, and so does the test's, whose culture goes with the code it runs there.
        Dim was = (Globalization.CultureInfo.DefaultThreadCurrentCulture, Globalization.CultureInfo.CurrentCulture)
        ' Sets both the default for new threads, which the program's thread starts with, and the
        ' test thread's own culture; the Finally puts both back even when an assert fails.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo(culture)
        Globalization.CultureInfo.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
        Try
            Using p As New Program()
                ' Created on the test thread and then handed to the program, which must copy its
                ' size into the alert.
                Dim font As New Font(FontFamily.GenericMonospace, 14)
                p.Run(Sub()
                          With App.Forms.Preferences
                              .txtMessage.Text = "Wake up" : .txtMessage.Font = font : .txtMessage.ForeColor = Color.Lime : .rdAlarm.Checked = True
                          End With
                          ' Left unchecked so that closing the alert does not end the program,
                          ' which the last asserts need.
                          App.Forms.Alarm.CloseAfterAlarmToolStripMenuItem.Checked = False
                          ' One second ahead, so the armed time is still in the future when Set
                          ' Alarm is clicked.
                          Dim at = Now.AddSeconds(1)
                          ' Turns the 24-hour clock into the 12-hour controls; for example
                          ' 00:30:15 gives 12 AM, 12:10:00 gives 12 PM and 13:05:07 gives 1 PM.
                          SetAlarm(If(at.Hour Mod 12 = 0, 12, at.Hour Mod 12), at.Minute, at.Second, If(at.Hour < 12, "AM", "PM"))
                          ' The test ticks once the armed second, or the one after it, has begun.
                          Program.WaitFor(Function() Now.Second = at.AddSeconds(late).Second)
                          ' Raises the timer's tick by hand rather than waiting for the real
                          ' timer.
                          Program.Raise(App.Forms.Alarm.Timer, "OnTick", EventArgs.Empty)
                      End Sub)
                ' Waits from the test thread, up to 4 seconds, because the alert may open after
                ' the posted tick returns.
                Dim notify = CType(Program.WaitFor(Function() Program.OpenForm("Notify"), 4), DaltaTra.Notify)
                p.Run(Sub()
                          ' The alert that opened must be the default instance the program refers
                          ' to.
                          Assert.Same(notify, App.Forms.Notify)
                          Assert.Equal("Wake up", notify.Label1.Text)
                          Assert.Equal(font.Size, notify.Label1.Font.Size)
                          Assert.Equal(Color.Lime, notify.Label1.ForeColor)
                          Assert.True(Program.Sounding())
                          If way = "Close" Then notify.btnClose.PerformClick() Else notify.Close()
                          Assert.False(Program.Sounding())
                      End Sub)
                ' These reads come after the closing Run, which lets the program's thread finish
                ' closing the alert before they check the result.
                Assert.False(p.Run(Function() notify.Visible))
                ' The main window is still visible, so closing the alert left the program running.
                Assert.True(p.Run(Function() App.Forms.Alarm.Visible))
            End Using
        Finally
            Globalization.CultureInfo.DefaultThreadCurrentCulture = was.Item1 : Globalization.CultureInfo.CurrentCulture = was.Item2
        End Try
    End Sub

    ''' <summary>The alert plays the chosen audio file, with Repeat in a loop; Snooze re-arms at
    ''' now plus the snooze minutes, stops the sound, ends the loop and closes the alert.</summary>
    <Fact>
    Public Sub Alert_PlaysTheAudioFile_SnoozeReArmsStopsAndCloses()
        ' The StringWriter collects what the media player writes to standard output, which is how
        ' the loop mode is observed.
        Using p As New Program(), said As New IO.StringWriter()
            Dim out = Console.Out
            Console.SetOut(said)
            Try
                p.Run(Sub()
                          With App.Forms.Preferences
                              ' Chooses the audio file and Repeat before the alert opens, so
                              ' showing it must play that file and turn loop on.
                              .rdWav.Checked = True : .OpenFileDialog.FileName = Program.AudioFile : .chkRepeat.Checked = True
                          End With
                          ' Opens the alert directly without arming, since only its behaviour is
                          ' under test.
                          App.Forms.Notify.Show()
                          Assert.Equal(Program.AudioFile, App.Forms.Preferences.MediaPlayer.URL)
                          ' Checks the last line written, so the loop was turned on after anything
                          ' else the player printed.
                          Assert.EndsWith("MediaPlayer: loop on" & vbLf, said.ToString())
                          Dim before = TimeOfDay
                          App.Forms.Notify.btnSnooze.PerformClick()
                          ' With the snooze length left unchanged, the test expects Snooze to arm
                          ' 5 minutes from now.
                          Program.AssertArmedIn(5, before)
                          ' An empty URL means the player was closed.
                          Assert.Equal("", App.Forms.Preferences.MediaPlayer.URL)
                          Assert.EndsWith("MediaPlayer: loop off" & vbLf, said.ToString())
                          Assert.Null(Program.OpenForm("Notify"))
                      End Sub)
            Finally
                ' Restores the console in Finally, so later tests write to the real output even if
                ' an assert here fails.
                Console.SetOut(out)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AlertClose_WithCloseAfterAlarmChecked_EndsTheProgram()
        Using p As New Program()
            p.Run(Sub()
                      ' Checked in code, without the confirmation box, so the alert's Close is
                      ' expected to end the program.
                      App.Forms.Alarm.CloseAfterAlarmToolStripMenuItem.Checked = True
                      App.Forms.Notify.Show()
                      App.Forms.Notify.btnClose.PerformClick()
                  End Sub)
            ' Ended joins the program's thread for up to 10 seconds.
            Assert.True(p.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub CloseAfterAlarm_AsksYesOrNo_AndChecksTheItemAccordingly()
        Using p As New Program()
            For Each answer In {"Yes", "No"}
                ' Posted without waiting, because the item opens a modal message box that Answer
                ' must click.
                p.Post(Sub() App.Forms.Alarm.CloseAfterAlarmToolStripMenuItem.PerformClick())
                ' Both answers get the same message text; only the item's checked state differs.
                Assert.Equal("Program will be closed after the alarm ", p.Answer("Program close", answer))
                Assert.Equal(answer = "Yes", p.Run(Function() App.Forms.Alarm.CloseAfterAlarmToolStripMenuItem.Checked))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Skins_SetTheirBackground_AndCheckExactlyTheChosenItem()
        Using p As New Program()
            p.Run(Sub()
                      With App.Forms.Alarm
                          ' Skins and colours are listed in the same order, so colours(i) is the
                          ' background expected for skins(i).
                          Dim skins = { .DefaultToolStripMenuItem, .BlueToolStripMenuItem, .RedToolStripMenuItem, .GreenToolStripMenuItem,
                                        .PurpleToolStripMenuItem, .PinkToolStripMenuItem, .OrangeToolStripMenuItem}
                          Dim colours = {Color.Black, Color.Blue, Color.Red, Color.Green, Color.Purple, Color.Pink, Color.Orange}
                          ' At start only the default skin is checked.
                          Assert.Equal({skins(0)}, skins.Where(Function(s) s.Checked))
                          ' Default comes last, so switching back from another skin is also
                          ' covered.
                          For Each i In {1, 2, 3, 4, 5, 6, 0}
                              skins(i).PerformClick()
                              ' Compares ARGB values because a pixel read back is never a named
                              ' colour, and Color equality would tell them apart.
                              Assert.Equal(colours(i).ToArgb(), CType(.BackgroundImage, Bitmap).GetPixel(5, 5).ToArgb())
                              Assert.Equal({skins(i)}, skins.Where(Function(s) s.Checked))
                          Next
                      End With
                  End Sub)
        End Using
    End Sub

    ''' <summary>Minimised, the window leaves the taskbar for the tray icon of the alarm's state; a
    ''' double-click on that icon, or the tray menu's Open, shows it again, and Set Alarm there shows Off Alarm.</summary>
    <Fact>
    Public Sub Minimise_LeavesTheTrayIconOfTheAlarmsState_DoubleClickOrOpenRestores()
        Using p As New Program()
            ' Open comes first: under Mono, a window minimised for the first time reads WindowState Normal.
            For Each c In {(AlarmOn:=False, Way:="Open"), (AlarmOn:=False, Way:="double-click"), (AlarmOn:=True, Way:="double-click")}
                Dim alarmOn = c.AlarmOn
                Dim seen As String = Nothing
                ' Also passed to Minimise, so the arm state is set again if the window comes back
                ' and Load restores the saved time.
                Dim arm = Sub() If alarmOn Then SetAlarm(7, 5, 3, "AM") Else App.Forms.Alarm.btnOff.PerformClick()
                p.Run(Sub()
                          With App.Forms.Alarm
                              arm()
                              ' Records the visibility of both tray icons the moment the window
                              ' has left the taskbar, as "trayIcon trayIcon2".
                              AddHandler .SizeChanged, Sub() If Not .ShowInTaskbar Then seen = $"{ .trayIcon.Visible} { .trayIcon2.Visible}"
                          End With
                      End Sub)
                ' When armed, waits until Off Alarm is actually on screen before minimising.
                If alarmOn Then Program.WaitFor(Function() p.Shown(p.Run(Function() App.Forms.Alarm.btnOff)))
                ' Armed again should the window come back: a repeated Load restores the saved time.
                p.Minimise(arm)
                Program.WaitFor(Function() seen IsNot Nothing)
                ' Armed shows the first tray icon and hides the second; unarmed does the reverse.
                Assert.Equal(If(alarmOn, "True False", "False True"), seen)
                p.Run(Sub()
                          With App.Forms.Alarm
                              ' Open restores through the tray menu and skips the double-click
                              ' below.
                              If c.Way = "Open" Then .OpenToolStripMenuItem.PerformClick() : Return
                              Dim icon = If(alarmOn, .trayIcon, .trayIcon2)
                              ' Raises both double-click events, as a real double-click on the
                              ' icon would.
                              Program.Raise(icon, "OnDoubleClick", EventArgs.Empty)
                              Program.Raise(icon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                          End With
                      End Sub)
                ' After a double-click, the test expects the first tray icon visible and the
                ' second hidden, whether or not the alarm was armed.
                If c.Way <> "Open" Then Assert.Equal("True False", p.Run(Function() $"{App.Forms.Alarm.trayIcon.Visible} {App.Forms.Alarm.trayIcon2.Visible}"))
                ' Each case ends with the window back on screen, ready for the next case.
                Program.WaitFor(Function() p.Shown())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub About_OpensFromTheFileMenuAndTheTrayMenu()
        Using p As New Program()
            p.Run(Sub()
                      ' The File menu's About and the tray menu's About, in that order.
                      For Each item In {App.Forms.Alarm.AboutToolStripMenuItem1, App.Forms.Alarm.AboutToolStripMenuItem}
                          item.PerformClick()
                          Dim about = Program.OpenForm("About")
                          Assert.True(about.Visible)
                          ' Closed before the next item, so OpenForm finds the newly opened window
                          ' and not the earlier one.
                          about.Close()
                      Next
                  End Sub)
        End Using
    End Sub
End Class
