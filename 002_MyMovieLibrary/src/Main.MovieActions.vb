Imports System.Xml, ComponentFactory.Krypton.Toolkit, System.Deployment.Application
Imports System.IO
Imports System.Data.OleDb
Imports MRG.Controls.UI

Partial Public Class Main
    Inherits KryptonForm

    ''' <summary>
    ''' Fills the detail panel from the Movies row whose column 0 equals RowID. RowID is that key
    ''' value, not a position in the table. Every control is reset on each call, including the cases
    ''' where a column is NULL, so nothing from the previously shown film remains, apart from the
    ''' exceptions noted below.
    ''' </summary>
    Public Sub ShowDetailedValues(ByVal RowID As Integer)

        ' The loop does not stop at the first match, so the last row whose column 0 equals RowID
        ' is the one shown. If no row matches, DatasetRowID keeps whatever value it held before
        ' this call, and the previous row is shown again.
        For i As Integer = 0 To Me.LibraryDataSet.Movies.Rows.Count - 1 'Loop through the whole Movies table

            If Me.LibraryDataSet.Movies.Rows.Item(i).Item(0) = RowID Then
                DatasetRowID = i 'If this row corresponds to the selected row, set the DatasetRowID to i
            End If

        Next

        ' Columns are read by position: 1 title, 2 year, 3 genre, 4 plot, 5 rating, 6 actor, 7
        ' director, 8 the id kept in SelectedIMDBid, 9 play URL, 10 cover file name, 11 media, 12
        ' notes, 13 location. Reordering the columns of the Movies table changes what every
        ' control below displays.
        If Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(2).Equals(DBNull.Value) Then 'If value in column year is <NULL>, don't append year
            ' A Label treats a single & as a mnemonic prefix and hides it, so it is doubled to be
            ' displayed literally. For example, "Tom & Jerry" becomes "Tom && Jerry" in Text and
            ' is shown as "Tom & Jerry". The genre, actor, director, media and location labels
            ' below do the same.
            lbName.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(1).ToString.Replace("&", "&&")
        Else
            lbName.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(1).ToString.Replace("&", "&&") & " (" & Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(2) & ")" 'Otherwise, append year
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5).Equals(DBNull.Value) Then

            ' A non-NULL value that IsNumeric rejects, such as free text, is treated like a NULL
            ' rating further down.
            If IsNumeric((Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5))) Then

                Dim DecSep As Char = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator 'Get the system's decimal separator
                Dim RatingText As String

                ' Convert.ToDecimal parses with the current culture. Where the decimal separator
                ' is a dot, a comma counts as a group separator, so a stored "7,5" would become
                ' 75. Swapping the comma for a dot makes it 7.5. With any other separator a dot,
                ' as in a stored "7.5", is swapped for that separator the same way.
                If DecSep = "." Then
                    RatingText = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5).ToString.Replace(",", ".")
                Else
                    RatingText = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5).ToString.Replace(".", DecSep)
                End If

                Dim Rating As Decimal = Convert.ToDecimal(RatingText) 'Convert the value of column rating to Decimal

                ' The label shows the stored text, not the normalised RatingText, so a rating stored as
                ' "7,5" still reads "7,5/10".
                lbRating.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5) & "/10" 'Display the rating value in the label in the detailed info panel

                'Display the rating image

                If Rating < 0.5 Then
                    pbR1.Image = My.Resources.rating0
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 0.5 And Rating < 1 Then
                    pbR1.Image = My.Resources.rating0_1
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 1 And Rating < 1.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating0
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 1.5 And Rating < 2 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating0_1
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 2 And Rating < 2.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating0
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 2.5 And Rating < 3 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating0_1
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 3 And Rating < 3.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating0
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 3.5 And Rating < 4 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating0_1
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 4 And Rating < 4.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating0
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 4.5 And Rating < 5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating0_1
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 5 And Rating < 5.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating0
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 5.5 And Rating < 6 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating0_1
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 6 And Rating < 6.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating0
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 6.5 And Rating < 7 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating0_1
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 7 And Rating < 7.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating0
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 7.5 And Rating < 8 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating0_1
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 8 And Rating < 8.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating0
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 8.5 And Rating < 9 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating0_1
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 9 And Rating < 9.5 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating0
                End If

                If Rating >= 9.5 And Rating < 10 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating0_1

                End If

                ' Any value of 10 or more fills all ten stars. A rating of 12 therefore looks the
                ' same as 10, while the label still shows "12/10".
                If Rating >= 10 Then
                    pbR1.Image = My.Resources.rating1
                    pbR2.Image = My.Resources.rating1
                    pbR3.Image = My.Resources.rating1
                    pbR4.Image = My.Resources.rating1
                    pbR5.Image = My.Resources.rating1
                    pbR6.Image = My.Resources.rating1
                    pbR7.Image = My.Resources.rating1
                    pbR8.Image = My.Resources.rating1
                    pbR9.Image = My.Resources.rating1
                    pbR10.Image = My.Resources.rating1
                End If

            Else
                ' Every star is reset here. Without this, the images from the last film shown
                ' would remain next to "no rating".
                lbRating.Text = "no rating" 'If the rating is not a valid number (maybe you wrote some text there), display "no rating"
                pbR1.Image = My.Resources.rating0
                pbR2.Image = My.Resources.rating0
                pbR3.Image = My.Resources.rating0
                pbR4.Image = My.Resources.rating0
                pbR5.Image = My.Resources.rating0
                pbR6.Image = My.Resources.rating0
                pbR7.Image = My.Resources.rating0
                pbR8.Image = My.Resources.rating0
                pbR9.Image = My.Resources.rating0
                pbR10.Image = My.Resources.rating0
            End If

        Else
            lbRating.Text = "no rating" 'the value in the Rating column is NULL
            pbR1.Image = My.Resources.rating0
            pbR2.Image = My.Resources.rating0
            pbR3.Image = My.Resources.rating0
            pbR4.Image = My.Resources.rating0
            pbR5.Image = My.Resources.rating0
            pbR6.Image = My.Resources.rating0
            pbR7.Image = My.Resources.rating0
            pbR8.Image = My.Resources.rating0
            pbR9.Image = My.Resources.rating0
            pbR10.Image = My.Resources.rating0
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(10).Equals(DBNull.Value) Then 'If the value in the CoverID column is <NULL>, don't load the respective cover

            ' CoverID is a file name that is appended directly to Database.DataPath. The resulting
            ' path is only valid if one of the two supplies the directory separator.
            Dim CoverID As String = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(10)

            If My.Computer.FileSystem.FileExists(Database.DataPath & CoverID) Then

                ' Loading through a stream that is closed right afterwards means the cover file is
                ' not left open for as long as the image is shown, as it would be with
                ' Image.FromFile. An image read from a stream needs that stream while it lives, so
                ' a copy is shown.
                Using fs As New FileStream(Database.DataPath & CoverID, FileMode.Open, FileAccess.Read), Picture As Image = Image.FromStream(fs) 'Create a filestream for the cover
                    PictureBox1.Image = New Bitmap(Picture)
                End Using

            Else
                ' A CoverID whose file no longer exists falls back to the built-in cover, the same
                ' as a NULL CoverID.
                PictureBox1.Image = My.Resources.cover

            End If

        Else
            PictureBox1.Image = My.Resources.cover '...and load the default cover instead

        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(3).Equals(DBNull.Value) Then 'If value in column genre is <NULL>, don't add to the genre label
            lbGenre.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(3).ToString.Replace("&", "&&")
        Else
            lbGenre.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(6).Equals(DBNull.Value) Then 'If value in column actor is <NULL>, don't add to the actor label
            lbActor.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(6).ToString.Replace("&", "&&")
        Else
            lbActor.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(7).Equals(DBNull.Value) Then 'If value in column director is <NULL>, don't add to the director label
            lbDirector.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(7).ToString.Replace("&", "&&")
        Else
            lbDirector.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(11).Equals(DBNull.Value) Then 'If value in column media is <NULL>, don't add to the media label
            lbMedia.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(11).ToString.Replace("&", "&&")
        Else
            lbMedia.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(13).Equals(DBNull.Value) Then 'If value in column location is <NULL>, don't add to the location label
            lbLocation.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(13).ToString.Replace("&", "&&")
        Else
            lbLocation.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(4).Equals(DBNull.Value) Then 'If value in column plot is <NULL>, don't add to the plot textbox
            ' Text boxes do not treat & as a mnemonic prefix, so the plot and notes are shown
            ' without doubling it.
            tbPlot.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(4)
        Else
            tbPlot.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(12).Equals(DBNull.Value) Then 'If value in column notes is <NULL>, don't add to the notes textbox
            tbNotes.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(12)
        Else
            tbNotes.Text = "" 'an empty string otherwise
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(9).Equals(DBNull.Value) Then
            ' Both an empty string and the literal "none" mean there is no playable file, so the
            ' button is disabled for either.
            If Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(9) = ("") Or Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(9) = ("none") Then
                btnPlayMovie.Enabled = False
            Else
                btnPlayMovie.Enabled = True
            End If
        Else
            btnPlayMovie.Enabled = False 'Disable the "Play Movie" button if there is no URL in the column URL
        End If

        If Not Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(8).Equals(DBNull.Value) Then
            If Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(8) = ("") Then
                btnIMDB.Enabled = False
                ' SelectedIMDBid is cleared here and in the NULL branch, so the online page of a
                ' previously shown film cannot be opened for this one.
                SelectedIMDBid = ""
            Else
                btnIMDB.Enabled = True
                SelectedIMDBid = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(8)
            End If
        Else
            btnIMDB.Enabled = False
            SelectedIMDBid = ""
        End If

    End Sub

    ''' <summary>
    ''' Connects to the library, reads the settings the window needs, lays out the buttons and
    ''' chooses the first movie.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ConnectToDB()

        DecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        ' "server;user;password", or "0" for no proxy, as the updater reads it.
        Dim ProxySettings As String = ReadFromSettingsDatabase("ProxySettings", "0")
        If ProxySettings = "0" Then
            ProxyURL = ""
            ProxyUser = ""
            ProxyPW = ""
        Else
            Dim Proxy() As String = ProxySettings.Split(";")
            ProxyURL = Proxy(0)
            ProxyUser = Proxy(1)
            ProxyPW = Proxy(2)
        End If

        ChangeSkin(ReadFromSettingsDatabase("Skin", "0"))

        ' The list's layout as Main_FormClosing saves it; Startup's resetlayout deletes it.
        Dim Layout() As String = ReadFromSettingsDatabase("Layout", "").ToString.Split(";")
        If Layout.Length = dgMovieList.Columns.Count Then
            ' Display positions are given from the first to the last, so each stays where it is put.
            For Position = 0 To Layout.Length - 1
                For i = 0 To Layout.Length - 1
                    Dim Values() As String = Layout(i).Split(",")
                    If Values(0) = Position Then
                        dgMovieList.Columns(i).DisplayIndex = Values(0)
                        dgMovieList.Columns(i).Width = Values(1)
                        dgMovieList.Columns(i).Visible = Values(2)
                    End If
                Next
            Next
        End If

        ' The index of each button in these lists is the one RearangeButtons uses, and each starts
        ' in the slot of the same number.
        Dim Buttons() As KryptonButton = {btnAddMovie, btnAddFolder, btnSearch, btnPlayMovie, btnIMDB, btnEditMovie, btnDelete, btnAddToList, btnReports, btnRent, btnBackup, btnRestore, btnFindIMDBID, btnUpdate, btnImport, btnExport}
        For i = 0 To Buttons.Length - 1
            ButtonName.Add(Buttons(i).Name)
            ButtonText.Add(Buttons(i).Values.Text)
            ButtonIcon.Add(Buttons(i).StateCommon.Back.Image)
            ButtonArangement.Add(i)
        Next
        RearangeButtons()

        If LibraryDataSet.Movies.Rows.Count = 0 Then
            DisableMovieButtons()
        Else
            ChooseMovie(dgMovieList.Rows(0).Cells(1).Value)
        End If
    End Sub

    Private Sub PanelButtons_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelButtons.Resize
        RearangeButtons()
    End Sub

    ''' <summary>
    ''' Disables the buttons that work on movies. AddMovie.AddMoveToDatabase and Database.AddMovie
    ''' enable them again, and ShowDetailedValues the play and IMDB buttons.
    ''' </summary>
    Public Sub DisableMovieButtons()
        btnPlayMovie.Enabled = False
        btnIMDB.Enabled = False
        btnEditMovie.Enabled = False
        btnDelete.Enabled = False
        btnAddToList.Enabled = False
        btnRent.Enabled = False
        btnReports.Enabled = False
        btnBackup.Enabled = False
        btnRestore.Enabled = False
        btnFindIMDBID.Enabled = False
        btnUpdate.Enabled = False
        btnImport.Enabled = False
        btnExport.Enabled = False
    End Sub

    ''' <summary>
    ''' Selects the visible grid row of the movie with this ID, or the first visible row when that
    ''' movie is not listed, and shows its details. SelectedRow and RowID follow the selection.
    ''' </summary>
    Public Sub ChooseMovie(ByVal MovieID As Integer)
        Dim Row As Integer = -1
        For i = 0 To dgMovieList.Rows.Count - 1
            If dgMovieList.Rows(i).Visible Then
                If Row = -1 Or dgMovieList.Rows(i).Cells(1).Value = MovieID Then Row = i
            End If
        Next
        If Row = -1 Then Exit Sub

        ' The current cell, where the keys move from, goes in the first column shown.
        Dim FirstColumn As Integer = -1
        For Each Column As DataGridViewColumn In dgMovieList.Columns
            If Column.Visible AndAlso (FirstColumn = -1 OrElse Column.DisplayIndex < dgMovieList.Columns(FirstColumn).DisplayIndex) Then FirstColumn = Column.Index
        Next
        SelectedRow = Row
        dgMovieList.CurrentCell = dgMovieList.Rows(Row).Cells(FirstColumn)
        dgMovieList.Rows(Row).Selected = True
        RowID = dgMovieList.Rows(Row).Cells(1).Value
        ShowDetailedValues(RowID)
    End Sub

    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        Dim MovieCount As Integer = LibraryDataSet.Movies.Rows.Count
        AddMovie.ShowDialog()
        AddMovie.Dispose()
        ' A new movie is the last row once the table is filled again.
        If LibraryDataSet.Movies.Rows.Count > MovieCount Then RowID = LibraryDataSet.Movies.Rows(LibraryDataSet.Movies.Rows.Count - 1).Item(0)
        RefreshList()
    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        AddFolder.ShowDialog()
        AddFolder.Dispose()
        RefreshList()
    End Sub

    Private Sub btnPlayMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayMovie.Click
        PlayFileSelect.ShowDialog()
        PlayFileSelect.Dispose()
        RefreshList()
    End Sub

    Private Sub btnIMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMDB.Click
        Process.Start("http://www.imdb.com/title/" & SelectedIMDBid & "/")
    End Sub

    Private Sub btnEditMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditMovie.Click
        EditMovie.ShowDialog()
        EditMovie.Dispose()
        RefreshList()
    End Sub

    Private Sub btnRent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRent.Click
        Rent.ShowDialog()
        Rent.Dispose()
        RefreshList()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        Reports.ShowDialog()
        Reports.Dispose()
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Backup.ShowDialog()
        Backup.Dispose()
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Restore.ShowDialog()
        Restore.Dispose()
        RefreshList()
    End Sub

    Private Sub btnFindIMDBID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindIMDBID.Click
        FindIMDBid.ShowDialog()
        FindIMDBid.Dispose()
        RefreshList()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        UpdateMovies.ShowDialog()
        UpdateMovies.Dispose()
        RefreshList()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Import.ShowDialog()
        Import.Dispose()
        RefreshList()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Export.ShowDialog()
        Export.Dispose()
    End Sub

    ''' <summary>
    ''' The IDs of the ticked movies whose checks survive a sort of the list (dgMovieList_Sorted).
    ''' </summary>
    Private TickedMovies As New List(Of Integer)

    Private Sub dgMovieList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellValueChanged
        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
            Dim ID As Integer = dgMovieList.Rows(e.RowIndex).Cells(1).Value
            TickedMovies.Remove(ID)
            If dgMovieList.Rows(e.RowIndex).Cells(0).Value = True Then TickedMovies.Add(ID)
        End If
    End Sub

    ''' <summary>
    ''' Ticks or unticks a movie's row, with the tint dgMovieList_CellClick gives it.
    ''' </summary>
    Private Sub TickRow(ByVal Row As DataGridViewRow, ByVal Ticked As Boolean)
        Row.Cells(0).Value = Ticked
        For i = 0 To dgMovieList.Columns.Count - 1
            Row.Cells(i).Style.BackColor = If(Ticked, Color.FromArgb(197, 242, 159), Color.White)
        Next
    End Sub

    ''' <summary>
    ''' The IDs of the ticked movies, or the chosen movie's when none is ticked.
    ''' </summary>
    Public Function CheckedMovies() As List(Of Integer)
        Dim IDs As New List(Of Integer)
        For Each Row As DataGridViewRow In dgMovieList.Rows
            If Row.Cells(0).Value = True Then IDs.Add(Row.Cells(1).Value)
        Next
        If IDs.Count = 0 And LibraryDataSet.Movies.Rows.Count > 0 Then IDs.Add(RowID)
        Return IDs
    End Function

    ''' <summary>
    ''' Shows or hides the search panel. Its choices of years, genres and media are those of the
    ''' library's movies; hiding it clears the search.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        SearchPanelOn = Not SearchPanelOn
        Dim Shift As Integer = GroupSearch.Width + 4
        If SearchPanelOn Then
            FillSearchChoices(cbSearchYearFrom, 2)
            FillSearchChoices(cbSearchYearTo, 2)
            FillSearchChoices(cbSearchGenre1, 3)
            FillSearchChoices(cbSearchGenre2, 3)
            FillSearchChoices(cbSearchMedia, 11)
            GroupListOfMovies.SetBounds(GroupListOfMovies.Left + Shift, GroupListOfMovies.Top, GroupListOfMovies.Width - Shift, GroupListOfMovies.Height)
            GroupSearch.Show()
        Else
            GroupSearch.Hide()
            GroupListOfMovies.SetBounds(GroupListOfMovies.Left - Shift, GroupListOfMovies.Top, GroupListOfMovies.Width + Shift, GroupListOfMovies.Height)
            tbSearchName.Text = ""
            cbSearchYearFrom.Text = ""
            cbSearchYearTo.Text = ""
            cbSearchGenre1.Text = ""
            cbSearchGenre2.Text = ""
            tbSearchActor.Text = ""
            tbSearchDirector.Text = ""
            cbSearchMedia.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills a search box with the values of a Movies column, split at commas ("Action, Drama"),
    ''' sorted, after an empty choice.
    ''' </summary>
    Private Sub FillSearchChoices(ByVal Box As KryptonComboBox, ByVal Column As Integer)
        Dim Choices As New List(Of String)
        For Each Movie As DataRow In LibraryDataSet.Movies.Rows
            For Each Choice As String In Convert.ToString(Movie.Item(Column)).Split(",")
                If Choice.Trim <> "" And Not Choices.Contains(Choice.Trim) Then Choices.Add(Choice.Trim)
            Next
        Next
        Choices.Sort()
        Dim Text As String = Box.Text
        Box.Items.Clear()
        Box.Items.Add("")
        Box.Items.AddRange(Choices.ToArray)
        Box.Text = Text
    End Sub

    Private Sub SearchField_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearchName.TextChanged, cbSearchYearFrom.TextChanged, cbSearchYearTo.TextChanged, cbSearchGenre1.TextChanged, cbSearchGenre2.TextChanged, tbSearchActor.TextChanged, tbSearchDirector.TextChanged, cbSearchMedia.TextChanged, cbSearchYearFrom.SelectedIndexChanged, cbSearchYearTo.SelectedIndexChanged, cbSearchGenre1.SelectedIndexChanged, cbSearchGenre2.SelectedIndexChanged, cbSearchMedia.SelectedIndexChanged
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Hides the rows whose movies do not match the search fields or the displayed list, and keeps
    ''' the chosen movie chosen while it is shown.
    ''' </summary>
    Public Sub ApplyFilter()
        Dim ListEntry As String = ""
        If DisplayedList < 9999 Then ListEntry = "#" & LibraryDataSet.Lists.Rows(DisplayedList).Item(0) & "#"
        ' Gives back the rows of a search that matched nothing (below).
        If MoviesBindingSource.Filter <> "" Then
            MoviesBindingSource.RemoveFilter()
            RestoreTicks()
        End If

        ' The grid cannot hide the row of its binding position, so the movie to choose (the chosen
        ' one if it matches, else the first that does) takes the position first.
        Dim Target As Integer = -1
        For Each Row As DataGridViewRow In dgMovieList.Rows
            If MovieMatches(Row, ListEntry) And (Target = -1 OrElse Row.Cells(1).Value = RowID) Then Target = Row.Index
        Next
        If Target = -1 Then
            ' No movie matches: the binding source lists none.
            If dgMovieList.Rows.Count > 0 Then MoviesBindingSource.Filter = "ID < 0"
            Exit Sub
        End If
        dgMovieList.Rows(Target).Visible = True
        ChooseMovie(dgMovieList.Rows(Target).Cells(1).Value)
        For Each Row As DataGridViewRow In dgMovieList.Rows
            Row.Visible = MovieMatches(Row, ListEntry)
        Next
    End Sub

    ''' <summary>
    ''' Ticks again the ticked movies whose rows the grid has rebuilt.
    ''' </summary>
    Private Sub RestoreTicks()
        Dim Ticked As New List(Of Integer)(TickedMovies)
        For Each Row As DataGridViewRow In dgMovieList.Rows
            If Ticked.Contains(Row.Cells(1).Value) Then TickRow(Row, True)
        Next
    End Sub

    ''' <summary>
    ''' Brings the list up to date after the movies may have changed or been filled again: ticks,
    ''' search and chosen movie.
    ''' </summary>
    Public Sub RefreshList()
        RestoreTicks()
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' The search conditions as Reports.btnPrint_Click describes them, on the grid's cells: 2 name,
    ''' 3 year, 4 genre, 6 actors, 7 director, 8 media, 17 lists.
    ''' </summary>
    Private Function MovieMatches(ByVal Row As DataGridViewRow, ByVal ListEntry As String) As Boolean
        Dim Year As String = Convert.ToString(Row.Cells(3).Value)
        Dim Genres As New List(Of String)
        For Each Genre As String In Convert.ToString(Row.Cells(4).Value).Split(",")
            Genres.Add(Genre.Trim.ToLower)
        Next
        Dim Media As New List(Of String)
        For Each Medium As String In Convert.ToString(Row.Cells(8).Value).Split(",")
            Media.Add(Medium.Trim.ToLower)
        Next

        If InStr(Convert.ToString(Row.Cells(2).Value), tbSearchName.Text, CompareMethod.Text) = 0 And tbSearchName.Text <> "" Then Return False
        If cbSearchYearFrom.Text <> "" And Not (IsNumeric(Year) AndAlso Val(Year) >= Val(cbSearchYearFrom.Text)) Then Return False
        If cbSearchYearTo.Text <> "" And Not (IsNumeric(Year) AndAlso Val(Year) <= Val(cbSearchYearTo.Text)) Then Return False
        If cbSearchGenre1.Text <> "" Or cbSearchGenre2.Text <> "" Then
            If Not ((cbSearchGenre1.Text <> "" And Genres.Contains(cbSearchGenre1.Text.ToLower)) Or (cbSearchGenre2.Text <> "" And Genres.Contains(cbSearchGenre2.Text.ToLower))) Then Return False
        End If
        If InStr(Convert.ToString(Row.Cells(6).Value), tbSearchActor.Text, CompareMethod.Text) = 0 And tbSearchActor.Text <> "" Then Return False
        If InStr(Convert.ToString(Row.Cells(7).Value), tbSearchDirector.Text, CompareMethod.Text) = 0 And tbSearchDirector.Text <> "" Then Return False
        If cbSearchMedia.Text <> "" And Not Media.Contains(cbSearchMedia.Text.ToLower) Then Return False
        If ListEntry <> "" And Not Convert.ToString(Row.Cells(17).Value).Split(";").Contains(ListEntry) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Offers one item per list; the one clicked gets the ticked movies, or the chosen one.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        ContextListAdd.Items.Clear()
        For i = 0 To LibraryDataSet.Lists.Rows.Count - 1
            Dim Item As New ToolStripMenuItem(LibraryDataSet.Lists.Rows(i).Item(1).ToString)
            Item.Tag = LibraryDataSet.Lists.Rows(i).Item(0)
            AddHandler Item.Click, AddressOf ListAdd_Click
            ContextListAdd.Items.Add(Item)
        Next
        If ContextListAdd.Items.Count = 0 Then ContextListAdd.Items.Add("No lists yet: add them under Lists, Manage lists...").Enabled = False
        ContextListAdd.Show(Cursor.Position)
    End Sub

    ''' <summary>
    ''' Adds "#list ID#" to the Lists of the ticked movies, or the chosen one, joined by ";".
    ''' </summary>
    Private Sub ListAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Entry As String = "#" & CType(sender, ToolStripMenuItem).Tag & "#"
        For Each ID As Integer In CheckedMovies()
            For Each Movie As LibraryDataSet.MoviesRow In LibraryDataSet.Movies.Rows
                If Movie.Item(0) = ID Then
                    Dim MovieLists As New List(Of String)
                    If Convert.ToString(Movie.Item(18)) <> "" Then MovieLists.AddRange(Movie.Lists.Split(";"c))
                    If Not MovieLists.Contains(Entry) Then
                        MovieLists.Add(Entry)
                        Movie.Lists = String.Join(";", MovieLists)
                        MoviesTableAdapter.Update(Movie)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Puts one item per list between "Whole collection" and "Manage lists...", the shown one
    ''' checked.
    ''' </summary>
    Private Sub ContextListShow_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextListShow.Opening
        Do While ContextListShow.Items.Count > 2
            ContextListShow.Items.RemoveAt(1)
        Loop
        ToolStripMenuItem1.Checked = (DisplayedList = 9999)
        For i = 0 To LibraryDataSet.Lists.Rows.Count - 1
            Dim Item As New ToolStripMenuItem(LibraryDataSet.Lists.Rows(i).Item(1).ToString)
            Item.Tag = i
            Item.Checked = (DisplayedList = i)
            AddHandler Item.Click, AddressOf ListShow_Click
            ContextListShow.Items.Insert(1 + i, Item)
        Next
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ShowList(9999)
    End Sub

    Private Sub ListShow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowList(CType(sender, ToolStripMenuItem).Tag)
    End Sub

    ''' <summary>
    ''' Lists the movies of one list (a row index into Lists), or of the whole collection (9999).
    ''' </summary>
    Private Sub ShowList(ByVal ListRow As Integer)
        DisplayedList = ListRow
        If ListRow = 9999 Then
            GroupListOfMovies.ValuesPrimary.Heading = "Movies"
        Else
            GroupListOfMovies.ValuesPrimary.Heading = "Movies in the list '" & LibraryDataSet.Lists.Rows(ListRow).Item(1) & "'"
        End If
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Opens ManageLists, then shows the same list again, or the whole collection if it is gone.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim ShownList As Object = Nothing
        If DisplayedList < 9999 Then ShownList = LibraryDataSet.Lists.Rows(DisplayedList).Item(0)
        ManageLists.ShowDialog()
        ManageLists.Dispose()
        Dim ListRow As Integer = 9999
        For i = 0 To LibraryDataSet.Lists.Rows.Count - 1
            If LibraryDataSet.Lists.Rows(i).Item(0).Equals(ShownList) Then ListRow = i
        Next
        ShowList(ListRow)
    End Sub

    ''' <summary>
    ''' Fills Show column with a checked item per grid column after the check column.
    ''' </summary>
    Private Sub ContextSelect_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextSelect.Opening
        ContextShowHide.Items.Clear()
        For i = 1 To dgMovieList.Columns.Count - 1
            Dim Item As New ToolStripMenuItem(dgMovieList.Columns(i).HeaderText)
            Item.Tag = i
            Item.Checked = dgMovieList.Columns(i).Visible
            Item.CheckOnClick = True
            AddHandler Item.Click, AddressOf ShowColumn_Click
            ContextShowHide.Items.Add(Item)
        Next
    End Sub

    Private Sub ShowColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        dgMovieList.Columns(CType(sender, ToolStripMenuItem).Tag).Visible = CType(sender, ToolStripMenuItem).Checked
    End Sub

    Private Sub ToolStripSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSelectAll.Click
        For Each Row As DataGridViewRow In dgMovieList.Rows
            If Row.Visible Then TickRow(Row, True)
        Next
    End Sub

    Private Sub ToolStripSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSelectNone.Click
        For Each Row As DataGridViewRow In dgMovieList.Rows
            TickRow(Row, False)
        Next
    End Sub

    ''' <summary>
    ''' After a confirmation, deletes the ticked movies, or the chosen one, with their Files rows
    ''' and cover file.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim IDs As List(Of Integer) = CheckedMovies()
        If IDs.Count = 0 Then Exit Sub
        If MessageBox.Show("Do you want to delete the " & IDs.Count & " selected movie(s) from the library?", "Delete movies?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        ' The cover shown may be one of the files to delete.
        PictureBox1.Image = My.Resources.cover
        For Each ID As Integer In IDs
            For m = LibraryDataSet.Movies.Rows.Count - 1 To 0 Step -1
                Dim Movie As LibraryDataSet.MoviesRow = LibraryDataSet.Movies.Rows(m)
                If Movie.Item(0) = ID Then
                    For f = LibraryDataSet.Files.Rows.Count - 1 To 0 Step -1
                        Dim MovieFile As LibraryDataSet.FilesRow = LibraryDataSet.Files.Rows(f)
                        If MovieFile.Item(1).Equals(Movie.Item(19)) Then
                            MovieFile.Delete()
                            FilesTableAdapter.Update(MovieFile)
                        End If
                    Next
                    If Convert.ToString(Movie.Item(10)) <> "" AndAlso My.Computer.FileSystem.FileExists(Database.DataPath & Movie.Item(10)) Then
                        My.Computer.FileSystem.DeleteFile(Database.DataPath & Movie.Item(10))
                    End If
                    Movie.Delete()
                    MoviesTableAdapter.Update(Movie)
                End If
            Next
            TickedMovies.Remove(ID)
        Next

        If LibraryDataSet.Movies.Rows.Count = 0 Then
            DisableMovieButtons()
            lbName.Text = ""
            lbRating.Text = ""
            lbGenre.Text = ""
            lbActor.Text = ""
            lbDirector.Text = ""
            lbMedia.Text = ""
            lbLocation.Text = ""
            tbPlot.Text = ""
            tbNotes.Text = ""
            For Each Star As PictureBox In {pbR1, pbR2, pbR3, pbR4, pbR5, pbR6, pbR7, pbR8, pbR9, pbR10}
                Star.Image = Nothing
            Next
        Else
            ChooseMovie(RowID)
        End If
    End Sub

    ''' <summary>
    ''' Keys for the buttons' actions over the chosen movie, while no text field has the focus:
    ''' Enter the double-click action, Delete, F2 edit, Ctrl+P play, Ctrl+I IMDB, Ctrl+R rent.
    ''' </summary>
    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If GroupSearch.ContainsFocus Or tbPlot.ContainsFocus Or tbNotes.ContainsFocus Or LibraryDataSet.Movies.Rows.Count = 0 Then Exit Sub
        If e.KeyData = Keys.Enter Then
            e.Handled = True
            dgMovieList_CellDoubleClick(dgMovieList, New DataGridViewCellEventArgs(1, SelectedRow))
        End If
        If e.KeyData = Keys.Delete And btnDelete.Enabled Then btnDelete_Click(btnDelete, e)
        If e.KeyData = Keys.F2 And btnEditMovie.Enabled Then btnEditMovie_Click(btnEditMovie, e)
        If e.KeyData = (Keys.Control Or Keys.P) And btnPlayMovie.Enabled Then btnPlayMovie_Click(btnPlayMovie, e)
        If e.KeyData = (Keys.Control Or Keys.I) And btnIMDB.Enabled Then btnIMDB_Click(btnIMDB, e)
        If e.KeyData = (Keys.Control Or Keys.R) And btnRent.Enabled Then btnRent_Click(btnRent, e)
    End Sub

    ''' <summary>
    ''' A sort rebuilds the grid's rows: the ticks, their tint and the hidden rows are given back to
    ''' their movies, and the chosen movie is chosen again.
    ''' </summary>
    Private Sub dgMovieList_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMovieList.Sorted
        RefreshList()
    End Sub

    ''' <summary>
    ''' Saves the list's layout, then offers a backup unless the updater is taking over.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each column as "DisplayIndex,Width,Visible", in column order.
        Dim Layout As New List(Of String)
        For Each Column As DataGridViewColumn In dgMovieList.Columns
            Layout.Add(Column.DisplayIndex & "," & Column.Width & "," & Column.Visible)
        Next
        ReadFromSettingsDatabase("Layout", String.Join(";", Layout))
        WriteToSettingsDatabase("Layout", String.Join(";", Layout))

        If ExitFast.Requested = False Then
            If CheckMessageBox.ShowMessageBox("Backup", "Do you want to back up your movie library now?", "Remember my answer", My.Resources.backup2, "BackupOnExit") = Windows.Forms.DialogResult.Yes Then
                AutoBackupNow = True
                Backup.ShowDialog()
                Backup.Dispose()
                AutoBackupNow = False
            End If
        End If
    End Sub

End Class
