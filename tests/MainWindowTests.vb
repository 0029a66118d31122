''' <summary>
''' A main window over a new library in a temp folder, as the tests of the main window use it: the
''' program's default Main (Database.AddMovie and the dialogs reach the window through it).
''' </summary>
Friend Module MainWindowLibrary
    Private Rethrowing As Boolean

    ''' <summary>Drops this thread's main window and points the program at a new empty library.</summary>
    Public Function NewLibraryWindow() As My_Movie_Library.Main
        ' An exception in an event handler fails the test instead of waiting in Mono's error dialog.
        If Not Rethrowing Then
            AddHandler Application.ThreadException, Sub(sender, e) Throw New Exception(e.Exception.Message, e.Exception)
            Rethrowing = True
        End If
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "MainWindowTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Folder, "Cover"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EmptyLibrary.mdb"), Path.Combine(Folder, "Library.mdb"))
        My_Movie_Library.Database.DataPath = Folder
        Dim Window As My_Movie_Library.Main = My_Movie_Library.My.MyProject.Forms.Main
        Window.ConnectToDB()
        Return Window
    End Function

    Public Sub AddTestMovie(ByVal Name As String, ByVal Year As String, Optional ByVal Rating As String = "7.5", Optional ByVal IMDBid As String = "", Optional ByVal Filepath As String = "")
        My_Movie_Library.Database.AddMovie(Name, Year, "Drama", "The plot of " & Name, Rating, "Actor of " & Name, "Director of " & Name, IMDBid, Filepath, "DVD", "100", "", True)
    End Sub

    ''' <summary>Sets a setting the way the program does: created by the read, then written.</summary>
    Public Sub SetSetting(ByVal Name As String, ByVal Value As String)
        My_Movie_Library.My.MyProject.Forms.Main.ReadFromSettingsDatabase(Name, Value)
        My_Movie_Library.My.MyProject.Forms.Main.WriteToSettingsDatabase(Name, Value)
    End Sub

    ''' <summary>Disposes this thread's main window without closing it (no closing questions).</summary>
    Public Sub DropWindow()
        My_Movie_Library.My.MyProject.Forms.Main = Nothing
    End Sub

    ''' <summary>
    ''' Runs Click, which opens a modal dialog, while a timer hands the first visible form that was
    ''' not shown before to Act, which must close it. Returns that form.
    ''' </summary>
    Public Function WhileDialogOpen(ByVal Click As Action, ByVal Act As Action(Of Form)) As Form
        Dim Dialog As Form = Nothing
        Dim Shown As New List(Of Form)
        For Each Open As Form In Application.OpenForms
            If Open.Visible Then Shown.Add(Open)
        Next
        Dim Ticker As New Timer With {.Interval = 100}
        AddHandler Ticker.Tick, Sub()
                                    For Each Open As Form In Application.OpenForms
                                        If Open.Visible AndAlso Not Shown.Contains(Open) Then
                                            Ticker.Stop()
                                            Dialog = Open
                                            Act(Open)
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Ticker.Start()
        Click()
        Ticker.Dispose()
        Return Dialog
    End Function

    ''' <summary>
    ''' Runs Act, answering each message box it shows with Answer; returns their titles, or with
    ''' Messages their texts.
    ''' </summary>
    Public Function Answering(ByVal Answer As DialogResult, ByVal Act As Action, Optional ByVal Messages As Boolean = False) As List(Of String)
        Dim Boxes As New List(Of String)
        Using Ticker As New Timer With {.Interval = 100}
            AddHandler Ticker.Tick, Sub()
                                        For Each Box As Form In New Collections.ArrayList(Application.OpenForms)
                                            If Box.GetType().Name = "MessageBoxForm" AndAlso Box.DialogResult = DialogResult.None Then
                                                Boxes.Add(If(Messages, Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box), Box.Text))
                                                Box.DialogResult = Answer
                                            End If
                                        Next
                                    End Sub
            Ticker.Start()
            Act()
        End Using
        Return Boxes
    End Function

    ''' <summary>
    ''' Clicks a toolbar button as a user does: on the toolbar, or in Tools when the window is too
    ''' narrow for it.
    ''' </summary>
    Public Sub ClickButton(ByVal Main As My_Movie_Library.Main, ByVal Button As Button)
        If Button.Visible Then
            Button.PerformClick()
        Else
            Main.ContextTools.Items(Button.Name & "TS").PerformClick()
        End If
    End Sub

    ''' <summary>Raises a protected On... event method of a control, as the user's action would.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Type As Type, ByVal Method As String, ByVal Args As EventArgs)
        Type.GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub
End Module

