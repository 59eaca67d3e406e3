' Holds the main player window's logic. Menus, drag and drop and dialogs fill the Playlist list
' box through OpenPlaylist, AddFiles and the path helpers in StringParsing. Double click, Enter,
' the Next and Prev buttons and end of track all lead to PlayThis or PlayForeign, which set the
' player's URL and start the scrolling title. Timer1 is the heartbeat: it starts the next track
' after media ends, refreshes the status bar and progress bar, and polls mouse taps and keys.
' Form1_Load must finish before FormHasLoaded lets state changes and resize events through. The
' default playlist is reloaded on start and saved again on close.
Imports JaMP_Player.PublicVariables

Namespace JaMP
Partial Public Class Form1

    'adding in progress add shell operation
    Private AddProgress As Byte = 1
    ''' <summary>
    ''' Counts Timer1 ticks between spinner frames; it runs 1, 2, 3, and at 3 it resets so the frame
    ''' moves on every third call.
    ''' </summary>
    Private Limit As Byte = 0

    'In this  object I keep the history of playback
    Private PlayHistory As New PlayHist
    ''' <summary>
    ''' One generator kept for the form's lifetime and used for every shuffle pick, so picks come
    ''' from one continuing sequence instead of new generators with close seeds.
    ''' </summary>
    Private RandomGen As New Random

    ''' <summary>
    ''' Stays False until the very end of Form1_Load; the play state, resize and move handlers do
    ''' nothing until then.
    ''' </summary>
    Public FormHasLoaded As Boolean = False

    ''' <summary>
    ''' Any change to the Communicator control's text is treated as an incoming message.
    ''' </summary>
    Private Sub CommunicatorReceivedAMessage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Communicator.TextChanged
        Call ProcessMessage(Communicator.Text)
    End Sub

    ''' <summary>
    ''' An empty message only brings the window to the front with Activate.
    ''' </summary>
    Public Sub ProcessMessage(ByVal Message As String)
        If Message = "" Then
            Call Activate()
        Else
            ' Messages have the form "path|verb": Parts(0) is the path and Parts(1) is "Play" or
            ' "Add"; other verbs are ignored.
            Dim Parts() As String = Split(Message, "|")
            ' Play starts the path at once without touching the playlist; Add appends it in
            ' playlist form, converted by PrepareForPL.
            Select Case Parts(1)
                Case "Play"
                    Call PlayForeign(Parts(0))
                Case "Add"
                    Playlist.Items.Add(StringParsing.PrepareForPL(Parts(0)))
            End Select
        End If
    End Sub

