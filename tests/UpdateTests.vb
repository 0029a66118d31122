''' <summary>
''' Top-level windows of the X display (the tests run under xvfb-run) found by their titles, and keys
''' pressed in them as a user answers a message box of a program running beside the tests. Through
''' libX11, which Mono's Windows Forms uses.
''' </summary>
Friend Module XDisplay
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal Name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal Display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal Display As IntPtr, ByVal Window As IntPtr, ByRef Root As IntPtr, ByRef Parent As IntPtr, ByRef Children As IntPtr, ByRef Count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal Display As IntPtr, ByVal Window As IntPtr, ByRef Name As IntPtr) As Integer
    Private Declare Function XKeysymToKeycode Lib "libX11.so.6" (ByVal Display As IntPtr, ByVal Keysym As IntPtr) As Byte
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal Display As IntPtr, ByVal Window As IntPtr, ByVal Propagate As Integer, ByVal Mask As IntPtr, ByVal XEvent As Long()) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal Display As IntPtr) As Integer
    Private Delegate Function ErrorHandler(ByVal Display As IntPtr, ByVal ErrorEvent As IntPtr) As Integer
    Private Declare Function XSetErrorHandler Lib "libX11.so.6" (ByVal Handler As ErrorHandler) As IntPtr

    ' A window that closes while it is looked at is no error here (Xlib's own handler ends the process).
    Private ReadOnly Ignore As ErrorHandler = Function(Display, ErrorEvent) 0
    Private ReadOnly Display As IntPtr = OpenDisplay()

    Private Function OpenDisplay() As IntPtr
        XSetErrorHandler(Ignore)
        Return XOpenDisplay(IntPtr.Zero)
    End Function

    ''' <summary>The top-level window titled Title, or IntPtr.Zero.</summary>
    Public Function FindWindow(ByVal Title As String) As IntPtr
        Dim Root, Parent, Children As IntPtr, Count As Integer
        XQueryTree(Display, XDefaultRootWindow(Display), Root, Parent, Children, Count)
        For i As Integer = 0 To Count - 1
            Dim Window As IntPtr = Runtime.InteropServices.Marshal.ReadIntPtr(Children, i * IntPtr.Size), Name As IntPtr
            If XFetchName(Display, Window, Name) <> 0 AndAlso Runtime.InteropServices.Marshal.PtrToStringAnsi(Name) = Title Then Return Window
        Next
        Return IntPtr.Zero
    End Function

    ''' <summary>Waits for the window titled Title and presses Key in it until it closes ("y" Yes, "n" No).</summary>
    Public Sub Answer(ByVal Title As String, ByVal Key As Char)
        WaitUntil(Function() FindWindow(Title) <> IntPtr.Zero)
        Do While FindWindow(Title) <> IntPtr.Zero
            Threading.Thread.Sleep(500)
            For Each Type As Integer In {2, 3} ' KeyPress, KeyRelease
                ' An XKeyEvent in the longs of an XEvent: type, serial, send_event, display, window,
                ' root, subwindow, time, x and y, x_root and y_root, state and keycode, same_screen
                Dim KeyEvent(23) As Long
                KeyEvent(0) = Type
                KeyEvent(3) = Display.ToInt64()
                KeyEvent(4) = FindWindow(Title).ToInt64()
                KeyEvent(5) = XDefaultRootWindow(Display).ToInt64()
                KeyEvent(10) = CLng(XKeysymToKeycode(Display, New IntPtr(AscW(Key)))) << 32
                KeyEvent(11) = 1
                XSendEvent(Display, New IntPtr(KeyEvent(4)), 0, New IntPtr(3), KeyEvent)
            Next
            XFlush(Display)
            Dim Pressed = Diagnostics.Stopwatch.StartNew()
            WaitUntil(Function() FindWindow(Title) = IntPtr.Zero OrElse Pressed.Elapsed.TotalSeconds > 2)
        Loop
    End Sub
End Module

''' <summary>
''' The update jobs end to end, as a user meets them: the library program and the updater run as
''' processes of their own from a copy of bin/ (an update writes into its program folder), with a
''' home and a temp folder of the test's (Mono keeps the registry in the home folder; the updater
''' writes its log in the temp folder), over a library whose ProxySettings setting names the
''' stand-in server. The test answers their message boxes on the X display.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Program As String = Directory.CreateDirectory(Path.Combine(Folder, "program")).FullName
    Private ReadOnly Data As String = Directory.CreateDirectory(Path.Combine(Folder, "data", "Cover")).Parent.FullName
    Private ReadOnly Backups As String = Directory.CreateDirectory(Path.Combine(Folder, "backup")).FullName
    Private ReadOnly Updates As String = Directory.CreateDirectory(Path.Combine(Folder, "updates")).FullName
    Private ReadOnly Server As New StandInServer(Updates)

    ''' <summary>
    ''' The program folder (bin/ and a Settings.ini naming the data folder), a library of build 1053
    ''' that backs up into Backups, a user whose registry has seen build 1053, and build 1054
    ''' announced by the update server.
    ''' </summary>
    Public Sub New()
        For Each Built As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "bin"))
            File.Copy(Built, Path.Combine(Program, Path.GetFileName(Built)))
        Next
        File.WriteAllText(Path.Combine(Program, "Settings.ini"), "<DataPath>" & Data)
        File.Copy(Path.Combine(Program, "EmptyLibrary.mdb"), Path.Combine(Data, "Library.mdb"))
        LibrarySetting("ProxySettings", Server.ProxySettings)
        LibrarySetting("BackupDir", Backups)
        Dim Key As String = Directory.CreateDirectory(Path.Combine(Folder, "home", ".mono", "registry", "CurrentUser", "software", "mymovielibrary")).FullName
        File.WriteAllText(Path.Combine(Key, "values.xml"), "<values><value name=""DBversion"" type=""int"">1053</value></values>")
        File.WriteAllText(Path.Combine(Updates, "latestbuild.txt"), "1054")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The programs that run from the program folder: those the test started and those they started
        For Each Running As Diagnostics.Process In Diagnostics.Process.GetProcesses()
            Try
                If File.ReadAllText("/proc/" & Running.Id & "/cmdline").Contains(Program) Then Running.Kill()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is InvalidOperationException
            End Try
        Next
        Server.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>A setting of the library, read (and made with Value if missing) by the program's code.</summary>
    Private Function LibrarySetting(ByVal Name As String, Optional ByVal Value As String = "") As String
        My_Movie_Library.Database.DataPath = Data
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
        LibrarySetting = My_Movie_Library.My.MyProject.Forms.Main.ReadFromSettingsDatabase(Name, Value)
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
    End Function

    ''' <summary>Starts a program of the program folder as the user does there.</summary>
    Private Function Start(ByVal Exe As String) As Diagnostics.Process
        Dim Info As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(Program, Exe) & """") With {.UseShellExecute = False, .WorkingDirectory = Program}
        Info.EnvironmentVariables("HOME") = Path.Combine(Folder, "home")
        Info.EnvironmentVariables("TMPDIR") = Directory.CreateDirectory(Path.Combine(Folder, "temp")).FullName
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Diagnostics.Process.Start(Info)
    End Function

    Private ReadOnly Property UpdateLog As String
        Get
            Return File.ReadAllText(Path.Combine(Folder, "temp", "MyMovieLibrary", "UpdateLog.txt"))
        End Get
    End Property

    ''' <summary>
    ''' The program's exe as build 1054 would be: version 0.5.1053.0 raised to 0.5.1054.0 in its
    ''' assembly metadata (major, minor, build, revision as 16-bit numbers) and its file version
    ''' resource (as text, and as two 32-bit numbers).
    ''' </summary>
    Private Shared Function NewerBuild(ByVal Exe As Byte()) As Byte()
        Dim Bytes As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Dim Image As String = Bytes.GetString(Exe)
        For Each Encoding As Text.Encoding In {Text.Encoding.ASCII, Text.Encoding.Unicode}
            Image = Image.Replace(Bytes.GetString(Encoding.GetBytes("0.5.1053.0")), Bytes.GetString(Encoding.GetBytes("0.5.1054.0")))
        Next
        For Each Stamp As Byte() In {New Byte() {0, 0, 5, 0, &H1D, 4, 0, 0}, New Byte() {5, 0, 0, 0, 0, 0, &H1D, 4}}
            Image = Image.Replace(Bytes.GetString(Stamp), Bytes.GetString(Stamp).Replace(ChrW(&H1D), ChrW(&H1E)))
        Next
        Return Bytes.GetBytes(Image)
    End Function

    ''' <summary>
    ''' A newer build announced: Startup offers it and Yes starts Update.exe, which downloads the
    ''' package, backs the library up, runs the package's DatabaseQuery1054.txt on it, copies the new
    ''' program and starts it. That one completes the database step (PostUpdate) and says so; started
    ''' once more, it finds the build announced is its own and does nothing.
    ''' </summary>
    <Fact>
    Public Sub NewerBuildIsInstalledAndThenNothingMore()
        Using Package As New Ionic.Zip.ZipFile
            Package.AddEntry("My Movie Library.exe", NewerBuild(File.ReadAllBytes(Path.Combine(Program, "My Movie Library.exe"))))
            Package.AddEntry("DatabaseQuery1054.txt", "UPDATE Settings SET SettingsValue = ""1054"" WHERE SettingsVariable = ""DBversion""")
            Package.Save(Path.Combine(Updates, "Update1054.zip"))
        End Using

        Start("My Movie Library.exe")
        Answer("Update?", "y"c)
        Answer("You have now updated to version 0.5.1054!", "n"c)
        WaitUntil(Function() Server.Logged().Count = 4)
        Threading.Thread.Sleep(2000)
        Assert.Equal({"200 tordavia.com/mymovielibrary/latestbuild.txt",
                      "200 updates.example/mymovielibrary/latestbuild.txt", "200 updates.example/mymovielibrary/Update1054.zip",
                      "200 tordavia.com/mymovielibrary/latestbuild.txt"}, Server.Logged())
        Assert.Equal(IntPtr.Zero, FindWindow("Update?"))
        Assert.NotEqual(IntPtr.Zero, FindWindow("My Movie Library"))

        Assert.Contains("Database updated to 1054", UpdateLog)
        Assert.Single(Directory.GetFiles(Backups, "MyMovieLibraryBackup_BeforeUpdate_*.mmlb"))
        Assert.Equal("1054", LibrarySetting("DBversion"))
        Assert.Equal("0.5.1054.0", Diagnostics.FileVersionInfo.GetVersionInfo(Path.Combine(Program, "My Movie Library.exe")).FileVersion)
    End Sub

    ''' <summary>
    ''' The package missing on the update server: Update.exe, started as RunUpdate starts it, tries
    ''' twice, ends with its failure message and has logged why; the library is left as it was.
    ''' </summary>
    <Fact>
    Public Sub FailedDownloadEndsWithTheFailureMessageAndLog()
        Dim Updater = Start("Update.exe")
        Answer("Update failed!", "n"c)
        Assert.True(Updater.WaitForExit(10000))

        Assert.Equal({"200 updates.example/mymovielibrary/latestbuild.txt",
                      "404 updates.example/mymovielibrary/Update1054.zip", "404 updates.example/mymovielibrary/Update1054.zip"}, Server.Logged())
        Assert.Contains("Download failed. Retrying...", UpdateLog)
        Assert.Contains("Download failed again. Aborting...", UpdateLog)
        Assert.Empty(Directory.GetFiles(Backups))
        Assert.Equal("1053", LibrarySetting("DBversion"))
    End Sub
End Class
