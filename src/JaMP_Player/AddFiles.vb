Imports System.Threading

Namespace JaMP_Player
''' <summary>
''' Adds files and folders to a playlist on a thread of its own.
''' </summary>
Public Class AddFiles
    'Adds in progress; the status bar's spinner reads it
    Public Shared AddingFiles As Integer = 0

    ''' <summary>
    ''' Adds dropped files and folders.
    ''' </summary>
    Public Sub AddItems(ByVal Items() As Object, ByVal List As ListBox)
        AddItems(Array.ConvertAll(Items, Function(Item) CStr(Item)), List)
    End Sub

    ''' <summary>
    ''' Adds a folder with its subfolders.
    ''' </summary>
    Public Sub AddItems(ByVal Folder As String, ByVal List As ListBox)
        AddItems(New String() {Folder}, List)
    End Sub

    ''' <summary>
    ''' Adds chosen files; a folder among them is walked with its subfolders.
    ''' </summary>
    Public Sub AddItems(ByVal Paths() As String, ByVal List As ListBox)
        Interlocked.Increment(AddingFiles)
        Dim Worker As New Thread(Sub() Add(Paths, List))
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub Add(ByVal Paths() As String, ByVal List As ListBox)
        Try
            Dim Entries As New List(Of Object)
            For Each Path As String In Paths
                If IO.Directory.Exists(Path) Then
                    Dim Files() As String = IO.Directory.GetFiles(Path, "*", IO.SearchOption.AllDirectories)
                    Array.Sort(Files)
                    For Each File As String In Files
                        If IsWanted(File) Then Entries.Add(StringParsing.PrepareForPL(File))
                    Next
                ElseIf IsWanted(Path) Then
                    Entries.Add(StringParsing.PrepareForPL(Path))
                End If
            Next
            List.Invoke(Sub() List.Items.AddRange(Entries.ToArray))
        Finally
            Interlocked.Decrement(AddingFiles)
        End Try
    End Sub

    ''' <summary>
    ''' With RestrictFileTypes on, only the SearchCriteria types ("mp3;.wma" style) are wanted.
    ''' </summary>
    Private Function IsWanted(ByVal File As String) As Boolean
        If Not AllSettings.AdvancedSettings.CheckBox_RestrictFileTypes Then Return True
        Dim Extension As String = LCase(StringParsing.GetExtensionOnly(File))
        For Each SearchType As String In Split(AllSettings.AdvancedSettings.TextBox_SearchCriteria, ";")
            If SearchType <> "" AndAlso Extension = "." & LCase(SearchType).TrimStart("."c) Then Return True
        Next
        Return False
    End Function
End Class
End Namespace
