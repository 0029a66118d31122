Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Edits stay in the grid until Save. Hidden column 0 holds the list ID, or "new" for unsaved
''' lists, and hidden column 3 holds "del" for lists marked for removal.
''' </summary>
Public Class ManageLists

    Private Sub ManageLists_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Set the colors of the form.
        Me.BackColor = Main.SkinBackColor
        GroupAddFolder.StateCommon.Back.Color1 = Main.SkinInactive1Color

        ' For each list, add it to the grid.
        Dim i As Integer = 0
        For i = 0 To Main.LibraryDataSet.Lists.Rows.Count - 1
            Dim row As New DataGridViewRow

            Dim ID As New DataGridViewTextBoxCell
            Dim Name As New DataGridViewTextBoxCell
            Dim Description As New DataGridViewTextBoxCell
            Dim Status As New DataGridViewTextBoxCell

            ID.Value = Main.LibraryDataSet.Lists.Rows(i).Item(0).ToString
            Name.Value = Main.LibraryDataSet.Lists.Rows(i).Item(1).ToString
            Description.Value = Main.LibraryDataSet.Lists.Rows(i).Item(2).ToString
            ' The status cell starts empty. Save reads it for every row.
            Status.Value = ""

            row.Cells.Add(ID)
            row.Cells.Add(Name)
            row.Cells.Add(Description)
            row.Cells.Add(Status)
            dgLists.Rows.Add(row)
        Next

    End Sub

    Private Sub lbAddOK_Click(sender As System.Object, e As System.EventArgs) Handles lbAddOK.Click
        ' Save the list information in the data grid.
        Dim row As New DataGridViewRow
        Dim ID As New DataGridViewTextBoxCell
        Dim Name As New DataGridViewTextBoxCell
        Dim Description As New DataGridViewTextBoxCell

        ' "new" stands in for an ID the database has not given yet. Save checks for it first, then
        ' for "del" in the status cell.
        ID.Value = "new"
        Name.Value = tbAddName.Text
        Description.Value = tbAddDescription.Text

        row.Cells.Add(ID)
        row.Cells.Add(Name)
        row.Cells.Add(Description)
        dgLists.Rows.Add(row)

        ' Clear the new list panel.
        tbAddName.Text = ""
        tbAddDescription.Text = ""

        ' Hide the new list panel.
        PanelAddList.Hide()
    End Sub

    Private Sub lbAddCancel_Click(sender As System.Object, e As System.EventArgs) Handles lbAddCancel.Click
        ' Clear the new list panel.
        tbAddName.Text = ""
        tbAddDescription.Text = ""

        ' Hide the new list panel.
        PanelAddList.Hide()
    End Sub

    Private Sub btnAddFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnAddFolder.Click
        ' Show the new list panel.
        PanelAddList.Show()
    End Sub

    Private Sub btnRemoveFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnRemoveFolder.Click
        ' With no list in the grid, or none selected, there is nothing to remove.
        If dgLists.SelectedCells.Count = 0 Then Exit Sub
        Dim dlg As DialogResult = MessageBox.Show("Are you sure you want to remove the list '" & dgLists.Rows(dgLists.SelectedCells(0).RowIndex).Cells(1).Value.ToString & "'?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlg = DialogResult.Yes Then
            ' The row is hidden, not removed, so the Save loop still reaches it and can delete the
            ' list.
            dgLists.Rows(dgLists.SelectedCells(0).RowIndex).Cells(3).Value = "del"
            dgLists.Rows(dgLists.SelectedCells(0).RowIndex).Visible = False
        End If
    End Sub

    Private Sub btnAddMovie_Click(sender As System.Object, e As System.EventArgs) Handles btnAddMovie.Click
        Dim movielists As New List(Of String)
        Dim i As Integer
        ' Hidden rows are included here. They carry the pending deletions.
        For i = 0 To dgLists.Rows.Count - 1
            ' Check if it is a new list.
            If dgLists.Rows(i).Cells(0).Value.ToString = "new" Then
                ' A new list that was removed again before Save is not created.
                If dgLists.Rows(i).Cells(3).Value = "del" Then Continue For
                ' Create a new list.
                Dim lnew As LibraryDataSet.ListsRow = Main.LibraryDataSet.Lists.NewListsRow
                lnew.Name = dgLists.Rows(i).Cells(1).Value.ToString
                lnew.Description = dgLists.Rows(i).Cells(2).Value.ToString
                ' Add it.
                Main.LibraryDataSet.Lists.Rows.Add(lnew)
                Main.ListsTableAdapter.Update(lnew)
                ' Reload the table so it matches the database before later rows are looked up by
                ' ID.
                Main.ListsTableAdapter.Fill(Main.LibraryDataSet.Lists)
            Else                ' The list is not new.
                Dim index As Integer
                For li As Integer = 0 To Main.LibraryDataSet.Lists.Rows.Count - 1
                    ' IDs are compared as text. If more than one row matches, the last match wins.
                    If Main.LibraryDataSet.Lists.Rows(li).Item(0) = dgLists.Rows(i).Cells(0).Value.ToString Then
                        index = li
                    End If
                Next
                Dim lrow As LibraryDataSet.ListsRow = Main.LibraryDataSet.Lists.Rows(index)
                ' Check if the row is to be deleted.
                If dgLists.Rows(i).Cells(3).Value.ToString = "del" Then
                    ' Get each item and remove this list from it.
                    For ii As Integer = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                        Dim mrow As LibraryDataSet.MoviesRow = Main.LibraryDataSet.Movies.Rows(ii)
                        movielists.Clear()
                        ' Column 18 is the movie's Lists field. A null value means the movie is in
                        ' no list.
                        If Not Main.LibraryDataSet.Movies.Rows(ii).Item(18).Equals(DBNull.Value) Then
                            movielists.AddRange(mrow.Lists.Split(";"c))
                        End If
                        ' Walk backwards so RemoveAt does not shift an entry that has not been
                        ' checked yet.
                        For x As Integer = movielists.Count - 1 To 0 Step -1
                            ' Each entry has the form "#ID#". Removing list 5 from "#2#;#5#"
                            ' leaves "#2#".
                            If movielists(x) = "#" & lrow.ID & "#" Then
                                movielists.RemoveAt(x)
                            End If
                        Next
                        Dim lists As String = ""
                        For Each tmp As String In movielists
                            lists = lists & tmp & ";"
                        Next
                        ' Drop the trailing ";" left by the join above.
                        If lists <> "" Then
                            lists = lists.Remove(lists.Length - 1)
                        End If
                        ' A movie left with no lists gets an empty string, not null.
                        mrow.Lists = lists
                        Main.MoviesTableAdapter.Update(mrow)
                    Next
                    ' Delete it.
                    lrow.Delete()
                    ' This runs after every movie is updated. lrow.ID is read in that loop, and a
                    ' deleted DataRow can no longer be read.
                    Main.ListsTableAdapter.Update(lrow)
                Else
                    ' Add/Change the name.
                    lrow.Name = dgLists.Rows(i).Cells(1).Value.ToString
                    ' Add/Change the description. An emptied cell holds "" (or DBNull), which is
                    ' stored as an empty description; only a cell without a value is skipped.
                    If dgLists.Rows(i).Cells(2).Value Is Nothing Then
                    Else
                        lrow.Description = dgLists.Rows(i).Cells(2).Value.ToString
                    End If
                    Main.ListsTableAdapter.Update(lrow)
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()  ' Close the window without saving.
    End Sub

    Private Sub ButtonSpecAny1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny1.Click
        Process.Start("http://tordavia.com/mymovielibrary/help.php?section=Lists")  ' Open the help page.
    End Sub
End Class
