Namespace JaMP_Player
''' <summary>
''' Variables shared by the forms and modules of both windows.
''' </summary>
Public Module PublicVariables
    'Title of the track now playing: the stream tag or the file name
    Public NowPlaying As String = ""
    'Set to True to stop a running playlist operation
    Public GlobalCancel As Boolean = False

    Public Enum DirectionEnum
        Up
        Down
    End Enum

    ''' <summary>
    ''' One file type: FormatExtension as "*.mp3", FormatName as "MP3 Format Sound".
    ''' </summary>
    Public Class FileFormat
        Public FormatExtension As String
        Public FormatName As String

        Public Sub New(ByVal Extension As String, ByVal Name As String)
            FormatExtension = Extension
            FormatName = Name
        End Sub
    End Class

    Public Class FormatList
        Public Format As New List(Of FileFormat)
    End Class

    'The audio types the player opens
    Public SupportedFiles As New FormatList
    'The playlist types the player opens
    Public SupportedPlaylists As New FormatList

    Sub New()
        SupportedFiles.Format.Add(New FileFormat("*.mp3", "MP3 Format Sound"))
        SupportedFiles.Format.Add(New FileFormat("*.ogg", "Ogg Vorbis Audio File"))
        SupportedFiles.Format.Add(New FileFormat("*.wav", "Wave Sound"))
        SupportedPlaylists.Format.Add(New FileFormat("*.lst", "JaMP Playlist"))
    End Sub

    'JaMP: folder last added from
    Public AddPath As String = ""
    'JaMP: playlist file opened through Switch
    Public CurrentPlaylist As String = ""
    'JaMP: set when the player reports the end of the media; Timer1 then plays the next track
    Public EndOfStream As Boolean = False
    'JaMP: index of the last Find hit, -1 for none
    Public LastFound As Integer = -1
    'JaMP: media key still held down since CheckKeys acted on it, 0 for none
    Public LastPressed As Integer = 0
    'JaMP mouse control: farthest pointer X since the last tap on the left edge
    Public MostFarX As Integer = 0
    'JaMP mouse control: taps on the left edge counted so far
    Public MouseTap As Integer = 0
    'JaMP mouse control: pointer X at the previous tick
    Public OldMouseX As Integer = 0
    'JaMP: pattern of the last Find, used by Find Next
    Public PLFindSearchCriteria As String = ""
    'JaMP mouse control: tick count of the first tap
    Public TimeOfFirstTap As Integer = 0
End Module
End Namespace
