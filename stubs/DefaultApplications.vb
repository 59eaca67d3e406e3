' Stand-in for Windows' Default Programs window (System.Windows.DefaultApplications), which
' exists only on Windows and which no package registry here serves. It opens no window: it looks
' the name up under HKEY_LOCAL_MACHINE\SOFTWARE\RegisteredApplications (Mono keeps the registry
' in files) and prints what the window would show, or throws when the name is not registered.

Imports Microsoft.Win32

Namespace System.Windows

    Public NotInheritable Class DefaultApplications

        Private Sub New()
        End Sub

        Public Shared Sub ShowAssociationsWindow(ByVal name As String)
            Dim capabilities As Object = Nothing
            If Not String.IsNullOrEmpty(name) Then
                Using key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\RegisteredApplications")
                    If key IsNot Nothing Then capabilities = key.GetValue(name)
                End Using
            End If
            If capabilities Is Nothing Then
                Throw New InvalidOperationException("""" & name & """ is not registered under HKEY_LOCAL_MACHINE\SOFTWARE\RegisteredApplications.")
            End If
            Console.WriteLine("Default Programs: " & name & " -> " & capabilities.ToString())
        End Sub

    End Class

End Namespace
