''' <summary>Editing a movie and renting it out, each dialog opened by its toolbar button on a main window over a new library.</summary>
<Collection("Main window")>
Public Class EditMovieRentTests
    Private Shared Function Member(ByVal Target As Object, ByVal Type As Type, ByVal Name As String) As Object
        Return Type.GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Target)
    End Function

    ''' <summary>
    ''' EditMovie: changed fields, after Save, stand in the Movies row and the main window's list; a
    ''' cover browsed to is stored as Cover\id.jpg; a file added, one removed and one added and
    ''' removed again on the Files tab show in the Files table and the movie's file path and media.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesFieldsCoverAndFiles()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001")
            ' Beta's file is in the Files table
            AddTestMovie("Beta", "2005", "7.5", "", "/movies/beta.avi")
            Dim ID As Integer = Main.LibraryDataSet.Movies.Rows(1).Item(0)
            Dim Picked As String = Path.Combine(Directory.CreateDirectory(Path.Combine(My_Movie_Library.Database.DataPath, "Pictures")).FullName, "picked.jpg")
            Using Picture As New Drawing.Bitmap(9, 4)
                Picture.Save(Picked, Drawing.Imaging.ImageFormat.Jpeg)
            End Using
            Main.Show()
            Main.ChooseMovie(ID)

            WhileDialogOpen(Sub() ClickButton(Main, Main.btnEditMovie),
                            Sub(Dialog)
                                Dim Edit = DirectCast(Dialog, My_Movie_Library.EditMovie)
                                Edit.tbName.Text = "Beta Redux"
                                Edit.tbYear.Text = "2006"
                                Edit.tbRating.Text = "8.5"
                                Edit.tbDuration.Text = "95"
                                Edit.tbNotes.Text = "Signed copy"
                                ' Change - Browse...: the path typed into the file dialog, opened in a folder
                                ' without pictures (Mono's dialog hangs if closed while it draws thumbnails)
                                Edit.OpenFileDialog1.InitialDirectory = My_Movie_Library.Database.DataPath
                                WhileDialogOpen(Sub() Edit.btnBrowse.GetType().GetMethod("PerformExecute", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Edit.btnBrowse, Nothing),
                                                Sub(Picker)
                                                    Member(Edit.OpenFileDialog1, GetType(FileDialog), "fileNameComboBox").Text = Picked
                                                    Member(Edit.OpenFileDialog1, GetType(FileDialog), "openSaveButton").PerformClick()
                                                End Sub)

                                ' The Files tab: a file added, the movie's own removed
                                Member(Edit.ButtonSpecHeaderFiles, GetType(ComponentFactory.Krypton.Toolkit.ButtonSpec), "Button").PerformClick()
                                Edit.btnAddFile.PerformClick()
                                Edit.tbAddFilePath.Text = "/movies/beta.part2.mkv"
                                Edit.tbAddName.Text = "Beta part 2"
                                Edit.tbAddPart.Text = "2"
                                Edit.cbAddMedia.Text = "BlueRay"
                                Edit.lbAddOK.PerformClick()
                                Assert.Equal("/movies/beta.avi", Edit.dgFiles.Rows(0).Cells(5).Value)
                                Edit.dgFiles.CurrentCell = Edit.dgFiles.Rows(0).Cells(2)
                                Answering(DialogResult.Yes, Sub() Edit.btnRemoveFile.PerformClick())
                                ' and one added and removed again before Save
                                Edit.btnAddFile.PerformClick()
                                Edit.tbAddFilePath.Text = "/movies/beta.extras.mkv"
                                Edit.lbAddOK.PerformClick()
                                Edit.dgFiles.CurrentCell = Edit.dgFiles.Rows(2).Cells(2)
                                Answering(DialogResult.Yes, Sub() Edit.btnRemoveFile.PerformClick())
                                Edit.btnAddMovie.PerformClick()
                            End Sub)

            Dim Saved As New My_Movie_Library.LibraryDataSet
            Main.MoviesTableAdapter.Fill(Saved.Movies)
            Main.FilesTableAdapter.Fill(Saved.Files)
            Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Saved.Movies.Rows(1)
            Assert.Equal({"Beta Redux", "2006", "8,5", "95", "Signed copy", "\Cover\" & ID & ".jpg"}, {Movie.Name, Movie.Release_Year, Movie.Rating, Movie.Duration.ToString, Movie.Notes, Movie.Cover})
            Using Cover = Drawing.Image.FromFile(Path.Combine(My_Movie_Library.Database.DataPath, "Cover", ID & ".jpg"))
                Assert.Equal(9, Cover.Width)
            End Using
            Dim Added As My_Movie_Library.LibraryDataSet.FilesRow = Assert.Single(Saved.Files.Select("Movie_ID = " & ID))
            Assert.Equal({"/movies/beta.part2.mkv", "Beta part 2", "2", "BlueRay"}, {Added.FilePath, Added.Name, Added.Part.ToString, Added.Media})
            ' The movie counts only the file it keeps, and its media
            Assert.Equal({"/movies/beta.part2.mkv", "BlueRay"}, {Movie.Filepath, Movie.Media})
            Assert.Equal("Beta Redux", Main.dgMovieList.Rows(1).Cells(2).Value)
            Assert.Equal("Beta Redux (2006)", Main.lbName.Text)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Rent: renting a movie out to a name on a date gives a Rent row "Rented Out" and the movie in
    ''' the rented-out list; receiving it back sets the status and the return date; the history
    ''' shows both dates.
    ''' </summary>
    <Fact>
    Public Sub RentOutAndReceive()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001")
            AddTestMovie("Beta", "2005")
            Dim ID As Integer = Main.LibraryDataSet.Movies.Rows(1).Item(0)
            Main.Show()
            Main.ChooseMovie(ID)
            Dim RentedOn As New Date(2024, 3, 1), ReturnedOn As New Date(2024, 3, 9)
            Dim Renting = Sub(Act As Action(Of My_Movie_Library.Rent)) WhileDialogOpen(Sub() ClickButton(Main, Main.btnRent), Sub(Dialog) Act(DirectCast(Dialog, My_Movie_Library.Rent)))
            Dim Saved = Function()
                            Dim Rows As New My_Movie_Library.LibraryDataSet.RentDataTable
                            Main.RentTableAdapter.Fill(Rows)
                            Return DirectCast(Assert.Single(Rows.Rows), My_Movie_Library.LibraryDataSet.RentRow)
                        End Function

            Renting(Sub(Rent)
                        Assert.Equal("Not Rented Out", Rent.lbStatus.Text)
                        Rent.tbRentedTo.Text = "Ann"
                        Rent.dtRentedOn.Value = RentedOn
                        Rent.tbNotes.Text = "Birthday"
                        Rent.btnRent.PerformClick()
                    End Sub)
            Dim Row = Saved()
            Assert.Equal({ID.ToString, "Rented Out", "Ann", "Birthday"}, {Row.Movie_ID.ToString, Row.Status, Row.Rented_To, Row.Description})
            Assert.Equal(RentedOn, Row.Rented_On)
            Assert.True(Row.IsNull("Returned_On"))

            Renting(Sub(Rent)
                        Assert.Equal("Rented Out", Rent.lbStatus.Text)
                        Assert.Equal({"Beta", "Ann"}, {Rent.dgList.Rows(0).Cells(0).Value, Rent.dgList.Rows(0).Cells(1).Value})
                        Rent.dtReturnedOn.Value = ReturnedOn
                        Rent.btnRent.PerformClick()
                    End Sub)
            Row = Saved()
            Assert.Equal({"Not Rented Out", "Ann"}, {Row.Status, Row.Rented_To})
            Assert.Equal({RentedOn, ReturnedOn}, {Row.Rented_On, Row.Returned_On})

            Renting(Sub(Rent)
                        Assert.Equal(0, Rent.dgList.Rows.Count)
                        Dim History = Rent.dgHistory.Rows(0).Cells
                        Assert.Equal({"Ann", "Not Rented Out"}, {History(0).Value, History(1).Value})
                        Assert.StartsWith(RentedOn.ToShortDateString, History(2).Value)
                        Assert.StartsWith(ReturnedOn.ToShortDateString, History(3).Value)
                        Rent.Close()
                    End Sub)
        Finally
            DropWindow()
        End Try
    End Sub
End Class
