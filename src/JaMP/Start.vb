Namespace JaMP
''' <summary>
''' JaMP's start: a second start hands its command line to the running window and ends.
''' </summary>
Public Module Start
    Private Declare Function IsWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As String) As IntPtr
    Private Const WM_SETTEXT As Integer = &HC

    <STAThread()> _
    Public Sub Main()
        ' Form1_Load stores the handle of its Communicator box; setting that box's text raises
        ' Communicator.TextChanged in the running window.
        Dim Handle As String = RegReader.RegistryModule.GetFromRegistry(RegReader.RegistryModule.HKEYEnum.HKEY_CURRENT_USER, "SOFTWARE\JaMP", "CommunicatorHandle")
        If Handle <> "" AndAlso IsWindow(New IntPtr(CLng(Handle))) Then
            SendMessage(New IntPtr(CLng(Handle)), WM_SETTEXT, IntPtr.Zero, My.Application.FullCommandLine)
        Else
            Application.EnableVisualStyles()
            Application.Run(Form1)
        End If
    End Sub
End Module
End Namespace
