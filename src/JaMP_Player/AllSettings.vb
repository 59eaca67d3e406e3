Imports JaMP_Player.RegReader

Namespace JaMP_Player
''' <summary>
''' The user's settings and JaMP's window sizes, kept under HKEY_CURRENT_USER SOFTWARE\JaMP.
''' </summary>
Public Module AllSettings
    Private Const SettingsPath As String = "SOFTWARE\JaMP"

    ''' <summary>
    ''' The settings that FormSettings edits; each is named after its control there.
    ''' </summary>
    Public Class AdvancedSettings
        'Two taps of the pointer on the screen's left edge play the next track
        Public Shared CheckBox_EnableMouseControl As Boolean = False
        'Pixels the pointer must move away from the left edge between taps
        Public Shared TextBox_MinDistanceFromSide As Integer = 100
        'Milliseconds within which the second tap must follow the first
        Public Shared TextBox_TapTimeInterval As Integer = 1000
        'File types added to the playlist, ";"-separated
        Public Shared TextBox_SearchCriteria As String = "mp3;wma;ogg;wav"
        'Add only the file types of TextBox_SearchCriteria
        Public Shared CheckBox_RestrictFileTypes As Boolean = True
    End Class

    'Bounds of JaMP's window in the normal state
    Private NormalBounds As Rectangle = Rectangle.Empty

    Private Function Read(ByVal Name As String) As String
        Return RegistryModule.GetFromRegistry(RegistryModule.HKEYEnum.HKEY_CURRENT_USER, SettingsPath, Name)
    End Function

    Private Sub Store(ByVal Name As String, ByVal Value As String)
        RegistryModule.SaveToRegistry(RegistryModule.HKEYEnum.HKEY_CURRENT_USER, SettingsPath, Name, Value)
    End Sub

    Private Function GetSetting(ByVal Name As String, ByVal DefaultValue As String, ByVal UseDefaults As Boolean) As String
        Dim Value As String = ""
        If Not UseDefaults Then Value = Read(Name)
        If Value = "" Then Value = DefaultValue
        Return Value
    End Function

    ''' <summary>
    ''' Reads the settings from the registry, with defaults where none is stored.
    ''' </summary>
    ''' <param name="ShowInForm">Also fills FormSettings' controls with them.</param>
    ''' <param name="UseDefaults">Takes the defaults instead of the stored values.</param>
    Public Sub LoadSettings(ByVal ShowInForm As Boolean, ByVal UseDefaults As Boolean)
        AdvancedSettings.CheckBox_EnableMouseControl = CBool(GetSetting("EnableMouseControl", "False", UseDefaults))
        AdvancedSettings.TextBox_MinDistanceFromSide = CInt(GetSetting("MinDistanceFromSide", "100", UseDefaults))
        AdvancedSettings.TextBox_TapTimeInterval = CInt(GetSetting("TapTimeInterval", "1000", UseDefaults))
        AdvancedSettings.TextBox_SearchCriteria = GetSetting("SearchCriteria", "mp3;wma;ogg;wav", UseDefaults)
        AdvancedSettings.CheckBox_RestrictFileTypes = CBool(GetSetting("RestrictFileTypes", "True", UseDefaults))
        If ShowInForm Then
            With My.Forms.FormSettings
                .CheckBox_EnableMouseControl.Checked = AdvancedSettings.CheckBox_EnableMouseControl
                .TextBox_MinDistanceFromSide.Text = AdvancedSettings.TextBox_MinDistanceFromSide
                .TextBox_TapTimeInterval.Text = AdvancedSettings.TextBox_TapTimeInterval
                .TextBox_SearchCriteria.Text = AdvancedSettings.TextBox_SearchCriteria
                .CheckBox_RestrictFileTypes.Checked = AdvancedSettings.CheckBox_RestrictFileTypes
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes the settings from FormSettings' controls and stores them.
    ''' </summary>
    Public Sub SaveSettings()
        With My.Forms.FormSettings
            AdvancedSettings.CheckBox_EnableMouseControl = .CheckBox_EnableMouseControl.Checked
            AdvancedSettings.TextBox_MinDistanceFromSide = CInt(Val(.TextBox_MinDistanceFromSide.Text))
            AdvancedSettings.TextBox_TapTimeInterval = CInt(Val(.TextBox_TapTimeInterval.Text))
            AdvancedSettings.TextBox_SearchCriteria = .TextBox_SearchCriteria.Text
            AdvancedSettings.CheckBox_RestrictFileTypes = .CheckBox_RestrictFileTypes.Checked
        End With
        Store("EnableMouseControl", AdvancedSettings.CheckBox_EnableMouseControl.ToString)
        Store("MinDistanceFromSide", AdvancedSettings.TextBox_MinDistanceFromSide.ToString)
        Store("TapTimeInterval", AdvancedSettings.TextBox_TapTimeInterval.ToString)
        Store("SearchCriteria", AdvancedSettings.TextBox_SearchCriteria)
        Store("RestrictFileTypes", AdvancedSettings.CheckBox_RestrictFileTypes.ToString)
    End Sub

    ''' <summary>
    ''' Restores JaMP's window position and size, and hides its playlist if it was hidden.
    ''' </summary>
    Public Sub LoadSizes()
        Dim Left As String = Read("Left")
        With My.Forms.JaMP_Form1
            If Left <> "" Then
                .Bounds = New Rectangle(CInt(Left), _
                    CInt(Read("Top")), _
                    CInt(Read("Width")), _
                    CInt(Read("Height")))
            End If
            If Read("PlaylistHidden") = "True" Then .HidePL()
            NormalBounds = .Bounds
        End With
    End Sub

    ''' <summary>
    ''' Stores JaMP's window position and size in the normal state, and whether its playlist is hidden.
    ''' </summary>
    Public Sub SaveSizes()
        UpdateWindowState()
        With My.Forms.JaMP_Form1
            If Not NormalBounds.IsEmpty Then
                Store("Left", NormalBounds.Left.ToString)
                Store("Top", NormalBounds.Top.ToString)
                Store("Width", NormalBounds.Width.ToString)
                Store("Height", NormalBounds.Height.ToString)
            End If
            ' As in buttonHide_Click, a minimum height of 180 or less means the playlist is hidden.
            Store("PlaylistHidden", (Not .MinimumSize.Height > 180).ToString)
        End With
    End Sub

    ''' <summary>
    ''' Keeps the normal-state bounds current and shows the tray icon while JaMP is minimized.
    ''' </summary>
    Public Sub UpdateWindowState()
        With My.Forms.JaMP_Form1
            If .WindowState = FormWindowState.Normal Then NormalBounds = .Bounds
            .NotificationIcon.Visible = (.WindowState = FormWindowState.Minimized)
        End With
    End Sub
End Module
End Namespace
