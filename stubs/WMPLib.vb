' Stand-in for Windows Media Player's interop (WMPLib and AxWMPLib), which is Windows-only.
' It plays no sound: play() and stop() set playState and write one line naming the URL to
' standard error, so a run shows what would have been played.
Namespace WMPLib
    Public Enum WMPPlayState
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Class WindowsMediaPlayer
        Public ReadOnly Property settings As New IWMPSettings
        Public ReadOnly Property controls As IWMPControls
        Public Property URL As String = ""
        Public Property playState As WMPPlayState = WMPPlayState.wmppsStopped

        Public Sub New()
            controls = New IWMPControls(Me)
        End Sub
    End Class

    Public Class IWMPSettings
        Public Property autoStart As Boolean = True
    End Class

    Public Class IWMPControls
        Private ReadOnly player As WindowsMediaPlayer

        Friend Sub New(ByVal player As WindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            player.playState = WMPPlayState.wmppsPlaying
            Console.Error.WriteLine("WMPLib play: " & player.URL)
        End Sub

        Public Sub [stop]()
            player.playState = WMPPlayState.wmppsStopped
            Console.Error.WriteLine("WMPLib stop: " & player.URL)
        End Sub
    End Class
End Namespace

Namespace AxWMPLib
    Public Class _WMPOCXEvents_PlayStateChangeEvent
    End Class
End Namespace
