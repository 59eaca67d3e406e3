Namespace JaMP_Player.RegReader
''' <summary>
''' Each function maps HKEYEnum to the matching Registry root key, then works on KeyPath below it.
''' </summary>
Module RegistryModule
    'Registry functions
    'Using registry
    Public Enum HKEYEnum    'Enumeration for registry access
        HKEY_CLASSES_ROOT
        HKEY_CURRENT_USER
        HKEY_LOCAL_MACHINE
        HKEY_USERS
    End Enum

    ''' <summary>
    ''' Returns "" when the key or value is missing or on any exception, so a stored empty string
    ''' looks the same as an absent value.
    ''' </summary>
    Public Function GetFromRegistry(ByVal HKEY As HKEYEnum, ByVal KeyPath As String, ByVal ValueName As String) As String
        Try
            'Gets a value from the registry

            Dim MyKey As Microsoft.Win32.RegistryKey 'Declare subkey where we open the key..
            'to read its value
            Dim returnvar As String

            ' Case Else runs only if an integer outside the enum is cast to HKEYEnum.
            Select Case HKEY
                'If value is defined as cases then... ' Enumeration detection
                Case HKEYEnum.HKEY_CLASSES_ROOT
                    MyKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(KeyPath, False)
                Case HKEYEnum.HKEY_CURRENT_USER
                    MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath, False)
                Case HKEYEnum.HKEY_LOCAL_MACHINE
                    MyKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyPath, False)
                Case HKEYEnum.HKEY_USERS
                    MyKey = Microsoft.Win32.Registry.Users.OpenSubKey(KeyPath, False)
                Case Else
                    MsgBox("Error")
                    Return ""
            End Select

            ' OpenSubKey returns Nothing when KeyPath does not exist.
            If MyKey Is Nothing Then
                Return ""
            End If

            ' Non-string values such as a DWORD come back as their text form through CStr.
            returnvar = CStr(MyKey.GetValue(ValueName, ""))   'retrieve value
            MyKey.Close()

            Return returnvar ' Return retrieved value.
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Opens the key writable and creates KeyPath if missing. Any failure comes out as one
    ''' Exception with a fixed message.
    ''' </summary>
    Public Sub SaveToRegistry(ByVal HKEY As HKEYEnum, ByVal KeyPath As String, ByVal ValueName As String, ByVal ValueData As Object)
        'Sets a value to the registry
        Try
            Dim MyKey As Microsoft.Win32.RegistryKey
            Select Case HKEY
                Case HKEYEnum.HKEY_CLASSES_ROOT
                    ' Writes under ClassesRoot or LocalMachine usually need elevated rights, so
                    ' they can fail here and end in the Catch.
                    MyKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(KeyPath, True) ' Select subkey for input. true means read/write key
                Case HKEYEnum.HKEY_CURRENT_USER
                    MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_LOCAL_MACHINE
                    MyKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_USERS
                    MyKey = Microsoft.Win32.Registry.Users.OpenSubKey(KeyPath, True)
                Case Else
                    MsgBox("Error")
                    Exit Sub
            End Select

            ' CreateSubKey also creates any missing parent keys in KeyPath.
            If MyKey Is Nothing Then ' Create the key if none exists
                Select Case HKEY
                    Case HKEYEnum.HKEY_CLASSES_ROOT
                        MyKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(KeyPath)
                    Case HKEYEnum.HKEY_CURRENT_USER
                        MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyPath)
                    Case HKEYEnum.HKEY_LOCAL_MACHINE
                        MyKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(KeyPath)
                    Case HKEYEnum.HKEY_USERS
                        MyKey = Microsoft.Win32.Registry.Users.CreateSubKey(KeyPath)
                    Case Else
                        MsgBox("Error")
                        Exit Sub
                End Select
            End If

            ' SetValue picks the registry type from ValueData's .NET type, for example Integer
            ' becomes DWORD and String becomes a string value.
            MyKey.SetValue(ValueName, ValueData)
            MyKey.Close()
        Catch ex As Exception
            Throw New Exception("Error saving to registry")
        End Try
    End Sub

    ''' <summary>
    ''' Every failure is ignored: a missing key, a missing value, or denied access.
    ''' </summary>
    Public Sub DelValFromRegistry(ByVal HKEY As HKEYEnum, ByVal KeyPath As String, ByVal ValueName As String)
        'Deletes a value from the registry
        Try
            Dim MyKey As Microsoft.Win32.RegistryKey
            Select Case HKEY
                Case HKEYEnum.HKEY_CLASSES_ROOT
                    MyKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(KeyPath, True) ' Select subkey for input. true means read/write key
                Case HKEYEnum.HKEY_CURRENT_USER
                    MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_LOCAL_MACHINE
                    MyKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_USERS
                    MyKey = Microsoft.Win32.Registry.Users.OpenSubKey(KeyPath, True)
                Case Else
                    MsgBox("Error")
                    Exit Sub
            End Select

            ' A missing ValueName is ignored; a Nothing key, when KeyPath is missing, throws and
            ' ends in the empty Catch.
            MyKey.DeleteValue(ValueName, False)
            MyKey.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' KeyName is relative to KeyPath. That key and everything under it are removed, and failures
    ''' are ignored.
    ''' </summary>
    Public Sub DelKeyFromRegistry(ByVal HKEY As HKEYEnum, ByVal KeyPath As String, _
    ByVal KeyName As String)
        'Deletes a Reg subkey from the registry + all its values

        Try
            Dim MyKey As Microsoft.Win32.RegistryKey
            Select Case HKEY
                Case HKEYEnum.HKEY_CLASSES_ROOT
                    MyKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(KeyPath, True) ' Select subkey for input. true means read/write key
                Case HKEYEnum.HKEY_CURRENT_USER
                    MyKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_LOCAL_MACHINE
                    MyKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(KeyPath, True)
                Case HKEYEnum.HKEY_USERS
                    MyKey = Microsoft.Win32.Registry.Users.OpenSubKey(KeyPath, True)
                Case Else
                    MsgBox("Error")
                    Exit Sub
            End Select

            ' A KeyName that does not exist under KeyPath is ignored.
            MyKey.DeleteSubKeyTree(KeyName, False)
            MyKey.Close()
        Catch ex As Exception

        End Try
    End Sub
End Module
End Namespace
