' Main player window that links a BASS-based player object to a list-box playlist, the window
' title and the tray icon. Entries reach the playlist through the file, folder and URL dialogs.
' PlayThis turns a stored entry back into a path and hands it to PlayForeign. When a track ends,
' PlayNext chooses what follows according to the loop, repeat or shuffle radio buttons. Shuffle
' keeps a pool of indices not yet played, plus a history that PlayPrevious walks back through. A
' timer scrolls the song name through the title bar, typed keys and the search box select entries
' by file name, and file association writes registry capabilities and opens the Windows Default
' Programs window, restarting the program elevated when it lacks admin rights.
Imports Un4seen.Bass
Imports System.Runtime.InteropServices
Imports System.Threading
Imports JaMP_Player.VistaSecurity
Imports JaMP_Player.RegReader
Imports JaMP_Player.MediaFile
Imports JaMP_Player.PublicVariables
Imports System.Security.Permissions
Imports System.Windows


Namespace JaMP_Player
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declarations"


#Region "Private"
    'history of played songs when skipping backwards in shuffle mode
    Private PlayHistory As PlayHist

    'random number generator
    Private RandomGen As Random

    'used as helper variable for shuffling 
    Private Pl_Item_CountFromLastRound As Integer

    'used for shuffling
    Private Pl_ItemsLeftToShuffleFrom As List(Of Integer)

    ''' <summary>
    ''' Created in Form1_Load before the other members; it is declared WithEvents so that
    ''' Player_MediaEnded can attach to its MediaEnded event.
    ''' </summary>
    Private WithEvents Player As BASSPlayer
#End Region
#Region "Public"
    ''' <summary>
    ''' Holds the lowercased prefix typed into the playlist. Playlist_KeyPress extends or shortens
    ''' it, and GotoTimer_Tick empties it after a pause in typing.
    ''' </summary>
    Public GotoString As String 'used for instant playlist lookup
