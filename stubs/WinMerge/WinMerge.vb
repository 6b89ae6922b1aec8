' Stand-in for winmergeu.exe, the file compare tool. It takes two file paths, prints both, then each
' line number at which the two files differ with the line of each file.
Module WinMerge
    Sub Main(ByVal cArgs As String())
        Console.WriteLine(cArgs(0))
        Console.WriteLine(cArgs(1))
        Dim cLinks As String() = IO.File.ReadAllLines(cArgs(0))
        Dim cRechts As String() = IO.File.ReadAllLines(cArgs(1))
        For i = 0 To Math.Max(cLinks.Length, cRechts.Length) - 1
            Dim sLinks As String = If(i < cLinks.Length, cLinks(i), "")
            Dim sRechts As String = If(i < cRechts.Length, cRechts(i), "")
            If sLinks <> sRechts Then
                Console.WriteLine((i + 1) & ": " & sLinks & " | " & sRechts)
            End If
        Next
    End Sub
End Module
