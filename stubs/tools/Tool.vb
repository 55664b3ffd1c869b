' Stands in for the vendor's external programs TORVALIOAssistenza.exe and TORVALIOAggiornamenti.exe:
' appends its own name, its arguments and the time to <name>.log beside itself, then exits.
Module Tool
    Sub Main(args As String())
        Dim exe = IO.Path.GetFullPath(Environment.GetCommandLineArgs()(0))
        Dim log = IO.Path.ChangeExtension(exe, ".log")
        IO.File.AppendAllText(log, IO.Path.GetFileName(exe) & " " & String.Join(" ", args) &
                              " " & DateTime.Now.ToString("s") & Environment.NewLine)
    End Sub
End Module
