Imports Un4seen.Bass
Imports System.Runtime.InteropServices

Namespace JaMP_Player
''' <summary>
''' The file or stream that BASSPlayer has open.
''' </summary>
Public Class MediaFile
    Public isInternetStream As Boolean = False
    'Length in bytes; -1 for a stream
    Public BYTEduration As Long = 0
End Class

''' <summary>
''' Plays one file or internet stream at a time through the BASS library.
''' </summary>
Public Class BASSPlayer
    Public Enum PlayStateEnum
        Stopped
        Playing
        Paused
    End Enum

    ''' <summary>
    ''' Raised when CheckIfStopped finds that the track has ended.
    ''' </summary>
    Public Event MediaEnded As EventHandler

    Public currentMedia As New MediaFile
    Public playState As PlayStateEnum = PlayStateEnum.Stopped
    Private Channel As Integer = 0
    Private URL As String = ""

    Public Sub New()
        Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
    End Sub

    Public Function GetURL() As String
        Return URL
    End Function

    ''' <summary>
    ''' Opens and plays a file, or a stream for "*://*".
    ''' </summary>
    ''' <returns>False when it can't.</returns>
    Public Function SetURL(ByVal NewURL As String) As Boolean
        If Channel <> 0 Then Bass.BASS_StreamFree(Channel)
        Dim IsStream As Boolean = NewURL Like "*://*"
        If IsStream Then
            Channel = Bass.BASS_StreamCreateURL(NewURL, 0, BASSFlag.BASS_DEFAULT, Nothing, IntPtr.Zero)
        Else
            Channel = Bass.BASS_StreamCreateFile(NewURL, 0, 0, BASSFlag.BASS_DEFAULT)
        End If
        If Channel = 0 OrElse Not Bass.BASS_ChannelPlay(Channel, True) Then
            playState = PlayStateEnum.Stopped
            Return False
        End If
        URL = NewURL
        currentMedia = New MediaFile
        currentMedia.isInternetStream = IsStream
        currentMedia.BYTEduration = Bass.BASS_ChannelGetLength(Channel)
        playState = PlayStateEnum.Playing
        Return True
    End Function

    ''' <summary>
    ''' The stream's title tag, or its URL when it has none.
    ''' </summary>
    Public ReadOnly Property internetStreamTag() As String
        Get
            Dim Tags As IntPtr = Bass.BASS_ChannelGetTags(Channel, BASSTag.BASS_TAG_META)
            If Tags <> IntPtr.Zero Then
                ' The meta tag reads "StreamTitle='Artist - Title';StreamUrl='...';".
                Dim Meta As String = Marshal.PtrToStringAnsi(Tags)
                Dim Start As Integer = InStr(Meta, "StreamTitle='")
                If Start > 0 Then
                    Dim Title As String = Split(Mid(Meta, Start + Len("StreamTitle='")), "';")(0)
                    If Title <> "" Then Return Title
                End If
            End If
            Return URL
        End Get
    End Property

    Public Sub Ctlcontrols_pause()
        If Bass.BASS_ChannelPause(Channel) Then playState = PlayStateEnum.Paused
    End Sub

    Public Sub Ctlcontrols_play()
        If Bass.BASS_ChannelPlay(Channel, False) Then playState = PlayStateEnum.Playing
    End Sub

    ''' <summary>
    ''' Position in bytes; setting it seeks.
    ''' </summary>
    Public Property Ctlcontrols_currentBYTEPosition() As Long
        Get
            Return Bass.BASS_ChannelGetPosition(Channel)
        End Get
        Set(ByVal value As Long)
            Bass.BASS_ChannelSetPosition(Channel, value)
        End Set
    End Property

    ''' <summary>
    ''' Finds that the playing channel stopped at the track's end, sets playState and raises
    ''' MediaEnded.
    ''' </summary>
    Public Sub CheckIfStopped()
        If playState = PlayStateEnum.Playing AndAlso Bass.BASS_ChannelIsActive(Channel) = BASSActive.BASS_ACTIVE_STOPPED Then
            playState = PlayStateEnum.Stopped
            RaiseEvent MediaEnded(Me, EventArgs.Empty)
        End If
    End Sub
End Class
End Namespace
