' Stand-in for the Windows Media Player ActiveX control, which is COM and can't be had here.
' It plays no sound. It keeps the player's state, position and volume, and ends a track after
' the time its file size gives at 128 kbit/s (16,000 bytes a second). A click on it seeks, as
' the real control's seek bar does.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace WMPLib
    ''' <summary>
    ''' Only six of the control's play states are here, and their numbers differ from the real
    ''' enum's, where MediaEnded is 8 and Ready is 10. Only the names carry over.
    ''' </summary>
    Public Enum WMPPlayState
        wmppsUndefined
        wmppsStopped
        wmppsPaused
        wmppsPlaying
        wmppsMediaEnded
        wmppsReady
    End Enum
End Namespace

Namespace AxWMPLib
    ''' <summary>
    ''' This class is empty, while the real event object carries the new state in newState. Likewise
    ''' the position event here lacks the real oldPosition and newPosition.
    ''' </summary>
    Public Class _WMPOCXEvents_PlayStateChangeEvent
    End Class

    Public Class _WMPOCXEvents_PositionChangeEvent
    End Class

    Public Class PlayerSettings
        Public Property volume As Integer = 100
    End Class

    Public Class PlayerMedia
        Public Property sourceURL As String = ""
    End Class

    Public Class PlayerControls
        Private ReadOnly Player As AxWindowsMediaPlayer

        Friend Sub New(ByVal Player As AxWindowsMediaPlayer)
            Me.Player = Player
        End Sub

        Public Sub play()
            Player.Play()
        End Sub

        Public Sub pause()
            Player.Pause()
        End Sub

        Public Sub [stop]()
            Player.StopMedia()
        End Sub

        Public ReadOnly Property currentPositionString As String
            Get
                Return Player.PositionString()
            End Get
        End Property
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event PositionChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PositionChangeEvent)

        Public Property OcxState As AxHost.State
        Public Property enableContextMenu As Boolean = True
        Public ReadOnly Property settings As New PlayerSettings
        Public ReadOnly Property currentMedia As New PlayerMedia
        Public ReadOnly Property Ctlcontrols As PlayerControls
        Public ReadOnly Property playState As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined

        Private ReadOnly Clock As New Stopwatch
        Private WithEvents EndTimer As New Timer
        Private Offset, Length As Double

        Public Sub New()
            _Ctlcontrols = New PlayerControls(Me)
        End Sub

        ''' <summary>
        ''' Loads the file. When it exists the state becomes Ready once the setter has returned.
        ''' </summary>
        Public Property URL As String
            Get
                Return currentMedia.sourceURL
            End Get
            Set(ByVal value As String)
                currentMedia.sourceURL = value
                EndTimer.Stop() : Clock.Reset() : Offset = 0
                _playState = WMPLib.WMPPlayState.wmppsUndefined
                If IO.File.Exists(value) Then
                    Length = New IO.FileInfo(value).Length / 16000
                    ' With its default autoStart, the real control starts playing once URL is set.
                    ' This stub only reaches Ready and then waits for play.
                    BeginInvoke(New Action(Sub() SetState(WMPLib.WMPPlayState.wmppsReady)))
                End If
            End Set
        End Property

        Friend Sub Play()
            If playState = WMPLib.WMPPlayState.wmppsUndefined OrElse playState = WMPLib.WMPPlayState.wmppsPlaying Then Return
            Clock.Start() : StartEndTimer()
            SetState(WMPLib.WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub Pause()
            If playState <> WMPLib.WMPPlayState.wmppsPlaying Then Return
            Clock.Stop() : EndTimer.Stop()
            SetState(WMPLib.WMPPlayState.wmppsPaused)
        End Sub

        Friend Sub StopMedia()
            Clock.Reset() : Offset = 0 : EndTimer.Stop()
            SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Private ReadOnly Property Position As Double
            Get
                Return Offset + Clock.Elapsed.TotalSeconds
            End Get
        End Property

        ''' <summary>
        ''' A track is under way: playing or paused.
        ''' </summary>
        Private ReadOnly Property Started As Boolean
            Get
                Return playState = WMPLib.WMPPlayState.wmppsPlaying OrElse playState = WMPLib.WMPPlayState.wmppsPaused
            End Get
        End Property

        Friend Function PositionString() As String
            If Not Started Then Return ""
            Dim Seconds As Integer = Math.Floor(Position)
            Return (Seconds \ 60).ToString("00") & ":" & (Seconds Mod 60).ToString("00")
        End Function

        Private Sub StartEndTimer()
            EndTimer.Interval = Math.Max(1, CInt((Length - Position) * 1000))
            EndTimer.Start()
        End Sub

        Private Sub EndTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles EndTimer.Tick
            EndTimer.Stop() : Clock.Stop()
            SetState(WMPLib.WMPPlayState.wmppsMediaEnded)
        End Sub

        Private Sub SetState(ByVal State As WMPLib.WMPPlayState)
            If State = playState Then Return
            _playState = State
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent)
        End Sub

        ''' <summary>
        ''' Seeks in proportion to where the click lands across the width.
        ''' </summary>
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If Not Started Then Return
            Offset = Length * e.X / Width : Clock.Reset()
            If playState = WMPLib.WMPPlayState.wmppsPlaying Then Clock.Start() : StartEndTimer()
            RaiseEvent PositionChange(Me, New _WMPOCXEvents_PositionChangeEvent)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
