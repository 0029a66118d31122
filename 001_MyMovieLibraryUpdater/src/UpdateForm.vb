Imports System.Data.OleDb
Imports Ionic.Zip


''' <summary>
''' Updates an installed movie library program and its Access database from a downloaded zip
''' package, showing progress on this form. On load it reads the target build from the command line
''' and the data folder from Settings.ini, ends any running copy of the program, and starts a
''' background worker. The worker reads the backup folder, proxy and database version from the
''' database's Settings table, downloads and extracts the package into a temp folder, backs up and
''' migrates the database with numbered query files, then copies the new program files. The shared
''' UpdateFailed flag, read when the worker completes, decides between relaunching the program and
''' offering the log, and the steps are traced through WriteDebugLog into a log file in the temp
''' folder.
''' </summary>
Public Class UpdateForm
    ''' <summary>
    ''' Target build number; it stays 0 when no usable command-line argument was given, and the
    ''' worker then fetches it from the update server before comparing versions.
    ''' </summary>
    Public LatestBuild As Integer
    ''' <summary>
    ''' Set only by the argument "9000"; it forces the package download and the program-file copy
    ''' even when the versions already match, and switches both download attempts to the alt path.
    ''' </summary>
    Public AltDownload As Boolean
    ''' <summary>
    ''' Holds the log file, the downloaded zip and its extraction folder; Load creates it before the
    ''' first log line is written.
    ''' </summary>
    Public TempDir As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMovieLibrary"
    ''' <summary>
    ''' Captured when the form is constructed; new files are copied here and the installed exe's
    ''' version is read from here, both before and after the copy.
    ''' </summary>
    Public ProgramDir As String = My.Computer.FileSystem.CurrentDirectory
    ''' <summary>
    ''' Folder holding Library.mdb and the Cover folder; assigned in Load before the worker starts,
    ''' so the worker sees its final value.
    ''' </summary>
    Public DataPath As String
    ''' <summary>
    ''' Starts True; the worker sets it False as its last statement, and RunWorkerCompleted reads it
    ''' to choose between relaunching and the error path.
    ''' </summary>
    Public UpdateFailed = True

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get the command line args (the latest buildnumber)
        If My.Application.CommandLineArgs.Count = 1 Then
            ' Only a single four-character argument is used; anything else leaves LatestBuild at
            ' 0. A value such as "1234" is converted implicitly to the integer 1234, while four
            ' non-numeric characters would throw during that conversion.
            If My.Application.CommandLineArgs(0).Length = 4 Then
                ' "9000" is tested before the conversion, so it never becomes LatestBuild;
                ' LatestBuild then stays 0 and is downloaded later.
                If My.Application.CommandLineArgs(0) = "9000" Then
                    AltDownload = True
                Else
                    LatestBuild = My.Application.CommandLineArgs(0)
                End If
            End If
        End If

        'Get the datapath from settings
        DataPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"
        ' The default AppData folder set just above stays in effect when Settings.ini or its
        ' DataPath line is missing.
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.CurrentDirectory & "\Settings.ini") Then
            Dim ReadIniFile() As String
            ReadIniFile = IO.File.ReadAllLines(My.Computer.FileSystem.CurrentDirectory & "\Settings.ini")
            For Each line As String In ReadIniFile
                If line.StartsWith("<DataPath>") Then
                    ' Remove(0, 10) strips the ten-character "<DataPath>" tag, e.g.
                    ' "<DataPath>D:\Movies" gives "D:\Movies". When several lines match, the last
                    ' one wins, and two placeholder values are mapped to real folders.
                    DataPath = line.Remove(0, 10)
                    If DataPath = "(current)" Then DataPath = My.Computer.FileSystem.CurrentDirectory
                    If DataPath = "(default)" Then DataPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\MyMovieLibrary"
                End If
            Next
        End If

        'Create a tempdir if it's not exsisting
        If My.Computer.FileSystem.DirectoryExists(TempDir) = False Then
            ' The folder has to exist before WriteDebugLog appends to the log file inside it.
            My.Computer.FileSystem.CreateDirectory(TempDir)
        End If

        'Write that a new update is starting in the logfile
        WriteDebugLog("-------------------------------------------------------------")
        WriteDebugLog("Starting new update..")

        'Display the form
        LoadingCircle1.Active = True
        ' Show plus DoEvents paints the form and its spinning circle now; without them the form
        ' would only appear after this handler returns.
        Me.Show()
        Application.DoEvents()

        'Check if the program is running - if it does - kill it so we can update the files
        Dim AllProcess() As System.Diagnostics.Process
        ' GetProcessesByName matches the process name without the .exe extension. Killing the
        ' running program releases its locks on the files that are overwritten later in the
        ' worker.
        AllProcess = System.Diagnostics.Process.GetProcessesByName("My Movie Library")
        For Index As Integer = 0 To AllProcess.GetUpperBound(0)
            If AllProcess(Index).ProcessName = "My Movie Library" Then
                WriteDebugLog("The program is running - killing it..")
                AllProcess(Index).Kill()
            End If
        Next

        'Start BackgroundWorker1
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on a background thread and never touches the controls directly; it reports stages
    ''' through ReportProgress codes 1 to 4, which ProgressChanged maps to status texts.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'Logging datapath etc.
        WriteDebugLog("TempDir: " & TempDir)
        WriteDebugLog("ProgramDir: " & ProgramDir)
        WriteDebugLog("DataPath: " & DataPath)

        'Delete all files containing "DatabaseQuery" in program dir (This file are created when save is unsucessfull)
        For Each DatabaseQueryFile As String In My.Computer.FileSystem.GetFiles(ProgramDir)
            ' Only the file name is tested, so any file in the program folder beginning with
            ' "DatabaseQuery" is deleted before the update starts.
            If My.Computer.FileSystem.GetName(DatabaseQueryFile).StartsWith("DatabaseQuery") Then
                WriteDebugLog("Deleting '" & DatabaseQueryFile & "'...")
                My.Computer.FileSystem.DeleteFile(DatabaseQueryFile)
            End If
        Next

        'Some variables for the update routine)
        Dim BackupDir As String = ""
        ' "0" is the no-proxy marker and 0 the database version assumed when the Settings table
        ' has no matching row.
        Dim ProxySettings As String = "0"
        Dim DBversion As Integer = 0
        Dim CurrentVersion As Integer

        'Connect to the database to get the backupdir and proxy settings and datastructure version
        Dim dbconn As OleDbConnection
        Dim dbcomm As OleDbCommand

        WriteDebugLog("Connecting to database '" & DataPath & "\Library.mdb' to get backupdir, proxy settings and database version...")

        Dim ReadSettingName As New List(Of String)
        Dim ReadSettingValue As New List(Of String)

        Try
            dbconn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
            dbconn.Open()
            dbcomm = New OleDbCommand("SELECT * from Settings", dbconn)
            Dim reader As OleDbDataReader = dbcomm.ExecuteReader
            While reader.Read
                ' Columns are read by position: column 1 holds the setting name and column 2 its
                ' value, kept in two parallel lists at the same index.
                ReadSettingName.Add(reader(1))
                ReadSettingValue.Add(reader(2))
            End While
            dbconn.Close()
        Catch ex As OleDbException
            ' After a failure the lists hold only the rows read so far, so the defaults above are
            ' used for any setting that is missing.
            WriteDebugLog("Failed to get settings from database: " & ex.Message & vbNewLine & ex.StackTrace)
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
            UpdateFailed = True
            BackgroundWorker1.CancelAsync()
        Finally
            If dbconn IsNot Nothing Then dbconn.Close()
        End Try

        'Assign backupdir, proxy settings and database version
        Dim ListIndex As Integer = 0
        ' ListIndex keeps the two lists aligned; a duplicated name lets its last value win, and
        ' the DBversion text is converted implicitly to an integer.
        For Each Item In ReadSettingName
            If Item = "BackupDir" Then BackupDir = ReadSettingValue(ListIndex)
            If Item = "ProxySettings" Then ProxySettings = ReadSettingValue(ListIndex)
            If Item = "DBversion" Then DBversion = ReadSettingValue(ListIndex)
            ListIndex = ListIndex + 1
        Next

        'Assign proxy server, proxy user and password to some variables
        Dim ProxyServer As String = ""
        Dim ProxyUser As String = ""
        Dim ProxyPassword As String = ""
        If ProxySettings = "0" Then
            WriteDebugLog("No proxy settings found.")
        Else
            Dim tmp As New List(Of String)
            ' The value is expected as "server;user;password", e.g. "host:8080;user;pw" splits
            ' into three parts; fewer than two semicolons makes the index reads below throw.
            tmp.AddRange(ProxySettings.Split(";"))
            ProxyServer = tmp(0)
            ProxyUser = tmp(1)
            ProxyPassword = tmp(2)
            WriteDebugLog("Proxy server '" & ProxyServer & "' found.")
        End If

        'Substitute the backupdir with "Mydoc" if backupdir is empty or is not a valid path
        If BackupDir = "" Then
            ' An empty setting and a folder that no longer exists both fall back to My Documents.
            BackupDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ElseIf Not My.Computer.FileSystem.DirectoryExists(BackupDir) Then
            BackupDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If

        'Remove the "\" at the end of backupdir (if any)
        If BackupDir.EndsWith("\") Then BackupDir = BackupDir.Substring(0, BackupDir.Length - 1)

        'Write the backupdir and database version it to the log
        WriteDebugLog("BackupDir: " & BackupDir)
        WriteDebugLog("DBversion: " & DBversion)

        'Create a webclient for the download
        Dim WC As New Net.WebClient
        ' The proxy is used only when a server is set, and credentials are attached only when a
        ' user name is present.
        If ProxyServer <> "" Then
            WC.Proxy = New Net.WebProxy(ProxyServer)
            If ProxyUser <> "" Then WC.Proxy.Credentials = New System.Net.NetworkCredential(ProxyUser, ProxyPassword)
        End If

        'Check version of program and download update
        If LatestBuild = 0 Then
            WriteDebugLog("Downloading latest build...")
            ' The server's text reply is converted implicitly to an integer, so a non-numeric
            ' reply throws here.
            LatestBuild = WC.DownloadString("http://updates.example/mymovielibrary/latestbuild.txt")
        End If
        ' The installed exe's build feeds the decision below: the package is fetched when the
        ' program or the database is older than LatestBuild, or when AltDownload is set. E.g.
        ' CurrentVersion 1234, DBversion 1240 and LatestBuild 1240 download the package, skip the
        ' database queries and update the program files.
        Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(ProgramDir & "\My Movie Library.exe")
        Dim CurrentBuild As String = versionInfo.FileVersion
        ' Characters 4 to 7 of FileVersion are taken as the build, e.g. "1.0.1234.0" gives "1234";
        ' this relies on a one-digit major, a one-digit minor and a four-digit build.
        CurrentVersion = CurrentBuild.Substring(4, 4)
        WriteDebugLog("CurrentVersion: " & CurrentVersion)

        'Log the fact that latest version is downloadable
        WriteDebugLog("LatestBuild: " & LatestBuild)

        'IF we already has the latest version, THEN skip all update stuff
        'IF there is still an update - go ahead
        If CurrentVersion < LatestBuild Or DBversion < LatestBuild Or AltDownload = True Then
            'Start downloading the update package
            'updating the form
            BackgroundWorker1.ReportProgress(1)

            'If update package alreadyexsists - delete it
            If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
                ' A zip left from an earlier run is removed so that the FileExists checks after
                ' the download reflect only this attempt.
                My.Computer.FileSystem.DeleteFile(TempDir & "\Update" & LatestBuild & ".zip")
                WriteDebugLog(TempDir & "\Update" & LatestBuild & ".zip already exsisted. It's now deleted")
            End If

            'If TempDir dosn't exsist - creating it
            If My.Computer.FileSystem.DirectoryExists(TempDir) = False Then
                My.Computer.FileSystem.CreateDirectory(TempDir)
                WriteDebugLog("TempDir created")
            End If

            'Downloading the update package to TempDir
            WriteDebugLog("Downloading Update" & LatestBuild & ".zip...")

            Try
                If AltDownload = True Then
                    ' Both attempts write to the same local path; only the server folder differs
                    ' between the alt and normal sources.
                    WC.DownloadFile(New Uri("http://updates.example/mymovielibrary/alt/Update" & LatestBuild & ".zip"), TempDir & "\Update" & LatestBuild & ".zip")
                Else
                    WC.DownloadFile(New Uri("http://updates.example/mymovielibrary/Update" & LatestBuild & ".zip"), TempDir & "\Update" & LatestBuild & ".zip")
                End If


            Catch ex As Exception
                ' Download errors are only logged; success is judged by whether the zip exists,
                ' with one retry below.
                WriteDebugLog(ex.Message)
            End Try

            If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
                WriteDebugLog("Download successful")
            Else
                WriteDebugLog("Download failed. Retrying...")
                Try
                    If AltDownload = True Then
                        WC.DownloadFile(New Uri("http://updates.example/mymovielibrary/alt/Update" & LatestBuild & ".zip"), TempDir & "\Update" & LatestBuild & ".zip")
                    Else
                        WC.DownloadFile(New Uri("http://updates.example/mymovielibrary/Update" & LatestBuild & ".zip"), TempDir & "\Update" & LatestBuild & ".zip")
                    End If
                Catch ex As Exception
                    WriteDebugLog(ex.Message)
                End Try
                If My.Computer.FileSystem.FileExists(TempDir & "\Update" & LatestBuild & ".zip") Then
                    WriteDebugLog("Download successful")
                Else
                    WriteDebugLog("Download failed again. Aborting...")
                    UpdateFailed = True
                    BackgroundWorker1.CancelAsync()
                End If
            End If


            'Extract the zipfile content to a folder with same name
            If My.Computer.FileSystem.DirectoryExists(TempDir & "\Update" & LatestBuild) = True Then
                ' An earlier extraction folder is wiped first so that stale files do not join
                ' ExtractedFiles.
                My.Computer.FileSystem.DeleteDirectory(TempDir & "\Update" & LatestBuild, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            My.Computer.FileSystem.CreateDirectory(TempDir & "\Update" & LatestBuild)

            'updating the form
            BackgroundWorker1.ReportProgress(2)

            WriteDebugLog("Extracting the content of '" & TempDir & "\Update" & LatestBuild & ".zip' to folder '" & TempDir & "\Update" & LatestBuild & "'")

            ' Each entry is extracted with its relative path kept, and files already present are
            ' overwritten without prompting.
            Using OpenedZip As ZipFile = ZipFile.Read(TempDir & "\Update" & LatestBuild & ".zip")
                Dim entry As ZipEntry
                For Each entry In OpenedZip
                    entry.Extract(TempDir & "\Update" & LatestBuild, ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using

            'Check that files has been extracted (must have a file more than 0)
            Dim ExtractedFiles As New List(Of String)
            ' GetFiles searches only the top level by default, so files inside subfolders of the
            ' package are neither counted nor copied.
            ExtractedFiles.AddRange(My.Computer.FileSystem.GetFiles(TempDir & "\Update" & LatestBuild))
            If ExtractedFiles.Count > 0 Then
                WriteDebugLog(ExtractedFiles.Count & " files was extracted:")
            Else
                WriteDebugLog("No files was extracted. Aborting...")
                UpdateFailed = True
                BackgroundWorker1.CancelAsync()
            End If

            'Log the contens of the files
            For Each file As String In ExtractedFiles
                'If the file is the programfile - extract buildnr and write it in log
                If file.EndsWith("My Movie Library.exe") Then
                    ' Uses the same four-character build parsing as the installed exe, only to
                    ' make the log show which build the package holds.
                    Dim MMLversionInfo = FileVersionInfo.GetVersionInfo(file)
                    Dim MMLversion As String
                    MMLversion = MMLversionInfo.FileVersion
                    MMLversion = MMLversion.Substring(4, 4)
                    WriteDebugLog(file & " (Build: " & MMLversion & ")")
                Else
                    WriteDebugLog(file)
                End If
            Next

            'Read the database update query numbers to a sortedlist
            Dim ListOfDBupdateFiles As New List(Of Integer)
            Dim DBupdatefilename As String = ""
            For Each file As String In ExtractedFiles
                DBupdatefilename = My.Computer.FileSystem.GetName(file)
                ' "DatabaseQuery" is 13 characters, so Substring(13, 4) takes the next four
                ' digits, e.g. "DatabaseQuery1236.txt" gives 1236. Sorting makes the queries run
                ' in ascending order.
                If DBupdatefilename.StartsWith("DatabaseQuery") Then ListOfDBupdateFiles.Add(DBupdatefilename.Substring(13, 4))
            Next
            ListOfDBupdateFiles.Sort()

            'Start DB update

            'If we need to update the database - then update it
            Dim NeedToUpdateDatabase As Boolean = False
            Dim ListOfUpdateNumbers As New List(Of Integer)
            Dim ListOfUpdateQueries As New List(Of String)
            For Each item As Integer In ListOfDBupdateFiles
                ' Only query files newer than the current database version are queued, e.g.
                ' DBversion 1234 with files 1230, 1236 and 1240 queues 1236 and 1240. The path is
                ' rebuilt from the number plus ".txt", and the file's text is kept in a list
                ' parallel to the numbers before the file is deleted.
                If DBversion < item Then
                    NeedToUpdateDatabase = True
                    ListOfUpdateNumbers.Add(item)
                    ListOfUpdateQueries.Add(My.Computer.FileSystem.ReadAllText(TempDir & "\Update" & LatestBuild & "\DatabaseQuery" & item & ".txt"))
                    My.Computer.FileSystem.DeleteFile(TempDir & "\Update" & LatestBuild & "\DatabaseQuery" & item & ".txt")
                End If
            Next
            If NeedToUpdateDatabase = True Then
                Dim UpdateNummers As String = ""
                For Each UpdateNumber As Integer In ListOfUpdateNumbers
                    ' Builds the logged list, which ends with a trailing ", ".
                    UpdateNummers &= CStr(UpdateNumber) & ", "
                Next
                WriteDebugLog("Database version is " & DBversion & ", which means the following database update queries will execute: " & UpdateNummers)
            Else
                WriteDebugLog("Database version is " & DBversion & ", which is the latest version. No update required")
            End If


            'Backing up the database and files
            If NeedToUpdateDatabase = True Then
                'updating the form
                BackgroundWorker1.ReportProgress(3)

                'Construct a backupfilename
                Dim Hour As String = CStr(My.Computer.Clock.LocalTime.Hour)
                Dim Minute As String = CStr(My.Computer.Clock.LocalTime.Minute)
                Dim BackupDate As String = CStr(My.Computer.Clock.LocalTime.Date.Year) & "." & CStr(My.Computer.Clock.LocalTime.Date.Month) & "." & CStr(My.Computer.Clock.LocalTime.Date.Day) & "_" & Hour & "." & Minute
                If Hour < 10 Then Hour = "0" & Hour
                If Minute < 10 Then Minute = "0" & Minute
                ' From here BackupDir is the full path of the .mmlb file rather than a folder, and
                ' the existence check below tests that file.
                BackupDir &= "\" & "MyMovieLibraryBackup_" & "BeforeUpdate_" & BackupDate & ".mmlb"
                WriteDebugLog("Creating backup: '" & BackupDir & "'...")

                'Create a nfo file with details of database version
                My.Computer.FileSystem.WriteAllText(DataPath & "\backup.nfo", "Database version: " & DBversion & vbNewLine & "Date and time: " & My.Computer.Clock.LocalTime.Date & " - " & Hour & ":" & Minute & vbNewLine & "Description: Backup on update" & vbNewLine & "User: " & My.User.Name, False)

                'Spara datafiler
                Using backup As ZipFile = New ZipFile()
                    backup.AddFile(DataPath & "\Library.mdb", "")
                    backup.AddFile(DataPath & "\backup.nfo", "")
                    backup.AddDirectory(DataPath & "\Cover", "\Cover")
                    backup.Save(BackupDir)
                End Using
                My.Computer.FileSystem.DeleteFile(DataPath & "\backup.nfo")

                'Check for successsfull backup
                If My.Computer.FileSystem.FileExists(BackupDir) Then
                    WriteDebugLog("Backup created successfully")
                Else
                    WriteDebugLog("Backup failed. Aborting...")
                    UpdateFailed = True
                    BackgroundWorker1.CancelAsync()
                End If

                'updating the form
                BackgroundWorker1.ReportProgress(4)

                ' Each queued file runs in ascending order; its text is split on "#" into
                ' statements, and empty pieces such as one after a trailing "#" are skipped. Each
                ' statement gets its own connection, and DBversion advances only after every
                ' statement of that file succeeded, so the failure log shows the last version
                ' reached.
                For DBupdatecount As Integer = 0 To ListOfUpdateNumbers.Count - 1
                    'Updating the database
                    WriteDebugLog("Updating database from " & DBversion & " to " & ListOfUpdateNumbers(DBupdatecount) & "...")
                    Dim toQuery As New List(Of String)
                    toQuery.AddRange(ListOfUpdateQueries(DBupdatecount).Split("#"))
                    Try
                        For Each dataQuery As String In toQuery
                            If dataQuery <> "" Then
                                dbconn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath & "\Library.mdb;")
                                dbconn.Open()
                                dbcomm = New OleDbCommand(dataQuery, dbconn)
                                Dim RecsAff As Integer = dbcomm.ExecuteNonQuery
                                dbconn.Close()
                            End If
                        Next
                        DBversion = ListOfUpdateNumbers(DBupdatecount)
                        WriteDebugLog("Database updated to " & DBversion)
                    Catch ex As OleDbException
                        WriteDebugLog("Failed to update database from" & DBversion & " to " & ListOfUpdateNumbers(DBupdatecount) & ": " & ex.Message & vbNewLine & ex.StackTrace)
                        MsgBox(ex.Message & vbNewLine & ex.StackTrace)
                        UpdateFailed = True
                        BackgroundWorker1.CancelAsync()
                    Finally
                        ' Closes the connection from the last statement even when ExecuteNonQuery
                        ' threw.
                        dbconn.Close()
                    End Try
                Next
            End If

            'If program file version lover than latest - then update program file(s)
            If CurrentVersion < LatestBuild Or AltDownload = True Then
                'Check if all files exsists 
                WriteDebugLog("Program file version is " & CurrentVersion & ". Updating to " & LatestBuild)

                'Check that extracted folder contains latest build
                For Each File As String In ExtractedFiles
                    ' The extracted exe's parsed build is compared with LatestBuild through an
                    ' implicit string-to-integer comparison, e.g. "1240" equals 1240.
                    If File.EndsWith("My Movie Library.exe") Then
                        'if file is the programfile - extract buildnr and compare with latestbuild. if no compare then abort update
                        Dim MMLversionInfo = FileVersionInfo.GetVersionInfo(File)
                        Dim MMLversion As String
                        MMLversion = MMLversionInfo.FileVersion
                        MMLversion = MMLversion.Substring(4, 4)
                        If MMLversion = LatestBuild Then
                            WriteDebugLog("Buildnr in extracted folder is ok")
                        Else
                            WriteDebugLog("Buildnr in extracted folder is NOT correct. Aborting...")
                            UpdateFailed = True
                            BackgroundWorker1.CancelAsync()
                        End If
                    End If
                Next

                'Copy files
                For Each extractedfile In ExtractedFiles
                    DBupdatefilename = My.Computer.FileSystem.GetName(extractedfile)
                    ' Query files and a file with the same name as the running updater's
                    ' executable (compared case-insensitively) are not copied; every other
                    ' top-level file overwrites its copy in the program folder.
                    If Not DBupdatefilename.StartsWith("DatabaseQuery") And Not DBupdatefilename.ToLower = My.Computer.FileSystem.GetName(Application.ExecutablePath).ToLower Then
                        WriteDebugLog("Copying '" & extractedfile & "' to '" & ProgramDir & "\" & My.Computer.FileSystem.GetName(extractedfile) & "'...")
                        My.Computer.FileSystem.CopyFile(extractedfile, ProgramDir & "\" & My.Computer.FileSystem.GetName(extractedfile), True)
                    End If
                Next

                'Check that new files in programfolder contains latest build
                Dim versionInfoNew As FileVersionInfo = FileVersionInfo.GetVersionInfo(ProgramDir & "\My Movie Library.exe")
                Dim NewBuild As String = versionInfoNew.FileVersion
                NewBuild = NewBuild.Substring(4, 4)
                If NewBuild = LatestBuild Then
                    WriteDebugLog("Buildnr in ProgramDir is ok")
                Else
                    WriteDebugLog("Buildnr in ProgramDir is NOT correct. Aborting...")
                    UpdateFailed = True
                    BackgroundWorker1.CancelAsync()
                End If
            Else
                WriteDebugLog("Program file version is " & CurrentVersion & ". That's the latest version")
            End If

        Else
            WriteDebugLog("Both database and program files is in latest version - no need to download update package.")
        End If


        ' Reached at the end of the worker; RunWorkerCompleted then reads this flag on the UI
        ' thread.
        UpdateFailed = False
        WriteDebugLog("Update compleated!")


    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork returns. DoEvents paints the status label before the
    ''' two-second sleep, which blocks the form so the message stays visible.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'Stop the loadingcircle
        LoadingCircle1.Active = False

        'Upon completion start the program or display error message
        If UpdateFailed = False Then
            lbStatus.Text = "Update successfully completed!"
            Application.DoEvents()
            Threading.Thread.Sleep(2000)
            ' Relaunches from the current directory, which is where ProgramDir was taken from when
            ' the form was created.
            Process.Start(IO.Path.Combine(My.Computer.FileSystem.CurrentDirectory, "My Movie Library.exe"))
            Me.Close()
        Else
            lbStatus.Text = "Update failed!"
            Application.DoEvents()
            Threading.Thread.Sleep(2000)
            Dim DialogResult As DialogResult = MessageBox.Show("Do you want to open the update log? You can e-mail this file to 'contact@updates.example' for assistance", "Update failed!", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            If DialogResult = Windows.Forms.DialogResult.Yes Then
                ' Opens the log with whatever application Windows associates with .txt files.
                Process.Start(TempDir & "\UpdateLog.txt")
            End If

            Me.Close()
        End If

    End Sub

#Region "Save debuglog to file"
    ''' <summary>
    ''' Appends one timestamped line, creating the file if needed; it is called from both the UI
    ''' thread and the worker, and it needs TempDir to exist.
    ''' </summary>
    Public Sub WriteDebugLog(ByVal OutputText As String)
        My.Computer.FileSystem.WriteAllText(TempDir & "\UpdateLog.txt", My.Computer.Clock.LocalTime & "     " & OutputText & vbNewLine, True)
    End Sub
#End Region

    'Updating form during update
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Codes 1 to 4 come from the worker's ReportProgress calls; any other value leaves the
        ' label unchanged.
        If e.ProgressPercentage = 1 Then lbStatus.Text = "Downloading update. Please wait..."
        If e.ProgressPercentage = 2 Then lbStatus.Text = "Installing update. Please wait..."
        If e.ProgressPercentage = 3 Then lbStatus.Text = "Creating backup. Please wait..."
        If e.ProgressPercentage = 4 Then lbStatus.Text = "Updating the database. Please wait..."
    End Sub
End Class
