''' <summary>
''' Manual IMDB search for one row of AddFolder's or FindIMDBid's grid. The row's name in cell 2 is
''' searched for, and the chosen result's id goes into the row's hidden cell 5 and its title into
''' cell 3.
''' </summary>
Public Class AddFolderManualSearch
    Public CallFunction As String 'The calling form: "AddFolder" or "FindIMDBid"

    Private Row As DataGridViewRow 'The calling row, taken from the caller's ManualRowNumber on load
    Private ResultIDs As New List(Of String) 'IMDB ids, in the order of lbResults

    Private Sub AddFolderManualSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        Me.GroupSearch.StateCommon.Back.Color1 = Main.SkinInactive1Color

        If CallFunction = "AddFolder" Then
            Row = AddFolder.dgFilelist.Rows(AddFolder.ManualRowNumber)
        Else
            Row = FindIMDBid.dgMovieList.Rows(FindIMDBid.ManualRowNumber)
        End If
        tbSearch.Text = Row.Cells(2).Value
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        lbResults.Items.Clear()
        ResultIDs.Clear()
        If tbSearch.Text = "" Then
            GroupSearch.ValuesSecondary.Heading = "Type a name to search for"
            Exit Sub
        End If
        GroupSearch.ValuesSecondary.Heading = "Searching for '" & tbSearch.Text & "' on IMDB..."
        Application.DoEvents()

        Dim Results(,) As String = IMDB.SearchForMovies(tbSearch.Text)
        ' As in the callers: more than one cell is a hit. A failed download gives a 1x1 array and
        ' no matches give no rows.
        If Results.Length > 1 Then
            If Results(0, 0) = "ResultPage" Then
                ' The search landed on a single title page, whose HTML is in (0, 1)
                Dim MovieInfo As List(Of String) = IMDB.GetMovieInformation(1, Results(0, 1))
                ResultIDs.Add(MovieInfo(7))
                lbResults.Items.Add(MovieInfo(0) & " (" & MovieInfo(1) & ")")
            Else
                For i = 0 To Results.GetUpperBound(0)
                    ResultIDs.Add(Results(i, 0))
                    ' A result without a parsed title is listed by its id
                    lbResults.Items.Add(If(Results(i, 1), Results(i, 0)))
                Next
            End If
        End If

        If lbResults.Items.Count > 0 Then
            lbResults.SelectedIndex = 0
            GroupSearch.ValuesSecondary.Heading = "Select the movie and click 'OK'"
        Else
            GroupSearch.ValuesSecondary.Heading = "No results for '" & tbSearch.Text & "'"
        End If
    End Sub

    Private Sub tbSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbSearch.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then btnSearch_Click(sender, e)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lbResults.DoubleClick
        If lbResults.SelectedIndex < 0 Then
            GroupSearch.ValuesSecondary.Heading = "Search, then select a movie in the list"
            Exit Sub
        End If
        Row.Cells(5).Value = ResultIDs(lbResults.SelectedIndex)
        Row.Cells(3).Value = lbResults.SelectedItem
        If CallFunction = "AddFolder" Then
            AddFolder.btnGetInfoEnabledState()
        Else
            FindIMDBid.btnGetInfoEnabledState()
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
