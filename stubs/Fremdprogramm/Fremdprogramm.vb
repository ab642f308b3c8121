' Stand-in, not the real program: it takes the place of the Windows programs that Fokuspokus
' starts through its Process components - the notes editor wordpad.exe, the planetarium
' ciel.exe (My.Settings.ProgPlanetarium), iexplore.exe for the Sky-Map page and the DSLR
' program (My.Settings.ProgDslr). It prints its command line, and the notes file's name when
' it is given one, then stays open until it is closed (Enter, or the program's Kill or
' CloseMainWindow), so that the program's Exited handlers run.
Module Fremdprogramm
    Sub Main(ByVal args As String())
        Console.WriteLine(IO.Path.GetFileName(Environment.GetCommandLineArgs()(0)) & " " & String.Join(" ", args))
        For Each Arg As String In args
            If IO.Path.GetExtension(Arg).ToLower = ".rtf" Then Console.WriteLine("Notiz: " & Arg)
        Next
        ' Without a console to read from, it waits until it is ended from outside.
        If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
