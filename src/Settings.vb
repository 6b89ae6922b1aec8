Public Class Settings

    ''' <summary>
    ''' Shows what TelvoRia.ini beside the .exe holds, each time the dialog opens. A missing option
    ''' shows as not checked.
    ''' </summary>
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oIniDatei = New INIDatei(My.Application.Info.DirectoryPath + "\TelvoRia.ini")
        TextBox1.Text = oIniDatei.WertLesen("Folder", "FMGSFolder", "", 1024)
        TextBox2.Text = oIniDatei.WertLesen("Folder", "BackupFolder", "", 1024)
        TextBox3.Text = oIniDatei.WertLesen("Folder", "WinMergeFolder", "", 1024)
        CheckBox1.Checked = oIniDatei.WertLesen("Option", "Update", "False", 1024)
        CheckBox2.Checked = oIniDatei.WertLesen("RestoreFolder", "ExtrioerLights", "False", 1024)
        CheckBox3.Checked = oIniDatei.WertLesen("RestoreFile", "Starter", "False", 1024)
        CheckBox4.Checked = oIniDatei.WertLesen("RestoreFile", "EGPWS", "False", 1024)
        CheckBox5.Checked = oIniDatei.WertLesen("RestoreFile", "Aircraft", "False", 1024)
        CheckBox6.Checked = oIniDatei.WertLesen("RestoreFile", "Panel", "False", 1024)
    End Sub

    ''' <summary>
    ''' Writes every value back to TelvoRia.ini, the options as "True" or "False", and closes.
    ''' Update re-reads the folders and restore options from the file; WinMergeFolder and the
    ''' Update option, which TelvoRiar reads only when it loads, are set here as well.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oIniDatei = New INIDatei(My.Application.Info.DirectoryPath + "\TelvoRia.ini")
        oIniDatei.WertSchreiben("Folder", "FMGSFolder", TextBox1.Text)
        oIniDatei.WertSchreiben("Folder", "BackupFolder", TextBox2.Text)
        oIniDatei.WertSchreiben("Folder", "WinMergeFolder", TextBox3.Text)
        oIniDatei.WertSchreiben("Option", "Update", CheckBox1.Checked)
        oIniDatei.WertSchreiben("RestoreFolder", "ExtrioerLights", CheckBox2.Checked)
        oIniDatei.WertSchreiben("RestoreFile", "Starter", CheckBox3.Checked)
        oIniDatei.WertSchreiben("RestoreFile", "EGPWS", CheckBox4.Checked)
        oIniDatei.WertSchreiben("RestoreFile", "Aircraft", CheckBox5.Checked)
        oIniDatei.WertSchreiben("RestoreFile", "Panel", CheckBox6.Checked)
        WinMergeFolder = TextBox3.Text
        DisableUpdate = CheckBox1.Checked
        Close()
    End Sub
End Class
