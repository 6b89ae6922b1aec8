' Stand-in for the installed program's setup. Started with no arguments, it installs a new version:
' it copies the files of the Payload folder beside it over the install folder that InstallFolder.txt
' beside it names, overwriting, and exits.
Module Setup
    Sub Main()
        Dim sHier As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sZiel As String = IO.File.ReadAllText(IO.Path.Combine(sHier, "InstallFolder.txt")).Trim()
        FileIO.FileSystem.CopyDirectory(IO.Path.Combine(sHier, "Payload"), sZiel, True)
    End Sub
End Module
