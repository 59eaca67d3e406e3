Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' The command line in the "path|verb" form of JaMP's messages: "C:\a.mp3" gives
        ''' "C:\a.mp3|Play", "C:\a.mp3" |Add gives "C:\a.mp3|Add", and no argument gives "".
        ''' </summary>
        Public ReadOnly Property FullCommandLine() As String
            Get
                If CommandLineArgs.Count = 0 Then Return ""
                If CommandLineArgs.Count > 1 Then Return CommandLineArgs(0) & CommandLineArgs(1)
                Return CommandLineArgs(0) & "|Play"
            End Get
        End Property

    End Class
End Namespace
