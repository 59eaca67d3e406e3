Imports System.Runtime.InteropServices

Namespace JaMP_Player
''' <summary>
''' Work that both windows share: playlists, the properties sheet and the media keys.
''' </summary>
Public Module MainFormsFunctions
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As IntPtr
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As IntPtr
        Public lpIDList As IntPtr
        Public lpClass As String
        Public hkeyClass As IntPtr
        Public dwHotKey As Integer
        Public hIcon As IntPtr
        Public hProcess As IntPtr
    End Structure
    Private Const SEE_MASK_INVOKEIDLIST As Integer = &HC
    Private Declare Function ShellExecuteEx Lib "shell32.dll" (ByRef lpExecInfo As SHELLEXECUTEINFO) As Boolean
    Private Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As Integer) As Short

    ''' <summary>
    ''' Opens Windows' properties sheet for the file.
    ''' </summary>
    Public Sub ShowProps(ByVal FileName As String, ByVal OwnerHandle As Integer)
        Dim Info As New SHELLEXECUTEINFO
        Info.cbSize = Marshal.SizeOf(Info)
        Info.fMask = SEE_MASK_INVOKEIDLIST
        Info.hwnd = New IntPtr(OwnerHandle)
        Info.lpVerb = "properties"
        Info.lpFile = FileName
        ShellExecuteEx(Info)
    End Sub

    ''' <summary>
    ''' Runs JaMP Player's shortcut for the key: the media keys Next, Previous and Play/Pause.
    ''' </summary>
    ''' <returns>True when the key was a shortcut.</returns>
    Public Function WasShortcutPressed(ByVal KeyCode As Keys) As Boolean
        Select Case KeyCode
            Case Keys.MediaNextTrack
                My.Forms.JaMP_Player_Form1.PlayNext()
            Case Keys.MediaPreviousTrack
                My.Forms.JaMP_Player_Form1.PlayPrevious()
            Case Keys.MediaPlayPause
                My.Forms.JaMP_Player_Form1.PausePlayer()
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Polls the media keys for JaMP and acts once a press; LastPressed holds the key still down.
    ''' </summary>
    Public Sub CheckKeys()
        For Each Key As Keys In New Keys() {Keys.MediaNextTrack, Keys.MediaPreviousTrack, Keys.MediaPlayPause}
            If (GetAsyncKeyState(Key) And &H8000) <> 0 Then
                If LastPressed <> Key Then
                    LastPressed = Key
                    Select Case Key
                        Case Keys.MediaNextTrack
                            My.Forms.JaMP_Form1.PlayNext()
                        Case Keys.MediaPreviousTrack
                            My.Forms.JaMP_Form1.PlayPrevious()
                        Case Keys.MediaPlayPause
                            My.Forms.JaMP_Form1.PausePlayer()
                    End Select
                End If
            ElseIf LastPressed = Key Then
                LastPressed = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a .lst playlist, one full path a line, to the list; a path of "" or a missing file
    ''' changes nothing.
    ''' </summary>
    Public Sub OpenPlaylist(ByVal FullPath As String, ByVal List As ListBox, ByVal Clear As Boolean)
        If FullPath = "" OrElse Not IO.File.Exists(FullPath) Then Exit Sub
        If Clear Then List.Items.Clear()
        For Each Line As String In IO.File.ReadAllLines(FullPath)
            If Line <> "" Then List.Items.Add(StringParsing.PrepareForPL(Line))
        Next
    End Sub

    ''' <summary>
    ''' Writes the list's paths to a .lst playlist; a path of "" writes nothing.
    ''' </summary>
    Public Sub SavePlaylist(ByVal FullPath As String, ByVal List As ListBox)
        If FullPath = "" Then Exit Sub
        Dim Lines As New List(Of String)
        For Each Item As Object In List.Items
            Lines.Add(StringParsing.RestoreFromPL(Item.ToString))
        Next
        IO.File.WriteAllLines(FullPath, Lines.ToArray)
    End Sub

    ''' <summary>
    ''' Keeps JaMP's window above the others, or not.
    ''' </summary>
    Public Sub ChangeJaMPZOrder(ByVal OnTop As Boolean)
        My.Forms.JaMP_Form1.TopMost = OnTop
    End Sub
End Module
End Namespace
