' Lists the backup archives in the configured backup folder and restores a chosen one over the
' application's data folder. On load, each .mmlb archive there has its backup.nfo extracted and
' parsed into a grid row. The chosen archive's path is kept in SelectedBackup, set by the grid
' handlers or by the path text box, whichever was used last. The restore button checks that path
' and starts the background worker, which replaces the database and covers with the archive's
' contents and compares the stored database version with the program's. The completion handler
' reports an error, or reloads Main's tables and closes unless an update was started.
Imports Ionic.Zip

Public Class Restore
    Public SelectedRow As Integer
    Public SelectedBackup As String
    Public DataDir As String

    Private Sub Restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        Me.GroupRestoreFolder.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.KryptonHeaderGroup1.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.PanelProgress.StateCommon.Color1 = Main.SkinActiveColor
        Me.dgBackupList.StateCommon.Background.Color1 = Main.SkinInactive1Color

        Dim OriginalHeading As String = Me.GroupRestoreFolder.ValuesSecondary.Heading
        Me.GroupRestoreFolder.ValuesSecondary.Heading = "Getting list of backups, please wait..."
        ' Showing the form and pumping messages paints the waiting heading before the folder scan
        ' blocks the UI thread.
        Me.Show()
        Application.DoEvents()

        Dim BackupPath As String = Main.ReadFromSettingsDatabase("BackupDir", My.Computer.FileSystem.SpecialDirectories.MyDocuments)

        If My.Computer.FileSystem.DirectoryExists(BackupPath) Then

            Dim FilesInFolder As New List(Of String)
            FilesInFolder = My.Computer.FileSystem.GetFiles(BackupPath).ToList

            Dim BackupFiles As New List(Of String)
            For Each File In FilesInFolder
                ' The match is case-sensitive on the full path, so only names ending in lower-case
                ' ".mmlb" are listed.
                If File.EndsWith(".mmlb") Then
                    BackupFiles.Add(File)
                End If
            Next

            For Each BackupFile As String In BackupFiles

                Using zip As ZipFile = ZipFile.Read(BackupFile)
                    Dim ZipItem As ZipEntry
                    For Each ZipItem In zip
                        If ZipItem.FileName = "backup.nfo" Then
                            ' Every archive's backup.nfo is extracted to the same path,
                            ' overwriting the one before, so the read below gets the copy just
                            ' extracted.
                            ZipItem.Extract(Database.DataPath, ExtractExistingFileAction.OverwriteSilently)
                        End If
                    Next
                End Using

                Dim lines As String = My.Computer.FileSystem.ReadAllText(Database.DataPath & "\backup.nfo")

                ' 15 is the length of "Date and time: ", so the date runs from just after that
                ' label up to "Description: ". It keeps any line break that lies between the two
                ' labels.
                Dim BackupDate As String = lines.Substring(lines.IndexOf("Date and time: ") + 15, lines.IndexOf("Description: ") - lines.IndexOf("Date and time: ") - 15)
                ' 13 is the length of "Description: ", so the description runs up to the "User: "
                ' label. The user at the next line takes everything after its 6-character label.
                Dim BackupDescription As String = lines.Substring(lines.IndexOf("Description: ") + 13, lines.IndexOf("User: ") - lines.IndexOf("Description: ") - 13)
                Dim BackupUser As String = lines.Substring(lines.IndexOf("User: ") + 6)


                ' The fourth cell holds the archive path, which the grid handlers read back as
                ' Cells(3).
                Me.dgBackupList.Rows.Add({BackupDate, BackupDescription, BackupUser, BackupFile})
            Next

            Me.GroupRestoreFolder.ValuesSecondary.Heading = OriginalHeading

        End If

        ' No row starts out chosen, so SelectedBackup stays empty until a row is clicked or a path
        ' is entered.
        Me.dgBackupList.ClearSelection()
    End Sub

    Private Sub btnBrowseFilepath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click
        ' Cancelling the dialog keeps the previous path and selection.
        If Me.OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Setting the text also raises TextChanged, so the handler below runs as well.
        Me.tbFilepath.Text = Me.OpenFileDialog1.FileName
        tbFilepath.StateCommon.Back.Color1 = Color.FromKnownColor(KnownColor.GradientActiveCaption)
        SelectedBackup = tbFilepath.Text
        Me.dgBackupList.ClearSelection()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub dgBackupList_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBackupList.CellClick
        ' The clicked row is chosen, also when the click leaves no cell selected. A click on a
        ' column header (row -1) chooses nothing.
        If e.RowIndex < 0 Then Exit Sub
        SelectedRow = e.RowIndex
        Me.dgBackupList.Rows(SelectedRow).Selected = True
        SelectedBackup = Me.dgBackupList.Rows(SelectedRow).Cells(3).Value
        ' A white text box marks the grid, not the typed path, as the source of SelectedBackup.
        tbFilepath.StateCommon.Back.Color1 = Color.White
    End Sub

    Private Sub dgBackupList_KyePressDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgBackupList.KeyDown
        ' The grid moves on from its current cell, which stays when the selection is cleared.
        If e.KeyCode = Keys.Down Then
            ' SelectedRow is set to the row the arrow key moves to, one past or before the current
            ' cell. Any other key keeps its last value, and that row is selected again.
            SelectedRow = dgBackupList.CurrentCellAddress.Y + 1
        End If

        If e.KeyCode = Keys.Up Then
            SelectedRow = dgBackupList.CurrentCellAddress.Y - 1
        End If

        ' The bounds check skips the last row on Down and the first row on Up, leaving
        ' SelectedBackup unchanged.
        If SelectedRow >= 0 And SelectedRow < Me.dgBackupList.Rows.Count Then
            Me.dgBackupList.Rows(SelectedRow).Selected = True
            SelectedBackup = Me.dgBackupList.Rows(SelectedRow).Cells(3).Value
        End If
        tbFilepath.StateCommon.Back.Color1 = Color.White
    End Sub

    ''' <summary>
    ''' This runs on TextChanged, so typing makes the text box the selection source, with the whole
    ''' typed path. The back colour marks which source is active.
    ''' </summary>
    Private Sub tbFilepath_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFilepath.TextChanged
        tbFilepath.StateCommon.Back.Color1 = Color.FromKnownColor(KnownColor.GradientActiveCaption)
        SelectedBackup = tbFilepath.Text
        Me.dgBackupList.ClearSelection()
    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        Dim HasError As Boolean
        ' In Visual Basic, a Nothing string also equals "", so this also catches the case where
        ' nothing was ever chosen.
        If SelectedBackup = "" Then
            MessageBox.Show("You need to select a backup to continue.", "No backup selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            HasError = True
        ElseIf Not My.Computer.FileSystem.FileExists(SelectedBackup) Then
            MessageBox.Show("The backupfile '" & SelectedBackup & "' does not exsist.", "No backup selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            HasError = True
        End If

        If Not HasError Then
            Dim Answer As DialogResult = MessageBox.Show("Are you sure you want to restore the selected backup? This will overwrite your current data", "Restore backup?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Answer = Windows.Forms.DialogResult.Yes Then
                ' The path is copied on the UI thread so the worker reads a plain field.
                DataDir = Database.DataPath

                ' Both buttons stay disabled while the worker runs, so a second restore cannot
                ' start and the form cannot close mid-restore. They are enabled again only on
                ' error.
                Me.btnAddFolder.Enabled = False
                Me.btnCancel.Enabled = False

                Me.PanelProgress.Show()
                LoadingCircle1.Active = True
                Application.DoEvents()
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub


    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The archive is opened before anything is deleted, so one that cannot be read leaves the
        ' current data in place.
        Dim zip As ZipFile = ZipFile.Read(SelectedBackup)

        ' The old database and covers are removed next, so files that are missing from the backup
        ' do not survive the restore.
        If My.Computer.FileSystem.FileExists(DataDir & "\Library.mdb") Then
            My.Computer.FileSystem.DeleteFile(DataDir & "\Library.mdb")
        End If

        If My.Computer.FileSystem.DirectoryExists(DataDir & "\Cover") Then
            My.Computer.FileSystem.DeleteDirectory((DataDir & "\Cover"), FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If

        Using zip
            Dim ZipItem As ZipEntry
            For Each ZipItem In zip
                ' Entries whose path resolves outside the data folder are skipped rather than
                ' extracted.
                If IsInsideFolder(DataDir, ZipItem.FileName) Then
                    ZipItem.Extract(DataDir, ExtractExistingFileAction.OverwriteSilently)
                End If
            Next
        End Using

        ' This reads the backup.nfo just extracted from the chosen archive into the data folder.
        Dim NfoInfo As String = My.Computer.FileSystem.ReadAllText(DataDir & "\backup.nfo")
        Dim DBVersion As Integer
        If NfoInfo.Contains("Database version: ") Then
            ' The four characters after the 18-character label are converted to an Integer. If the
            ' label is missing, the version is 0, so any higher program version starts the update.
            DBVersion = NfoInfo.Substring(NfoInfo.IndexOf("Database version: ") + 18, 4)
        Else
            DBVersion = 0
        End If

        Dim ApplicationVersion As String = My.Application.Info.Version.ToString

        ' Four characters starting at index 4 of the program's version string are compared with
        ' the stored version. For example, "2.0.0105.3" gives "0105", so a stored 104 starts the
        ' update.
        If DBVersion < ApplicationVersion.Substring(4, 4) Then
            MessageBox.Show("Your database is in an older version that the program files. The update process will now start.", "Update required", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Startup.RunUpdate()
            ' This sets CancellationPending, which the completion handler checks to skip the
            ' reload and leave the form open.
            Me.BackgroundWorker1.CancelAsync()
        End If

    End Sub

    ''' <summary>
    ''' Resolves the entry against the base folder and checks that the result still lies under it.
    ''' For example, with root C:\Data\, the entry Cover\a.jpg gives C:\Data\Cover\a.jpg, which
    ''' returns true, while ..\x gives C:\x, which returns false.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseDir As String, ByVal entryName As String) As Boolean
        Dim root As String = System.IO.Path.GetFullPath(If(String.IsNullOrEmpty(baseDir), ".", baseDir))
        If Not root.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            ' The trailing separator keeps a sibling such as C:\DataX from matching the prefix
            ' C:\Data.
            root &= System.IO.Path.DirectorySeparatorChar.ToString()
        End If
        Dim target As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(root, entryName))
        Return target.StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'The backgroundworker is finished
        If e.Error IsNot Nothing Then
            ' The restore failed: the form stays open, so another backup can be chosen.
            LoadingCircle1.Active = False
            Me.PanelProgress.Hide()
            Me.btnAddFolder.Enabled = True
            Me.btnCancel.Enabled = True
            MessageBox.Show("The backup could not be restored: " & e.Error.Message, "Restore failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not Me.BackgroundWorker1.CancellationPending Then
            LoadingCircle1.Active = False
            lbStatus.Text = "Backup successfully restored!"
            Application.DoEvents()
            ' The two-second pause blocks the UI thread so the success message stays visible
            ' before the form closes.
            Threading.Thread.Sleep(2000)
            ' Main's dataset is refilled from the restored database, so the main window shows the
            ' restored data.
            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
            ' The other tables are read anew too, so no row from before the restore is shown or
            ' written back over the restored one.
            Main.FilesTableAdapter.Fill(Main.LibraryDataSet.Files)
            Main.ListsTableAdapter.Fill(Main.LibraryDataSet.Lists)
            Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
            Main.FilenameConversionTableAdapter.Fill(Main.LibraryDataSet.FilenameConversion)
            Main.RentTableAdapter.Fill(Main.LibraryDataSet.Rent)
            Application.DoEvents()
            Me.Close()
        End If
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the restore help page through the shell, which uses the default browser.
        Process.Start("http://www.vendor.example/mymovielibrary/help.php?section=Restore_a_previously_created_backup")
    End Sub
End Class
