''' <summary>
''' Runs the update from the main form on Beispiel's sample install and compares the results with
''' the originals under stubs and with the setup payload, using Gleich to compare whole file texts.
''' The update tests set Label2 and enable Button3 directly instead of using the file dialog. The
''' last two tests call CopyFolder directly and call the non-public FileCompare by reflection.
''' </summary>
Public Class UpdateTests

    Private Shared Sub Gleich(ByVal sErwartet As String, ByVal sDatei As String)
        Assert.Equal(File.ReadAllText(sErwartet), File.ReadAllText(sDatei))
    End Sub

    <Fact>
    Public Sub Update_BacksUpRunsSetupComparesRestoresAndDisablesTheUpdater()
        ' EGPWS and Panel stay False, so their files must come out as the payload's.
        Dim s As String = Anlegen("Update", "ExtrioerLights", "Starter", "Aircraft")
        Dim sNeu As String = Stubs & "/Setup/Payload"
        Using oForm = Zeigen()
            oForm.Label2.Text = s & "/Setup/Setup.exe"
            oForm.Button3.Enabled = True
            Beantworten(Sub() oForm.Button3.PerformClick(), Klick("Yes"))
            ' The backup path is BackupFolder, then the Configure version, then the machine name,
            ' and it must appear in the log exactly as built here.
            Dim sBackup As String = s & "/Backup\1.0.3.0\" & Environment.MachineName
            For Each sZeile In {"Create Backup in " & sBackup, "clean.air has different size!", "A320_200_CFM_NoVC.mdl is identically.",
                                "EGPWS_WXR.ini is not identically", "Update done!", "Disable Updater.exe"}
                Assert.Contains(sZeile, oForm.RichTextBox1.Text)
            Next
            Gleich(Stubs & "/FMGS/Aircraft/A320/clean.air", sBackup & "/Aircraft/A320/clean.air")
            ' Restored options return to their pre-update content: Starter, Aircraft.cfg and the
            ' exterior lights.
            Gleich(Stubs & "/FMGS/starter.ini", s & "/FMGS/Starter.ini")
            Gleich(Stubs & "/FMGS/Aircraft/A320/Aircraft.cfg", s & "/FMGS/Aircraft/A320/Aircraft.cfg")
            Gleich(Stubs & "/FMGS/ExteriorLights/lights.ini", s & "/FMGS/ExteriorLights/lights.ini")
            ' With Aircraft restored, the payload's Aircraft.cfg is kept beside it as
            ' Aircraft.sec, and panel.cfg stays the new one because Panel was off.
            Gleich(sNeu & "/Aircraft/A320/Aircraft.cfg", s & "/FMGS/Aircraft/A320/Aircraft.sec")
            Gleich(sNeu & "/Aircraft/A320/panel/panel.cfg", s & "/FMGS/Aircraft/A320/panel/panel.cfg")
            Gleich(sNeu & "/EGPWS_WXR.ini", s & "/FMGS/EGPWS_WXR.ini")
            ' Disabling the updater leaves its content as updater.sec, with no updater.exe.
            Gleich(Stubs & "/FMGS/updater.exe", s & "/FMGS/updater.sec")
            Assert.False(File.Exists(s & "/FMGS/updater.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub Update_WithoutVersion_StopsWithItsMessageAndChangesNothing()
        Dim s As String = Anlegen("Update", "Starter")
        Using oForm = Zeigen()
            oForm.Label2.Text = s & "/Setup/Setup.exe"
            oForm.Button3.Enabled = True
            ' An empty version box must stop the update before any backup or file change; OK
            ' answers the message.
            oForm.TextBox1.Text = ""
            Beantworten(Sub() oForm.Button3.PerformClick(), Klick("OK"))
            Assert.Equal("", oForm.RichTextBox1.Text)
        End Using
        Assert.False(Directory.Exists(s & "/Backup"))
        Gleich(Stubs & "/FMGS/starter.ini", s & "/FMGS/starter.ini")
        Assert.True(File.Exists(s & "/FMGS/updater.exe"))
    End Sub

    <Fact>
    Public Sub CopyFolder_WithoutOverwriteKeepsFilesAndSkipsItsOwnDestination()
        Dim s As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(s & "/A/B")
        Directory.CreateDirectory(s & "/A/C")
        File.WriteAllText(s & "/A/x.txt", "source")
        File.WriteAllText(s & "/A/C/y.txt", "source")
        File.WriteAllText(s & "/A/B/x.txt", "kept")
        Using oForm As New TelvoRiar
            ' Copies A into its own subfolder B: the x.txt already in B must survive without
            ' overwrite, C is still copied, and B must not be copied into itself.
            oForm.CopyFolder(s & "/A", s & "/A/B", True, False)
        End Using
        Assert.Equal("kept", File.ReadAllText(s & "/A/B/x.txt"))
        Assert.Equal("source", File.ReadAllText(s & "/A/B/C/y.txt"))
        Assert.False(Directory.Exists(s & "/A/B/B"))
    End Sub

    <Fact>
    Public Sub FileCompare_GivesErrorForAMissingFile()
        Dim oFileCompare = GetType(TelvoRiar).GetMethod("FileCompare", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using oForm As New TelvoRiar
            ' A missing second file makes FileCompare return the text Error.
            Assert.Equal("Error", oFileCompare.Invoke(oForm, {Stubs & "/FMGS/starter.ini", Stubs & "/FMGS/missing.ini"}).ToString())
        End Using
    End Sub
End Class
