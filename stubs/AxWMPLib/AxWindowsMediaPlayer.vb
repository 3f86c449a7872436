''' <summary>
''' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer): there is no
''' COM and no sound card here. It keeps the file that is playing and writes a line to
''' standard output when a file starts or stops playing.
''' </summary>
Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    ' The file that is playing, or "" when none is.
    Private file As String = ""

    ''' <summary>The control's saved state; the stand-in keeps none.</summary>
    Public Property OcxState As AxHost.State

    ''' <summary>Setting a file's path opens and plays it.</summary>
    Public Property URL As String
        Get
            Return file
        End Get
        Set(value As String)
            close()
            file = If(value, "")
            If file <> "" Then Console.WriteLine("MediaPlayer: playing " & file)
        End Set
    End Property

    ''' <summary>The player's settings: its play modes.</summary>
    Public ReadOnly Property settings As New Settings()

    ''' <summary>Stops playing and forgets the file.</summary>
    Public Sub close()
        If file <> "" Then Console.WriteLine("MediaPlayer: stopped " & file)
        file = ""
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>
''' Stand-in for the player's settings (WMPLib.IWMPSettings). It keeps the play modes that are on,
''' such as "loop", and writes a line to standard output when one is turned on or off.
''' </summary>
Public Class Settings
    Private ReadOnly modes As New HashSet(Of String)

    Public Sub setMode(mode As String, value As Boolean)
        If If(value, modes.Add(mode), modes.Remove(mode)) Then Console.WriteLine("MediaPlayer: " & mode & If(value, " on", " off"))
    End Sub
End Class
