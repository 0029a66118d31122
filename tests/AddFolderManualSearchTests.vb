Public Class AddFolderManualSearchTests
    ''' <summary>
    ''' A not-found row of AddFolder gets its manual search button clicked; the dialog searches the
    ''' stand-in movie server (stubs/MovieServer) through the proxy setting, and the chosen result
    ''' ends up in the row.
    ''' </summary>
    <Fact>
    Public Sub ChosenResultIsWrittenIntoTheCallingRow()
        Using Server As New StandInServer()
            My_Movie_Library.My.MyProject.Forms.Main.ProxyURL = "127.0.0.1:" & Server.Port

            Dim Caller = My_Movie_Library.My.MyProject.Forms.AddFolder
            Caller.SearchedYet = True
            Caller.dgFilelist.Rows.Add(New String() {True, "Harbor.avi", "Harbor", "Movie not found!", "Search IMDB manually...", "", "/movies/Harbor.avi"})

            ' The row's "Search IMDB manually..." button: raises the grid's CellClick for column 4
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caller.dgFilelist, {New DataGridViewCellEventArgs(4, 0)})

            Dim Dialog = My_Movie_Library.My.MyProject.Forms.AddFolderManualSearch
            Assert.True(Dialog.Visible)
            Assert.Equal("Harbor", Dialog.tbSearch.Text)

            ' One match: the search lands on its title page ("ResultPage")
            Dialog.tbSearch.Text = "Copper Sky"
            Dialog.btnSearch.PerformClick()
            Assert.Equal(1, Dialog.lbResults.Items.Count)
            Assert.Equal("Copper Sky Express (2016)", Dialog.lbResults.Items(0).ToString)

            ' Several matches: a list to choose from
            Dialog.tbSearch.Text = "Harbor"
            Dialog.btnSearch.PerformClick()
            Assert.Equal(2, Dialog.lbResults.Items.Count)
            Assert.Equal("Harbor of Glass (2011)", Dialog.lbResults.Items(1).ToString)
            Dialog.lbResults.SelectedIndex = 1
            Dialog.btnOK.PerformClick()

            Assert.Equal("tt9000002", Caller.dgFilelist.Rows(0).Cells(5).Value)
            Assert.Equal("Harbor of Glass (2011)", Caller.dgFilelist.Rows(0).Cells(3).Value)
            Assert.True(Caller.btnGetInfo.Enabled)
            Assert.True(Dialog.IsDisposed)
        End Using
    End Sub
End Class
