' Stand-in for Windows Media Player's ActiveX control (WMPLib and AxWMPLib), which exists only
' on Windows and which no package registry here serves. It plays no sound: no sound device is
' opened. It only keeps the loaded media's state, duration and position (through the silent
' channel in Bass.vb) so the player's code runs. A file's duration is its byte length over its
' byte rate (WAV "data"/"fmt " chunks, else file size at 16000 bytes/s); a URL ("*://*") has no
' duration. A WinForms timer inside the control notices the end of the media and raises
' PlayStateChange on the UI thread. Only the members the player uses are here.

Imports System.ComponentModel
Imports System.Windows.Forms
Imports Un4seen.Bass

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsMediaEnded = 8
    End Enum

    Public Class IWMPSettings
        Public Property autoStart As Boolean = True
        Public Property volume As Integer = 50
    End Class

    Public Class IWMPControls
        Private ReadOnly _owner As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal owner As AxWMPLib.AxWindowsMediaPlayer)
            _owner = owner
        End Sub

        Public Sub play()
            _owner.DoPlay()
        End Sub

        Public Sub pause()
            _owner.DoPause()
        End Sub

        ' Seconds.
        Public Property currentPosition As Double
            Get
                Return _owner.PositionSeconds
            End Get
            Set(ByVal value As Double)
                _owner.PositionSeconds = value
            End Set
        End Property
    End Class

    Public Class IWMPMedia
        Private ReadOnly _channel As StubChannel

        Friend Sub New(ByVal channel As StubChannel)
            _channel = channel
        End Sub

        ' Seconds; 0 when nothing is loaded or for a URL.
        Public ReadOnly Property duration As Double
            Get
                If _channel Is Nothing OrElse _channel.Length < 0 Then Return 0
                Return _channel.Length / _channel.ByteRate
            End Get
        End Property
    End Class

End Namespace

Namespace AxWMPLib

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Private ReadOnly _settings As New WMPLib.IWMPSettings()
        Private ReadOnly _controls As WMPLib.IWMPControls
        Private ReadOnly _endTimer As New Timer()
        Private _media As New WMPLib.IWMPMedia(Nothing)
        Private _channel As StubChannel
        Private _url As String = ""
        Private _state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined

        Public Sub New()
            _controls = New WMPLib.IWMPControls(Me)
            _endTimer.Interval = 100
            AddHandler _endTimer.Tick, AddressOf EndTimer_Tick
        End Sub

        Public Property OcxState As AxHost.State

        Public ReadOnly Property settings As WMPLib.IWMPSettings
            Get
                Return _settings
            End Get
        End Property

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
            Get
                Return _controls
            End Get
        End Property

        Public ReadOnly Property currentMedia As WMPLib.IWMPMedia
            Get
                Return _media
            End Get
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return _state
            End Get
        End Property

        ' Setting it loads the media (a file that can't be read throws and leaves the current
        ' media as it was) and, with settings.autoStart, plays it from 0. The same URL again
        ' restarts it.
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                Dim channel As StubChannel = Nothing
                If Not String.IsNullOrEmpty(value) Then channel = StubChannel.Open(value)
                _url = If(value, "")
                _channel = channel
                _media = New WMPLib.IWMPMedia(channel)
                If channel IsNot Nothing AndAlso _settings.autoStart Then
                    channel.Play(True)
                    _endTimer.Enabled = True
                    SetState(WMPLib.WMPPlayState.wmppsPlaying, True)
                Else
                    _endTimer.Enabled = False
                    SetState(WMPLib.WMPPlayState.wmppsStopped, False)
                End If
            End Set
        End Property

        Friend Sub DoPlay()
            If _channel Is Nothing Then Return
            _channel.Play(_state = WMPLib.WMPPlayState.wmppsMediaEnded OrElse _channel.AtEnd)
            _endTimer.Enabled = True
            SetState(WMPLib.WMPPlayState.wmppsPlaying, False)
        End Sub

        Friend Sub DoPause()
            If _channel Is Nothing OrElse _state <> WMPLib.WMPPlayState.wmppsPlaying Then Return
            If _channel.Pause() Then
                _endTimer.Enabled = False
                SetState(WMPLib.WMPPlayState.wmppsPaused, False)
            Else
                CheckEnd()
            End If
        End Sub

        Friend Property PositionSeconds As Double
            Get
                If _channel Is Nothing Then Return 0
                Return _channel.Position / _channel.ByteRate
            End Get
            Set(ByVal value As Double)
                If _channel Is Nothing OrElse _channel.Length < 0 Then Return
                Dim pos As Long = CLng(Math.Max(0.0, value) * _channel.ByteRate)
                _channel.Seek(Math.Min(pos, _channel.Length))
            End Set
        End Property

        Private Sub EndTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            CheckEnd()
        End Sub

        ' A playing channel that has stopped has reached its end.
        Private Sub CheckEnd()
            If _state = WMPLib.WMPPlayState.wmppsPlaying AndAlso _channel IsNot Nothing AndAlso
               _channel.State = StubChannel.ChannelState.Stopped Then
                _endTimer.Enabled = False
                SetState(WMPLib.WMPPlayState.wmppsMediaEnded, False)
            End If
        End Sub

        Private Sub SetState(ByVal state As WMPLib.WMPPlayState, ByVal raiseAlways As Boolean)
            If state = _state AndAlso Not raiseAlways Then Return
            _state = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(CInt(state)))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _endTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
