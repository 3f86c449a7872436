Public Class Alarm
    '"DaltaTra" Multimedia Message Alarm Clock For Windows PC
    Private hour As Integer 'Declaring necessary variables
    Private min As Integer
    Private sec As Integer
    ''' <summary>
    ''' Holds the AM/PM text from cmdDay.
    ''' </summary>
    Private day As String
    Private alarmtime As Date
    Private alarm As Boolean
    ''' <summary>
    ''' The time of the previous tick, so that Timer_Tick can compare each second since then.
    ''' </summary>
    Private ticked As Date = Now
    Private background As Bitmap

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        About.Show()
        'This is on the menu strip
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        Application.Exit() 'Kills program

    End Sub

    Private Sub CloseAfterAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAfterAlarmToolStripMenuItem.Click
        'User chooses to close Alarm clock after alarm sounds

        Select Case MessageBox.Show("Program will be closed after the alarm ", "Program close", MessageBoxButtons.YesNo, MessageBoxIcon.Information) 'Message box, "Are you sure"
            ' Answering No also clears an earlier check.
            Case DialogResult.Yes 'If they user clicks yes, it is switched on
                CloseAfterAlarmToolStripMenuItem.Checked = True
            Case DialogResult.No
                CloseAfterAlarmToolStripMenuItem.Checked = False
        End Select
    End Sub


    Private Sub PreferencesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem1.Click

        If Preferences.ShowDialog = Windows.Forms.DialogResult.OK Then 'Shows preferences form
            Call Preferences.Update() 'Calls update sub in preferences form
            'User chooses to open preferences
        End If
    End Sub

    ''' <summary>
    ''' Hides both tray icons first so neither stays in the tray after the program ends. Each
    ''' setting saved here must stay paired with its load in Alarm_Load. It runs on FormClosing,
    ''' which every way out raises: under Mono, Application.Exit raises no FormClosed, and it skips
    ''' this form once it has been minimised (the ShowInTaskbar change drops it from
    ''' Application.OpenForms, also once it is back), so the ways out close this form first.
    ''' </summary>
    Private Sub Alarm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Hides the tray icon showing
        trayIcon.Visible = False
        trayIcon2.Visible = False


        'Saves users settings for the next time they open the program
        ' Under Mono a typed number can leave Value at the earlier one, so the number that a box shows is
        ' saved, held to its range as Value is; an emptied box saves its minimum, as Set Alarm fills it.
        My.Settings.Hours = Math.Min(Math.Max(Val(numHour.Text), numHour.Minimum), numHour.Maximum)
        My.Settings.Minutes = Math.Min(Math.Max(Val(numMin.Text), numMin.Minimum), numMin.Maximum)
        My.Settings.Seconds = Math.Min(Math.Max(Val(numSec.Text), numSec.Minimum), numSec.Maximum)
        My.Settings.Day = cmdDay.Text
        My.Settings.Message = Preferences.txtMessage.Text
        My.Settings.Browse = Preferences.OpenFileDialog.FileName
        My.Settings.FileName = Preferences.lblFilename.Text
        My.Settings.Audio = Preferences.rdWav.Checked
        My.Settings.Font = Preferences.txtMessage.ForeColor
        My.Settings.Font1 = Preferences.txtMessage.Font

        ' Without Save the values above last only for this session.
        My.Settings.Save()

    End Sub

    Private Sub Alarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer.Enabled = True
        Timer.Interval = 1000 'Timer set as 1000 miliseconds (or 1 second)


        ' Setting these Values raises the ValueChanged handlers, so restoring the saved time
        ' always leaves the alarm off.
        numHour.Value = My.Settings.Hours
        numMin.Value = My.Settings.Minutes
        numSec.Value = My.Settings.Seconds
        cmdDay.Text = My.Settings.Day
        ' These write into the default Preferences instance before it is ever shown. A form closed
        ' after ShowDialog is hidden, not disposed, so the same controls are read back when this
        ' form closes.
        Preferences.txtMessage.Text = My.Settings.Message
        Preferences.OpenFileDialog.FileName = My.Settings.Browse
        Preferences.rdWav.Checked = My.Settings.Audio
        Preferences.lblFilename.Text = My.Settings.FileName
        Preferences.txtMessage.ForeColor = My.Settings.Font
        Preferences.txtMessage.Font = My.Settings.Font1

        ' The chosen skin is not saved, so the default skin is marked at start to match the
        ' designer's background image.
        DefaultToolStripMenuItem.Checked = True

        ' Off Alarm starts hidden. Shown once here, it gets its window while this form is first
        ' created: under Mono, shown first after a trip to the tray, it would get none.
        btnOff.Show()
        btnOff.Hide()

    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        TimeBox.Text = TimeOfDay
        'Constantly displays the time of the day.

        ' A late tick can skip a second, so each second since the previous tick is compared.
        Dim second As Date = Now
        Dim previous As Date = ticked
        ticked = second
        Do While second > previous
            If alarm = True And (lblState.Text = "Alarm on : [" & second.ToLongTimeString & "]" Or lblState.Text = "Alarm on : [" & second.ToString("h:mm:ss tt", Globalization.CultureInfo.InvariantCulture) & "]") Then
                ' The label text doubles as the stored alarm time. Each tick compares it verbatim with
                ' "Alarm on : [" plus the second as a string, in the culture's long time (quick-wake
                ' items, Snooze) and in btnSet's h:mm:ss AM/PM, so changing the label format in btnSet
                ' or the quick-wake items changes whether this ever matches. Seconds are part of the
                ' string, so a match holds for only one second.
                Notify.Show() 'Notify form shown.
                Exit Do
            End If
            second = second.AddSeconds(-1)
        Loop

    End Sub

    ''' <summary>
    ''' Normal state shows the form in the taskbar. Minimised hides it from the taskbar and leaves a
    ''' tray icon. trayIcon ("Alarm is enabled") is used when armed, and trayIcon2 ("Alarm is off")
    ''' otherwise.
    ''' </summary>
    Private Sub Alarm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        'What to do if program is minimised.
        If Me.WindowState = FormWindowState.Normal Then 'If just opened or not minimised

            Me.ShowInTaskbar = True

            trayIcon.Visible = True 'Showing in taskbar, tray icon nad menu strip
        Else
            Me.ShowInTaskbar = False
            trayIcon.Visible = True

            If alarm = True Then
                trayIcon.ShowBalloonTip(5)
                'Send notification to user
            End If
            If alarm = False Then

                ' Undoes the line above when the alarm is off, so exactly one of the two tray
                ' icons is visible.
                trayIcon.Visible = False
                trayIcon2.Visible = True
                trayIcon2.ShowBalloonTip(5) 'Only hidden
            End If

        End If

    End Sub

    ''' <summary>
    ''' Restores the form and swaps back to trayIcon, the icon used while the form is open.
    ''' </summary>
    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayIcon.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()

        trayIcon.Visible = True
        trayIcon2.Visible = False 'Done when the user wants to reopen the alarm from the notify balloon
    End Sub

    Private Sub trayIcon2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trayIcon2.DoubleClick
        'Explained in above event
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
        ' The icons swap once the double-click has ended: an icon that comes under the mouse while
        ' the click still holds it can crash Mono's message loop.
        Me.BeginInvoke(New MethodInvoker(Sub()
                                             trayIcon.Visible = True
                                             trayIcon2.Visible = False
                                         End Sub))
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click

        'On click of the alarm time will be stored into a variable. That variable will be checked in clock class by the timer every second.

        If numHour.Text = "" Then numHour.Text = "1"
        ' Empty boxes are filled before the Integer conversions below, which could not take "".
        ' Hour falls back to 1, numHour's minimum; minute and second fall back to 0.
        If numMin.Text = "" Then numMin.Text = "0"
        If numSec.Text = "" Then numSec.Text = "0"

        ' Implicit string-to-Integer conversions of the box text.
        hour = numHour.Text
        min = numMin.Text
        sec = numSec.Text
        day = cmdDay.Text

        alarm = True 'Switches variable on
        btnSet.Hide()
        btnOff.Show()
        lblState.Text = "" 'These are done to change the status (on the form)

        ' Pads minutes and seconds below 10 with a leading zero; the hour is not padded. Example:
        ' 7, 5, 3, AM gives "Alarm on : [7:05:03 AM]", and 7, 12, 3, AM gives "Alarm on : [7:12:03
        ' AM]".
        If min <= 9 Or sec <= 9 Then 'This code makes sure nothing messes up on the label. Meaning it stays formatted.
            lblState.Text = "Alarm on : [" & hour & ":0" & min & ":0" & sec & " " & day & "]"
            If min <= 9 And sec > 9 Then
                lblState.Text = "Alarm on : [" & hour & ":0" & min & ":" & sec & " " & day & "]"
            End If
            If min > 9 And sec <= 9 Then
                lblState.Text = "Alarm on : [" & hour & ":" & min & ":0" & sec & " " & day & "]"
            End If
        Else : lblState.Text = "Alarm on : [" & hour & ":" & min & ":" & sec & " " & day & "]"

        End If

    End Sub

    Private Sub btnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.Click
        'Code to turn them back around (if the alarm is off).

        alarm = False 'Switches variable off

        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..." '//A reset of all of the variables
    End Sub

    ''' <summary>
    ''' Any edit to hour, minute, second or AM/PM disarms the alarm. Set must then be pressed again,
    ''' so the label never shows a time other than the armed one.
    ''' </summary>
    Private Sub numHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHour.ValueChanged
        'These events are to determine when the user changes their time, the label will be changed further down
        'making it seewhat time is active.
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."

    End Sub

    Private Sub numMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMin.ValueChanged
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."


    End Sub
    Private Sub numSec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSec.ValueChanged
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."


    End Sub

    ''' <summary>
    ''' Clicking a spinner disarms the alarm even when its value does not change.
    ''' </summary>
    Private Sub numHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHour.Click
        'Shows use what time has been set before clicking set (when the label will be changed)
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."
    End Sub

    Private Sub numMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMin.Click
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."
    End Sub

    Private Sub numSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSec.Click
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."
    End Sub

    Private Sub cmdDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDay.SelectedIndexChanged
        alarm = False
        btnSet.Show()
        btnOff.Hide()
        lblState.Text = "Alarm not activated..."
    End Sub

    Private Sub WakeUpIn5MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakeUpIn5MinsToolStripMenuItem.Click
        'Code written for easy button. When clicking in 5 middle it will make the current time plus 5 minutes the time
        'set. Example: Current time = 10, after clicking this menu strip item time set = 10:05. 
        'Next MenuStrips it is done for 10, 15 and 20 minutes
        alarm = True
        btnSet.Hide()
        btnOff.Show()
        ' The target is written only into the label; numHour, numMin, numSec and cmdDay keep their
        ' old values. Example: at 10:00:00 AM this shows 10:05:00 AM in the culture's long time
        ' format. Past midnight only the time part is shown, so 11:55 PM plus 10 minutes reads
        ' 12:05 AM.
        lblState.Text = "Alarm on : [" & TimeOfDay.AddMinutes(5).ToLongTimeString & "]"
    End Sub

    Private Sub WakeUpIn10MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakeUpIn10MinsToolStripMenuItem.Click
        alarm = True
        btnSet.Hide()
        btnOff.Show()
        lblState.Text = "Alarm on : [" & TimeOfDay.AddMinutes(10).ToLongTimeString & "]"
    End Sub

    Private Sub WakeUpIn15MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakeUpIn15MinsToolStripMenuItem.Click
        alarm = True
        btnSet.Hide()
        btnOff.Show()
        lblState.Text = "Alarm on : [" & TimeOfDay.AddMinutes(15).ToLongTimeString & "]"
    End Sub

    Private Sub WakeUpIn20MinsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WakeUpIn20MinsToolStripMenuItem.Click
        alarm = True
        btnSet.Hide()
        btnOff.Show()
        lblState.Text = "Alarm on : [" & TimeOfDay.AddMinutes(20).ToLongTimeString & "]"

    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        'This is for the pop up menu on the tray icon
        'These are the same code as the main menu strip
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

    Private Sub PreferencesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem2.Click
        If Preferences.ShowDialog = Windows.Forms.DialogResult.OK Then 'For the pop up menu 
            Call Preferences.Update()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Exactly one of the seven skin items is checked at a time. A new skin needs a line in every
    ''' one of these handlers.
    ''' </summary>
    Private Sub DefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultToolStripMenuItem.Click
        'Bunch of skins. The program does all of this when a skin is selected.
        'Changes images and checks the ctive skin on the menu strip item
        Me.BackgroundImage = My.Resources.back

        DefaultToolStripMenuItem.Checked = True
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub BlueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueToolStripMenuItem.Click
        Me.BackgroundImage = My.Resources.backblue

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = True
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub RedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedToolStripMenuItem.Click

        Me.BackgroundImage = My.Resources.backred

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = True
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub GreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenToolStripMenuItem.Click
        Me.BackgroundImage = My.Resources.backgreen

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = True
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub PurpleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurpleToolStripMenuItem.Click
        Me.BackgroundImage = My.Resources.backpurple

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = True
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub PinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PinkToolStripMenuItem.Click
        Me.BackgroundImage = My.Resources.backpink

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = True
        OrangeToolStripMenuItem.Checked = False
    End Sub

    Private Sub OrangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrangeToolStripMenuItem.Click
        Me.BackgroundImage = My.Resources.backorange

        DefaultToolStripMenuItem.Checked = False
        BlueToolStripMenuItem.Checked = False
        RedToolStripMenuItem.Checked = False
        GreenToolStripMenuItem.Checked = False
        PurpleToolStripMenuItem.Checked = False
        PinkToolStripMenuItem.Checked = False
        OrangeToolStripMenuItem.Checked = True
    End Sub
End Class
