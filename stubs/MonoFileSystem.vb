' Stand-in for one member of Mono's Visual Basic runtime, built into TelvoRia only where the OS is not
' Windows. There My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) treats the file as a
' folder and throws DirectoryNotFoundException. My.Computer.FileSystem therefore hands on to the shared
' Microsoft.VisualBasic.FileIO.FileSystem, whose members of the same names and arguments work.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As Microsoft.VisualBasic.FileIO.FileSystem
            Get
                Return New Microsoft.VisualBasic.FileIO.FileSystem
            End Get
        End Property
    End Class
End Namespace
