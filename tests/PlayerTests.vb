Imports JaMP_Player

''' <summary>
''' The jobs of JaMP Player (shared/jobs.md P2 to P19), driven through its main window.
''' </summary>
Public Class PlayerTests
    ''' <summary>
    ''' Every test starts from the project's default Form1 instance, shown and switched to loop
    ''' mode, so a test that picks no mode relies on loop behaviour, such as Next wrapping from the
    ''' last entry to the first. Because the default instance is reused, anything one test leaves
    ''' behind can carry into the next unless the test clears it: playlist, selection, GotoString or
    ''' settings.
    ''' </summary>
    Private Shared Function Shown() As JaMP_Player.Form1
        Dim Main As JaMP_Player.Form1 = My.MyProject.Forms.JaMP_Player_Form1
        Main.Show()
        Main.radioLoop.Checked = True
        Return Main
    End Function

    ''' <summary>
    ''' Replaces the whole playlist with the given paths, each passed through
    ''' StringParsing.PrepareForPL so that entries take the same form as ones the player adds
    ''' itself. With no paths it just empties the list. The paths need not exist, so tests can mix
    ''' real files, missing files and URLs.
    ''' </summary>
    Private Shared Sub Fill(ByVal Main As JaMP_Player.Form1, ByVal ParamArray Paths() As String)
        Main.Playlist.Items.Clear()
        For Each Path As String In Paths
            Main.Playlist.Items.Add(StringParsing.PrepareForPL(Path))
        Next
    End Sub

    ''' <summary>
    ''' Gives the BASSPlayer behind the form, which tests read for playState, GetURL and byte
    ''' position instead of judging playback from the screen.
    ''' </summary>
    Private Shared Function Player(ByVal Main As JaMP_Player.Form1) As BASSPlayer
        Return UI.Member(Main, "Player")
    End Function

    ''' <summary>
    ''' Passes the name Playlist_KeyDown, the list as sender and a fresh KeyEventArgs for the given
    ''' key, so each press is a separate event object.
    ''' </summary>
    Private Shared Sub Press(ByVal Main As JaMP_Player.Form1, ByVal Key As Keys)
        UI.Invoke(Main, "Playlist_KeyDown", Main.Playlist, New KeyEventArgs(Key))
    End Sub

    ''' <summary>
    ''' Turns each entry back into a path with RestoreFromPL, keeps only the name part and joins the
    ''' names with no separator. The assertions compare results such as "acdb" for a.wav, c.wav,
    ''' d.wav and b.wav, so the order of one-letter names reads as one string.
    ''' </summary>
    Private Shared Function Names(ByVal Main As JaMP_Player.Form1) As String
        Return String.Concat(Main.Playlist.Items.Cast(Of Object).Select(Function(Entry) StringParsing.GetFileNameOnly(StringParsing.RestoreFromPL(Entry))))
    End Function

    ''' <summary>
    ''' Selected indices come out in ascending order, so they can be compared with literal arrays
    ''' such as {1, 2}.
    ''' </summary>
    Private Shared Function Selected(ByVal Main As JaMP_Player.Form1) As Integer()
        Return Main.Playlist.SelectedIndices.Cast(Of Integer).ToArray
    End Function

    ''' <summary>
    ''' Checks Enter on three kinds of entry: a file plays and its name shows in the caption, a URL
    ''' is shown in full, and a path that does not exist produces a message. The caption scrolls by
    ''' one character, so "    tone    ::" becomes "   tone    :: " as the leading space moves to
    ''' the end.
    ''' </summary>
    <Fact>
    Public Sub P2_EnterPlaysTheEntryScrollsItsNameAndReportsWhatCannotOpen()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p2")
                   Fill(Main, UI.MakeWav(Folder, "tone.wav", 5), "http://radio.invalid/live", Folder & "\missing.mp3")
                   Main.Playlist.SetSelected(0, True)
                   Press(Main, Keys.Enter)
                   Assert.Equal(BASSPlayer.PlayStateEnum.Playing, Player(Main).playState)
                   Assert.Equal("    tone    ::", Main.Text)
                   ' The caption must first change away from its starting text; the next assertion
                   ' then pins the exact text after one scroll step.
                   Assert.True(UI.WaitFor(Function() Main.Text <> "    tone    ::"))
                   Assert.Equal("   tone    :: ", Main.Text)

                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(1, True)
                   Press(Main, Keys.Enter)
                   Assert.Equal("    http://radio.invalid/live    ::", Main.Text)

                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(2, True)
                   ' The expected message joins "Could not open file: ", a line break and the full
                   ' path of the missing file.
                   Assert.Equal("Could not open file: " & vbNewLine & Folder & "\missing.mp3", UI.Answer(DialogResult.OK, Sub() Press(Main, Keys.Enter)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Pause and resume flip the button label between "Play" and "Pause". While paused the caption
    ''' reads " :: Paused :: ", and on resume it returns to the track name. Pressing Next while
    ''' paused must start the next track playing and put the label back to "Pause".
    ''' </summary>
    <Fact>
    Public Sub P3_PauseShowsThePausedCaptionAndResumeTheTitle()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main, UI.MakeWav(UI.TestFolder("p3"), "song.wav", 5))
                   Main.PlayThis(Main.Playlist.Items(0))
                   Main.buttonPause.PerformClick()
                   Assert.Equal(BASSPlayer.PlayStateEnum.Paused, Player(Main).playState)
                   Assert.Equal("Play", Main.buttonPause.Text)
                   Assert.True(UI.WaitFor(Function() Main.Text = " :: Paused :: "))
                   Main.buttonPause.PerformClick()
                   Assert.Equal("Pause", Main.buttonPause.Text)
                   Assert.True(UI.WaitFor(Function() Main.Text.Contains("song")))
                   Main.buttonPause.PerformClick()
                   Main.buttonNext.PerformClick()
                   Assert.Equal(BASSPlayer.PlayStateEnum.Playing, Player(Main).playState)
                   Assert.Equal("Pause", Main.buttonPause.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The click's x is half the progress bar's width, so the position should land midway through
    ''' the ten-second file. Pausing first stops the position from moving on before it is read.
    ''' </summary>
    <Fact>
    Public Sub P4_ClickOnTheProgressBarSeeksToThatFraction()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main, UI.MakeWav(UI.TestFolder("p4"), "long.wav", 10))
                   Main.PlayThis(Main.Playlist.Items(0))
                   Player(Main).Ctlcontrols_pause()
                   UI.Invoke(Main, "Progress_MouseDown", Main.Progress, New MouseEventArgs(MouseButtons.Left, 1, Main.Progress.Width \ 2, 5, 0))
                   ' The window 79000 to 81000 brackets 80000 bytes, the value the test takes as
                   ' the midpoint of the ten-second file, with 1000 bytes of slack either way.
                   Assert.InRange(Player(Main).Ctlcontrols_currentBYTEPosition, 79000, 81000)
               End Sub)
    End Sub

    ''' <summary>
    ''' Loop and repeat behaviour at both ends of a three-entry list, and repeat restarting the
    ''' current track.
    ''' </summary>
    <Fact>
    Public Sub P5_LoopWrapsAtBothEndsAndRepeatRestartsTheTrack()
        UI.Run(Sub()
                   ' Disposing the default instance makes the next access to it build a new Form1,
                   ' so this test starts with no selection and nothing loaded.
                   My.MyProject.Forms.JaMP_Player_Form1.Dispose()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p5")
                   Fill(Main, UI.MakeWav(Folder, "a.wav", 5), UI.MakeWav(Folder, "b.wav", 5), UI.MakeWav(Folder, "c.wav", 5))
                   Main.radioRepeat.Checked = True
                   ' With repeat on and nothing selected in the fresh form, Next followed by Prev
                   ' must leave the player Stopped.
                   Main.buttonNext.PerformClick()
                   Main.buttonPrev.PerformClick()
                   Assert.Equal(BASSPlayer.PlayStateEnum.Stopped, Player(Main).playState)
                   Main.radioLoop.Checked = True
                   ' In loop mode, Next from the last of three entries wraps to index 0, and Prev
                   ' from index 0 wraps back to index 2 and loads c.wav.
                   Main.Playlist.SetSelected(2, True)
                   Main.buttonNext.PerformClick()
                   Assert.Equal(0, Main.Playlist.SelectedIndex)
                   Main.buttonPrev.PerformClick()
                   Assert.Equal(2, Main.Playlist.SelectedIndex)
                   Assert.Equal(Folder & "\c.wav", Player(Main).GetURL)

                   Main.radioRepeat.Checked = True
                   ' The pause lets c.wav play for a while, so a position near zero afterwards
                   ' shows a real restart rather than a position that never moved.
                   UI.Wait(300)
                   ' In repeat mode Next keeps the same track and starts it again, within 2000
                   ' bytes of the beginning.
                   Main.buttonNext.PerformClick()
                   Assert.Equal(Folder & "\c.wav", Player(Main).GetURL)
                   Assert.InRange(Player(Main).Ctlcontrols_currentBYTEPosition, 0, 2000)
               End Sub)
    End Sub

    ''' <summary>
    ''' In shuffle mode, three presses of Next over three entries must give three different files.
    ''' Prev must then go back to the second file played, not to a new random pick.
    ''' </summary>
    <Fact>
    Public Sub P5_ShufflePlaysEachEntryOnceARoundAndPrevReplaysTheHistory()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p5s")
                   Fill(Main, UI.MakeWav(Folder, "a.wav", 5), UI.MakeWav(Folder, "b.wav", 5), UI.MakeWav(Folder, "c.wav", 5))
                   Main.radioShufle.Checked = True
                   Dim Played As New List(Of String)
                   For i As Integer = 1 To 3
                       Main.buttonNext.PerformClick()
                       Played.Add(Player(Main).GetURL)
                   Next
                   Assert.Equal(3, Played.Distinct.Count)
                   Main.buttonPrev.PerformClick()
                   Assert.Equal(Played(1), Player(Main).GetURL)
               End Sub)
    End Sub

    ''' <summary>
    ''' A 0.3-second file is played. Once it ends, the player must move on by itself to next.wav and
    ''' move the list's selection to index 1.
    ''' </summary>
    <Fact>
    Public Sub P6_TheNextTrackFollowsAtTheEndOfTheTrack()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p6")
                   Fill(Main, UI.MakeWav(Folder, "short.wav", 0.3), UI.MakeWav(Folder, "next.wav", 5))
                   Main.Playlist.SetSelected(0, True)
                   Main.PlayThis(Main.Playlist.SelectedItem)
                   Assert.True(UI.WaitFor(Function() Player(Main).GetURL = Folder & "\next.wav"))
                   Assert.Equal(1, Main.Playlist.SelectedIndex)
               End Sub)
    End Sub

    ''' <summary>
    ''' The settings dialog opens with the title "Settings", and OK stores the edited tap interval
    ''' in AllSettings.
    ''' </summary>
    <Fact>
    Public Sub P7_SettingsDialogSavesTheEditedSettingsOnOK()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Title As String = UI.Answer(DialogResult.OK, Sub() Main.SettingsToolStripMenuItem.PerformClick(), Act:=Sub(Dialog)
                                                                                                                             ' Dialog is converted to FormSettings implicitly, so
                                                                                                                             ' its own text box and OK button can be reached.
                                                                                                                             Dim Settings As FormSettings = Dialog
                                                                                                                             Settings.TextBox_TapTimeInterval.Text = "777"
                                                                                                                             Settings.buttonOK.PerformClick()
                                                                                                                         End Sub)
                   Assert.Equal("Settings", Title)
                   Assert.Equal(777, AllSettings.AdvancedSettings.TextBox_TapTimeInterval)
                   ' Reloading with LoadSettings shows the value was written where the settings
                   ' are read back from, not only kept in memory.
                   AllSettings.LoadSettings(False, False)
                   Assert.Equal(777, AllSettings.AdvancedSettings.TextBox_TapTimeInterval)
               End Sub)
    End Sub

    ''' <summary>
    ''' The About box's title must match, and so must its labels, read in control order and joined
    ''' with "|".
    ''' </summary>
    <Fact>
    Public Sub P8_AboutShowsTitleVersionAndDescription()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Labels As String = ""
                   Dim Title As String = UI.Answer(DialogResult.OK, Sub() Main.AboutJaMPToolStripMenuItem.PerformClick(), Act:=Sub(Dialog)
                                                                                                                              Labels = String.Join("|", Dialog.Controls.OfType(Of Label).Select(Function(L) L.Text))
                                                                                                                              Dialog.AcceptButton.PerformClick()
                                                                                                                          End Sub)
                   Assert.Equal("About JaMP Player", Title)
                   Assert.Equal("JaMP Player|Version 1.0.0.0|Simple and fast audio player.", Labels)
               End Sub)
    End Sub

    ''' <summary>
    ''' The file associations dialog must be owned by the main form and centred on it. Each centre
    ''' coordinate may differ by one pixel either way, since halving an odd width or height with
    ''' integer division drops the remainder.
    ''' </summary>
    <Fact>
    Public Sub P9_FileAssociationsOpensCentredOnThePlayer()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Owner As Form = Nothing
                   Dim Centre As Point
                   Dim Title As String = UI.Answer(DialogResult.Cancel, Sub() Main.FileAssociationsToolStripMenuItem.PerformClick(), Act:=Sub(Dialog)
                                                                                                                                        Owner = Dialog.Owner
                                                                                                                                        Centre = New Point(Dialog.Left + Dialog.Width \ 2, Dialog.Top + Dialog.Height \ 2)
                                                                                                                                        Dialog.Close()
                                                                                                                                    End Sub)
                   Assert.Equal("File Associations", Title)
                   Assert.Same(Main, Owner)
                   Assert.InRange(Centre.X, Main.Left + Main.Width \ 2 - 1, Main.Left + Main.Width \ 2 + 1)
                   Assert.InRange(Centre.Y, Main.Top + Main.Height \ 2 - 1, Main.Top + Main.Height \ 2 + 1)
               End Sub)
    End Sub

    ''' <summary>
    ''' Context-menu items are enabled according to the selection. For a URL entry, Remove is on but
    ''' Open source folder and Delete are off; for a file entry, Open source folder and Show file
    ''' properties are on.
    ''' </summary>
    <Fact>
    Public Sub P10_ContextMenuFollowsTheSelectionAndItsItemsAct()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p10")
                   Fill(Main, UI.MakeWav(Folder, "a.wav", 1), "http://radio.invalid/live", UI.MakeWav(Folder, "b.wav", 1))
                   Dim RightClick As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)
                   Main.Playlist.SetSelected(1, True)
                   UI.Invoke(Main, "Playlist_MouseDown", Main.Playlist, RightClick)
                   Assert.True(Main.RemoveSelectedItemsToolStripMenuItem.Enabled)
                   Assert.False(Main.OpenSourceFolderToolStripMenuItem.Enabled)
                   Assert.False(Main.DeleteSelectedItemsToolStripMenuItem.Enabled)
                   Main.menuPlaylist.Close()

                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(0, True)
                   UI.Invoke(Main, "Playlist_MouseDown", Main.Playlist, RightClick)
                   Assert.True(Main.OpenSourceFolderToolStripMenuItem.Enabled)
                   Assert.True(Main.ShowFilePropertiesToolStripMenuItem.Enabled)
                   Main.menuPlaylist.Close()
                   ' No assertion follows these two clicks; the test only needs them to run
                   ' through for a selected file.
                   Main.OpenSourceFolderToolStripMenuItem.PerformClick()
                   Main.ShowFilePropertiesToolStripMenuItem.PerformClick()

                   ' With only index 0 selected, Invert selection picks indices 1 and 2. Removing
                   ' those leaves one entry, which Select all then selects as {0}.
                   Main.InvertSelectionToolStripMenuItem.PerformClick()
                   Assert.Equal(New Integer() {1, 2}, Selected(Main))
                   Main.RemoveSelectedItemsToolStripMenuItem.PerformClick()
                   Assert.Equal(1, Main.Playlist.Items.Count)
                   Main.SelectAllToolStripMenuItem.PerformClick()
                   Assert.Equal(New Integer() {0}, Selected(Main))
               End Sub)
    End Sub

    ''' <summary>
    ''' Of four entries, the two missing files are dropped and counted in the message, while the
    ''' existing wav and the URL stay. A second run finds nothing and says so.
    ''' </summary>
    <Fact>
    Public Sub P11_RemoveNonExistentDropsDeadFilesAndCountsThem()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p11")
                   Fill(Main, Folder & "\gone.mp3", UI.MakeWav(Folder, "here.wav", 1), "http://radio.invalid/live", Folder & "\gone2.mp3")
                   Assert.Equal("All 2 dead links removed from playlist!", UI.Answer(DialogResult.OK, Sub() Main.NonExistentToolStripMenuItem.PerformClick()))
                   Assert.Equal(2, Main.Playlist.Items.Count)
                   Assert.Equal("No dead links found!", UI.Answer(DialogResult.OK, Sub() Main.NonExistentToolStripMenuItem.PerformClick()))
               End Sub)
    End Sub

    ''' <summary>
    ''' PageUp and PageDown move the selected block one place and the selection moves with it. With
    ''' c and d selected in abcd, PageUp gives acdb with {1, 2}, a second PageUp gives cdab with {0,
    ''' 1}, and two PageDowns restore abcd with {2, 3}.
    ''' </summary>
    <Fact>
    Public Sub P12_KeysMoveTheBlockDeleteFindNextAndRunTheMediaShortcuts()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Dim Folder As String = UI.TestFolder("p12")
                   Fill(Main, UI.MakeWav(Folder, "a.wav", 5), UI.MakeWav(Folder, "b.wav", 5), UI.MakeWav(Folder, "c.wav", 5), UI.MakeWav(Folder, "d.wav", 5))
                   Main.Playlist.SetSelected(2, True)
                   Main.Playlist.SetSelected(3, True)
                   Press(Main, Keys.PageUp)
                   Assert.Equal("acdb", Names(Main))
                   Assert.Equal(New Integer() {1, 2}, Selected(Main))
                   Press(Main, Keys.PageUp)
                   Assert.Equal("cdab", Names(Main))
                   Assert.Equal(New Integer() {0, 1}, Selected(Main))
                   Press(Main, Keys.PageDown)
                   Press(Main, Keys.PageDown)
                   Assert.Equal("abcd", Names(Main))
                   Assert.Equal(New Integer() {2, 3}, Selected(Main))
                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(1, True)
                   Main.Playlist.SetSelected(2, True)
                   ' With b and c selected in abcd, PageDown moves the block past d, giving adbc.
                   Press(Main, Keys.PageDown)
                   Assert.Equal("adbc", Names(Main))
                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(0, True)
                   Main.Playlist.SetSelected(1, True)
                   ' Subtract with the first two entries selected must leave the order as it was.
                   Press(Main, Keys.Subtract)
                   Assert.Equal("adbc", Names(Main))
                   Main.Playlist.SelectedItems.Clear()
                   Main.Playlist.SetSelected(2, True)
                   ' Moving b up gives abdc. Delete then removes b at its new index 1, leaving
                   ' adc, which shows the selection followed the moved entry.
                   Press(Main, Keys.PageUp)
                   Assert.Equal("abdc", Names(Main))
                   Press(Main, Keys.Delete)
                   Assert.Equal("adc", Names(Main))

                   Main.TextBoxSearch.Text = "c"
                   Main.Playlist.SetSelected(0, True)
                   Dim F3 As New KeyEventArgs(Keys.F3)
                   ' F3 runs Find next from the selected first entry to c at index 2 and leaves
                   ' the key press unsuppressed, while the media Next key is suppressed.
                   UI.Invoke(Main, "OnKeyDown", F3)
                   Assert.Equal(2, Main.Playlist.SelectedIndex)
                   Assert.False(F3.SuppressKeyPress)

                   Dim NextKey As New KeyEventArgs(Keys.MediaNextTrack)
                   ' Loop mode is on, so Next from index 2 of three entries wraps to index 0 and
                   ' plays a.wav.
                   UI.Invoke(Main, "OnKeyDown", NextKey)
                   Assert.Equal(0, Main.Playlist.SelectedIndex)
                   Assert.Equal(Folder & "\a.wav", Player(Main).GetURL)
                   Assert.True(NextKey.SuppressKeyPress)
               End Sub)
    End Sub

    ''' <summary>
    ''' Sort must order the entries by name, and duplicate removal must report one removed and leave
    ''' three entries.
    ''' </summary>
    <Fact>
    Public Sub P13_P14_DuplicatesAreRemovedAfterTheSortAndSortOrdersTheList()
        UI.Run(Sub()
                   Dim Main = Shown()
                   ' These paths don't exist; the test looks only at the entries' text.
                   Fill(Main, "\m\c.mp3", "\m\a.mp3", "\m\c.mp3", "\m\b.mp3")
                   Main.buttonSort.PerformClick()
                   ' The first character of each entry's text is taken as the name's first letter,
                   ' so a must come first and one of the two c entries last.
                   Assert.Equal("a", Main.Playlist.Items(0).ToString.Substring(0, 1))
                   Assert.Equal("c", Main.Playlist.Items(3).ToString.Substring(0, 1))
                   Dim Said As String = Nothing
                   ' Said receives the inner result, which must be the message giving the count
                   ' removed.
                   UI.Answer(DialogResult.Yes, Sub() Said = UI.Answer(DialogResult.OK, Sub() Main.DuplicatesToolStripMenuItem.PerformClick()))
                   Assert.Equal("All 1 duplicates removed from playlist!", Said)
                   Assert.Equal(3, Main.Playlist.Items.Count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Typed letters build GotoString and jump to the first entry starting with it: b then r picks
    ''' bravo at index 2, and the search box shows "br*". A letter with no match, x, leaves
    ''' GotoString at "br". Backspace drops the last letter, giving "b*", and the string is cleared
    ''' again after a pause in typing.
    ''' </summary>
    <Fact>
    Public Sub P15_TypedLettersJumpToTheFirstMatchUntilGotoTimerClearsThem()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main, "\m\alpha.mp3", "\m\beta.mp3", "\m\bravo.mp3")
                   For Each Letter As Char In "br"
                       UI.Invoke(Main, "Playlist_KeyPress", Main.Playlist, New KeyPressEventArgs(Letter))
                   Next
                   Assert.Equal(2, Main.Playlist.SelectedIndex)
                   Assert.Equal("br*", Main.TextBoxSearch.Text)
                   UI.Invoke(Main, "Playlist_KeyPress", Main.Playlist, New KeyPressEventArgs("x"c))
                   Assert.Equal("br", Main.GotoString)
                   UI.Invoke(Main, "Playlist_KeyPress", Main.Playlist, New KeyPressEventArgs(ControlChars.Back))
                   Assert.Equal("b*", Main.TextBoxSearch.Text)
                   Assert.True(UI.WaitFor(Function() Main.GotoString = ""))
               End Sub)
    End Sub

    ''' <summary>
    ''' Search ignores case and matches inside a name: "ELL" finds Hello at 1, Find next finds
    ''' yellow at 3, and a further Find next reports "Not found!" instead of wrapping. Find starts
    ''' from the top again, so "t*" picks two at 2 even though the selection was at 3.
    ''' </summary>
    <Fact>
    Public Sub P16_FindFromTheTopAndFindNextAfterTheSelection()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main, "\m\one.mp3", "\m\Hello.mp3", "\m\two.mp3", "\m\yellow.mp3")
                   Main.TextBoxSearch.Text = "ELL"
                   UI.Invoke(Main, "TextBoxSearch_KeyDown", Main.TextBoxSearch, New KeyEventArgs(Keys.Enter))
                   Assert.Equal(1, Main.Playlist.SelectedIndex)
                   Main.buttonFindNext.PerformClick()
                   Assert.Equal(3, Main.Playlist.SelectedIndex)
                   Assert.Equal("Not found!", UI.Answer(DialogResult.OK, Sub() Main.buttonFindNext.PerformClick()))
                   Main.TextBoxSearch.Text = "t*"
                   Main.buttonFind.PerformClick()
                   Assert.Equal(2, Main.Playlist.SelectedIndex)
               End Sub)
    End Sub

    ''' <summary>
    ''' An answered address is added as one prepared entry, and an empty answer adds nothing, so the
    ''' list ends with exactly that one entry.
    ''' </summary>
    <Fact>
    Public Sub P17_AddURLAddsTheAnsweredAddressAndNothingWhenEmpty()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main)
                   Main.buttonAdd.PerformClick()
                   ' The Add button must show menuAdd, which is closed before the URL item is
                   ' clicked.
                   Assert.True(Main.menuAdd.Visible)
                   Main.menuAdd.Close()
                   UI.Answer(DialogResult.OK, Sub() Main.URLToolStripMenuItem.PerformClick(), "http://radio.invalid/live")
                   UI.Answer(DialogResult.OK, Sub() Main.URLToolStripMenuItem.PerformClick(), "")
                   Assert.Equal(New Object() {StringParsing.PrepareForPL("http://radio.invalid/live")}, Main.Playlist.Items.Cast(Of Object).ToArray)
               End Sub)
    End Sub

    ''' <summary>
    ''' File types are restricted to mp3 and wav, so cover.jpg must never be added, whether through
    ''' the file dialog or the folder dialog.
    ''' </summary>
    <Fact>
    Public Sub P17_AddFilesAndAddFolderAddThroughTheirDialogs()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Fill(Main)
                   AllSettings.AdvancedSettings.CheckBox_RestrictFileTypes = True
                   AllSettings.AdvancedSettings.TextBox_SearchCriteria = "mp3;wav"
                   Dim Folder As String = UI.TestFolder("p17")
                   UI.MakeWav(Folder, "b.wav", 1)
                   IO.File.WriteAllText(Folder & "\cover.jpg", "")
                   IO.Directory.CreateDirectory(Folder & "\sub")
                   UI.MakeWav(Folder & "\sub", "a.wav", 1)
                   UI.Answer(DialogResult.OK, Sub() Main.AddFilesToolStripMenuItem.PerformClick(), Act:=Sub(Dialog)
                                                                                                          ' The path is typed with forward slashes into the
                                                                                                          ' second combo box of the open dialog, and then its
                                                                                                          ' Open button is clicked.
                                                                                                          Dialog.Controls.OfType(Of ComboBox).ElementAt(1).Text = Folder.Replace("\", "/") & "/sub/a.wav"
                                                                                                          Dialog.Controls.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
                                                                                                      End Sub)
                   Assert.True(UI.WaitFor(Function() Main.Playlist.Items.Count = 1))
                   ' The new entry's text starts with "a ", and typing "a" selects it. GotoString
                   ' is then reset so that letter does not carry into later typing.
                   Assert.StartsWith("a ", Main.Playlist.Items(0).ToString)
                   UI.Invoke(Main, "Playlist_KeyPress", Main.Playlist, New KeyPressEventArgs("a"c))
                   Assert.Equal(0, Main.Playlist.SelectedIndex)
                   Main.GotoString = ""
                   UI.Answer(DialogResult.OK, Sub() Main.AddDirectoryToolStripMenuItem.PerformClick(), Act:=Sub(Dialog)
                                                                                                              Dim Tree As TreeView = Dialog.Controls.OfType(Of TreeView).First
                                                                                                              ' The FolderBrowserDialog is found among the tree
                                                                                                              ' control's non-public instance fields by its field
                                                                                                              ' type, so SelectedPath can be set directly before
                                                                                                              ' OK is pressed.
                                                                                                              Dim Browser As FolderBrowserDialog = Tree.GetType.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).First(Function(F) F.FieldType Is GetType(FolderBrowserDialog)).GetValue(Tree)
                                                                                                              Browser.SelectedPath = Folder
                                                                                                              Dialog.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                                                                                                          End Sub)
                   ' Adding the folder appends b.wav and then sub\a.wav after the existing entry.
                   ' Files in the folder come before those in its subfolder, the jpg is left out
                   ' and the repeated a.wav is kept.
                   Assert.True(UI.WaitFor(Function() Main.Playlist.Items.Count = 3))
                   Assert.Equal(New String() {Folder & "\sub\a.wav", Folder & "\b.wav", Folder & "\sub\a.wav"}, _
                       Main.Playlist.Items.Cast(Of Object).Select(Function(Entry) StringParsing.RestoreFromPL(Entry)).ToArray)
               End Sub)
    End Sub

    ''' <summary>
    ''' The equalizer group starts hidden. Show/Hide toggles both its visibility and the button's
    ''' label, and Switch opens menuEQ.
    ''' </summary>
    <Fact>
    Public Sub P18_EqualizerShowsHidesAndSwitchShowsItsMenu()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Main.buttonHideEQ.PerformClick()
                   Assert.True(Main.GroupEQ.Visible)
                   Assert.Equal("Hide", Main.buttonHideEQ.Text)
                   Main.buttonHideEQ.PerformClick()
                   Assert.False(Main.GroupEQ.Visible)
                   Assert.Equal("Show", Main.buttonHideEQ.Text)
                   Main.buttonSwitchEQ.PerformClick()
                   Assert.True(Main.menuEQ.Visible)
                   Main.menuEQ.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicking the tray icon must restore a minimised window to Normal. A 0.1-second file is then
    ''' played with Timer2 turned off, and the wait of 200 ms runs past its end. TestiTimer must be
    ''' running, and one call to its tick handler must load next.wav.
    ''' </summary>
    <Fact>
    Public Sub P19_TrayIconRestoresTheWindowAndTestiTimerFindsTheTrackEnd()
        UI.Run(Sub()
                   Dim Main = Shown()
                   Assert.True(Main.NotificationIcon.Visible)
                   Main.WindowState = FormWindowState.Minimized
                   UI.Invoke(Main, "NotificationIcon_MouseClick", Main.NotificationIcon, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Assert.Equal(FormWindowState.Normal, Main.WindowState)

                   Dim Folder As String = UI.TestFolder("p19")
                   Fill(Main, UI.MakeWav(Folder, "short.wav", 0.1), UI.MakeWav(Folder, "next.wav", 5))
                   Main.Playlist.SetSelected(0, True)
                   Main.PlayThis(Main.Playlist.Items(0))
                   Main.Timer2.Enabled = False
                   Threading.Thread.Sleep(200)
                   Assert.True(Main.TestiTimer.Enabled)
                   UI.Invoke(Main, "TestiTimer_Tick", Main.TestiTimer, EventArgs.Empty)
                   Assert.Equal(Folder & "\next.wav", Player(Main).GetURL)
               End Sub)
    End Sub
End Class
