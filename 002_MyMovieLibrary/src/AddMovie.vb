' Drives a form that searches IMDB for a movie, fills the edit fields from the chosen result, lets
' the user attach files and a cover, and writes everything into the main form's LibraryDataSet. A
' search stores its table in Results. Choosing a listed row, or getting a direct hit, calls
' GetMovieInformation, which fills the fields and may download a cover to CoverPath, clearing
' NoCover. Attached files live only as rows of dgFiles, read by column position: 2 name, 3 part, 4
' media, 5 path, 7 status. AddMoveToDatabase reads the fields, NoCover and CoverPath together, so
' a cover must be set through one of the cover handlers before it runs.
Imports System.Net
Imports System.IO

Public Class AddMovie
    ''' <summary>
    ''' Set only by LoadBrowserAndWait, which stores the downloaded page text here.
    ''' </summary>
    Public HTMLsource As String
    Public UniqueIMDBidResults(1) As String
    ''' <summary>
    ''' Media names in the order read from settings; the order matters because DeafaltMedia is
    ''' picked by index and GetMovieInformation resets cbMedia to the first item.
    ''' </summary>
    Public Media As New List(Of String)
    Public DeafaltMedia As String
    Public CoverPath As String
    ''' <summary>
    ''' True means the movie is saved with an empty Cover and CoverPath is ignored; it becomes False
    ''' only after a cover file has been written to CoverPath.
    ''' </summary>
    Public NoCover As Boolean
    ''' <summary>
    ''' Two-column table from IMDB.SearchForMovies. Column 1 is shown in lbResults and column 0 is
    ''' passed on for a listed pick; "ResultPage" in cell (0,0) marks a direct hit whose value is in
    ''' (0,1).
    ''' </summary>
    Public Results(,) As String

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        If tbAddMovie.Text = "" Then
            MessageBox.Show("Please enter a name, and click OK to continue", "Add movie field cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            SearchForMovies(tbAddMovie.Text)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        ' lbResults was filled in Results row order, so the selected index is also the Results
        ' row. Type 0 marks a pick from the list, while a direct hit passes 1.
        GetMovieInformation(Results(lbResults.SelectedIndex, 0), 0)
    End Sub
    ''' <summary>
    ''' Builds one Movies row from the fields, saves it, then saves one Files row per kept grid row
    ''' under the same new ID.
    ''' </summary>
    Public Sub AddMoveToDatabase()
        Dim mRow As My_Movie_Library.LibraryDataSet.MoviesRow
        Dim fRow As My_Movie_Library.LibraryDataSet.FilesRow
        Dim AddID As Integer
        Dim MediaList As List(Of String)
        Dim MediaString As String
        Dim Path As String
        Dim I As Integer
        Dim Kept As New List(Of Integer)

        mRow = Main.LibraryDataSet.Movies.NewMoviesRow

        mRow.Name = tbName.Text
        mRow.Release_Year = tbYear.Text
        mRow.Genre = tbGenre.Text
        mRow.Plot = tbPlot.Text
        If tbRating.Text = "" Then
        Else
            ' A blank rating leaves the column unset; otherwise the point is swapped for a comma,
            ' so "7.5" is stored as "7,5".
            mRow.Rating = tbRating.Text.Replace(".", ",")
        End If
        mRow.Actors = tbActors.Text
        mRow.Director = tbDirector.Text
        mRow.IMDB_ID = tbIMDB.Text

        ' The Filepath summary is "none" for zero rows, "multiple" for more than one row, and the
        ' row's own path for exactly one. Rows marked "del" by Remove File are left out here and in
        ' the loops below.
        For I = 0 To dgFiles.Rows.Count - 1
            If Not dgFiles.Rows(I).Cells(7).Value.ToString = "del" Then Kept.Add(I)
        Next
        If Kept.Count = 0 Then
            mRow.Filepath = "none"
        ElseIf Kept.Count > 1 Then
            mRow.Filepath = "multiple"
        Else
            mRow.Filepath = dgFiles.Rows(Kept(0)).Cells(5).Value.ToString
        End If

        MediaList = New List(Of String)
        For Each I In Kept
            ' Media names are collected without repeats in grid order, so rows DVD, DVD, Harddisk
            ' give "DVD, Harddisk".
            If dgFiles.Rows(I).Cells(4).Value = Nothing Then
            ElseIf MediaList.Contains(dgFiles.Rows(I).Cells(4).Value.ToString) = False Then
                MediaList.Add(dgFiles.Rows(I).Cells(4).Value.ToString)
            End If
        Next
        MediaString = ""
        ' When no kept row names a media, the movie's own combo text is stored instead.
        If MediaList.Count = 0 Then
            MediaString = Me.cbMedia.Text
        Else
            For Each MediaName In MediaList
                MediaString = MediaString & MediaName & ", "
            Next
            ' Drops the trailing ", " left by the loop.
            MediaString = MediaString.Remove(MediaString.Length - 2)
        End If
        mRow.Media = MediaString

        mRow.Notes = tbNotes.Text
        mRow.Location = tbLocation.Text
        ' Duration and TimesPlayed are written only when numeric, so other text leaves these
        ' columns at the new row's defaults.
        If IsNumeric(tbDuration.Text) Then
            mRow.Duration = tbDuration.Text
        End If
        ' The picker's check box decides between a date and a database null.
        If dtAdded.Checked Then
            mRow.Added = dtAdded.Value
        Else
            mRow.SetAddedNull()
        End If
        If dtLastPlayed.Checked Then
            mRow.LastPlayed = dtLastPlayed.Value
        Else
            mRow.SetLastPlayedNull()
        End If
        If IsNumeric(tbTimesPlayed.Text) Then
            mRow.TimesPlayed = tbTimesPlayed.Text
        End If

        ' The ID must be known before the cover step, because the cover file is named after it.
        AddID = Main.GetNewID
        mRow.Movie_ID = AddID

        ' The cover at CoverPath, either downloaded or Cover\temp.jpg, is renamed to the movie ID.
        ' For ID 42 it becomes "\Cover\42.jpg", stored relative to DataPath. An old file with that
        ' name is deleted first because RenameFile throws if the target exists.
        If NoCover = True Then
            mRow.Cover = ""
        Else
            Path = "\Cover\" & AddID & ".jpg"
            If My.Computer.FileSystem.FileExists(DataPath & Path) Then
                My.Computer.FileSystem.DeleteFile(DataPath & Path)
            End If
            My.Computer.FileSystem.RenameFile(DataPath & CoverPath, AddID & ".jpg")
            mRow.Cover = Path
        End If

        ' The row is written through the adapter, then the table is refilled so the dataset
        ' reflects what the database now holds.
        Main.LibraryDataSet.Movies.Rows.Add(mRow)
        Main.MoviesTableAdapter.Update(mRow)
        Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)

        ' Runs after the movie row is saved so each Files row can carry AddID. Rows that were
        ' never marked "del", whether new or not, are inserted.
        For Each I In Kept
            fRow = Main.LibraryDataSet.Files.NewFilesRow
            fRow.Movie_ID = AddID
            fRow.FilePath = dgFiles.Rows(I).Cells(5).Value.ToString
            fRow.Name = dgFiles.Rows(I).Cells(2).Value.ToString

            ' An empty media cell leaves Media unset, and Part is set only when the part text is
            ' numeric.
            If dgFiles.Rows(I).Cells(4).Value = Nothing Then
            Else
                fRow.Media = dgFiles.Rows(I).Cells(4).Value.ToString
            End If

            If IsNumeric(dgFiles.Rows(I).Cells(3).Value.ToString) Then
                fRow.Part = dgFiles.Rows(I).Cells(3).Value.ToString
            End If

            Main.LibraryDataSet.Files.Rows.Add(fRow)
            Main.FilesTableAdapter.Update(fRow)
            Main.FilesTableAdapter.Fill(Main.LibraryDataSet.Files)
        Next

        ' Turns on the main form's library buttons once a movie exists.
        Main.btnEditMovie.Enabled = True
        Main.btnDelete.Enabled = True
        Main.btnAddToList.Enabled = True
        Main.btnRent.Enabled = True
        Main.btnReports.Enabled = True
        Main.btnBackup.Enabled = True
        Main.btnRestore.Enabled = True
        Main.btnFindIMDBID.Enabled = True
        Main.btnUpdate.Enabled = True
        Main.btnImport.Enabled = True
        Main.btnExport.Enabled = True
    End Sub
    ''' <summary>
    ''' Same save as btnAddMovie, but the form closes instead of clearing for another entry.
    ''' </summary>
    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCloseMovie.Click
        AddMoveToDatabase()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub AddMovie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load skin
        Me.BackColor = Main.SkinBackColor
        Me.PanelSearch.StateCommon.Color1 = Main.SkinInactive1Color
        Me.GroupIMDB.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.GroupEditCover.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.GroupAdd.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.PictureBox1.BackColor = Main.SkinActiveColor


        'Load media into lists
        Dim MediaString As String
        ' Media choices come from a semicolon-separated setting. DeafaltMedia is taken by index,
        ' so the default "2" picks the third entry, "Harddisk" in the default list.
        MediaString = Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
        Media.AddRange(MediaString.Split(";"))
        DeafaltMedia = Media(Main.ReadFromSettingsDatabase("DeafaltMedia", "2"))
        For Each Item In Media
            Me.cbMedia.Items.Add(Item)
            Me.cbAddMedia.Items.Add(Item)
        Next

        Me.PictureBox1.Image = My.Resources.cover2
        ' Starts with the placeholder image and NoCover True, so adding without choosing a cover
        ' stores none.
        NoCover = True

        Me.dtAdded.Value = Today
        Me.dtLastPlayed.Value = Today
        ' Added starts checked with today's date; LastPlayed starts unchecked, so it is saved as
        ' null unless the user ticks it.
        Me.dtLastPlayed.Checked = False

        Me.tbAddMovie.Select()
    End Sub

    ''' <summary>
    ''' The search uses the text of tbAddMovie. DoEvents lets the cleared list and heading repaint
    ''' before the blocking IMDB call.
    ''' </summary>
    Public Sub SearchForMovies(ByVal Keyword As String)
        Dim I As Double

        Me.btnGetInfo.Enabled = False
        lbResults.Items.Clear()
        Me.GroupIMDB.ValuesSecondary.Heading = "Searching IMDB..."
        Application.DoEvents()

        Results = IMDB.SearchForMovies(tbAddMovie.Text)

        If Results.Length > 0 Then
            ' A direct hit clears every field and loads that movie at once, leaving the result
            ' list empty.
            If Results(0, 0) = "ResultPage" Then
                Me.GroupIMDB.ValuesSecondary.Heading = "Movie found"
                Me.tbActors.Text = ""
                Me.tbDirector.Text = ""
                Me.dgFiles.Rows.Clear()
                Me.tbGenre.Text = ""
                Me.tbIMDB.Text = ""
                Me.tbLocation.Text = ""
                Me.tbName.Text = ""
                Me.tbNotes.Text = ""
                Me.tbPlot.Text = ""
                Me.tbRating.Text = ""
                Me.tbYear.Text = ""
                Me.tbDuration.Text = ""
                Application.DoEvents()
                GetMovieInformation(Results(0, 1), 1)
            Else
                ' Length counts every cell of the two-column array, so it is halved to get rows; 6
                ' cells give rows 0 to 2.
                For I = 0 To (Results.Length / 2) - 1
                    Me.lbResults.Items.Add(Results(I, 1))
                Next
            End If
        End If

        ' Selecting the first result and focusing the list lets Enter or Get Info act on it at
        ' once.
        If lbResults.Items.Count > 0 Then
            lbResults.Select()
            Me.lbResults.SelectedIndex = 0
            Me.btnGetInfo.Enabled = True
            Me.GroupIMDB.ValuesSecondary.Heading = "Select Movie from list"
        Else
            Me.btnGetInfo.Enabled = False
            Me.GroupIMDB.ValuesSecondary.Heading = "No results"
        End If
    End Sub

    Private Sub tbAddMovie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAddMovie.KeyPress
        ' Enter in the search box behaves like the Search button, including the blank check.
        If e.KeyChar = Chr(Keys.Enter) Then
            If tbAddMovie.Text = "" Then
                MessageBox.Show("Please enter a name, and click OK to continue", "Add movie field cannot be blank", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                SearchForMovies(tbAddMovie.Text)
            End If
        End If
    End Sub

    Private Sub lbResults_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lbResults.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter in the result list runs the Get Info handler for the selected row.
            btnGetInfo.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Clears the fields, then fills them from the list returned by IMDB.GetMovieInformation, read
    ''' by position. Items 0 to 7 and 9 go to text boxes. Item 8 is handed to GetMovieCover, which
    ''' returns "NoCover" or a path relative to DataPath.
    ''' </summary>
    Public Sub GetMovieInformation(ByVal IMDBid As String, ByVal Type As Integer)
        Dim Info As New List(Of String)

        Me.tbActors.Text = ""
        Me.tbDirector.Text = ""
        Me.dgFiles.Rows.Clear()
        Me.tbGenre.Text = ""
        Me.tbIMDB.Text = ""
        Me.tbLocation.Text = ""
        Me.tbName.Text = ""
        Me.tbNotes.Text = ""
        Me.tbPlot.Text = ""
        Me.tbRating.Text = ""
        Me.tbYear.Text = ""
        Me.tbDuration.Text = ""
        Me.GroupAdd.ValuesSecondary.Heading = "Downloading information..."
        Application.DoEvents()

        Info = IMDB.GetMovieInformation(Type, IMDBid)

        ' The media combo is reset to the first configured entry for every loaded movie.
        cbMedia.Text = cbMedia.Items(0)
        tbName.Text = Info(0)
        tbYear.Text = Info(1)
        tbGenre.Text = Info(2)
        tbPlot.Text = Info(3)
        tbRating.Text = Info(4)
        tbActors.Text = Info(5)
        tbDirector.Text = Info(6)
        tbIMDB.Text = Info(7)
        tbDuration.Text = Info(9)

        Me.GroupEditCover.ValuesSecondary.Heading = "Downloading cover..."
        Application.DoEvents()
        Dim Result As String
        Result = IMDB.GetMovieCover(Info(8))

        If Result = "NoCover" Then
            Me.PictureBox1.Image = My.Resources.cover2
            Me.NoCover = True
            Me.GroupEditCover.ValuesSecondary.Heading = "This movie has no cover available"
        Else
            CoverPath = Result
            Me.NoCover = False
            ' The image is read through a stream that is closed right away, rather than by opening
            ' the file by name. An image read from a stream needs that stream while it lives, so a
            ' copy is shown.
            Using fsImage As New FileStream(DataPath & CoverPath, FileMode.Open, FileAccess.Read), Picture As Image = Image.FromStream(fsImage)
                Me.PictureBox1.Image = New Bitmap(Picture)
            End Using
            Me.GroupEditCover.ValuesSecondary.Heading = "Change or remove this photo"
        End If


        Me.GroupAdd.ValuesSecondary.Heading = "Fill out information you want, and click 'Add' if you wish to add the Movie"
        btnAddMovie.Select()
    End Sub

    ''' <summary>
    ''' Downloads the page synchronously, blocking the form until the whole text arrives.
    ''' </summary>
    Public Sub LoadBrowserAndWait(ByVal URL As String)
        Dim client As New WebClient
        HTMLsource = client.DownloadString(URL)
    End Sub

    ''' <summary>
    ''' Removing the cover only switches to the placeholder and sets NoCover; CoverPath keeps its
    ''' value but is ignored while NoCover is True.
    ''' </summary>
    Private Sub ButtonSpecHeaderGroup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGroup2.Click
        Me.PictureBox1.Image = My.Resources.cover2
        Me.NoCover = True
    End Sub

    ''' <summary>
    ''' Opens ImdbManualCover for the current IMDB ID. If it was last given a different ID, it is
    ''' closed first and the progress panel is shown, so the form starts fresh with the new ID; the
    ''' same ID just shows it again.
    ''' </summary>
    Private Sub btnChangeCover_ClickItem1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFromIMDB.Execute
        If tbIMDB.Text = "" Then
            MessageBox.Show("IMDB ID is blank", "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbIMDB.Select()
        Else
            If ImdbManualCover.InIMDBID = tbIMDB.Text Then
            Else
                PanelProgress.Show()
                ImdbManualCover.Close()
            End If

            Application.DoEvents()
            ImdbManualCover.InModule = "Add"
            ImdbManualCover.InIMDBID = tbIMDB.Text
            ImdbManualCover.Show()
        End If
    End Sub
    ''' <summary>
    ''' Reset clears the previous file name, so a cancelled dialog leaves FileName empty, FileExists
    ''' fails, and nothing changes.
    ''' </summary>
    Private Sub btnChangeCover_ClickItem2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Execute
        OpenFileDialog2.Reset()
        OpenFileDialog2.ShowDialog()
        If My.Computer.FileSystem.FileExists(OpenFileDialog2.FileName) Then
            Me.PictureBox1.Image = My.Resources.cover2
            Application.DoEvents()

            ' The chosen image is copied to a fixed temp name, which becomes CoverPath;
            ' AddMoveToDatabase later renames it to the movie ID.
            CoverPath = "\Cover\temp.jpg"
            If My.Computer.FileSystem.FileExists(DataPath & CoverPath) Then
                My.Computer.FileSystem.DeleteFile(DataPath & CoverPath)
            End If
            My.Computer.FileSystem.CopyFile(OpenFileDialog2.FileName, DataPath & CoverPath, True)
            Application.DoEvents()

            Using fsImage As New FileStream(DataPath & CoverPath, FileMode.Open, FileAccess.Read), Picture As Image = Image.FromStream(fsImage)
                Me.PictureBox1.Image = New Bitmap(Picture)
            End Using

            NoCover = False
        End If
    End Sub

    ''' <summary>
    ''' Saves, then clears all fields and the cover state so the form can take the next movie
    ''' without reopening.
    ''' </summary>
    Private Sub btnAddMovie_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        AddMoveToDatabase()

        tbName.Text = ""
        tbYear.Text = ""
        tbGenre.Text = ""
        tbPlot.Text = ""
        tbRating.Text = ""
        tbActors.Text = ""
        tbDirector.Text = ""
        tbIMDB.Text = ""
        dgFiles.Rows.Clear()
        tbDuration.Text = ""
        Me.PictureBox1.Image = My.Resources.cover2
        Me.NoCover = True
        CoverPath = ""
        Me.cbMedia.Text = ""
        Me.tbNotes.Text = ""
        Me.tbLocation.Text = ""

        Me.tbAddMovie.Text = ""
        Me.tbAddMovie.Select()

    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecAny1.Click
        Process.Start("http://help.example/mymovielibrary/help.php?section=Add_a_movie")
    End Sub

    ''' <summary>
    ''' Column 6 is the "..." button cell; RowIndex &gt;= 0 skips header clicks. The dialog starts
    ''' with the current path, so cancelling leaves FileName at that value and the path is
    ''' unchanged.
    ''' </summary>
    Private Sub dgFiles_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFiles.CellClick
        Dim RowIndex As Integer
        Dim ColumIndex As Integer

        ColumIndex = e.ColumnIndex
        RowIndex = e.RowIndex

        If ColumIndex = 6 AndAlso RowIndex >= 0 Then
            OpenFileDialog2.FileName = dgFiles.Rows(RowIndex).Cells(5).Value.ToString
            OpenFileDialog2.ShowDialog()
            dgFiles.Rows(RowIndex).Cells(5).Value = OpenFileDialog2.FileName
        End If
    End Sub

    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        Me.PanelAddFile.Show()
    End Sub

    ''' <summary>
    ''' The display name is derived from the chosen file's name through
    ''' FileMangement.ConvertFilename, and the media combo is preset to DeafaltMedia.
    ''' </summary>
    Private Sub btnAddBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBrowse.Click
        OpenFileDialog2.ShowDialog()
        Me.tbAddFilePath.Text = OpenFileDialog2.FileName

        If My.Computer.FileSystem.FileExists(tbAddFilePath.Text) Then
            tbAddName.Text = FileMangement.ConvertFilename(My.Computer.FileSystem.GetName(tbAddFilePath.Text))
        End If

        Me.cbAddMedia.Text = DeafaltMedia
    End Sub

    ''' <summary>
    ''' Builds a grid row with cells in the column order AddMoveToDatabase reads. Id "new" and movie
    ''' ID -1 stand for a file with no saved movie yet.
    ''' </summary>
    Private Sub lbAddOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAddOK.Click
        Dim row As New DataGridViewRow()
        Dim id, movieID, nameCell, part, filepath, status As DataGridViewTextBoxCell
        Dim mediaCell As DataGridViewComboBoxCell
        Dim browse As DataGridViewButtonCell

        id = New DataGridViewTextBoxCell
        movieID = New DataGridViewTextBoxCell
        nameCell = New DataGridViewTextBoxCell
        part = New DataGridViewTextBoxCell
        mediaCell = New DataGridViewComboBoxCell
        filepath = New DataGridViewTextBoxCell
        browse = New DataGridViewButtonCell
        status = New DataGridViewTextBoxCell

        For Each Item As String In Media
            mediaCell.Items.Add(Item)
        Next
        ' The media cell takes the item that the combo text starts with; when several match, the
        ' last match in Media order wins.
        For Each Value In mediaCell.Items
            If cbAddMedia.Text.StartsWith(Value) Then
                mediaCell.Value = Value
            End If
        Next

        id.Value = "new"
        movieID.Value = -1
        nameCell.Value = tbAddName.Text
        part.Value = tbAddPart.Text
        filepath.Value = tbAddFilePath.Text
        browse.Value = "..."
        status.Value = "new"

        ' Add the row to the set of rows.
        row = New DataGridViewRow()
        row.Cells.Add(id)
        row.Cells.Add(movieID)
        row.Cells.Add(nameCell)
        row.Cells.Add(part)
        row.Cells.Add(mediaCell)
        row.Cells.Add(filepath)
        row.Cells.Add(browse)
        row.Cells.Add(status)
        Me.dgFiles.Rows.Add(row)

        tbAddName.Text = ""
        tbAddFilePath.Text = ""
        tbAddPart.Text = ""
        cbAddMedia.Text = ""

        PanelAddFile.Hide()
    End Sub

    ''' <summary>
    ''' Removal only marks the row "del" in column 7 and hides it, so AddMoveToDatabase skips it.
    ''' The row is taken from the first selected cell.
    ''' </summary>
    Private Sub btnRemoveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFile.Click
        Dim Answer As DialogResult
        If dgFiles.SelectedCells.Count = 0 Then
            Exit Sub
        End If
        Answer = MessageBox.Show("Are you sure you want to remove the file '" & dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Cells(2).Value.ToString & "' from this movie?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Answer = Windows.Forms.DialogResult.Yes Then
            dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Cells(7).Value = "del"
            dgFiles.Rows(dgFiles.SelectedCells(0).RowIndex).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the add-file inputs so the next opening of the panel starts empty.
    ''' </summary>
    Private Sub lbAddCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbAddCancel.Click
        tbAddName.Text = ""
        tbAddFilePath.Text = ""
        tbAddPart.Text = ""
        cbAddMedia.Text = ""
        PanelAddFile.Hide()
    End Sub

    ''' <summary>
    ''' The two header buttons act as tabs: one is checked and its panel shown while the other is
    ''' unchecked and its panel hidden.
    ''' </summary>
    Private Sub ButtonSpecHeaderGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGeneral.Click
        Me.ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ButtonSpecHeaderFiles.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.PanelGeneral.Show()
        Me.PanelFiles.Hide()
    End Sub

    Private Sub ButtonSpecHeaderFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderFiles.Click
        Me.ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderFiles.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.PanelGeneral.Hide()
        Me.PanelFiles.Show()
    End Sub
End Class
