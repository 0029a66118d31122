''' <summary>
''' The reports, opened by the main window's Reports button over a new library with a few movies: each
''' sent to a file, and to preview and the printers.
''' </summary>
<Collection("Main window")>
Public Class ReportsTests

    <Fact>
    Public Sub SimpleListToFile()
        Dim Html As String = ReportToFile(0, "Simple list")
        NoPlaceholdersLeft(Html, "[Filter]", "[Results]", "[Column headers]", "[Rows]")
        Assert.Contains("<th>Name</th><th>Release Year</th><th>Genre</th><th>Rating</th><th>Media</th>", Html)
        Assert.Contains("<tr><td>Alpha</td><td>2001</td><td>Drama, Comedy</td>", Html)
        Assert.Contains("<td>Gamma</td>", Html)
    End Sub

    <Fact>
    Public Sub DetailedInformationToFile()
        Dim Html As String = ReportToFile(1, "Detailed information")
        NoPlaceholdersLeft(Html, "[Filter]", "[Results]", "[Table]")
        Assert.Contains("<b>Name: </b>Alpha", Html)
        Assert.Contains("<b>Plot: </b>The plot of Gamma", Html)
        ' Movies without a cover show the template picture, copied into the pictures folder
        Assert.Contains("<img src=""Detailed information files\templateimg.jpg"">", Html)
        Assert.True(File.Exists(Path.Combine(Folder, "Detailed information files", "templateimg.jpg")))
    End Sub

    <Fact>
    Public Sub StatisticsToFile()
        Dim Html As String = ReportToFile(2, "Statistics")
        NoPlaceholdersLeft(Html, "[movies]", "[Filter]", "[Results]", "[genres]", "[hours]", "[minutes]", "[HighestRankedMovie]", "[HighestRank]", "[LowestRankedMovie]", "[LowestRank]", "[graphs]")
        Assert.Contains("Beta (2005)", Html)
        Assert.Contains("Gamma (2010)", Html)
        Assert.Contains("Highest rated movie: Beta (2005), rating " & 8.5D & "<br>", Html)
        Assert.Contains("<h3>Number of movies pr Genre</h3>", Html)
        Assert.Contains("<h3>Number of movies pr Director</h3>", Html)
        Assert.Contains("<td width=""220px"" class=""first"">Carl Director</td>", Html)
        Assert.Contains("<img src=""Statistics files\bar.png""", Html)
        Assert.True(File.Exists(Path.Combine(Folder, "Statistics files", "bar.png")))
    End Sub

    ''' <summary>Sorted by a number, Duration (100, 90, 120), both lists go from the shortest movie up.</summary>
    <Fact>
    Public Sub ListsSortedByANumber()
        For Each Report In {0, 1}
            Dim Html As String = ReportToFile(Report, {"Simple list", "Detailed information"}(Report), 11)
            Assert.True(Html.IndexOf("Beta") < Html.IndexOf("Alpha") AndAlso Html.IndexOf("Alpha") < Html.IndexOf("Gamma"), "report " & Report)
        Next
    End Sub

    ''' <summary>Preview, the default printer and the printer dialog go through for each report.</summary>
    <Fact>
    Public Sub PreviewAndPrintersRunThrough()
        Dim Main = LibraryWithMovies()
        Try
            For Report As Integer = 0 To 2
                For SendTo As Integer = 0 To 2
                    Assert.True(SendReport(Main, Report, SendTo, Nothing), "report " & Report & " to " & SendTo)
                Next
            Next
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>The folder the last report was saved in.</summary>
    Private Folder As String

    Private Function LibraryWithMovies() As My_Movie_Library.Main
        Dim Main = NewLibraryWindow()
        My_Movie_Library.Database.AddMovie("Alpha", "2001", "Drama, Comedy", "The plot of Alpha", "7.5", "Ann Actor, Bob Actor", "Carl Director", "", "", "DVD", "100", "", True)
        My_Movie_Library.Database.AddMovie("Beta", "2005", "Drama", "The plot of Beta", "8.5", "Ann Actor", "Dan Director", "", "", "DVD", "90", "", True)
        My_Movie_Library.Database.AddMovie("Gamma", "2010", "Action", "The plot of Gamma", "6", "Eve Actor", "Carl Director", "", "", "BlueRay", "120", "", True)
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Sends one report to a file in a new folder, saved under the suggested name through the save
    ''' dialog, with a name filter that all three movies pass, sorted by the column SortBy if given.
    ''' Returns the saved page.
    ''' </summary>
    Private Function ReportToFile(ByVal Report As Integer, ByVal Name As String, Optional ByVal SortBy As Integer = -1) As String
        Dim Main = LibraryWithMovies()
        Try
            Main.tbSearchName.Text = "a"
            Folder = Path.Combine(Path.GetTempPath(), "ReportsTests_" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Folder)
            Assert.True(SendReport(Main, Report, 3, Path.Combine(Folder, Name & ".htm"), SortBy))
        Finally
            DropWindow()
        End Try
        Dim Html As String = File.ReadAllText(Path.Combine(Folder, Name & ".htm"))
        Assert.Contains("Name contains 'a'", Html)
        Assert.Contains("Number of movies: 3<br>Created: ", Html)
        Return Html
    End Function

    ''' <summary>
    ''' Opens Reports from the main window, picks the report, where it goes and any sort column, and
    ''' clicks Print. For a file, the save dialog gets SaveAs typed in and Save clicked. Returns whether
    ''' the report's output ran to its end with the dialog still open; for a file, whether the file was
    ''' written (the code then opens it with Process.Start, which Mono here cannot do).
    ''' </summary>
    Private Function SendReport(ByVal Main As My_Movie_Library.Main, ByVal Report As Integer, ByVal SendTo As Integer, ByVal SaveAs As String, Optional ByVal SortBy As Integer = -1) As Boolean
        Dim Done As Boolean = False
        WhileDialogOpen(Sub() Main.btnReports.PerformClick(),
                        Sub(Dialog)
                            Dim Reports = DirectCast(Dialog, My_Movie_Library.Reports)
                            Reports.lbReports.SelectedIndex = Report
                            Reports.cbSendTo.SelectedIndex = SendTo
                            If SortBy >= 0 Then Reports.cbSortBy.SelectedIndex = SortBy
                            ' Runs after the dialog's own handler, so only when that one went through
                            AddHandler Reports.WebBrowser1.DocumentCompleted, Sub() Done = Reports.ReportHTML <> "" AndAlso Reports.Visible
                            Dim Saver As New Timer With {.Interval = 100}
                            AddHandler Saver.Tick, Sub()
                                                       For Each Open As Form In Application.OpenForms
                                                           If Open.Visible AndAlso Not TypeOf Open Is My_Movie_Library.Main AndAlso Not TypeOf Open Is My_Movie_Library.Reports Then
                                                               Saver.Stop()
                                                               For Each Item As Control In Open.Controls
                                                                   If TypeOf Item Is ComboBox AndAlso Item.Text = Path.GetFileName(SaveAs) Then Item.Text = SaveAs
                                                               Next
                                                               For Each Item As Control In Open.Controls
                                                                   If TypeOf Item Is Button AndAlso Item.Text = "Save" Then DirectCast(Item, Button).PerformClick()
                                                               Next
                                                               Exit For
                                                           End If
                                                       Next
                                                   End Sub
                            If SaveAs IsNot Nothing Then Saver.Start()
                            Reports.btnPrint.PerformClick()
                            Dim Waited As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
                            While Not (Done OrElse (SaveAs IsNot Nothing AndAlso File.Exists(SaveAs))) AndAlso Waited.ElapsedMilliseconds < 20000
                                Application.DoEvents()
                                Threading.Thread.Sleep(10)
                            End While
                            Saver.Dispose()
                            Reports.Close()
                        End Sub)
        Return Done OrElse (SaveAs IsNot Nothing AndAlso File.Exists(SaveAs))
    End Function

    Private Sub NoPlaceholdersLeft(ByVal Html As String, ByVal ParamArray Placeholders As String())
        For Each Placeholder As String In Placeholders
            Assert.DoesNotContain(Placeholder, Html)
        Next
    End Sub
End Class
