' Stand-in for the Windows Media Player ActiveX control and its interop types, which cannot be had
' here (a renderer and sound device). It makes no sound: it keeps a real play clock for the loaded
' file, and reads the media length with the TagLibSharp package. Only the members the form calls.

Namespace Microsoft.MediaPlayer.Interop

    Public Enum WMPPlayState
        wmppsReady = 10
    End Enum

    Public Interface IWMPMedia
        ReadOnly Property duration As Double
        ReadOnly Property durationString As String
    End Interface

End Namespace

Namespace AxMicrosoft.MediaPlayer.Interop

    Public Class AxWindowsMediaPlayer
        Inherits AxControl

        Private strUrl As String = ""

        Public Sub New()
            settings = New PlayerSettings(Me)
            Ctlcontrols = New PlayerControls(Me)
        End Sub

        Public ReadOnly Property settings As PlayerSettings
        Public ReadOnly Property Ctlcontrols As PlayerControls
        Public Property currentMedia As Microsoft.MediaPlayer.Interop.IWMPMedia
        Public ReadOnly Property playState As Microsoft.MediaPlayer.Interop.WMPPlayState

        ''' <summary>
        ''' Opening a file makes it the current media, stopped at its start, and the player ready.
        ''' </summary>
        Public Property URL As String
            Get
                Return strUrl
            End Get
            Set(ByVal value As String)
                strUrl = value
                currentMedia = newMedia(value)
                Ctlcontrols.stop()
                _playState = Microsoft.MediaPlayer.Interop.WMPPlayState.wmppsReady
            End Set
        End Property

        Public Function newMedia(ByVal path As String) As Microsoft.MediaPlayer.Interop.IWMPMedia
            Return New MediaFile(path)
        End Function

        Private Class MediaFile
            Implements Microsoft.MediaPlayer.Interop.IWMPMedia

            Private ReadOnly dblSeconds As Double

            Public Sub New(ByVal path As String)
                Using tagFile As TagLib.File = TagLib.File.Create(path)
                    dblSeconds = tagFile.Properties.Duration.TotalSeconds
                End Using
            End Sub

            Public ReadOnly Property duration As Double Implements Microsoft.MediaPlayer.Interop.IWMPMedia.duration
                Get
                    Return dblSeconds
                End Get
            End Property

            Public ReadOnly Property durationString As String Implements Microsoft.MediaPlayer.Interop.IWMPMedia.durationString
                Get
                    Dim intSeconds As Integer = CInt(Math.Floor(dblSeconds))
                    Return String.Format("{0:00}:{1:00}", intSeconds \ 60, intSeconds Mod 60)
                End Get
            End Property
        End Class
    End Class

    Public Class PlayerSettings
        Private ReadOnly player As AxWindowsMediaPlayer
        Private dblRate As Double = 1

        Public Sub New(ByVal owner As AxWindowsMediaPlayer)
            player = owner
        End Sub

        Public Property autoStart As Boolean
        Public Property mute As Boolean
        Public Property volume As Integer = 50
        Public Property balance As Integer

        ''' <summary>
        ''' A new rate takes effect from the present position on.
        ''' </summary>
        Public Property rate As Double
            Get
                Return dblRate
            End Get
            Set(ByVal value As Double)
                Dim dblPosition As Double = player.Ctlcontrols.currentPosition
                dblRate = value
                player.Ctlcontrols.currentPosition = dblPosition
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The play clock: the position (seconds) advances with the time passed at the set rate while
    ''' playing, holds on pause, goes back to 0 on stop, and stops at the end of the media.
    ''' </summary>
    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer
        Private ReadOnly swClock As New Stopwatch
        Private dblStart As Double

        Public Sub New(ByVal owner As AxWindowsMediaPlayer)
            player = owner
        End Sub

        Private Function fnLength() As Double
            If player.currentMedia Is Nothing Then Return 0
            Return player.currentMedia.duration
        End Function

        Public Property currentPosition As Double
            Get
                Dim dblPosition As Double = dblStart + swClock.Elapsed.TotalSeconds * player.settings.rate
                If dblPosition >= fnLength() Then
                    swClock.Reset()
                    dblStart = fnLength()
                    Return dblStart
                End If
                Return dblPosition
            End Get
            Set(ByVal value As Double)
                dblStart = Math.Max(0, Math.Min(value, fnLength()))
                If swClock.IsRunning Then swClock.Restart()
            End Set
        End Property

        Public Sub play()
            If currentPosition >= fnLength() Then dblStart = 0
            swClock.Restart()
        End Sub

        Public Sub pause()
            dblStart = currentPosition
            swClock.Reset()
        End Sub

        Public Sub [stop]()
            swClock.Reset()
            dblStart = 0
        End Sub
    End Class

End Namespace
