Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports JaMP_Player
Imports Microsoft.Win32

''' <summary>JaMP (JaMP.Form1): a test per job J1..J28 of jobs.md, through the default instance as the program joins it.</summary>
Public Class JaMPTests
    Implements IDisposable

    ''' <summary>Stops JaMP's track after each test, so that no track end plays on during the next ones.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a new JaMPTests for each test and disposes it afterwards. An empty URL
        ' makes the player drop its channel, turn off its end-of-media timer and report Stopped,
        ' so a track from this test can neither end nor advance the playlist during the next one.
        UI.Run(Sub() My.MyProject.Forms.JaMP_Form1.Player.URL = "")
    End Sub

#Region " Helpers "
    ''' <summary>The running window; a new default instance starts with Args as its command line.</summary>
    Friend Shared Function Jamp(ParamArray Args() As String) As JaMP.Form1
        ' Reading a VB default instance creates a new Form1 when none exists or the last one was
        ' disposed, and such a new window is not yet visible. A window that is already shown is
        ' reused as it is, and Args are then ignored.
        Dim F = My.MyProject.Forms.JaMP_Form1
        If Not F.Visible Then
            ' The command line is set before Show, so it is already in place when the new window
            ' starts.
            CommandLine(Args)
            F.Show()
        End If
        Return F
    End Function

    Private Shared Function Restart(ParamArray Args() As String) As JaMP.Form1
        ' Disposing the default instance makes the next read of My.MyProject.Forms.JaMP_Form1
        ' build a fresh window, so Jamp shows a new one started with Args.
        My.MyProject.Forms.JaMP_Form1.Dispose()
        Return Jamp(Args)
    End Function

    Private Shared Sub CommandLine(ParamArray Args() As String)
        ' InternalCommandLine is a non-public property of ConsoleApplicationBase. Setting it by
        ' reflection on My.Application replaces the argument list the program reads, as a real
        ' process start would have set it.
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .SetValue(My.MyProject.Application, New ReadOnlyCollection(Of String)(Args), Nothing)
    End Sub

    ''' <summary>30-second WAV files "name.wav" in the folder.</summary>
    Private Shared Function Wavs(Folder As String, ParamArray Names() As String) As String()
        ' Names.Select keeps its order, so the n-th path returned belongs to the n-th name:
        ' Wavs(D, "a", "b")(1) ends in "b.wav".
        Return Names.Select(Function(N) UI.MakeWav(Folder, N & ".wav", 30)).ToArray
    End Function

    ''' <summary>Stops any track, sets Loop and fills the playlist.</summary>
    Private Shared Sub Fill(F As JaMP.Form1, ParamArray Paths() As String)
        ' An empty URL stops any track before the list changes. Loop is checked so that Next and
        ' Prev wrap around, as J22 expects of a fresh fill.
        F.Player.URL = ""
        EndOfStream = False
        F.radioLoop.Checked = True
        F.Playlist.Items.Clear()
        ' The playlist shows entries as PrepareForPL formats them, so assertions compare against
        ' Entries(...) rather than raw paths.
        F.Playlist.Items.AddRange(Entries(Paths))
    End Sub

    Private Shared Sub Pick(F As JaMP.Form1, ParamArray Indexes() As Integer)
        ' Clearing first makes the selection exactly Indexes. SetSelected with True adds to the
        ' selection, which needs a multi-select playlist for a call such as Pick(F, 1, 2).
        F.Playlist.ClearSelected()
        For Each I In Indexes
            F.Playlist.SetSelected(I, True)
        Next
    End Sub

    Private Shared Function Selected(F As JaMP.Form1) As Integer()
        Return F.Playlist.SelectedIndices.Cast(Of Integer).ToArray
    End Function

    Private Shared Function Items(F As JaMP.Form1) As String()
        Return F.Playlist.Items.Cast(Of Object).Select(Function(I) I.ToString).ToArray
    End Function

    Private Shared Function Entries(ParamArray Paths() As String) As String()
        ' PrepareForPL is applied to each path in order; for example, Entries(W(0), W(2)) is what
        ' the playlist must show after J1's second start.
        Return Paths.Select(Function(P) StringParsing.PrepareForPL(P)).ToArray
    End Function

    ''' <summary>The entries' paths; Mono's Directory.GetFiles joins names with "/", read here as "\".</summary>
    Private Shared Function Paths(F As JaMP.Form1) As String()
        Return Items(F).Select(Function(I) StringParsing.RestoreFromPL(I).Replace("/", "\")).ToArray
    End Function

    ''' <summary>Clicks the button or menu item and answers the first dialog it opens; returns its message.</summary>
    Private Shared Function Ask(Item As Object, Optional Input As String = Nothing, Optional Result As DialogResult = DialogResult.OK) As String
        ' Item is an Object, so PerformClick binds late and one helper serves both Buttons and
        ' ToolStripMenuItems.
        Return UI.Answer(Result, Sub() Item.PerformClick(), Input)
    End Function

    Private Shared Sub Key(F As JaMP.Form1, Code As Keys)
        ' Keys.Add and Keys.Subtract are the keypad plus and minus; J21 shows they move the
        ' selected entry one place down and back up.
        UI.Invoke(F, "Playlist_KeyDown", F.Playlist, New KeyEventArgs(Code))
    End Sub

    Private Shared Sub Restrict(Types As String, Optional Restricted As Boolean = True)
        ' Types is a ";"-list. The AddFiles test shows that matching ignores case, a leading dot
        ' and empty items: ".WAV;;mp3" keeps a.wav, b.WAV and c.mp3 but not d.txt or e. J15 shows
        ' "mp3;.wav" turned into the dialog filter "*.mp3;*.wav".
        AllSettings.AdvancedSettings.TextBox_SearchCriteria = Types
        AllSettings.AdvancedSettings.CheckBox_RestrictFileTypes = Restricted
    End Sub

    Friend Shared Function Reg(Key As String, Name As String) As String
        ' An empty Name reads the key's default value, which AssociationTests uses for the Classes
        ' keys. A value missing from an existing key reads as "".
        Return CStr(Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\" & Key, Name, ""))
    End Function

    Private Shared Sub Run(Program As String, Arguments As String)
        ' Waiting for the exit makes sure the xdotool pointer move or key event has been sent
        ' before the test goes on.
        Process.Start(Program, Arguments).WaitForExit()
    End Sub

    <DllImport("libX11")> Private Shared Function XOpenDisplay(Name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XInternAtom(Display As IntPtr, Name As String, OnlyIfExists As Boolean) As IntPtr
    End Function
    ''' <summary>
    ''' Xlib takes format-32 items as C longs, so the single atom is passed by reference as an
    ''' IntPtr. Count says whether that one item is written at all.
    ''' </summary>
    <DllImport("libX11")> Private Shared Function XChangeProperty(Display As IntPtr, Window As IntPtr, Prop As IntPtr, Type As IntPtr, Format As Integer, Mode As Integer, ByRef Data As IntPtr, Count As Integer) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XCloseDisplay(Display As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Marks the window hidden, or not, as a window manager does on minimizing (none runs under
    ''' Xvfb): Mono reads the X window's _NET_WM_STATE_HIDDEN as Minimized.
    ''' </summary>
    Private Shared Sub Hidden(F As JaMP.Form1, Hide As Boolean)
        Dim Hwnd = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
        ' Hwnd is Mono's internal window record. ObjectFromHandle maps the form's handle to it,
        ' and its whole_window field is the X window that carries the window-manager state.
        Dim Window = CType(Hwnd.GetField("whole_window", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Hwnd.GetMethod("ObjectFromHandle").Invoke(Nothing, {F.Handle})), IntPtr)
        ' A null name opens the display named by the DISPLAY environment variable, on a connection
        ' separate from the one the form uses.
        Dim X = XOpenDisplay(IntPtr.Zero), State = XInternAtom(X, "_NET_WM_STATE_HIDDEN", False)
        ' Type 4 is the predefined ATOM type and mode 0 is PropModeReplace. The state therefore
        ' becomes exactly the hidden atom (Count 1) or an empty list (Count 0), and any other
        ' state atom the window had is dropped.
        XChangeProperty(X, Window, XInternAtom(X, "_NET_WM_STATE", False), New IntPtr(4), 32, 0, State, If(Hide, 1, 0))
        ' Closing the display flushes the queued property change to the server.
        XCloseDisplay(X)
    End Sub

    Private Shared Sub Minimize(F As JaMP.Form1)
        ' With no window manager, the request alone does not change what Mono reports. The hidden
        ' mark is what makes WindowState read Minimized, which the assertion waits for.
        F.WindowState = FormWindowState.Minimized
        Hidden(F, True)
        Assert.True(UI.WaitFor(Function() F.WindowState = FormWindowState.Minimized))
    End Sub

    <DllImport("libc")> Private Shared Function dup(Fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function dup2(Fd As Integer, Fd2 As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function close(Fd As Integer) As Integer
    End Function

    ''' <summary>
    ''' Runs Action with standard output (where the native stand-ins and stubs/explorer print)
    ''' going to a file; returns what was printed once it holds Expect, or after 3 s.
    ''' </summary>
    Friend Shared Function Printed(Action As Action, Expect As String) As String
        ' dup keeps a second descriptor for the real standard output so it can be put back
        ' afterwards.
        Dim File = IO.Path.GetTempFileName, Saved = dup(1)
        Using Out As New IO.FileStream(File, IO.FileMode.Create)
            ' dup2 points descriptor 1 at the temporary file and holds its own reference, so
            ' disposing the FileStream at End Using leaves the redirect in place. Writes by native
            ' code, and by child processes that inherit descriptor 1, then land in the file.
            dup2(Out.SafeFileHandle.DangerousGetHandle.ToInt32, 1)
        End Using
        Try
            Action()
            ' The wait ends early once Expect is in the file. If it never appears, the function
            ' still returns whatever was printed, and the caller's assertion shows it.
            UI.WaitFor(Function() IO.File.ReadAllText(File).Contains(Expect))
        Finally
            ' Restoring in Finally puts descriptor 1 back even when Action throws. Closing Saved
            ' releases the extra descriptor that dup made.
            dup2(Saved, 1)
            close(Saved)
        End Try
        Return IO.File.ReadAllText(File)
    End Function
#End Region

    <Fact>
    Public Sub J1_StartLoadsDefaultPlaylistCommandLineSizesAndSettings()
        UI.Run(Sub()
            ' DefaultPL.lst beside the executable is the playlist a start loads. It is written
            ' before Restart so that the new window finds W(0) in it.
            Dim W = Wavs(UI.TestFolder("j1"), "a", "b", "c"), DefaultPL = IO.Path.Combine(Application.StartupPath, "DefaultPL.lst")
            IO.File.WriteAllLines(DefaultPL, {W(0)})
            Dim Saved = Registry.CurrentUser.CreateSubKey("SOFTWARE\JaMP")
            ' Each pair is split at "=" into a value name and a value, and all are stored as
            ' strings. TapTimeInterval still reads back as the number 777 in the settings.
            For Each Pair In {"Left=40", "Top=30", "Width=300", "Height=320", "PlaylistHidden=False", "TapTimeInterval=777"}
                Saved.SetValue(Split(Pair, "=")(0), Split(Pair, "=")(1))
            Next
            Try
                ' A plain path on the command line plays that file at once and adds no entry. The
                ' list holds only the default playlist's W(0), while the player has W(1) and
                ' reports Playing.
                Dim F = Restart(W(1))
                Assert.True(F.FormHasLoaded AndAlso F.Timer1.Enabled)
                Assert.Equal(Entries(W(0)), Items(F))
                Assert.Equal(W(1), F.Player.URL)
                Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, F.Player.playState)
                Assert.Equal(New Rectangle(40, 30, 300, 320), F.Bounds)
                Assert.Equal(777, AllSettings.AdvancedSettings.TextBox_TapTimeInterval)
                ' What a second start reads to hand its command line to this window (J2).
                Assert.Equal(F.Communicator.Handle.ToString, Reg("JaMP", "CommunicatorHandle"))
                ' With "|Add", the path is appended after the default playlist's entry and nothing
                ' is played, so URL stays empty.
                F = Restart(W(2), "|Add")
                Assert.Equal(Entries(W(0), W(2)), Items(F))
                Assert.Equal("", F.Player.URL)
            Finally
                IO.File.Delete(DefaultPL)
                Saved.DeleteValue("TapTimeInterval")
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub CommandLine_ThreeFormsAndAnUnquotedPathWithSpaces()
        UI.Run(Sub()
            ' Each row is the line FullCommandLine must give, followed by the arguments a shell
            ' split it into. An argument starting with "|" joins without a space, and the two
            ' halves of the unquoted "C:\My Music\a.wav" join with one space.
            For Each Line In {({""}), ({"x.wav|Play", "x.wav"}), ({"x.wav|Add", "x.wav", "|Add"}), ({"C:\My Music\a.wav|Add", "C:\My", "Music\a.wav", "|Add"})}
                CommandLine(Line.Skip(1).ToArray)
                Assert.Equal(Line(0), My.MyProject.Application.FullCommandLine)
            Next
        End Sub)
    End Sub

    <Fact>
    Public Sub J2_CommunicatorMessagePlaysOrAdds()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j2"), "a", "b")
            Fill(F)
            ' Setting the Communicator's text delivers a command line the way a second start does.
            ' "|Play" plays at once, and the title becomes the name without extension, framed by
            ' four spaces on each side and ending in "::".
            F.Communicator.Text = W(0) & "|Play"
            Assert.Equal(W(0), F.Player.URL)
            Assert.Equal("    a    ::", F.Text)
            ' "|Add" appends the file and leaves the playing track, W(0), as it was.
            F.Communicator.Text = W(1) & "|Add"
            Assert.Equal(Entries(W(1)), Items(F))
            Assert.Equal(W(0), F.Player.URL)
        End Sub)
    End Sub

    <Fact>
    Public Sub J3_SwitchListsPlaylistsWithPicturesAndOpensOne()
        UI.Run(Sub()
            ' Playlists beside the executable is the folder the switch menu lists; it is deleted
            ' with all its files in Finally.
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j3"), "a", "b"), Lists = IO.Path.Combine(Application.StartupPath, "Playlists")
            IO.Directory.CreateDirectory(Lists)
            Try
                IO.File.WriteAllLines(IO.Path.Combine(Lists, "rock.lst"), W)
                IO.File.WriteAllLines(IO.Path.Combine(Lists, "jazz.lst"), {W(1)})
                Using Picture As New Bitmap(4, 4)
                    ' A picture named like a playlist, rock.gif for rock.lst, gives that menu item
                    ' an image, while jazz has none.
                    Picture.Save(IO.Path.Combine(Lists, "rock.gif"), Imaging.ImageFormat.Gif)
                End Using
                Fill(F, W(1))
                F.buttonSwitch.PerformClick()
                ' PerformClick opens the menu, which is closed again so it does not stay up over
                ' later tests. The items are sorted by text because only their set is asserted,
                ' not their order.
                F.menuSwitch.Close()
                Dim Menu = F.menuSwitch.Items.Cast(Of ToolStripItem).OrderBy(Function(I) I.Text).ToArray
                Assert.Equal({"jazz", "rock"}, Menu.Select(Function(I) I.Text).ToArray)
                Assert.Null(Menu(0).Image)
                Assert.NotNull(Menu(1).Image)
                ' Each item's Tag is the playlist file's path. Clicking rock replaces the list
                ' with its two entries and makes CurrentPlaylist that path.
                UI.Invoke(F, "menuSwitch_ItemClicked", F.menuSwitch, New ToolStripItemClickedEventArgs(Menu(1)))
                Assert.Equal(Entries(W), Items(F))
                Assert.Equal(Menu(1).Tag, CurrentPlaylist)
                ' A listed playlist deleted before its click changes nothing.
                IO.File.Delete(CStr(Menu(0).Tag))
                UI.Invoke(F, "menuSwitch_ItemClicked", F.menuSwitch, New ToolStripItemClickedEventArgs(Menu(0)))
                Assert.Equal(Entries(W), Items(F))
            Finally
                IO.Directory.Delete(Lists, True)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub J4_DropAddsFilesAndFoldersOnAThreadWhileTheStatusBarSpins()
        UI.Run(Sub()
            Dim F = Jamp(), D = UI.TestFolder("j4"), E = Wavs(UI.TestFolder("j4x"), "e")(0)
            Fill(F)
            ' With only wav allowed, c.txt in D is skipped, while the wav files in D, in D\sub and
            ' the separately dropped E are added.
            Restrict("wav")
            IO.Directory.CreateDirectory(D & "\sub")
            Dim Added = {Wavs(D, "b")(0), Wavs(D & "\sub", "a")(0), E}
            IO.File.WriteAllText(D & "\c.txt", "")
            ' The drop carries the folder D and the file E as FileDrop data at point (5, 5), with
            ' every effect allowed and none chosen yet.
            Dim Drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {D, E}), 0, 5, 5, DragDropEffects.All, DragDropEffects.None)
            UI.Invoke(F, "Playlist_DragEnter", F.Playlist, Drop)
            ' DragEnter must choose Link for this file data.
            Assert.Equal(DragDropEffects.Link, Drop.Effect)
            UI.Invoke(F, "Playlist_DragDrop", F.Playlist, Drop)
            ' The adding thread waits for this UI thread to take its entries, so these ticks see it busy.
            Dim Spinner As New HashSet(Of String)
            For Tick = 1 To 12
                UI.Invoke(F, "Timer1_Tick", F.Timer1, EventArgs.Empty)
                ' The spinner is the status bar's third space-separated word; over 12 ticks it
                ' must take each of "/", "\" and "|".
                Spinner.Add(Split(F.Statusbar.Text, " ")(2))
            Next
            Assert.Equal({"/", "\", "|"}, Spinner.OrderBy(Function(S) S).ToArray)
            Assert.True(UI.WaitFor(Function() F.Playlist.Items.Count = 3))
            ' The asserted order is b.wav from D, then a.wav from D\sub, then E, the second
            ' dropped item.
            Assert.Equal(Added, Paths(F))
            ' After adding ends, the status starts with file number 0 over the entry count of 3.
            Assert.True(UI.WaitFor(Function() F.Statusbar.Text.StartsWith("File 0 / 3")))
        End Sub)
    End Sub

    <Fact>
    Public Sub J5_J6_PlaylistSaveAsOpenAddAndClear()
        UI.Run(Sub()
            ' The list path is written with "/". The saved file must then hold the two raw paths,
            ' one per line.
            Dim F = Jamp(), D = UI.TestFolder("j5"), W = Wavs(D, "a", "b"), List = (D & "\list.lst").Replace("\", "/")
            Fill(F, W)
            ' The returned text begins with the dialog's caption, followed by its filter, which
            ' here allows only .lst files.
            Assert.StartsWith("Save As: JaMP playlists (*.lst)|*.lst", Ask(F.SaveasToolStripMenuItem, List))
            Assert.Equal(W, IO.File.ReadAllLines(List))
            F.buttonClear.PerformClick()
            Assert.Empty(Items(F))
            Assert.StartsWith("Open Playlist:", Ask(F.OpenToolStripMenuItem, List))
            Assert.Equal(Entries(W), Items(F))
            ' Add Playlist appends the file's entries to those already shown, doubling the list,
            ' whereas Open replaces them.
            Assert.StartsWith("Add Playlist:", Ask(F.AddToolStripMenuItem, List))
            Assert.Equal(Entries(W(0), W(1), W(0), W(1)), Items(F))
            Ask(F.OpenToolStripMenuItem, List)
            Assert.Equal(Entries(W), Items(F))
            ' A cancelled Open leaves the list as it was.
            Ask(F.OpenToolStripMenuItem, , DialogResult.Cancel)
            Assert.Equal(Entries(W), Items(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub J7_AlwaysOnTopTogglesTopMost()
        UI.Run(Sub()
            Dim F = Jamp()
            ' Unchecking first makes the first click the one that turns TopMost on, whatever state
            ' an earlier test left.
            F.AlwayOnTopToolStripMenuItem.Checked = False
            F.AlwayOnTopToolStripMenuItem.PerformClick()
            Assert.True(F.TopMost)
            F.AlwayOnTopToolStripMenuItem.PerformClick()
            Assert.False(F.TopMost)
        End Sub)
    End Sub

    ''' <summary>A second runner clicks Exit while this one watches, so that ending its process ends no run.</summary>
    <Fact>
    Public Sub J8_ExitClosesTheWindowAndSavesThePlaylist()
        Dim DefaultPL = IO.Path.Combine(Application.StartupPath, "DefaultPL.lst")
        ' JAMP_EXIT=1 marks the child process started below. Only that child runs the window part
        ' and prints whether Exit left the form disposed.
        If Environment.GetEnvironmentVariable("JAMP_EXIT") = "1" Then
            UI.Run(Sub()
                Dim F = Jamp()
                Fill(F, Wavs(UI.TestFolder("j8"), "a"))
                F.ExitToolStripMenuItem.PerformClick()
                Console.WriteLine("Closed: " & F.IsDisposed)
            End Sub)
            Return
        End If
        ' Argument 0 of this process's command line is the test runner's program. The child is
        ' that same runner, loading this assembly without app domains and limited to this one
        ' method.
        Dim Start As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -noappdomain -method JaMPTests.J8_ExitClosesTheWindowAndSavesThePlaylist", Environment.GetCommandLineArgs()(0), GetType(JaMPTests).Assembly.Location))
        Start.UseShellExecute = False
        Start.RedirectStandardOutput = True
        Start.EnvironmentVariables("JAMP_EXIT") = "1"
        Using Child = Process.Start(Start)
            ' Reading standard output starts before the wait, so a full pipe cannot block the
            ' child. After 60 seconds the child is killed and its output is checked anyway.
            Dim Out = Child.StandardOutput.ReadToEndAsync
            If Not Child.WaitForExit(60000) Then Child.Kill()
            Assert.Contains("Closed: True", Out.Result)
            ' Exit must have saved the playlist as the default playlist, holding just the one
            ' file.
            Assert.EndsWith("j8\a.wav", IO.File.ReadAllLines(DefaultPL).Single)
            IO.File.Delete(DefaultPL)
            Assert.Equal(0, Child.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub J9_StatusBarShowsTrackAndTimesAndTrackEndPlaysTheNext()
        UI.Run(Sub()
            ' A lasts 1.2 s and B 65 s, so A ends within the wait below and B's length shows as
            ' 01:05.
            Dim F = Jamp(), D = UI.TestFolder("j9"), A = UI.MakeWav(D, "a.wav", 1.2), B = UI.MakeWav(D, "b.wav", 65)
            Fill(F, A, B)
            Pick(F, 0)
            Key(F, Keys.Enter)
            ' In Like, # stands for one digit. The elapsed time must be under ten seconds, and A's
            ' 1.2 s length is shown as 00:01.
            Assert.True(UI.WaitFor(Function() F.Statusbar.Text Like "File 1 / 2  -=-  00:0# / 00:01"))
            ' When A ends, the next entry plays and is selected. The 5 s wait leaves room beyond
            ' A's 1.2 s.
            Assert.True(UI.WaitFor(Function() F.Player.URL = B, 5000))
            Assert.Equal(1, F.Playlist.SelectedIndex)
            Assert.True(UI.WaitFor(Function() F.Statusbar.Text Like "File 2 / 2  -=-  00:0# / 01:05"))
        End Sub)
    End Sub

    <Fact>
    Public Sub J10_TwoPointerTapsOnTheLeftEdgePlayTheNextTrack()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j10"), "a", "b")
            Fill(F, W)
            Pick(F, 0)
            ' MinDistanceFromSide 100 puts x = 0 inside the left edge zone and x = 500 outside it.
            ' TapTimeInterval 2000 ms covers both taps, which arrive 300 ms apart.
            AllSettings.AdvancedSettings.TextBox_MinDistanceFromSide = 100
            AllSettings.AdvancedSettings.TextBox_TapTimeInterval = 2000
            AllSettings.AdvancedSettings.CheckBox_EnableMouseControl = True
            Try
                ' Entering the edge zone twice counts as two taps; with entry 0 selected, they
                ' select and play entry 1.
                For Each X In {500, 0, 500, 0}
                    Run("xdotool", "mousemove " & X & " 500")
                    UI.Wait(150)
                Next
                Assert.Equal(1, F.Playlist.SelectedIndex)
                Assert.Equal(W(1), F.Player.URL)
            Finally
                ' Turning mouse control off and parking the pointer at x = 640, away from the
                ' edge, keeps later tests from triggering taps.
                AllSettings.AdvancedSettings.CheckBox_EnableMouseControl = False
                Run("xdotool", "mousemove 640 500")
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub J11_MediaKeyPlaysTheNextTrackOncePerPress()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j11"), "a", "b", "c")
            Fill(F, W)
            Pick(F, 0)
            ' The key is held for 200 ms before release. That single press must step exactly once,
            ' from entry 0 to entry 1, and not on to entry 2.
            Run("xdotool", "keydown XF86AudioNext")
            UI.Wait(200)
            Run("xdotool", "keyup XF86AudioNext")
            UI.Wait(100)
            Assert.Equal(1, F.Playlist.SelectedIndex)
            Assert.Equal(W(1), F.Player.URL)
        End Sub)
    End Sub

    <Fact>
    Public Sub J12_J16_PauseResumeAndTheScrollingTitle()
        UI.Run(Sub()
            Dim F = Jamp()
            Fill(F, Wavs(UI.TestFolder("j12"), "a"))
            Pick(F, 0)
            Key(F, Keys.Enter)
            Assert.Equal("    a    ::", F.Text)
            ' The title scrolls by moving its first character to the end: "    a    ::" becomes "
            ' a    :: ".
            Assert.True(UI.WaitFor(Function() F.Text = "   a    :: "))
            F.buttonPause.PerformClick()
            Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, F.Player.playState)
            ' While paused, the button offers Play and the title shows " :: Paused :: " instead of
            ' scrolling.
            Assert.Equal({"Play", " :: Paused :: "}, {F.buttonPause.Text, F.Text})
            F.buttonPause.PerformClick()
            Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, F.Player.playState)
            ' Resuming restores Pause and the title as it was when the track started, not its
            ' scrolled form.
            Assert.Equal({"Pause", "    a    ::"}, {F.buttonPause.Text, F.Text})
        End Sub)
    End Sub

    <Fact>
    Public Sub J13_DoubleClickPlaysAndAnUnopenableFileSaysSo()
        UI.Run(Sub()
            Dim F = Jamp(), D = UI.TestFolder("j13"), A = Wavs(D, "a")(0)
            Dim DoubleClick As Action = Sub() UI.Invoke(F, "Playlist_MouseDoubleClick", F.Playlist, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
            Fill(F, A, D & "\gone.wav")
            Pick(F, 0)
            DoubleClick()
            Assert.Equal(A, F.Player.URL)
            Pick(F, 1)
            ' gone.wav was never made. The player's URL setter fails before changing anything for
            ' a file it can't read, so the dialog names the path and A stays loaded.
            Assert.Equal("Could not open file: " & vbNewLine & D & "\gone.wav", UI.Answer(DialogResult.OK, DoubleClick))
            Assert.Equal(A, F.Player.URL)
        End Sub)
    End Sub

    <Fact>
    Public Sub J14_VolumeSetsThePlayersVolume()
        UI.Run(Sub()
            Dim F = Jamp()
            For Each Level In {30, 80}
                F.Volume.Value = Level
                ' The slider's value is copied one to one into the player's volume.
                Assert.Equal(Level, F.Player.settings.volume)
            Next
        End Sub)
    End Sub

    <Fact>
    Public Sub J15_AddFilesWithTheSettingsFilterAndAddFolder()
        UI.Run(Sub()
            Dim F = Jamp(), D = UI.TestFolder("j15"), Typed = Wavs(D, "a", "b")(0).Replace("\", "/")
            Fill(F)
            ' Unrestricted, Add Files offers all files even though types are set; cancelling adds
            ' nothing.
            Restrict("mp3;.wav", False)
            Assert.Equal("Open: All files (*.*)|*.*", Ask(F.AddFilesToolStripMenuItem, , DialogResult.Cancel))
            Restrict("mp3;.wav")
            ' Restricted, "mp3;.wav" becomes the filter *.mp3;*.wav. The chosen path, typed with
            ' "/", is added with "\", as Entries shows.
            Assert.Equal("Open: User defined types (*.mp3;*.wav)|*.mp3;*.wav", Ask(F.AddFilesToolStripMenuItem, Typed))
            Assert.True(UI.WaitFor(Function() F.Playlist.Items.Count = 1))
            Assert.Equal(Entries(Typed.Replace("/", "\")), Items(F))
            IO.File.WriteAllText(D & "\c.txt", "")
            Fill(F)
            ' The restriction is still on, so Add Directory adds a.wav and b.wav but not c.txt,
            ' and AddPath keeps the chosen folder.
            Ask(F.AddDirectoryToolStripMenuItem, D)
            Assert.True(UI.WaitFor(Function() F.Playlist.Items.Count = 2))
            Assert.Equal(D, AddPath)
        End Sub)
    End Sub

    <Fact>
    Public Sub J17_ClickOnTheProgressBarSeeksToThatFraction()
        UI.Run(Sub()
            Dim F = Jamp()
            Fill(F, Wavs(UI.TestFolder("j17"), "a"))
            Pick(F, 0)
            Key(F, Keys.Enter)
            ' A left press at half the bar's width seeks to half of the 30-second file. Integer
            ' halving of the width and the moment of play after the seek are why 14.5 to 16
            ' seconds is allowed.
            UI.Invoke(F, "Progress_MouseDown", F.Progress, New MouseEventArgs(MouseButtons.Left, 1, F.Progress.Width \ 2, 3, 0))
            Assert.InRange(F.Player.Ctlcontrols.currentPosition, 14.5, 16)
        End Sub)
    End Sub

    <Fact>
    Public Sub J18_SettingsAboutAndFileAssociationsOpenTheirDialogs()
        UI.Run(Sub()
            Dim F = Jamp()
            ' Each command opens a dialog whose caption is returned; cancelling closes it.
            Assert.Equal("Settings", Ask(F.SettingsToolStripMenuItem, , DialogResult.Cancel))
            Assert.Equal("About JaMP Player", Ask(F.AboutJaMPToolStripMenuItem, , DialogResult.Cancel))
            Assert.Equal("File Associations", Ask(F.FileAssociationsToolStripMenuItem, , DialogResult.Cancel))
        End Sub)
    End Sub

    <Fact>
    Public Sub J19_ContextMenuAndItsCommands()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j19"), "a", "song", "c")
            Dim Enabled As Func(Of String) = Function()
                                                 ' A right press on the playlist opens its context
                                                 ' menu, which is closed before it is read. Each item
                                                 ' gives "1" when enabled or "0" when not, and each
                                                 ' separator gives "-".
                                                 UI.Invoke(F, "Playlist_MouseDown", F.Playlist, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                                                 F.menuPlaylist.Close()
                                                 Return String.Concat(F.menuPlaylist.Items.Cast(Of ToolStripItem).Select(Function(I) If(TypeOf I Is ToolStripSeparator, "-", If(I.Enabled, "1", "0"))))
                                             End Function
            Fill(F, W)
            F.SelectAllToolStripMenuItem.PerformClick()
            Assert.Equal({0, 1, 2}, Selected(F))
            ' With every entry selected, only the first item of the first group is enabled; with
            ' one entry selected, the whole first group is.
            Assert.Equal("100-11-11", Enabled())
            Pick(F, 1)
            Assert.Equal("111-11-11", Enabled())
            ' stubs/explorer echoes its arguments, and sh's echo turns "\t" of "\tmp" into a tab.
            Assert.Matches("explorer /select, .*\\jamp-tests\\j19\\song\.wav", Printed(AddressOf F.OpenSourceFolderToolStripMenuItem.PerformClick, "song"))
            ' The properties command prints the selected file's full path.
            Assert.Contains("ShellExecuteEx: properties " & W(1), Printed(AddressOf F.ShowFilePropertiesToolStripMenuItem.PerformClick, "ShellExecuteEx"))
            Pick(F, 0)
            ' Inverting the selection {0} gives {1, 2}, which Remove then takes out, leaving only
            ' a.
            F.InvertSelectionToolStripMenuItem.PerformClick()
            Assert.Equal({1, 2}, Selected(F))
            F.RemoveSelectedItemsToolStripMenuItem.PerformClick()
            Assert.Equal(Entries(W(0)), Items(F))
            ' A single unselected entry leaves only the middle group enabled, and an empty list
            ' leaves none enabled.
            Assert.Equal("000-11-00", Enabled())
            Fill(F)
            Assert.Equal("000-00-00", Enabled())
        End Sub)
    End Sub

    <Fact>
    Public Sub J20_RemoveNonExistentDropsDeadEntriesAndCountsThem()
        UI.Run(Sub()
            Dim F = Jamp(), D = UI.TestFolder("j20"), W = Wavs(D, "a", "b")
            Fill(F, W(0), D & "\gone.wav", W(1))
            ' The one dead link is counted in the message and dropped, and the other entries keep
            ' their order.
            Assert.Equal("All 1 dead links removed from playlist!", Ask(F.NonExistentToolStripMenuItem))
            Assert.Equal(Entries(W), Items(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub J21_KeysEnterPlusMinusAndDelete()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j21"), "a", "b", "c")
            Fill(F, W)
            Pick(F, 0)
            ' Plus moves the selected entry one place down, and the selection follows it to index
            ' 1; minus moves it back.
            Key(F, Keys.Add)
            Assert.Equal(Entries(W(1), W(0), W(2)), Items(F))
            Assert.Equal({1}, Selected(F))
            Key(F, Keys.Subtract)
            Assert.Equal(Entries(W), Items(F))
            Key(F, Keys.Enter)
            Assert.Equal(W(0), F.Player.URL)
            ' Delete removes every selected entry, here two at once, from the list.
            Pick(F, 1, 2)
            Key(F, Keys.Delete)
            Assert.Equal(Entries(W(0)), Items(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub J22_NextAndPrevInLoopRepeatAndShuffle()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j22"), "a", "b", "c")
            Fill(F, W)
            ' With nothing selected, Prev in Loop selects and plays the first entry.
            F.buttonPrev.PerformClick()
            Assert.Equal({0}, Selected(F))
            Assert.Equal(W(0), F.Player.URL)
            Pick(F, 2)
            ' From the last entry, Next wraps to the first; Prev from the first wraps back to the
            ' last.
            F.buttonNext.PerformClick()
            Assert.Equal({0}, Selected(F))
            Assert.Equal(W(0), F.Player.URL)
            F.buttonPrev.PerformClick()
            Assert.Equal(W(2), F.Player.URL)
            F.radioRepeat.Checked = True
            ' In Repeat, Next restarts the current track: the position goes from 10 s back to
            ' under 1 s, on the same file.
            F.Player.Ctlcontrols.currentPosition = 10
            F.buttonNext.PerformClick()
            Assert.Equal(W(2), F.Player.URL)
            Assert.InRange(F.Player.Ctlcontrols.currentPosition, 0, 1)
            F.radioShufle.Checked = True
            ' Playing the three entries in turn under Shuffle builds a history of a, b, c.
            For I = 0 To 2
                Pick(F, I)
                Key(F, Keys.Enter)
            Next
            ' Prev in Shuffle walks back through that history, from c to b and then to a, and
            ' clears the selection.
            F.buttonPrev.PerformClick()
            Assert.Equal(W(1), F.Player.URL)
            Assert.Empty(Selected(F))
            F.buttonPrev.PerformClick()
            Assert.Equal(W(0), F.Player.URL)
            F.buttonNext.PerformClick()
            ' Next in Shuffle plays an entry and selects it. Which entry is not fixed, so the test
            ' only checks that the selection and the URL agree.
            Assert.Equal(StringParsing.RestoreFromPL(F.Playlist.SelectedItem.ToString), F.Player.URL)
            F.radioRepeat.Checked = True
            Dim Gone As String = F.Player.URL
            IO.File.Delete(Gone)
            ' When Repeat replays a current file that was deleted from disk, the open error
            ' appears and the window stays open.
            Assert.Equal("Could not open file: " & vbNewLine & Gone, UI.Answer(DialogResult.OK, Sub() F.buttonNext.PerformClick()))
            Assert.False(F.IsDisposed)
        End Sub)
    End Sub

    <Fact>
    Public Sub J23_DuplicatesAfterTheSortPromptAndSort()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j23"), "a", "b", "c"), Result As String = Nothing
            Fill(F, W(2), W(0), W(2), W(1))
            ' The sort prompt is answered Yes by the outer call, which returns its text. Ask's own
            ' answer catches the result message and puts it into Result.
            Assert.Equal("Playlist must first be sorted. Do you want to continue?", UI.Answer(DialogResult.Yes, Sub() Result = Ask(F.DuplicatesToolStripMenuItem)))
            Assert.Equal("All 1 duplicates removed from playlist!", Result)
            ' One of the two W(2) entries is removed, and the list is left sorted.
            Assert.Equal(Entries(W), Items(F))
            Fill(F, W(2), W(0), W(1))
            F.buttonSort.PerformClick()
            ' An entry added after Sort goes to the end, so the list does not keep sorting new
            ' items.
            F.Playlist.Items.Add(Entries(W(0))(0))
            Assert.Equal(Entries(W(0), W(1), W(2), W(0)), Items(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub J24_FindAndFindNext()
        UI.Run(Sub()
            Dim F = Jamp(), Result As String = Nothing
            Fill(F, "C:\Music\Alpha.mp3", "C:\Music\beta.mp3", "C:\Music\alphabet.mp3")
            ' Find ignores case: "ALP" selects Alpha.mp3 at index 0.
            Assert.Equal("Find in Playlist", Ask(F.buttonFind, "ALP"))
            Assert.Equal({0}, Selected(F))
            ' Find Next goes on to the next match, alphabet.mp3, skipping beta.mp3.
            F.buttonFindNext.PerformClick()
            Assert.Equal({2}, Selected(F))
            ' A term with no match ends in the "Not found!" message.
            UI.Answer(DialogResult.OK, Sub() Result = Ask(F.buttonFind), "zzz")
            Assert.Equal("Not found!", Result)
        End Sub)
    End Sub

    <Fact>
    Public Sub J25_CopySelectedToAFolderAndDeleteSelected()
        UI.Run(Sub()
            Dim F = Jamp(), W = Wavs(UI.TestFolder("j25"), "a", "b", "c"), Target = UI.TestFolder("j25copy")
            Fill(F, W)
            Pick(F, 0, 2)
            ' Copy puts the selected files, a.wav and c.wav, into the chosen folder and leaves the
            ' list unchanged.
            Ask(F.CopySelectedItemsToToolStripMenuItem, Target)
            Assert.Equal({"a.wav", "c.wav"}, IO.Directory.GetFiles(Target).Select(Function(P) IO.Path.GetFileName(P)).OrderBy(Function(N) N).ToArray)
            Pick(F, 0, 1)
            ' Delete removes the selected files from disk as well as their entries.
            F.DeleteSelectedItemsToolStripMenuItem.PerformClick()
            Assert.False(IO.File.Exists(W(0)) OrElse IO.File.Exists(W(1)))
            Assert.Equal(Entries(W(2)), Items(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub J26_HideAndShowPlaylistAndAResizeShowsIt()
        UI.Run(Sub()
            Dim F = Jamp()
            ' State joins the minimum height, the height, the visibility of two playlist-area
            ' controls and the hide button's text.
            Dim State As Func(Of String) = Function() String.Join(" ", F.MinimumSize.Height, F.Height, F.buttonAdd.Visible, F.StatusStrip1.Visible, F.buttonHide.Text)
            ' ShowPL gives a known start, with the list shown.
            F.ShowPL()
            F.buttonHide.PerformClick()
            ' When hidden, the window and its minimum height shrink to 125, and the playlist
            ' controls and status strip disappear; when shown again, both heights go back to 192.
            Assert.Equal("125 125 False False Show", State())
            F.buttonHide.PerformClick()
            Assert.Equal("192 192 True True Hide", State())
            F.HidePL()
            ' Starting a resize while the list is hidden shows it again.
            UI.Invoke(F, "Form1_ResizeBegin", F, EventArgs.Empty)
            Assert.Equal("192 192 True True Hide", State())
        End Sub)
    End Sub

    ''' <summary>Closed while minimized, the window saves the bounds its last move or resize left.</summary>
    <Fact>
    Public Sub J27_MovingAndResizingAreSavedWithThePlaylistOnClosing()
        UI.Run(Sub()
            ' R, from 0 to 49, makes the saved Left and Width differ between runs, so a value left
            ' in the registry by an earlier run can't make the test pass.
            Dim W = Wavs(UI.TestFolder("j27"), "a", "b"), DefaultPL = IO.Path.Combine(Application.StartupPath, "DefaultPL.lst"), R = New Random().Next(50)
            Try
                For Each Move In {True, False}
                    ' Close disposed the previous round's window, so each round gets a new one.
                    Dim F = Jamp()
                    Fill(F, W)
                    F.ShowPL()
                    ' The first round only moves the window and the second only resizes it; each
                    ' change must be saved when the window is closed while minimized.
                    If Move Then F.Location = New Point(60 + R, 50) Else F.Size = New Size(300 + R, 400)
                    Minimize(F)
                    F.Close()
                    Assert.Equal(CStr(If(Move, 60, 300) + R), Reg("JaMP", If(Move, "Left", "Width")))
                Next
                ' Top comes from the first round's move and Height from the second round's resize.
                ' ShowPL is what makes PlaylistHidden False.
                Assert.Equal({"50", "400", "False"}, {"Top", "Height", "PlaylistHidden"}.Select(Function(N) Reg("JaMP", N)).ToArray)
                Assert.Equal(W, IO.File.ReadAllLines(DefaultPL))
            Finally
                IO.File.Delete(DefaultPL)
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub J28_MinimizingShowsTheTrayIconAndItsDoubleClickRestores()
        UI.Run(Sub()
            Dim F = Jamp()
            Minimize(F)
            Try
                ' Minimizing must show the tray icon.
                Assert.True(UI.WaitFor(Function() F.NotificationIcon.Visible))
                UI.Invoke(F, "NotificationIcon_MouseDoubleClick", F.NotificationIcon, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                ' The state the window asks the (absent) window manager for.
                Assert.Equal(FormWindowState.Normal, GetType(Form).GetField("window_state", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(F))
            Finally
                ' Clearing the mark in Finally keeps later tests from finding the window
                ' minimized, even when an assertion here fails.
                Hidden(F, False)
            End Try
            ' Once the mark is cleared, Mono reads the window as Normal and the tray icon must
            ' hide again.
            Assert.True(UI.WaitFor(Function() F.WindowState = FormWindowState.Normal AndAlso Not F.NotificationIcon.Visible))
        End Sub)
    End Sub

    <Fact>
    Public Sub AddFiles_RestrictFileTypesKeepsOnlyTheListedTypes()
        UI.Run(Sub()
            Dim F = Jamp(), D = UI.TestFolder("restrict")
            ' Empty files are enough, since only the names decide what AddItems keeps.
            For Each Name In {"a.wav", "b.WAV", "c.mp3", "d.txt", "e"}
                IO.File.WriteAllText(D & "\" & Name, "")
            Next
            For Each Restricted In {True, False}
                Fill(F)
                Restrict(".WAV;;mp3", Restricted)
                ' Call is needed because a VB statement can't begin with New.
                Call New AddFiles().AddItems(D, F.Playlist)
                ' AddingFiles is back at 0 once adding ends. Requiring an entry as well keeps the
                ' wait from ending before adding has begun.
                Assert.True(UI.WaitFor(Function() AddFiles.AddingFiles = 0 AndAlso F.Playlist.Items.Count > 0))
                ' Only the file names are compared. "e", which has no extension, passes only when
                ' unrestricted.
                Assert.Equal(If(Restricted, "a.wav b.WAV c.mp3", "a.wav b.WAV c.mp3 d.txt e"), String.Join(" ", Paths(F).Select(Function(P) Split(P, "\").Last)))
            Next
        End Sub)
    End Sub
End Class

Public Class AssociationTests
    <Fact>
    Public Sub A1_AssociationsLoadSelectOkChangeIconAndCancel()
        UI.Run(Sub()
            ' FormAssociations is a default instance too, shown below with the main window as its
            ' owner.
            Dim Main = JaMPTests.Jamp(), Form = My.MyProject.Forms.FormAssociations
            Dim Types = {".mp3", ".wma", ".ogg", ".rm", "JaMP.Sound.File\DefaultIcon"}
            Dim Stored As Func(Of String()) = Function() Types.Select(Function(T) JaMPTests.Reg("Classes\" & T, "")).ToArray
            For Each T In Types
                ' .mp3 is given to JaMP.Sound.File, the other types to Other.File, and the icon
                ' key gets an empty default value.
                Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Classes\" & T, "", If(T = ".mp3", "JaMP.Sound.File", If(T.StartsWith("."), "Other.File", "")))
            Next
            Dim Boxes = {Form.CheckBox1, Form.CheckBox2, Form.CheckBox3, Form.CheckBox4}
            Dim Ticks As Func(Of String) = Function() String.Concat(Boxes.Select(Function(Box) If(Box.Checked, "1", "0")))
            ' Showing the form must print SHChangeNotify with 0x8000000, the shell's
            ' association-changed event.
            Assert.Contains("SHChangeNotify: event 0x8000000", JaMPTests.Printed(Sub() Form.Show(Main), "SHChangeNotify"))
            ' Only .mp3 points to JaMP.Sound.File, so only the first box is ticked.
            Assert.Equal("1000", Ticks())
            ' Loading also registers the add verb: the quoted executable, then the quoted file
            ' argument, then "|Add", the form that J1's second start handles.
            Assert.Equal("""" & Application.ExecutablePath & """ ""%1"" |Add", JaMPTests.Reg("Classes\JaMP.Sound.File\shell\add\command", ""))
            Form.buttonSelectAll.PerformClick()
            Assert.Equal("1111", Ticks())
            Form.buttonDeSelect.PerformClick()
            Assert.Equal("0000", Ticks())
            ' Change Icon prints the picker with shell32.dll,116, the icon that OK later stores as
            ' DefaultIcon.
            Assert.Contains("PickIconDlg: shell32.dll,116", JaMPTests.Printed(AddressOf Form.buttonChangeIcon.PerformClick, "PickIconDlg"))
            Form.CheckBox2.Checked = True
            ' OK, with only the .wma box ticked, writes the ticks and closes the form, disposing
            ' it.
            Assert.Contains("SHChangeNotify: event 0x8000000", JaMPTests.Printed(AddressOf Form.buttonOK.PerformClick, "SHChangeNotify"))
            Assert.True(Form.IsDisposed)
            ' Other.File's types stay its own.
            Assert.Equal({"", "JaMP.Sound.File", "Other.File", "Other.File", "shell32.dll,116"}, Stored())
            ' Because the earlier form was disposed, the default instance gives a new one.
            Form = My.MyProject.Forms.FormAssociations
            Form.Show(Main)
            Form.CheckBox1.Checked = True
            Form.buttonCancel.PerformClick()
            ' Cancel discards the ticked .mp3 box, so nothing in the registry changes.
            Assert.Equal({"", "JaMP.Sound.File", "Other.File", "Other.File", "shell32.dll,116"}, Stored())
        End Sub)
    End Sub
End Class
