' Lets the user rent out, or take back, the movie selected in Main's grid, using Main's in-memory
' LibraryDataSet. On load it finds the movie's Movies row and fills a history grid with that
' movie's Rent rows. It fills a second grid with every Rent row of any movie whose status is
' "Rented Out", and shows the title, a ten-box rating and a cover. The position of the movie's
' last Rent row is kept in LatestRentRowID. The status label set from that row picks both the
' button caption and what the click does: insert a new Rent row, or update that latest row,
' through Main's RentTableAdapter before the form closes. Three header buttons work as tabs over
' the general, history and list panels.
Imports ComponentFactory.Krypton.Toolkit
Public Class Rent

    ''' <summary>
    ''' Key of the movie being handled, read from Main's selected grid row on load and written into
    ''' Movie_ID of any new Rent row.
    ''' </summary>
    Public MovieID As Integer
    ''' <summary>
    ''' Position, not key, of that movie inside Main.LibraryDataSet.Movies; the title, rating and
    ''' cover lookups all index by it.
    ''' </summary>
    Public DatasetRowID As Integer
    ''' <summary>
    ''' Position in the Rent table of the last row for this movie in table order. Both the status
    ''' shown and the row updated on return come from it, so it stays valid only while the Rent
    ''' table keeps the order it had at load.
    ''' </summary>
    Public LatestRentRowID As Integer

    ''' <summary>
    ''' Reads from Main's dataset and only fills controls; it writes nothing back, so closing
    ''' without the action button leaves the data as it was. Skin colors are applied first from
    ''' Main's shared values.
    ''' </summary>
    Private Sub Rent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        Me.GroupEditInfo.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.PictureBox1.BackColor = Main.SkinActiveColor
        Me.KryptonPanel1.StateCommon.Color1 = Main.SkinActiveColor

        ' Cell 1 of the selected row is taken as the movie key; the lookups below compare it with
        ' Movies column 0 and Rent column 1.
        MovieID = Main.dgMovieList.Rows(Main.SelectedRow).Cells(1).Value

        ' Linear scan by key. If several rows match, the last one wins. If none matches,
        ' DatasetRowID keeps its earlier value (0 on a new instance), so the first movie's details
        ' would be shown.
        For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
            If (Main.LibraryDataSet.Movies.Rows(i)(0) = MovieID) Then DatasetRowID = i
        Next

        ' Stays False when the movie has no Rent rows at all, which sends the status to "Not
        ' Rented Out" below.
        Dim hasHistory As System.Boolean = False

        ' One pass over Rent feeds two grids independently: the first block takes rows of this
        ' movie, the second takes rows of any movie that are out. A row of this movie that is out
        ' lands in both.
        For i = 0 To Main.LibraryDataSet.Rent.Rows.Count - 1
            If (Main.LibraryDataSet.Rent.Rows(i)(1) = MovieID) Then
                ' Cells are added by position, so their order (rented to, status, rented on,
                ' returned on, notes) has to match dgHistory's columns.
                Dim row As New DataGridViewRow
                Dim cellRentedTo As New DataGridViewTextBoxCell
                Dim cellStatus As New DataGridViewTextBoxCell
                Dim cellRentedOn As New DataGridViewTextBoxCell
                Dim cellReturnedOn As New DataGridViewTextBoxCell
                Dim cellNotes As New DataGridViewTextBoxCell

                cellRentedTo.Value = Main.LibraryDataSet.Rent.Rows(i)(3)
                cellStatus.Value = Main.LibraryDataSet.Rent.Rows(i)(2)
                ' A date's text form ends in "00:00:00" when it has no time part, and Replace
                ' drops it, leaving the date and a trailing space. A stored time such as 14:30:00
                ' is kept, and a null column becomes an empty string.
                cellRentedOn.Value = Main.LibraryDataSet.Rent.Rows(i)(4).ToString.Replace("00:00:00", "")
                cellReturnedOn.Value = Main.LibraryDataSet.Rent.Rows(i)(5).ToString.Replace("00:00:00", "")
                cellNotes.Value = Main.LibraryDataSet.Rent.Rows(i)(6)

                row.Cells.Add(cellRentedTo)
                row.Cells.Add(cellStatus)
                row.Cells.Add(cellRentedOn)
                row.Cells.Add(cellReturnedOn)
                row.Cells.Add(cellNotes)

                dgHistory.Rows.Add(row)

                ' Overwritten on each match, so after the loop it holds the last matching
                ' position. For example, matches at rows 2, 5 and 9 leave 9.
                LatestRentRowID = i
                hasHistory = True
            End If

            ' Exact literal comparison; "Rented Out" and "Not Rented Out" are the only status
            ' values this form writes, and the same literals drive lbStatus and btnRent_Click.
            If (Main.LibraryDataSet.Rent.Rows(i)(2) = "Rented Out") Then
                Dim row As New DataGridViewRow
                Dim cellMovie As New DataGridViewTextBoxCell
                Dim cellRentedTo As New DataGridViewTextBoxCell
                Dim cellRentedOn As New DataGridViewTextBoxCell
                Dim cellNotes As New DataGridViewTextBoxCell

                ' Looks up the title of the movie this Rent row belongs to. If no Movies row has
                ' that key, the movie cell stays blank.
                For ii = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                    If (Main.LibraryDataSet.Movies.Rows(ii)(0) = Main.LibraryDataSet.Rent.Rows(i)(1)) Then
                        cellMovie.Value = Main.LibraryDataSet.Movies.Rows(ii)(1)
                    End If
                Next

                cellRentedTo.Value = Main.LibraryDataSet.Rent.Rows(i)(3)
                cellRentedOn.Value = Main.LibraryDataSet.Rent.Rows(i)(4).ToString.Replace("00:00:00", "")
                cellNotes.Value = Main.LibraryDataSet.Rent.Rows(i)(6)

                ' Four cells by position, matching dgList's columns: movie, rented to, rented on,
                ' notes.
                row.Cells.Add(cellMovie)
                row.Cells.Add(cellRentedTo)
                row.Cells.Add(cellRentedOn)
                row.Cells.Add(cellNotes)
                dgList.Rows.Add(row)

            End If

        Next

        If hasHistory = True Then
            ' Read through the typed RentRow so Status, Rented_To and the other columns come back
            ' with their declared types.
            Dim rentData As LibraryDataSet.RentRow = Main.LibraryDataSet.Rent.Rows.Item(LatestRentRowID)
            lbStatus.Text = rentData.Status

            If lbStatus.Text = "Rented Out" Then
                ' Each nullable column is tested against DBNull before its typed property is read,
                ' because a typed dataset property throws when the column is null. Missing dates
                ' fall back to today.
                If Not Main.LibraryDataSet.Rent.Rows(LatestRentRowID).Item(3).Equals(DBNull.Value) Then tbRentedTo.Text = rentData.Rented_To
                If Not Main.LibraryDataSet.Rent.Rows(LatestRentRowID).Item(4).Equals(DBNull.Value) Then dtRentedOn.Value = rentData.Rented_On Else dtRentedOn.Value = Today
                If Not Main.LibraryDataSet.Rent.Rows(LatestRentRowID).Item(5).Equals(DBNull.Value) Then dtReturnedOn.Value = rentData.Returned_On Else dtReturnedOn.Value = Today
                If Not Main.LibraryDataSet.Rent.Rows(LatestRentRowID).Item(6).Equals(DBNull.Value) Then tbNotes.Text = rentData.Description
            Else
                ' When the latest row shows the movie returned, nothing is copied from it; the
                ' pickers start at today for a new rental.
                dtRentedOn.Value = Today
                dtReturnedOn.Value = Today
            End If
        Else
            ' No history at all counts as not rented out.
            lbStatus.Text = "Not Rented Out"
            dtRentedOn.Value = Today
            dtReturnedOn.Value = Today
        End If

        ' Only the exact text "Not Rented Out" gives the rent caption; any other status, including
        ' an unexpected stored value, offers to receive the movie.
        If (lbStatus.Text = "Not Rented Out") Then
            Me.btnRent.Text = "Rent Out Movie"
        Else
            Me.btnRent.Text = "Receive Movie"
        End If

        ' Column 1 is the title. Column 2, when not null, is appended in parentheses. "&" is
        ' doubled so the label shows a literal ampersand instead of treating it as a mnemonic
        ' marker, e.g. "A & B" shows as typed.
        If (Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(2).Equals(DBNull.Value)) Then
            lbName.Text = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(1).ToString.Replace("&", "&&")
            lbName2.Text = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(1).ToString.Replace("&", "&&")
        Else
            lbName.Text = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(1).ToString.Replace("&", "&&") + " (" & Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(2) & ")"
            lbName2.Text = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(1).ToString.Replace("&", "&&") + " (" & Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(2) & ")"
        End If

        ' Column 5 holds the rating as text or a number; null gives "no rating" and ten empty
        ' boxes.
        If (Not Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(5).Equals(DBNull.Value)) Then
            If IsNumeric(Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(5)) Then
                ' With "." as the culture's decimal separator, a stored "7,5" becomes "7.5" and
                ' converts to 7.5. Under other separators a stored "7.5" gets that separator.
                Dim sPoint As Char = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                Dim ratingString As String
                If sPoint = "." Then
                    ratingString = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(5).ToString.Replace(",", ".")
                Else
                    ratingString = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(5).ToString.Replace(".", sPoint)
                End If
                ' Convert.ToDecimal parses with the current culture, which is why the separator
                ' was normalised to that culture first.
                Dim rateing As Decimal
                rateing = Convert.ToDecimal(ratingString)
                ' The label shows the stored value unchanged, e.g. "7,5/10", while the boxes use
                ' the parsed number.
                lbRating.Text = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(5) & "/10"
                ' Twenty-one half-point bands. Each whole point fills one box with rating1, and a
                ' remaining half puts rating0_1 in the next box. Example: 6.7 falls in 6.5 to
                ' below 7, so pbR1 to pbR6 are full, pbR7 is half and pbR8 to pbR10 are empty. A
                ' value above 0 but below 0.5, or below 0, matches no band and leaves the boxes as
                ' they were.
                If (rateing = 0) Then
                    Me.pbR1.Image = My.Resources.rating0
                    Me.pbR2.Image = My.Resources.rating0
                    Me.pbR3.Image = My.Resources.rating0
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 0.5 And rateing < 1) Then
                    Me.pbR1.Image = My.Resources.rating0_1
                    Me.pbR2.Image = My.Resources.rating0
                    Me.pbR3.Image = My.Resources.rating0
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 1 And rateing < 1.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating0
                    Me.pbR3.Image = My.Resources.rating0
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 1.5 And rateing < 2) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating0_1
                    Me.pbR3.Image = My.Resources.rating0
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 2 And rateing < 2.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating0
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 2.5 And rateing < 3) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating0_1
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 3 And rateing < 3.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating0
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 3.5 And rateing < 4) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating0_1
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 4 And rateing < 4.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating0
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 4.5 And rateing < 5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating0_1
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 5 And rateing < 5.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating0
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 5.5 And rateing < 6) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating0_1
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 6 And rateing < 6.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating0
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 6.5 And rateing < 7) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating0_1
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 7 And rateing < 7.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating0
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 7.5 And rateing < 8) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating0_1
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 8 And rateing < 8.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating1
                    Me.pbR9.Image = My.Resources.rating0
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 8.5 And rateing < 9) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating1
                    Me.pbR9.Image = My.Resources.rating0_1
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 9 And rateing < 9.5) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating1
                    Me.pbR9.Image = My.Resources.rating1
                    Me.pbR10.Image = My.Resources.rating0
                End If
                If (rateing >= 9.5 And rateing < 10) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating1
                    Me.pbR9.Image = My.Resources.rating1
                    Me.pbR10.Image = My.Resources.rating0_1
                End If
                ' No upper limit: 10 and anything larger, e.g. 12, fills all ten boxes.
                If (rateing >= 10) Then
                    Me.pbR1.Image = My.Resources.rating1
                    Me.pbR2.Image = My.Resources.rating1
                    Me.pbR3.Image = My.Resources.rating1
                    Me.pbR4.Image = My.Resources.rating1
                    Me.pbR5.Image = My.Resources.rating1
                    Me.pbR6.Image = My.Resources.rating1
                    Me.pbR7.Image = My.Resources.rating1
                    Me.pbR8.Image = My.Resources.rating1
                    Me.pbR9.Image = My.Resources.rating1
                    Me.pbR10.Image = My.Resources.rating1
                End If
            Else
                ' The stored value is not numeric in the current culture, so it is shown as "no
                ' rating" with all boxes empty.
                Me.lbRating.Text = "no rating"
                Me.pbR1.Image = My.Resources.rating0
                Me.pbR2.Image = My.Resources.rating0
                Me.pbR3.Image = My.Resources.rating0
                Me.pbR4.Image = My.Resources.rating0
                Me.pbR5.Image = My.Resources.rating0
                Me.pbR6.Image = My.Resources.rating0
                Me.pbR7.Image = My.Resources.rating0
                Me.pbR8.Image = My.Resources.rating0
                Me.pbR9.Image = My.Resources.rating0
                Me.pbR10.Image = My.Resources.rating0
            End If
        Else
            Me.lbRating.Text = "no rating"
            Me.pbR1.Image = My.Resources.rating0
            Me.pbR2.Image = My.Resources.rating0
            Me.pbR3.Image = My.Resources.rating0
            Me.pbR4.Image = My.Resources.rating0
            Me.pbR5.Image = My.Resources.rating0
            Me.pbR6.Image = My.Resources.rating0
            Me.pbR7.Image = My.Resources.rating0
            Me.pbR8.Image = My.Resources.rating0
            Me.pbR9.Image = My.Resources.rating0
            Me.pbR10.Image = My.Resources.rating0
        End If

        ' Column 10 holds an image file name that is appended directly to Database.DataPath, so
        ' any path separator has to come from those two strings.
        If Not Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(10).Equals(DBNull.Value) Then
            Dim pic As String = Main.LibraryDataSet.Movies.Rows(DatasetRowID).Item(10)
            If My.Computer.FileSystem.FileExists(Database.DataPath & pic) Then
                ' A copy is shown: an image read from a stream needs that stream while it lives.
                Using sr As New System.IO.FileStream(Database.DataPath & pic, IO.FileMode.Open, IO.FileAccess.Read), Picture As Image = Image.FromStream(sr)
                    Me.PictureBox1.Image = New Bitmap(Picture)
                End Using
            Else
                ' The named file is not on disk, so the built-in cover image is shown instead.
                Me.PictureBox1.Image = My.Resources.cover
            End If
        Else
            Me.PictureBox1.Image = My.Resources.cover
        End If
    End Sub

    ''' <summary>
    ''' Branches on the status text set during load: not out means create a rental, anything else
    ''' means close the latest one.
    ''' </summary>
    Private Sub btnRent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRent.Click
        If lbStatus.Text = "Not Rented Out" Then
            lbStatus.Text = "Rented Out"
            ' The new row comes from the typed table. Empty text boxes leave Rented_To and
            ' Description null, and Returned_On is not set here.
            Dim NewRent As LibraryDataSet.RentRow = Main.LibraryDataSet.Rent.NewRentRow
            NewRent.Movie_ID = MovieID
            NewRent.Status = "Rented Out"
            If Not tbRentedTo.Text = "" Then NewRent.Rented_To = tbRentedTo.Text
            NewRent.Rented_On = dtRentedOn.Value
            If Not tbNotes.Text = "" Then NewRent.Description = tbNotes.Text
            ' The row must be in the table before Update. Adding it gives it the Added state,
            ' which makes the adapter send an insert; a row never added would not be sent.
            Main.LibraryDataSet.Rent.Rows.Add(NewRent)
            Main.RentTableAdapter.Update(NewRent)
            ' Reloads Rent from the database so the in-memory table matches what was stored before
            ' any later lookup by position.
            Main.RentTableAdapter.Fill(Main.LibraryDataSet.Rent)
            btnRent.Text = "Receive Movie"
        Else
            lbStatus.Text = "Not Rented Out"
            ' Updates the same row whose status was shown at load. Rented_On is left as stored,
            ' and blank text boxes keep the existing Rented_To and Description instead of clearing
            ' them.
            Dim rentData As LibraryDataSet.RentRow = Main.LibraryDataSet.Rent.Rows.Item(LatestRentRowID)
            rentData.Status = "Not Rented Out"
            If Not tbRentedTo.Text = "" Then rentData.Rented_To = tbRentedTo.Text
            rentData.Returned_On = dtReturnedOn.Value
            If Not tbNotes.Text = "" Then rentData.Description = tbNotes.Text
            ' Sends only this modified row to the database; the table is not reloaded on this
            ' path.
            Main.RentTableAdapter.Update(rentData)
            btnRent.Text = "Rent Out Movie"
        End If

        ' Closes after either branch, so the label and caption changes just above are only briefly
        ' visible. Opening the form again reruns Load against the updated dataset.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The three header buttons act as tabs. Each handler checks its own button, unchecks the other
    ''' two and shows only its panel, so exactly one panel is visible.
    ''' </summary>
    Private Sub ButtonSpecHeaderGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderGeneral.Click
        Me.ButtonSpecHeaderGeneral.Checked = ButtonCheckState.Checked
        Me.ButtonSpecHeaderHistory.Checked = ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderList.Checked = ButtonCheckState.Unchecked
        Me.PanelGeneral.Show()
        Me.PanelHistroy.Hide()
        Me.PanelList.Hide()
    End Sub

    Private Sub ButtonSpecHeaderHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderHistory.Click
        Me.ButtonSpecHeaderGeneral.Checked = ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderHistory.Checked = ButtonCheckState.Checked
        Me.ButtonSpecHeaderList.Checked = ButtonCheckState.Unchecked
        Me.PanelGeneral.Hide()
        Me.PanelHistroy.Show()
        Me.PanelList.Hide()
    End Sub

    Private Sub ButtonSpecHeaderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpecHeaderList.Click
        Me.ButtonSpecHeaderGeneral.Checked = ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderHistory.Checked = ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderList.Checked = ButtonCheckState.Checked
        Me.PanelGeneral.Hide()
        Me.PanelHistroy.Hide()
        Me.PanelList.Show()
    End Sub

    ''' <summary>
    ''' Closes without writing anything; Load made no changes to the dataset, so nothing needs to be
    ''' undone.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the help address to the shell, which opens the rent section of the help pages in the
    ''' default browser.
    ''' </summary>
    Private Sub ButtonSpecAny1_Click(sender As Object, e As EventArgs) Handles ButtonSpecAny1.Click
        System.Diagnostics.Process.Start("http://help.example/mymovielibrary/help.php?section=Rent_out_the_selected_movie")
    End Sub
End Class
