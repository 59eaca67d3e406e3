''' <summary>
''' Entry point that runs JaMP's start on a single-threaded apartment thread.
''' </summary>
Module Launcher
    <STAThread()> _
    Sub Main()
        JaMP.Start.Main()
    End Sub
End Module
