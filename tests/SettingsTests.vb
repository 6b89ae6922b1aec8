''' <summary>
''' Opens the Settings dialog twice from the main form's Button1, answering it by timer. The first
''' pass saves edited values; the second checks that a new form picks up the saved WinMergeFolder
''' and Update option, that the dialog shows the file's current values, and that Cancel leaves the
''' file unchanged.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub Settings_SavesWhatTelvoRiarReadsShowsTheFileAndCancelWritesNothing()
        Dim sIni As String = Hier & "/TelvoRia.ini"
        Anlegen()
        Using oForm = Zeigen()
            Beantworten(Sub() oForm.Button1.PerformClick(),
                        Sub(oDialog)
                            Dim oSettings = CType(oDialog, Settings)
                            oSettings.TextBox3.Text = "/winmerge"
                            oSettings.CheckBox1.Checked = True
                            oSettings.CheckBox6.Checked = True
                            Klick("Save")(oDialog)
                        End Sub)
        End Using
        Dim oIniDatei As New INIDatei(sIni)
        Assert.Equal("True", oIniDatei.WertLesen("RestoreFile", "Panel", "", 1024))
        ' Starter was neither set True by Anlegen nor ticked in the dialog, so Save writes False.
        Assert.Equal("False", oIniDatei.WertLesen("RestoreFile", "Starter", "", 1024))

        ' Changed straight in the file after saving, so the second dialog has to show this value
        ' rather than one it kept from the first.
        oIniDatei.WertSchreiben("Folder", "BackupFolder", "/changed")
        Dim sVorher As String = File.ReadAllText(sIni)
        Dim sGezeigt As String = ""
        Using oForm = Zeigen()
            Assert.Equal("/winmerge", WinMergeFolder)
            Assert.True(DisableUpdate)
            Beantworten(Sub() oForm.Button1.PerformClick(),
                        Sub(oDialog)
                            Dim oSettings = CType(oDialog, Settings)
                            sGezeigt = oSettings.TextBox2.Text & " " & oSettings.TextBox3.Text & " " & oSettings.CheckBox6.Checked
                            oSettings.TextBox3.Text = "/other"
                            Klick("Cancel")(oDialog)
                        End Sub)
        End Using
        Assert.Equal("/changed /winmerge True", sGezeigt)
        Assert.Equal(sVorher, File.ReadAllText(sIni))
    End Sub
End Class
