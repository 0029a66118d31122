''' <summary>
''' Backs up the movie library by zipping the library database, a generated info file and the Cover
''' folder into one archive at a user-chosen path. Load builds a default path from the saved backup
''' folder and the current time, and starts a backup at once when Main.AutoBackupNow is set.
''' CreateBackup checks the target, locks the form and starts the background worker. DoWork writes
''' the info file, builds the archive and deletes the info file. The completion handler judges
''' success by the absence of an error and the presence of the archive on disk.
''' </summary>
Public Class Backup

    ''' <summary>
    ''' Read once when the form is created, so every path in DoWork is built from this value.
    ''' </summary>
    Public DataPath As String = Database.DataPath

    Private Sub Backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Applies skin
        Me.BackColor = Main.SkinBackColor
        GroupAddFolder.StateCommon.Back.Color1 = Main.SkinInactive1Color
        PanelProgress.StateCommon.Color1 = Main.SkinActiveColor

        ' MyDocuments is passed as the second argument alongside the "BackupDir" key.
        Dim OutputDir As String = Main.ReadFromSettingsDatabase("BackupDir", My.Computer.FileSystem.SpecialDirectories.MyDocuments)

        'Creating a filename for the backup based on the time and date - example: "MyMovieLibraryBackup_2019.8.2_5.55.mmlb"

        Dim currentHour, currentMinutes As String
        currentHour = My.Computer.Clock.LocalTime.Hour
        currentMinutes = My.Computer.Clock.LocalTime.Minute
        ' The name is built before the zero padding below, so it uses the unpadded values: 5:05 on
        ' 2 August 2019 gives "2019.8.2_5.5". Only the time shown in tbDateTime gets the padding.
        Dim backupName As String = My.Computer.Clock.LocalTime.Date.Year & "." & _
                                   My.Computer.Clock.LocalTime.Date.Month & "." & _
                                   My.Computer.Clock.LocalTime.Date.Day & "_" & _
                                   currentHour & "." & _
                                   currentMinutes
        ' Hour and Minute were stored as strings, so they are converted back to a number to
        ' compare with 10.
        If Convert.ToDouble(currentHour) < 10 Then
            'Add a 0 in front to make the time nicer (ex: 7 -> 07)
            currentHour = "0" & currentHour
        End If
        If Convert.ToDouble(currentMinutes) < 10 Then
            'Add a 0 in front to make the time nicer (ex: 7 -> 07)
            currentMinutes = "0" & currentMinutes
        End If

        'Sets the text to the filepath textfield
        If OutputDir = "" Then
        Else
            ' With an empty OutputDir no file name is added, and the field stays empty.
            OutputDir = OutputDir & "\MyMovieLibraryBackup_" & backupName & ".mmlb"
        End If
        tbFilepath.Text = OutputDir

        'Sets the date and time inthe textbox
        tbDateTime.Text = My.Computer.Clock.LocalTime.Date & " - " & currentHour & ":" & currentMinutes

        ' With no user input, the description is fixed and the backup starts as soon as the form
        ' loads.
        If Main.AutoBackupNow = True Then
            tbDescription.Text = "Automatic backup on exit"
            CreateBackup()
        End If

    End Sub

    Private Sub btnBrowseFilepath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click

        'Displays the dialog
        SaveFileDialog1.FileName = tbFilepath.Text
        ' The dialog result is not checked. Setting FileName first means the current path is read
        ' back when nothing new is chosen.
        SaveFileDialog1.ShowDialog()

        'Displays next folder in the textbox
        tbFilepath.Text = SaveFileDialog1.FileName

    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        CreateBackup()
    End Sub

    Public Sub CreateBackup()

        Dim CancelSub As Boolean

        ' Only the parent folder must exist. The archive file is created by the zip save.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.GetParentPath(tbFilepath.Text)) = False Then
            CancelSub = True
            MessageBox.Show("The directory '" & My.Computer.FileSystem.GetParentPath(tbFilepath.Text) & "' does not exsist", "Cannot create backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf My.Computer.FileSystem.FileExists(tbFilepath.Text) = True Then
            Dim Overwrite As DialogResult = MessageBox.Show("The file '" & tbFilepath.Text & "' does already exsist." & vbNewLine & _
                                       "Do you want to overwrite the file", "File exist", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only an explicit No stops the backup. Yes lets the zip save replace the existing
            ' file.
            If Overwrite = DialogResult.No Then
                CancelSub = True
            End If
        End If

        If CancelSub = False Then

            ' Both buttons are disabled so the worker cannot be started a second time while it is
            ' busy.
            btnAddFolder.Enabled = False
            btnCancel.Enabled = False
            PanelProgress.Show()
            LoadingCircle1.Active = True
            lbStatus.Text = "Creating backup. Please wait..."
            ' Lets the progress panel and status text paint before the work begins.
            Application.DoEvents()

            BackgroundWorker1.RunWorkerAsync()

        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Close the form
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim dbversion As Integer = Main.ReadFromSettingsDatabase("DBversion", 0)
        ' The info file is overwritten each time. It records the database version, the time and
        ' description from the form, and the Windows user.
        My.Computer.FileSystem.WriteAllText(DataPath & "\backup.nfo", _
                                             "Database version: " & dbversion & vbCrLf & _
                                             "Date and time: " & tbDateTime.Text & vbCrLf & _
                                             "Description: " & tbDescription.Text & vbCrLf & _
                                             "User: " & My.User.Name, False)

        'Creates the backup
        Using zip As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile()
            ' An empty archive folder puts the file at the root of the zip. The covers keep their
            ' own Cover folder.
            zip.AddFile(DataPath & "\Library.mdb", "")
            zip.AddFile(DataPath & "\backup.nfo", "")
            zip.AddDirectory(DataPath & "\Cover", "\Cover")
            zip.Save(tbFilepath.Text)
        End Using

        'Deletes the nfo file
        My.Computer.FileSystem.DeleteFile(DataPath & "\backup.nfo")

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' This handler runs after DoWork has finished, whether or not it threw.
        LoadingCircle1.Active = False

        ' Success needs a worker that finished without an error and a file at the chosen path; an
        ' older file there does not count when the new one could not be written.
        If e.Error Is Nothing And My.Computer.FileSystem.FileExists(tbFilepath.Text) = True Then
            lbStatus.Text = "Backup successfully created!"
            Application.DoEvents()
            ' Sleeping blocks the form for two seconds so the success message can be read before
            ' the form closes.
            Threading.Thread.Sleep(2000)
            Me.Close()
        Else
            lbStatus.Text = "Error creating backup file!"
            lbStatus.StateCommon.ShortText.Color1 = Color.Red
            Application.DoEvents()
            Threading.Thread.Sleep(2000)
            ' On failure the form is returned to its editable state so the user can change the
            ' path and retry.
            PanelProgress.Hide()
            btnAddFolder.Enabled = True
            btnCancel.Enabled = True
        End If

    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help section on creating a backup in the default browser.
        System.Diagnostics.Process.Start("http://software.example/mymovielibrary/help.php?section=Create_a_backup_of_your_movie_library")
    End Sub
End Class
