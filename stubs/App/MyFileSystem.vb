' Stand-in for My.Computer.FileSystem, compiled into App: Mono's Visual Basic runtime fails on its
' CopyFile with UIOption.AllDialogs and its DeleteFile with RecycleOption.SendToRecycleBin, which
' JaMP's Copy Selected and Delete Selected call. Only the members that App calls: copying hands on
' to Microsoft.VisualBasic.FileIO.FileSystem, and the Recycle Bin is the desktop's trash folder
' (~/.local/share/Trash/files), into which the file is moved.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public Function FileExists(ByVal File As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(File)
        End Function

        Public Sub CopyFile(ByVal SourceFileName As String, ByVal DestinationFileName As String, ByVal ShowUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal OnUserCancel As Microsoft.VisualBasic.FileIO.UICancelOption)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(SourceFileName, DestinationFileName, ShowUI, OnUserCancel)
        End Sub

        Public Sub DeleteFile(ByVal File As String, ByVal ShowUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal Recycle As Microsoft.VisualBasic.FileIO.RecycleOption, ByVal OnUserCancel As Microsoft.VisualBasic.FileIO.UICancelOption)
            If Recycle = Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin Then
                Dim Trash As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash", "files")
                Dim Recycled As String = IO.Path.Combine(Trash, StringParsing.GetFileNameWithExtension(File.Replace("/", "\")))
                IO.Directory.CreateDirectory(Trash)
                If IO.File.Exists(Recycled) Then IO.File.Delete(Recycled)
                IO.File.Move(File, Recycled)
            Else
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(File, ShowUI, Recycle, OnUserCancel)
            End If
        End Sub
    End Class
End Namespace
