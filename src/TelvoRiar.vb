' Drives an update of an installation folder: it backs up the folder, runs a chosen setup program,
' then copies selected files back from the backup. The Load handler reads folder paths and options
' from TelvoRia.ini through INIDatei.WertLesen, fills in the detected version and sets
' HasAircraft. The Button2 handler picks the setup executable and enables Button3. The Button3
' handler does the work in order: Rekursiv counts files to size the progress bar, CopyFolder fills
' the backup and advances that bar, the setup runs to completion, FileCompare reports on three
' files, and the restore steps copy backup files back. Paths and flags are kept in variables
' shared by these handlers.
Imports System.IO

Public Class TelvoRiar

    ''' <summary>
    ''' Result of FileCompare; Error covers both a missing file and any exception raised while
    ''' comparing.
    ''' </summary>
    Private Enum FileCompareStatus
        Identical
        SizeDifferent
        ContentDifferent
        [Error]
    End Enum

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Settings.ShowDialog()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The chosen path goes into Label2, which the Button3 handler later starts as the setup
        ' program.
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Title = "Evnolia Setup"
        OpenFileDialog1.Filter = "Program|*.exe"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label2.Text = OpenFileDialog1.FileName
        End If
        ' Cancelling the dialog leaves Label2 unchanged, so a path picked earlier keeps Button3
        ' enabled; nothing here ever disables Button3.
        If Not Label2.Text = "" Then
            Button3.Enabled = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' The version text becomes part of the backup path, so an empty box stops the run
            ' before anything is copied or deleted.
            If TextBox1.Text = "" Then
                MsgBox("You must enter a detected version" & vbCrLf & "If not automatically recognized", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim sInifile As String
            sInifile = My.Application.Info.DirectoryPath + "\TelvoRia.ini"
            Dim oIniDatei = New INIDatei(sInifile)

            ' The ini is read again here rather than relying on Load, so changes made to it since
            ' the form opened take effect for this run.
            FMGSFolder = oIniDatei.WertLesen("Folder", "FMGSFolder", "", 1024)
            BackupFolder = oIniDatei.WertLesen("Folder", "BackupFolder", "", 1024)
            ' Each version and machine gets its own backup: a base of D:\Bak, version 2.1 and
            ' machine PC1 give D:\Bak\2.1\PC1.
            BackupFolder = BackupFolder & "\" & TextBox1.Text & "\" & Environment.MachineName

            ' These four values are used below as Boolean conditions; stored text that does not
            ' convert to Boolean raises an error that the Catch at the end reports.
            RestoreLights = oIniDatei.WertLesen("RestoreFolder", "ExtrioerLights", "", 1024)
            RestoreStarter = oIniDatei.WertLesen("RestoreFile", "Starter", "", 1024)
            RestoreEGPWS = oIniDatei.WertLesen("RestoreFile", "EGPWS", "", 1024)
            RestoreCFG = oIniDatei.WertLesen("RestoreFile", "Aircraft", "", 1024)
            RestorePanel = oIniDatei.WertLesen("RestoreFile", "Panel", "", 1024)

            ' Rekursiv adds every file in the tree to FileCount; when the folder is missing the
            ' count stays 0 and so does the bar's Maximum.
            Dim dirInfo As New IO.DirectoryInfo(FMGSFolder)
            FileCount = 0
            If My.Computer.FileSystem.DirectoryExists(FMGSFolder) Then
                Rekursiv(dirInfo)
            End If
            ToolStripProgressBar1.Maximum = FileCount

            NotEmpty = False
            ' starter.ini inside the backup folder is taken as the sign that a backup already
            ' exists there.
            If My.Computer.FileSystem.FileExists(BackupFolder & "\starter.ini") Then
                NotEmpty = True
            End If

            ' Answering No keeps the old backup; CopyFolder below then overwrites same-named files
            ' and leaves files absent from the source in place.
            If NotEmpty Then
                Dim DeleteBackup = MessageBox.Show("Backup folder contains data, delete", "Warning", MessageBoxButtons.YesNo)
                If DeleteBackup = DialogResult.Yes Then
                    RichTextBox1.Text = RichTextBox1.Text & "Delete old Backup" & vbCrLf
                    RichTextBox1.Refresh()
                    ' Deleting and recreating empties the folder, so the backup holds only files
                    ' from this run.
                    My.Computer.FileSystem.DeleteDirectory(BackupFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    My.Computer.FileSystem.CreateDirectory(BackupFolder)
                End If
            End If

            ToolStripProgressBar1.Visible = True
            RichTextBox1.Text = RichTextBox1.Text & "Create Backup in " & BackupFolder & vbCrLf
            RichTextBox1.Refresh()
            CopyFolder(FMGSFolder, BackupFolder, True, True)
            RichTextBox1.Text = RichTextBox1.Text & "Backup done" & vbCrLf & "starting Evnolia Setup" & vbCrLf
            RichTextBox1.Refresh()
            Dim oStartInfo = New ProcessStartInfo
            oStartInfo.FileName = Label2.Text
            Dim oSetup As Process = Process.Start(oStartInfo)
            ' WaitForExit blocks this handler, and with it the form, until the setup process ends,
            ' so the comparisons below see the installed files.
            oSetup.WaitForExit()
            RichTextBox1.Text = RichTextBox1.Text & "Evnolia Setup done" & vbCrLf & "Reading Restore Options" & vbCrLf
            RichTextBox1.Refresh()
            ToolStripProgressBar1.Visible = False
            ToolStripProgressBar1.Value = 0

            RichTextBox1.Text = RichTextBox1.Text & "Starting compare for clean.air" & vbCrLf
            Dim sOldclean = BackupFolder & "\Aircraft\A320\clean.air"
            Dim sNewclean = FMGSFolder & "\Aircraft\A320\clean.air"
            ' Comparing with the backup copy shows whether setup changed the file; only an
            ' identical result sets airFile.
            Select Case (FileCompare(sOldclean, sNewclean))
                Case FileCompareStatus.Identical
                    RichTextBox1.Text = RichTextBox1.Text & "clean.air is identically." & vbCrLf
                    airFile = True
                Case FileCompareStatus.SizeDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "clean.air has different size!" & vbCrLf
                Case FileCompareStatus.ContentDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "clean.air is not identically!" & vbCrLf
                Case FileCompareStatus.Error
                    RichTextBox1.Text = RichTextBox1.Text & "Error on compare!" & vbCrLf
            End Select

            RichTextBox1.Text = RichTextBox1.Text & "Starting compare for A320_200_CFM_NoVC.mdl" & vbCrLf
            Dim sOldmodel = BackupFolder & "\Aircraft\A320\model\A320_200_CFM_NoVC.mdl"
            Dim sNewmodel = FMGSFolder & "\Aircraft\A320\model\A320_200_CFM_NoVC.mdl"
            Select Case (FileCompare(sOldmodel, sNewmodel))
                Case FileCompareStatus.Identical
                    RichTextBox1.Text = RichTextBox1.Text & "A320_200_CFM_NoVC.mdl is identically." & vbCrLf
                    mdlFile = True
                Case FileCompareStatus.SizeDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "A320_200_CFM_NoVC.mdl has different size!" & vbCrLf
                Case FileCompareStatus.ContentDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "A320_200_CFM_NoVC.mdl is not identically!" & vbCrLf
                Case FileCompareStatus.Error
                    RichTextBox1.Text = RichTextBox1.Text & "Error on compare!" & vbCrLf
            End Select

            ' Unlike the two checks above, this one sets no flag and logs no starting line.
            Dim sOldEGPWS = BackupFolder & "\EGPWS_WXR.ini"
            Dim sNewEGPWS = FMGSFolder & "\EGPWS_WXR.ini"
            Select Case (FileCompare(sOldEGPWS, sNewEGPWS))
                Case FileCompareStatus.Identical
                    RichTextBox1.Text = RichTextBox1.Text & "EGPWS_WXR.ini is identically." & vbCrLf
                Case FileCompareStatus.SizeDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "EGPWS_WXR.ini has different size!" & vbCrLf
                Case FileCompareStatus.ContentDifferent
                    RichTextBox1.Text = RichTextBox1.Text & "EGPWS_WXR.ini is not identically" & vbCrLf
                Case FileCompareStatus.Error
                    RichTextBox1.Text = RichTextBox1.Text & "Error on compare!" & vbCrLf
            End Select

            ' Aircraft.sec is removed first because CopyFile without an overwrite argument fails
            ' when the target already exists.
            If HasAircraft Then
                If My.Computer.FileSystem.FileExists(FMGSFolder & "\Aircraft\A320\Aircraft.sec") Then
                    My.Computer.FileSystem.DeleteFile(FMGSFolder & "\Aircraft\A320\Aircraft.sec", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
            End If
            If HasAircraft Then
                ' The newly installed Aircraft.cfg is saved as Aircraft.sec before RestoreCFG may
                ' replace Aircraft.cfg with the backup copy, so both versions remain for the
                ' compare offered later.
                My.Computer.FileSystem.CopyFile(FMGSFolder & "\Aircraft\A320\Aircraft.cfg", FMGSFolder & "\Aircraft\A320\Aircraft.sec")
                RichTextBox1.Text = RichTextBox1.Text & "Create Aircraft.sec from new Aircraft.cfg" & vbCrLf
                RichTextBox1.Refresh()
                ' The lights folder is restored only when HasAircraft is also true.
                If RestoreLights Then
                    CopyFolder(BackupFolder & "\ExteriorLights", FMGSFolder & "\ExteriorLights", True, True)
                    RichTextBox1.Text = RichTextBox1.Text & "Restore Lights Folder" & vbCrLf
                    RichTextBox1.Refresh()
                End If
            End If
            ' Each restore deletes the installed file, then copies the backup one in, since
            ' CopyFile does not overwrite by default; if either file is missing, the error ends
            ' the run through the Catch.
            If RestoreStarter Then
                My.Computer.FileSystem.DeleteFile(FMGSFolder & "\starter.ini", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.CopyFile(BackupFolder & "\starter.ini", FMGSFolder & "\Starter.ini")
                RichTextBox1.Text = RichTextBox1.Text & "Restore Starter.ini" & vbCrLf
                RichTextBox1.Refresh()
            End If
            If RestoreEGPWS Then
                My.Computer.FileSystem.DeleteFile(FMGSFolder & "\EGPWS_WXR.ini", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.CopyFile(BackupFolder & "\EGPWS_WXR.ini", FMGSFolder & "\EGPWS_WXR.ini")
                RichTextBox1.Text = RichTextBox1.Text & "Restore EGPWS_WXR.ini" & vbCrLf
                RichTextBox1.Refresh()
            End If
            If RestoreCFG And HasAircraft Then
                My.Computer.FileSystem.DeleteFile(FMGSFolder & "\Aircraft\A320\Aircraft.cfg", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.CopyFile(BackupFolder & "\Aircraft\A320\Aircraft.cfg", FMGSFolder & "\Aircraft\A320\Aircraft.cfg")
                RichTextBox1.Text = RichTextBox1.Text & "Restore Aicraft.cfg" & vbCrLf
                RichTextBox1.Refresh()
            End If
            If RestorePanel And HasAircraft Then
                My.Computer.FileSystem.DeleteFile(FMGSFolder & "\Aircraft\A320\panel\panel.cfg", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                My.Computer.FileSystem.CopyFile(BackupFolder & "\Aircraft\A320\panel\panel.cfg", FMGSFolder & "\Aircraft\A320\panel\panel.cfg")
                RichTextBox1.Text = RichTextBox1.Text & "Restore Panel.cfg" & vbCrLf
                RichTextBox1.Refresh()
            End If
            RichTextBox1.Text = RichTextBox1.Text & "Update done!" & vbCrLf
            RichTextBox1.Refresh()

            If HasAircraft Then
                Dim CompareCFG = False
                CompareCFG = MsgBox("Do you want to compare the old and new Aircraft.cfg?", MsgBoxStyle.YesNo, "Compare") = MsgBoxResult.Yes
                If CompareCFG Then
                    ' The compare tool is started without waiting, showing the restored
                    ' Aircraft.cfg beside Aircraft.sec, the cfg that setup installed.
                    Dim Winmerge = WinMergeFolder & "\winmergeu.exe"
                    Dim oCheck As New Process
                    oCheck.StartInfo.FileName = Winmerge
                    ' Each path is wrapped in quote characters so spaces in FMGSFolder do not
                    ' split the arguments.
                    oCheck.StartInfo.Arguments = Chr(34) & FMGSFolder & "\Aircraft\A320\Aircraft.cfg" & Chr(34) & " " & Chr(34) & FMGSFolder & "\Aircraft\A320\Aircraft.sec" & Chr(34)
                    oCheck.Start()
                End If
            End If

            ' Disabling the updater renames updater.exe to updater.sec by copy then delete; any
            ' old updater.sec is removed first so the copy can succeed.
            If DisableUpdate Then
                If My.Computer.FileSystem.FileExists(FMGSFolder & "\updater.sec") Then
                    My.Computer.FileSystem.DeleteFile(FMGSFolder & "\updater.sec", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
                My.Computer.FileSystem.CopyFile(FMGSFolder & "\updater.exe", FMGSFolder & "\updater.sec")
                My.Computer.FileSystem.DeleteFile(FMGSFolder & "\updater.exe", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                RichTextBox1.Text = RichTextBox1.Text & "Disable Updater.exe" & vbCrLf
            End If

        Catch
            ' Any failure stops the run at that step and shows the error text; steps already done,
            ' such as deleting the old backup, stay done.
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Close()
    End Sub

    ''' <summary>
    ''' Counts files depth-first: 2 files at the top and 3 in one subfolder add 5 to FileCount.
    ''' FileCount is not reset here, so the caller zeroes it first.
    ''' </summary>
    Private Sub Rekursiv(ByVal oDir As IO.DirectoryInfo)
        For Each oFile As IO.FileInfo In oDir.GetFiles
            FileCount = FileCount + 1
        Next

        For Each oSubdir As IO.DirectoryInfo In oDir.GetDirectories
            Rekursiv(oSubdir)
        Next
    End Sub

    Private Sub TelvoRiar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "Evnolia Updater v1.04"
        Dim sInifile As String
        sInifile = My.Application.Info.DirectoryPath + "\TelvoRia.ini"
        Dim oIniDatei = New INIDatei(sInifile)
        FMGSFolder = oIniDatei.WertLesen("Folder", "FMGSFolder", "", 1024)
        BackupFolder = oIniDatei.WertLesen("Folder", "BackupFolder", "", 1024)
        WinMergeFolder = oIniDatei.WertLesen("Folder", "WinMergeFolder", "", 1024)
        ' DisableUpdate receives the Update option as read from the ini; the Button3 handler tests
        ' it as a Boolean.
        DisableUpdate = oIniDatei.WertLesen("Option", "Update", "", 1024)

        Dim oFileVersion As FileVersionInfo
        ' The detected version is the FileVersion of Configure.exe in FMGSFolder. Without that file
        ' the box stays empty. The user can edit or fill it in before updating.
        If File.Exists(FMGSFolder & "\Configure.exe") Then
            oFileVersion = FileVersionInfo.GetVersionInfo(FMGSFolder & "\Configure.exe")
            NewVersion = oFileVersion.FileVersion
        End If
        TextBox1.Text = NewVersion
        MyComputer = System.Environment.MachineName
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Visible = False
        ' HasAircraft is only ever set to True here, never cleared; it gates every step that
        ' touches Aircraft\A320.
        If Directory.Exists(FMGSFolder & "\Aircraft") Then
            HasAircraft = True
        End If
    End Sub

    ''' <summary>
    ''' Decides equality in two stages: lengths first, then a hash of each file's full content.
    ''' </summary>
    Private Function FileCompare(ByVal sFile1 As String, ByVal sFile2 As String) As FileCompareStatus
        ' A missing file on either side gives Error rather than a difference.
        If File.Exists(sFile1) AndAlso File.Exists(sFile2) Then
            Try
                ' Files of unequal length cannot match, so the hashing is skipped for them.
                If (New System.IO.FileInfo(sFile1).Length <> New System.IO.FileInfo(sFile2).Length) Then
                    Return FileCompareStatus.SizeDifferent
                End If
                ' HashAlgorithm.Create with no name returns the framework's default algorithm; the
                ' same instance hashes both files so the results are comparable.
                Dim Algorithm As System.Security.Cryptography.HashAlgorithm = System.Security.Cryptography.HashAlgorithm.Create
                ' FileStream with only FileMode.Open requests read and write access, so a
                ' read-only or locked file throws and the result is Error.
                Dim oStream As System.IO.FileStream = New System.IO.FileStream(sFile1, System.IO.FileMode.Open)
                Dim Hash1 As Byte() = Algorithm.ComputeHash(oStream)
                oStream.Close()
                oStream = New System.IO.FileStream(sFile2, System.IO.FileMode.Open)
                Dim Hash2 As Byte() = Algorithm.ComputeHash(oStream)
                oStream.Close()
                ' The hashes are compared as hex text from BitConverter; equal text means equal
                ' hash bytes.
                If System.BitConverter.ToString(Hash1) = System.BitConverter.ToString(Hash2) Then
                    Return FileCompareStatus.Identical
                Else
                    Return FileCompareStatus.ContentDifferent
                End If
            Catch ex As Exception
                Return FileCompareStatus.Error
            End Try
        End If
        Return FileCompareStatus.Error
    End Function

    ''' <summary>
    ''' Copies sSrcPath into sDestPath, creating destination folders as needed, and advances the
    ''' progress bar once for each copied file.
    ''' </summary>
    Public Sub CopyFolder(ByVal sSrcPath As String, ByVal sDestPath As String, Optional ByVal bSubFolder As Boolean = True, Optional ByVal bOverWrite As Boolean = True)
        If Not System.IO.Directory.Exists(sDestPath) Then
            System.IO.Directory.CreateDirectory(sDestPath)
        End If
        Dim cFiles As String() = IO.Directory.GetFiles(sSrcPath)
        Dim cFolder As String()
        Dim sFileName As String, sFolderName As String
        For i = 0 To cFiles.Length - 1
            ' The file name is the last part of the path, after the system's separator.
            sFileName = System.IO.Path.GetFileName(cFiles(i))
            ' With bOverWrite False an existing target is skipped and does not advance the bar;
            ' otherwise File.Copy replaces it.
            If bOverWrite Or Not System.IO.File.Exists(sDestPath & "\" & sFileName) Then
                System.IO.File.Copy(cFiles(i), sDestPath & "\" & sFileName, True)
                ' The cap keeps Value within the Maximum taken from FileCount; setting Value above
                ' Maximum would throw.
                If ToolStripProgressBar1.Value < ToolStripProgressBar1.Maximum Then
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                End If
            End If
        Next
        If bSubFolder Then
            cFolder = IO.Directory.GetDirectories(sSrcPath)
            For i = 0 To cFolder.Length - 1
                ' Skipping a subfolder equal to sDestPath stops endless recursion when the
                ' destination lies inside the source: copying C:\A to C:\A\Bak skips C:\A\Bak. The
                ' test compares exact text, so the same folder written differently is not skipped.
                If cFolder(i) <> sDestPath Then
                    sFolderName = System.IO.Path.GetFileName(cFolder(i))
                    ' Subfolders always recurse with bSubFolder True; only bOverWrite is passed
                    ' through.
                    CopyFolder(cFolder(i), sDestPath & "\" & sFolderName, True, bOverWrite)
                End If
            Next
        End If
    End Sub

End Class
