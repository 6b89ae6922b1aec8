''' <summary>
''' Keeps program-wide paths and option flags as public module fields that any code can read or set,
''' and offers a byte-by-byte file comparison. Every field starts as an empty string, False or zero,
''' except egpwsFile, which starts True.
''' </summary>
Module Globale_Variablen
    Public Homedir As String = ""
    Public FMGSFolder As String = ""
    Public BackupFolder As String = ""
    Public WinMergeFolder As String = ""
    Public RestoreAircraft As Boolean = False
    Public RestoreLights As Boolean = False
    Public RestoreHardware As Boolean = False
    Public RestoreStarter As Boolean = False
    Public RestoreEGPWS As Boolean = False
    Public RestoreCFG As Boolean = False
    Public RestorePanel As Boolean = False
    Public NotEmpty As Boolean = False
    Public NewVersion As String = ""
    Public MyComputer As String = ""
    Public HasAircraft As Boolean = False
    Public FileCount As Integer = 0
    Public airFile As Boolean = False
    Public mdlFile As Boolean = False
    Public egpwsFile As Boolean = True
    Public DisableUpdate As Boolean = False
    ''' <summary>
    ''' Returns True only for two files of equal length and identical bytes; a file that cannot be
    ''' opened throws instead of returning False.
    ''' </summary>
    Public Function MyCompareFiles(filePathOne As String, filePathTwo As String) As Boolean
        ' Using closes both streams also when the second open or a read throws.
        Using stream1 As New System.IO.FileStream(filePathOne, System.IO.FileMode.Open, System.IO.FileAccess.Read),
              stream2 As New System.IO.FileStream(filePathTwo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim result As Boolean

            ' Unequal lengths decide the result without reading a byte.
            If stream1.Length <> stream2.Length Then
                stream1.Close()
                stream2.Close()
                result = False
            Else
                result = True
                Dim val1 As Int32
                Dim val2 As Int32
                Do
                    val1 = stream1.ReadByte()
                    val2 = stream2.ReadByte()

                    If val1 <> val2 Then
                        result = False
                        Exit Do
                    End If
                Loop Until val1 = -1
                stream1.Close()
                stream2.Close()
            End If

            Return result
        End Using
    End Function
End Module