#Region " Form_Load"

    ''' <summary>
    ''' Order matters here: the registry entry is written first, the default playlist is opened with
    ''' autoStart off, and autoStart is turned back on before the command line is handled.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load stuff and start

        Player.settings.autoStart = False
        ' Stores the Communicator control's window handle under HKEY_CURRENT_USER\SOFTWARE\JaMP as
        ' CommunicatorHandle; that control's text changes are what ProcessMessage receives.
        Call RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\JaMP", "CommunicatorHandle", Communicator.Handle)
        Application.DoEvents()

        ' DefaultPL.lst in the startup folder is the same file Form1_FormClosing writes, so the
        ' last session's list comes back.
        OpenPlaylist(System.IO.Path.Combine(Application.StartupPath, "DefaultPL.lst"), Playlist, True)
        Application.DoEvents()

        ' From here on, assigning a URL to the player starts playback by itself, so a file named
        ' on the command line plays at once.
        Player.settings.autoStart = True

        'Process open file attempt
        ProcessMessage(My.Application.FullCommandLine)

        ' Window sizes are restored before preferences; the Resize and LocationChanged handlers
        ' ignore these changes because FormHasLoaded is still False.
        Call AllSettings.LoadSizes()

        'Load user preferences from registry
        Call AllSettings.LoadSettings(False, False)

        'Reset global vars
        LastPressed = 0
        ' -1 means no search hit yet, which keeps buttonFindNext_Click from searching until
        ' buttonFind_Click has found something.
        LastFound = -1
        MouseTap = 0
        ' Timer1 is enabled only after the player and playlist are ready, because each tick reads
        ' both.
        Timer1.Enabled = True
        FormHasLoaded = True
    End Sub

#End Region

#Region " Playlists Menu"
    Private Sub buttonSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSwitch.Click
        GetPlaylistList()
    End Sub

    ''' <summary>
    ''' Rebuilds the Switch menu from the .lst files in the Playlists folder under the startup path
    ''' and shows it below the button.
    ''' </summary>
    Private Sub GetPlaylistList()
        ' The images of the old items were loaded into memory by this method, so they are disposed
        ' before the items are cleared.
        For Each Item As ToolStripItem In menuSwitch.Items
            If Item.Image IsNot Nothing Then Item.Image.Dispose()
        Next
        menuSwitch.Items.Clear()
        Try
            ' Count is the index of the item just added, so Tag, Checked and Image land on the
            ' right entry.
            Dim Count As Short = 0
            ' Any separator given as "/" is rewritten as "\" so the comparison with
            ' CurrentPlaylist below matches.
            Dim MyFiles() As String = Array.ConvertAll(IO.Directory.GetFiles(Application.StartupPath & "\Playlists\", "*.lst", IO.SearchOption.TopDirectoryOnly), Function(Found) Found.Replace("/", "\"))
            For Each SingleFile As String In MyFiles
                menuSwitch.Items.Add(StringParsing.GetFileNameOnly(SingleFile))
                ' The full path goes in Tag; menuSwitch_ItemClicked opens the playlist from it.
                menuSwitch.Items(Count).Tag = SingleFile

                'Check to see if the currently opened playlist exists so it gets checked
                If SingleFile = CurrentPlaylist Then
                    CType(menuSwitch.Items(Count), ToolStripMenuItem).Checked = True
                End If

                'Load the playlist picture if it exists
                Try
                    ' Any gif whose name begins with the playlist name matches; for "Rock" both
                    ' "Rock.gif" and "Rock2.gif" would, and the loop keeps only the first one
                    ' returned.
                    Dim Gifs() As String = IO.Directory.GetFiles(Application.StartupPath & "\Playlists\", StringParsing.GetFileNameOnly(SingleFile) & "*.gif", IO.SearchOption.TopDirectoryOnly)
                    For Each GifPic As String In Gifs
                        ' The bytes are read into a MemoryStream, so the gif file is not kept open
                        ' or locked by the image.
                        menuSwitch.Items(Count).Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(GifPic)))
                        Exit For
                    Next
                Catch
                End Try

                ' Count moves on even when the picture failed, since the inner Try swallows only
                ' the image error.
                Count += 1
            Next
        Catch
        End Try


        ' Shown even when the folder is missing; the outer Try then leaves the menu empty.
        menuSwitch.Show(Me, buttonSwitch.Left, buttonSwitch.Top + buttonSwitch.Height)
    End Sub

    ''' <summary>
    ''' Tag holds the full path stored by GetPlaylistList; CurrentPlaylist is updated so the next
    ''' listing ticks this entry.
    ''' </summary>
    Private Sub menuSwitch_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles menuSwitch.ItemClicked
        'User selected a new playlist
        OpenPlaylist(e.ClickedItem.Tag, Playlist, True)
        CurrentPlaylist = e.ClickedItem.Tag
    End Sub


#End Region

#Region " Playlist Multithreading "
    ''' <summary>
    ''' The FileDrop data is an array of paths, files and folders alike, handed as a whole to a new
    ''' AddFiles.
    ''' </summary>
    Private Sub Playlist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Playlist.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim ItemList() As Object = e.Data.GetData(DataFormats.FileDrop)
            Dim MyAdd As New AddFiles
            MyAdd.AddItems(ItemList, Playlist)
        End If
    End Sub

    Private Sub Playlist_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Playlist.DoubleClick

    End Sub


#End Region

#Region " PlaylistMenu "


    Private Sub SaveasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveasToolStripMenuItem.Click
        ' The dialog's result goes straight to SavePlaylist with the current list box.
        SavePlaylist(FileIO.BrowseForFileSave("JaMP playlists (*.lst)|*.lst|All files (*.*)|*.*"), Playlist)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' Open passes True as the last argument and Add passes False; apart from that the two menu
        ' items are the same.
        OpenPlaylist(FileIO.BrowseForFileOpen("JaMP playlists (*.lst)|*.lst|All files (*.*)|*.*", "Open Playlist", False), Playlist, True)
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        OpenPlaylist(FileIO.BrowseForFileOpen("JaMP playlists (*.lst)|*.lst|All files (*.*)|*.*", "Add Playlist", False), Playlist, False)
    End Sub

    Private Sub buttonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClear.Click
        Playlist.Items.Clear()
    End Sub

    Private Sub AllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Playlist.Items.Clear()
    End Sub

#End Region

#Region " Main Form Menu "

    ''' <summary>
    ''' The menu item's Checked state is passed on, so checking it asks ChangeJaMPZOrder for topmost
    ''' and unchecking asks for normal order.
    ''' </summary>
    Private Sub AlwayOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwayOnTopToolStripMenuItem.Click
        If AlwayOnTopToolStripMenuItem.Checked Then
            Call ChangeJaMPZOrder(True)
        Else
            Call ChangeJaMPZOrder(False)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


#End Region


    ''' <summary>
    ''' Runs the periodic work: starting the next track after media end, status text, progress bar,
    ''' mouse taps and key checks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Main interconnection of events
        'There is also mouse control sub

        If EndOfStream Then
            ' The flag is cleared before PlayNext so one end of media advances only one track.
            EndOfStream = False
            PlayNext()
        End If

        'Populate song length data
        Dim SongLength As Integer
        Dim SongPos As Integer
        Try
            If Player.currentMedia.duration > 0 Then
                SongLength = Player.currentMedia.duration
                ' Maximum is set before Value so that Value stays in range. Duration and position
                ' are seconds held as Double; assigning them to Integer rounds to whole seconds.
                Progress.Maximum = SongLength
            End If

            If Player.Ctlcontrols.currentPosition > 0 Then
                SongPos = Player.Ctlcontrols.currentPosition
                Progress.Value = SongPos
            End If

            ' Example: SongPos 125 gives 2 minutes and 125 - 120 = 5 seconds; with SongLength 250
            ' the text is "02:05 / 04:10", because "#00" pads to two digits.
            Dim SongPosMin As Integer = Int(SongPos / 60)
            Dim SongLengthMin As Integer = Int(SongLength / 60)
            Dim SongPosSec As Integer = Int(SongPos - (SongPosMin * 60))
            Dim SongLengthSec As Integer = Int(SongLength - (SongLengthMin * 60))

            'Create status strings
            Dim Part1 As String = "File " & Playlist.SelectedIndex + 1 & " " & GetAddProgString() & " " & Playlist.Items.Count
            Dim Part2 As String = Format(SongPosMin, "#00") & ":" & Format(SongPosSec, "#00") & " / " & Format(SongLengthMin, "#00") & ":" & Format(SongLengthSec, "#00")

            Statusbar.Text = Part1 & "  -=-  " & Part2
        Catch
            ' Reached when the media or its properties cannot be read, for example with nothing
            ' loaded; the time then shows as "00:00 / 00:00".
            Dim Part1 As String = "File " & Playlist.SelectedIndex + 1 & " " & GetAddProgString() & " " & Playlist.Items.Count
            Dim Part2 As String = "00:00 / 00:00"
            Statusbar.Text = Part1 & "  -=-  " & Part2

        End Try

        Call MouseControl()

        ' Mouse taps and keys are polled here, once per tick, after the display update.
        MainFormsFunctions.CheckKeys()
    End Sub

    ''' <summary>
    ''' Returns "/" when no add is running; otherwise it cycles "|", "/", "|", "\" so the character
    ''' seems to spin, moving one frame every third call.
    ''' </summary>
    Private Function GetAddProgString() As String
        Dim ret As String = "/"
        If AddFiles.AddingFiles > 0 Then

            Limit += 1
            If Limit > 2 Then
                AddProgress += 1
                Limit = 0
            End If
            ' After frame 4 the cycle goes back to frame 1.
            If AddProgress > 4 Then AddProgress = 1
            Select Case AddProgress
                Case 1
                    ret = "|"
                Case 2
                    ret = "/"
                Case 3
                    ret = "|"
                Case 4
                    ret = "\"
            End Select
        End If

        Return ret
    End Function

