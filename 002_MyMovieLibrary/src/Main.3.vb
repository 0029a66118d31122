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
                Dim dblS As String

                ' Convert.ToDecimal parses with the current culture. Where the decimal separator
                ' is a dot, a comma counts as a group separator, so a stored "7,5" would become
                ' 75. Swapping the comma for a dot makes it 7.5. With any other separator the
                ' stored text is passed through unchanged.
                If DecSep = "." Then
                    dblS = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5).ToString.Replace(",", ".")
                Else
                    dblS = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5).ToString
                End If

                Dim dblS2 As Decimal = Convert.ToDecimal(dblS) 'Convert the value of column rating to Decimal

                ' The label shows the stored text, not the normalised dblS, so a rating stored as
                ' "7,5" still reads "7,5/10".
                lbRating.Text = Me.LibraryDataSet.Movies.Rows.Item(DatasetRowID).Item(5) & "/10" 'Display the rating value in the label in the detailed info panel

                'Display the rating image

                If dblS2 = 0 Then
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

                If dblS2 >= 0.5 And dblS2 < 1 Then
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

                If dblS2 >= 1 And dblS2 < 1.5 Then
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

                If dblS2 >= 1.5 And dblS2 < 2 Then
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

                If dblS2 >= 2 And dblS2 < 2.5 Then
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

                If dblS2 >= 2.5 And dblS2 < 3 Then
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

                If dblS2 >= 3 And dblS2 < 3.5 Then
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

                If dblS2 >= 3.5 And dblS2 < 4 Then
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

                If dblS2 >= 4 And dblS2 < 4.5 Then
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

                If dblS2 >= 4.5 And dblS2 < 5 Then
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

                If dblS2 >= 5 And dblS2 < 5.5 Then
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

                If dblS2 >= 5.5 And dblS2 < 6 Then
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

                If dblS2 >= 6 And dblS2 < 6.5 Then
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

                If dblS2 >= 6.5 And dblS2 < 7 Then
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

                If dblS2 >= 7 And dblS2 < 7.5 Then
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

                If dblS2 >= 7.5 And dblS2 < 8 Then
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

                If dblS2 >= 8 And dblS2 < 8.5 Then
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

                If dblS2 >= 8.5 And dblS2 < 9 Then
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

                If dblS2 >= 9 And dblS2 < 9.5 Then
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

                If dblS2 >= 9.5 And dblS2 < 10 Then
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
                If dblS2 >= 10 Then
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
                ' Image.FromFile.
                Dim fs As New FileStream(Database.DataPath & CoverID, FileMode.Open, FileAccess.Read) 'Create a filestream for the cover
                PictureBox1.Image = Image.FromStream(fs)
                fs.Close()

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

End Class
