<Collection("Main window")>
Public Class PlayFileSelectTests
    <Fact>
    Public Sub PlayAllCountsOnFromTimesPlayedWithoutALastPlayedDate()
        Dim Main = NewLibraryWindow()
        AddTestMovie("Counted Movie", "2001")
        Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(0)
        Movie.TimesPlayed = 4
        Main.MoviesTableAdapter.Update(Movie)
        Main.RowID = Movie(0)

        ' An unshown dialog has no files listed, so PlayAll only counts the play.
        Using Dialog As New My_Movie_Library.PlayFileSelect()
            Dialog.PlayAll()
        End Using

        Assert.Equal(5, Movie.TimesPlayed)
        Assert.Equal(Date.Today, Movie.LastPlayed)
        DropWindow()
    End Sub
End Class
