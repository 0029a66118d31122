<Collection("Main window")>
Public Class PlayFileSelectTests
    <Fact>
    Public Sub PlayAllCountsOnFromTimesPlayedWithoutALastPlayedDate()
        Dim Main = NewLibraryWindow()
        AddTestMovie("Counted Movie", "2001")
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        Movie.TimesPlayed = 4
        Main.MoviesTableAdapter.Update(Movie)
        Main.RowID = Movie(0)

        ' An unshown dialog has no files listed, so PlayAll only counts the play.
        Using Dialog As New My_Movie_Library.PlayFileSelect()
            Dialog.PlayAll()
        End Using

        Assert.Equal(5, Movie.TimesPlayed)
        Assert.Equal(Date.Today, Movie.LastPlayed)
        DropWindow()
    End Sub

    ''' <summary>
    ''' Play: a movie whose only file has no path lists nothing and plays nothing; for a movie
    ''' whose files' Movie_ID differs from its ID, Down past the last file and Enter play that
    ''' file and count the play on this movie, and Play All lists both files, accents kept, in the
    ''' playlist. The files can be run (as on a Windows drive), so that Mono starts them in place
    ''' of a player; it has none for the playlist.
    ''' </summary>
    <Fact>
    Public Sub PlaySelectedPlaysTheChosenFileOfTheChosenMovie()
        Dim Main = NewLibraryWindow()
        Try
            Dim Folder As String = My_Movie_Library.Database.DataPath
            AddTestMovie("Imported", "1999")
            AddTestMovie("Two Parts", "2001", "7.5", "", Path.Combine(Folder, "part1.avi"))
            ' Imported as the Import dialog leaves a movie: a file path, but no file listed
            Dim Imported As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
            Imported.Filepath = "/movies/imported.avi"
            Main.MoviesTableAdapter.Update(Imported)
            Dim Parts As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(1)
            Parts.Movie_ID = 7
            Main.MoviesTableAdapter.Update(Parts)
            Dim Part1 As My_Movie_Library.LibraryDataSet.FilesRow = Main.LibraryDataSet.Files.Rows(1)
            Part1.Movie_ID = 7
            Part1.Part = 1
            Main.FilesTableAdapter.Update(Part1)
            Dim Part2 As My_Movie_Library.LibraryDataSet.FilesRow = Main.LibraryDataSet.Files.NewFilesRow
            Part2.Movie_ID = 7
            Part2.FilePath = Path.Combine(Folder, "deuxième partie.avi")
            Part2.Name = "Two Parts"
            Part2.Part = 2
            Main.LibraryDataSet.Files.Rows.Add(Part2)
            Main.FilesTableAdapter.Update(Part2)
            For Each Part As String In {"part1.avi", "deuxième partie.avi"}
                File.WriteAllBytes(Path.Combine(Folder, Part), {})
                Diagnostics.Process.Start("chmod", "+x """ & Path.Combine(Folder, Part) & """").WaitForExit()
            Next
            Main.Show()

            Main.ChooseMovie(Imported(0))
            WhileDialogOpen(Sub() ClickButton(Main, Main.btnPlayMovie),
                            Sub(Dialog)
                                Dim Play = DirectCast(Dialog, My_Movie_Library.PlayFileSelect)
                                Assert.Equal(0, Play.dgFiles.Rows.Count)
                                Raise(Play.dgFiles, GetType(DataGridView), "OnKeyDown", New KeyEventArgs(Keys.Down))
                                Play.KryptonButton1.PerformClick()
                                Play.Close()
                            End Sub)

            Main.ChooseMovie(Parts(0))
            WhileDialogOpen(Sub() ClickButton(Main, Main.btnPlayMovie),
                            Sub(Dialog)
                                Dim Play = DirectCast(Dialog, My_Movie_Library.PlayFileSelect)
                                Raise(Play.dgFiles, GetType(DataGridView), "OnKeyDown", New KeyEventArgs(Keys.Down))
                                Raise(Play.dgFiles, GetType(DataGridView), "OnKeyDown", New KeyEventArgs(Keys.Down))
                                Raise(Play.dgFiles, GetType(DataGridView), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                Assert.Equal(1, Play.SelectedRow)
                                Assert.Throws(Of ComponentModel.Win32Exception)(Sub() Play.btnAddMovie.PerformClick())
                                Play.Close()
                            End Sub)

            Dim Stored As New My_Movie_Library.LibraryDataSet.MoviesDataTable()
            Main.MoviesTableAdapter.Fill(Stored)
            Assert.Equal(0, CType(Stored.Rows(0), My_Movie_Library.LibraryDataSet.MoviesRow).TimesPlayed)
            Dim Played As My_Movie_Library.LibraryDataSet.MoviesRow = Stored.Rows(1)
            Assert.Equal(1, Played.TimesPlayed)
            Assert.Equal(Date.Today, Played.LastPlayed)
            Assert.Equal({Part1.FilePath, Part2.FilePath}, File.ReadAllLines(Path.Combine(Path.GetTempPath(), "MML_Playlist.m3u")))
        Finally
            DropWindow()
        End Try
    End Sub
End Class
