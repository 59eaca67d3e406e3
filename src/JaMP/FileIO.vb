Namespace JaMP
''' <summary>
''' File and folder dialogs; each returns the chosen path, or "" when cancelled.
''' </summary>
Module FileIO
    Public Function BrowseForFileSave(ByVal Filter As String) As String
        Dim Dialog As New SaveFileDialog
        Dialog.Filter = Filter
        If Dialog.ShowDialog = DialogResult.OK Then Return Dialog.FileName
        Return ""
    End Function

    Public Function BrowseForFileOpen(ByVal Filter As String, ByVal Title As String, ByVal Multiselect As Boolean) As String
        Dim Dialog As New OpenFileDialog
        Dialog.Filter = Filter
        Dialog.Title = Title
        Dialog.Multiselect = Multiselect
        If Dialog.ShowDialog = DialogResult.OK Then Return Dialog.FileName
        Return ""
    End Function

    ''' <summary>
    ''' The chosen folder ends with "\", so that a file name can be joined to it.
    ''' </summary>
    Public Function BrowseForFolder(ByVal ShowNewFolderButton As Boolean, ByVal Description As String) As String
        Dim Dialog As New FolderBrowserDialog
        Dialog.ShowNewFolderButton = ShowNewFolderButton
        Dialog.Description = Description
        If Dialog.ShowDialog <> DialogResult.OK Then Return ""
        If Dialog.SelectedPath.EndsWith("\") Then Return Dialog.SelectedPath
        Return Dialog.SelectedPath & "\"
    End Function
End Module
End Namespace
