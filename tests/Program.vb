' The program's forms share one process-wide state (open forms, settings): one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its Sub Main does, on a thread of its own with its own message loop, and
''' runs test code on that thread, where the forms' default instances are the program's.
''' </summary>
Friend Class Program
    Implements IDisposable

    ''' <summary>The built-in sound's file, which the tests also choose as an audio file.</summary>
    Public Shared ReadOnly AudioFile As String = IO.Path.GetFullPath("C:/Program Files/DaltaTra/alarm.wav")
    Private Const Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
    Private ReadOnly thread As Threading.Thread
    Private ReadOnly main As Form
    Private ReadOnly invoker As New Control()
    Private ReadOnly pending As New Stack(Of IAsyncResult)

    Public Sub New()
        thread = New Threading.Thread(Sub() DaltaTra.My.MyApplication.Main(New String() {}))
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        main = WaitFor(Function() OpenForm("Alarm"))
        WaitFor(Function() main.IsHandleCreated AndAlso main.Visible)
        main.EndInvoke(main.BeginInvoke(New Action(AddressOf invoker.CreateControl)))
    End Sub

    ''' <summary>Runs f on the program's thread and returns its result (Mono's Invoke on a form runs
    ''' it on the calling thread), through a control of the tests' own: Mono recreates the main form's
    ''' window when it goes to the tray, and meanwhile refuses to invoke on it.</summary>
    Public Function Run(Of T)(f As Func(Of T)) As T
        Return CType(invoker.EndInvoke(invoker.BeginInvoke(f)), T)
    End Function

    Public Sub Run(a As Action)
        invoker.EndInvoke(invoker.BeginInvoke(a))
    End Sub

    ''' <summary>Minimises the main window through the window manager, as its title bar's button does, and
    ''' again while it is still shown a moment later: under Mono, above all on a busy machine, a minimised
    ''' window can come straight back, with Load raised again. Before each further try, again runs on the
    ''' program's thread.</summary>
    Public Sub Minimise(Optional again As Action = Nothing)
        For tries = 1 To 8
            If tries > 1 AndAlso again IsNot Nothing Then Run(again)
            Threading.Thread.Sleep(1000)
            RunTool("xdotool", "search --name ^DaltaTra$ windowminimize")
            Threading.Thread.Sleep(2000)
            If Not Shown() Then Return
        Next
        Throw New TimeoutException("the window does not stay in the tray")
    End Sub

    ''' <summary>True while the X server shows the main window, or that control of it: under Mono,
    ''' WindowState reads Normal for a window minimised to the tray.</summary>
    Public Function Shown(Optional control As Control = Nothing) As Boolean
        control = If(control, main)
        Return Run(Function() control.IsHandleCreated) AndAlso
            RunTool("xwininfo", $"-id {Run(Function() control.Handle)}").Contains("IsViewable")
    End Function

    Private Shared Function RunTool(tool As String, arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return p.StandardOutput.ReadToEnd()
    End Function

    ''' <summary>Runs a on the program's thread without waiting: for what opens a modal dialog.</summary>
    Public Sub Post(a As Action)
        pending.Push(invoker.BeginInvoke(a))
    End Sub

    ''' <summary>Waits for the open form of that name or title, clicks its button with that text, waits
    ''' for the posted code that opened it to finish, and returns the message that the form showed.</summary>
    Public Function Answer(form As String, button As String, Optional setUp As Action(Of Form) = Nothing) As String
        Dim f = WaitFor(Function() OpenForm(form))
        WaitFor(Function() f.Visible)
        Dim shown = Run(Function()
                            If setUp IsNot Nothing Then setUp(f)
                            Dim message = f.GetType().GetField("msgbox_text", Flags)
                            FindAll(f).OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                            Return If(message Is Nothing, f.Text, CStr(message.GetValue(f)))
                        End Function)
        invoker.EndInvoke(pending.Pop())
        Return shown
    End Function

    ''' <summary>Answers the open file dialog with that path.</summary>
    Public Sub AnswerFile(path As String)
        Answer("Open", "Open", Sub(f) FindAll(f).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso
            CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = path)
    End Sub

    Private Shared Function FindAll(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) {child}.Concat(FindAll(child)))
    End Function

    ''' <summary>Empties a spinner's box as a user's typing does, without validating it.</summary>
    Public Shared Sub Empty(box As UpDownBase)
        box.Controls.OfType(Of TextBox).Single().Text = ""
    End Sub

    ''' <summary>Raises an event that the program handles through its protected On... method.</summary>
    Public Shared Sub Raise(target As Object, onEvent As String, e As EventArgs)
        target.GetType().GetMethod(onEvent, Flags, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>True while My.Computer.Audio's player, Mono's SoundPlayer, has not been stopped. For the program's
    ''' thread, whose My.Computer the program uses.</summary>
    Public Shared Function Sounding() As Boolean
        Dim player = GetType(Microsoft.VisualBasic.Devices.Audio).GetField("m_Player", Flags).GetValue(App.Computer.Audio)
        Return Not CBool(player.GetType().GetField("stopped", Flags).GetValue(player))
    End Function

    ''' <summary>Asserts that the alarm's label arms it at the time of day plus those minutes, counted from
    ''' a time between before and now.</summary>
    Public Shared Sub AssertArmedIn(minutes As Integer, before As Date)
        Dim armedAt = Date.Parse(App.Forms.Alarm.lblState.Text.Substring(12).TrimEnd("]"c)).TimeOfDay
        Assert.InRange(armedAt, before.AddMinutes(minutes).TimeOfDay, TimeOfDay.AddMinutes(minutes).TimeOfDay)
    End Sub

    Public Shared Function OpenForm(name As String) As Form
        Return Application.OpenForms.Cast(Of Form).ToArray().FirstOrDefault(Function(f) f.Name = name OrElse f.Text = name)
    End Function

    ''' <summary>True once the program's Sub Main has returned.</summary>
    Public Function Ended() As Boolean
        Return thread.Join(10000)
    End Function

    Public Shared Function WaitFor(Of T)(f As Func(Of T), Optional seconds As Integer = 10) As T
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Dim v = f()
            If v IsNot Nothing AndAlso Not v.Equals(False) Then Return v
            If Date.Now > until Then Throw New TimeoutException("waited in vain")
            Threading.Thread.Sleep(50)
        Loop
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Under Mono, Application.Exit posted while a dialog's loop is still ending can leave the program running.
        For Each r In pending : r.AsyncWaitHandle.WaitOne(10000) : Next
        If Not thread.Join(0) Then Post(Sub() Application.Exit())
        thread.Join(10000)
    End Sub
End Class