#Region " Mouse Control "
    ''' <summary>
    ''' Win32 call that fills lpPoint with the cursor's screen position.
    ''' </summary>
    Public Declare Function GetCursorPos Lib "user32.dll" (ByRef lpPoint As Point) As Boolean

    ''' <summary>
    ''' Two "taps" against the left screen edge within the tap interval play the next track.
    ''' Example: the cursor goes to X=400, past the minimum distance, then to X=0, which is the
    ''' first tap and resets MostFarX. It must move past the distance again and return to 0 within
    ''' TextBox_TapTimeInterval milliseconds of the first tap for PlayNext to run.
    ''' </summary>
    Private Sub MouseControl()
        Dim tocka As Point
        If AllSettings.AdvancedSettings.CheckBox_EnableMouseControl Then
            Call GetCursorPos(tocka)

            ''When is time to nex song?
            If (tocka.X = 0 And OldMouseX <> 0) AndAlso MostFarX > AllSettings.AdvancedSettings.TextBox_MinDistanceFromSide Then
                MostFarX = 0
                ' Measured from the first tap; if too much time has passed, this tap starts a new
                ' pair instead of finishing one.
                Dim IsTapTimeTooSlow As Boolean = (My.Computer.Clock.TickCount - TimeOfFirstTap) > AllSettings.AdvancedSettings.TextBox_TapTimeInterval
                If MouseTap = 0 Or IsTapTimeTooSlow Then
                    TimeOfFirstTap = My.Computer.Clock.TickCount
                    MouseTap = 1
                Else
                    MouseTap += 1
                    If MouseTap = 2 Then
                        PlayNext()
                        MouseTap = 0
                    End If
                End If
            End If
            OldMouseX = tocka.X
            ' MostFarX keeps the furthest X since the last tap, which is how the minimum travel
            ' away from the edge is enforced.
            MostFarX = Math.Max(tocka.X, MostFarX)
        End If
    End Sub
#End Region

    Private Sub buttonPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPause.Click
        PausePlayer()
    End Sub

    ''' <summary>
    ''' Toggles between play and pause; it does nothing when no media with a positive duration is
    ''' loaded or in any other state, and errors from the player are ignored.
    ''' </summary>
    Public Sub PausePlayer()
        Try
            If Player.playState = WMPLib.WMPPlayState.wmppsPaused And Player.currentMedia.duration > 0 Then
                Player.Ctlcontrols.play()
            ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPlaying And Player.currentMedia.duration > 0 Then
                Player.Ctlcontrols.pause()
            End If
        Catch
        End Try
    End Sub

    Private Sub Playlist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Playlist.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only a left double click on an existing item plays it; the list entry is turned back into a
    ''' path by PlayThis.
    ''' </summary>
    Private Sub Playlist_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Playlist.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso Playlist.SelectedItem IsNot Nothing Then

            Call PlayThis(Playlist.SelectedItem.ToString)

        End If
    End Sub
    ''Some of those routines can be replaced by plaing, then in playlist individually search if file is there
    Private Sub PlayForeign(ByVal FullPath As String, Optional ByVal DontAddToHist As Boolean = False)
        Try
            Player.URL = FullPath
            Call SongNameLoop()
            If DontAddToHist = False Then PlayHistory.AddItemToHist(FullPath)
        Catch
            CouldNotOpenFile(FullPath)
        End Try
    End Sub
    ''' <summary>
    ''' PLEntry is in playlist form; RestoreFromPL gives the path that is played, recorded in
    ''' history and shown in the error message.
    ''' </summary>
    Private Sub PlayThis(ByVal PLEntry As String)
        Dim FullPath As String = StringParsing.RestoreFromPL(PLEntry)
        Try
            Player.URL = FullPath
            Call SongNameLoop()
            PlayHistory.AddItemToHist(FullPath)
        Catch
            CouldNotOpenFile(FullPath)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the path that failed; nothing else changes and the playlist is left as it was.
    ''' </summary>
    Private Sub CouldNotOpenFile(ByVal File As String)
        MsgBox("Could not open file: " & vbNewLine & File)
    End Sub

    Private Sub Volume_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Volume.ValueChanged
        'adjust volume during runtime
        Try
            ' The trackbar value is passed on unchanged, and any player error is ignored.
            Player.settings.volume = Volume.Value
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The chosen folder is remembered in AddPath as the next starting point, then given whole to
    ''' AddFiles.
    ''' </summary>
    Private Sub AddDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDirectoryToolStripMenuItem.Click
        Dim FolderBrowser As New FolderBrowserDialog()
        FolderBrowser.SelectedPath = AddPath
        FolderBrowser.ShowNewFolderButton = True
        If (FolderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            AddPath = FolderBrowser.SelectedPath
            Dim myadd As New AddFiles
            myadd.AddItems(FolderBrowser.SelectedPath, Playlist)
        End If
    End Sub

    Private Sub buttonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonAdd.Click
        menuAdd.Show(Me, buttonAdd.Left, buttonAdd.Top + buttonAdd.Height)
    End Sub

    ''' <summary>
    ''' Sets the title to the file name padded with spaces and a "::" separator, and starts Timer2,
    ''' which scrolls it.
    ''' </summary>
    Public Sub SongNameLoop()
        NowPlaying = StringParsing.GetFileNameOnly(Player.URL)
        Me.Text = "    " & NowPlaying & "    ::"
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' While playing, each tick moves the first character of the title to its end, so "abc" becomes
    ''' "bca" and the name scrolls. When paused, the title becomes the paused marker, which is
    ''' replaced by the file name once playback resumes.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        '| \ - / | \ - / | \ - / | \ - / | \ - / | \ - / | \ - / | \ - / | \ - / 
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' Coming back from pause, the scrolling text has to be rebuilt from the file name.
            If Me.Text = " :: Paused :: " Then
                SongNameLoop()
            Else
                Me.Text = Mid(Me.Text, 2) & Strings.Left(Me.Text, 1)
            End If
        End If

        ' The check against "JaMP Player" keeps that exact title from being replaced by the paused
        ' marker.
        If Player.playState = WMPLib.WMPPlayState.wmppsPaused And Me.Text <> "JaMP Player" Then
            Me.Text = " :: Paused :: "
        End If
    End Sub

    ''' <summary>
    ''' Seeks in proportion to where the bar was clicked: with a width of 200 pixels, a click at
    ''' X=50 on a 240 second track moves to 60 seconds.
    ''' </summary>
    Private Sub Progress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Progress.MouseDown
        'Change track position as the user clicks on a position
        Try
            Player.Ctlcontrols.currentPosition = (e.X / Progress.Width) * Player.currentMedia.duration
        Catch
        End Try
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        FormSettings.ShowDialog()
    End Sub

    Private Sub AboutJaMPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutJaMPToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub FileAssociationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileAssociationsToolStripMenuItem.Click
        FormAssociations.ShowDialog(Me)
    End Sub

    Private Sub Playlist_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Playlist.MouseClick

    End Sub

    ''' <summary>
    ''' Before the context menu shows, its items are enabled by menu index. Items 0, 7 and 8 need at
    ''' least one selected entry, items 1 and 2 exactly one, and items 4 and 5 a non-empty list.
    ''' </summary>
    Private Sub Playlist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Playlist.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Playlist.SelectedItems.Count > 0 Then
                menuPlaylist.Items(0).Enabled = True
                menuPlaylist.Items(7).Enabled = True
                menuPlaylist.Items(8).Enabled = True
            Else
                menuPlaylist.Items(0).Enabled = False
                menuPlaylist.Items(7).Enabled = False
                menuPlaylist.Items(8).Enabled = False
            End If

            If Playlist.SelectedItems.Count = 1 Then
                menuPlaylist.Items(1).Enabled = True
                menuPlaylist.Items(2).Enabled = True
            Else
                menuPlaylist.Items(1).Enabled = False
                menuPlaylist.Items(2).Enabled = False
            End If

            If Playlist.Items.Count > 0 Then
                menuPlaylist.Items(4).Enabled = True
                menuPlaylist.Items(5).Enabled = True
            Else
                menuPlaylist.Items(4).Enabled = False
                menuPlaylist.Items(5).Enabled = False
            End If


            ' The menu opens at the click point, relative to the list box.
            menuPlaylist.Show(CType(sender, Control), e.X, e.Y)
        End If
    End Sub

    Private Sub RemoveSelectedItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedItemsToolStripMenuItem.Click
        ' Removing from the highest selected index down keeps the lower indices still to be
        ' removed valid.
        For i As Integer = Playlist.SelectedIndices.Count - 1 To 0 Step -1
            Playlist.Items.RemoveAt(Playlist.SelectedIndices(i))
        Next
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        For i As Integer = 0 To Playlist.Items.Count - 1
            Playlist.SetSelected(i, True)
        Next
    End Sub


    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        For i As Integer = 0 To Playlist.Items.Count - 1
            If Playlist.GetSelected(i) Then
                Playlist.SetSelected(i, False)
            Else
                Playlist.SetSelected(i, True)
            End If
        Next
    End Sub

    Private Sub OpenSourceFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSourceFolderToolStripMenuItem.Click
        ' Opens Explorer with the selected entry's file highlighted; the path is quoted so spaces
        ' survive.
        Shell("explorer /select, """ & StringParsing.RestoreFromPL(Playlist.SelectedItem.ToString) & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub ShowFilePropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFilePropertiesToolStripMenuItem.Click
        ShowProps(StringParsing.RestoreFromPL(Playlist.SelectedItem.ToString), Me.Handle.ToInt32)
    End Sub

    Private Sub NonExistentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonExistentToolStripMenuItem.Click
        Call RemoveNonExistentFromPL(True)
    End Sub

    ''' <summary>
    ''' Removes entries whose files no longer exist, walking backwards so RemoveAt does not shift
    ''' entries not yet checked. With Notify it then reports an abort, zero removals or the count.
    ''' </summary>
    Private Sub RemoveNonExistentFromPL(ByVal Notify As Boolean)
        ' Reset first so an earlier cancel does not stop this run; the loop checks it after each
        ' entry.
        GlobalCancel = False
        Dim Removed As Integer = 0
        For i As Integer = Playlist.Items.Count - 1 To 0 Step -1
            If Not My.Computer.FileSystem.FileExists(StringParsing.RestoreFromPL(Playlist.Items(i).ToString)) Then
                Playlist.Items.RemoveAt(i)
                Removed += 1
            End If
            If GlobalCancel Then Exit For
        Next
        If Notify Then
            If GlobalCancel Then
                MsgBox("Remove non-existent operation aborted!", MsgBoxStyle.Exclamation)
            Else
                If Removed = 0 Then
                    MsgBox("No dead links found!", MsgBoxStyle.Information)
                Else
                    MsgBox("All " & Removed & " dead links removed from playlist!", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub


    Private Sub Playlist_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Playlist.KeyPress

    End Sub

    ''' <summary>
    ''' Enter plays the selection. Numpad plus moves the selected entry one place down and numpad
    ''' minus one place up; Delete removes all selected entries.
    ''' </summary>
    Private Sub Playlist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Playlist.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Playlist.SelectedItem IsNot Nothing Then Call PlayThis(Playlist.SelectedItem.ToString)
        ElseIf e.KeyCode = Keys.Add Then
            'Moving playlist items down
            Dim MovedIndex As Integer = Playlist.SelectedIndex
            Dim MovedItem As Object = Playlist.SelectedItem
            ' Example: index 2 of 5 is removed and put back at 3; the last entry cannot move down.
            If MovedIndex <> -1 AndAlso MovedIndex + 1 < Playlist.Items.Count Then
                Playlist.Items.RemoveAt(MovedIndex)
                Playlist.Items.Insert(MovedIndex + 1, MovedItem)
                Playlist.SelectedItem = MovedItem
            End If
        ElseIf e.KeyCode = Keys.Subtract Then
            'Moving playlist items up
            Dim MovedIndex As Integer = Playlist.SelectedIndex
            Dim MovedItem As Object = Playlist.SelectedItem
            ' The first entry cannot move up, and -1 means nothing is selected.
            If MovedIndex <> -1 AndAlso MovedIndex > 0 Then
                Playlist.Items.RemoveAt(MovedIndex)
                Playlist.Items.Insert(MovedIndex - 1, MovedItem)
                Playlist.SelectedItem = MovedItem
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            ' Backwards for the same reason as the Remove menu item: later indices are removed
            ' before earlier ones.
            For i As Integer = Playlist.SelectedIndices.Count - 1 To 0 Step -1
                Playlist.Items.RemoveAt(Playlist.SelectedIndices(i))
            Next
        End If
    End Sub

    Private Sub buttonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonNext.Click
        PlayNext()
    End Sub

    ''' <summary>
    ''' Behaviour follows the mode buttons: Loop steps forward and wraps, Repeat restarts the
    ''' current URL, and Shuffle picks an entry at random. With no mode checked nothing happens.
    ''' </summary>
    Public Sub PlayNext()
        If radioLoop.Checked Then
            ' The index is saved before the selection is cleared. With nothing selected it is -1,
            ' so Temp + 1 starts playback at the first entry.
            Dim Temp As Integer = Playlist.SelectedIndex
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                'if item over the top begin from start
                If Temp = Playlist.Items.Count - 1 Then
                    Playlist.SetSelected(0, True)
                Else
                    Playlist.SetSelected(Temp + 1, True)
                End If
                ' The selected item, an Object, is turned into a String for PlayThis.
                Call PlayThis(Playlist.SelectedItem)
            End If
        ElseIf radioRepeat.Checked Then
            ' Reassigning the same URL restarts the current track; PlayForeign says so when it is gone.
            Call PlayForeign(Player.URL, True)
        ElseIf radioShufle.Checked Then
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                ' NextDouble is below 1, so the index runs from 0 to Count - 1; for example 0.73
                ' times 10 entries gives 7.
                Playlist.SetSelected(Int(RandomGen.NextDouble * Playlist.Items.Count), True)
                Call PlayThis(Playlist.SelectedItem)
            End If
        End If
    End Sub

    Private Sub buttonPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPrev.Click
        PlayPrevious()
    End Sub
    ''' <summary>
    ''' Mirrors PlayNext, except that Shuffle goes back through PlayHistory instead of choosing at
    ''' random.
    ''' </summary>
    Public Sub PlayPrevious()
        'Playing previous track.
        If radioLoop.Checked Then
            Dim Temp As Integer = Playlist.SelectedIndex
            Playlist.SelectedItems.Clear()
            If Playlist.Items.Count > 0 Then
                ' The first entry wraps to the last. With no selection Temp is -1 and Math.Max
                ' clamps it to the first entry.
                If Temp = 0 Then
                    Playlist.SetSelected(Playlist.Items.Count - 1, True)
                Else
                    Playlist.SetSelected(Math.Max(Temp - 1, 0), True)
                End If
                Call PlayThis(Playlist.SelectedItem)
            End If
        ElseIf radioRepeat.Checked Then
            Call PlayForeign(Player.URL, True)
        ElseIf radioShufle.Checked Then
            ' An empty string from the history leads only to a beep. Otherwise the path plays with
            ' DontAddToHist set, so going back does not record it again.
            Dim Temp As String = PlayHistory.GetItemFromHist
            If Temp = "" Then
                Beep()
            Else
                Playlist.SelectedItems.Clear()
                Call PlayForeign(Temp, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' After sorting, equal entries sit next to each other, so each entry is compared only with the
    ''' one before it. Example: a, b, b, c loses the second b. The loop runs backwards so removals
    ''' do not shift entries not yet compared.
    ''' </summary>
    Private Sub DuplicatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplicatesToolStripMenuItem.Click
        If MsgBox("Playlist must first be sorted. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SortPlaylist()
            GlobalCancel = False
            Dim Removed As Integer = 0
            For i As Integer = Playlist.Items.Count - 1 To 1 Step -1
                If Playlist.Items(i).ToString = Playlist.Items(i - 1).ToString Then
                    Playlist.Items.RemoveAt(i)
                    Removed += 1
                End If
                If GlobalCancel Then Exit For
            Next
            If GlobalCancel Then
                MsgBox("Remove duplicates operation aborted!", MsgBoxStyle.Exclamation)
            Else
                If Removed = 0 Then
                    MsgBox("No duplicates found!", MsgBoxStyle.Information)
                Else
                    MsgBox("All " & Removed & " duplicates removed from playlist!", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub

    Private Sub buttonSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSort.Click
        SortPlaylist()
    End Sub

    ''' <summary>
    ''' Setting Sorted to True sorts the present items. Setting it back to False keeps that order
    ''' but stops entries added later from being sorted.
    ''' </summary>
    Private Sub SortPlaylist()
        Playlist.Sorted = True
        Playlist.Refresh()
        Playlist.Sorted = False
    End Sub


    ''' <summary>
    ''' A pattern without "*" is wrapped, so "beat" becomes "*beat*". Both sides are upper-cased, so
    ''' the Like match ignores case; "?", "#" and brackets still work as Like wildcards. The first
    ''' hit is selected and scrolled to the top.
    ''' </summary>
    Private Sub buttonFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFind.Click
        Dim FindThis As String = InputBox("Search pattern:", "Find in Playlist")
        If FindThis <> "" Then
            FindThis = IIf(StringParsing.Count(FindThis, "*") = 0, "*" & FindThis & "*", FindThis)
            ' The pattern and LastFound are kept so buttonFindNext_Click can continue from the
            ' hit.
            PLFindSearchCriteria = FindThis
            For f As Integer = 0 To Playlist.Items.Count - 1
                If UCase(StringParsing.RestoreFromPL(Playlist.Items.Item(f).ToString)) Like UCase(FindThis) Then
                    Playlist.SelectedItems.Clear()
                    Playlist.SetSelected(f, True)
                    Playlist.TopIndex = f
                    Playlist.Select()
                    LastFound = f
                    Exit Sub
                End If
            Next
            MsgBox("Not found!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub buttonFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFindNext.Click
        ' Continues after the last hit with the saved pattern. Nothing happens, not even a
        ' message, if no search has hit yet or the hit was the last entry.
        If LastFound > -1 And LastFound < Playlist.Items.Count - 1 Then
            For f As Integer = LastFound + 1 To Playlist.Items.Count - 1
                If UCase(StringParsing.RestoreFromPL(Playlist.Items.Item(f).ToString)) Like UCase(PLFindSearchCriteria) Then
                    Playlist.SelectedItems.Clear()
                    Playlist.SetSelected(f, True)
                    Playlist.Select()
                    LastFound = f
                    Exit Sub
                End If
            Next
            MsgBox("Not found!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Updates the pause button's text and flags the end of media. The next track is then started
    ''' by Timer1_Tick, not inside this event.
    ''' </summary>
    Private Sub Player_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles Player.PlayStateChange
        If FormHasLoaded Then
            If e.newState = WMPLib.WMPPlayState.wmppsPaused Then buttonPause.Text = "Play"
            If e.newState = WMPLib.WMPPlayState.wmppsPlaying Then buttonPause.Text = "Pause"
            If e.newState = WMPLib.WMPPlayState.wmppsMediaEnded Then EndOfStream = True
            ' Called directly so the title reflects the new state at once instead of on Timer2's
            ' next tick.
            Timer2_Tick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each selected file is copied with the usual copy dialogs; its name is appended directly to
    ''' CopyDestination, and a cancelled dialog skips that file.
    ''' </summary>
    Private Sub CopySelectedItemsToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedItemsToToolStripMenuItem.Click
        Dim CopyDestination As String = FileIO.BrowseForFolder(True, "Select destination folder:")
        If CopyDestination <> "" Then
            Dim FilePath As String
            For Each item As Integer In Playlist.SelectedIndices
                FilePath = StringParsing.RestoreFromPL(Playlist.Items.Item(item))
                My.Computer.FileSystem.CopyFile(FilePath, CopyDestination & StringParsing.GetFileNameWithExtension(FilePath), Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Next
        End If
    End Sub

    Private Sub DeleteSelectedItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedItemsToolStripMenuItem.Click
        ' Files go to the Recycle Bin; a cancelled dialog skips that file. Entries stay in the list
        ' during the loop so SelectedIndices stays valid; RemoveNonExistentFromPL then drops,
        ' without a message, the entries whose files are gone.
        For Each item As Integer In Playlist.SelectedIndices
            Dim FilePath As String = StringParsing.RestoreFromPL(Playlist.Items.Item(item))
            My.Computer.FileSystem.DeleteFile(FilePath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        Next
        RemoveNonExistentFromPL(False)
    End Sub

    Private Sub buttonHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonHide.Click
        ' The form's minimum height marks the state: 192 when the playlist is shown and 125 when
        ' it is hidden, with 180 as the dividing value.
        If Me.MinimumSize.Height > 180 Then
            HidePL()
        Else
            ShowPL()
        End If
    End Sub

    Private Sub Form1_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        ' A resize started while the playlist is hidden shows it first.
        If Not Me.MinimumSize.Height > 180 Then ShowPL()
    End Sub

    ''' <summary>
    ''' Shrinks the form to 125 pixels tall and hides the playlist buttons and status bar; the Hide
    ''' button then reads "Show".
    ''' </summary>
    Public Sub HidePL()
        Me.MinimumSize = New Size(Me.MinimumSize.Width, 125)
        Me.Size = Me.MinimumSize
        buttonAdd.Visible = False
        buttonClear.Visible = False
        buttonSort.Visible = False
        buttonFind.Visible = False
        buttonFindNext.Visible = False
        StatusStrip1.Visible = False
        buttonHide.Text = "Show"
    End Sub

    ''' <summary>
    ''' Undoes HidePL: the form goes back to 192 pixels and the controls are visible again.
    ''' </summary>
    Public Sub ShowPL()
        Me.MinimumSize = New Size(Me.MinimumSize.Width, 192)
        Me.Size = Me.MinimumSize
        buttonAdd.Visible = True
        buttonClear.Visible = True
        buttonSort.Visible = True
        buttonFind.Visible = True
        buttonFindNext.Visible = True
        StatusStrip1.Visible = True
        buttonHide.Text = "Hide"
    End Sub

    ''' <summary>
    ''' Only file drops get the Link effect; other data gets None, so it cannot be dropped.
    ''' </summary>
    Private Sub Playlist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Playlist.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub AddFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFilesToolStripMenuItem.Click
        Dim Dialog As New OpenFileDialog
        Dialog.InitialDirectory = AddPath

        ' Example: "mp3;.wma;" gives "*.mp3;*.wma". Empty pieces are skipped, and the dot is added
        ' only when missing.
        Dim FilterList() As String = Split(AllSettings.AdvancedSettings.TextBox_SearchCriteria, ";")

        Dim CurrentOption As String
        If AllSettings.AdvancedSettings.CheckBox_RestrictFileTypes Then
            Dim StringToDisplay As String = ""
            For Each Filter As String In FilterList
                If Filter <> "" Then StringToDisplay &= IIf(StringToDisplay = "", "", ";") & "*" & IIf(Strings.Left(Filter, 1) = ".", "", ".") & Filter
            Next
            CurrentOption = "User defined types (" & StringToDisplay & ")|" & StringToDisplay
        Else
            CurrentOption = "All files (*.*)|*.*"
        End If

        ' Set up the File Type Filter
        Dialog.Filter = CurrentOption
        Dialog.FilterIndex = 1
        ' Instruct the dialog box to restore 
        ' the current directory before closing.
        Dialog.RestoreDirectory = True
        Dialog.Multiselect = True
        If Dialog.ShowDialog = DialogResult.OK Then
            ' The folder of the first chosen file becomes the starting folder for the next add.
            AddPath = System.IO.Path.GetDirectoryName(Dialog.FileNames(0))
            Dim MyAdd As New AddFiles
            MyAdd.AddItems(Dialog.FileNames, Playlist)
        End If


    End Sub

    ''' <summary>
    ''' Window sizes are saved, then the list is written to the same DefaultPL.lst that Form1_Load
    ''' opens.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call AllSettings.SaveSizes()
        SavePlaylist(System.IO.Path.Combine(Application.StartupPath, "DefaultPL.lst"), Playlist)
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Skipped until loading has finished, so the sizes restored during Form1_Load are not
        ' saved back while it runs.
        If FormHasLoaded Then Call AllSettings.UpdateWindowState()
    End Sub

    Private Sub Form1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        If FormHasLoaded Then Call AllSettings.UpdateWindowState()
    End Sub

    Private Sub NotificationIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotificationIcon.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
    End Sub

End Class
End Namespace