<Collection("Main window")>
Public Class MainWindowTests
    ''' <summary>The window lists the library's movies in the grid's columns and shows the first.</summary>
    <Fact>
    Public Sub StartsListingTheLibrarysMovies()
        Dim Main = NewLibraryWindow()
        Try
            Main.Show()
            ' An empty library: nothing to work on
            Assert.Equal(0, Main.dgMovieList.Rows.Count)
            Assert.False(Main.btnEditMovie.Enabled)
            Assert.False(Main.btnDelete.Enabled)
            Assert.True(Main.btnAddMovie.Enabled)
            DropWindow()

            Main = NewLibraryWindow()
            AddTestMovie("Alpha", "2001")
            AddTestMovie("Beta", "2005")
            Main.Show()
            Dim Headers As New List(Of String)
            For Each Column As DataGridViewColumn In Main.dgMovieList.Columns
                Headers.Add(Column.HeaderText)
            Next
            Assert.Equal({"", "ID", "Name", "Release Year", "Genre", "Rating", "Actors", "Director", "Media", "IMDB ID", "Filepath", "Notes", "Location", "Duration", "Added", "Last Played", "Times Played", "Lists"}, Headers)
            Assert.Equal(2, Main.dgMovieList.Rows.Count)
            Assert.Equal("Alpha", Main.dgMovieList.Rows(0).Cells(2).Value)
            Assert.Equal("2005", Main.dgMovieList.Rows(1).Cells(3).Value)
            Assert.Equal(Main.LibraryDataSet.Movies.Rows(0).Item(0), Main.dgMovieList.Rows(0).Cells(1).Value)
            Assert.Equal("Alpha (2001)", Main.lbName.Text)
            Assert.True(Main.btnEditMovie.Enabled)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>A click or an arrow key shows the chosen movie's details; a double-click does the set action.</summary>
    <Fact>
    Public Sub ChoosingAMovieShowsItsDetails()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001", "7.5", "tt0000001", "/movies/alpha.avi")
            ' Beta comes with a cover: a 7 x 5 picture in the Cover folder
            Using Cover As New Drawing.Bitmap(7, 5)
                Cover.Save(Path.Combine(My_Movie_Library.Database.DataPath, "Cover", "new.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
            End Using
            My_Movie_Library.Database.AddMovie("Beta & Co", "2005", "Comedy", "Beta's plot", "8.5", "Some Actor", "Some Director", "", "", "BlueRay", "90", "\Cover\new.jpg", False)
            Main.LibraryDataSet.Movies.Rows(1)("Notes") = "Beta's notes"
            Main.MoviesTableAdapter.Update(Main.LibraryDataSet.Movies.Rows(1))
            Main.Show()

            Assert.Equal("Alpha (2001)", Main.lbName.Text)
            Assert.True(Main.btnPlayMovie.Enabled)
            Assert.True(Main.btnIMDB.Enabled)
            Assert.Equal("tt0000001", Main.SelectedIMDBid)

            ' A click on the second row
            Main.dgMovieList.CurrentCell = Main.dgMovieList.Rows(1).Cells(2)
            Raise(Main.dgMovieList, GetType(DataGridView), "OnCellClick", New DataGridViewCellEventArgs(2, 1))
            Assert.Equal(1, Main.SelectedRow)
            Assert.Equal(Main.dgMovieList.Rows(1).Cells(1).Value, Main.RowID)
            Assert.Equal("Beta && Co (2005)", Main.lbName.Text)
            Assert.Equal("8,5/10", Main.lbRating.Text)
            Assert.NotNull(Main.pbR9.Image)
            Assert.Equal(7, Main.PictureBox1.Image.Width)
            Assert.Equal("Comedy", Main.lbGenre.Text)
            Assert.Equal("Some Actor", Main.lbActor.Text)
            Assert.Equal("Some Director", Main.lbDirector.Text)
            Assert.Equal("BlueRay", Main.lbMedia.Text)
            Assert.Equal("Beta's plot", Main.tbPlot.Text)
            Assert.Equal("Beta's notes", Main.tbNotes.Text)
            Assert.False(Main.btnPlayMovie.Enabled)
            Assert.False(Main.btnIMDB.Enabled)

            ' The up arrow goes back to the first
            Raise(Main.dgMovieList, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.Equal(0, Main.SelectedRow)
            Assert.Equal("Alpha (2001)", Main.lbName.Text)
            Assert.Equal("/movies/alpha.avi", Main.lbLocation.Text)

            ' A double-click does the DoubbleclickAction setting, here: select the movie
            SetSetting("DoubbleclickAction", "Select Movie")
            Raise(Main.dgMovieList, GetType(DataGridView), "OnCellDoubleClick", New DataGridViewCellEventArgs(2, 0))
            Assert.Equal(True, Main.dgMovieList.Rows(0).Cells(0).Value)
            Assert.Equal(Drawing.Color.FromArgb(197, 242, 159), Main.dgMovieList.Rows(0).Cells(2).Style.BackColor)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Each toolbar button opens its dialog over the chosen movie; an edit made there shows in the
    ''' list and the details when it closes.
    ''' </summary>
    <Fact>
    Public Sub ToolbarButtonsOpenTheirDialogs()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001", "7.5", "tt0000001", "/movies/alpha.avi")
            AddTestMovie("Beta", "2005")
            Main.Show()
            Main.ChooseMovie(Main.dgMovieList.Rows(1).Cells(1).Value)

            Dim Edited = WhileDialogOpen(Sub() Main.btnEditMovie.PerformClick(),
                                         Sub(Dialog)
                                             Dim Edit = DirectCast(Dialog, My_Movie_Library.EditMovie)
                                             Assert.Equal("Beta", Edit.tbName.Text)
                                             Edit.tbName.Text = "Beta Redux"
                                             Edit.btnAddMovie.PerformClick()
                                         End Sub)
            Assert.IsType(Of My_Movie_Library.EditMovie)(Edited)
            Assert.Equal("Beta Redux", Main.dgMovieList.Rows(1).Cells(2).Value)
            Assert.Equal("Beta Redux (2005)", Main.lbName.Text)
            Assert.Equal(1, Main.SelectedRow)

            ' The rest open their dialog (closed again at once); the IMDB button opens a web page
            Dim Dialogs As New Dictionary(Of Button, Type) From {
                {Main.btnAddMovie, GetType(My_Movie_Library.AddMovie)}, {Main.btnAddFolder, GetType(My_Movie_Library.AddFolder)},
                {Main.btnRent, GetType(My_Movie_Library.Rent)}, {Main.btnReports, GetType(My_Movie_Library.Reports)},
                {Main.btnBackup, GetType(My_Movie_Library.Backup)}, {Main.btnRestore, GetType(My_Movie_Library.Restore)},
                {Main.btnFindIMDBID, GetType(My_Movie_Library.FindIMDBid)}, {Main.btnUpdate, GetType(My_Movie_Library.UpdateMovies)},
                {Main.btnImport, GetType(My_Movie_Library.Import)}, {Main.btnExport, GetType(My_Movie_Library.Export)}}
            For Each Item In Dialogs
                Assert.IsType(Item.Value, WhileDialogOpen(Sub() ClickButton(Main, Item.Key), Sub(Dialog) Dialog.Close()))
                Assert.Equal("Beta Redux (2005)", Main.lbName.Text)
            Next

            ' Playing the first movie's file: its dialog lists the file
            Main.ChooseMovie(Main.dgMovieList.Rows(0).Cells(1).Value)
            WhileDialogOpen(Sub() Main.btnPlayMovie.PerformClick(),
                            Sub(Dialog)
                                Dim Play = DirectCast(Dialog, My_Movie_Library.PlayFileSelect)
                                Assert.Equal("/movies/alpha.avi", Play.dgFiles.Rows(0).Cells(5).Value)
                                Play.Close()
                            End Sub)
            Assert.Equal("Alpha (2001)", Main.lbName.Text)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>The skin is applied; a narrow window puts the buttons that do not fit into Tools.</summary>
    <Fact>
    Public Sub NarrowWindowMovesButtonsIntoTools()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001")
            SetSetting("Skin", "1")
            Main.Show()
            Assert.Equal(Drawing.Color.FromArgb(227, 230, 232), Main.BackColor)
            Assert.Equal(Drawing.Color.FromArgb(242, 243, 245), Main.KryptonHeaderGroup2.StateCommon.Back.Color1)

            ' Slots of 81 pixels: those that fit show their buttons, in slot order; the rest are in Tools
            Main.Width = 1200
            Dim Fitting As Integer = Main.PanelButtons.Width \ 81
            Assert.Equal(16 - Fitting, Main.ContextTools.Items.Count)
            Assert.True(Main.btnRestore.Visible)
            Assert.Equal(New Drawing.Point(11 * 81, 0), Main.btnRestore.Location)

            Main.Width = 600
            Fitting = Main.PanelButtons.Width \ 81
            Assert.InRange(Fitting, 1, 7)
            Assert.Equal(16 - Fitting, Main.ContextTools.Items.Count)
            Assert.False(Main.btnRestore.Visible)
            Assert.False(Main.btnExport.Visible)
            Assert.True(Main.btnAddMovie.Visible)
            Assert.Equal("btnExportTS", Main.ContextTools.Items(Main.ContextTools.Items.Count - 1).Name)

            ' The drop-down's item does what the hidden button does
            Dim Opened = WhileDialogOpen(Sub() Main.ContextTools.Items(Main.ContextTools.Items.Count - 1).PerformClick(), Sub(Dialog) Dialog.Close())
            Assert.IsType(Of My_Movie_Library.Export)(Opened)
        Finally
            DropWindow()
        End Try
    End Sub
End Class
