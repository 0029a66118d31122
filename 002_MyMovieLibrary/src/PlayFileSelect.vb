''' <summary>
''' Lists the files linked to the movie chosen in Main and plays one of them or all of them, then
''' raises that movie's play count and sets its last-played date. On load, the Movies row whose
''' column 0 equals Main.RowID gives a movie key from column 19. Files rows with that key and a
''' non-empty path fill dgFiles, sorted by the fourth grid column. Clicks and arrow keys keep
''' SelectedRow in step with the grid so PlaySelected knows which path to open. PlayAll instead
''' writes every existing path to a temporary playlist, and both save the changed movie row through
''' Main.MoviesTableAdapter.
''' </summary>
Public Class PlayFileSelect
    ''' <summary>
    ''' This indexes dgFiles.Rows after sorting, not the Files table, and starts at 0 to match the
    ''' first row selected on load.
    ''' </summary>
    Public SelectedRow As Integer = 0 'this is the current row (i.e. file) that is selected in the datagrid
    Private Sub PlayFileSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor

        Dim movieID As Integer
        'Get movie id based on selected position on media grid
        For x = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            ' When several rows match, the last one wins; when none match, movieID stays 0.
            If Main.LibraryDataSet.Movies.Rows(x).Item(0) = Main.RowID Then
                movieID = Main.LibraryDataSet.Movies.Rows(x).Item(19)
            End If
        Next


        'Fill in media grid with data
        For x = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
            ' Item(1) is the file's movie key and Item(2) its path; rows with an empty path are
            ' skipped, so every listed row has a path to open.
            If (Main.LibraryDataSet.Files.Rows(x).Item(1) = movieID) And (Main.LibraryDataSet.Files.Rows(x).Item(2) <> "") Then
                Dim row As New DataGridViewRow
                Dim CellName As New DataGridViewTextBoxCell
                Dim CellID As New DataGridViewTextBoxCell
                Dim CellMovieID As New DataGridViewTextBoxCell
                Dim CellPart As New DataGridViewTextBoxCell
                Dim CellMedia As New DataGridViewTextBoxCell
                Dim CellFilePath As New DataGridViewTextBoxCell

                CellID.Value = Main.LibraryDataSet.Files.Rows(x).Item(0).ToString
                CellMovieID.Value = Main.LibraryDataSet.Files.Rows(x).Item(1).ToString
                CellPart.Value = Main.LibraryDataSet.Files.Rows(x).Item(3).ToString
                CellMedia.Value = Main.LibraryDataSet.Files.Rows(x).Item(4).ToString
                CellName.Value = Main.LibraryDataSet.Files.Rows(x).Item(5).ToString
                CellFilePath.Value = Main.LibraryDataSet.Files.Rows(x).Item(2).ToString

                ' The order of adding fixes the grid columns: 0 ID, 1 movie ID, 2 part, 3 media, 4
                ' name, 5 path, and PlaySelected and PlayAll read the path from index 5.
                row.Cells.Add(CellID)
                row.Cells.Add(CellMovieID)
                row.Cells.Add(CellPart)
                row.Cells.Add(CellMedia)
                row.Cells.Add(CellName)
                row.Cells.Add(CellFilePath)
                dgFiles.Rows.Add(row)
            End If


        Next

        'Set selected cell
        dgFiles.Sort(dgFiles.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
        ' The cell values are strings, so the sort is textual: "10" comes before "9".
        dgFiles.ClearSelection()
        ' With no matching files the grid is empty and nothing is selected.
        If dgFiles.Rows.Count > 0 Then
            ' A cell is selected as well as the row so that SelectedCells(0) has a row index for
            ' the click and key handlers.
            dgFiles.Rows(0).Cells(2).Selected = True
            dgFiles.Rows(0).Selected = True
        End If
    End Sub

    Private Sub dgFiles_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFiles.CellClick
        SelectedRow = dgFiles.SelectedCells(0).RowIndex
        dgFiles.Rows(SelectedRow).Selected = True
    End Sub

    Private Sub dgFiles_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgFiles.KeyDown
        Dim direction As String = ""
        If e.KeyCode = Keys.Enter Then
            PlaySelected()
        ElseIf dgFiles.SelectedCells.Count > 0 Then
            If e.KeyCode = Keys.Down Then
                ' KeyDown fires before the grid moves its own selection, so the target row is
                ' worked out from the current cell plus or minus one, kept on the last or first
                ' row, where the grid stays.
                SelectedRow = Math.Min(dgFiles.SelectedCells(0).RowIndex + 1, dgFiles.Rows.Count - 1)
                direction = "Down"
            End If
            If e.KeyCode = Keys.Up Then
                ' Example: on row 0, Up gives Max(-1, 0) = 0, so the selection stays on the first
                ' row.
                SelectedRow = Math.Max(dgFiles.SelectedCells(0).RowIndex - 1, 0)
                direction = "Up"
            End If
            If SelectedRow >= 0 And SelectedRow < dgFiles.Rows.Count Then
                dgFiles.Rows(SelectedRow).Selected = True
            End If
        End If
    End Sub

    Sub PlaySelected()
        ' With no files listed there is nothing to play.
        If dgFiles.Rows.Count = 0 Then Exit Sub
        Dim filepath As String
        ' SelectedRow must still point into the grid; it was last set by load, a click or an arrow
        ' key.
        filepath = dgFiles.Rows(SelectedRow).Cells(5).Value
        If My.Computer.FileSystem.FileExists(filepath) Then
            ' Process.Start hands the path to the shell, which opens it with the program
            ' associated with its file type.
            Process.Start(filepath)

            Dim currentMovie As LibraryDataSet.MoviesRow

            'Find row for current movie
            Dim currentMovieRow As Integer
            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                If ((Main.LibraryDataSet.Movies.Rows(i).Item(0)) = Main.RowID) Then
                    currentMovieRow = i
                End If
            Next

            'Assign row to movieTable row
            currentMovie = Main.LibraryDataSet.Movies.Rows(currentMovieRow)

            'Add one to the times played and change the last played date to the current date
            Dim timesPlayed As Integer
            ' Column 17 is checked for DBNull first because reading the typed TimesPlayed property
            ' of a null field throws. For example, null becomes 1 and 4 becomes 5.
            If Main.LibraryDataSet.Movies.Rows(currentMovieRow).Item(17).Equals(DBNull.Value) Then
                timesPlayed = 1
            Else
                timesPlayed = currentMovie.TimesPlayed + 1
            End If

            currentMovie.TimesPlayed = timesPlayed
            ' Only the date is stored, and the time of day is dropped.
            currentMovie.LastPlayed = My.Computer.Clock.LocalTime.Date
            ' Update sends only this row's pending change to the database.
            Main.MoviesTableAdapter.Update(currentMovie)
        Else
            MessageBox.Show("The file '" & filepath & "' does not exist", "Cannot open file", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Sub PlayAll()
        ' The playlist has a fixed name in the user's temp folder. Any old copy is deleted because
        ' the writes below append, and they would otherwise extend the previous list.
        Dim playlistpath = My.Computer.FileSystem.SpecialDirectories.Temp & "\MML_Playlist.m3u"
        If My.Computer.FileSystem.FileExists(playlistpath) Then
            My.Computer.FileSystem.DeleteFile(playlistpath)
        End If

        For x = 0 To dgFiles.Rows.Count - 1
            If (My.Computer.FileSystem.FileExists(dgFiles.Rows(x).Cells(5).Value)) Then
                ' Each existing path goes on its own line in UTF-8. A missing file gets its own
                ' error message and is left out of the list.
                My.Computer.FileSystem.WriteAllText(playlistpath, dgFiles.Rows(x).Cells(5).Value & vbNewLine, True, System.Text.Encoding.UTF8)
            Else
                MessageBox.Show("The file '" & dgFiles.Rows(x).Cells(5).Value & "' does not exist", "Cannot open file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next


        ' If no listed file existed, nothing was written, so no playlist is opened. The play count
        ' below is still raised.
        If My.Computer.FileSystem.FileExists(playlistpath) Then
            Process.Start(playlistpath)
        End If

        'Find row for current movie
        Dim currentMovie As LibraryDataSet.MoviesRow
        Dim currentMovieRow As Integer

        For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            If Main.LibraryDataSet.Movies.Rows(i).Item(0) = Main.RowID Then
                currentMovieRow = i
            End If
        Next

        'Assign row to movieTable row
        currentMovie = Main.LibraryDataSet.Movies.Rows(currentMovieRow)

        'Add one to the times played and change the last played date to the current date
        Dim timesPlayed As Integer
        ' This uses the same DBNull guard as PlaySelected, because the typed TimesPlayed property
        ' throws on a null field.
        If Main.LibraryDataSet.Movies.Rows(currentMovieRow).Item(17).Equals(DBNull.Value) Then
            timesPlayed = 1
        Else
            timesPlayed = currentMovie.TimesPlayed + 1
        End If

        currentMovie.TimesPlayed = timesPlayed
        currentMovie.LastPlayed = My.Computer.Clock.LocalTime.Date
        Main.MoviesTableAdapter.Update(currentMovie)
    End Sub

    ''' <summary>
    ''' This button plays the row tracked in SelectedRow.
    ''' </summary>
    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        PlaySelected()
    End Sub

    Private Sub dgFiles_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFiles.CellDoubleClick
        PlaySelected()
    End Sub

    ''' <summary>
    ''' Despite its name, this button plays every listed file.
    ''' </summary>
    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        PlayAll()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' This opens the help page in the default browser through the shell.
        Process.Start("http://help.example/mymovielibrary/help.php?section=Play_the_selected_movie")
    End Sub
End Class
