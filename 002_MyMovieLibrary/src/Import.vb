Public Class Import
    Public ImportFile(100, 20) As String
    Private Sub Import_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.raSemi.Checked = True
        Me.BackColor = Main.SkinBackColor
        Me.GroupImport.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.GroupSelectFile.StateCommon.Back.Color1 = Main.SkinInactive1Color
    End Sub

    Private Sub btnBrowseFilepath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFilepath.Click
        ' If the dialog is cancelled the previous FileName stays, initially "OpenFileDialog1",
        ' which then fails the FileExists check.
        Me.OpenFileDialog1.ShowDialog()
        Me.tbFilepath.Text = Me.OpenFileDialog1.FileName
    End Sub

    Sub ReadFromImportFile()
        If Not My.Computer.FileSystem.FileExists(Me.tbFilepath.Text) Then
            MessageBox.Show("You need to select a file to continue", "File does not exsist", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim FirstImportRowNumber As Integer  'Keeper of the first row to import
        Dim RowNumber As Integer  'variable to hold the linenumber
        Dim LineText As String  'messageholder
        Dim ColCounter As Integer 'Keeper of how many inputfields a row has
        Dim MaxColCounter As Integer = 0 'Keeper of how many inputfields rows have in max
        Dim x, y As Integer  'variable to use in loops
        Dim MyRowLoop As DataGridViewRow  'new row to add to import-datagrid
        Dim MyCellLoop As DataGridViewComboBoxCell  'new combobox to add to row created
        Dim DropDownBoxContent As List(Of String)

        'Show progressbar
        Me.lbStatus.Text = "Reading from file. Please wait..."
        Me.PanelProgress.Show()
        ' Lets the progress panel paint before the blocking file reads.
        Application.DoEvents()

        'set Seperator value
        Dim SelectedSeperator As String = ""
        If Me.raSemi.Checked = True Then SelectedSeperator = ";"
        If Me.raTab.Checked = True Then SelectedSeperator = ControlChars.Tab
        If Me.raOther.Checked = True Then SelectedSeperator = Me.tbOtherSeperator.Text

        'Find number of columns to display
        For Each xLine As String In System.IO.File.ReadAllLines(Me.tbFilepath.Text)
            LineText = xLine
            FirstImportRowNumber = FirstImportRowNumber + 1
            Dim RegEx As New System.Text.RegularExpressions.Regex(System.Text.RegularExpressions.Regex.Escape(SelectedSeperator))
            ' Fields are separators plus one: "a;b;c" has 2 matches, so 3 columns. Escape makes
            ' the separator match literally.
            Dim parts As Integer = RegEx.Matches(LineText).Count + 1
            If parts > MaxColCounter Then
                MaxColCounter = parts
            End If
        Next

        Me.ProgressBar1.Minimum = 0
        ' One step per line in the read pass plus one per shown row in the fill pass. Skipped top
        ' rows never advance the second pass, so the bar is forced full later.
        Me.ProgressBar1.Maximum = FirstImportRowNumber * 2
        Me.ProgressBar1.Value = 0

        'Define number of cols and rows to read. reads all _rows from the _file.
        ReDim Me.ImportFile(FirstImportRowNumber, MaxColCounter)
        ' From here this holds the number of data rows shown, not the line count.
        FirstImportRowNumber = FirstImportRowNumber - Me.udTopRows.Value

        'This list is used to hold cell-values
        Dim ColList As New List(Of String)

        'Update the ImportFile()
        RowNumber = 0
        For Each xLine As String In System.IO.File.ReadAllLines(Me.tbFilepath.Text)
            LineText = xLine
            If RowNumber + 1 > Me.udTopRows.Value Or Me.udTopRows.Value = 0 Then
                ColList.Clear()
                ColList.AddRange(Split(LineText, SelectedSeperator))  'read cells in the row

                'Go throught the rows, skipping the toprows to ignore

                For ColCounter = 0 To ColList.Count - 1  'go through each cell
                    'Update cells in the array
                    If cbQuotationMarks.Checked = True Then
                        ' Every double quote in the field is removed, including any inside the
                        ' text.
                        Me.ImportFile(RowNumber, ColCounter) = ColList(ColCounter).Replace(ControlChars.Quote, "")
                    Else
                        Me.ImportFile(RowNumber, ColCounter) = ColList(ColCounter)
                    End If
                Next
            End If
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
            Application.DoEvents()
            RowNumber = RowNumber + 1
        Next

        'Add cols
        For x = 1 To MaxColCounter
            Me.dgImportFile.Columns.Add("Col" & x, "")
        Next

        ' This first grid row holds the column-to-field combo boxes; data rows start at index 1,
        ' and ImportMovies relies on that.
        MyRowLoop = New DataGridViewRow()

        'create combobox
        DropDownBoxContent = New List(Of String)
        DropDownBoxContent.Add("<don't import>")
        ' The first column and the last two columns of Movies are not offered as targets.
        For x = 1 To Main.LibraryDataSet.Movies.Columns.Count - 3
            DropDownBoxContent.Add(Main.LibraryDataSet.Movies.Columns(x).ColumnName)
        Next

        For x = 1 To MaxColCounter
            'Add combobox to cell
            MyCellLoop = New DataGridViewComboBoxCell
            MyCellLoop.Value = "<don't import>"
            MyCellLoop.DataSource = DropDownBoxContent
            MyRowLoop.Cells.Add(MyCellLoop)
        Next

        'add row
        ' An empty file gives no columns, and the grid takes no row without them.
        If MaxColCounter > 0 Then Me.dgImportFile.Rows.Add(MyRowLoop)

        'Add data rows
        ' A file with no lines below the top rows leaves only the mapping row.
        If FirstImportRowNumber > 0 Then Me.dgImportFile.Rows.Add(FirstImportRowNumber)
        For x = 1 To FirstImportRowNumber
            For y = 0 To (MaxColCounter - 1)
                ' Array rows keep their file line numbers, so header rows are skipped by offset:
                ' with 2 top rows ignored, grid row 1 reads ImportFile(2, y), the third line.
                Me.dgImportFile.Rows(x).Cells(y).Value = Me.ImportFile(x - 1 + Me.udTopRows.Value, y)
            Next
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
            Application.DoEvents()
        Next

        Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
        Application.DoEvents()
        ' Keeps the full bar visible for a second; the window does not respond meanwhile.
        Threading.Thread.Sleep((1000))

        'Swap windows size
        Me.PanelProgress.Hide()
        Me.GroupSelectFile.Hide()
        Me.GroupImport.Show()
    End Sub

    Sub ImportMovies()
        Dim imdbMissing As Boolean = False
        Dim ImportColCounter As Integer = 0

        'Find number of columns we would like to import
        For x As Integer = 0 To Me.dgImportFile.ColumnCount - 1
            If Me.dgImportFile.Rows(0).Cells(x).Value <> "<don't import>" Then ImportColCounter = ImportColCounter + 1
        Next

        If ImportColCounter = 0 Then
            MessageBox.Show("No columns to import!")
            Return
        End If

        'Show progressbar
        Me.lbStatus.Text = "Importing movies. Please wait..."
        Me.PanelProgress.Show()
        Me.ProgressBar1.Minimum = 0
        ' RowCount minus the mapping row is the number of movies to import.
        Me.ProgressBar1.Maximum = Me.dgImportFile.RowCount - 1
        Me.ProgressBar1.Value = 0
        Application.DoEvents()

        'Import the file
        Dim ColumnToUpdate As Integer = 999
        Dim ColCounter, RowCounter As Integer
        Dim Mymovie_row As LibraryDataSet.MoviesRow

        For RowCounter = 1 To Me.dgImportFile.RowCount - 1   'go through each row
            Mymovie_row = Main.LibraryDataSet.Movies.NewMoviesRow()  'get an empty row
            For ColCounter = 0 To Me.dgImportFile.ColumnCount - 1    'go through each column
                ColumnToUpdate = 999   'reset ColumnToUpdate
                For x As Integer = 0 To Main.LibraryDataSet.Movies.Columns.Count - 1
                    If Me.dgImportFile.Rows(0).Cells(ColCounter).Value = Main.LibraryDataSet.Movies.Columns.Item(x).ColumnName Then
                        ColumnToUpdate = x
                    End If
                Next

                'update
                If ColumnToUpdate < 999 Then
                    ' An empty field leaves a number or date column without a value.
                    If Convert.ToString(Me.dgImportFile.Rows(RowCounter).Cells(ColCounter).Value) = "" And Main.LibraryDataSet.Movies.Columns(ColumnToUpdate).DataType IsNot GetType(String) Then
                        Mymovie_row(ColumnToUpdate) = DBNull.Value
                    Else
                        Mymovie_row(ColumnToUpdate) = Me.dgImportFile.Rows(RowCounter).Cells(ColCounter).Value
                    End If
                End If
            Next
            ' Set after mapping, so a Movie_ID mapped from the file is always replaced.
            Mymovie_row.Movie_ID = Main.GetNewID()
            ' The typed IMDB_ID property throws on DBNull, so the raw column is tested first.
            If Mymovie_row(8).Equals(DBNull.Value) Then
                imdbMissing = True
            Else
                If Mymovie_row.IMDB_ID = "" Then imdbMissing = True
            End If

            Main.LibraryDataSet.Movies.Rows.Add(Mymovie_row)
            ' Each movie is saved at once and the whole table reloaded from the database before
            ' the next row.
            Main.MoviesTableAdapter.Update(Mymovie_row)
            Main.MoviesTableAdapter.Fill(Main.LibraryDataSet.Movies)
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
            Application.DoEvents()
        Next
        Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
        Application.DoEvents()
        Threading.Thread.Sleep((1000))

        Me.PanelProgress.Hide()

        If imdbMissing Then
            ' The count excludes the mapping row.
            Dim MB As DialogResult = MessageBox.Show("All " & Me.dgImportFile.RowCount - 1 & " movies was imported." & vbNewLine & "Some or all of the movies are missing the IMDBid. You cannot download movie information or cover images for imdb without the IMDBid. Do you want to search for the missing IMDBid's based on the movie names?", "Import compleated", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MB = Windows.Forms.DialogResult.Yes Then
                FindIMDBid.Show()
            End If
        Else
            MessageBox.Show("All " & Me.dgImportFile.RowCount - 1 & " movies was imported.", "Import compleated", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Close()
    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        ' An empty grid means the file has not been read yet, so the first click reads it and any
        ' later click imports the mapped rows.
        If Me.dgImportFile.RowCount = 0 Then
            ReadFromImportFile()
        Else
            ImportMovies()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSpecAny1.Click
        System.Diagnostics.Process.Start("http://software.example/mymovielibrary/help.php?section=Tools#Import movies from file")
    End Sub
End Class
