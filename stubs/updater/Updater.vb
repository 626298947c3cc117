' Stand-in for the separate updater program "Lormerix downloaders update.exe": it reads appli.txt
' (the program's folder, written beside it by Form14/Form15) and says what it would install,
' on the console and in update.log beside it.
Module Updater
    Sub Main()
        ' Its own folder from its full path: under Mono the program starts it by a backslash path
        ' that BaseDirectory does not resolve (MONO_IOMAP makes GetFullPath turn it into "/").
        Dim here As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Environment.GetCommandLineArgs()(0)))
        Dim appli As String = System.IO.File.ReadAllLines(System.IO.Path.Combine(here, "appli.txt"))(0)
        Dim message As String = "would install " & System.IO.Path.Combine(here, "Lormerix downloaders.exe") & " into " & appli
        Console.WriteLine(message)
        System.IO.File.AppendAllText(System.IO.Path.Combine(here, "update.log"), message & Environment.NewLine)
    End Sub
End Module
