''' <summary>
''' What the tests share: a fresh sample install for TelvoRia.ini to point at, the form shown as the
''' program shows it, and a timer that answers the dialogs the form opens.
''' </summary>
Friend Module Beispiel
    Friend ReadOnly Hier As String = Path.GetDirectoryName(GetType(Beispiel).Assembly.Location)
    Friend ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Hier, "..", "..", "..", "..", "stubs"))

    ''' <summary>
    ''' Lays a copy of stubs/FMGS with the Configure.exe stand-in, and the setup stand-in with its
    ''' payload, in a new folder, and writes TelvoRia.ini beside TelvoRia.exe to point at them with
    ''' the options named in cWahr True and the others False. Returns the folder.
    ''' </summary>
    Friend Function Anlegen(ByVal ParamArray cWahr As String()) As String
        Dim sOrdner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        FileIO.FileSystem.CopyDirectory(Stubs & "/FMGS", sOrdner & "/FMGS")
        File.Copy(Hier & "/Configure.exe", sOrdner & "/FMGS/Configure.exe")
        FileIO.FileSystem.CopyDirectory(Stubs & "/Setup/Payload", sOrdner & "/Setup/Payload")
        File.Copy(Hier & "/Setup.exe", sOrdner & "/Setup/Setup.exe")
        File.WriteAllText(sOrdner & "/Setup/InstallFolder.txt", sOrdner & "/FMGS")
        Dim sIni As String = ""
        For Each sZeile In {"[Folder]", "FMGSFolder=" & sOrdner & "/FMGS", "BackupFolder=" & sOrdner & "/Backup", "WinMergeFolder=" & Hier,
                            "[Option]", "Update", "[RestoreFolder]", "ExtrioerLights", "[RestoreFile]", "Starter", "EGPWS", "Aircraft", "Panel"}
            If Not sZeile.Contains("=") AndAlso Not sZeile.StartsWith("[") Then
                sZeile &= "=" & cWahr.Contains(sZeile)
            End If
            sIni &= sZeile & vbLf
        Next
        File.WriteAllText(Hier & "/TelvoRia.ini", sIni)
        Return sOrdner
    End Function

    ''' <summary>Shows a new main form, which runs its Load handler.</summary>
    Friend Function Zeigen() As TelvoRiar
        Dim oForm As New TelvoRiar
        oForm.Show()
        Return oForm
    End Function

    ''' <summary>
    ''' Runs aktion while a timer hands each modal dialog that opens to the next of cAntworten.
    ''' Fails unless every answer was given.
    ''' </summary>
    Friend Sub Beantworten(ByVal aktion As Action, ByVal ParamArray cAntworten As Action(Of Form)())
        Dim iNaechste As Integer = 0
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                    If oDialog IsNot Nothing AndAlso iNaechste < cAntworten.Length Then
                                        iNaechste += 1
                                        cAntworten(iNaechste - 1)(oDialog)
                                    End If
                                End Sub
        oTimer.Start()
        Try
            aktion()
        Finally
            oTimer.Dispose()
        End Try
        Assert.Equal(cAntworten.Length, iNaechste)
    End Sub

    ''' <summary>An answer that clicks the dialog's button with the text sKnopf.</summary>
    Friend Function Klick(ByVal sKnopf As String) As Action(Of Form)
        Return Sub(oDialog) Alle(oDialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = sKnopf).PerformClick()
    End Function

    Friend Function Alle(ByVal oControl As Control) As IEnumerable(Of Control)
        Return oControl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Alle(c)))
    End Function
End Module
