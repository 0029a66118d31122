''' <summary>
''' Writes every row of the library's Movies table to a chosen text file, one line per movie with
''' each field followed by a semicolon. The browse button fills the path box from a save dialog, and
''' the export handler reads only that box, so a path must be chosen first. A progress panel is
''' shown during the loop, and DoEvents keeps the form painting while the file is written.
''' </summary>
Public Class Export

    Private Sub Export_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Me.BackColor = Main.SkinBackColor

        Me.GroupImport.StateCommon.Back.Color1 = Main.SkinInactive1Color

    End Sub

    Private Sub btnBrowseFilepath_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowseFilepath.Click
        SaveFileDialog1.ShowDialog()

        tbFilepath.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub btnAddFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnAddFolder.Click
        ' No path is chosen yet, or the save dialog was cancelled.
        If tbFilepath.Text = "" Then
            MessageBox.Show("You need to select a file to continue", "No file selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Set up the progress bar
        ProgressBar1.Minimum = 0
        ' Maximum is the last row index because the loop sets Value to r; Math.Max keeps it at 0
        ' for an empty table, so 5 rows give a range of 0 to 4.
        ProgressBar1.Maximum = Math.Max(0, Main.LibraryDataSet.Movies.Rows.Count - 1)
        ProgressBar1.Value = 0

        lbStatus.Text = "Exporting to file. Please wait..."

        ' Show the panel 
        PanelProgress.Show()

        ' Lets the panel and status text paint before the blocking write loop begins.
        Application.DoEvents()

        Dim writeText As String = ""
        ' A file chosen to be overwritten starts empty.
        My.Computer.FileSystem.WriteAllText(tbFilepath.Text, "", False)

        ' Write the movie data
        For r = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1

            For c = 0 To Main.LibraryDataSet.Movies.Columns.Count - 1

                ' The Plot, Notes and Lists columns are skipped entirely, writing neither a value
                ' nor a separator for them.
                If Main.LibraryDataSet.Movies.Columns(c).ColumnName = "Plot" Or Main.LibraryDataSet.Movies.Columns(c).ColumnName = "Notes" Or Main.LibraryDataSet.Movies.Columns(c).ColumnName = "Lists" Then

                Else

                    writeText = Main.LibraryDataSet.Movies.Rows(r).Item(c).ToString
                    ' Semicolons and line breaks are removed because they act as the field and
                    ' record separators in the output.
                    writeText = writeText.Replace(";", "")
                    writeText = writeText.Replace(vbNewLine, "")
                    ' Appends to the file emptied above.
                    My.Computer.FileSystem.WriteAllText(tbFilepath.Text, writeText & ";", True)

                End If

            Next

            ' Ends the movie's line; the last field keeps its trailing semicolon.
            My.Computer.FileSystem.WriteAllText(tbFilepath.Text, vbNewLine, True)

            ProgressBar1.Value = r
            Application.DoEvents()

        Next

        ProgressBar1.Value = ProgressBar1.Maximum
        Application.DoEvents()
        ' Keeps the full bar visible for a second before the panel hides.
        Threading.Thread.Sleep(1000)

        PanelProgress.Hide()

        MessageBox.Show("All movies successfully exported to the file '" & tbFilepath.Text & "'.", "Export completed", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny1.Click
        Process.Start("http://tordavia.com/mymovielibrary/help.php?section=Tools#Export movies to file")
    End Sub
End Class
