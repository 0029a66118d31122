' Lets the user overwrite chosen fields of the movies checked in Main's movie list, either with
' data fetched from IMDB or with values typed into this form's grid. Load fills dgFieldsToUpdate
' with one row per editable Movies column, and each row's checkbox decides whether that column is
' written. Both update buttons collect the checked list rows and find each one's row in
' Main.LibraryDataSet.Movies by key. They change that row, save it through Main.MoviesTableAdapter
' and reload the table. During a run the form's controls are disabled and a progress panel is
' shown, then everything is enabled again.
Imports Ionic.Zip
Imports System.Security.Cryptography
Imports System
Imports System.Drawing.Imaging

Public Class UpdateMovies


    Private Sub Update_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Colours come from Main's current skin so this form matches the main window.
        Me.BackColor = Main.SkinBackColor
        Me.GroupWhatToChange.StateCommon.Back.Color1 = Main.SkinInactive1Color

        ' Grid row r stands for Movies column r + 1, leaving out column 0 and the last two
        ' columns. With 20 columns, grid rows 0 to 16 hold columns 1 to 17, so a click on a
        ' column header must not sort the rows.
        For Each Column As DataGridViewColumn In Me.dgFieldsToUpdate.Columns
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Ending at Columns.Count - 3 leaves out the final two columns; each row starts checked,
        ' with the column name, an empty New Value cell and "1" in its last cell.
        For I As Integer = 1 To Main.LibraryDataSet.Movies.Columns.Count - 3
            Me.dgFieldsToUpdate.Rows.Add({True, Main.LibraryDataSet.Movies.Columns(I).ColumnName, "", "1"})
        Next

    End Sub

    Private Sub ButtonSpecHeaderGroup3_Click(sender As System.Object, e As EventArgs) Handles ButtonSpecHeaderGroup3.Click
        ' Ticks the checkbox cell of every field row.
        For I As Integer = 0 To Me.dgFieldsToUpdate.Rows.Count - 1
            Me.dgFieldsToUpdate.Rows(I).Cells(0).Value = True
        Next
    End Sub

    Private Sub ButtonSpecHeaderGroup4_Click(sender As System.Object, e As EventArgs) Handles ButtonSpecHeaderGroup4.Click
        ' Clears the checkbox cell of every field row.
        For I As Integer = 0 To Me.dgFieldsToUpdate.Rows.Count - 1
            Me.dgFieldsToUpdate.Rows(I).Cells(0).Value = False
        Next
    End Sub

    Private Sub btnGetInfo_Click(sender As System.Object, e As EventArgs) Handles btnGetInfo.Click
        ' Holds the indexes of checked rows in Main.dgMovieList; the count kept beside it feeds
        ' the messages and the progress bar maximum.
        Dim selectedMovies As New List(Of Integer)
        Dim selectedMoviesCount As Integer = 0
        For I As Integer = 0 To Main.dgMovieList.Rows.Count - 1
            If Main.dgMovieList.Rows(I).Cells(0).Value = True Then
                selectedMoviesCount = selectedMoviesCount + 1
                selectedMovies.Add(I)
            End If
        Next

        If selectedMoviesCount = 0 Then
            'No movies selected
            MessageBox.Show("You need to select at least one move.", "No movies selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else
            Dim UpdateIMDB As DialogResult = MessageBox.Show("This will update all selected fields for the " & CStr(selectedMoviesCount) & " selected movies from IMDB. Only movies with IMDB ID will be updated. The exsisting values will be overwritten. Do you want to continue?", "Update from IMDB?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If UpdateIMDB = Windows.Forms.DialogResult.Yes Then
                'Updating now. Disable controls and show progress

                Me.GroupWhatToChange.Enabled = False
                Me.btnCancel.Enabled = False
                Me.btnGetInfo.Enabled = False
                Me.btnSave.Enabled = False

                Me.ProgressBar1.Minimum = 0
                ' One step per selected movie; movies without an IMDB ID do not advance the bar,
                ' so it is filled once the loop ends.
                Me.ProgressBar1.Maximum = selectedMoviesCount
                Me.ProgressBar1.Value = 0

                Me.PanelProgress.Show()

                Dim IMDBInfo As New List(Of String)
                Dim IMDBID As String = ""
                Dim MovieRowIndex As String = ""
                For Each I As Integer In selectedMovies

                    Me.lbStatus.Text = "Updating '" & Main.dgMovieList.Rows(I).Cells(2).Value & "'. Please wait..."
                    ' DoEvents lets the label repaint and the form respond, since the loop runs on
                    ' the UI thread.
                    Application.DoEvents()

                    IMDBID = ""
                    MovieRowIndex = ""

                    ' Convert.ToString turns an empty cell into "", so a movie without an IMDB ID
                    ' is skipped below.
                    IMDBID = Convert.ToString(Main.dgMovieList.Rows(I).Cells(9).Value)

                    ' This finds the table row whose key matches list cell 1, and the last match
                    ' wins. Every selected movie needs a match, since CInt of an empty MovieRowIndex
                    ' fails.
                    For io As Integer = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                        If Main.LibraryDataSet.Movies.Rows(io).Item(0) = Main.dgMovieList.Rows(I).Cells(1).Value Then
                            MovieRowIndex = CStr(io)

                        End If
                    Next
                    If IMDBID = "" Then
                    Else
                        IMDBInfo.Clear()
                        ' The code below uses fixed positions in this list: items 0 to 6 feed
                        ' columns 1 to 7, item 8 the cover lookup and item 9 column 14.
                        IMDBInfo = IMDB.GetMovieInformation(0, IMDBID)

                        ' Periods in item 4 become commas before it is stored, so "7.5" becomes
                        ' "7,5".
                        IMDBInfo(4) = IMDBInfo(4).Replace(".", ",")

                        ' An empty item 9 is replaced by 0 so column 14 receives a number instead
                        ' of an empty string.
                        If IMDBInfo(9) = "" Then
                            IMDBInfo(9) = 0
                        End If

                        Dim Movierow As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(CInt(MovieRowIndex))

                        ' Only the first seven field rows are mapped in order to IMDB items;
                        ' checked rows other than these, 9 and 13 have no effect in this button.
                        For io As Integer = 0 To 6
                            If Me.dgFieldsToUpdate.Rows(io).Cells(0).Value = True Then
                                Movierow.Item(io + 1) = IMDBInfo.Item(io)
                            End If
                        Next

                        ' Grid row 13 stands for column 14, which is filled from item 9 rather
                        ' than item 13.
                        If Me.dgFieldsToUpdate.Rows(13).Cells(0).Value = True Then
                            Movierow.Item(14) = IMDBInfo.Item(9)
                        End If

                        'update cover image
                        If Me.dgFieldsToUpdate.Rows(9).Cells(0).Value = True Then
                            ' GetMovieCover gives either "NoCover" or a path relative to
                            ' Database.DataPath, which the rename below relies on.
                            Dim CoverPath As String = IMDB.GetMovieCover(IMDBInfo.Item(8))

                            If CoverPath = "NoCover" Then

                            Else
                                Dim NewCoverPath As String = "\Cover\" & CStr(Movierow.Movie_ID) & ".jpg"
                                ' An older cover with the same name is deleted first, because
                                ' RenameFile fails when the target name already exists.
                                If My.Computer.FileSystem.FileExists(Database.DataPath & NewCoverPath) Then
                                    My.Computer.FileSystem.DeleteFile(Database.DataPath & NewCoverPath)
                                End If

                                ' RenameFile keeps the file in CoverPath's folder and only renames
                                ' it after the movie ID; for ID 42 the file becomes 42.jpg and
                                ' Cover is set to \Cover\42.jpg.
                                My.Computer.FileSystem.RenameFile(Database.DataPath & CoverPath, CStr(Movierow.Movie_ID) & ".jpg")
                                Movierow.Cover = NewCoverPath
                            End If
                        End If

                        ' Each row is saved at once and the table is refilled, so the next movie's
                        ' row index is searched again in freshly loaded data.
                        Main.MoviesTableAdapter.Update(Movierow)
                        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                        Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                        Application.DoEvents()


                    End If

                Next

                ' Fills the bar even when some movies were skipped; the half-second pause keeps
                ' the full bar visible before the panel is hidden.
                Me.ProgressBar1.Value = selectedMoviesCount
                Application.DoEvents()
                Threading.Thread.Sleep(500)

                Me.GroupWhatToChange.Enabled = True
                Me.btnCancel.Enabled = True
                Me.btnGetInfo.Enabled = True
                Me.btnSave.Enabled = True

                Me.PanelProgress.Hide()

            End If
        End If

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As EventArgs) Handles btnSave.Click
        Dim selectedMovies As New List(Of Integer)
        Dim selectedMoviesCount As Integer = 0
        ' Read only after at least one movie was found, because the empty case leaves the method
        ' first.
        Dim Umsg As DialogResult
        For I As Integer = 0 To Main.dgMovieList.Rows.Count - 1
            If Main.dgMovieList.Rows(I).Cells(0).Value = True Then
                selectedMoviesCount = selectedMoviesCount + 1
                selectedMovies.Add(I)
            End If
        Next

        If selectedMoviesCount = 0 Then
            'No movies selected
            MessageBox.Show("You need to select at least one move.", "No movies selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else
            Umsg = MessageBox.Show("This will update all selected fields for the " & CStr(selectedMoviesCount) & " selected movies from the 'New Value' column. The exsisting values will be overwritten. Do you want to continue?", "Update from IMDB?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        If Umsg = Windows.Forms.DialogResult.Yes Then
            'Updating now. Disable controls and show progress

            Me.GroupWhatToChange.Enabled = False
            Me.btnCancel.Enabled = False
            Me.btnGetInfo.Enabled = False
            Me.btnSave.Enabled = False

            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Maximum = selectedMoviesCount
            Me.ProgressBar1.Value = 0

            Me.PanelProgress.Show()

            Dim MovieRowIndex As String = ""

            For Each I As Integer In selectedMovies

                Me.lbStatus.Text = "Updating '" & Main.dgMovieList.Rows(I).Cells(2).Value & "'. Please wait..."
                Application.DoEvents()

                MovieRowIndex = ""

                For io As Integer = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                    If Main.LibraryDataSet.Movies.Rows(io).Item(0) = Main.dgMovieList.Rows(I).Cells(1).Value Then
                        MovieRowIndex = CStr(io)

                    End If
                Next
                ' As in the IMDB update, CInt of MovieRowIndex needs a table row whose key matches
                ' the list row.
                Dim Movierow As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(CInt(MovieRowIndex))

                ' Unlike the IMDB update, this walks every field row, so any checked column can be
                ' set from its New Value cell.
                For io As Integer = 0 To Me.dgFieldsToUpdate.Rows.Count - 1
                    If Me.dgFieldsToUpdate.Rows(io).Cells(0).Value = True Then
                        ' Grid row io is column io + 1. A checked field with an untouched New Value
                        ' is emptied: a text field gets an empty string, a number or date no value.
                        If Convert.ToString(Me.dgFieldsToUpdate.Rows(io).Cells(2).Value) = "" And Movierow.Table.Columns(io + 1).DataType IsNot GetType(String) Then
                            Movierow.Item(io + 1) = DBNull.Value
                        Else
                            ' The cell's value is assigned as it stands, and the DataRow converts
                            ' it to the column's type.
                            Movierow.Item(io + 1) = Me.dgFieldsToUpdate.Rows(io).Cells(2).Value
                        End If
                    End If
                Next

                Main.MoviesTableAdapter.Update(Movierow)
                ' The same save-and-refill step as in the IMDB update, once per movie.
                Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                Application.DoEvents()

            Next

            Me.ProgressBar1.Value = selectedMoviesCount
            Application.DoEvents()
            Threading.Thread.Sleep(500)

            Me.GroupWhatToChange.Enabled = True
            Me.btnCancel.Enabled = True
            Me.btnGetInfo.Enabled = True
            Me.btnSave.Enabled = True

            Me.PanelProgress.Hide()

        End If

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As EventArgs) Handles btnCancel.Click
        ' Closes the form; during a run this button is disabled, so it cannot interrupt an update.
        Me.Close()

    End Sub

    Private Sub ButtonSpecAny1_Click(sender As System.Object, e As EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the tool's section of the online help in the default browser.
        Process.Start("http://help.example/mymovielibrary/help.php?section=Tools#Update movie information")
    End Sub


End Class
