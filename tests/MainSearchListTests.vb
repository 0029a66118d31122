''' <summary>
''' Drives the main window over a small library and checks search filtering, movie lists, the Select
''' menu, deleting, keyboard actions, sorting and closing. Most tests start from ThreeMovies. They
''' work the controls directly or raise the window's protected key and click handlers through Raise,
''' then read back grid visibility, labels and the dataset. Shown, Items and MovieID read the grid
''' by position: column 0 holds the tick, column 1 the movie ID and column 2 the name. Each test
''' calls DropWindow in its Finally block. The shared xUnit collection keeps these tests from
''' running in parallel with others in the "Main window" collection.
''' </summary>
<Collection("Main window")>
Public Class MainSearchListTests
    ''' <summary>A shown main window over three movies: Alpha (row 0), Beta (1) and Gamma (2).</summary>
    Private Function ThreeMovies() As My_Movie_Library.Main
        ' The search tests depend on these values. The years are 1990, 2000 and 2010. The media
        ' are DVD, BlueRay and Harddisk. Ann Actor and Dan Director appear in Alpha and Gamma
        ' only, and Eve Director only in Beta.
        Dim Main = NewLibraryWindow()
        ' Alpha's genre holds two names separated by a comma, and the genre box later lists them
        ' as separate entries.
        My_Movie_Library.Database.AddMovie("Alpha", "1990", "Action, Drama", "", "7", "Ann Actor, Bob Actor", "Dan Director", "", "/movies/alpha.avi", "DVD", "100", "", True)
        My_Movie_Library.Database.AddMovie("Beta", "2000", "Comedy", "", "6", "Cat Actor", "Eve Director", "", "/movies/beta.avi", "BlueRay", "90", "", True)
        My_Movie_Library.Database.AddMovie("Gamma", "2010", "Drama", "", "8", "Ann Actor", "Dan Director", "", "/movies/gamma.avi", "Harddisk", "95", "", True)
        Main.Show()
        Return Main
    End Function

    ''' <summary>The names of the rows shown, in grid order, joined by ",".</summary>
    Private Function Shown(ByVal Main As My_Movie_Library.Main) As String
        Dim Names As New List(Of String)
        For Each Row As DataGridViewRow In Main.dgMovieList.Rows
            ' Only visible rows count, because the search hides non-matching rows rather than
            ' removing them from the grid.
            If Row.Visible Then Names.Add(Row.Cells(2).Value)
        Next
        ' With no row visible this gives an empty string, which is what the test expects once no
        ' movie matches.
        Return String.Join(",", Names)
    End Function

    ''' <summary>
    ''' The search boxes begin with a blank item, so the expected strings start with a comma.
    ''' </summary>
    Private Function Items(ByVal Box As ComboBox) As String
        Dim Texts As New List(Of String)
        For Each Item As Object In Box.Items
            Texts.Add(Item.ToString)
        Next
        Return String.Join(",", Texts)
    End Function

    Private Function MovieID(ByVal Main As My_Movie_Library.Main, ByVal Row As Integer) As Integer
        ' Column 1 holds the movie's ID, which is what ChooseMovie and RowID use and what a cover
        ' file is named after.
        Return Main.dgMovieList.Rows(Row).Cells(1).Value
    End Function

    ''' <summary>The search panel's fields hide the movies that do not match them.</summary>
    <Fact>
    Public Sub SearchFieldsFilterTheList()
        Dim Main = ThreeMovies()
        Try
            ' The list's left edge is recorded before the panel opens, so the test can later check
            ' that hiding the panel moves the list back.
            Dim ListLeft As Integer = Main.GroupListOfMovies.Left
            Main.btnSearch.PerformClick()
            Assert.True(Main.SearchPanelOn)
            Assert.True(Main.GroupSearch.Visible)
            ' The search panel opens on the left and pushes the movie list to its right.
            Assert.True(Main.GroupListOfMovies.Left >= Main.GroupSearch.Right)
            Assert.Equal(",1990,2000,2010", Items(Main.cbSearchYearFrom))
            ' The genres are split on ", ", each appears once and they are sorted, so Drama
            ' appears only once although two movies have it.
            Assert.Equal(",Action,Comedy,Drama", Items(Main.cbSearchGenre2))
            Assert.Equal(",BlueRay,DVD,Harddisk", Items(Main.cbSearchMedia))

            ' Matching ignores case and accepts part of a name, so "ALP" finds Alpha.
            Main.tbSearchName.Text = "ALP"
            Assert.Equal("Alpha", Shown(Main))
            Main.tbSearchName.Text = ""
            ' Index 0 is the blank entry and index 1 is 1990, so index 2 selects 2000. The year
            ' bound includes 2000 itself, which keeps Beta along with Gamma.
            Main.cbSearchYearFrom.SelectedIndex = 2
            Assert.Equal("Beta,Gamma", Shown(Main))
            ' The chosen movie went out of sight: the first one shown is chosen
            Assert.Equal("Beta (2000)", Main.lbName.Text)
            ' A typed year that is not in the list still acts as an upper bound: 2005 keeps Beta
            ' (2000) and drops Gamma (2010).
            Main.cbSearchYearTo.Text = "2005"
            Assert.Equal("Beta", Shown(Main))
            Main.cbSearchYearFrom.Text = ""
            Main.cbSearchYearTo.Text = ""
            Main.cbSearchGenre1.Text = "Comedy"
            Main.cbSearchGenre2.Text = "action"
            ' The two genre boxes combine as either/or and ignore case. Comedy matches Beta and
            ' "action" matches Alpha, while Gamma's Drama matches neither.
            Assert.Equal("Alpha,Beta", Shown(Main))
            Main.cbSearchGenre1.Text = ""
            Main.cbSearchGenre2.Text = ""
            ' A genre picked again after the blank entry narrows the list again
            Main.cbSearchGenre1.SelectedIndex = 3
            Main.cbSearchGenre1.SelectedIndex = 0
            Assert.Equal("Alpha,Beta,Gamma", Shown(Main))
            Main.cbSearchGenre1.SelectedIndex = 3
            Assert.Equal("Alpha,Gamma", Shown(Main))
            Main.cbSearchGenre1.SelectedIndex = 0
            ' "ann" matches "Ann Actor" in both Alpha and Gamma despite the case difference.
            Main.tbSearchActor.Text = "ann"
            Assert.Equal("Alpha,Gamma", Shown(Main))
            ' Separate fields combine as both-must-match. Eve Director is only in Beta, which
            ' lacks Ann Actor, so nothing stays shown.
            Main.tbSearchDirector.Text = "Eve"
            Assert.Equal("", Shown(Main))
            ' An arrow key or Enter in the list that shows no movie does nothing
            Raise(Main.dgMovieList, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Down))
            Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Main.tbSearchActor.Text = ""
            Main.tbSearchDirector.Text = ""
            Main.cbSearchMedia.Text = "Harddisk"
            Assert.Equal("Gamma", Shown(Main))
            ' Beta is hidden by the media filter, so the choice moves to the only movie still
            ' shown.
            Assert.Equal("Gamma (2010)", Main.lbName.Text)
            ' Up finds no movie shown above, so Gamma stays the chosen row
            Raise(Main.dgMovieList, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Up))
            ' SelectedRow is the grid index, and Gamma sits at index 2.
            Assert.Equal(2, Main.SelectedRow)

            ' Hiding the panel ends the search
            Main.btnSearch.PerformClick()
            Assert.False(Main.SearchPanelOn)
            Assert.False(Main.GroupSearch.Visible)
            Assert.Equal(ListLeft, Main.GroupListOfMovies.Left)
            ' Closing the panel clears the search fields as well as showing every movie again,
            ' while the chosen movie stays Gamma.
            Assert.Equal("", Main.cbSearchMedia.Text)
            Assert.Equal("Alpha,Beta,Gamma", Shown(Main))
            Assert.Equal("Gamma (2010)", Main.lbName.Text)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>Movies are added to lists, and a list is shown alone.</summary>
    <Fact>
    Public Sub ListsHoldMoviesAndShowThem()
        Dim Main = ThreeMovies()
        Try
            For Each Name As String In {"Favourites", "Watch later"}
                Dim NewList = Main.LibraryDataSet.Lists.NewListsRow
                NewList.Name = Name
                Main.LibraryDataSet.Lists.Rows.Add(NewList)
                ' Each list is saved through the table adapter, and the refill below reads back
                ' the IDs the database gave them.
                Main.ListsTableAdapter.Update(NewList)
            Next
            Main.ListsTableAdapter.Fill(Main.LibraryDataSet.Lists)
            ' Item(0) is the list's ID. Favourites is taken as row 0 because it was added first.
            Dim Favourites As Integer = Main.LibraryDataSet.Lists.Rows(0).Item(0)
            Dim WatchLater As Integer = Main.LibraryDataSet.Lists.Rows(1).Item(0)

            ' The chosen movie, when none is ticked
            Main.ChooseMovie(MovieID(Main, 1))
            Main.btnAddToList.PerformClick()
            ' The add menu holds one item per list, in table order.
            Assert.Equal(2, Main.ContextListAdd.Items.Count)
            Assert.Equal("Watch later", Main.ContextListAdd.Items(1).Text)
            Main.ContextListAdd.Items(0).PerformClick()
            Main.ContextListAdd.Close()
            ' A membership is stored as the list's ID between # signs, so a list with ID 1 is
            ' written as "#1#".
            Assert.Equal("#" & Favourites & "#", Main.LibraryDataSet.Movies.Rows(1).Item("Lists"))

            ' The ticked movies
            Main.dgMovieList.Rows(0).Cells(0).Value = True
            Main.dgMovieList.Rows(2).Cells(0).Value = True
            ' The ticked rows win over the chosen movie. Beta, which is chosen but unticked, keeps
            ' only its earlier membership.
            Main.btnAddToList.PerformClick()
            Main.ContextListAdd.Items(1).PerformClick()
            Main.ContextListAdd.Close()
            Main.btnAddToList.PerformClick()
            Main.ContextListAdd.Items(0).PerformClick()
            Main.ContextListAdd.Close()
            ' Memberships are joined by ";" in the order they were added. With IDs 1 and 2 this
            ' reads "#2#;#1#", Watch later first.
            Assert.Equal("#" & WatchLater & "#;#" & Favourites & "#", Main.LibraryDataSet.Movies.Rows(0).Item("Lists"))
            Assert.Equal("#" & Favourites & "#", Main.LibraryDataSet.Movies.Rows(1).Item("Lists"))
            Assert.Equal("#" & WatchLater & "#;#" & Favourites & "#", Main.LibraryDataSet.Movies.Rows(2).Item("Lists"))

            ' The Lists button's menu: the whole collection, each list, Manage lists
            Assert.Same(Main.ContextListShow, Main.ButtonSpecListShow.ContextMenuStrip)
            Main.ContextListShow.Show(Main, Drawing.Point.Empty)
            ' The four items are the whole collection, each of the two lists, and Manage lists
            ' last, so item 2 is the second list.
            Assert.Equal(4, Main.ContextListShow.Items.Count)
            Assert.Equal("Watch later", Main.ContextListShow.Items(2).Text)
            Main.ContextListShow.Items(2).PerformClick()
            Main.ContextListShow.Close()
            ' After the second list is picked, DisplayedList reads 1. The whole-collection entry
            ' later sets it to 9999.
            Assert.Equal(1, Main.DisplayedList)
            Assert.Equal("Alpha,Gamma", Shown(Main))

            Main.ContextListShow.Show(Main, Drawing.Point.Empty)
            ' The item for the list now shown is drawn checked.
            Assert.True(CType(Main.ContextListShow.Items(2), ToolStripMenuItem).Checked)
            Dim Manage = WhileDialogOpen(Sub() Main.ContextListShow.Items(3).PerformClick(), Sub(Dialog) Dialog.Close())
            Assert.IsType(Of My_Movie_Library.ManageLists)(Manage)
            ' Opening Manage lists and closing it leaves the shown list unchanged.
            Assert.Equal(1, Main.DisplayedList)
            Main.ContextListShow.Show(Main, Drawing.Point.Empty)
            Main.ContextListShow.Items(0).PerformClick()
            Main.ContextListShow.Close()
            Assert.Equal(9999, Main.DisplayedList)
            Assert.Equal("Alpha,Beta,Gamma", Shown(Main))
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Manage lists: Remove with no list does nothing; a list added and saved is stored; a list
    ''' added and removed again before Save is not, and a description cleared in the grid is.
    ''' </summary>
    <Fact>
    Public Sub ManageListsSavesTheGridsLists()
        Dim Main = ThreeMovies()
        Try
            ' This opens the Lists menu, clicks its last item (Manage lists) and hands the dialog
            ' it opens to Act.
            Dim Manage = Sub(Act As Action(Of My_Movie_Library.ManageLists))
                             Main.ContextListShow.Show(Main, Drawing.Point.Empty)
                             WhileDialogOpen(Sub() Main.ContextListShow.Items(Main.ContextListShow.Items.Count - 1).PerformClick(), Sub(Dialog) Act(DirectCast(Dialog, My_Movie_Library.ManageLists)))
                         End Sub
            Dim AddList = Sub(Lists As My_Movie_Library.ManageLists, Name As String, Description As String)
                              ' btnAddFolder opens the add fields and lbAddOK confirms them.
                              Lists.btnAddFolder.PerformClick()
                              Lists.tbAddName.Text = Name
                              Lists.tbAddDescription.Text = Description
                              Lists.lbAddOK.PerformClick()
                          End Sub
            Manage(Sub(Lists)
                       ' Remove with no list selected raises no message at all, so the collected
                       ' answers are empty.
                       Assert.Empty(Answering(DialogResult.Yes, Sub() Lists.btnRemoveFolder.PerformClick()))
                       AddList(Lists, "Favourites", "Best ones")
                       ' btnAddMovie acts as the dialog's Save, and only saving writes the grid's
                       ' lists to the database.
                       Lists.btnAddMovie.PerformClick()
                   End Sub)
            Manage(Sub(Lists)
                       AddList(Lists, "Temp", "")
                       ' Row 1 is Temp, the list just added. Making it current chooses it for
                       ' removal.
                       Lists.dgLists.CurrentCell = Lists.dgLists.Rows(1).Cells(1)
                       Answering(DialogResult.Yes, Sub() Lists.btnRemoveFolder.PerformClick())
                       ' Favourites' description emptied in its cell
                       Lists.dgLists.CurrentCell = Lists.dgLists.Rows(0).Cells(2)
                       ' The edit goes through the grid's editing control, so EndEdit commits the
                       ' empty text as if it had been typed.
                       Lists.dgLists.BeginEdit(True)
                       Lists.dgLists.EditingControl.Text = ""
                       Lists.dgLists.EndEdit()
                       Lists.btnAddMovie.PerformClick()
                   End Sub)

            Dim Stored As New My_Movie_Library.LibraryDataSet.ListsDataTable()
            Main.ListsTableAdapter.Fill(Stored)
            ' Only Favourites is stored, because Temp was added and removed before Save and never
            ' reached the database.
            Assert.Equal({"Favourites"}, Stored.Rows.Cast(Of Data.DataRow)().Select(Function(Row) Row("Name")))
            ' ToString turns both DBNull and an empty string into "", so either form of the
            ' cleared description passes.
            Assert.Equal("", Stored.Rows(0)("Description").ToString())
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>The Select menu shows and hides columns, and ticks all movies or none.</summary>
    <Fact>
    Public Sub SelectMenuShowsColumnsAndTicksMovies()
        Dim Main = ThreeMovies()
        Try
            Assert.Same(Main.ContextSelect, Main.ButtonSpecSelect.ContextMenuStrip)
            Main.ContextSelect.Show(Main, Drawing.Point.Empty)
            Assert.Same(Main.ContextShowHide, Main.ToolStripShowColumn.DropDown)
            ' The Show column submenu has 17 items. Item i controls grid column i+1, skipping the
            ' tick column, so item 0 (ID) maps to column 1 and item 3 to column 4.
            Assert.Equal(17, Main.ContextShowHide.Items.Count)
            Dim ID = CType(Main.ContextShowHide.Items(0), ToolStripMenuItem)
            Assert.Equal("ID", ID.Text)
            ' The ID column starts hidden and its item unchecked, while the next column starts
            ' shown.
            Assert.False(ID.Checked)
            Assert.True(CType(Main.ContextShowHide.Items(1), ToolStripMenuItem).Checked)
            ID.PerformClick()
            Assert.True(Main.dgMovieList.Columns(1).Visible)
            CType(Main.ContextShowHide.Items(3), ToolStripMenuItem).PerformClick()
            Assert.False(Main.dgMovieList.Columns(4).Visible)

            Main.ToolStripSelectAll.PerformClick()
            Main.ContextSelect.Close()
            For Each Row As DataGridViewRow In Main.dgMovieList.Rows
                Assert.Equal(True, Row.Cells(0).Value)
                ' Select all ticks every row and colours its name cell light green. Select none
                ' unticks the rows and resets the cell to white.
                Assert.Equal(Drawing.Color.FromArgb(197, 242, 159), Row.Cells(2).Style.BackColor)
            Next
            Main.ToolStripSelectNone.PerformClick()
            For Each Row As DataGridViewRow In Main.dgMovieList.Rows
                Assert.Equal(False, Row.Cells(0).Value)
                Assert.Equal(Drawing.Color.White, Row.Cells(2).Style.BackColor)
            Next
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>Delete removes the ticked movies, or the chosen one, with their files and cover.</summary>
    <Fact>
    Public Sub DeleteRemovesMoviesFilesAndCovers()
        Dim Main = NewLibraryWindow()
        Try
            Dim CoverFolder As String = Path.Combine(My_Movie_Library.Database.DataPath, "Cover")
            For Each Name As String In {"Alpha", "Beta", "Gamma"}
                Using Cover As New Drawing.Bitmap(7, 5)
                    ' new.jpg is written before each AddMovie because the add leaves a cover named
                    ' after the movie's ID, as AlphaCover shows. Only one cover remains once two
                    ' movies are deleted.
                    Cover.Save(Path.Combine(CoverFolder, "new.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                My_Movie_Library.Database.AddMovie(Name, "2000", "Drama", "", "7", "", "", "", "/movies/" & Name & ".avi", "DVD", "90", "\Cover\new.jpg", False)
            Next
            Main.Show()
            Dim AlphaCover As String = Path.Combine(CoverFolder, MovieID(Main, 0) & ".jpg")
            Assert.True(File.Exists(AlphaCover))
            ' The Files table holds one row for each movie's file.
            Assert.Equal(3, Main.LibraryDataSet.Files.Rows.Count)

            Main.dgMovieList.Rows(0).Cells(0).Value = True
            Main.dgMovieList.Rows(2).Cells(0).Value = True
            ' Answering No keeps them
            WhileDialogOpen(Sub() Main.btnDelete.PerformClick(), Sub(Question) Question.DialogResult = DialogResult.No)
            ' Answering No to the question keeps all three movies.
            Assert.Equal(3, Main.dgMovieList.Rows.Count)

            WhileDialogOpen(Sub() Main.btnDelete.PerformClick(), Sub(Question) Question.DialogResult = DialogResult.Yes)
            ' Yes deletes the ticked Alpha and Gamma, and the choice falls on Beta, the movie
            ' left.
            Assert.Equal("Beta", Shown(Main))
            Assert.Equal(1, Main.LibraryDataSet.Movies.Rows.Count)
            Assert.Equal(1, Main.LibraryDataSet.Files.Rows.Count)
            Assert.Equal("/movies/Beta.avi", Main.LibraryDataSet.Files.Rows(0).Item("FilePath"))
            Assert.False(File.Exists(AlphaCover))
            ' Alpha's and Gamma's covers are removed, leaving only Beta's.
            Assert.Equal(1, Directory.GetFiles(CoverFolder).Length)
            Assert.Equal("Beta (2000)", Main.lbName.Text)

            ' Nothing ticked: the chosen movie; then the library is empty
            WhileDialogOpen(Sub() Main.btnDelete.PerformClick(), Sub(Question) Question.DialogResult = DialogResult.Yes)
            Assert.Equal(0, Main.dgMovieList.Rows.Count)
            Assert.Equal(0, Main.LibraryDataSet.Files.Rows.Count)
            Assert.Equal("", Main.lbName.Text)
            ' With no movie left, the Delete and Edit buttons are disabled.
            Assert.False(Main.btnDelete.Enabled)
            Assert.False(Main.btnEditMovie.Enabled)
            ' What the library holds, read again
            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
            Assert.Equal(0, Main.LibraryDataSet.Movies.Rows.Count)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>Keys do the buttons' actions over the chosen movie.</summary>
    <Fact>
    Public Sub KeysActOnTheChosenMovie()
        Dim Main = ThreeMovies()
        Try
            ' With this setting, Enter ticks the chosen movie, as the assertion that follows
            ' shows.
            SetSetting("DoubbleclickAction", "Select Movie")
            Main.ChooseMovie(MovieID(Main, 1))
            Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal(True, Main.dgMovieList.Rows(1).Cells(0).Value)

            ' F2, Ctrl+R and Ctrl+P open EditMovie, Rent and PlayFileSelect for the chosen movie.
            Dim Edit = WhileDialogOpen(Sub() Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.F2)), Sub(Dialog) Dialog.Close())
            Assert.IsType(Of My_Movie_Library.EditMovie)(Edit)
            Dim Rent = WhileDialogOpen(Sub() Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.R)), Sub(Dialog) Dialog.Close())
            Assert.IsType(Of My_Movie_Library.Rent)(Rent)
            Dim Play = WhileDialogOpen(Sub() Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.P)), Sub(Dialog) Dialog.Close())
            Assert.IsType(Of My_Movie_Library.PlayFileSelect)(Play)

            ' Delete removes Beta, the movie chosen and ticked above, once the question is
            ' answered Yes.
            WhileDialogOpen(Sub() Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Delete)), Sub(Question) Question.DialogResult = DialogResult.Yes)
            Assert.Equal("Alpha,Gamma", Shown(Main))

            ' Typing in a search field stays typing
            Main.btnSearch.PerformClick()
            Main.tbSearchName.Focus()
            ' Focus only takes effect if the window can hold focus, so the check that Delete stays
            ' typing runs only when the text box really has it.
            If Main.tbSearchName.Focused Then
                Raise(Main, GetType(Control), "OnKeyDown", New KeyEventArgs(Keys.Delete))
                Assert.Equal("Alpha,Gamma", Shown(Main))
            End If
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>After a sort the ticks, the hidden rows and the chosen movie follow their movies.</summary>
    <Fact>
    Public Sub SortingKeepsTicksFilterAndChoice()
        Dim Main = ThreeMovies()
        Try
            ' Beta ticked by a click on its check cell, which also chooses it
            Main.dgMovieList.CurrentCell = Main.dgMovieList.Rows(1).Cells(0)
            Raise(Main.dgMovieList, GetType(DataGridView), "OnCellClick", New DataGridViewCellEventArgs(0, 1))
            Assert.Equal(True, Main.dgMovieList.Rows(1).Cells(0).Value)
            ' Gamma hidden by the search
            Main.btnSearch.PerformClick()
            Main.cbSearchYearTo.Text = "2005"
            Assert.Equal("Alpha,Beta", Shown(Main))
            ' Beta's ID is read before the sort, so the test can check that RowID still names Beta
            ' afterwards.
            Dim BetaID As Integer = MovieID(Main, 1)
            Assert.Equal(BetaID, Main.RowID)

            ' Sorting names in descending order gives Gamma, Beta, Alpha.
            Main.dgMovieList.Sort(Main.dgMovieList.Columns(2), System.ComponentModel.ListSortDirection.Descending)
            Assert.Equal("Gamma", Main.dgMovieList.Rows(0).Cells(2).Value)
            ' Gamma stays hidden by the year filter after moving to index 0.
            Assert.False(Main.dgMovieList.Rows(0).Visible)
            Assert.Equal("Beta,Alpha", Shown(Main))
            Assert.Equal(True, Main.dgMovieList.Rows(1).Cells(0).Value)
            ' The green highlight moves with Beta's row and covers other cells besides the name.
            Assert.Equal(Drawing.Color.FromArgb(197, 242, 159), Main.dgMovieList.Rows(1).Cells(3).Style.BackColor)
            ' Alpha, now at index 2, is not ticked. NotEqual allows either False or an empty cell.
            Assert.NotEqual(True, Main.dgMovieList.Rows(2).Cells(0).Value)
            ' The choice follows Beta to its new index 1, with the same ID, the row selected and
            ' its label kept.
            Assert.Equal(1, Main.SelectedRow)
            Assert.Equal(BetaID, Main.RowID)
            Assert.True(Main.dgMovieList.Rows(1).Selected)
            Assert.Equal("Beta (2000)", Main.lbName.Text)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Closing saves the list's layout, which the next start applies, and offers a backup unless
    ''' the updater is taking over.
    ''' </summary>
    <Fact>
    Public Sub ClosingSavesLayoutAndOffersBackup()
        Dim Main = ThreeMovies()
        Dim BackupFolder As String = Path.Combine(My_Movie_Library.Database.DataPath, "Backups")
        Directory.CreateDirectory(BackupFolder)
        Try
            SetSetting("BackupDir", BackupFolder)
            ' A hidden column and a changed width give the layout something to save on close and
            ' restore on the next start.
            Main.dgMovieList.Columns(4).Visible = False
            Main.dgMovieList.Columns(2).Width = 222

            ' Asked: No, and remember the answer
            Dim Question = WhileDialogOpen(Sub() Main.Close(),
                                           Sub(Dialog)
                                               Dim Ask = DirectCast(Dialog, My_Movie_Library.CheckMessageBox)
                                               Ask.CheckBox.Checked = True
                                               Ask.Cancel_Button.PerformClick()
                                           End Sub)
            Assert.IsType(Of My_Movie_Library.CheckMessageBox)(Question)
            Assert.Empty(Directory.GetFiles(BackupFolder))

            ' The next start applies the layout; the remembered No is not asked again
            Main = My_Movie_Library.My.MyProject.Forms.Main
            Main.Show()
            Assert.False(Main.dgMovieList.Columns(4).Visible)
            Assert.Equal(222, Main.dgMovieList.Columns(2).Width)
            Main.Close()
            ' The second close is not answered through a dialog, and no backup appears, because
            ' the remembered No applies.
            Assert.Empty(Directory.GetFiles(BackupFolder))

            ' Yes: the backup runs by itself
            Main = My_Movie_Library.My.MyProject.Forms.Main
            Main.Show()
            ' The setting is changed after Show and before Close, so it takes effect on this
            ' close. With "yes", one .mmlb file is written without a question.
            SetSetting("BackupOnExit", "yes")
            Main.Close()
            Assert.Single(Directory.GetFiles(BackupFolder, "*.mmlb"))
            ' AutoBackupNow is false again once the close has finished.
            Assert.False(Main.AutoBackupNow)

            ' Not when the updater is taking over
            Main = My_Movie_Library.My.MyProject.Forms.Main
            Main.Show()
            For Each Backup As String In Directory.GetFiles(BackupFolder)
                ' The folder is emptied so the next check sees only what this close writes.
                File.Delete(Backup)
            Next
            ' ExitFast.Requested is shared state. When it is set, closing skips the backup.
            My_Movie_Library.ExitFast.Requested = True
            Main.Close()
            Assert.Empty(Directory.GetFiles(BackupFolder))
        Finally
            ' The flag is reset even if an assertion fails, so later tests do not start with it
            ' set.
            My_Movie_Library.ExitFast.Requested = False
            DropWindow()
        End Try
    End Sub
End Class
