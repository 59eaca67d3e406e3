' Stand-in for the BASS audio library (Un4seen.Bass), which no package registry here serves.
' It plays no sound: no sound device is opened. Each channel only keeps its state, length and
' position so the player's code runs. A WAV file's length is its "data" chunk at the byte rate
' from its "fmt " chunk; any other readable file counts as its size in bytes at 16000 bytes/s.
' While playing, the position follows the wall clock and stops at the length. A URL ("*://*")
' opens with no length and no tags (there is no network here) and its position keeps advancing.
' Only the members the player calls are here.

Imports System.Diagnostics
Imports System.IO

Namespace Un4seen.Bass

    Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
    End Enum

    Public Enum BASSFlag
        BASS_DEFAULT = 0
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
        BASS_ACTIVE_STALLED = 2
        BASS_ACTIVE_PAUSED = 3
    End Enum

    Public Enum BASSTag
        BASS_TAG_META = 5
    End Enum

    Public Enum BASSError
        BASS_OK = 0
        BASS_ERROR_FILEOPEN = 2
        BASS_ERROR_HANDLE = 5
        BASS_ERROR_INIT = 8
        BASS_ERROR_NOTAVAIL = 37
    End Enum

    Public Delegate Sub DOWNLOADPROC(ByVal buffer As IntPtr, ByVal length As Integer, ByVal user As IntPtr)

    Public NotInheritable Class Bass

        Private Shared ReadOnly Lock As New Object()
        Private Shared ReadOnly Channels As New Dictionary(Of Integer, StubChannel)()
        Private Shared LastHandle As Integer
        Private Shared Initialised As Boolean
        Private Shared LastError As BASSError = BASSError.BASS_OK

        Private Sub New()
        End Sub

        ''' <summary>
        ''' In this stub, the call only marks the library ready and always returns True, even on a
        ''' second call. It ignores the device, frequency and window arguments and opens no output
        ''' device. The real BASS_Init opens the device and fails with BASS_ERROR_ALREADY when
        ''' called twice.
        ''' </summary>
        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr) As Boolean
            SyncLock Lock
                Initialised = True
                LastError = BASSError.BASS_OK
                Return True
            End SyncLock
        End Function

        ''' <summary>
        ''' Any file that can be opened for reading gets a channel here, and offset, length and
        ''' flags are ignored. The real library decodes the file and fails for data that isn't a
        ''' supported audio format.
        ''' </summary>
        Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            SyncLock Lock
                If Not Initialised Then Return Fail(BASSError.BASS_ERROR_INIT, 0)
                Dim channel As StubChannel
                Try
                    channel = StubChannel.Open(file)
                Catch
                    Return Fail(BASSError.BASS_ERROR_FILEOPEN, 0)
                End Try
                Return Add(channel)
            End SyncLock
        End Function

        ''' <summary>
        ''' This never touches the network: it ignores the URL, offset, flags, download callback and
        ''' user value, and always returns a channel with no length. The real call connects and
        ''' fails when the stream can't be reached.
        ''' </summary>
        Public Shared Function BASS_StreamCreateURL(ByVal url As String, ByVal offset As Integer, ByVal flags As BASSFlag, ByVal proc As DOWNLOADPROC, ByVal user As IntPtr) As Integer
            SyncLock Lock
                If Not Initialised Then Return Fail(BASSError.BASS_ERROR_INIT, 0)
                Return Add(StubChannel.ForUrl())
            End SyncLock
        End Function

        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            SyncLock Lock
                If Not Channels.Remove(handle) Then Return Fail(BASSError.BASS_ERROR_HANDLE, False)
                Return Ok(True)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, False)
                channel.Play(restart)
                Return Ok(True)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelPause(ByVal handle As Integer) As Boolean
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, False)
                If Not channel.Pause() Then Return Fail(BASSError.BASS_ERROR_NOTAVAIL, False)
                Return Ok(True)
            End SyncLock
        End Function

        ''' <summary>
        ''' This stub never reports a channel as stalled. The real library returns
        ''' BASS_ACTIVE_STALLED when a stream's download buffer runs dry.
        ''' </summary>
        Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, BASSActive.BASS_ACTIVE_STOPPED)
                Select Case channel.State
                    Case StubChannel.ChannelState.Playing
                        Return Ok(BASSActive.BASS_ACTIVE_PLAYING)
                    Case StubChannel.ChannelState.Paused
                        Return Ok(BASSActive.BASS_ACTIVE_PAUSED)
                    Case Else
                        Return Ok(BASSActive.BASS_ACTIVE_STOPPED)
                End Select
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetLength(ByVal handle As Integer) As Long
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, -1L)
                If channel.Length < 0 Then Return Fail(BASSError.BASS_ERROR_NOTAVAIL, -1L)
                Return Ok(channel.Length)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetPosition(ByVal handle As Integer) As Long
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, -1L)
                Return Ok(channel.Position)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelSetPosition(ByVal handle As Integer, ByVal pos As Long) As Boolean
            SyncLock Lock
                Dim channel As StubChannel = Nothing
                If Not Channels.TryGetValue(handle, channel) Then Return Fail(BASSError.BASS_ERROR_HANDLE, False)
                If Not channel.Seek(pos) Then Return Fail(BASSError.BASS_ERROR_NOTAVAIL, False)
                Return Ok(True)
            End SyncLock
        End Function

        ''' <summary>
        ''' No channel here has tags, so a valid handle always gets IntPtr.Zero with
        ''' BASS_ERROR_NOTAVAIL. The real library returns the tag text, such as a stream's META
        ''' title, when the stream has it.
        ''' </summary>
        Public Shared Function BASS_ChannelGetTags(ByVal handle As Integer, ByVal tags As BASSTag) As IntPtr
            SyncLock Lock
                If Not Channels.ContainsKey(handle) Then Return Fail(BASSError.BASS_ERROR_HANDLE, IntPtr.Zero)
                Return Fail(BASSError.BASS_ERROR_NOTAVAIL, IntPtr.Zero)
            End SyncLock
        End Function

        Public Shared Function BASS_ErrorGetCode() As BASSError
            SyncLock Lock
                Return LastError
            End SyncLock
        End Function

        ' The helpers below are called with Lock held.
        Private Shared Function Add(ByVal channel As StubChannel) As Integer
            Do
                LastHandle = If(LastHandle = Integer.MaxValue, 1, LastHandle + 1)
            Loop While Channels.ContainsKey(LastHandle)
            Channels.Add(LastHandle, channel)
            Return Ok(LastHandle)
        End Function

        Private Shared Function Ok(Of T)(ByVal result As T) As T
            LastError = BASSError.BASS_OK
            Return result
        End Function

        Private Shared Function Fail(Of T)(ByVal code As BASSError, ByVal result As T) As T
            LastError = code
            Return result
        End Function

    End Class

    ' One silent channel: its length and byte rate, and a position that follows the wall clock
    ' while playing. Shared by this file and WMP.vb (AxWMPLib.AxWindowsMediaPlayer).
    Friend NotInheritable Class StubChannel

        Friend Enum ChannelState
            Stopped
            Playing
            Paused
        End Enum

        Friend Const DefaultByteRate As Integer = 16000

        Private ReadOnly _length As Long
        Private ReadOnly _byteRate As Integer
        Private ReadOnly _clock As New Stopwatch()
        Private _state As ChannelState = ChannelState.Stopped
        Private _startPosition As Long

        Private Sub New(ByVal length As Long, ByVal byteRate As Integer)
            _length = length
            _byteRate = byteRate
        End Sub

        Friend Shared Function IsUrl(ByVal name As String) As Boolean
            Return name IsNot Nothing AndAlso name Like "*://*"
        End Function

        ' A channel with no length, as for a URL.
        Friend Shared Function ForUrl() As StubChannel
            Return New StubChannel(-1, DefaultByteRate)
        End Function

        ' Opens a URL (no length) or a file; throws when the file can't be read.
        Friend Shared Function Open(ByVal name As String) As StubChannel
            If IsUrl(name) Then Return ForUrl()
            Using stream As New FileStream(name, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim length As Long
                Dim byteRate As Integer
                If Not ReadWave(stream, length, byteRate) Then
                    length = stream.Length
                    byteRate = DefaultByteRate
                End If
                Return New StubChannel(length, byteRate)
            End Using
        End Function

        ' For a RIFF/WAVE file, walks the chunks for the byte rate in "fmt " and the size of "data".
        Private Shared Function ReadWave(ByVal stream As Stream, ByRef length As Long, ByRef byteRate As Integer) As Boolean
            Dim reader As New BinaryReader(stream)
            If stream.Length < 12 Then Return False
            If Ascii(reader.ReadBytes(4)) <> "RIFF" Then Return False
            reader.ReadUInt32()
            If Ascii(reader.ReadBytes(4)) <> "WAVE" Then Return False
            Dim dataSize As Long = -1
            Dim rate As Long = 0
            While stream.Length - stream.Position >= 8
                Dim id As String = Ascii(reader.ReadBytes(4))
                Dim size As Long = reader.ReadUInt32()
                Dim body As Long = stream.Position
                If id = "fmt " AndAlso size >= 12 Then
                    reader.ReadUInt16() ' format tag
                    reader.ReadUInt16() ' channels
                    reader.ReadUInt32() ' samples per second
                    rate = reader.ReadUInt32()
                ElseIf id = "data" Then
                    dataSize = Math.Min(size, stream.Length - body)
                End If
                If dataSize >= 0 AndAlso rate > 0 Then Exit While
                stream.Position = body + size + (size And 1L) ' chunks are padded to an even size
            End While
            If dataSize < 0 OrElse rate <= 0 OrElse rate > Integer.MaxValue Then Return False
            length = dataSize
            byteRate = CInt(rate)
            Return True
        End Function

        Private Shared Function Ascii(ByVal bytes As Byte()) As String
            Return System.Text.Encoding.ASCII.GetString(bytes)
        End Function

        ' Bytes; -1 when there is no length (URL).
        Friend ReadOnly Property Length As Long
            Get
                Return _length
            End Get
        End Property

        Friend ReadOnly Property ByteRate As Integer
            Get
                Return _byteRate
            End Get
        End Property

        Friend ReadOnly Property State As ChannelState
            Get
                SyncLock Me
                    Settle()
                    Return _state
                End SyncLock
            End Get
        End Property

        ' Bytes, capped at the length.
        Friend ReadOnly Property Position As Long
            Get
                SyncLock Me
                    Settle()
                    Return CurrentPosition()
                End SyncLock
            End Get
        End Property

        Friend ReadOnly Property AtEnd As Boolean
            Get
                Return _length >= 0 AndAlso Position >= _length
            End Get
        End Property

        ' Plays from 0 when restart, else from the current position.
        Friend Sub Play(ByVal restart As Boolean)
            SyncLock Me
                Settle()
                _startPosition = If(restart, 0L, CurrentPosition())
                _clock.Reset()
                _clock.Start()
                _state = ChannelState.Playing
                Settle()
            End SyncLock
        End Sub

        ' False when not playing.
        Friend Function Pause() As Boolean
            SyncLock Me
                Settle()
                If _state <> ChannelState.Playing Then Return False
                _startPosition = CurrentPosition()
                _clock.Reset()
                _state = ChannelState.Paused
                Return True
            End SyncLock
        End Function

        ' False when pos is outside 0..length or there is no length.
        Friend Function Seek(ByVal pos As Long) As Boolean
            SyncLock Me
                If _length < 0 OrElse pos < 0 OrElse pos > _length Then Return False
                _startPosition = pos
                If _state = ChannelState.Playing Then
                    _clock.Reset()
                    _clock.Start()
                End If
                Settle()
                Return True
            End SyncLock
        End Function

        Private Function CurrentPosition() As Long
            Dim pos As Long = _startPosition
            If _state = ChannelState.Playing Then pos += CLng(Math.Floor(_clock.Elapsed.TotalSeconds * _byteRate))
            If _length >= 0 AndAlso pos > _length Then pos = _length
            Return pos
        End Function

        ' A playing channel that has reached its length stops there.
        Private Sub Settle()
            If _state = ChannelState.Playing AndAlso _length >= 0 AndAlso CurrentPosition() >= _length Then
                _startPosition = _length
                _clock.Reset()
                _state = ChannelState.Stopped
            End If
        End Sub

    End Class

End Namespace
