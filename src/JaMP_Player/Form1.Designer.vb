Namespace JaMP_Player
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.buttonHide = New System.Windows.Forms.Button
        Me.buttonSwitch = New System.Windows.Forms.Button
        Me.buttonNext = New System.Windows.Forms.Button
        Me.Progress = New System.Windows.Forms.ProgressBar
        Me.AboutJaMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.radioRepeat = New System.Windows.Forms.RadioButton
        Me.radioShufle = New System.Windows.Forms.RadioButton
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.radioLoop = New System.Windows.Forms.RadioButton
        Me.Volume = New System.Windows.Forms.TrackBar
        Me.buttonPrev = New System.Windows.Forms.Button
        Me.buttonPause = New System.Windows.Forms.Button
        Me.buttonFindNext = New System.Windows.Forms.Button
        Me.buttonFind = New System.Windows.Forms.Button
        Me.buttonClear = New System.Windows.Forms.Button
        Me.buttonAdd = New System.Windows.Forms.Button
        Me.AlwayOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileAssociationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Statusbar = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Playlist = New System.Windows.Forms.ListBox
        Me.menuMain = New System.Windows.Forms.MenuStrip
        Me.PlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveDuplicatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DuplicatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NonExistentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenPlaylistFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSwitch = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.menuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.URLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.menuPlaylist = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveSelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenSourceFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFilePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CopySelectedItemsToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteSelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.buttonSort = New System.Windows.Forms.Button
        Me.TestiTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotificationIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotificationMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TextBoxSearch = New System.Windows.Forms.TextBox
        Me.GotoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_eq60 = New System.Windows.Forms.Label
        Me.Label_eq170 = New System.Windows.Forms.Label
        Me.VScrollBar_9 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_8 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_7 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_6 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_5 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_0 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_1 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_2 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_3 = New System.Windows.Forms.VScrollBar
        Me.VScrollBar_4 = New System.Windows.Forms.VScrollBar
        Me.Label_eq310 = New System.Windows.Forms.Label
        Me.Label_eq600 = New System.Windows.Forms.Label
        Me.Label_eq1000 = New System.Windows.Forms.Label
        Me.Label_eq3000 = New System.Windows.Forms.Label
        Me.Label_eq6000 = New System.Windows.Forms.Label
        Me.Label_eq12000 = New System.Windows.Forms.Label
        Me.Label_eq14000 = New System.Windows.Forms.Label
        Me.Label_eq16000 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupEQ = New System.Windows.Forms.GroupBox
        Me.chkEnableEQ = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.comboSpeakers = New System.Windows.Forms.ComboBox
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.buttonSwitchEQ = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.buttonHideEQ = New System.Windows.Forms.Button
        Me.GroupMC = New System.Windows.Forms.GroupBox
        Me.GroupPL = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.menuEQ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditPresetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.menuMain.SuspendLayout()
        Me.menuAdd.SuspendLayout()
        Me.menuPlaylist.SuspendLayout()
        Me.GroupEQ.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupMC.SuspendLayout()
        Me.GroupPL.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.menuEQ.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Playlist:"
        '
        'buttonHide
        '
        Me.buttonHide.Location = New System.Drawing.Point(105, 56)
        Me.buttonHide.Name = "buttonHide"
        Me.buttonHide.Size = New System.Drawing.Size(47, 22)
        Me.buttonHide.TabIndex = 111
        Me.buttonHide.Text = "Hide"
        '
        'buttonSwitch
        '
        Me.buttonSwitch.Location = New System.Drawing.Point(57, 56)
        Me.buttonSwitch.Name = "buttonSwitch"
        Me.buttonSwitch.Size = New System.Drawing.Size(47, 22)
        Me.buttonSwitch.TabIndex = 110
        Me.buttonSwitch.Text = "Switch"
        '
        'buttonNext
        '
        Me.buttonNext.Location = New System.Drawing.Point(105, 16)
        Me.buttonNext.Name = "buttonNext"
        Me.buttonNext.Size = New System.Drawing.Size(47, 22)
        Me.buttonNext.TabIndex = 103
        Me.buttonNext.Text = "Next"
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(10, 40)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(141, 14)
        Me.Progress.TabIndex = 68
        '
        'AboutJaMPToolStripMenuItem
        '
        Me.AboutJaMPToolStripMenuItem.Image = CType(resources.GetObject("AboutJaMPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutJaMPToolStripMenuItem.Name = "AboutJaMPToolStripMenuItem"
        Me.AboutJaMPToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.AboutJaMPToolStripMenuItem.Text = "&About JaMP"
        '
        'radioRepeat
        '
        Me.radioRepeat.AutoSize = True
        Me.radioRepeat.Location = New System.Drawing.Point(193, 74)
        Me.radioRepeat.Name = "radioRepeat"
        Me.radioRepeat.Size = New System.Drawing.Size(60, 17)
        Me.radioRepeat.TabIndex = 133
        Me.radioRepeat.Text = "Repeat"
        '
        'radioShufle
        '
        Me.radioShufle.AutoSize = True
        Me.radioShufle.Location = New System.Drawing.Point(193, 48)
        Me.radioShufle.Name = "radioShufle"
        Me.radioShufle.Size = New System.Drawing.Size(58, 17)
        Me.radioShufle.TabIndex = 132
        Me.radioShufle.Text = "Shuffle"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutJaMPToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'radioLoop
        '
        Me.radioLoop.AutoSize = True
        Me.radioLoop.Checked = True
        Me.radioLoop.Location = New System.Drawing.Point(193, 22)
        Me.radioLoop.Name = "radioLoop"
        Me.radioLoop.Size = New System.Drawing.Size(49, 17)
        Me.radioLoop.TabIndex = 131
        Me.radioLoop.TabStop = True
        Me.radioLoop.Text = "Loop"
        '
        'Volume
        '
        Me.Volume.LargeChange = 10
        Me.Volume.Location = New System.Drawing.Point(150, 9)
        Me.Volume.Maximum = 100
        Me.Volume.Name = "Volume"
        Me.Volume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Volume.Size = New System.Drawing.Size(45, 97)
        Me.Volume.TabIndex = 130
        Me.Volume.TickFrequency = 17
        Me.Volume.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Volume.Value = 50
        '
        'buttonPrev
        '
        Me.buttonPrev.Location = New System.Drawing.Point(57, 16)
        Me.buttonPrev.Name = "buttonPrev"
        Me.buttonPrev.Size = New System.Drawing.Size(47, 22)
        Me.buttonPrev.TabIndex = 102
        Me.buttonPrev.Text = "Prev"
        '
        'buttonPause
        '
        Me.buttonPause.Location = New System.Drawing.Point(9, 16)
        Me.buttonPause.Name = "buttonPause"
        Me.buttonPause.Size = New System.Drawing.Size(47, 22)
        Me.buttonPause.TabIndex = 101
        Me.buttonPause.Text = "Pause"
        '
        'buttonFindNext
        '
        Me.buttonFindNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFindNext.Location = New System.Drawing.Point(203, 91)
        Me.buttonFindNext.Name = "buttonFindNext"
        Me.buttonFindNext.Size = New System.Drawing.Size(47, 22)
        Me.buttonFindNext.TabIndex = 307
        Me.buttonFindNext.Text = "Next"
        '
        'buttonFind
        '
        Me.buttonFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFind.Location = New System.Drawing.Point(155, 91)
        Me.buttonFind.Name = "buttonFind"
        Me.buttonFind.Size = New System.Drawing.Size(47, 22)
        Me.buttonFind.TabIndex = 306
        Me.buttonFind.Text = "First"
        '
        'buttonClear
        '
        Me.buttonClear.Location = New System.Drawing.Point(54, 15)
        Me.buttonClear.Name = "buttonClear"
        Me.buttonClear.Size = New System.Drawing.Size(47, 22)
        Me.buttonClear.TabIndex = 302
        Me.buttonClear.Text = "Clear"
        '
        'buttonAdd
        '
        Me.buttonAdd.Location = New System.Drawing.Point(6, 15)
        Me.buttonAdd.Name = "buttonAdd"
        Me.buttonAdd.Size = New System.Drawing.Size(47, 22)
        Me.buttonAdd.TabIndex = 301
        Me.buttonAdd.Text = "Add"
        '
        'AlwayOnTopToolStripMenuItem
        '
        Me.AlwayOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwayOnTopToolStripMenuItem.Name = "AlwayOnTopToolStripMenuItem"
        Me.AlwayOnTopToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.AlwayOnTopToolStripMenuItem.Text = "Alway On &Top"
        '
        'FileAssociationsToolStripMenuItem
        '
        Me.FileAssociationsToolStripMenuItem.Image = CType(resources.GetObject("FileAssociationsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileAssociationsToolStripMenuItem.Name = "FileAssociationsToolStripMenuItem"
        Me.FileAssociationsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.FileAssociationsToolStripMenuItem.Text = "File &Associations"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(158, 6)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.FileAssociationsToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'Statusbar
        '
        Me.Statusbar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Statusbar.Name = "Statusbar"
        Me.Statusbar.Size = New System.Drawing.Size(170, 17)
        Me.Statusbar.Text = "File: 122 / 210  -=-  00:40 / 04:15"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Statusbar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 471)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(262, 22)
        Me.StatusStrip1.TabIndex = 62
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Playlist
        '
        Me.Playlist.AllowDrop = True
        Me.Playlist.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Playlist.Location = New System.Drawing.Point(6, 41)
        Me.Playlist.Name = "Playlist"
        Me.Playlist.ScrollAlwaysVisible = True
        Me.Playlist.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Playlist.Size = New System.Drawing.Size(244, 43)
        Me.Playlist.TabIndex = 304
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.PlaylistToolStripMenuItem, Me.ViewToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(262, 24)
        Me.menuMain.TabIndex = 10
        Me.menuMain.Text = "MenuStrip1"
        '
        'PlaylistToolStripMenuItem
        '
        Me.PlaylistToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.AddToolStripMenuItem, Me.SaveasToolStripMenuItem, Me.ToolStripSeparator2, Me.RemoveDuplicatesToolStripMenuItem, Me.ToolStripMenuItem2, Me.OpenPlaylistFolderToolStripMenuItem})
        Me.PlaylistToolStripMenuItem.Name = "PlaylistToolStripMenuItem"
        Me.PlaylistToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.PlaylistToolStripMenuItem.Text = "&Playlist"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = CType(resources.GetObject("AddToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'SaveasToolStripMenuItem
        '
        Me.SaveasToolStripMenuItem.Image = CType(resources.GetObject("SaveasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveasToolStripMenuItem.Name = "SaveasToolStripMenuItem"
        Me.SaveasToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveasToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SaveasToolStripMenuItem.Text = "&Save As..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(176, 6)
        '
        'RemoveDuplicatesToolStripMenuItem
        '
        Me.RemoveDuplicatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DuplicatesToolStripMenuItem, Me.NonExistentToolStripMenuItem})
        Me.RemoveDuplicatesToolStripMenuItem.Image = CType(resources.GetObject("RemoveDuplicatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveDuplicatesToolStripMenuItem.Name = "RemoveDuplicatesToolStripMenuItem"
        Me.RemoveDuplicatesToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RemoveDuplicatesToolStripMenuItem.Text = "&Remove"
        '
        'DuplicatesToolStripMenuItem
        '
        Me.DuplicatesToolStripMenuItem.Image = CType(resources.GetObject("DuplicatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DuplicatesToolStripMenuItem.Name = "DuplicatesToolStripMenuItem"
        Me.DuplicatesToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.DuplicatesToolStripMenuItem.Text = "&Duplicates"
        '
        'NonExistentToolStripMenuItem
        '
        Me.NonExistentToolStripMenuItem.Image = CType(resources.GetObject("NonExistentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NonExistentToolStripMenuItem.Name = "NonExistentToolStripMenuItem"
        Me.NonExistentToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.NonExistentToolStripMenuItem.Text = "Non &Existent"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(176, 6)
        '
        'OpenPlaylistFolderToolStripMenuItem
        '
        Me.OpenPlaylistFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenPlaylistFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenPlaylistFolderToolStripMenuItem.Name = "OpenPlaylistFolderToolStripMenuItem"
        Me.OpenPlaylistFolderToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.OpenPlaylistFolderToolStripMenuItem.Text = "Open Playlist &Folder"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwayOnTopToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'menuSwitch
        '
        Me.menuSwitch.Name = "menuSwitch"
        Me.menuSwitch.Size = New System.Drawing.Size(61, 4)
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'menuAdd
        '
        Me.menuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFilesToolStripMenuItem, Me.AddDirectoryToolStripMenuItem, Me.URLToolStripMenuItem})
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(133, 70)
        '
        'AddFilesToolStripMenuItem
        '
        Me.AddFilesToolStripMenuItem.Image = CType(resources.GetObject("AddFilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddFilesToolStripMenuItem.Name = "AddFilesToolStripMenuItem"
        Me.AddFilesToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.AddFilesToolStripMenuItem.Text = "Add Files"
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Image = CType(resources.GetObject("AddDirectoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Folder"
        '
        'URLToolStripMenuItem
        '
        Me.URLToolStripMenuItem.Name = "URLToolStripMenuItem"
        Me.URLToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.URLToolStripMenuItem.Text = "Add URL"
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'menuPlaylist
        '
        Me.menuPlaylist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSelectedItemsToolStripMenuItem, Me.OpenSourceFolderToolStripMenuItem, Me.ShowFilePropertiesToolStripMenuItem, Me.ToolStripSeparator4, Me.SelectAllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.ToolStripSeparator5, Me.CopySelectedItemsToToolStripMenuItem, Me.DeleteSelectedItemsToolStripMenuItem})
        Me.menuPlaylist.Name = "menuPlaylist"
        Me.menuPlaylist.Size = New System.Drawing.Size(258, 170)
        '
        'RemoveSelectedItemsToolStripMenuItem
        '
        Me.RemoveSelectedItemsToolStripMenuItem.Image = CType(resources.GetObject("RemoveSelectedItemsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveSelectedItemsToolStripMenuItem.Name = "RemoveSelectedItemsToolStripMenuItem"
        Me.RemoveSelectedItemsToolStripMenuItem.ShortcutKeyDisplayString = "Del"
        Me.RemoveSelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.RemoveSelectedItemsToolStripMenuItem.Text = "Remove Selected Item(s)"
        '
        'OpenSourceFolderToolStripMenuItem
        '
        Me.OpenSourceFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenSourceFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenSourceFolderToolStripMenuItem.Name = "OpenSourceFolderToolStripMenuItem"
        Me.OpenSourceFolderToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.OpenSourceFolderToolStripMenuItem.Text = "Open Source Folder"
        '
        'ShowFilePropertiesToolStripMenuItem
        '
        Me.ShowFilePropertiesToolStripMenuItem.Image = CType(resources.GetObject("ShowFilePropertiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowFilePropertiesToolStripMenuItem.Name = "ShowFilePropertiesToolStripMenuItem"
        Me.ShowFilePropertiesToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ShowFilePropertiesToolStripMenuItem.Text = "Show File Properties"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(254, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Image = CType(resources.GetObject("InvertSelectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(254, 6)
        '
        'CopySelectedItemsToToolStripMenuItem
        '
        Me.CopySelectedItemsToToolStripMenuItem.Image = CType(resources.GetObject("CopySelectedItemsToToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopySelectedItemsToToolStripMenuItem.Name = "CopySelectedItemsToToolStripMenuItem"
        Me.CopySelectedItemsToToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopySelectedItemsToToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CopySelectedItemsToToolStripMenuItem.Text = "Copy Selected Item(s) To..."
        '
        'DeleteSelectedItemsToolStripMenuItem
        '
        Me.DeleteSelectedItemsToolStripMenuItem.Image = CType(resources.GetObject("DeleteSelectedItemsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteSelectedItemsToolStripMenuItem.Name = "DeleteSelectedItemsToolStripMenuItem"
        Me.DeleteSelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.DeleteSelectedItemsToolStripMenuItem.Text = "Delete Selected Item(s)"
        '
        'buttonSort
        '
        Me.buttonSort.Location = New System.Drawing.Point(102, 15)
        Me.buttonSort.Name = "buttonSort"
        Me.buttonSort.Size = New System.Drawing.Size(47, 22)
        Me.buttonSort.TabIndex = 303
        Me.buttonSort.Text = "Sort"
        '
        'TestiTimer
        '
        Me.TestiTimer.Interval = 2000
        '
        'NotificationIcon
        '
        Me.NotificationIcon.Icon = CType(resources.GetObject("NotificationIcon.Icon"), System.Drawing.Icon)
        Me.NotificationIcon.Text = "JaMP Player"
        '
        'NotificationMenu
        '
        Me.NotificationMenu.Name = "NotificationMenu"
        Me.NotificationMenu.Size = New System.Drawing.Size(61, 4)
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSearch.Location = New System.Drawing.Point(35, 93)
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(114, 20)
        Me.TextBoxSearch.TabIndex = 305
        '
        'GotoTimer
        '
        Me.GotoTimer.Interval = 1000
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Find:"
        '
        'Label_eq60
        '
        Me.Label_eq60.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq60.Location = New System.Drawing.Point(31, 15)
        Me.Label_eq60.Name = "Label_eq60"
        Me.Label_eq60.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq60.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq60.TabIndex = 96
        Me.Label_eq60.Text = "0"
        Me.Label_eq60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq170
        '
        Me.Label_eq170.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq170.Location = New System.Drawing.Point(53, 15)
        Me.Label_eq170.Name = "Label_eq170"
        Me.Label_eq170.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq170.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq170.TabIndex = 97
        Me.Label_eq170.Text = "0"
        Me.Label_eq170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VScrollBar_9
        '
        Me.VScrollBar_9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_9.Location = New System.Drawing.Point(231, 31)
        Me.VScrollBar_9.Maximum = 109
        Me.VScrollBar_9.Minimum = -100
        Me.VScrollBar_9.Name = "VScrollBar_9"
        Me.VScrollBar_9.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_9.TabIndex = 210
        Me.VScrollBar_9.TabStop = True
        Me.VScrollBar_9.Tag = "9"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_9, "~16 kHz: Theoretically, us humans can hear just" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "above 20K, so this is true high e" & _
                "nd. If you" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "crank this up, your mixes will get ‘sizzly'." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is the top" & _
                " of high end on the equalizer.")
        '
        'VScrollBar_8
        '
        Me.VScrollBar_8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_8.Location = New System.Drawing.Point(209, 31)
        Me.VScrollBar_8.Maximum = 109
        Me.VScrollBar_8.Minimum = -100
        Me.VScrollBar_8.Name = "VScrollBar_8"
        Me.VScrollBar_8.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_8.TabIndex = 209
        Me.VScrollBar_8.TabStop = True
        Me.VScrollBar_8.Tag = "8"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_8, "~8 kHz: This is getting into the high end, where" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the majority of cymbals and hi-h" & _
                "ats are, as" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "well as upper range of synths, pianos and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "guitars. Many vocals have a l" & _
                "ot of information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in this range.")
        '
        'VScrollBar_7
        '
        Me.VScrollBar_7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_7.Location = New System.Drawing.Point(187, 31)
        Me.VScrollBar_7.Maximum = 109
        Me.VScrollBar_7.Minimum = -100
        Me.VScrollBar_7.Name = "VScrollBar_7"
        Me.VScrollBar_7.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_7.TabIndex = 208
        Me.VScrollBar_7.TabStop = True
        Me.VScrollBar_7.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_7, "~4 kHz: This is the upper mid range that many" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "electric guitars sit in, as well" & _
                " as a large" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "portion of many instruments.")
        '
        'VScrollBar_6
        '
        Me.VScrollBar_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_6.Location = New System.Drawing.Point(165, 31)
        Me.VScrollBar_6.Maximum = 109
        Me.VScrollBar_6.Minimum = -100
        Me.VScrollBar_6.Name = "VScrollBar_6"
        Me.VScrollBar_6.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_6.TabIndex = 207
        Me.VScrollBar_6.TabStop = True
        Me.VScrollBar_6.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_6, "~2 kHz: This frequency can boost or cut the ""nasal""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sound of your music, in the r" & _
                "ange your voice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "makes when you hold your nose and talk.")
        '
        'VScrollBar_5
        '
        Me.VScrollBar_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_5.Location = New System.Drawing.Point(143, 31)
        Me.VScrollBar_5.Maximum = 109
        Me.VScrollBar_5.Minimum = -100
        Me.VScrollBar_5.Name = "VScrollBar_5"
        Me.VScrollBar_5.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_5.TabIndex = 206
        Me.VScrollBar_5.TabStop = True
        Me.VScrollBar_5.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_5, "~1 kHz: This is now low midrange of most" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "instruments such as guitars, pian" & _
                "os, snare" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "drums, etc.")
        '
        'VScrollBar_0
        '
        Me.VScrollBar_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_0.Location = New System.Drawing.Point(33, 31)
        Me.VScrollBar_0.Maximum = 109
        Me.VScrollBar_0.Minimum = -100
        Me.VScrollBar_0.Name = "VScrollBar_0"
        Me.VScrollBar_0.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_0.TabIndex = 201
        Me.VScrollBar_0.TabStop = True
        Me.VScrollBar_0.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_0, "31.5 Hz: This sits in the lowest bass frequencies," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "where sub information resides" & _
                " in mixes – such" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as kick drums and bass instruments. A subwoofer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is nee" & _
                "ded to reproduce this frequency.")
        '
        'VScrollBar_1
        '
        Me.VScrollBar_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_1.Location = New System.Drawing.Point(55, 31)
        Me.VScrollBar_1.Maximum = 109
        Me.VScrollBar_1.Minimum = -100
        Me.VScrollBar_1.Name = "VScrollBar_1"
        Me.VScrollBar_1.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_1.TabIndex = 202
        Me.VScrollBar_1.TabStop = True
        Me.VScrollBar_1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_1, "63 Hz: This second bass frequency starts to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "become audible on decent speakers. " & _
                "Mostly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bass drums and bass instruments reside in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this region.")
        '
        'VScrollBar_2
        '
        Me.VScrollBar_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_2.Location = New System.Drawing.Point(77, 31)
        Me.VScrollBar_2.Maximum = 109
        Me.VScrollBar_2.Minimum = -100
        Me.VScrollBar_2.Name = "VScrollBar_2"
        Me.VScrollBar_2.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_2.TabIndex = 203
        Me.VScrollBar_2.TabStop = True
        Me.VScrollBar_2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_2, resources.GetString("VScrollBar_2.ToolTip"))
        '
        'VScrollBar_3
        '
        Me.VScrollBar_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_3.Location = New System.Drawing.Point(99, 31)
        Me.VScrollBar_3.Maximum = 109
        Me.VScrollBar_3.Minimum = -100
        Me.VScrollBar_3.Name = "VScrollBar_3"
        Me.VScrollBar_3.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_3.TabIndex = 204
        Me.VScrollBar_3.TabStop = True
        Me.VScrollBar_3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_3, "252 Hz:  This is still considered low-end, but" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "more of the ""woofy"" sound of b" & _
                "ass and drum" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sounds. Guitars and pianos will have a large" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "amount of low end" & _
                " in this frequency range.")
        '
        'VScrollBar_4
        '
        Me.VScrollBar_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar_4.Location = New System.Drawing.Point(121, 31)
        Me.VScrollBar_4.Maximum = 109
        Me.VScrollBar_4.Minimum = -100
        Me.VScrollBar_4.Name = "VScrollBar_4"
        Me.VScrollBar_4.Size = New System.Drawing.Size(17, 119)
        Me.VScrollBar_4.TabIndex = 205
        Me.VScrollBar_4.TabStop = True
        Me.VScrollBar_4.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.VScrollBar_4, "504 Hz: Now were approaching midrange" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "frequencies, but still some of the l" & _
                "ow end of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vocals and the mids of bass instruments sit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "here in a mix.")
        '
        'Label_eq310
        '
        Me.Label_eq310.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq310.Location = New System.Drawing.Point(75, 15)
        Me.Label_eq310.Name = "Label_eq310"
        Me.Label_eq310.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq310.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq310.TabIndex = 108
        Me.Label_eq310.Text = "0"
        Me.Label_eq310.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq600
        '
        Me.Label_eq600.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq600.Location = New System.Drawing.Point(97, 15)
        Me.Label_eq600.Name = "Label_eq600"
        Me.Label_eq600.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq600.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq600.TabIndex = 109
        Me.Label_eq600.Text = "0"
        Me.Label_eq600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq1000
        '
        Me.Label_eq1000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq1000.Location = New System.Drawing.Point(118, 15)
        Me.Label_eq1000.Name = "Label_eq1000"
        Me.Label_eq1000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq1000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq1000.TabIndex = 110
        Me.Label_eq1000.Text = "0"
        Me.Label_eq1000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq3000
        '
        Me.Label_eq3000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq3000.Location = New System.Drawing.Point(140, 15)
        Me.Label_eq3000.Name = "Label_eq3000"
        Me.Label_eq3000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq3000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq3000.TabIndex = 111
        Me.Label_eq3000.Text = "0"
        Me.Label_eq3000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq6000
        '
        Me.Label_eq6000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq6000.Location = New System.Drawing.Point(162, 15)
        Me.Label_eq6000.Name = "Label_eq6000"
        Me.Label_eq6000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq6000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq6000.TabIndex = 112
        Me.Label_eq6000.Text = "0"
        Me.Label_eq6000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq12000
        '
        Me.Label_eq12000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq12000.Location = New System.Drawing.Point(184, 15)
        Me.Label_eq12000.Name = "Label_eq12000"
        Me.Label_eq12000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq12000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq12000.TabIndex = 113
        Me.Label_eq12000.Text = "0"
        Me.Label_eq12000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq14000
        '
        Me.Label_eq14000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq14000.Location = New System.Drawing.Point(207, 15)
        Me.Label_eq14000.Name = "Label_eq14000"
        Me.Label_eq14000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq14000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq14000.TabIndex = 114
        Me.Label_eq14000.Text = "0"
        Me.Label_eq14000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_eq16000
        '
        Me.Label_eq16000.BackColor = System.Drawing.Color.Transparent
        Me.Label_eq16000.Location = New System.Drawing.Point(228, 15)
        Me.Label_eq16000.Name = "Label_eq16000"
        Me.Label_eq16000.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label_eq16000.Size = New System.Drawing.Size(25, 13)
        Me.Label_eq16000.TabIndex = 115
        Me.Label_eq16000.Text = "0"
        Me.Label_eq16000.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(229, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "16k"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(209, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 13)
        Me.Label14.TabIndex = 124
        Me.Label14.Text = "8k"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(188, 153)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "4k"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(166, 153)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 13)
        Me.Label16.TabIndex = 122
        Me.Label16.Text = "2k"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(144, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "1k"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(119, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 120
        Me.Label18.Text = "500"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(97, 153)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 119
        Me.Label19.Text = "250"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(74, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 13)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "130"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(55, 153)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 13)
        Me.Label21.TabIndex = 117
        Me.Label21.Text = "60"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(32, 153)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 116
        Me.Label22.Text = "30"
        '
        'GroupEQ
        '
        Me.GroupEQ.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupEQ.Controls.Add(Me.Label5)
        Me.GroupEQ.Controls.Add(Me.Label14)
        Me.GroupEQ.Controls.Add(Me.Label13)
        Me.GroupEQ.Controls.Add(Me.chkEnableEQ)
        Me.GroupEQ.Controls.Add(Me.Label4)
        Me.GroupEQ.Controls.Add(Me.comboSpeakers)
        Me.GroupEQ.Controls.Add(Me.Label15)
        Me.GroupEQ.Controls.Add(Me.Label16)
        Me.GroupEQ.Controls.Add(Me.Label17)
        Me.GroupEQ.Controls.Add(Me.Label18)
        Me.GroupEQ.Controls.Add(Me.Label19)
        Me.GroupEQ.Controls.Add(Me.Label20)
        Me.GroupEQ.Controls.Add(Me.Label21)
        Me.GroupEQ.Controls.Add(Me.Label22)
        Me.GroupEQ.Controls.Add(Me.Label_eq16000)
        Me.GroupEQ.Controls.Add(Me.Label_eq14000)
        Me.GroupEQ.Controls.Add(Me.Label_eq12000)
        Me.GroupEQ.Controls.Add(Me.Label_eq6000)
        Me.GroupEQ.Controls.Add(Me.Label_eq3000)
        Me.GroupEQ.Controls.Add(Me.Label_eq1000)
        Me.GroupEQ.Controls.Add(Me.Label_eq600)
        Me.GroupEQ.Controls.Add(Me.Label_eq310)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_0)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_1)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_2)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_3)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_4)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_5)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_6)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_7)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_8)
        Me.GroupEQ.Controls.Add(Me.VScrollBar_9)
        Me.GroupEQ.Controls.Add(Me.Label_eq170)
        Me.GroupEQ.Controls.Add(Me.Label_eq60)
        Me.GroupEQ.Controls.Add(Me.TrackBar1)
        Me.GroupEQ.Location = New System.Drawing.Point(3, 117)
        Me.GroupEQ.Name = "GroupEQ"
        Me.GroupEQ.Size = New System.Drawing.Size(256, 201)
        Me.GroupEQ.TabIndex = 200
        Me.GroupEQ.TabStop = False
        Me.GroupEQ.Text = "Equalizer"
        Me.GroupEQ.Visible = False
        '
        'chkEnableEQ
        '
        Me.chkEnableEQ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEnableEQ.AutoSize = True
        Me.chkEnableEQ.Location = New System.Drawing.Point(9, 174)
        Me.chkEnableEQ.Name = "chkEnableEQ"
        Me.chkEnableEQ.Size = New System.Drawing.Size(77, 17)
        Me.chkEnableEQ.TabIndex = 220
        Me.chkEnableEQ.Text = "Enable EQ"
        Me.chkEnableEQ.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(99, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Speakers:"
        '
        'comboSpeakers
        '
        Me.comboSpeakers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comboSpeakers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSpeakers.Items.AddRange(New Object() {"Small", "Decent", "Subwoofer"})
        Me.comboSpeakers.Location = New System.Drawing.Point(154, 172)
        Me.comboSpeakers.Name = "comboSpeakers"
        Me.comboSpeakers.Size = New System.Drawing.Size(94, 21)
        Me.comboSpeakers.TabIndex = 230
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(4, 25)
        Me.TrackBar1.Maximum = 200
        Me.TrackBar1.Minimum = -200
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(45, 132)
        Me.TrackBar1.TabIndex = 211
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'buttonSwitchEQ
        '
        Me.buttonSwitchEQ.Location = New System.Drawing.Point(57, 79)
        Me.buttonSwitchEQ.Name = "buttonSwitchEQ"
        Me.buttonSwitchEQ.Size = New System.Drawing.Size(47, 22)
        Me.buttonSwitchEQ.TabIndex = 120
        Me.buttonSwitchEQ.Text = "Switch"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Equalizer:"
        '
        'buttonHideEQ
        '
        Me.buttonHideEQ.Location = New System.Drawing.Point(105, 79)
        Me.buttonHideEQ.Name = "buttonHideEQ"
        Me.buttonHideEQ.Size = New System.Drawing.Size(47, 22)
        Me.buttonHideEQ.TabIndex = 121
        Me.buttonHideEQ.Text = "Show"
        '
        'GroupMC
        '
        Me.GroupMC.Controls.Add(Me.buttonPause)
        Me.GroupMC.Controls.Add(Me.buttonHideEQ)
        Me.GroupMC.Controls.Add(Me.buttonPrev)
        Me.GroupMC.Controls.Add(Me.buttonSwitchEQ)
        Me.GroupMC.Controls.Add(Me.buttonNext)
        Me.GroupMC.Controls.Add(Me.buttonSwitch)
        Me.GroupMC.Controls.Add(Me.buttonHide)
        Me.GroupMC.Controls.Add(Me.Label1)
        Me.GroupMC.Controls.Add(Me.Label3)
        Me.GroupMC.Controls.Add(Me.Progress)
        Me.GroupMC.Controls.Add(Me.radioRepeat)
        Me.GroupMC.Controls.Add(Me.radioShufle)
        Me.GroupMC.Controls.Add(Me.radioLoop)
        Me.GroupMC.Controls.Add(Me.Volume)
        Me.GroupMC.Location = New System.Drawing.Point(3, 3)
        Me.GroupMC.Name = "GroupMC"
        Me.GroupMC.Size = New System.Drawing.Size(256, 108)
        Me.GroupMC.TabIndex = 100
        Me.GroupMC.TabStop = False
        Me.GroupMC.Text = "Main Controls"
        '
        'GroupPL
        '
        Me.GroupPL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupPL.Controls.Add(Me.buttonAdd)
        Me.GroupPL.Controls.Add(Me.buttonClear)
        Me.GroupPL.Controls.Add(Me.buttonSort)
        Me.GroupPL.Controls.Add(Me.buttonFind)
        Me.GroupPL.Controls.Add(Me.buttonFindNext)
        Me.GroupPL.Controls.Add(Me.TextBoxSearch)
        Me.GroupPL.Controls.Add(Me.Label2)
        Me.GroupPL.Controls.Add(Me.Playlist)
        Me.GroupPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPL.Location = New System.Drawing.Point(3, 324)
        Me.GroupPL.Name = "GroupPL"
        Me.GroupPL.Size = New System.Drawing.Size(256, 120)
        Me.GroupPL.TabIndex = 300
        Me.GroupPL.TabStop = False
        Me.GroupPL.Text = "Playlist"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupMC, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupPL, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupEQ, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(262, 447)
        Me.TableLayoutPanel1.TabIndex = 132
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        '
        'menuEQ
        '
        Me.menuEQ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditPresetsToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.menuEQ.Name = "menuSwitch"
        Me.menuEQ.Size = New System.Drawing.Size(135, 32)
        '
        'EditPresetsToolStripMenuItem
        '
        Me.EditPresetsToolStripMenuItem.Name = "EditPresetsToolStripMenuItem"
        Me.EditPresetsToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.EditPresetsToolStripMenuItem.Text = "&Edit Presets"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(131, 6)
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(4, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 231
        Me.Label5.Text = "All"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(262, 493)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.menuMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(278, 3000)
        Me.MinimumSize = New System.Drawing.Size(278, 200)
        Me.Name = "Form1"
        Me.Text = "JaMP Player"
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.menuAdd.ResumeLayout(False)
        Me.menuPlaylist.ResumeLayout(False)
        Me.GroupEQ.ResumeLayout(False)
        Me.GroupEQ.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupMC.ResumeLayout(False)
        Me.GroupMC.PerformLayout()
        Me.GroupPL.ResumeLayout(False)
        Me.GroupPL.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.menuEQ.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents buttonHide As System.Windows.Forms.Button
    Friend WithEvents buttonSwitch As System.Windows.Forms.Button
    Friend WithEvents buttonNext As System.Windows.Forms.Button
    Friend WithEvents Progress As System.Windows.Forms.ProgressBar
    Friend WithEvents AboutJaMPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radioRepeat As System.Windows.Forms.RadioButton
    Friend WithEvents radioShufle As System.Windows.Forms.RadioButton
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radioLoop As System.Windows.Forms.RadioButton
    Friend WithEvents Volume As System.Windows.Forms.TrackBar
    Friend WithEvents buttonPrev As System.Windows.Forms.Button
    Friend WithEvents buttonPause As System.Windows.Forms.Button
    Friend WithEvents buttonFindNext As System.Windows.Forms.Button
    Friend WithEvents buttonFind As System.Windows.Forms.Button
    Friend WithEvents buttonClear As System.Windows.Forms.Button
    Friend WithEvents buttonAdd As System.Windows.Forms.Button
    Friend WithEvents AlwayOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileAssociationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Statusbar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Playlist As System.Windows.Forms.ListBox
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents PlaylistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveDuplicatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplicatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonExistentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSwitch As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents menuAdd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents menuPlaylist As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveSelectedItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenSourceFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowFilePropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopySelectedItemsToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonSort As System.Windows.Forms.Button
    Friend WithEvents TestiTimer As System.Windows.Forms.Timer
    Friend WithEvents NotificationIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotificationMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents GotoTimer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents URLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label_eq60 As System.Windows.Forms.Label
    Friend WithEvents Label_eq170 As System.Windows.Forms.Label
    Friend WithEvents VScrollBar_9 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_8 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_7 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_6 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_5 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_0 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_1 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_2 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_3 As System.Windows.Forms.VScrollBar
    Friend WithEvents VScrollBar_4 As System.Windows.Forms.VScrollBar
    Friend WithEvents Label_eq310 As System.Windows.Forms.Label
    Friend WithEvents Label_eq600 As System.Windows.Forms.Label
    Friend WithEvents Label_eq1000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq3000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq6000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq12000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq14000 As System.Windows.Forms.Label
    Friend WithEvents Label_eq16000 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupEQ As System.Windows.Forms.GroupBox
    Friend WithEvents buttonSwitchEQ As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents buttonHideEQ As System.Windows.Forms.Button
    Friend WithEvents GroupMC As System.Windows.Forms.GroupBox
    Friend WithEvents GroupPL As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents menuEQ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenPlaylistFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkEnableEQ As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboSpeakers As System.Windows.Forms.ComboBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents EditPresetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
End Namespace
