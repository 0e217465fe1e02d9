''' <summary>
''' Serves as the process entry point, passing control to Program.Main on a single-threaded
''' apartment thread.
''' </summary>
Module MainModule

    <STAThread()> Private Sub Main()
        Program.Main()
    End Sub

End Module
