''' <summary>
''' Import and Export, opened from the main window's toolbar over a new library (MainWindowLibrary),
''' with the file's path typed into the dialog; the files lie in the library's folder.
''' </summary>
<Collection("Main window")>
Public Class ImportExportTests
    ''' <summary>
    ''' Import: a missing file gives the code's message; a semicolon file of four movies with a
    ''' header row and quoted fields, its columns mapped to fields on the grid's first row, gives four
    ''' new movies with those values in the database and the main window's list; an empty field leaves
    ''' a number without a value.
    ''' </summary>
    <Fact>
    Public Sub ImportsMappedColumnsOfADelimitedFile()
        Dim Main = NewLibraryWindow()
        Try
            Dim ImportPath As String = Path.Combine(My_Movie_Library.Database.DataPath, "import.txt")
            File.WriteAllLines(ImportPath, {"""IMDB"";""Title"";""Year"";""Genre"";""Rating"";""Minutes""",
                                            """tt0000011"";""Alpha"";""2001"";""Drama"";""7.5"";""101""",
                                            """tt0000012"";""Beta"";""2002"";""Comedy"";""6.1"";""102""",
                                            """tt0000013"";""Gamma"";""2003"";""Horror"";""8.0"";""103""",
                                            """tt0000014"";""Delta"";""2004"";""Drama"";""5.0"";"""""})
            Main.Show()
            Dim Messages As List(Of String) = Nothing
            WhileDialogOpen(Sub() ClickButton(Main, Main.btnImport),
                            Sub(Dialog)
                                Dim Import = DirectCast(Dialog, My_Movie_Library.Import)
                                Import.tbFilepath.Text = ImportPath & ".missing"
                                Assert.Equal({"You need to select a file to continue"}, Answering(DialogResult.OK, Sub() Import.btnAddFolder.PerformClick(), True))
                                Assert.Equal(0, Import.dgImportFile.RowCount)

                                Import.tbFilepath.Text = ImportPath
                                Import.udTopRows.Value = 1
                                Import.cbQuotationMarks.Checked = True
                                Import.btnAddFolder.PerformClick()
                                Assert.Equal(5, Import.dgImportFile.RowCount)
                                Assert.Equal("Alpha", Import.dgImportFile.Rows(1).Cells(1).Value)
                                Dim Fields = {"IMDB_ID", "Name", "Release_Year", "Genre", "Rating", "Duration"}
                                For Column = 0 To 5
                                    Import.dgImportFile.Rows(0).Cells(Column).Value = Fields(Column)
                                Next
                                Messages = Answering(DialogResult.OK, Sub() Import.btnAddFolder.PerformClick(), True)
                            End Sub)
            Assert.Equal({"All 4 movies was imported."}, Messages)

            ' The table as the database now holds it
            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
            Dim Movies = Main.LibraryDataSet.Movies
            Assert.Equal(4, Movies.Rows.Count)
            For Each Index In {0, 1, 2}
                Dim Movie As My_Movie_Library.LibraryDataSet.MoviesRow = Movies.Rows(Index)
                Assert.Equal({"tt000001" & (Index + 1), {"Alpha", "Beta", "Gamma"}(Index), "200" & (Index + 1), {"Drama", "Comedy", "Horror"}(Index), {"7.5", "6.1", "8.0"}(Index)},
                             {Movie.IMDB_ID, Movie.Name, Movie.Release_Year, Movie.Genre, Movie.Rating})
                Assert.Equal(101 + Index, Movie.Duration)
                Assert.Equal(Movie("ID"), Movie.Movie_ID)
                Assert.Equal(Movie.Name, Main.dgMovieList.Rows(Index).Cells(2).Value)
            Next
            Assert.Equal({"Delta", DBNull.Value}, {Movies.Rows(3)("Name"), Movies.Rows(3)("Duration")})
            Assert.Equal(4, Main.dgMovieList.Rows.Count)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Import reads a file split by a separator of two characters, one of which also stands alone in
    ''' a field, a file with no line below its top rows, and an empty file.
    ''' </summary>
    <Fact>
    Public Sub ReadsATwoCharacterSeparatorAndAFileOfTopRowsOnly()
        Dim Main = NewLibraryWindow()
        Try
            Dim ImportPath As String = Path.Combine(My_Movie_Library.Database.DataPath, "import.txt")
            File.WriteAllLines(ImportPath, {"Title||Year", "Alpha|Beta||2001"})
            Main.Show()
            Dim Cells As New List(Of String)
            ' One top row ignored, two, then an empty file
            For Each TopRows In {1, 2, 0}
                If TopRows = 0 Then File.WriteAllText(ImportPath, "")
                WhileDialogOpen(Sub() ClickButton(Main, Main.btnImport),
                                Sub(Dialog)
                                    Dim Import = DirectCast(Dialog, My_Movie_Library.Import)
                                    Import.tbFilepath.Text = ImportPath
                                    Import.raOther.Checked = True
                                    Import.tbOtherSeperator.Text = "||"
                                    Import.udTopRows.Value = TopRows
                                    Import.btnAddFolder.PerformClick()
                                    For Each Row As DataGridViewRow In Import.dgImportFile.Rows
                                        If Row.Index > 0 Then Cells.AddRange({Row.Cells(0).Value, Row.Cells(1).Value})
                                    Next
                                    Import.Close()
                                End Sub)
            Next
            ' The second line in two fields, then the mapping row alone, then no row
            Assert.Equal({"Alpha|Beta", "2001"}, Cells)
        Finally
            DropWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Export: without a file chosen, the code's message; then the file holds a line per movie, in
    ''' place of what it held, with its fields, Plot, Notes and Lists left out, each ended by a
    ''' semicolon, with the semicolons and line breaks in the values removed.
    ''' </summary>
    <Fact>
    Public Sub ExportsALinePerMovie()
        Dim Main = NewLibraryWindow()
        Try
            AddTestMovie("Alpha", "2001", "7.5", "tt0000001", "/movies/alpha.avi")
            My_Movie_Library.Database.AddMovie("Beta; Redux", "2005", "Comedy", "Plot;" & vbNewLine & "more", "8.5", "One" & vbNewLine & "Two", "Dir", "", "", "DVD", "90", "", True)
            Dim Movies = Main.LibraryDataSet.Movies
            Movies.Rows(1)("Notes") = "Some notes"
            Main.MoviesTableAdapter.Update(Movies.Rows(1))
            Main.Show()
            Dim ExportPath As String = Path.Combine(My_Movie_Library.Database.DataPath, "export.txt")
            ' An earlier file of that name, which the export overwrites
            File.WriteAllText(ExportPath, "Old contents" & vbNewLine)
            Dim Messages As List(Of String) = Nothing
            WhileDialogOpen(Sub() ClickButton(Main, Main.btnExport),
                            Sub(Dialog)
                                Dim Export = DirectCast(Dialog, My_Movie_Library.Export)
                                Assert.Equal({"You need to select a file to continue"}, Answering(DialogResult.OK, Sub() Export.btnAddFolder.PerformClick(), True))
                                Export.tbFilepath.Text = ExportPath
                                Messages = Answering(DialogResult.OK, Sub() Export.btnAddFolder.PerformClick(), True)
                            End Sub)
            Assert.Equal({"All movies successfully exported to the file '" & ExportPath & "'."}, Messages)

            Dim Lines = File.ReadAllLines(ExportPath)
            Assert.Equal(2, Lines.Length)
            Dim Alpha = Movies.Rows(0), Beta = Movies.Rows(1)
            Assert.Equal(Alpha("ID") & ";Alpha;2001;Drama;7,5;Actor of Alpha;Director of Alpha;tt0000001;/movies/alpha.avi;;DVD;/movies/alpha.avi;100;" & Alpha("Added").ToString() & ";;0;" & Alpha("Movie_ID") & ";", Lines(0))
            Assert.Equal(Beta("ID") & ";Beta Redux;2005;Comedy;8,5;OneTwo;Dir;;;;DVD;;90;" & Beta("Added").ToString() & ";;0;" & Beta("Movie_ID") & ";", Lines(1))
        Finally
            DropWindow()
        End Try
    End Sub
End Class
