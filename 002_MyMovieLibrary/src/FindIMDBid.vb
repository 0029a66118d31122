''' <summary>
''' Lists the library movies that have no IMDB id, searches IMDB for the checked ones on a
''' background worker, and writes the ids it finds back to the movie table. Load fills the grid from
''' Main.LibraryDataSet.Movies. Search drops the unchecked rows and starts bkwSearch, which fills
''' grid column 5 with the id and column 3 with the match text. When the worker ends,
''' btnGetInfoEnabledState marks rows that still have no id and enables Get Info only when none are
''' left. Get Info saves each id through Main.MoviesTableAdapter, then can check the same movies in
''' Main.dgMovieList and open UpdateMovies.
''' </summary>
Public Class FindIMDBid
    ''' <summary>
    ''' Holds the grid row whose manual-search cell was clicked, set just before
    ''' AddFolderManualSearch is shown; it is public, so other forms can read it.
    ''' </summary>
    Public ManualRowNumber As Integer
    ''' <summary>
    ''' Stays False until the first search. Until then btnGetInfoEnabledState does nothing, because
    ''' every row's id cell is still empty and would be marked "Movie not found!".
    ''' </summary>
    Public SearchedYet As Boolean = False

    Private Sub FindIMDBid_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = Main.SkinBackColor
        dgMovieList.StateCommon.Background.Color1 = Main.SkinInactive1Color

        ' Table column 8 holds the IMDB id, 0 the movie ID, 1 the title and 2 the year. A movie is
        ' listed when its id is DBNull or an empty string and its title is not DBNull.
        For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            Dim IMDBMissing As Boolean = False
            If Main.LibraryDataSet.Movies.Rows(i)(8).Equals(DBNull.Value) Then
                IMDBMissing = True
            Else
                If Main.LibraryDataSet.Movies.Rows(i)(8).ToString = "" Then IMDBMissing = True
            End If
            If IMDBMissing = True Then
                If Not Main.LibraryDataSet.Movies.Rows(i)(1).Equals(DBNull.Value) Then
                    Dim MovieID As String = Main.LibraryDataSet.Movies.Rows(i)(0).ToString
                    Dim MovieName As String
                    Dim MovieYear As String = ""

                    If Not Main.LibraryDataSet.Movies.Rows(i)(2).Equals(DBNull.Value) Then
                        ' The year is added only when it is exactly four characters: title "Alien"
                        ' with year "1979" gives "Alien (1979)", while year "79" or DBNull gives
                        ' just "Alien".
                        If Main.LibraryDataSet.Movies.Rows(i)(2).ToString.Length = 4 Then
                            MovieYear = Main.LibraryDataSet.Movies.Rows(i)(2).ToString
                        End If
                    End If

                    If MovieYear = "" Then
                        MovieName = Main.LibraryDataSet.Movies.Rows(i)(1).ToString
                    Else
                        MovieName = Main.LibraryDataSet.Movies.Rows(i)(1).ToString & " (" & MovieYear & ")"
                    End If

                    ' Grid columns are 0 the check box (starts checked), 1 the movie ID, 2 the
                    ' search text, 3 the status text, 4 the manual-search button text and 5 the
                    ' found id, which starts empty.
                    dgMovieList.Rows.Add(New String() {True, MovieID, MovieName, "Click Search", "Search IMDB manually...", ""})
                End If
            End If
        Next

        ' With no rows there is nothing to search, so Search stays disabled and only Cancel makes
        ' sense.
        If dgMovieList.RowCount > 0 Then
            GroupMovieList.ValuesSecondary.Heading = "All movies without IMDBid is displayed in this list. Click 'Search' to begin."
            btnSearch.Enabled = True
        Else
            GroupMovieList.ValuesSecondary.Heading = "All movies have an IMDBid. Click 'Cancel' to close this window."
            btnSearch.Enabled = False
        End If

    End Sub

#Region "Buttons"

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        SearchedYet = True
        ' Moving focus away and back to the grid ends any check-box edit in progress, so the loops
        ' below read the committed values.
        btnSearch.Select()
        dgMovieList.Select()

        ' Runs backwards so that RemoveAt does not shift the rows still to be visited. The new-row
        ' placeholder is never removed.
        For i As Integer = dgMovieList.Rows.Count - 1 To 0 Step -1

            If dgMovieList.Rows(i).Cells(0).Value = False And Not dgMovieList.Rows(i).IsNewRow Then
                dgMovieList.Rows.RemoveAt(i)
            End If

        Next

        ' Only checked rows remain, and each one reports progress once when its search finishes.
        ' ChkCount is therefore the bar's maximum.
        Dim ChkCount As Integer
        For i = 0 To dgMovieList.Rows.Count - 1
            If dgMovieList.Rows(i).Cells(0).Value = True Then
                ChkCount = ChkCount + 1
                dgMovieList.Rows(i).Cells(3).Value = "Pending.." ' Change old value to "Pending.."
            End If
        Next

        ' The button panel is hidden while the worker runs, so Search cannot start a second
        ' RunWorkerAsync on a busy worker.
        PanelButtons.Hide()
        ProgressBar1.Show()
        btnCancelDownload.Show()
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = ChkCount
        ProgressBar1.Value = 0
        Application.DoEvents()

        IMDB.SetProxy()
        bkwSearch.RunWorkerAsync()

    End Sub


    ''' <summary>
    ''' Searches each checked row by the text in column 2, which is the title plus "(year)" built on
    ''' load. Cancellation is checked once per row, so rows after a cancel keep "Pending..". The grid
    ''' and the heading belong to the UI thread, so they are read and written there, through Invoke,
    ''' on the row taken.
    ''' </summary>
    Private Sub bkwSearch_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkwSearch.DoWork

        ' The worker runs the row loop, but each grid access is passed to the UI thread through
        ' Invoke.
        For i = 0 To dgMovieList.Rows.Count - 1

            ' This copies the loop index for the lambda. Invoke blocks until the lambda returns,
            ' so Row and SearchFor are set before the next line runs.
            Dim Index As Integer = i
            Dim Row As DataGridViewRow = Nothing
            Dim SearchFor As String = Nothing
            Invoke(New MethodInvoker(
                Sub()
                    If Not bkwSearch.CancellationPending Then

                        If dgMovieList.Rows(Index).Cells(0).Value = True Then

                            Row = dgMovieList.Rows(Index)
                            SearchFor = Row.Cells(2).Value

                            GroupMovieList.ValuesSecondary.Heading = "Searching for '" & SearchFor & "' on IMDB..."
                            Application.DoEvents()
                        End If
                    End If
                End Sub))

            ' Row stays Nothing for an unchecked row or once cancellation is pending. Such rows
            ' get no search and no progress report, and the loop runs on to the end.
            If Row IsNot Nothing Then

                Dim MovieSearchList(,) As String
                ' The search runs outside Invoke, on the worker thread, so the window stays
                ' responsive while IMDB answers.
                MovieSearchList = IMDB.SearchForMovies(SearchFor)

                Invoke(New MethodInvoker(
                    Sub()
                        ' Length counts every element of the two-dimensional array, so a result
                        ' with at least one row of two cells passes. Anything smaller is shown as
                        ' not found.
                        If MovieSearchList.Length > 1 Then

                            ' A "ResultPage" marker means (0, 1) is handed to GetMovieInformation.
                            ' Its list gives the title at 0, the year at 1 and the id at 7.
                            ' Otherwise (0, 0) is taken as the id and (0, 1) as the display text.
                            If MovieSearchList(0, 0) = "ResultPage" Then

                                Dim ListIMDB As New List(Of String)
                                ListIMDB = IMDB.GetMovieInformation(1, MovieSearchList(0, 1))

                                Row.Cells(5).Value = ListIMDB(7) ' Update the IMDbid value
                                Row.Cells(3).Value = ListIMDB(0) & " (" & ListIMDB(1) & ")" ' Update the text
                            Else
                                Row.Cells(5).Value = MovieSearchList(0, 0) ' Update the IMDbid value
                                Row.Cells(3).Value = MovieSearchList(0, 1) ' Update the text
                            End If

                        Else
                            Row.Cells(3).Value = "Movie not found!"
                            Row.Cells(3).Style.BackColor = Color.DarkRed
                            Row.Cells(3).Style.ForeColor = Color.White
                        End If
                    End Sub))

                ' The percentage is ignored, because ProgressChanged just adds one to the bar for
                ' each searched row.
                bkwSearch.ReportProgress(0)
            End If
        Next

    End Sub

    Private Sub bkwSearch_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bkwSearch.ProgressChanged
        ProgressBar1.Value = ProgressBar1.Value + 1
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This runs after a normal finish or a cancel. Rows never reached still have an empty id, so
    ''' btnGetInfoEnabledState marks them not found.
    ''' </summary>
    Private Sub bkwSearch_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkwSearch.RunWorkerCompleted
        btnGetInfoEnabledState()
        PanelButtons.Show()
        ProgressBar1.Hide()
        btnCancelDownload.Hide()
    End Sub

    ''' <summary>
    ''' This also runs after each removal. Every row whose id cell is empty gets the red "Movie not
    ''' found!" style, and the others are set back to black on white. Get Info is enabled only when
    ''' the count is zero, so the user has to search manually or remove the rows that were not
    ''' found. An empty grid also counts as zero.
    ''' </summary>
    Public Sub btnGetInfoEnabledState()
        Dim MovieNotFoundCount As Integer
        If SearchedYet = True Then
            For i = 0 To dgMovieList.Rows.Count - 1
                If dgMovieList.Rows(i).Cells(5).Value = "" Then
                    dgMovieList.Rows(i).Cells(3).Value = "Movie not found!"
                    dgMovieList.Rows(i).Cells(3).Style.BackColor = Color.DarkRed
                    dgMovieList.Rows(i).Cells(3).Style.ForeColor = Color.White
                    MovieNotFoundCount = MovieNotFoundCount + 1
                Else
                    dgMovieList.Rows(i).Cells(3).Style.BackColor = Color.White
                    dgMovieList.Rows(i).Cells(3).Style.ForeColor = Color.Black
                End If
            Next
            ' For example, 10 rows with 2 still empty give the heading "2 movies was not found..."
            ' and leave Get Info disabled.
            If MovieNotFoundCount > 0 Then
                GroupMovieList.ValuesSecondary.Heading = MovieNotFoundCount & " movies was not found on IMDB. Click the button to the right of a movie to do a manual search, or remove them"
                btnGetInfo.Enabled = False
            Else
                GroupMovieList.ValuesSecondary.Heading = "All movies was found on IMDB. Click the button to the right of a movie if you wish to do a manual search. Then click 'Save'."
                btnGetInfo.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only sets a flag. The worker stops before its next row, and RunWorkerCompleted
    ''' then runs btnGetInfoEnabledState and brings the buttons back. Only without a running search
    ''' (as while saving) are they brought back here.
    ''' </summary>
    Private Sub btnCancelDownload_Click(sender As Object, e As EventArgs) Handles btnCancelDownload.Click
        If bkwSearch.IsBusy Then bkwSearch.CancelAsync()
        btnCancelDownload.Hide()
        If bkwSearch.IsBusy Then Exit Sub
        ProgressBar1.Hide()
        PanelButtons.Show()
    End Sub

    ''' <summary>
    ''' This sets every check box, including any new-row placeholder; removal and search skip that
    ''' row.
    ''' </summary>
    Private Sub btnCheckAll_Click(sender As Object, e As EventArgs) Handles btnCheckAll.Click
        For i = 0 To dgMovieList.Rows.Count - 1
            dgMovieList.Rows(i).Cells(0).Value = True
        Next
    End Sub

    Private Sub btnUncheckAll_Click(sender As Object, e As EventArgs) Handles btnUncheckAll.Click
        For i = 0 To dgMovieList.Rows.Count - 1
            dgMovieList.Rows(i).Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' The count shown in the prompt uses the same test as the removal loop, so the number matches
    ''' what is removed.
    ''' </summary>
    Private Sub btnRemoveChecked_Click(sender As Object, e As EventArgs) Handles btnRemoveChecked.Execute

        btnSearch.Select()
        dgMovieList.Select()

        Dim ChkCount As Integer
        For i = 0 To dgMovieList.Rows.Count - 1
            If dgMovieList.Rows(i).Cells(0).Value = True And Not dgMovieList.Rows(i).IsNewRow Then
                ChkCount = ChkCount + 1
            End If
        Next
        Dim result = MessageBox.Show("Are you sure you want to remove the " & ChkCount & " checked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim MovieRemoved As String = ""
            ' Runs backwards so that RemoveAt does not disturb the indexes still to be visited.
            For i As Integer = dgMovieList.Rows.Count - 1 To 0 Step -1

                If dgMovieList.Rows(i).Cells(0).Value = True And Not dgMovieList.Rows(i).IsNewRow Then
                    dgMovieList.Rows.RemoveAt(i)
                End If

            Next
        End If

        ' This runs whether or not the user confirmed, so the heading and Get Info reflect the
        ' current rows.
        btnGetInfoEnabledState()

    End Sub

    ''' <summary>
    ''' This mirrors btnRemoveChecked_Click with the check test reversed.
    ''' </summary>
    Private Sub btnRemoveUnchecked_Click(sender As Object, e As EventArgs) Handles btnRemoveUnchecked.Execute

        btnSearch.Select()
        dgMovieList.Select()
        Dim ChkCount As Integer
        For i = 0 To dgMovieList.Rows.Count - 1
            If dgMovieList.Rows(i).Cells(0).Value = False And Not dgMovieList.Rows(i).IsNewRow Then
                ChkCount = ChkCount + 1
            End If
        Next
        Dim result = MessageBox.Show("Are you sure you want to remove the " & ChkCount & " unchecked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim MovieRemoved As String = ""
            For i As Integer = dgMovieList.Rows.Count - 1 To 0 Step -1

                If dgMovieList.Rows(i).Cells(0).Value = False And Not dgMovieList.Rows(i).IsNewRow Then
                    dgMovieList.Rows.RemoveAt(i)
                End If

            Next
        End If

        btnGetInfoEnabledState()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnGetInfo_Click(sender As Object, e As EventArgs) Handles btnGetInfo.Click

        ' Counts checked rows that have a non-empty id. The count sets the progress maximum and
        ' the number in the closing message.
        Dim ChkCount As Integer = 0
        For i = 0 To dgMovieList.RowCount - 1
            If dgMovieList.Rows(i).Cells(0).Value = True Then
                If Not dgMovieList.Rows(i).Cells(5).Value.Equals(DBNull.Value) Then
                    If dgMovieList.Rows(i).Cells(5).Value <> "" Then
                        ChkCount = ChkCount + 1
                    End If
                End If
            End If
        Next

        ' The list, Cancel and Get Info are disabled so that nothing edits the grid while the rows
        ' are written one by one.
        GroupMovieList.Enabled = False
        btnCancel.Enabled = False
        btnGetInfo.Enabled = False
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = ChkCount
        ProgressBar1.Value = 0

        PanelButtons.Hide()
        ProgressBar1.Show()
        btnCancelDownload.Show()
        Application.DoEvents()

        Dim MovieRowIndex As Integer
        Dim row As LibraryDataSet.MoviesRow
        For i = 0 To dgMovieList.RowCount - 1
            If dgMovieList.Rows(i).Cells(0).Value = True Then
                If Not dgMovieList.Rows(i).Cells(5).Value.Equals(DBNull.Value) Then
                    If dgMovieList.Rows(i).Cells(5).Value <> "" Then
                        ' Scans the whole table for the row whose ID (table column 0) equals the
                        ' grid's column 1. If several match, the last one wins.
                        For c = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(c)(0) = dgMovieList.Rows(i).Cells(1).Value Then
                                MovieRowIndex = c
                            End If
                        Next

                        row = Main.LibraryDataSet.Movies.Rows(MovieRowIndex)
                        row.IMDB_ID = dgMovieList.Rows(i).Cells(5).Value
                        ' Update saves just this row. Fill then reloads the table, so the next
                        ' lookup scans the refreshed rows.
                        Main.MoviesTableAdapter.Update(row)
                        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                        ProgressBar1.Value = ProgressBar1.Value + 1
                        Application.DoEvents()
                    End If
                End If
            End If
        Next

        Dim result = MessageBox.Show("All " & ChkCount & " moves has bees updated with IMDBid." & vbNewLine & "Would you like to update movie information and/or cover image on these movies?", "Movies updated", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then

            ' Collects the movie IDs that were just given an id, using the same filter as the save
            ' loop.
            Dim CheckedIDs As New List(Of Integer)
            For i As Integer = 0 To dgMovieList.RowCount - 1
                If dgMovieList.Rows(i).Cells(0).Value = True Then
                    If Not dgMovieList.Rows(i).Cells(5).Value.Equals(DBNull.Value) Then
                        If dgMovieList.Rows(i).Cells(5).Value <> "" Then
                            CheckedIDs.Add(dgMovieList.Rows(i).Cells(1).Value)
                        End If
                    End If
                End If
            Next

            ' Every row of the main grid is made visible and checked only when its column 1 ID is
            ' in CheckedIDs. The checks in Main.dgMovieList then mark exactly the updated movies
            ' when UpdateMovies is shown.
            For i = 0 To Main.dgMovieList.RowCount - 1
                If Not Main.dgMovieList.Rows(i).Visible = True Then
                    Main.dgMovieList.Rows(i).Visible = True
                End If
                Dim HasID As Boolean = False
                For Each IDcheck As Integer In CheckedIDs
                    If Main.dgMovieList.Rows(i).Cells(1).Value = IDcheck Then HasID = True
                Next
                If HasID = True Then
                    Main.dgMovieList.Rows(i).Cells(0).Value = True
                Else
                    Main.dgMovieList.Rows(i).Cells(0).Value = False
                End If
            Next

            UpdateMovies.Show()

            Me.Close()

        End If


    End Sub

#End Region

#Region "Manual IMDB change, Double click, Button Events"

    Private Sub ButtonSpecAny1_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the tool's help section with the system's default handler.
        System.Diagnostics.Process.Start("http://software.example/mymovielibrary/help.php?section=Tools#Find IMDB ID")
    End Sub

    Private Sub dgMovieList_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellClick

        ' A header click has RowIndex -1 and no row to act on.
        If e.RowIndex < 0 Then Exit Sub

        ' Column 4 is the manual-search button. The row is stored in ManualRowNumber and
        ' AddFolderManualSearch is told which caller opened it.
        If e.ColumnIndex = 4 Then
            ManualRowNumber = e.RowIndex
            AddFolderManualSearch.CallFunction = "FindIMDBid"
            AddFolderManualSearch.Show()
        End If
        ' The check box in column 0 is toggled here on a single click rather than by the cell's
        ' own editing.
        If e.ColumnIndex = 0 Then
            If dgMovieList.Rows(e.RowIndex).Cells(0).Value = False Then
                dgMovieList.Rows(e.RowIndex).Cells(0).Value = True
            Else
                dgMovieList.Rows(e.RowIndex).Cells(0).Value = False
            End If
        End If
    End Sub

    Private Sub dgMovieList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMovieList.CellDoubleClick
        ' A double-click on any cell of a row toggles that row's check box; header double-clicks
        ' are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If dgMovieList.Rows(e.RowIndex).Cells(0).Value = False Then
            dgMovieList.Rows(e.RowIndex).Cells(0).Value = True
        Else
            dgMovieList.Rows(e.RowIndex).Cells(0).Value = False
        End If
    End Sub

#End Region

End Class
