Namespace JaMP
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
        Me.components = New System.ComponentModel.Container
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
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSwitch = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.menuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer
        Me.TestiTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotificationIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotificationMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Communicator = New System.Windows.Forms.TextBox
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.menuMain.SuspendLayout()
        Me.menuAdd.SuspendLayout()
        Me.menuPlaylist.SuspendLayout()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Playlist:"
        '
        'buttonHide
        '
        Me.buttonHide.Location = New System.Drawing.Point(93, 66)
        Me.buttonHide.Name = "buttonHide"
        Me.buttonHide.Size = New System.Drawing.Size(47, 22)
        Me.buttonHide.TabIndex = 77
        Me.buttonHide.Text = "Hide"
        '
        'buttonSwitch
        '
        Me.buttonSwitch.Location = New System.Drawing.Point(45, 66)
        Me.buttonSwitch.Name = "buttonSwitch"
        Me.buttonSwitch.Size = New System.Drawing.Size(47, 22)
        Me.buttonSwitch.TabIndex = 76
        Me.buttonSwitch.Text = "Switch"
        '
        'buttonNext
        '
        Me.buttonNext.Location = New System.Drawing.Point(94, 26)
        Me.buttonNext.Name = "buttonNext"
        Me.buttonNext.Size = New System.Drawing.Size(45, 22)
        Me.buttonNext.TabIndex = 75
        Me.buttonNext.Text = "Next"
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(3, 50)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(134, 14)
        Me.Progress.TabIndex = 68
        '
        'AboutJaMPToolStripMenuItem
        '
        Me.AboutJaMPToolStripMenuItem.Image = CType(resources.GetObject("AboutJaMPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutJaMPToolStripMenuItem.Name = "AboutJaMPToolStripMenuItem"
        Me.AboutJaMPToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.AboutJaMPToolStripMenuItem.Text = "&About JaMP"
        '
        'radioRepeat
        '
        Me.radioRepeat.AutoSize = True
        Me.radioRepeat.Location = New System.Drawing.Point(181, 66)
        Me.radioRepeat.Name = "radioRepeat"
        Me.radioRepeat.Size = New System.Drawing.Size(60, 17)
        Me.radioRepeat.TabIndex = 71
        Me.radioRepeat.Text = "Repeat"
        '
        'radioShufle
        '
        Me.radioShufle.AutoSize = True
        Me.radioShufle.Location = New System.Drawing.Point(181, 48)
        Me.radioShufle.Name = "radioShufle"
        Me.radioShufle.Size = New System.Drawing.Size(58, 17)
        Me.radioShufle.TabIndex = 70
        Me.radioShufle.Text = "Shuffle"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutJaMPToolStripMenuItem})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'radioLoop
        '
        Me.radioLoop.AutoSize = True
        Me.radioLoop.Checked = True
        Me.radioLoop.Location = New System.Drawing.Point(181, 30)
        Me.radioLoop.Name = "radioLoop"
        Me.radioLoop.Size = New System.Drawing.Size(49, 17)
        Me.radioLoop.TabIndex = 69
        Me.radioLoop.TabStop = True
        Me.radioLoop.Text = "Loop"
        '
        'Volume
        '
        Me.Volume.LargeChange = 10
        Me.Volume.Location = New System.Drawing.Point(138, 23)
        Me.Volume.Maximum = 100
        Me.Volume.Name = "Volume"
        Me.Volume.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Volume.Size = New System.Drawing.Size(45, 68)
        Me.Volume.TabIndex = 72
        Me.Volume.TickFrequency = 17
        Me.Volume.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Volume.Value = 50
        '
        'buttonPrev
        '
        Me.buttonPrev.Location = New System.Drawing.Point(48, 26)
        Me.buttonPrev.Name = "buttonPrev"
        Me.buttonPrev.Size = New System.Drawing.Size(45, 22)
        Me.buttonPrev.TabIndex = 74
        Me.buttonPrev.Text = "Prev"
        '
        'buttonPause
        '
        Me.buttonPause.Location = New System.Drawing.Point(2, 26)
        Me.buttonPause.Name = "buttonPause"
        Me.buttonPause.Size = New System.Drawing.Size(45, 22)
        Me.buttonPause.TabIndex = 73
        Me.buttonPause.Text = "Pause"
        '
        'buttonFindNext
        '
        Me.buttonFindNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFindNext.Location = New System.Drawing.Point(192, 224)
        Me.buttonFindNext.Name = "buttonFindNext"
        Me.buttonFindNext.Size = New System.Drawing.Size(44, 22)
        Me.buttonFindNext.TabIndex = 67
        Me.buttonFindNext.Text = "Next"
        '
        'buttonFind
        '
        Me.buttonFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.buttonFind.Location = New System.Drawing.Point(147, 224)
        Me.buttonFind.Name = "buttonFind"
        Me.buttonFind.Size = New System.Drawing.Size(44, 22)
        Me.buttonFind.TabIndex = 66
        Me.buttonFind.Text = "Find"
        '
        'buttonClear
        '
        Me.buttonClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonClear.Location = New System.Drawing.Point(47, 224)
        Me.buttonClear.Name = "buttonClear"
        Me.buttonClear.Size = New System.Drawing.Size(44, 22)
        Me.buttonClear.TabIndex = 65
        Me.buttonClear.Text = "Clear"
        '
        'buttonAdd
        '
        Me.buttonAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonAdd.Location = New System.Drawing.Point(2, 224)
        Me.buttonAdd.Name = "buttonAdd"
        Me.buttonAdd.Size = New System.Drawing.Size(44, 22)
        Me.buttonAdd.TabIndex = 64
        Me.buttonAdd.Text = "Add"
        '
        'AlwayOnTopToolStripMenuItem
        '
        Me.AlwayOnTopToolStripMenuItem.CheckOnClick = True
        Me.AlwayOnTopToolStripMenuItem.Name = "AlwayOnTopToolStripMenuItem"
        Me.AlwayOnTopToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AlwayOnTopToolStripMenuItem.Text = "Alway On &Top"
        '
        'FileAssociationsToolStripMenuItem
        '
        Me.FileAssociationsToolStripMenuItem.Image = CType(resources.GetObject("FileAssociationsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileAssociationsToolStripMenuItem.Name = "FileAssociationsToolStripMenuItem"
        Me.FileAssociationsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.FileAssociationsToolStripMenuItem.Text = "File &Associations"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.FileAssociationsToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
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
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 248)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(238, 22)
        Me.StatusStrip1.TabIndex = 62
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Playlist
        '
        Me.Playlist.AllowDrop = True
        Me.Playlist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Playlist.FormattingEnabled = True
        Me.Playlist.IntegralHeight = False
        Me.Playlist.Location = New System.Drawing.Point(0, 91)
        Me.Playlist.Name = "Playlist"
        Me.Playlist.ScrollAlwaysVisible = True
        Me.Playlist.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.Playlist.Size = New System.Drawing.Size(238, 130)
        Me.Playlist.TabIndex = 63
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.PlaylistToolStripMenuItem, Me.ViewToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(238, 24)
        Me.menuMain.TabIndex = 61
        Me.menuMain.Text = "MenuStrip1"
        '
        'PlaylistToolStripMenuItem
        '
        Me.PlaylistToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.AddToolStripMenuItem, Me.SaveasToolStripMenuItem, Me.ToolStripSeparator2, Me.RemoveDuplicatesToolStripMenuItem})
        Me.PlaylistToolStripMenuItem.Name = "PlaylistToolStripMenuItem"
        Me.PlaylistToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.PlaylistToolStripMenuItem.Text = "&Playlist"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = CType(resources.GetObject("AddToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'SaveasToolStripMenuItem
        '
        Me.SaveasToolStripMenuItem.Image = CType(resources.GetObject("SaveasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveasToolStripMenuItem.Name = "SaveasToolStripMenuItem"
        Me.SaveasToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveasToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SaveasToolStripMenuItem.Text = "&Save As..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'RemoveDuplicatesToolStripMenuItem
        '
        Me.RemoveDuplicatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DuplicatesToolStripMenuItem, Me.NonExistentToolStripMenuItem})
        Me.RemoveDuplicatesToolStripMenuItem.Image = CType(resources.GetObject("RemoveDuplicatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveDuplicatesToolStripMenuItem.Name = "RemoveDuplicatesToolStripMenuItem"
        Me.RemoveDuplicatesToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.RemoveDuplicatesToolStripMenuItem.Text = "&Remove"
        '
        'DuplicatesToolStripMenuItem
        '
        Me.DuplicatesToolStripMenuItem.Image = CType(resources.GetObject("DuplicatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DuplicatesToolStripMenuItem.Name = "DuplicatesToolStripMenuItem"
        Me.DuplicatesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DuplicatesToolStripMenuItem.Text = "&Duplicates"
        '
        'NonExistentToolStripMenuItem
        '
        Me.NonExistentToolStripMenuItem.Image = CType(resources.GetObject("NonExistentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NonExistentToolStripMenuItem.Name = "NonExistentToolStripMenuItem"
        Me.NonExistentToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NonExistentToolStripMenuItem.Text = "Non &Existent"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlwayOnTopToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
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
        Me.menuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFilesToolStripMenuItem, Me.AddDirectoryToolStripMenuItem})
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(152, 48)
        '
        'AddFilesToolStripMenuItem
        '
        Me.AddFilesToolStripMenuItem.Image = CType(resources.GetObject("AddFilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddFilesToolStripMenuItem.Name = "AddFilesToolStripMenuItem"
        Me.AddFilesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AddFilesToolStripMenuItem.Text = "Add Files"
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Image = CType(resources.GetObject("AddDirectoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Directory"
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'menuPlaylist
        '
        Me.menuPlaylist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSelectedItemsToolStripMenuItem, Me.OpenSourceFolderToolStripMenuItem, Me.ShowFilePropertiesToolStripMenuItem, Me.ToolStripSeparator4, Me.SelectAllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.ToolStripSeparator5, Me.CopySelectedItemsToToolStripMenuItem, Me.DeleteSelectedItemsToolStripMenuItem})
        Me.menuPlaylist.Name = "menuPlaylist"
        Me.menuPlaylist.Size = New System.Drawing.Size(259, 170)
        '
        'RemoveSelectedItemsToolStripMenuItem
        '
        Me.RemoveSelectedItemsToolStripMenuItem.Image = CType(resources.GetObject("RemoveSelectedItemsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveSelectedItemsToolStripMenuItem.Name = "RemoveSelectedItemsToolStripMenuItem"
        Me.RemoveSelectedItemsToolStripMenuItem.ShortcutKeyDisplayString = "Del"
        Me.RemoveSelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.RemoveSelectedItemsToolStripMenuItem.Text = "Remove Selected Item(s)"
        '
        'OpenSourceFolderToolStripMenuItem
        '
        Me.OpenSourceFolderToolStripMenuItem.Image = CType(resources.GetObject("OpenSourceFolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenSourceFolderToolStripMenuItem.Name = "OpenSourceFolderToolStripMenuItem"
        Me.OpenSourceFolderToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.OpenSourceFolderToolStripMenuItem.Text = "Open Source Folder"
        '
        'ShowFilePropertiesToolStripMenuItem
        '
        Me.ShowFilePropertiesToolStripMenuItem.Image = CType(resources.GetObject("ShowFilePropertiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowFilePropertiesToolStripMenuItem.Name = "ShowFilePropertiesToolStripMenuItem"
        Me.ShowFilePropertiesToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ShowFilePropertiesToolStripMenuItem.Text = "Show File Properties"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(255, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = CType(resources.GetObject("SelectAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Image = CType(resources.GetObject("InvertSelectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(255, 6)
        '
        'CopySelectedItemsToToolStripMenuItem
        '
        Me.CopySelectedItemsToToolStripMenuItem.Image = CType(resources.GetObject("CopySelectedItemsToToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopySelectedItemsToToolStripMenuItem.Name = "CopySelectedItemsToToolStripMenuItem"
        Me.CopySelectedItemsToToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopySelectedItemsToToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CopySelectedItemsToToolStripMenuItem.Text = "Copy Selected Item(s) To..."
        '
        'DeleteSelectedItemsToolStripMenuItem
        '
        Me.DeleteSelectedItemsToolStripMenuItem.Image = CType(resources.GetObject("DeleteSelectedItemsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteSelectedItemsToolStripMenuItem.Name = "DeleteSelectedItemsToolStripMenuItem"
        Me.DeleteSelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.DeleteSelectedItemsToolStripMenuItem.Text = "Delete Selected Item(s)"
        '
        'buttonSort
        '
        Me.buttonSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.buttonSort.Location = New System.Drawing.Point(92, 224)
        Me.buttonSort.Name = "buttonSort"
        Me.buttonSort.Size = New System.Drawing.Size(44, 22)
        Me.buttonSort.TabIndex = 81
        Me.buttonSort.Text = "Sort"
        '
        'Player
        '
        Me.Player.Enabled = True
        Me.Player.Location = New System.Drawing.Point(115, 121)
        Me.Player.Name = "Player"
        Me.Player.OcxState = CType(resources.GetObject("Player.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Player.Size = New System.Drawing.Size(59, 74)
        Me.Player.TabIndex = 3
        Me.Player.Text = "AxWindowsMediaPlayer1"
        Me.Player.Visible = False
        '
        'TestiTimer
        '
        Me.TestiTimer.Enabled = True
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
        'Communicator
        '
        Me.Communicator.Enabled = False
        Me.Communicator.Location = New System.Drawing.Point(103, 125)
        Me.Communicator.Name = "Communicator"
        Me.Communicator.Size = New System.Drawing.Size(32, 20)
        Me.Communicator.TabIndex = 82
        Me.Communicator.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(238, 270)
        Me.Controls.Add(Me.Communicator)
        Me.Controls.Add(Me.buttonSort)
        Me.Controls.Add(Me.buttonHide)
        Me.Controls.Add(Me.buttonSwitch)
        Me.Controls.Add(Me.buttonNext)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.Player)
        Me.Controls.Add(Me.radioRepeat)
        Me.Controls.Add(Me.radioShufle)
        Me.Controls.Add(Me.radioLoop)
        Me.Controls.Add(Me.buttonPause)
        Me.Controls.Add(Me.buttonFindNext)
        Me.Controls.Add(Me.buttonFind)
        Me.Controls.Add(Me.buttonPrev)
        Me.Controls.Add(Me.buttonClear)
        Me.Controls.Add(Me.buttonAdd)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Playlist)
        Me.Controls.Add(Me.menuMain)
        Me.Controls.Add(Me.Volume)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(246, 191)
        Me.Name = "Form1"
        Me.Text = "JaMP Player"
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.menuAdd.ResumeLayout(False)
        Me.menuPlaylist.ResumeLayout(False)
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TestiTimer As System.Windows.Forms.Timer
    Friend WithEvents NotificationIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotificationMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Communicator As System.Windows.Forms.TextBox

End Class
End Namespace
