' Lets the user choose which sound file extensions open with JaMP and which icon those files show,
' storing every choice under the current user's Classes registry key. On load it registers the
' JaMP.Sound.File type with open and add commands, reads or seeds its icon, and ticks each
' checkbox whose extension already points to that type. IconName holds the icon as "path,index";
' BrowseForIcon replaces it through the shell's icon picker, DrawAssociatedIcon renders it, and OK
' writes it back. Each checkbox caption must contain "(*.ext)", because every handler takes the
' extension from that text.
Namespace JaMP
Public Class FormAssociations

    ''' <summary>
    ''' Only CheckBoxes placed directly in GroupBox1 are ticked; controls nested deeper are not
    ''' visited.
    ''' </summary>
    Private Sub buttonSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSelectAll.Click

        For Each cont As Control In GroupBox1.Controls
            If TypeOf cont Is CheckBox Then
                CType(cont, CheckBox).Checked = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Mirrors buttonSelectAll_Click, clearing the same direct child CheckBoxes.
    ''' </summary>
    Private Sub buttonDeSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDeSelect.Click
        For Each cont As Control In GroupBox1.Controls
            If TypeOf cont Is CheckBox Then
                CType(cont, CheckBox).Checked = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Icon location as "file,index", shared by load, the picker, the preview and OK.
    ''' </summary>
    Dim IconName As String

    ''' <summary>
    ''' The same shell export is declared twice with different string marshalling; BrowseForIcon
    ''' picks the Unicode form on NT platforms and the ANSI form otherwise.
    ''' </summary>
    Private Declare Unicode Function SHChangeIconDialogW Lib "shell32" Alias "PickIconDlg" (ByVal hOwner As IntPtr, ByVal szFilename As String, ByVal Reserved As Integer, ByRef lpIconIndex As Integer) As Integer
    Private Declare Ansi Function SHChangeIconDialogA Lib "shell32" Alias "PickIconDlg" (ByVal hOwner As IntPtr, ByVal szFilename As String, ByVal Reserved As Integer, ByRef lpIconIndex As Integer) As Integer
    ''' <summary>
    ''' Fetches one large and one small icon handle from a file by index; the caller must free both.
    ''' </summary>
    Private Declare Function ExtractIconEx Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, ByRef phiconLarge As IntPtr, ByRef phiconSmall As IntPtr, ByVal nIcons As Integer) As Integer
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' Parses IconName, e.g. "shell32.dll,116" gives DLLName "shell32.dll" and PickIndex 116, while
    ''' a name without a comma gets index 0. If parsing throws, for instance on a non-numeric index,
    ''' it starts from the system shell32 file at index 116 instead.
    ''' </summary>
    Private Sub BrowseForIcon()
        Dim DLLName As String
        Dim Ret As Integer
        Dim PickIndex As Integer
        Try
            If StringParsing.StringParsing.Count(IconName, ",") > 0 Then
                DLLName = Split(IconName, ",")(0)
                PickIndex = CInt(Split(IconName, ",")(1))
            Else
                DLLName = IconName
                PickIndex = 0
            End If
        Catch
            DLLName = "%SystemRoot%\system32\shell32.dll"
            PickIndex = 116
        End Try

        ' The dialog writes the chosen path back into this same string, so the name is padded with
        ' spaces between nulls to leave room, and the padded length plus one is passed as the
        ' third argument.
        DLLName = DLLName & Chr(0) & Space(1000) & Chr(0)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Ret = SHChangeIconDialogW(Me.Handle, DLLName, Len(DLLName) + 1, PickIndex)
        Else
            Ret = SHChangeIconDialogA(Me.Handle, DLLName, Len(DLLName) + 1, PickIndex)
        End If
        ' The text before the first null is the returned path, and PickIndex was updated by
        ' reference, so both rebuild the "file,index" string.
        IconName = Split(DLLName, Chr(0))(0) & "," & PickIndex
        DrawAssociatedIcon()
    End Sub
    ''' <summary>
    ''' Requires IconName to contain a comma followed by a number; otherwise the Split or CInt
    ''' throws. ToBitmap copies the image, so each handle can be destroyed straight after use.
    ''' </summary>
    Private Sub DrawAssociatedIcon()
        Dim pLarge As IntPtr, pSmall As IntPtr
        Dim exeName As String = Split(IconName, ",")(0)
        Dim Index As Integer = CInt(Split(IconName, ",")(1))
        ExtractIconEx(exeName, Index, pLarge, pSmall, 1)
        ' A zero handle means no icon came back for that size, so that picture is left as it was.
        If pLarge.Equals(IntPtr.Zero) = False Then
            PictureBox1.Image = Icon.FromHandle(pLarge).ToBitmap
            DestroyIcon(pLarge)
        End If
        If pSmall.Equals(IntPtr.Zero) = False Then
            PictureBox2.Image = Icon.FromHandle(pSmall).ToBitmap
            DestroyIcon(pSmall)
        End If
    End Sub

    Private Sub buttonChangeIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChangeIcon.Click
        BrowseForIcon()
    End Sub

    ''' <summary>
    ''' Shell change-notification event flags; only SHCNE_ASSOCCHANGED is sent by this form.
    ''' </summary>
    <Flags()> _
    Public Enum HChangeNotifyEventID
        SHCNE_ALLEVENTS = &H7FFFFFFF
        SHCNE_ASSOCCHANGED = &H8000000
        SHCNE_ATTRIBUTES = &H800
        SHCNE_CREATE = &H2
        SHCNE_DELETE = &H4
        SHCNE_DRIVEADD = &H100
        SHCNE_DRIVEADDGUI = &H10000
        SHCNE_DRIVEREMOVED = &H80
        SHCNE_EXTENDED_EVENT = &H4000000
        SHCNE_FREESPACE = &H40000
        SHCNE_MEDIAINSERTED = &H20
        SHCNE_MEDIAREMOVED = &H40
        SHCNE_MKDIR = &H8
        SHCNE_NETSHARE = &H200
        SHCNE_NETUNSHARE = &H400
        SHCNE_RENAMEFOLDER = &H20000
        SHCNE_RENAMEITEM = &H1
        SHCNE_RMDIR = &H10
        SHCNE_SERVERDISCONNECT = &H4000
        SHCNE_UPDATEDIR = &H1000
        SHCNE_UPDATEIMAGE = &H8000
    End Enum

    ''' <summary>
    ''' Describes how dwItem1 and dwItem2 are read; SHCNF_IDLIST is used here with both items zero.
    ''' </summary>
    <Flags()> _
    Public Enum HChangeNotifyFlags
        SHCNF_DWORD = &H3
        SHCNF_IDLIST = &H0
        SHCNF_PATHA = &H1
        SHCNF_PATHW = &H5
        SHCNF_PRINTERA = &H2
        SHCNF_PRINTERW = &H6
        SHCNF_FLUSH = &H1000
        SHCNF_FLUSHNOWAIT = &H2000
    End Enum

    Public Declare Sub SHChangeNotify Lib "Shell32.dll" (ByVal wEventID As HChangeNotifyEventID, ByVal uFlags As HChangeNotifyFlags, ByVal dwItem1 As IntPtr, ByVal dwItem2 As IntPtr)

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        For Each cont As Control In GroupBox1.Controls
            If TypeOf cont Is CheckBox Then
                Dim chk As CheckBox = CType(cont, CheckBox)
                If chk.Checked = True Then 'Got a file ext. that must be added
                    ' A caption ending "(*.wav)" splits on "(*." to "wav)" and then on ")" to
                    ' "wav", giving the key SOFTWARE\Classes\.wav.
                    Dim ext As String = Split(Split(chk.Text, "(*.")(1), ")")(0)
                    RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\" & "." & ext, "", "JaMP.Sound.File")
                ElseIf chk.Checked = False Then
                    Dim ext As String = Split(Split(chk.Text, "(*.")(1), ")")(0)
                    ' Only a type associated with JaMP is removed; another program's stays.
                    If RegReader.RegistryModule.GetFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\" & "." & ext, "") = "JaMP.Sound.File" Then RegReader.RegistryModule.DelValFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\" & "." & ext, "")
                End If
            End If

        Next
        ' The icon is written after the loop, and SHCNE_ASSOCCHANGED then tells the shell to
        ' refresh associations and icons.
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\" & "JaMP.Sound.File\DefaultIcon", "", IconName)
        SHChangeNotify(HChangeNotifyEventID.SHCNE_ASSOCCHANGED, HChangeNotifyFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)
        Me.Close()
    End Sub

    Private Sub FormAssociations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing statement is skipped and the handler carries on, so one bad registry call or
        ' caption does not stop the rest of the setup.
        On Error Resume Next

        ' Quoting the executable path and %1 keeps paths with spaces as single arguments.
        Dim Command As String = """" & Application.ExecutablePath & """ ""%1"""

        Dim exe As String = StringParsing.StringParsing.GetFileNameOnly(Application.ExecutablePath) & ".exe"

        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\Applications\" & exe & "\shell\open\command", "", Command)
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File", "", "JaMP Sound File")
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\open", "", "&Open")
        ' A LegacyDisable value under a verb keeps the shell from offering it, so any such value
        ' is removed.
        RegReader.RegistryModule.DelValFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\open", "LegacyDisable")
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\open\command", "", Command)
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\add", "", "&Add to JaMP's Playlist")
        RegReader.RegistryModule.DelValFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\add", "LegacyDisable")
        ' The add verb runs the same command with a trailing "|Add" argument to tell it apart from
        ' open.
        RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\shell\add\command", "", Command & " |Add")

        IconName = RegReader.RegistryModule.GetFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\DefaultIcon", "")
        ' With no stored icon, a default is saved and announced so that associated files pick it
        ' up.
        If IconName = "" Then
            IconName = "shell32.dll,116"
            RegReader.RegistryModule.SaveToRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\JaMP.Sound.File\DefaultIcon", "", IconName)
            SHChangeNotify(HChangeNotifyEventID.SHCNE_ASSOCCHANGED, HChangeNotifyFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)
        End If
        ' Runs after IconName is read or seeded, since the preview parses it.
        DrawAssociatedIcon()


        Dim chk As CheckBox, buf As String
        For Each cont As Control In GroupBox1.Controls
            If TypeOf cont Is CheckBox Then
                chk = CType(cont, CheckBox)

                buf = RegReader.RegistryModule.GetFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\Classes\." & Split(Split(chk.Text, "(*.")(1), ")")(0), "")
                ' A checkbox is ticked only if the extension's default value is exactly the JaMP
                ' type; one owned by another program shows unticked.
                If buf = "JaMP.Sound.File" Then
                    chk.Checked = True
                Else
                    chk.Checked = False
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes without touching extension mappings, though the type keys written on load remain.
    ''' </summary>
    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads Owner, so the form must be opened with an owner for this to position it.
    ''' </summary>
    Private Sub FormAssociations_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Centres on the window that opened it, e.g. Owner at X=100 with width 600 and this form 280 wide gives X=260.
        Me.Location = New Point(Owner.Location.X + (Owner.Size.Width / 2) - (Me.Width / 2), Owner.Location.Y + (Owner.Size.Height / 2) - (Me.Height / 2))
    End Sub

End Class
End Namespace
