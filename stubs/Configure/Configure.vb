' Stand-in for the installed program's Configure.exe. TelvoRia reads only its file version, 1.0.3.0,
' set in Configure.vbproj.
Module Configure
    Sub Main()
        Console.WriteLine("Stand-in for Configure.exe, file version 1.0.3.0")
    End Sub
End Module
