''' <summary>
''' Backup and Restore, opened from the main window over a new library (MainWindowLibrary) whose
''' BackupDir setting is a folder of that library.
''' </summary>
<Collection("Main window")>
Public Class BackupRestoreTests
    Implements IDisposable

    Private ReadOnly Main As My_Movie_Library.Main = NewLibraryWindow()
    Private ReadOnly Library As String = My_Movie_Library.Database.DataPath
    Private ReadOnly Backups As String = Path.Combine(Library, "Backups")

    Public Sub New()
        Directory.CreateDirectory(Backups)
        SetSetting("BackupDir", Backups)
        AddTestMovie("Alpha", "2001")
        AddTestMovie("Beta", "2005")
        File.WriteAllBytes(Path.Combine(Library, "Cover", "1.jpg"), {1, 2, 3})
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DropWindow()
    End Sub

    ''' <summary>
    ''' Clicks Button on the main window and hands its dialog to Act, which starts the dialog's job;
    ''' the dialog closes itself when done, or is closed after 30 seconds so that the test fails.
    ''' Restore's Load shows the dialog and pumps messages before it lists the backups under a
    ''' "Getting list" heading: Act waits for the list.
    ''' </summary>
    Private Sub InDialog(ByVal Button As Button, ByVal Act As Action(Of Form))
        Using Limit As New Timer With {.Interval = 30000}, Loaded As New Timer With {.Interval = 100}
            WhileDialogOpen(Sub() ClickButton(Main, Button),
                            Sub(Dialog)
                                AddHandler Limit.Tick, Sub() Dialog.Close()
                                Limit.Start()
                                AddHandler Loaded.Tick, Sub()
                                                            If TypeOf Dialog Is My_Movie_Library.Restore AndAlso DirectCast(Dialog, My_Movie_Library.Restore).GroupRestoreFolder.ValuesSecondary.Heading.StartsWith("Getting list") Then Return
                                                            Loaded.Stop()
                                                            Act(Dialog)
                                                        End Sub
                                Loaded.Start()
                            End Sub)
        End Using
    End Sub

    ''' <summary>Backs up with "Backup now" and Description.</summary>
    Private Sub BackUp(ByVal Description As String)
        InDialog(Main.btnBackup, Sub(Dialog)
                                     Dim Backup = DirectCast(Dialog, My_Movie_Library.Backup)
                                     Backup.tbDescription.Text = Description
                                     Backup.btnAddFolder.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>
    ''' "Backup now" writes a .mmlb file named by the date in the BackupDir folder, holding
    ''' Library.mdb, backup.nfo with the description, and the Cover folder's files.
    ''' </summary>
    <Fact>
    Public Sub BackupNowWritesTheArchive()
        BackUp("Before the change")
        Dim Written = Directory.GetFiles(Backups)
        Assert.Single(Written)
        Assert.Matches("MyMovieLibraryBackup_\d+\.\d+\.\d+_\d+\.\d+\.mmlb$", Written(0))
        Using Zip = Ionic.Zip.ZipFile.Read(Written(0))
            Assert.Equal({"Cover/", "Cover/1.jpg", "Library.mdb", "backup.nfo"}, Zip.EntryFileNames.OrderBy(Function(Name) Name, StringComparer.Ordinal))
            Using Saved As New MemoryStream()
                Zip("Library.mdb").Extract(Saved)
                Assert.Equal(File.ReadAllBytes(Path.Combine(Library, "Library.mdb")), Saved.ToArray())
            End Using
            Using Nfo As New MemoryStream()
                Zip("backup.nfo").Extract(Nfo)
                Dim Info = Text.Encoding.UTF8.GetString(Nfo.ToArray())
                Assert.Contains("Database version: 1053" & vbCrLf, Info)
                Assert.Contains("Description: Before the change" & vbCrLf, Info)
            End Using
        End Using
        Assert.False(File.Exists(Path.Combine(Library, "backup.nfo")))
    End Sub

    ''' <summary>
    ''' Overwriting an earlier backup when the new archive cannot be made (the library has no Cover
    ''' folder) reports the error and keeps the dialog open.
    ''' </summary>
    <Fact>
    Public Sub BackupThatFailsOverAnEarlierOneIsReported()
        BackUp("Earlier")
        Dim Earlier As String = Directory.GetFiles(Backups)(0)
        Directory.Delete(Path.Combine(Library, "Cover"), True)

        InDialog(Main.btnBackup, Sub(Dialog)
                                     Dim Backup = DirectCast(Dialog, My_Movie_Library.Backup)
                                     Backup.tbFilepath.Text = Earlier
                                     ' Yes to "File exist"
                                     Answering(DialogResult.Yes, Sub()
                                                                     Backup.btnAddFolder.PerformClick()
                                                                     WaitUntil(Function() Backup.btnAddFolder.Enabled OrElse Not Backup.Visible)
                                                                 End Sub)
                                     Assert.True(Backup.Visible)
                                     Assert.Equal("Error creating backup file!", Backup.lbStatus.Text)
                                     Backup.btnCancel.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>
    ''' After a backup, a movie renamed, one deleted, a file moved and a cover removed, restoring the
    ''' backup chosen in the dialog's list brings the rows and the cover back, in the database and
    ''' the main window's tables and list.
    ''' </summary>
    <Fact>
    Public Sub RestoreBringsTheBackupBack()
        BackUp("Two movies")
        Main.LibraryDataSet.Movies.Rows(0)("Name") = "Alpha Renamed"
        Main.LibraryDataSet.Movies.Rows(1).Delete()
        Main.MoviesTableAdapter.Update(Main.LibraryDataSet.Movies)
        Main.LibraryDataSet.Files.Rows(0)("FilePath") = "/movies/moved.avi"
        Main.FilesTableAdapter.Update(Main.LibraryDataSet.Files)
        File.Delete(Path.Combine(Library, "Cover", "1.jpg"))
        Assert.Equal(1, Main.dgMovieList.Rows.Count)

        InDialog(Main.btnRestore, Sub(Dialog)
                                      Dim Restore = DirectCast(Dialog, My_Movie_Library.Restore)
                                      Assert.Equal(1, Restore.dgBackupList.Rows.Count)
                                      Assert.Equal("Two movies", Restore.dgBackupList.Rows(0).Cells(1).Value.ToString().Trim())
                                      ' Down, and a click on the backup, with nothing selected since the list loaded
                                      Raise(Restore.dgBackupList, GetType(DataGridView), "OnKeyDown", New KeyEventArgs(Keys.Down))
                                      Raise(Restore.dgBackupList, GetType(DataGridView), "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                                      ' Yes to "Restore backup?"
                                      Answering(DialogResult.Yes, Sub() Restore.btnAddFolder.PerformClick())
                                  End Sub)

        ' The database read anew, and the main window's list
        Dim Stored As New My_Movie_Library.LibraryDataSet.MoviesDataTable()
        Main.MoviesTableAdapter.Fill(Stored)
        Assert.Equal({"Alpha", "Beta"}, Stored.Rows.Cast(Of Data.DataRow)().Select(Function(Row) Row("Name")))
        Assert.Equal(2, Main.dgMovieList.Rows.Count)
        Assert.Equal("Alpha", Main.dgMovieList.Rows(0).Cells(2).Value)
        Assert.Equal("Beta", Main.dgMovieList.Rows(1).Cells(2).Value)
        Assert.Equal("", Main.LibraryDataSet.Files.Rows(0)("FilePath"))
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(Library, "Cover", "1.jpg")))
    End Sub

    ''' <summary>
    ''' Restoring a file that is no archive, its path typed key by key, reports the failure and
    ''' leaves the dialog open and the library and covers as they were.
    ''' </summary>
    <Fact>
    Public Sub RestoringAnUnreadableFileKeepsTheLibrary()
        Dim Broken As String = Path.Combine(Library, "broken.mmlb")
        File.WriteAllText(Broken, "not an archive")
        Dim Titles As List(Of String) = Nothing

        InDialog(Main.btnRestore, Sub(Dialog)
                                      Dim Restore = DirectCast(Dialog, My_Movie_Library.Restore)
                                      For Each Key As Char In Broken
                                          Raise(Restore.tbFilepath, GetType(Control), "OnKeyPress", New KeyPressEventArgs(Key))
                                          Restore.tbFilepath.AppendText(Key)
                                      Next
                                      Titles = Answering(DialogResult.Yes, Sub()
                                                                               Restore.btnAddFolder.PerformClick()
                                                                               WaitUntil(Function() Restore.btnAddFolder.Enabled OrElse Not Restore.Visible)
                                                                           End Sub)
                                      Assert.True(Restore.Visible)
                                      Restore.btnCancel.PerformClick()
                                  End Sub)

        Assert.Equal({"Restore backup?", "Restore failed"}, Titles)
        Dim Stored As New My_Movie_Library.LibraryDataSet.MoviesDataTable()
        Main.MoviesTableAdapter.Fill(Stored)
        Assert.Equal(2, Stored.Rows.Count)
        Assert.Equal({1, 2, 3}, File.ReadAllBytes(Path.Combine(Library, "Cover", "1.jpg")))
    End Sub
End Class
