''' <summary>
''' Adds one movie to the library. It builds a Movies row from the arguments, takes a new ID from
''' Main, renames the given cover image after that ID, and then saves and reloads the Movies table.
''' Next it adds a Files row linked by the same ID and saves and reloads that table. Last, it
''' enables Main's buttons for working with movies.
''' </summary>
Module Database
    ''' <summary>
    ''' Folder that is put in front of relative cover paths such as "\Cover\42.jpg".
    ''' </summary>
    Public DataPath As String
    Public Sub AddMovie(ByVal Name As String, ByVal Year As String, ByVal Genre As String, ByVal Plot As String, ByVal Rating As String, ByVal Actors As String, ByVal Director As String, ByVal IMDBid As String, ByVal Filepath As String, ByVal Media As String, ByVal Duration As String, ByVal CoverPath As String, ByVal NoCover As Boolean)

        Dim newrow As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.NewMoviesRow
        newrow.Name = Name
        newrow.Release_Year = Year
        newrow.Genre = Genre
        newrow.Plot = Plot
        ' A decimal point is stored as a comma, so "7.5" becomes "7,5".
        newrow.Rating = Rating.Replace(".", ",")
        newrow.Actors = Actors
        newrow.Director = Director
        newrow.IMDB_ID = IMDBid
        newrow.Filepath = Filepath
        newrow.Media = Media
        newrow.Notes = ""
        newrow.Location = Filepath
        ' A value that is not numeric, such as "" or "120 min", leaves Duration unset.
        If IsNumeric(Duration) Then
            newrow.Duration = CInt(Duration)
        End If
        newrow.Added = My.Computer.Clock.LocalTime.Date
        newrow.TimesPlayed = 0
        ' The ID is taken before the cover step because the cover file name is built from it.
        Dim newmovieID As Integer = Main.GetNewID
        newrow.Movie_ID = newmovieID

        If NoCover = True Then
            newrow.Cover = ""
        Else
            ' For ID 42, any existing 42.jpg is deleted first so the rename does not clash with
            ' it. RenameFile keeps the file in its own folder, so the saved path matches only if
            ' CoverPath is already in \Cover\.
            Dim NewCoverPath As String = "\Cover\" & newmovieID & ".jpg"
            If My.Computer.FileSystem.FileExists(DataPath & NewCoverPath) Then
                My.Computer.FileSystem.DeleteFile(DataPath & NewCoverPath)
            End If
            My.Computer.FileSystem.RenameFile(DataPath & CoverPath, newmovieID & ".jpg")
            newrow.Cover = NewCoverPath
        End If
        Main.LibraryDataSet.Movies.Rows.Add(newrow)
        Main.MoviesTableAdapter.Update(newrow)

        ' Reloads the table from the database after saving.
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)

        Dim newfilerow As LibraryDataSet.FilesRow = Main.LibraryDataSet.Files.NewFilesRow
        ' Links the file entry to the movie through the shared ID.
        newfilerow.Movie_ID = newmovieID
        newfilerow.FilePath = Filepath
        newfilerow.Name = Name
        newfilerow.Media = Media
        Main.LibraryDataSet.Files.Rows.Add(newfilerow)
        Main.FilesTableAdapter.Update(newfilerow)
        Main.FilesTableAdapter.Fill(Main.LibraryDataSet.Files)
        Main.btnEditMovie.Enabled = True
        Main.btnDelete.Enabled = True
        Main.btnAddToList.Enabled = True
        Main.btnRent.Enabled = True
        Main.btnReports.Enabled = True
        Main.btnBackup.Enabled = True
        Main.btnRestore.Enabled = True
        Main.btnFindIMDBID.Enabled = True
        Main.btnUpdate.Enabled = True
        Main.btnImport.Enabled = True
        Main.btnExport.Enabled = True
    End Sub
End Module
