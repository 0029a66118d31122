' Runs at program start behind a splash form: it resolves the data folder, creates the library
' database from an empty template if none exists, and either runs a maintenance command given on
' the command line or starts the main window. Load decides the path and sets RunUpdateNow; Timer1
' then starts BackgroundWorker1, which does either the database migration or the online build
' check. The completion handler reads Restart to relaunch the program after a migration. RunUpdate
' hands control to an external updater, and PostUpdate applies data changes step by step from an
' old database version.
Imports System.Data.OleDb
Imports System.IO

Public Class Startup
    ''' <summary>
    ''' Set in Load when the registry's database version is older than the program's build;
    ''' Timer1_Tick and DoWork both branch on it.
    ''' </summary>
    Public RunUpdateNow As Boolean = False
    ''' <summary>
    ''' Set only by DoWork after PostUpdate; the completion handler then offers the change log and
    ''' starts the program again.
    ''' </summary>
    Public Restart As Boolean = False
    Public Version As String
    ''' <summary>
    ''' Folder holding Library.mdb and the Cover folder; also copied to Database.DataPath so other
    ''' code uses the same folder.
    ''' </summary>
    Public DataPath As String
    Private Sub Startup_Load(sender As Object, e As EventArgs) Handles Me.Load

        Version = My.Application.Info.Version.ToString()
        ' Characters 0 to 7 of the version string; with one-digit major and minor parts this is
        ' major.minor.build, without the revision.
        KryptonLabel1.Text = "Version: " & Version.Substring(0, 8)

        ' Shown and pumped before the slow work below so the splash is painted at once.
        Me.Show()
        Application.DoEvents()

        Dim DBexists As Boolean
        Dim cmd = ""

        ' A command is read only when there is exactly one argument; any other count starts
        ' normally.
        If My.Application.CommandLineArgs.Count = 1 Then
            cmd = My.Application.CommandLineArgs(0)
        End If

        DataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"

        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\Settings.ini") Then
            Dim lines As String() = System.IO.File.ReadAllLines(My.Computer.FileSystem.CurrentDirectory & "\Settings.ini")
            For Each line As String In lines
                ' The tag is 10 characters long, so Remove(0, 10) leaves just the path or one of
                ' the two keywords. A later matching line overrides an earlier one.
                If line.StartsWith("<DataPath>") Then
                    DataPath = line.Remove(0, 10)
                    If DataPath = "(current)" Then
                        DataPath = My.Computer.FileSystem.CurrentDirectory
                    End If
                    If DataPath = "(default)" Then
                        DataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"
                    End If
                End If
            Next
        End If
        Database.DataPath = DataPath
        DBexists = False

        ' A new database is copied from the empty template and gets an empty Cover folder. It
        ' skips the version check below, because DBexists stays False.
        If Not My.Computer.FileSystem.FileExists(DataPath & "\Library.mdb") Then
            My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.CurrentDirectory & "\EmptyLibrary.mdb", DataPath & "\Library.mdb")
            My.Computer.FileSystem.CreateDirectory(DataPath & "\Cover")
            DBexists = False
            If cmd = "" Then
                Main.Show()
                Timer1.Start()
            End If
        Else
            DBexists = True
        End If

        If cmd = "" Then
            If DBexists = True Then
                ' With no registry value the default "0" gives 0, so any existing database on a
                ' first run takes the update path.
                Dim DBversion As Integer = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", "0"), Integer)
                ' Characters 4 to 7 are the build number when major and minor are one digit each
                ' and the build has four.
                If DBversion < CType(Version.Substring(4, 4), Double) Then
                    RunUpdateNow = True
                    lbUpdateNotification.Show()
                    ' Main is not shown on this path; the worker migrates the data first.
                    Timer1.Start()
                Else
                    Main.Show()
                    Timer1.Start()
                End If
            End If
        Else
            ' Replaces the database with the empty one and deletes the covers. Only these go, not the
            ' data folder, which can be the program's own folder ("(current)" in Settings.ini).
            If cmd = "resetdatabase" Then
                Dim myDialogResult As DialogResult
                myDialogResult = MessageBox.Show("All data will be lost! Are you sure?", "Reset database", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If myDialogResult = Windows.Forms.DialogResult.Yes Then
                    If My.Computer.FileSystem.DirectoryExists(DataPath) Then
                        ' Covers go before the template is copied over Library.mdb, and an empty
                        ' Cover folder is recreated.
                        If My.Computer.FileSystem.DirectoryExists(DataPath & "\Cover") Then My.Computer.FileSystem.DeleteDirectory(DataPath & "\Cover", FileIO.DeleteDirectoryOption.DeleteAllContents)
                        My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.CurrentDirectory & "\EmptyLibrary.mdb", DataPath & "\Library.mdb", True)
                        My.Computer.FileSystem.CreateDirectory(DataPath & "\Cover")
                    End If
                    MessageBox.Show("Database has been reset.")
                End If
            End If
            If cmd = "resetlayout" Then
                Dim error1 As Boolean = False
                Try
                    Dim con1 As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                    con1.Open()
                    ' Removes only the saved layout rows; the other settings stay.
                    Dim Cmd1 As New OleDbCommand("Delete *  From Settings Where SettingsVariable = ""Layout"";", con1)
                    Dim affectedRows1 As Integer = Cmd1.ExecuteNonQuery()
                    con1.Close()
                Catch ex As OleDbException
                    error1 = True
                    MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
                End Try
                If error1 = False Then

                    MessageBox.Show("Layout has been reset!")
                End If
            End If
            If cmd = "resetlists" Then
                Dim error1 As Boolean = False
                Try
                    Dim con1 As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                    con1.Open()
                    ' Clears every movie's list membership first, then empties the Lists table
                    ' over a fresh connection.
                    Dim Cmd1 As New OleDbCommand("Update Movies set Lists=''", con1)
                    Dim affectedRows1 As Integer = Cmd1.ExecuteNonQuery()
                    con1.Close()

                    con1 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                    con1.Open()
                    Cmd1 = New OleDbCommand("Delete * from Lists;", con1)
                    affectedRows1 = Cmd1.ExecuteNonQuery()
                    con1.Close()
                Catch ex As OleDbException
                    error1 = True
                    MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
                End Try
                If error1 = False Then

                    MessageBox.Show("All lists removed!")
                End If
            End If
            ' Every command path ends here, so Main is never shown when an argument was given.
            Application.Exit()
        End If


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped at once so the worker starts only one time.
        Timer1.Stop()
        If RunUpdateNow = False Then
            Me.Hide()
            ' The worker's Main is its own thread's, whose Load never ran: the proxy is set here.
            IMDB.SetProxy()
        End If
        ' Runs DoWork off the UI thread; RunWorkerCompleted follows when it ends.
        BackgroundWorker1.RunWorkerAsync()
    End Sub


    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        If RunUpdateNow = True Then
            Dim DBversion As Integer = CType(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", "0"), Integer)

            Dim VersionInDB As Integer = 0
            Dim Mylist As New List(Of String)
            Dim Mylist2 As New List(Of String)

            Try
                Dim con1 As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                con1.Open()

                Dim Cmd1 As New OleDbCommand("SELECT * from Settings", con1)
                Dim read1 As OleDbDataReader = Cmd1.ExecuteReader()
                While read1.Read
                    'Check if there is a changed DB installed
                    Mylist.Add(read1(1))
                    Mylist2.Add(read1(2))
                End While
                con1.Close()
            Catch ex As OleDbException
                ' The registry keeps its version, so a later start migrates from it, not from 0.
                VersionInDB = DBversion
            End Try

            ' If reading the Settings table failed, VersionInDB is the registry's version, older
            ' than the program here, and the updater is run.
            Dim i As Integer = 0

            For Each setting1 In Mylist
                If setting1 = "DBversion" Then
                    VersionInDB = CType(Mylist2.Item(i), Integer)
                End If
                i += 1
            Next

            ' The version found in the database is written back, so the next start compares
            ' against it.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", VersionInDB)
            ' When the database is already current, PostUpdate gets the registry's older value as
            ' the starting point, so it only applies the steps between the two.
            If VersionInDB < CType(Version.Substring(4, 4), Double) Then
                MessageBox.Show("Your database is in an older version that the program files. The update process will now start.", "Update required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RunUpdate()
            Else
                PostUpdate(DBversion, VersionInDB)
                Restart = True
            End If
        Else
            ' Automatic checking is on unless the registry value says otherwise; the default "1"
            ' means on.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1") = 1 Then
                Dim newbuild As Integer
                Try
                    newbuild = IMDB.LoadBrowserAndWait("http://tordavia.com/mymovielibrary/latestbuild.txt")

                Catch

                Finally

                End Try
                ' If the download throws, newbuild stays 0, which is never greater than the build,
                ' so no prompt appears.
                If newbuild > My.Application.Info.Version.Build Then
                    Dim myDialogResult As DialogResult
                    myDialogResult = MessageBox.Show("A new version of My Movie Library is avalible, do you want to update now?", "Update?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If myDialogResult = Windows.Forms.DialogResult.Yes Then
                        RunUpdate()
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub BackgroundWorker1_done(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Restart is True only after PostUpdate, so the change-log prompt and the relaunch happen
        ' only after a migration.
        If Restart = True Then
            Me.Hide()
            Dim myDialogResult As DialogResult
            myDialogResult = MessageBox.Show("Do you want to see the change log for this version?", "You have now updated to version " & Version.Substring(0, 8) & "!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If myDialogResult = Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start("http://tordavia.com/forum/index.php?topic=1224.0")
            End If
        End If
        Me.Close()
        If Restart = True Then
            ' The program is started again from its own folder after this form has closed.
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Computer.FileSystem.CurrentDirectory, "My Movie Library.exe"))
        End If
    End Sub

    Public Sub RunUpdate()
        ' Set before any updater starts; every branch below ends in Application.Exit.
        ExitFast.Requested = True
        Dim myFileVersionInfo As FileVersionInfo
        Dim fileversion As String
        Dim updateversion As Integer
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\Update.exe") Then
            myFileVersionInfo = FileVersionInfo.GetVersionInfo(My.Computer.FileSystem.CurrentDirectory & "\Update.exe")
            fileversion = myFileVersionInfo.FileVersion
            ' Only the first character of FileVersion is read, so this takes major versions of a
            ' single digit.
            updateversion = CType(fileversion.Substring(0, 1), Integer)
        End If
        Dim updateversion7 As Integer
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\Update7.exe") Then
            myFileVersionInfo = FileVersionInfo.GetVersionInfo(My.Computer.FileSystem.CurrentDirectory & "\Update7.exe")
            fileversion = myFileVersionInfo.FileVersion
            updateversion7 = CType(fileversion.Substring(0, 1), Integer)
        End If

        ' Update.exe is chosen first; Update7.exe is tried only when Update.exe is missing or its
        ' major version is not 7.
        If updateversion = 7 Then
            System.Diagnostics.Process.Start(IO.Path.Combine(My.Computer.FileSystem.CurrentDirectory, "Update.exe"))
            Application.Exit()
        Else
            If updateversion7 = 7 Then
                System.Diagnostics.Process.Start(My.Computer.FileSystem.CurrentDirectory & "\Update7.exe")
                Application.Exit()
            Else
                MessageBox.Show("Update.exe is corrupt or missing, please reinstall the program", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Applies each data migration whose threshold OldDBversion is below. Each block raises
    ''' OldDBversion afterward, so a database older than 1052 goes through both blocks in order.
    ''' </summary>
    Public Sub PostUpdate(ByVal OldDBversion As Integer, ByVal NewDBversion As Integer)
        Main.ConnectToDB()
        If OldDBversion < 1052 Then
            'Remove path from files and update database
            For i = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
                ' Column 2 must hold a path; rows without one keep their Name. Each row is saved
                ' and the table reloaded at once, and any failure skips just that row.
                If Not Main.LibraryDataSet.Files.Rows(i).Item(2).Equals(DBNull.Value) Then
                    Try
                        Dim FilesRow As LibraryDataSet.FilesRow
                        FilesRow = Main.LibraryDataSet.Files.Rows(i)
                        FilesRow.Name = FileMangement.ConvertFilename(My.Computer.FileSystem.GetName(FilesRow.FilePath))
                        Main.FilesTableAdapter.Update(FilesRow)

                        Main.FilesTableAdapter.Fill(Main.LibraryDataSet.Files)
                    Catch ex As Exception
                    End Try
                End If
            Next


            'Rename Cover files to match the Movie id - remove spaces
            Dim mylists As New List(Of String) 'Movies in library
            Dim NewCoverFilename As String
            Dim OldCoverFilename As String
            Dim OldCoverFilePath As String

            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                ' Column 10 is the stored cover path and column 0 the movie id. For id 12 the
                ' target is "\Cover\12.jpg", and that target goes into the keep-list whether or
                ' not a rename happens.
                If Not Main.LibraryDataSet.Movies.Rows(i).Item(10).Equals(DBNull.Value) Then
                    OldCoverFilePath = CType(Main.LibraryDataSet.Movies.Rows(i).Item(10), String)
                    OldCoverFilename = Main.LibraryDataSet.Movies.Rows(i).Item(0).ToString & ".jpg"
                    NewCoverFilename = "\Cover\" & OldCoverFilename
                    mylists.Add(NewCoverFilename)

                    If Not OldCoverFilePath = NewCoverFilename Then
                        If My.Computer.FileSystem.FileExists(DataPath & OldCoverFilePath) Then
                            ' An existing file with the target name is deleted first, because
                            ' RenameFile does not overwrite.
                            If My.Computer.FileSystem.FileExists(Database.DataPath & NewCoverFilename) Then
                                My.Computer.FileSystem.DeleteFile(Database.DataPath & NewCoverFilename)
                            End If
                            ' RenameFile takes only a new name, so the file keeps its folder; the
                            ' row then records the "\Cover\" path.
                            My.Computer.FileSystem.RenameFile(Database.DataPath & OldCoverFilePath, OldCoverFilename)
                            Dim MoviesRow As LibraryDataSet.MoviesRow
                            MoviesRow = Main.LibraryDataSet.Movies.Rows(i)
                            MoviesRow.Cover = NewCoverFilename
                            Main.MoviesTableAdapter.Update(MoviesRow)
                            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                        End If
                    End If
                End If
            Next

            Dim OldNames As New List(Of String)
            Dim NewNames As New List(Of String)
            Dim DeleteOrNot As Boolean
            Dim cleanuplist As Integer
            OldNames.AddRange(My.Computer.FileSystem.GetFiles(DataPath & "\Cover"))
            For Each oldcoverfilepath1 In OldNames
                ' Reduces each full path to the same form as the keep-list: "...\Cover\12.jpg"
                ' becomes "\Cover\12.jpg".
                NewNames.Add(oldcoverfilepath1.Remove(0, oldcoverfilepath1.LastIndexOf("\Cover\")))
            Next
            cleanuplist = 0
            DeleteOrNot = False

            For Each oldname As String In NewNames
                DeleteOrNot = False
                For Each oknames As String In mylists
                    If oldname = oknames Then
                        DeleteOrNot = True
                    End If
                Next
                ' Any cover file no movie refers to is deleted; cleanuplist counts these
                ' deletions.
                If DeleteOrNot = False Then
                    cleanuplist += 1
                    My.Computer.FileSystem.DeleteFile(DataPath & oldname)
                End If
            Next


            OldDBversion = 1052
        End If

        If OldDBversion < 1053 Then
            Dim mylist1 As List(Of String)

            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                Try
                    Dim Media As String
                    Dim MoviesRow As LibraryDataSet.MoviesRow
                    MoviesRow = Main.LibraryDataSet.Movies.Rows(i)
                    mylist1 = New List(Of String)
                    For j = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
                        ' Column 1 links a file to its movie, and column 5 holds the file's media
                        ' value. Values that are null or repeated are skipped.
                        If Main.LibraryDataSet.Files.Rows(j).Item(1) = MoviesRow.Movie_ID Then
                            If Not Main.LibraryDataSet.Files.Rows(j).Item(5).Equals(DBNull.Value) Then
                                If Not mylist1.Contains(Main.LibraryDataSet.Files.Rows(j).Item(5).ToString) Then
                                    mylist1.Add(Main.LibraryDataSet.Files.Rows(j).Item(5).ToString)
                                End If
                            End If
                        End If
                    Next
                    Media = ""
                    If Not mylist1.Count = 0 Then
                        For Each cont In mylist1
                            Media = Media & cont & ", "
                        Next
                        ' Joining adds ", " after each value, so the last two characters are cut:
                        ' values "A", "B" and "A" give "A, B". With no values, Media is left
                        ' unchanged, but the row is still saved.
                        Media = Media.Remove(Media.Length - 2)
                        MoviesRow.Media = Media
                    End If

                    Main.MoviesTableAdapter.Update(MoviesRow)
                    Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                Catch ex As Exception
                End Try
            Next
            OldDBversion = 1053
        End If


    End Sub
End Class
