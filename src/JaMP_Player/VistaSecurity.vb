Imports System.Security.Principal

Namespace JaMP_Player
''' <summary>
''' Windows version and rights checks for File Associations.
''' </summary>
Public Module VistaSecurity
    'Argument of the elevated restart: the new instance associates the files
    Public Const AssociateArgument As String = "/associate"

    Public Function IsVistaOrHigher() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version.Major >= 6
    End Function

    Public Function IsAdmin() As Boolean
        Return New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    ''' <summary>
    ''' Starts the program again with admin rights to associate the files, then ends this instance.
    ''' </summary>
    Public Sub RestartElevated()
        Dim Info As New ProcessStartInfo(Application.ExecutablePath, AssociateArgument)
        Info.UseShellExecute = True
        Info.Verb = "runas"
        Try
            Process.Start(Info)
        Catch
            ' The request for rights was refused; this instance goes on.
            Exit Sub
        End Try
        End
    End Sub
End Module
End Namespace
