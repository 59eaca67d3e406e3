Imports System.Linq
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
    ''' Adds chosen files; a folder among them is walked with its subfolders. Paths given with "/"
    ''' (Mono's dialogs and drag and drop) are added with "\".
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
                AddPath(Path.Replace("/", "\"), Entries)
            Next
            List.Invoke(Sub() List.Items.AddRange(Entries.ToArray))
        Finally
            Interlocked.Decrement(AddingFiles)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a wanted file, or a folder's files and then its subfolders, each in name order; paths
    ''' are joined with "\" as StringParsing splits them.
    ''' </summary>
    Private Sub AddPath(ByVal Path As String, ByVal Entries As List(Of Object))
        If IO.Directory.Exists(Path) Then
            Dim Folder As String = Path.TrimEnd("\"c) & "\"
            Dim Files() As String = IO.Directory.GetFiles(Path)
            Dim Folders() As String = IO.Directory.GetDirectories(Path)
            Array.Sort(Files)
            Array.Sort(Folders)
            For Each Item As String In Files.Concat(Folders)
                AddPath(Folder & IO.Path.GetFileName(Item), Entries)
            Next
        ElseIf IsWanted(Path) Then
            Entries.Add(StringParsing.PrepareForPL(Path))
        End If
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