#End Region
#End Region

    ''' <summary>
    ''' Creates the player, the history, the random source and the shuffle pool before settings load
    ''' and the poll timer starts, so handlers running after load find them set.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Player = New BASSPlayer
        PlayHistory = New PlayHist
        RandomGen = New Random
        Pl_ItemsLeftToShuffleFrom = New List(Of Integer)
        AllSettings.LoadSettings(False, False)
        NotificationIcon.Visible = True
        ' From here on, each tick asks the player to check whether playback has stopped.
        TestiTimer.Enabled = True
        ' The instance that VistaSecurity.RestartElevated started with admin rights associates the files.
        If My.Application.CommandLineArgs.Contains(VistaSecurity.AssociateArgument) Then Associate(True)
    End Sub

    ''' <summary>
    ''' Plays a playlist entry.
    ''' </summary>
    Public Sub PlayThis(ByVal PLEntry As String)
        ' RestoreFromPL turns the stored list text back into a path or URL before it is played.
        PlayForeign(StringParsing.RestoreFromPL(PLEntry))
    End Sub
    ''' <summary>
    ''' Plays a file or stream and records it in the history, unless DontAddToHist.
    ''' </summary>
    Public Sub PlayForeign(ByVal FullPath As String, Optional ByVal DontAddToHist As Boolean = False)
        ' SetURL reports whether the source opened. Only then is the title marquee restarted and
        ' the path pushed onto the history, so a failed open leaves the history unchanged.
        If Player.SetURL(FullPath) Then
            SongNameLoop()
            ' PlayPrevious passes True here, so stepping back through the history does not push
            ' the same entry on again.
            If DontAddToHist = False Then PlayHistory.AddItemToHist(FullPath)
        Else
            MsgBox("Could not open file: " & vbNewLine & FullPath)
        End If
    End Sub

    Private Sub buttonPause_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonPause.Click
        PausePlayer()
    End Sub
    ''' <summary>
    ''' Pauses a playing track and resumes a paused one.
    ''' </summary>
    Public Sub PausePlayer()
        ' In any state other than Paused or Playing nothing happens, and the caption stays as it
        ' is.
        If Player.playState = BASSPlayer.PlayStateEnum.Paused Then
            Player.Ctlcontrols_play()
            ' The caption names the action the button will perform on its next click.
            buttonPause.Text = "Pause"
        ElseIf Player.playState = BASSPlayer.PlayStateEnum.Playing Then
            Player.Ctlcontrols_pause()
            buttonPause.Text = "Play"
        End If
    End Sub

    Private Sub Player_MediaEnded(ByVal sender As Object, ByVal e As EventArgs) Handles Player.MediaEnded
        ' The playmode radio buttons decide what follows, so a finished track continues the same
        ' way as pressing Next.
        PlayNext()
    End Sub

    Private Sub TestiTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TestiTimer.Tick
        Player.CheckIfStopped()
    End Sub

    Private Sub NotificationIcon_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotificationIcon.MouseClick
        ' Restores a minimized window and brings it to the front when the tray icon is clicked.
        WindowState = FormWindowState.Normal
        Activate()
    End Sub

    Private Sub buttonHideEQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonHideEQ.Click
        ' Toggles the equalizer group; the caption always offers the opposite of the current
        ' state.
        If GroupEQ.Visible Then
            GroupEQ.Visible = False
            buttonHideEQ.Text = "Show"
        Else
            GroupEQ.Visible = True
            buttonHideEQ.Text = "Hide"
        End If
    End Sub

    Private Sub buttonSwitchEQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSwitchEQ.Click
        ' Offsetting by the button's height opens the menu directly beneath the button.
        menuEQ.Show(buttonSwitchEQ, 0, buttonSwitchEQ.Height)
    End Sub

    Private Sub buttonAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonAdd.Click
        menuAdd.Show(buttonAdd, 0, buttonAdd.Height)
    End Sub

    Private Sub AddFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddFilesToolStripMenuItem.Click
        ' Collects every supported extension pattern for the dialog filter. If the formats gave
        ' *.mp3 and *.ogg, the filter would read "Supported files (*.mp3;*.ogg)|*.mp3;*.ogg",
        ' using the same list as label and pattern.
        Dim Types As New List(Of String)
        For i As Integer = 0 To SupportedFiles.Format.Count - 1
            Types.Add(SupportedFiles.Format(i).FormatExtension)
        Next
        Dim Dialog As New OpenFileDialog
        Dialog.Filter = "Supported files (" & Join(Types.ToArray, ";") & ")|" & Join(Types.ToArray, ";")
        Dialog.Multiselect = True
        If Dialog.ShowDialog = DialogResult.OK Then
            ' Only when the user confirms are the chosen files handed to AddFiles, which puts them
            ' into Playlist.
            Dim MyAdd As New AddFiles
            MyAdd.AddItems(Dialog.FileNames, Playlist)
        End If
    End Sub

    Private Sub AddDirectoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddDirectoryToolStripMenuItem.Click
        Dim Folder As String = JaMP.FileIO.BrowseForFolder(True, "Select the folder to add:")
        ' An empty folder result means no folder was chosen, so nothing is added.
        If Folder <> "" Then
            Dim MyAdd As New AddFiles
            MyAdd.AddItems(Folder, Playlist)
        End If
    End Sub

    Private Sub URLToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles URLToolStripMenuItem.Click
        Dim URL As String = InputBox("Address of the stream:", "Add URL")
        ' A cancelled InputBox returns an empty string and adds nothing. Any other text is stored
        ' in playlist form through PrepareForPL, without checking that the address works.
        If URL <> "" Then Playlist.Items.Add(StringParsing.PrepareForPL(URL))
    End Sub

    Public Sub SongNameLoop() 'called when playback starts or every paused period to display nice song name in bar
        ' Internet streams show the stream's tag; files show only their file name, without the
        ' folder.
        If Player.currentMedia.isInternetStream = True Then
            NowPlaying = Player.internetStreamTag
        Else
            NowPlaying = StringParsing.GetFileNameOnly(Player.GetURL)
        End If
        ' Padding with spaces and a trailing "::" leaves a gap between repeats of the name as
        ' Timer2_Tick rotates the title one character at a time.
        Text = "    " & NowPlaying & "    ::"
        buttonPause.Text = "Pause"
        ' Starts the ticks that drive both the marquee and the pause display.
        Timer2.Enabled = True
    End Sub
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        If Player.playState = BASSPlayer.PlayStateEnum.Playing Then
            Player.CheckIfStopped()
        End If
        If Player.playState = BASSPlayer.PlayStateEnum.Playing Then
            ' On return from a pause the title still holds the paused text, so the song name is
            ' rebuilt instead of rotated.
            If Text = " :: Paused :: " Then
                SongNameLoop()
            Else
                ' A stream whose tag has changed since the title was last built gets the new tag
                ' before rotating.
                If Player.currentMedia.isInternetStream = True AndAlso NowPlaying <> Player.internetStreamTag Then
                    SongNameLoop()
                End If
                ' Moves the first character to the end, so "ab::" becomes "b::a" and the name
                ' scrolls leftwards by one character on each tick.
                Text = Mid(Text, 2) + Microsoft.VisualBasic.Left(Text, 1)
            End If
        End If
        ' A paused player replaces the marquee with a fixed text, except while the title is the
        ' plain program name.
        If Player.playState = BASSPlayer.PlayStateEnum.Paused And Text <> "JaMP Player" Then
            Text = " :: Paused :: "
        End If
    End Sub

    Private Sub Progress_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Progress.MouseDown
        Try
            ' The click's X position relative to the bar width gives a fraction. For example, X =
            ' 150 on a 300-pixel bar seeks to half of BYTEduration.
            ' Any exception from this seek is discarded.
            Player.Ctlcontrols_currentBYTEPosition = (e.X / Progress.Width) * Player.currentMedia.BYTEduration
        Catch
        End Try
    End Sub


    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsToolStripMenuItem.Click
        My.Forms.FormSettings.ShowDialog()
    End Sub

    Private Sub AboutJaMPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutJaMPToolStripMenuItem.Click
        My.Forms.AboutBox.ShowDialog()
    End Sub

    Private Sub FileAssociationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileAssociationsToolStripMenuItem.Click
        Associate(False)
    End Sub
    Private Sub Associate(ByVal launchedFromCmdLine As Boolean)
        ' Vista and later use the Default Programs mechanism, which writes under
        ' HKEY_LOCAL_MACHINE and so needs admin rights. Older systems use the program's own
        ' association dialog.
        If IsVistaOrHigher Then
            ' Some Vista or higher. Let's try to launch default programs applet with appropriate selection.
            If IsAdmin() Then
                'Write capabilities information to the registry
                PrepareVistaAssoCapabilities()
                Try
                    ' The name passed here has to match the value written under
                    ' RegisteredApplications by PrepareVistaAssoCapabilities.
                    System.Windows.DefaultApplications.ShowAssociationsWindow("JaMP Player")
                Catch ex As Exception
                    MsgBox("Could not launch Windows default programs." + vbCrLf + _
                    "Please go manually to " + vbCrLf + "          Control Panel" + vbCrLf + _
                    "          \Programs" + vbCrLf + "          \Default Programs" + vbCrLf + _
                    "          \Set Default Programs" + vbCrLf + "and select JaMP Player.", MsgBoxStyle.Exclamation, "JaMP Player")
                End Try
            Else ' Not admin
                ' An instance started from the command line is already the result of an elevation
                ' request. If it still lacks rights, it stops with a message instead of restarting
                ' itself again and again.
                If launchedFromCmdLine Then
                    MsgBox("Request for administration rights denied." + vbCrLf + "Can not associate files.", MsgBoxStyle.Exclamation, "Request denied.")
                Else
                    VistaSecurity.RestartElevated() ' Restart itself with admin rights.
                End If
            End If
        Else ' Not Vista
            My.Forms.FormAssociations.ShowDialog(Me)
        End If
    End Sub
    ' Procedure stores JaMP's capabilities into the registry
    ' In addition, default URL associations are set
    Private Sub PrepareVistaAssoCapabilities()
        ' Command line shared by the verbs: the quoted program path followed by "%L", which the
        ' shell replaces with the full long path of the opened item.
        Dim cmdline As String = """" & Application.ExecutablePath & """ ""%L"""
        Dim URLsToSet As String(,)
        ' Table of scheme name and description pairs, one row for each URL scheme to register.
        URLsToSet = {{"mms", "URL:MMS Protocol"}}
        Dim i As Integer
        ' Icon file expected next to the executable; every registered type uses it as its default
        ' icon.
        Dim iconfile As String = System.IO.Path.Combine(Application.StartupPath, "Audio.ico")
        Dim format, fext, extUp As String
        Dim proto, desc, extlo, extidUp As String

        ' Each audio format gets its own ProgID key with a description, an icon, open as the
        ' default verb, and an add verb whose command line ends in " |Add". It is then listed
        ' under the Capabilities FileAssociations key so that Default Programs can offer it.
        For i = 0 To SupportedFiles.Format.Count - 1
            fext = LCase(SupportedFiles.Format(i).FormatExtension)
            ' Drops the first two characters of the lowercased pattern. For example, "*.MP3"
            ' becomes "*.mp3", then "mp3", and extUp is "MP3", so the ProgID is
            ' JaMP.Player.AssocFile.MP3 and the capability value name is ".mp3".
            fext = Microsoft.VisualBasic.Right(fext, Len(fext) - 2)
            extUp = UCase(fext)
            format = SupportedFiles.Format(i).FormatName

            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp, "", format)
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\DefaultIcon
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\DefaultIcon", "", iconfile)
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\shell", "", "open")
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\open
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\shell\open", "", "&Play with JaMP")
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\open\command
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\shell\open\command", "", cmdline)
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\add
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\shell\add", "", "&Add to JaMP's Playlist")
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\add\command
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extUp & "\shell\add\command", "", cmdline & " |Add")

            ' Now describe capabilities in case some app calls the registered applications list
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Clients\Media\JaMP Player\Capabilities\FileAssociations
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\Media\JaMP Player\Capabilities\FileAssociations", "." & fext, "JaMP.Player.AssocFile." & extUp)
        Next

        ' Playlist formats get the same ProgID layout but only the open verb, and its command line
        ' carries no " |Add" suffix.
        For i = 0 To SupportedPlaylists.Format.Count - 1
            extlo = LCase(SupportedPlaylists.Format(i).FormatExtension)
            extlo = Microsoft.VisualBasic.Right(extlo, Len(extlo) - 2)
            extidUp = UCase(extlo)
            desc = SupportedPlaylists.Format(i).FormatName

            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extidUp, "", desc)
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\DefaultIcon
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extidUp & "\DefaultIcon", "", iconfile)
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extidUp & "\shell", "", "open")
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\open
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extidUp & "\shell\open", "", "&Add to JaMP's Playlist")
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocFile.XXX\shell\open\command
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocFile." & extidUp & "\shell\open\command", "", cmdline)

            ' Now describe capabilities in case some app calls the registered applications list
            ' HKEY_LOCAL_MACHINE\SOFTWARE\Clients\Media\JaMP Player\Capabilities\FileAssociations
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\Media\JaMP Player\Capabilities\FileAssociations", "." & extlo, "JaMP.Player.AssocFile." & extidUp)
        Next

        ' Each protocol row becomes a ProgID carrying the empty "URL Protocol" value, which
        ' Windows looks for before treating a key as a URL scheme handler. The row is then listed
        ' under URLAssociations.
        For i = 0 To URLsToSet.Length / URLsToSet.Rank - 1
            proto = LCase(URLsToSet(i, 0))
            extidUp = UCase(proto)
            desc = URLsToSet(i, 1)
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx"
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp, "", desc)
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx":"URL Protocol"=""
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp, "URL Protocol", "")
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx"\DefaultIcon
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp & "\DefaultIcon", "", iconfile)
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx"\shell
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp & "\shell", "", "open")
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx"\shell\open
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp & "\shell\open", "", "&Play with JaMP")
            'HKEY_LOCAL_MACHINE\SOFTWARE\Classes\JaMP.Player.AssocProtocol".xxx"\shell\open\command
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\JaMP.Player.AssocProtocol." & extidUp & "\shell\open\command", "", cmdline)
            'HKEY_LOCAL_MACHINE\SOFTWARE\Clients\Media\JaMP Player\Capabilities\URLAssociations
            RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\Media\JaMP Player\Capabilities\URLAssociations", proto, "JaMP.Player.AssocProtocol." & extidUp)
        Next

        ' Write meta info
        RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\Media\JaMP Player\Capabilities", "ApplicationDescription", "Simple and fast audio player.")
        ' RegisteredApplications points Windows at the Capabilities key written above; this entry
        ' is what puts the program into the Default Programs list.
        RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_LOCAL_MACHINE, "SOFTWARE\RegisteredApplications", "JaMP Player", "Software\Clients\Media\JaMP Player\Capabilities")
    End Sub
    Private Sub Playlist_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Playlist.MouseClick
    End Sub
    Private Sub Playlist_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Playlist.MouseDown
        ' Only right clicks open the context menu, and each item is enabled according to the
        ' current selection before the menu appears.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Remove, copy and delete need at least one selected entry.
            If Playlist.SelectedItems.Count > 0 Then
                menuPlaylist.Items("RemoveSelectedItemsToolStripMenuItem").Enabled = True
                menuPlaylist.Items("CopySelectedItemsToToolStripMenuItem").Enabled = True
                menuPlaylist.Items("DeleteSelectedItemsToolStripMenuItem").Enabled = True
            Else
                menuPlaylist.Items("RemoveSelectedItemsToolStripMenuItem").Enabled = False
                menuPlaylist.Items("CopySelectedItemsToToolStripMenuItem").Enabled = False
                menuPlaylist.Items("DeleteSelectedItemsToolStripMenuItem").Enabled = False
            End If

            ' Opening the folder and showing properties act on a single file, so they need exactly
            ' one selected entry.
            If Playlist.SelectedItems.Count = 1 Then
                menuPlaylist.Items("OpenSourceFolderToolStripMenuItem").Enabled = True
                menuPlaylist.Items("ShowFilePropertiesToolStripMenuItem").Enabled = True
            Else
                menuPlaylist.Items("OpenSourceFolderToolStripMenuItem").Enabled = False
                menuPlaylist.Items("ShowFilePropertiesToolStripMenuItem").Enabled = False
            End If

            ' Select all and invert are enabled only when the list has entries.
            If Playlist.Items.Count > 0 Then
                menuPlaylist.Items("SelectAllToolStripMenuItem").Enabled = True
                menuPlaylist.Items("InvertSelectionToolStripMenuItem").Enabled = True
            Else
                menuPlaylist.Items("SelectAllToolStripMenuItem").Enabled = False
                menuPlaylist.Items("InvertSelectionToolStripMenuItem").Enabled = False
            End If

            ' If any selected entry is a stream URL (containing "://"), the file-only actions are
            ' disabled. Remove stays available because it only edits the list.
            For i As Integer = 0 To Playlist.SelectedItems.Count - 1
                If StringParsing.RestoreFromPL(Playlist.SelectedItems(i)) Like "*://*" Then
                    menuPlaylist.Items("OpenSourceFolderToolStripMenuItem").Enabled = False
                    menuPlaylist.Items("ShowFilePropertiesToolStripMenuItem").Enabled = False
                    menuPlaylist.Items("CopySelectedItemsToToolStripMenuItem").Enabled = False
                    menuPlaylist.Items("DeleteSelectedItemsToolStripMenuItem").Enabled = False
                    Exit For
                End If
            Next

            ' The menu opens at the click point, given relative to the list box.
            menuPlaylist.Show(sender, e.X, e.Y)
        End If
    End Sub

    Private Sub RemoveSelectedItemsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveSelectedItemsToolStripMenuItem.Click
        RemoveSelectedItemsFromPL()
    End Sub
    ''' <summary>
    ''' Removes selected items from playlist
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RemoveSelectedItemsFromPL()
        ' Walks SelectedIndices from last to first so each removal shifts only entries after it.
        ' For example, with 1 and 4 selected, 4 is removed first and index 1 still points at the
        ' right entry.
        For i As Integer = Playlist.SelectedIndices.Count - 1 To 0 Step -1
            Playlist.Items.RemoveAt(Playlist.SelectedIndices(i))
        Next
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        For i As Integer = 0 To Playlist.Items.Count - 1
            Playlist.SetSelected(i, True)
        Next
    End Sub

    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        ' Flips every entry's own selection state one at a time, so selected entries become
        ' unselected and the rest become selected.
        For i As Integer = 0 To Playlist.Items.Count - 1
            If Playlist.GetSelected(i) Then
                Playlist.SetSelected(i, False)
            Else
                Playlist.SetSelected(i, True)
            End If
        Next
    End Sub

    Private Sub OpenSourceFolderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenSourceFolderToolStripMenuItem.Click
        ' Explorer's /select option opens the containing folder and highlights the file. The menu
        ' enables this only when exactly one local entry is selected, so SelectedItem is that
        ' entry.
        Shell("explorer /select, """ & StringParsing.RestoreFromPL(Playlist.SelectedItem.ToString) & """", AppWinStyle.NormalFocus, False)
    End Sub

    Private Sub ShowFilePropertiesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowFilePropertiesToolStripMenuItem.Click
        ' The window handle is passed so the properties dialog is tied to this form.
        MainFormsFunctions.ShowProps(StringParsing.RestoreFromPL(Playlist.SelectedItem.ToString), Me.Handle.ToInt32)
    End Sub

    Private Sub NonExistentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NonExistentToolStripMenuItem.Click
        RemoveNonExistentFromPL(True)
    End Sub
    ''' <summary>
    ''' Deletes all nonexistent files from playlist and optionaly notifies user about current status
    ''' </summary>
    ''' <param name="Notify">Indicates if user should be notified of current status.</param>
    ''' <remarks>Cancel removal by setting GlobalCancel to TRUE.</remarks>
    Private Sub RemoveNonExistentFromPL(ByVal Notify As Boolean)
        ' Reset first, so a cancel left over from an earlier operation does not stop this run at
        ' once.
        GlobalCancel = False
        Dim Counter As Integer = 0
        ' Runs from the end so RemoveAt never shifts an entry that has not been checked yet.
        For i As Integer = Playlist.Items.Count - 1 To 0 Step -1
            Dim ItemName As String = StringParsing.RestoreFromPL(Playlist.Items(i).ToString)
            ' Entries containing "://" are treated as URLs and go to UrlIsValid; every other entry
            ' must exist as a file to stay.
            If ItemName Like "*://*" Then
                If Not UrlIsValid(ItemName) Then
                    Playlist.Items.RemoveAt(i)
                    Counter += 1
                End If
            ElseIf Not My.Computer.FileSystem.FileExists(ItemName) Then
                Playlist.Items.RemoveAt(i)
                Counter += 1
            End If
            ' GlobalCancel is checked after each entry, so removals made before a cancel are kept.
            If GlobalCancel = True Then
                Exit For
            End If
        Next
        ' When notifying, the cancel message wins over the count, even if some entries were
        ' already removed.
        If Notify = True Then
            If GlobalCancel = True Then
                MsgBox("Remove non-existent operation aborted!", MsgBoxStyle.Exclamation, Nothing)
            ElseIf Counter = 0 Then
                MsgBox("No dead links found!", MsgBoxStyle.Information, Nothing)
            Else
                MsgBox("All " & Counter & " dead links removed from playlist!", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub
    Private Function UrlIsValid(ByVal url As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' If user presses F3, FindNext is executed. If the pressed key was a shortcut, SuppressKeyPress is activated
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' F3 repeats the search from the entry after the current selection.
        Select Case e.KeyCode
            Case Keys.F3
                FindNext()
        End Select
        ' Keys recognised as program shortcuts are suppressed, so the focused control does not
        ' also act on them.
        If MainFormsFunctions.WasShortcutPressed(e.KeyCode) Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Handles custom keyboard shortcuts
    ''' </summary>
    Private Sub Playlist_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Playlist.KeyDown
        Select Case e.KeyCode
            ' Enter plays the selected entry, and suppression stops the list box from also
            ' handling the key.
            Case Keys.Enter
                If Playlist.SelectedItem IsNot Nothing Then
                    PlayThis(Playlist.SelectedItem.ToString)
                End If
                e.SuppressKeyPress = True
            ' Plus or Page Down moves the selected block down one place, and Minus or Page Up
            ' moves it up. Suppression stops the list box from paging.
            Case Keys.Add, Keys.PageDown
                MoveSelected(DirectionEnum.Down)
                e.SuppressKeyPress = True
            Case Keys.Subtract, Keys.PageUp
                MoveSelected(DirectionEnum.Up)
                e.SuppressKeyPress = True
            Case Keys.Delete
                RemoveSelectedItemsFromPL()
                e.SuppressKeyPress = True
        End Select
    End Sub
    ''' <summary>
    ''' Used for reordering playlist items
    ''' </summary>
    ''' <param name="Direction">Specifies item move direction</param>
    Private Sub MoveSelected(ByVal Direction As DirectionEnum)
        ' With nothing selected there is nothing to move.
        If Playlist.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim Step_ As Integer
        Dim Start As Integer
        Dim Endt As Integer
        ' Read once: under Mono, RemoveAt does not carry the other entries' selection along.
        Dim Selected As New ArrayList(Playlist.SelectedIndices)
        ' Up handles the selected indices from the top one downwards and shifts each by -1; Down
        ' handles them from the bottom one upwards and shifts each by +1. Either way a moved entry
        ' never lands on a selected entry that has not been handled yet.
        If Direction = DirectionEnum.Up Then
            Step_ = -1
            Start = 0
            Endt = Playlist.SelectedIndices.Count - 1
        Else
            Step_ = 1
            Start = Playlist.SelectedIndices.Count - 1
            Endt = 0
        End If
        ' If the block already touches the top (first selected index is 0) or the bottom (last
        ' selected is the final index), the whole move is cancelled so the block keeps its shape.
        If (Direction = DirectionEnum.Up) And (Playlist.SelectedIndices(Start) = 0) Then
            Exit Sub
        End If
        If (Direction = DirectionEnum.Down) And (Playlist.SelectedIndices(Start) = Playlist.Items.Count - 1) Then
            Exit Sub
        End If

        ' Example moving up with 2 and 3 selected: entry 2 is removed and inserted at 1, then
        ' entry 3 is removed and inserted at 2, so the former entry 1 ends up at 3, below the
        ' block.
        For i As Integer = Start To Endt Step -Step_
            Dim CurrentItemNumber As Integer = Selected(i)
            Dim CurrentItem As Object = Playlist.Items(CurrentItemNumber)
            Playlist.Items.RemoveAt(CurrentItemNumber)
            Playlist.Items.Insert(CurrentItemNumber + Step_, CurrentItem)
        Next
        ' RemoveAt drops the items' selection, so the moved block is selected again at its new
        ' position for the next key press.
        Playlist.SelectedItems.Clear()
        ' Selected holds the old indices, so adding Step_ gives each moved entry's new position.
        For Each CurrentItemNumber As Integer In Selected
            Playlist.SetSelected(CurrentItemNumber + Step_, True)
        Next
    End Sub

    Private Sub buttonNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonNext.Click
        PlayNext()
    End Sub
    ''' <summary>
    ''' Plays next number depending on the current playmode (loop, repeat, shuffle)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PlayNext()
        ' Loop mode takes the entry after the selection and wraps from the last entry to the
        ' first. With nothing selected, SelectedIndex is -1, so i + 1 starts at entry 0.
        If radioLoop.Checked = True Then
            Dim i As Integer = Playlist.SelectedIndex
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                If i = Playlist.Items.Count - 1 Then
                    Playlist.SetSelected(0, True)
                Else
                    Playlist.SetSelected(i + 1, True)
                End If
                PlayThis(Playlist.SelectedItem.ToString)
            End If
        ElseIf radioRepeat.Checked = True Then
            ' Repeat reopens the current source, restarting the same track without changing the
            ' selection or the history.
            Player.SetURL(Player.GetURL)
        ElseIf radioShufle.Checked = True Then
            ' The selection is cleared first because SelectByRandom only adds its pick and
            ' PlayThis reads SelectedItem.
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                SelectByRandom()
                PlayThis(Playlist.SelectedItem.ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Selects a random non-repeating item in playlist and instantly highlights it
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SelectByRandom()
        ' The pool is kept only while the playlist count still equals the count it was built from
        ' and indices remain. An emptied pool, or any change in count, starts a new round holding
        ' every index from 0 to Count-1.
        If (Pl_Item_CountFromLastRound = Playlist.Items.Count) And (Pl_ItemsLeftToShuffleFrom.Count > 0) Then
        Else
            Pl_ItemsLeftToShuffleFrom = New List(Of Integer)
            For i As Integer = 0 To Playlist.Items.Count - 1
                Pl_ItemsLeftToShuffleFrom.Add(i)
            Next i
            Pl_Item_CountFromLastRound = Playlist.Items.Count
        End If
        ' NextDouble is below 1, so the result always lies in 0..Count-1, each equally likely;
        ' with 1 left it is always 0.
        Dim ChosenItemIndexInList As Integer = Int(RandomGen.NextDouble * Pl_ItemsLeftToShuffleFrom.Count)
        ' Example with pool [0,1,2] and NextDouble 0.7: 0.7 × 3 = 2.1 gives position 2, so index 2
        ' plays and the pool shrinks to [0,1]. No index repeats until the round is used up.
        Dim ChosenItemIndex As Integer = Pl_ItemsLeftToShuffleFrom(ChosenItemIndexInList)
        Pl_ItemsLeftToShuffleFrom.RemoveAt(ChosenItemIndexInList)
        Playlist.SetSelected(ChosenItemIndex, True)
    End Sub
    Private Sub buttonPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonPrev.Click
        PlayPrevious()
    End Sub
    Public Sub PlayPrevious()
        ' Loop mode steps back and wraps from the first entry to the last. With nothing selected,
        ' i is -1, i - 1 is -2, and Math.Max clamps it to entry 0.
        If radioLoop.Checked = True Then
            Dim i As Integer = Playlist.SelectedIndex
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                If i = 0 Then
                    Playlist.SetSelected(Playlist.Items.Count - 1, True)
                Else
                    Playlist.SetSelected(Math.Max(i - 1, 0), True)
                End If
                PlayThis(Playlist.SelectedItem.ToString)
            End If
        ElseIf radioRepeat.Checked = True Then
            Player.SetURL(Player.GetURL)
        ElseIf radioShufle.Checked = True Then
            ' Shuffle walks back through the play history instead of the playlist. When the
            ' history gives back an empty string, there is nothing to go back to and the program
            ' only beeps.
            Dim tmp As String = PlayHistory.GetItemFromHist
            If tmp = "" Then
                Beep()
            Else
                Playlist.SelectedItems.Clear()
                ' The selection is cleared because the history entry need not match a highlighted
                ' item. Passing True keeps the replayed entry from being pushed onto the history
                ' again.
                PlayForeign(tmp, True)
            End If
        End If
    End Sub

    Private Sub DuplicatesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DuplicatesToolStripMenuItem.Click
        ' Duplicates are found by comparing neighbours, which catches every copy only after
        ' sorting has placed equal entries next to each other.
        If MsgBox("Playlist must first be sorted. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Sorting playlist
            SortPlaylist()
            GlobalCancel = False
            Dim Counter As Integer = 0
            ' Runs from the end down to index 1, comparing each entry with the one before it. For
            ' a, a, b: b differs from a, then the second a equals the first and is removed,
            ' leaving a, b with a count of 1.
            For i As Integer = Playlist.Items.Count - 1 To 1 Step -1
                If Playlist.Items(i).ToString = Playlist.Items(i - 1).ToString Then
                    Playlist.Items.RemoveAt(i)
                    Counter += 1
                End If
                If GlobalCancel = True Then
                    Exit For
                End If
            Next
            If GlobalCancel = True Then
                MsgBox("Remove duplicates operation aborted!", MsgBoxStyle.Exclamation, Nothing)
            ElseIf Counter = 0 Then
                MsgBox("No duplicates found!", MsgBoxStyle.Information, Nothing)
            Else
                MsgBox("All " & Counter & " duplicates removed from playlist!", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    Private Sub buttonSort_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSort.Click
        SortPlaylist()
    End Sub
    ''' <summary>
    ''' Sorts items in playlist
    ''' </summary>
    ''' <remarks>Sorting requires (for some reason) you to turn off sorting property on listbox and refresh it</remarks>
    Private Sub SortPlaylist()
        ' Turning Sorted on sorts the existing items. Turning it off again keeps that order, and
        ' later additions and moves are no longer re-sorted.
        Playlist.Sorted = True
        Playlist.Refresh()
        Playlist.Sorted = False
    End Sub

    Private Sub Playlist_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Playlist.KeyPress
        ' Tab is left alone. Every other key edits the typed prefix and restarts the timer that
        ' clears it.
        If e.KeyChar <> vbTab Then
            If e.KeyChar = vbBack Then
                ' Backspace drops the last character of the prefix; an empty prefix is left as it
                ' is.
                If Len(GotoString) > 0 Then
                    GotoString = Microsoft.VisualBasic.Left(GotoString, Len(GotoString) - 1)
                    TextBoxSearch.Text = GotoString & "*"
                End If
            Else
                Dim temp As String
                temp = GotoString
                ' The lowercased prefix is tried as the start of a file name. For example, "ab"
                ' plus "c" looks for "abc*". If no entry matches, the prefix goes back to "ab",
                ' although the search box still shows "abc*".
                GotoString += LCase(e.KeyChar)
                TextBoxSearch.Text = GotoString & "*"
                If Not GotoLocation(GotoString & "*", 0) Then GotoString = temp
            End If
            ' Disabling and re-enabling restarts the interval, so the prefix survives as long as
            ' keys keep coming.
            GotoTimer.Enabled = False
            GotoTimer.Enabled = True
        End If
        e.KeyChar = ""
    End Sub

    Private Sub GotoTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles GotoTimer.Tick
        GotoTimer.Enabled = False
        GotoString = ""
    End Sub

    ''' <summary>
    ''' Selects and shows the first entry from index Start whose file name matches Pattern (Like,
    ''' regardless of case).
    ''' </summary>
    ''' <returns>True when an entry matched.</returns>
    Private Function GotoLocation(ByVal Pattern As String, ByVal Start As Integer) As Boolean
        ' Scans from Start to the end without wrapping. Only the file-name part of each entry is
        ' compared, and both sides are lowercased so the match ignores case.
        For i As Integer = Start To Playlist.Items.Count - 1
            If LCase(StringParsing.GetFileNameOnly(StringParsing.RestoreFromPL(Playlist.Items(i).ToString))) Like LCase(Pattern) Then
                Playlist.SelectedItems.Clear()
                Playlist.SetSelected(i, True)
                ' Scrolls the list so the match is the top visible entry.
                Playlist.TopIndex = i
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Looks TextBoxSearch's text up from the top; a text without "*" matches anywhere in the name.
    ''' </summary>
    Private Sub Find()
        If TextBoxSearch.Text <> "" AndAlso Not GotoLocation(SearchPattern(), 0) Then MsgBox("Not found!", MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' Looks TextBoxSearch's text up from after the selection.
    ''' </summary>
    Private Sub FindNext()
        ' Starts after the selection. With nothing selected, SelectedIndex is -1, so the search
        ' starts at entry 0.
        If TextBoxSearch.Text <> "" AndAlso Not GotoLocation(SearchPattern(), Playlist.SelectedIndex + 1) Then MsgBox("Not found!", MsgBoxStyle.Exclamation)
    End Sub
    Private Function SearchPattern() As String
        ' For example, "rock" becomes "*rock*" and matches anywhere in a name, while "ro*k" is
        ' used as it stands.
        If StringParsing.Count(TextBoxSearch.Text, "*") = 0 Then Return "*" & TextBoxSearch.Text & "*"
        Return TextBoxSearch.Text
    End Function

    Private Sub TextBoxSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxSearch.KeyDown
        ' Enter in the search box runs Find from the top, and suppression keeps the text box from
        ' handling the key itself.
        If (e.KeyCode = Keys.Enter) Then
            Find()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub buttonFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonFind.Click
        Find()
    End Sub
    Private Sub buttonFindNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonFindNext.Click
        FindNext()
    End Sub
End Class
End Namespace
