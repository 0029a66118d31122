''' <summary>
''' The stand-in movie database and update server (stubs/MovieServer), started by a test on a free
''' port; Requests gathers the lines it logs for each request ("200 host/path").
''' </summary>
Friend Class StandInServer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Requests As New List(Of String)
    Private ReadOnly Server As Diagnostics.Process

    Public Sub New(Optional ByVal UpdatesFolder As String = "")
        Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Free.Start()
        Port = CType(Free.LocalEndpoint, Net.IPEndPoint).Port
        Free.Stop()
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "MovieServer", "bin", "Debug", "net48", "MovieServer.exe")
        Server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & Exe & """ " & Port & " """ & UpdatesFolder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Server.StandardOutput.ReadLine() ' "MovieServer listening on ..."
        Threading.Tasks.Task.Run(Sub()
                                     Dim Line As String = Server.StandardOutput.ReadLine()
                                     Do While Line IsNot Nothing
                                         SyncLock Requests
                                             Requests.Add(Line)
                                         End SyncLock
                                         Line = Server.StandardOutput.ReadLine()
                                     Loop
                                 End Sub)
    End Sub

    ''' <summary>The ProxySettings setting that points the programs at it.</summary>
    Public ReadOnly Property ProxySettings As String
        Get
            Return "127.0.0.1:" & Port & ";;"
        End Get
    End Property

    Public Function Logged() As List(Of String)
        SyncLock Requests
            Return New List(Of String)(Requests)
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
    End Sub
End Class

''' <summary>
''' The jobs that fetch from the movie database, driven in their dialogs as the user does, over a new
''' library (MainWindowLibrary) whose ProxySettings setting names the stand-in server. The manual
''' search of AddFolder has its own test (AddFolderManualSearchTests).
''' </summary>
Friend Module Waits
    ''' <summary>Pumps messages (workers report through them) until Done, for at most a minute.</summary>
    Public Sub WaitUntil(ByVal Done As Func(Of Boolean))
        Dim Watch = Diagnostics.Stopwatch.StartNew()
        Do Until Done()
            Assert.True(Watch.Elapsed.TotalSeconds < 60, "Timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub
End Module

<Collection("Main window")>
Public Class FetchTests
    Implements IDisposable

    Private ReadOnly Server As New StandInServer()
    Private ReadOnly Main As My_Movie_Library.Main = NewLibraryWindow()

    ''' <summary>A library whose proxy is the stand-in, in a shown main window.</summary>
    Public Sub New()
        SetSetting("ProxySettings", Server.ProxySettings)
        ' IMDB keeps the data folder of its first use (Startup sets it before); this library is newer.
        GetType(My_Movie_Library.IMDB).GetField("DataPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, My_Movie_Library.Database.DataPath)
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DropWindow()
        Server.Dispose()
    End Sub

    ''' <summary>
    ''' AddMovie: a search with several matches lists them, Get info fills in the chosen one with its
    ''' poster; "From IMDB" opens ImdbManualCover with the title's thumbnails (over two media index
    ''' pages), and the one picked becomes the cover saved with the movie; a file added and removed
    ''' again on the Files tab is not saved with it.
    ''' </summary>
    <Fact>
    Public Sub AddMovieSearchGetInfoAndCoverFromThumbnails()
        My_Movie_Library.My.MyProject.Forms.AddMovie = Nothing
        My_Movie_Library.My.MyProject.Forms.ImdbManualCover = Nothing
        Dim Dialog = My_Movie_Library.My.MyProject.Forms.AddMovie
        Dialog.Show()
        Dialog.tbAddMovie.Text = "Harbor"
        Dialog.btnSearch.PerformClick()
        Assert.Equal(2, Dialog.lbResults.Items.Count)
        Assert.Equal("Harbor of Glass (2011)", Dialog.lbResults.Items(1))
        Dialog.lbResults.SelectedIndex = 1
        Dialog.btnGetInfo.PerformClick()
        Assert.Equal({"Harbor of Glass", "2011", "Thriller, Mystery", "6,8", "tt9000002", "104"}, {Dialog.tbName.Text, Dialog.tbYear.Text, Dialog.tbGenre.Text, Dialog.tbRating.Text, Dialog.tbIMDB.Text, Dialog.tbDuration.Text})
        Assert.StartsWith("A glassblower finds a message", Dialog.tbPlot.Text)
        Assert.Equal("Olek Varga, Nina Sorel", Dialog.tbDirector.Text)
        Assert.Equal("\Cover\temp0.jpg", Dialog.CoverPath)
        Assert.Equal(450, Dialog.PictureBox1.Image.Height)

        ' Change cover - From IMDB: the stand-in has the poster and five stills, four to a page
        Dialog.btnFromIMDB.GetType().GetMethod("PerformExecute", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.btnFromIMDB, Nothing)
        Dim Covers = My_Movie_Library.My.MyProject.Forms.ImdbManualCover
        Assert.True(Covers.Visible)
        Assert.Equal(6, Covers.lvThumbnail.Items.Count)
        Assert.Equal(6, Covers.ThumbnailList.Images.Count)
        ' Shown, the list view draws its thumbnails
        Covers.lvThumbnail.Refresh()
        Application.DoEvents()
        ' The first item shows the last thumbnail: still 5
        Covers.lvThumbnail.Items(0).Selected = True
        Covers.btnAddMovie.PerformClick()
        Assert.Contains("200 www.imdb.com/media/rm5/tt9000002?ref_=tt_md_6", Server.Logged())
        Assert.Equal("\Cover\temp1.jpg", Dialog.CoverPath)
        Assert.False(Dialog.NoCover)

        ' Files tab: a file added and removed again is not stored with the movie
        DirectCast(GetType(ComponentFactory.Krypton.Toolkit.ButtonSpec).GetField("Button", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog.ButtonSpecHeaderFiles), Button).PerformClick()
        Dialog.btnAddFile.PerformClick()
        Dialog.tbAddFilePath.Text = "/movies/harbor.of.glass.mkv"
        Dialog.lbAddOK.PerformClick()
        Dialog.dgFiles.CurrentCell = Dialog.dgFiles.Rows(0).Cells(2)
        Answering(DialogResult.Yes, Sub() Dialog.btnRemoveFile.PerformClick())

        Dialog.btnAddCloseMovie.PerformClick()
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        Assert.Equal({"Harbor of Glass", "6,8", "tt9000002", "\Cover\1.jpg", "none"}, {Movie.Name, Movie.Rating, Movie.IMDB_ID, Movie.Cover, Movie.Filepath})
        Assert.Equal(0, Main.LibraryDataSet.Files.Rows.Count)
        Assert.True(File.Exists(Path.Combine(My_Movie_Library.Database.DataPath, "Cover", "1.jpg")))
        Covers.Close()
    End Sub

    ''' <summary>
    ''' AddMovie without a connection: the search says so and finds nothing, and the window's thread
    ''' goes on - its next pause (Export and Import pause on it) does not throw.
    ''' </summary>
    <Fact>
    Public Sub AddMovieSearchWithoutConnectionSaysSo()
        Main.ProxyURL = "127.0.0.1:1" ' nothing listens there
        My_Movie_Library.My.MyProject.Forms.AddMovie = Nothing
        Dim Dialog = My_Movie_Library.My.MyProject.Forms.AddMovie
        Dialog.Show()
        Dialog.tbAddMovie.Text = "Harbor"
        Assert.Equal({"No internet connection"}, Answering(DialogResult.OK, Sub() Dialog.btnSearch.PerformClick()))
        Assert.Equal(0, Dialog.lbResults.Items.Count)
        Threading.Thread.Sleep(1)
        Dialog.Close()
    End Sub

    ''' <summary>
    ''' AddFolder: the files of a movie folder are searched by their names (one without a poster),
    ''' Get info adds both to the library and tells so in a message.
    ''' </summary>
    <Fact>
    Public Sub AddFolderSearchesAndAddsTheFolderMovies()
        Dim Movies As String = Directory.CreateDirectory(Path.Combine(My_Movie_Library.Database.DataPath, "movies")).FullName
        File.WriteAllText(Path.Combine(Movies, "Copper.Sky.Express.2016.avi"), "")
        File.WriteAllText(Path.Combine(Movies, "Midnight.Orchard.mkv"), "")
        Dim Other As String = Directory.CreateDirectory(Path.Combine(My_Movie_Library.Database.DataPath, "other")).FullName
        File.WriteAllText(Path.Combine(Other, "The.Quiet.Lantern.avi"), "")
        SetSetting("MovieFolders", Movies & ";" & Other)
        Main.LibraryDataSet.FilenameConversion.Rows.Add(Nothing, Nothing, "-") ' a rule without text to replace is passed over
        My_Movie_Library.My.MyProject.Forms.AddFolder = Nothing
        Dim Dialog = My_Movie_Library.My.MyProject.Forms.AddFolder
        Dialog.Show()
        Assert.Equal(3, Dialog.dgFilelist.Rows.Count)
        ' A folder removed takes its movie out of the list
        Dialog.lbFolderlist.SetSelected(1, True)
        Answering(DialogResult.Yes, Sub() Dialog.btnRemoveFolder.PerformClick())
        Assert.Equal(2, Dialog.dgFilelist.Rows.Count)

        ' Cancelled at once, the search gives the buttons back when its lookup has ended
        Dialog.btnSearch.PerformClick()
        Dialog.btnCancelDownload.PerformClick()
        Dialog.btnSearch.PerformClick()
        WaitUntil(Function() Dialog.PanelButtons.Visible)
        Dim OffThread As Boolean ' the worker's results reach the grid on the window's thread
        AddHandler Dialog.dgFilelist.CellValueChanged, Sub() OffThread = OffThread Or Dialog.InvokeRequired
        Dialog.btnSearch.PerformClick()
        WaitUntil(Function() Dialog.btnGetInfo.Enabled)
        Assert.False(OffThread)
        Dim Found As New Dictionary(Of String, String)
        For Each Row As DataGridViewRow In Dialog.dgFilelist.Rows
            Found(Row.Cells(1).Value) = Row.Cells(3).Value & " " & Row.Cells(5).Value
        Next
        Assert.Equal("Copper Sky Express (2016) tt9000004", Found("Copper.Sky.Express.2016.avi"))
        Assert.Equal("Midnight Orchard (1998) tt9000003", Found("Midnight.Orchard.mkv"))

        Assert.Equal({"Download completed!"}, Answering(DialogResult.OK, Sub()
                                                                         Dialog.btnGetInfo.PerformClick()
                                                                         WaitUntil(Function() Dialog.IsDisposed)
                                                                     End Sub))
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
        Dim Added As New Dictionary(Of String, My_Movie_Library.LibraryDataSet.MoviesRow)
        For Each Movie As My_Movie_Library.LibraryDataSet.MoviesRow In Main.LibraryDataSet.Movies.Rows
            Added(Movie.IMDB_ID) = Movie
        Next
        Dim Copper = Added("tt9000004"), Orchard = Added("tt9000003")
        Assert.Equal({"Copper Sky Express", "Milo Carver, June Feld, Otto Baines, Priya Laskar"}, {Copper.Name, Copper.Actors})
        Assert.Equal({"Midnight Orchard", Path.Combine(Movies, "Midnight.Orchard.mkv")}, {Orchard.Name, Orchard.Filepath})
        Assert.True(File.Exists(Path.Combine(My_Movie_Library.Database.DataPath, "Cover", Copper.Movie_ID & ".jpg")))
        Assert.Equal("", Orchard.Cover)
    End Sub

    ''' <summary>
    ''' AddFolder: movies removed from the list, checked or unchecked, join those excluded before, in
    ''' the setting and in the next scan of the folders.
    ''' </summary>
    <Fact>
    Public Sub AddFolderRemovedMoviesJoinTheExcludedOnes()
        Dim Movies As String = Directory.CreateDirectory(Path.Combine(My_Movie_Library.Database.DataPath, "movies")).FullName
        Dim Empty As String = Directory.CreateDirectory(Path.Combine(My_Movie_Library.Database.DataPath, "empty")).FullName
        For Each Name In {"A.avi", "B.avi", "C.avi"}
            File.WriteAllText(Path.Combine(Movies, Name), "")
        Next
        SetSetting("MovieFolders", Movies & ";" & Empty)
        SetSetting("MoviesToExclude", Path.Combine(Movies, "C.avi"))
        My_Movie_Library.My.MyProject.Forms.AddFolder = Nothing
        Dim Dialog = My_Movie_Library.My.MyProject.Forms.AddFolder
        Dialog.Show()
        For Each Row As DataGridViewRow In Dialog.dgFilelist.Rows
            If Row.Cells(1).Value = "A.avi" Then Row.Cells(0).Value = False
        Next

        Answering(DialogResult.Yes, Sub() Dialog.btnRemoveChecked.GetType().GetMethod("PerformExecute", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.btnRemoveChecked, Nothing))
        Dim Excluded As String = Main.ReadFromSettingsDatabase("MoviesToExclude", "")
        Assert.Contains(Path.Combine(Movies, "C.avi"), Excluded.Split(";"))
        Assert.Contains(Path.Combine(Movies, "B.avi"), Excluded.Split(";"))
        Answering(DialogResult.Yes, Sub() Dialog.btnRemoveUnchecked.GetType().GetMethod("PerformExecute", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.btnRemoveUnchecked, Nothing))
        Excluded = Main.ReadFromSettingsDatabase("MoviesToExclude", "")
        Assert.Contains(Path.Combine(Movies, "B.avi"), Excluded.Split(";"))

        ' Removing the empty folder scans the other again
        Dialog.lbFolderlist.SetSelected(1, True)
        Answering(DialogResult.Yes, Sub() Dialog.btnRemoveFolder.PerformClick())
        Assert.Equal(3, Dialog.dgFilelist.Rows.Count)
        For Each Row As DataGridViewRow In Dialog.dgFilelist.Rows
            Assert.Equal("File excluded", Row.Cells(3).Value)
        Next
        Dialog.Close()
    End Sub

    ''' <summary>
    ''' FindIMDBid finds the id of a movie that has none and saves it; asked whether to update the
    ''' movie's information, Yes opens UpdateMovies on it, which fetches the fields and the poster, and
    ''' then saves a value typed in for a field.
    ''' </summary>
    <Fact>
    Public Sub FindIMDBidThenUpdateMoviesFromTheWeb()
        AddTestMovie("The Quiet Lantern", "2020")
        AddTestMovie("Not On The Stand-in", "1990")
        My_Movie_Library.My.MyProject.Forms.FindIMDBid = Nothing
        My_Movie_Library.My.MyProject.Forms.UpdateMovies = Nothing
        Dim Finder = My_Movie_Library.My.MyProject.Forms.FindIMDBid
        Finder.Show()
        Assert.Equal(2, Finder.dgMovieList.Rows.Count)
        Dim OffThread As Boolean ' the worker's results reach the grid on the window's thread
        AddHandler Finder.dgMovieList.CellValueChanged, Sub() OffThread = OffThread Or Finder.InvokeRequired
        ' Cancelled at once, the search gives the buttons back when its lookup has ended
        Finder.btnSearch.PerformClick()
        Finder.btnCancelDownload.PerformClick()
        Finder.btnSearch.PerformClick()
        WaitUntil(Function() Finder.PanelButtons.Visible)
        Finder.btnSearch.PerformClick()
        WaitUntil(Function() Finder.PanelButtons.Visible)
        Assert.False(OffThread)
        Assert.Equal("The Quiet Lantern (2020)", Finder.dgMovieList.Rows(0).Cells(3).Value)
        Assert.Equal("Movie not found!", Finder.dgMovieList.Rows(1).Cells(3).Value)
        ' The one not found is removed: unchecked, then "Remove unchecked"
        Finder.dgMovieList.Rows(1).Cells(0).Value = False
        Answering(DialogResult.Yes, Sub() Finder.btnRemoveUnchecked.GetType().GetMethod("PerformExecute", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Finder.btnRemoveUnchecked, Nothing))
        Assert.True(Finder.btnGetInfo.Enabled)

        Assert.Equal({"Movies updated"}, Answering(DialogResult.Yes, Sub() Finder.btnGetInfo.PerformClick()))
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        Assert.Equal("tt9000005", Movie.IMDB_ID)
        Dim Updater = My_Movie_Library.My.MyProject.Forms.UpdateMovies
        Assert.True(Updater.Visible)
        Assert.Equal({True, False}, {CBool(Main.dgMovieList.Rows(0).Cells(0).Value), CBool(Main.dgMovieList.Rows(1).Cells(0).Value)})

        ' Ticked with it, a movie whose IMDB id is stored as no value (as Import leaves it) is skipped
        Dim Unknown As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(1)
        Unknown.Item("IMDB_ID") = DBNull.Value
        Main.MoviesTableAdapter.Update(Unknown)
        Main.dgMovieList.Rows(1).Cells(0).Value = True
        Assert.Equal({"Update from IMDB?"}, Answering(DialogResult.Yes, Sub() Updater.btnGetInfo.PerformClick()))
        Unknown = Main.LibraryDataSet.Movies.Rows(1)
        Assert.Equal({"Not On The Stand-in", "The plot of Not On The Stand-in", DBNull.Value}, {Unknown.Name, Unknown.Plot, Unknown.Item("IMDB_ID")})
        Movie = Main.LibraryDataSet.Movies.Rows(0)
        Assert.Equal({"The Quiet Lantern", "Drama", "7,0", "Sven Okonkwo", "Clara Vey, Ben Ashdown"}, {Movie.Name, Movie.Genre, Movie.Rating, Movie.Director, Movie.Actors})
        Assert.StartsWith("A night watchman lights one lantern", Movie.Plot)
        Assert.Equal(99, Movie.Duration)
        Assert.Equal("\Cover\" & Movie.Movie_ID & ".jpg", Movie.Cover)
        Assert.True(File.Exists(Path.Combine(My_Movie_Library.Database.DataPath, "Cover", Movie.Movie_ID & ".jpg")))

        ' Each field shows ticked, and a click on the Field Name header leaves them in their order.
        ' Save writes the New Value of the one left ticked, Notes, beyond the first seven, to the
        ' movie ticked again in the list that the update filled anew
        Assert.Equal(CObj(True), Updater.dgFieldsToUpdate.Rows(0).Cells(0).FormattedValue)
        Raise(Updater.dgFieldsToUpdate, GetType(DataGridView), "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Main.dgMovieList.Rows(0).Cells(0).Value = True
        For Each Row As DataGridViewRow In Updater.dgFieldsToUpdate.Rows
            Row.Cells(0).Value = False
            If Row.Cells(1).Value = "Notes" Then
                Row.Cells(0).Value = True
                Row.Cells(2).Value = "A note"
            End If
        Next
        Assert.Equal({"Update from IMDB?"}, Answering(DialogResult.Yes, Sub() Updater.btnSave.PerformClick()))
        Movie = Main.LibraryDataSet.Movies.Rows(0)
        Assert.Equal({"A note", "", "The Quiet Lantern"}, {Movie.Notes, Movie.Location, Movie.Name})
        Updater.Close()
    End Sub
End Class
