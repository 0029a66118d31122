''' <summary>
''' Edits one Movies row and its Files rows. Changes stay in the controls and the file grid until
''' Save writes them through the table adapters.
''' </summary>
Public Class EditMovie
    Public MovieRow As LibraryDataSet.MoviesRow
    Public RowID As Integer
    Public Movie_ID As Integer
    Public CoverPath As String
    Public NoCover As Boolean
    Public HTMLsource As String
    Public Media As New List(Of String)
    Public DeafaltMedia As String
    Public OldDesc As String
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set visual styles to this form
        Me.BackColor = Main.SkinBackColor
        GroupEditCover.StateCommon.Back.Color1 = Main.SkinInactive1Color
        GroupEditInfo.StateCommon.Back.Color1 = Main.SkinInactive1Color

        'place this movies rowID in an INT
        RowID = CInt(Main.dgMovieList.Rows(Main.SelectedRow).Cells(1).Value)
        'count the rows in the DB, and if the DB row ID = rowID then place that DB rowid in rowDBID
        Dim RowDBID As Integer
        ' Maps the key shown in the main grid to a position in the Movies table. If no row
        ' matches, RowDBID stays 0 and the first movie is loaded.
        For i As Integer = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            If Main.LibraryDataSet.Movies.Rows(i).Item(0) = RowID Then
                RowDBID = i
            End If
        Next

        'set the movieRow row to MovieTableAdapter row with index rowDBID
        MovieRow = Main.LibraryDataSet.Movies.Rows(RowDBID)
        Movie_ID = MovieRow.Movie_ID

        'insert the DB info into the textboxes...
        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(1).Equals(DBNull.Value) Then
            tbName.Text = MovieRow.Name
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(2).Equals(DBNull.Value) Then
            tbYear.Text = MovieRow.Release_Year
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(3).Equals(DBNull.Value) Then
            tbGenre.Text = MovieRow.Genre
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(4).Equals(DBNull.Value) Then
            tbPlot.Text = MovieRow.Plot
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(5).Equals(DBNull.Value) Then
            tbRating.Text = MovieRow.Rating
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(6).Equals(DBNull.Value) Then
            tbActors.Text = MovieRow.Actors
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(7).Equals(DBNull.Value) Then
            tbDirector.Text = MovieRow.Director
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(8).Equals(DBNull.Value) Then
            tbIMDB.Text = MovieRow.IMDB_ID
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(10).Equals(DBNull.Value) Then
            'cover is saved on a 'temp' path in the DB,
            'if i change the cover the 'temp' picture is overwritten i'll need to rename the temp to moveID.jpg,
            'so i create a variable that contains that information.
            CoverPath = MovieRow.Cover
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(11).Equals(DBNull.Value) Then
            cbMedia.Text = MovieRow.Media
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(12).Equals(DBNull.Value) Then
            tbNotes.Text = MovieRow.Notes
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(13).Equals(DBNull.Value) Then
            tbLocation.Text = MovieRow.Location
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(14).Equals(DBNull.Value) Then
            tbDuration.Text = MovieRow.Duration
        End If

        ' A null date shows today but unchecked, so Save writes null again rather than today's
        ' date.
        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(15).Equals(DBNull.Value) Then
            dtAdded.Value = MovieRow.Added
        Else
            dtAdded.Value = Today
            dtAdded.Checked = False
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(16).Equals(DBNull.Value) Then
            dtLastPlayed.Value = MovieRow.LastPlayed
        Else
            dtLastPlayed.Value = Today
            dtLastPlayed.Checked = False
        End If

        If Not Main.LibraryDataSet.Movies.Rows(RowDBID).Item(17).Equals(DBNull.Value) Then
            tbTimesPlayed.Text = MovieRow.TimesPlayed
        End If

        'set cover if exists
        If My.Computer.FileSystem.FileExists(Database.DataPath & CoverPath) = True Then
            ' The cover is read through a stream that is closed right away, so this form does not
            ' keep the file open. Save and Browse later rename, delete or overwrite cover files. An
            ' image read from a stream needs that stream while it lives, so a copy is shown.
            Using fs As New System.IO.FileStream(Database.DataPath & CoverPath, System.IO.FileMode.Open, System.IO.FileAccess.Read), Picture As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                PictureBox1.Image = New System.Drawing.Bitmap(Picture)
            End Using


        Else
            'else set the cover to the default cover
            PictureBox1.Image = My.Resources.cover2
            ' With no cover file on disk, Save will clear the Cover field unless a new picture is
            ' chosen.
            NoCover = True
        End If

        'LOad SETTINGS
        'medium
        Dim tempMedia As String = CStr(Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk"))
        ' Media comes from settings as a ";" separated list; the default "DVD;BlueRay;Harddisk"
        ' gives three entries.
        Media.AddRange(tempMedia.Split(CChar(";")))
        ' The default media is stored as an index into that list, so the default 2 picks
        ' "Harddisk". The stored index must lie within the list.
        DeafaltMedia = Media(CInt(Main.ReadFromSettingsDatabase("DeafaltMedia", "2")))


        For Each m As String In Media
            cbMedia.Items.Add(m)
            cbAddMedia.Items.Add(m) 'a med til add part..
        Next


        'file dgFiles
        For i As Integer = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
            ' Files column 1 holds the owning movie's ID.
            If Main.LibraryDataSet.Files.Rows(i).Item(1) = Movie_ID Then '... has FILEwith current movieID ..
                Dim row As New DataGridViewRow
                Dim cellid As New DataGridViewTextBoxCell
                Dim cellMovieId As New DataGridViewTextBoxCell
                Dim cellname As New DataGridViewTextBoxCell
                Dim cellPart As New DataGridViewTextBoxCell
                Dim cellmedia As New DataGridViewComboBoxCell
                Dim cellfilepath As New DataGridViewTextBoxCell
                Dim cellbrowse As New DataGridViewButtonCell
                Dim cellStatus As New DataGridViewTextBoxCell
                ' Cells are added in the designer's column order (ID, MovieID, Name, Part, Media,
                ' File path, browse, Status). Save and the click handlers read them by index, so
                ' this order must stay the same.
                cellid.Value = Main.LibraryDataSet.Files.Rows(i).Item(0).ToString
                cellMovieId.Value = Main.LibraryDataSet.Files.Rows(i).Item(1).ToString
                cellname.Value = Main.LibraryDataSet.Files.Rows(i).Item(3).ToString
                cellPart.Value = Main.LibraryDataSet.Files.Rows(i).Item(4).ToString
                For Each m As String In Media
                    cellmedia.Items.Add(m)
                Next
                ' Media is matched by prefix: the stored value only has to start with a list
                ' entry. A later entry overwrites an earlier match, and if nothing matches the
                ' cell stays empty.
                For Each s In cellmedia.Items
                    If Main.LibraryDataSet.Files.Rows(i).Item(5).ToString.StartsWith(CStr(s)) Then
                        cellmedia.Value = s
                    End If
                Next
                cellfilepath.Value = Main.LibraryDataSet.Files.Rows(i).Item(2).ToString
                cellbrowse.Value = "..."
                cellStatus.Value = "exsisting"

                'Fill R with teh values from the fields
                row.Cells.Add(cellid)
                row.Cells.Add(cellMovieId)
                row.Cells.Add(cellname)
                row.Cells.Add(cellPart)
                row.Cells.Add(cellmedia)
                row.Cells.Add(cellfilepath)
                row.Cells.Add(cellbrowse)
                row.Cells.Add(cellStatus)

                'load the completed row into the table (dgFiles)
                dgFiles.Rows.Add(row)
            End If
        Next


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing, so grid edits and "del" marks are dropped. A cover already
        ' copied to temp.jpg stays on disk.
        Me.Close()
    End Sub

    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        'MOVIE DB UPDATE
        'add final info to the MVDATASET
        MovieRow.Name = tbName.Text
        MovieRow.Release_Year = tbYear.Text
        MovieRow.Genre = tbGenre.Text
        MovieRow.Plot = tbPlot.Text
        ' Decimal points are turned into commas, e.g. "7.5" is stored as "7,5".
        MovieRow.Rating = tbRating.Text.Replace(".", ",")
        MovieRow.Actors = tbActors.Text
        MovieRow.Director = tbDirector.Text
        MovieRow.IMDB_ID = tbIMDB.Text
        ' Rows marked "del" are left out here and in the media below, since Remove File only
        ' hides them.
        Dim Kept As New List(Of Integer)
        For i As Integer = 0 To dgFiles.Rows.Count - 1
            If Not dgFiles.Rows(i).Cells(7).Value.ToString = "del" Then Kept.Add(i)
        Next
        If Kept.Count = 0 Then
            MovieRow.Filepath = "none"
        ElseIf Kept.Count > 1 Then
            MovieRow.Filepath = "multiple"
        Else
            'fill the 'ONLY' filepath (this might change..)
            MovieRow.Filepath = dgFiles.Rows(Kept(0)).Cells(5).Value.ToString()
        End If


        If NoCover Then
            MovieRow.Cover = ""
        Else
            'RENAME CoverPath = Movie_ID \Cover\ + number.jpg
            Dim newCover As String = "\Cover\" & Movie_ID.ToString & ".jpg"

            ' Covers end up named after the movie, e.g. Movie_ID 42 gives "\Cover\42.jpg". A
            ' different path means a newly staged picture, such as "\Cover\temp.jpg".
            If Not newCover = CoverPath Then

                'if file exsists deleteit
                If My.Computer.FileSystem.FileExists(Database.DataPath & newCover) Then
                    My.Computer.FileSystem.DeleteFile(Database.DataPath & newCover)
                End If

                My.Computer.FileSystem.RenameFile(Database.DataPath & CoverPath, Movie_ID.ToString & ".jpg")
                MovieRow.Cover = newCover

            End If
        End If

        'FILE DB UPDATE
        'fill a list with all the media on this movie
        Dim oMedia As New List(Of String)

        ' Collects each distinct media across the files, so DVD, DVD, Harddisk gives "DVD,
        ' Harddisk". The General tab's media is used only when no file has one.
        For Each i As Integer In Kept
            If Not dgFiles.Rows(i).Cells(4).Value = Nothing Then

                If Not oMedia.Contains(dgFiles.Rows(i).Cells(4).Value.ToString) Then 'if this is a MIXED type medium dont add it several times
                    oMedia.Add(dgFiles.Rows(i).Cells(4).Value.ToString)
                End If
            End If
        Next

        Dim totalMedia As String = ""
        If oMedia.Count = 0 Then 'set media info = main comB
            totalMedia = cbMedia.Text
        Else 'set media info = teh media on all the files
            For Each m As String In oMedia
                totalMedia &= m & ", "
            Next
            'remove last ", "
            totalMedia = totalMedia.Remove(totalMedia.Length - 2)
        End If

        MovieRow.Media = totalMedia


        MovieRow.Notes = tbNotes.Text
        MovieRow.Location = tbLocation.Text

        ' A non-numeric duration is saved as 0, while a non-numeric times played below leaves the
        ' stored count unchanged.
        If IsNumeric(tbDuration.Text) Then
            MovieRow.Duration = CInt(tbDuration.Text)
        Else
            MovieRow.Duration = 0
        End If

        ' An unchecked picker means no date and is written back as null.
        If dtAdded.Checked = True Then
            MovieRow.Added = dtAdded.Value
        Else
            MovieRow.SetAddedNull()
        End If


        If dtLastPlayed.Checked Then
            MovieRow.LastPlayed = dtLastPlayed.Value
        Else
            MovieRow.SetLastPlayedNull()
        End If

        If IsNumeric(tbTimesPlayed.Text) Then
            MovieRow.TimesPlayed = CInt(tbTimesPlayed.Text)
        End If

        'ADD these information to the DB
        Main.MoviesTableAdapter.Update(MovieRow)

        ' Grid rows are saved by their Status cell. "new" rows are inserted and "del" rows are
        ' deleted. Every other row, including loaded "exsisting" ones, is updated from the grid.
        ' The movie row has already been saved above.
        For i As Integer = 0 To dgFiles.Rows.Count - 1 'For each rows i (0 to number of rows..)
            If dgFiles.Rows(i).Cells(7).Value.ToString = "new" Then ' if cell(Status) = new 
                '.. ADD the file to the DB...
                Dim NewFileRow As LibraryDataSet.FilesRow
                'Create a new file
                NewFileRow = Main.LibraryDataSet.Files.NewFilesRow
                '.. and fill the File with info from the DG...

                NewFileRow.Movie_ID = Movie_ID
                'filepath = from dg
                If dgFiles.Rows(i).Cells(5).Value = Nothing Then
                Else
                    NewFileRow.FilePath = dgFiles.Rows(i).Cells(5).Value.ToString
                End If
                'name = from dg
                If dgFiles.Rows(i).Cells(2).Value = Nothing Then
                Else
                    NewFileRow.Name = dgFiles.Rows(i).Cells(2).Value.ToString
                End If
                'media = from dg
                If dgFiles.Rows(i).Cells(4).Value = Nothing Then
                Else
                    NewFileRow.Media = dgFiles.Rows(i).Cells(4).Value.ToString
                End If
                'part = from dg
                If IsNumeric(dgFiles.Rows(i).Cells(3).Value.ToString) Then
                    NewFileRow.Part = CInt(dgFiles.Rows(i).Cells(3).Value.ToString)
                End If

                Main.LibraryDataSet.Files.Rows.Add(NewFileRow)
                Main.FilesTableAdapter.Update(NewFileRow)
                ' The Files table is refilled after each insert, so row positions in it can shift.
                ' That is why existing rows are looked up by ID on each pass rather than by a
                ' remembered index.
                Main.FilesTableAdapter.Fill(Main.LibraryDataSet.Files)
            Else
                'else Get the old file from the DB...
                Dim FileRowDBID As Integer = -1
                ' Finds the dataset row whose ID (column 0) equals the grid's hidden ID cell; if
                ' several match, the last one wins.
                For x As Integer = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
                    If Main.LibraryDataSet.Files.Rows(x).Item(0) = dgFiles.Rows(i).Cells(0).Value.ToString Then 'if db.rows.ID = dgFiles.rows.ID
                        FileRowDBID = x
                    End If
                Next
                ' None matches a new row removed again before Save (ID 0): nothing is stored to delete.
                If FileRowDBID = -1 Then Continue For


                Dim OldFileRow As LibraryDataSet.FilesRow
                'Fill the file row from DB
                OldFileRow = Main.LibraryDataSet.Files.Rows(FileRowDBID)

                'check if DGFILES (row)  cell(status) = del
                If dgFiles.Rows(i).Cells(7).Value.ToString = "del" Then
                    'Remove this row from the DB
                    OldFileRow.Delete()
                    Main.FilesTableAdapter.Update(OldFileRow)
                Else

                    ' .. and fill the File with info from the DG...
                    'movie_ID = movie_ID
                    OldFileRow.Movie_ID = Movie_ID
                    'filepath = from dg
                    If dgFiles.Rows(i).Cells(5).Value = Nothing Then
                    Else
                        OldFileRow.FilePath = dgFiles.Rows(i).Cells(5).Value.ToString
                    End If
                    'name = from dg
                    If dgFiles.Rows(i).Cells(2).Value = Nothing Then
                    Else
                        OldFileRow.Name = dgFiles.Rows(i).Cells(2).Value.ToString
                    End If
                    'media = from dg
                    If dgFiles.Rows(i).Cells(4).Value = Nothing Then
                    Else
                        OldFileRow.Media = dgFiles.Rows(i).Cells(4).Value.ToString
                    End If
                    'part = from dg
                    If IsNumeric(dgFiles.Rows(i).Cells(3).Value.ToString) Then
                        OldFileRow.Part = CInt(dgFiles.Rows(i).Cells(3).Value.ToString)
                    End If
                    'SaveIT
                    Main.FilesTableAdapter.Update(OldFileRow)
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub btnChangeCover_ClickItem1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromIMDB.Execute

        If tbIMDB.Text = "" Then
            'no imdbid, cant get a cover
            MessageBox.Show("IMDB ID is blank", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbIMDB.Select() 'select (focus) the tbIMDB
        Else
            'if needed download the cover
            If Not ImdbManualCover.InIMDBID = tbIMDB.Text Then
                PanelProgress.Show()
                ImdbManualCover.Close()
            End If
            ' Lets the progress panel paint before the cover form opens.
            Application.DoEvents()
            ImdbManualCover.InModule = "Edit"
            ImdbManualCover.InIMDBID = tbIMDB.Text
            ImdbManualCover.Show()
        End If
    End Sub

    Private Sub btnChangeCover_ClickItem2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Execute
        ' A cancelled dialog is recognised only by FileName not naming an existing file.
        OpenFileDialog1.ShowDialog()
        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then
            'Clear the old picture (unlock it) 
            PictureBox1.Image = My.Resources.cover2
            Application.DoEvents()
            ' A browsed cover is staged as temp.jpg and gets the movie's own name only on Save.
            CoverPath = "\Cover\temp.jpg"

            'Remove the old 'temp.jpg' cover if exsist
            If My.Computer.FileSystem.FileExists(Database.DataPath & CoverPath) Then
                My.Computer.FileSystem.DeleteFile(Database.DataPath & CoverPath)
            End If
            'Copy the selected file to the 'temp.jpg'
            My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Database.DataPath & CoverPath, True)

            'SHow the new image
            Application.DoEvents()

            Using fs As New System.IO.FileStream(Database.DataPath & CoverPath, System.IO.FileMode.Open, System.IO.FileAccess.Read), Picture As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                PictureBox1.Image = New System.Drawing.Bitmap(Picture)
            End Using
            ' Clearing NoCover makes Save rename the staged file.
            NoCover = False
        End If
    End Sub

    ''' <summary>
    ''' Blocks until the whole page is downloaded into HTMLsource, and download errors reach the
    ''' caller.
    ''' </summary>
    Public Sub LoadBrowserAndWait(ByVal URL As String)
        Dim client As New System.Net.WebClient

        HTMLsource = client.DownloadString(URL)
    End Sub

    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        PictureBox1.Image = My.Resources.cover2
        ' Only the flag changes. The cover file stays on disk, and Save just empties the Cover
        ' field.
        NoCover = True
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        System.Diagnostics.Process.Start("http://help.example/mymovielibrary/help.php?section=Edit_the_selected_movie")
    End Sub

    Private Sub dgFiles_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFiles.CellClick
        Dim colIndex As Integer = e.ColumnIndex 'get the column index of the clicked cell
        Dim rowIndex As Integer = e.RowIndex 'get teh row index of the clicked cell

        ' Column 6 is the browse button, and row -1 is the header. The dialog starts with the
        ' current path, so Cancel leaves the cell unchanged.
        If colIndex = 6 AndAlso rowIndex >= 0 Then
            OpenFileDialog2.FileName = dgFiles.Rows(rowIndex).Cells(5).Value.ToString
            OpenFileDialog2.ShowDialog()
            dgFiles.Rows(rowIndex).Cells(5).Value = OpenFileDialog2.FileName
        End If
    End Sub


    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        PanelAddFile.Show()
    End Sub

    Private Sub btnAddBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBrowse.Click

        OpenFileDialog2.ShowDialog()
        tbAddFilePath.Text = OpenFileDialog2.FileName
        If My.Computer.FileSystem.FileExists(tbAddFilePath.Text) Then
            tbAddName.Text = FileMangement.ConvertFilename(My.Computer.FileSystem.GetName(tbAddFilePath.Text))
        End If
        ' Media is reset to the default on every browse.
        cbAddMedia.Text = DeafaltMedia
    End Sub

    Private Sub lbAddOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAddOK.Click
        'ADD this movieFile to the file list as a new file
        Dim row As New DataGridViewRow
        Dim cellid As New DataGridViewTextBoxCell
        Dim cellMovieId As New DataGridViewTextBoxCell
        Dim cellname As New DataGridViewTextBoxCell
        Dim cellPart As New DataGridViewTextBoxCell
        Dim cellmedia As New DataGridViewComboBoxCell
        Dim cellfilepath As New DataGridViewTextBoxCell
        Dim cellbrowse As New DataGridViewButtonCell
        Dim cellStatus As New DataGridViewTextBoxCell
        For Each m As String In Media
            cellmedia.Items.Add(m)
        Next

        For Each s In cellmedia.Items
            If cbAddMedia.Text.StartsWith(CStr(s)) Then
                cellmedia.Value = s
            End If
        Next

        ' New rows carry ID 0 and status "new". Save inserts them by status, so this ID is not
        ' used for them.
        cellid.Value = 0
        cellMovieId.Value = Movie_ID
        cellname.Value = tbAddName.Text
        ' Part is kept as text; Save stores it only when it is numeric.
        cellPart.Value = tbAddPart.Text
        cellfilepath.Value = tbAddFilePath.Text
        cellbrowse.Value = "..."
        cellStatus.Value = "new"
        'Fill R with teh values from the fields
        row = New DataGridViewRow
        row.Cells.Add(cellid)
        row.Cells.Add(cellMovieId)
        row.Cells.Add(cellname)
        row.Cells.Add(cellPart)
        row.Cells.Add(cellmedia)
        row.Cells.Add(cellfilepath)
        row.Cells.Add(cellbrowse)
        row.Cells.Add(cellStatus)
        'load the completed row into the table (dgFiles)
        dgFiles.Rows.Add(row)

        'clear all the fields 
        tbAddName.Text = ""
        tbAddFilePath.Text = ""
        tbAddPart.Text = ""
        cbAddMedia.Text = ""

        PanelAddFile.Hide()
    End Sub

    Private Sub btnRemoveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFile.Click
        ' Acts on the row of the first selected cell. The row is only marked "del" and hidden, and
        ' nothing is deleted until Save.
        If dgFiles.SelectedCells.Count = 0 Then Exit Sub
        Dim reply As DialogResult
        reply = MessageBox.Show("Are you sure you want to remove the file '" & dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Cells(2).Value.ToString & "' from this movie?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If reply = System.Windows.Forms.DialogResult.Yes Then
            dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Cells(7).Value = "del" 'set status = del
            dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Visible = False 'hide this row
        End If
    End Sub

    Private Sub lbAddCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAddCancel.Click
        'clear all the fields 
        tbAddName.Text = ""
        tbAddFilePath.Text = ""
        tbAddPart.Text = ""
        cbAddMedia.Text = ""

        PanelAddFile.Hide()
    End Sub

    Private Sub ButtonSpecHeaderGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGeneral.Click
        ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        ButtonSpecHeaderFiles.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked

        ' Both panels fill the same area of GroupEditInfo, so the two header buttons act as tabs
        ' that swap which one is visible.
        PanelGeneral.Show()
        PanelFiles.Hide()
    End Sub

    Private Sub ButtonSpecHeaderFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderFiles.Click
        ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        ButtonSpecHeaderFiles.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked

        PanelGeneral.Hide()
        PanelFiles.Show()
    End Sub
End Class
