''' <summary>
''' The library database as the programs use it: Startup's first run and commands, Main's settings,
''' Database.AddMovie and the table adapters, and the updater on Library.mdb. Each test works in a
''' temporary folder of its own. They share the program's Main, Database.DataPath and data directory
''' with the main window's tests, so they do not run beside them.
''' </summary>
<Collection("Main window")>
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Each test object gets its own randomly named folder under the temp path, created as the
    ''' field is initialised, so no two tests share files; Dispose deletes it with everything
    ''' inside.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The working directory goes back to the base directory first, so Folder is no longer the
        ' current directory when it is deleted, and later code that uses relative paths starts
        ' from the program's folder again.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Makes Folder the program's folder: the current directory, with EmptyLibrary.mdb and a
    ''' Settings.ini whose data folder is Folder/data. Returns the data folder.
    ''' </summary>
    Private Function NewProgramFolder() As String
        ' EmptyLibrary.mdb sits beside Settings.ini because a first run builds Library.mdb in the
        ' data folder from it.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EmptyLibrary.mdb"), Path.Combine(Folder, "EmptyLibrary.mdb"))
        ' The file holds only the "<DataPath>" marker followed by the path, with no newline; the
        ' data folder itself is not created here.
        File.WriteAllText(Path.Combine(Folder, "Settings.ini"), "<DataPath>" & Path.Combine(Folder, "data"))
        ' Folder acts as the program's folder only through the current directory, which Dispose
        ' resets.
        Environment.CurrentDirectory = Folder
        Return Path.Combine(Folder, "data")
    End Function

    ''' <summary>A data folder (Folder/data) holding a copy of EmptyLibrary.mdb as Library.mdb, and Cover.</summary>
    Private Function NewLibrary() As String
        ' One CreateDirectory call makes both data and data/Cover; the database is copied from the
        ' base directory, so NewLibrary works without NewProgramFolder.
        Directory.CreateDirectory(Path.Combine(Folder, "data", "Cover"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EmptyLibrary.mdb"), Path.Combine(Folder, "data", "Library.mdb"))
        Return Path.Combine(Folder, "data")
    End Function

    ''' <summary>A new Main (the one the program's code reaches as Main), not yet connected, on DataPath.</summary>
    Private Shared Function FreshMain(ByVal DataPath As String) As My_Movie_Library.Main
        ' DataPath is set before Main is cleared, so the instance that the My.Forms property
        ' creates on the next read works on this library; setting the default form to Nothing
        ' disposes the old one.
        My_Movie_Library.Database.DataPath = DataPath
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
        Return My_Movie_Library.My.MyProject.Forms.Main
    End Function

    ''' <summary>
    ''' Loads the Startup form as if started with these command-line arguments, answers Yes to each
    ''' message box, and returns the messages shown.
    ''' </summary>
    Private Shared Function RunStartup(ByVal ParamArray Args() As String) As List(Of String)
        ' Setting the non-public InternalCommandLine property fills the collection that
        ' My.Application.CommandLineArgs returns, so Startup sees Args as its start arguments; an
        ' empty array is a plain start.
        GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(My_Movie_Library.My.MyProject.Application, New Collections.ObjectModel.ReadOnlyCollection(Of String)(Args))
        ' Using disposes the form after each run, so several runs in one test each get a new
        ' Startup.
        Using Startup As New My_Movie_Library.Startup
            Return Answering(DialogResult.Yes, Sub()
                                                   Startup.Show()
                                                   ' A command ends in Application.Exit; this takes its quit message.
                                                   If Args.Length = 1 Then Application.DoEvents()
                                               End Sub, True)
        End Using
    End Function

    <Fact>
    Public Sub FirstRunCopiesEmptyLibraryAndMakesCoverFolder()
        Dim DataPath As String = NewProgramFolder()
        My_Movie_Library.My.MyProject.Forms.Main = Nothing

        ' A plain start with no arguments shows no message, yet must still create the library and
        ' the Cover folder.
        Assert.Empty(RunStartup())

        Assert.True(File.Exists(Path.Combine(DataPath, "Library.mdb")))
        Assert.True(Directory.Exists(Path.Combine(DataPath, "Cover")))
        Dim Main = My_Movie_Library.My.MyProject.Forms.Main
        Assert.True(Main.Visible)
        ' The copied empty library already stores DBversion as "1053"; a returned "0" would mean
        ' the row was missing.
        Assert.Equal("1053", Main.ReadFromSettingsDatabase("DBversion", "0"))
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
    End Sub

    <Fact>
    Public Sub StartupCommandsResetLayoutListsAndDatabase()
        Dim DataPath As String = NewProgramFolder()
        ' The first run makes the library, then runs the command on it.
        Assert.Equal({"Layout has been reset!"}, RunStartup("resetlayout"))
        Dim Main = FreshMain(DataPath)
        ' Reading a missing setting stores the default, as the later asserts show, so these two
        ' calls put Layout and Skin rows in place for the reset commands to act on.
        Main.ReadFromSettingsDatabase("Layout", "0;1;2")
        Main.ReadFromSettingsDatabase("Skin", "1")
        My_Movie_Library.Database.AddMovie("Harbor of Glass", "2011", "Drama", "", "7.5", "", "", "tt9000002", "/movies/Harbor.avi", "DVD", "95", "", True)
        Dim List As My_Movie_Library.LibraryDataSet.ListsRow = Main.LibraryDataSet.Lists.NewListsRow
        List.Name = "Favourites"
        List.Description = ""
        Main.LibraryDataSet.Lists.Rows.Add(List)
        ' The list row is saved through its adapter before the movie refers to it as "#1#", the
        ' first list's ID; resetlists must clear that column (item 18) as well as removing the
        ' Lists rows.
        Main.ListsTableAdapter.Update(List)
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        Movie.Lists = "#1#"
        Main.MoviesTableAdapter.Update(Movie)

        ' Now that a Layout row exists, resetlayout removes it, so the later read with "none" gets
        ' its default back, while Skin keeps "1".
        Assert.Equal({"Layout has been reset!"}, RunStartup("resetlayout"))
        Assert.Equal({"All lists removed!"}, RunStartup("resetlists"))
        Main = FreshMain(DataPath)
        ' Settings can be read without ConnectToDB, but LibraryDataSet's tables stay empty until
        ' it fills them.
        Main.ConnectToDB()
        Assert.Equal(0, Main.LibraryDataSet.Lists.Rows.Count)
        Assert.Equal("", Main.LibraryDataSet.Movies.Rows(0).Item(18))
        Assert.Equal("1", Main.ReadFromSettingsDatabase("Skin", "0"))
        Assert.Equal("none", Main.ReadFromSettingsDatabase("Layout", "none"))

        ' resetdatabase first asks for confirmation, which Answering answers Yes, and then reports
        ' the reset.
        Assert.Equal({"All data will be lost! Are you sure?", "Database has been reset."}, RunStartup("resetdatabase"))
        Main = FreshMain(DataPath)
        Main.ConnectToDB()
        Assert.Equal(0, Main.LibraryDataSet.Movies.Rows.Count)
        ' Only one Settings row is left, so the Skin row set above does not survive the reset.
        Assert.Equal(1, Main.LibraryDataSet.Settings.Rows.Count)
        Assert.True(Directory.Exists(Path.Combine(DataPath, "Cover")))
    End Sub

    ''' <summary>
    ''' With the data folder "(current)", the program's folder, resetdatabase empties the library
    ''' and its covers there and leaves the program's files.
    ''' </summary>
    <Fact>
    Public Sub ResetDatabaseInTheProgramFolderKeepsTheProgramsFiles()
        NewProgramFolder()
        ' Settings.ini is rewritten after NewProgramFolder, so only the data folder differs:
        ' "(current)" points it at the program's folder.
        File.WriteAllText(Path.Combine(Folder, "Settings.ini"), "<DataPath>(current)")
        Directory.CreateDirectory(Path.Combine(Folder, "Cover"))
        File.WriteAllBytes(Path.Combine(Folder, "Cover", "1.jpg"), {1, 2, 3})
        ' Library.mdb is made by hand here, so ConnectToDB can run without a first run of Startup.
        File.Copy(Path.Combine(Folder, "EmptyLibrary.mdb"), Path.Combine(Folder, "Library.mdb"))
        FreshMain(Folder).ConnectToDB()
        My_Movie_Library.Database.AddMovie("Harbor of Glass", "2011", "Drama", "", "7.5", "", "", "tt9000002", "/movies/Harbor.avi", "DVD", "95", "", True)

        Assert.Equal({"All data will be lost! Are you sure?", "Database has been reset."}, RunStartup("resetdatabase"))
        ' The reset empties Cover and the library in a folder it shares with EmptyLibrary.mdb and
        ' Settings.ini, and both of those must survive.
        Assert.True(File.Exists(Path.Combine(Folder, "EmptyLibrary.mdb")))
        Assert.True(File.Exists(Path.Combine(Folder, "Settings.ini")))
        Assert.Empty(Directory.GetFiles(Path.Combine(Folder, "Cover")))
        Dim Main = FreshMain(Folder)
        Main.ConnectToDB()
        Assert.Equal(0, Main.LibraryDataSet.Movies.Rows.Count)
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
    End Sub

    <Fact>
    Public Sub MainKeepsSettingsInLibraryMdb()
        Dim DataPath As String = NewLibrary()
        Dim Main = FreshMain(DataPath)
        ' On a library with no Skin row, the default comes back; the new Main created next reads
        ' "2" from the file, which shows the value is stored in Library.mdb and not in the form.
        Assert.Equal("0", Main.ReadFromSettingsDatabase("Skin", "0"))
        Main.WriteToSettingsDatabase("Skin", "2")

        Main = FreshMain(DataPath)
        Assert.Equal("2", Main.ReadFromSettingsDatabase("Skin", "0"))
        Assert.Equal("1053", Main.ReadFromSettingsDatabase("DBversion", "0"))
    End Sub

    <Fact>
    Public Sub AddedMovieIsStoredAndReloadedWithIDEqualToMovieID()
        Dim DataPath As String = NewLibrary()
        Dim Main = FreshMain(DataPath)
        Main.ConnectToDB()
        My_Movie_Library.Database.AddMovie("Harbor of Glass", "2011", "Drama", "", "7.5", "", "", "tt9000002", "/movies/Harbor.avi", "DVD", "95", "", True)
        ' A deleted movie's ID is not given again.
        Main.LibraryDataSet.Movies.Rows(0).Delete()
        ' After Delete, the row stays in the collection with Deleted state, so Rows(0) is still
        ' that row and Update sends its DELETE; accepting the change then removes it from the
        ' table.
        Main.MoviesTableAdapter.Update(Main.LibraryDataSet.Movies.Rows(0))
        My_Movie_Library.Database.AddMovie("Copper Sky Express", "2016", "Action", "", "6", "", "", "tt9000003", "/movies/Copper.avi", "Blu-ray", "", "", True)
        ' As PlayFileSelect counts a play.
        Dim Played As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        ' Rows(0) is now the second movie, because the deleted row left the table when its update
        ' was accepted.
        Played.TimesPlayed += 1
        Played.LastPlayed = Today
        Main.MoviesTableAdapter.Update(Played)

        Main = FreshMain(DataPath)
        Main.ConnectToDB()
        Assert.Equal(1, Main.LibraryDataSet.Movies.Rows.Count)
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        ' Item(0), the first column, and Movie_ID must both be 2; the new movie does not reuse the
        ' deleted movie's ID 1.
        Assert.Equal(2, Movie.Item(0))
        Assert.Equal(2, Movie.Movie_ID)
        Assert.Equal("Copper Sky Express", Movie.Name)
        Assert.Equal(1, Movie.TimesPlayed)
        Assert.Equal(Today, Movie.LastPlayed)
        ' Duration holds DBNull for this movie, so the typed getter throws StrongTypingException
        ' instead of returning a value.
        Assert.Throws(Of Data.StrongTypingException)(Function() Movie.Duration)
        ' Deleting the movie row left its Files row in place; the second Files row points at movie
        ' 2 through its second column.
        Assert.Equal(2, Main.LibraryDataSet.Files.Rows.Count)
        Assert.Equal(2, Main.LibraryDataSet.Files.Rows(1).Item(1))
        Assert.Equal("/movies/Copper.avi", Main.LibraryDataSet.Files.Rows(1).Item(2))
    End Sub

    ''' <summary>
    ''' The updater reads the settings from Library.mdb, fetches the update package through the proxy
    ''' they name (a stand-in here), backs the library up in BackupDir and runs the package's
    ''' DatabaseQuery statements on it.
    ''' </summary>
    <Fact>
    Public Sub UpdaterReadsSettingsAndRunsDatabaseQueries()
        Dim DataPath As String = NewLibrary()
        Dim BackupDir As String = Directory.CreateDirectory(Path.Combine(Folder, "backup")).FullName
        ' Port 0 lets the system choose a free loopback port, which is read back from
        ' LocalEndpoint for ProxySettings.
        Dim Proxy As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Proxy.Start()
        Dim Main = FreshMain(DataPath)
        Main.ReadFromSettingsDatabase("BackupDir", BackupDir)
        Main.ReadFromSettingsDatabase("ProxySettings", "127.0.0.1:" & CType(Proxy.LocalEndpoint, Net.IPEndPoint).Port & ";;")
        ' DBversion is set back one step, so the updater has exactly one package to apply to reach
        ' LatestBuild 1053.
        Main.WriteToSettingsDatabase("DBversion", "1052")

        Dim Package As New MemoryStream
        Using Zip As New Ionic.Zip.ZipFile
            ' Statements are separated by #, and their double-quoted values become single-quoted
            ' strings through OleDbCommand's rewriting before SQLite runs them.
            Zip.AddEntry("DatabaseQuery1053.txt", "UPDATE Settings SET SettingsValue = ""1053"" WHERE SettingsVariable = ""DBversion""#INSERT INTO Lists (Name, Description) VALUES (""Seen"", """")")
            Zip.Save(Package)
        End Using
        Dim Requested As String = Nothing
        ' One request is served on a background task: it records the request line and skips
        ' headers up to the blank line. A closed stream also ends the loop, because ReadLine
        ' returns Nothing and Nothing = "" is True in Visual Basic.
        Threading.Tasks.Task.Run(Sub()
                                       Using Client = Proxy.AcceptTcpClient(), Stream = Client.GetStream()
                                           Dim Request As New StreamReader(Stream)
                                           Requested = Request.ReadLine()
                                           Do Until Request.ReadLine() = ""
                                           Loop
                                           Dim Head = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & Package.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                           Stream.Write(Head, 0, Head.Length)
                                           Stream.Write(Package.ToArray(), 0, Package.Length)
                                       End Using
                                   End Sub)

        Dim ProgramDir As String = Directory.CreateDirectory(Path.Combine(Folder, "program")).FullName
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "My Movie Library.exe"), Path.Combine(ProgramDir, "My Movie Library.exe"))
        Using Updater As New My_Movie_Library_Updater.UpdateForm With {.DataPath = DataPath, .ProgramDir = ProgramDir, .TempDir = Path.Combine(Folder, "temp"), .LatestBuild = 1053}
            Directory.CreateDirectory(Updater.TempDir)
            ' DoWork is called directly on the test thread, with Nothing for sender and arguments,
            ' so the whole update finishes before the log is read.
            GetType(My_Movie_Library_Updater.UpdateForm).GetMethod("BackgroundWorker1_DoWork", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Updater, {Nothing, Nothing})
            Assert.Contains("Database updated to 1053", File.ReadAllText(Path.Combine(Updater.TempDir, "UpdateLog.txt")))
        End Using
        Proxy.Stop()

        ' Because the request goes through the proxy, its request line carries the full URL and
        ' not just a path.
        Assert.Equal("GET http://updates.example/mymovielibrary/Update1053.zip HTTP/1.1", Requested)
        ' A single archive shows the library was backed up once before the queries ran.
        Assert.Single(Directory.GetFiles(BackupDir, "*.mmlb"))
        Main = FreshMain(DataPath)
        Assert.Equal("1053", Main.ReadFromSettingsDatabase("DBversion", "0"))
        ' A "Seen" list shows that the second statement after the # ran as well as the first.
        Assert.Equal("Seen", Main.LibraryDataSet.Lists.Rows(0).Item(1))
    End Sub
End Class
