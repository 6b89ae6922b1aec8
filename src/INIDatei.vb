''' <summary>
''' Reads and writes the values of an INI file made of [Section] lines, each followed by its
''' Key=Value lines. Section and key names match regardless of case, as in Windows INI files.
''' </summary>
Public Class INIDatei
    Private ReadOnly sDatei As String

    Public Sub New(ByVal sDateiname As String)
        sDatei = sDateiname
    End Sub

    ''' <summary>
    ''' Returns the trimmed value of sSchluessel in sSektion, at most iGroesse - 1 characters long,
    ''' or sStandard when the file, the section or the key is missing.
    ''' </summary>
    Public Function WertLesen(ByVal sSektion As String, ByVal sSchluessel As String, ByVal sStandard As String, ByVal iGroesse As Integer) As String
        Dim cZeilen As List(Of String) = Zeilen()
        Dim iSchluessel As Integer
        Suchen(cZeilen, sSektion, sSchluessel, iSchluessel)
        If iSchluessel < 0 Then
            Return sStandard
        End If
        Dim sZeile As String = cZeilen(iSchluessel)
        Return Left(sZeile.Substring(sZeile.IndexOf("=") + 1).Trim(), iGroesse - 1)
    End Function

    ''' <summary>
    ''' Sets sSchluessel in sSektion to sWert. A missing key is added below its section's header, a
    ''' missing section at the end of the file. Every other line stays as it was.
    ''' </summary>
    Public Sub WertSchreiben(ByVal sSektion As String, ByVal sSchluessel As String, ByVal sWert As String)
        Dim cZeilen As List(Of String) = Zeilen()
        Dim iSchluessel As Integer
        Dim iSektion As Integer = Suchen(cZeilen, sSektion, sSchluessel, iSchluessel)
        If iSchluessel >= 0 Then
            cZeilen(iSchluessel) = sSchluessel & "=" & sWert
        ElseIf iSektion >= 0 Then
            cZeilen.Insert(iSektion + 1, sSchluessel & "=" & sWert)
        Else
            cZeilen.Add("[" & sSektion & "]")
            cZeilen.Add(sSchluessel & "=" & sWert)
        End If
        System.IO.File.WriteAllLines(sDatei, cZeilen)
    End Sub

    Private Function Zeilen() As List(Of String)
        If Not System.IO.File.Exists(sDatei) Then
            Return New List(Of String)
        End If
        Return New List(Of String)(System.IO.File.ReadAllLines(sDatei))
    End Function

    ''' <summary>
    ''' Returns the index of the header line of sSektion, or -1. iSchluessel gets the index of the
    ''' line of sSchluessel within that section, or -1.
    ''' </summary>
    Private Function Suchen(ByVal cZeilen As List(Of String), ByVal sSektion As String, ByVal sSchluessel As String, ByRef iSchluessel As Integer) As Integer
        Dim iSektion As Integer = -1
        iSchluessel = -1
        For i = 0 To cZeilen.Count - 1
            Dim sZeile As String = cZeilen(i).Trim()
            If sZeile.StartsWith("[") AndAlso sZeile.EndsWith("]") Then
                If iSektion >= 0 Then
                    Exit For
                End If
                If String.Equals(sZeile.Substring(1, sZeile.Length - 2).Trim(), sSektion, StringComparison.OrdinalIgnoreCase) Then
                    iSektion = i
                End If
            ElseIf iSektion >= 0 AndAlso sZeile.Contains("=") AndAlso String.Equals(sZeile.Substring(0, sZeile.IndexOf("=")).Trim(), sSchluessel, StringComparison.OrdinalIgnoreCase) Then
                iSchluessel = i
                Exit For
            End If
        Next
        Return iSektion
    End Function
End Class
