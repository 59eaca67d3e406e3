Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' The command line in the "path|verb" form of JaMP's messages: "C:\a.mp3" gives
        ''' "C:\a.mp3|Play", "C:\a.mp3" |Add gives "C:\a.mp3|Add", and no argument gives "".
        ''' </summary>
        Public ReadOnly Property FullCommandLine() As String
            Get
                If CommandLineArgs.Count = 0 Then Return ""
                ' The arguments of an unquoted path with spaces are joined again.
                Dim Args As New List(Of String)(CommandLineArgs)
                Dim Verb As String = "|Play"
                If Args(Args.Count - 1) = "|Add" Then
                    Verb = "|Add"
                    Args.RemoveAt(Args.Count - 1)
                End If
                Return Join(Args.ToArray, " ") & Verb
            End Get
        End Property

    End Class
End Namespace
