''' <summary>
''' Builds HTML movie reports from the films visible in the main window's grid, then previews,
''' prints or saves them. Picking a report in lbReports refills the parallel column lists and the
''' column and sort controls. btnPrint_Click reads those lists and the main window's search fields,
''' fills one of three template files from the program folder, and assigns the page to WebBrowser1.
''' Assigning the page raises DocumentCompleted, which sends the loaded page to the output chosen in
''' cbSendTo. Picture paths collected while building are kept in OldPicURLs, so saving can copy the
''' pictures beside the page and rewrite their links.
''' </summary>
Public Class Reports

    ''' <summary>
    ''' ColNames, ColNo and ColDeafault are parallel lists filled only through AddCol. The same
    ''' index gives a column's label, its column number in the Movies table, and whether it starts
    ''' checked. That index also matches the items of clbColumns and cbSortBy, because both controls
    ''' are loaded from ColNames in the same order.
    ''' </summary>
    Public ColNames As New List(Of String)
    Public ColNo As New List(Of Integer)
    Public ColDeafault As New List(Of Boolean)

    ''' <summary>
    ''' Holds the finished page, written by btnPrint_Click and read by DocumentCompleted. It is
    ''' empty until a report is built, which lets DocumentCompleted ignore the blank page set on
    ''' load.
    ''' </summary>
    Public ReportHTML As String
    ''' <summary>
    ''' Holds the absolute path of each picture the current page links to, in the order added; the
    ''' same path can appear more than once. Saving replaces each path in the page and copies each
    ''' file, and btnPrint_Click clears the list before every build.
    ''' </summary>
    Public OldPicURLs As New List(Of String)

    ''' <summary>
    ''' Setting lbReports.SelectedIndex to 0 raises lbReports_SelectedIndexChanged, which fills the
    ''' columns and sort choices for the first report. The blank document also raises
    ''' DocumentCompleted, but ReportHTML is still empty at that point, so nothing is printed or
    ''' saved.
    ''' </summary>
    Private Sub Reports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelAditionalSettings.StateCommon.Back.Color1 = Main.SkinInactive1Color
        Me.BackColor = Main.SkinBackColor
        cbSendTo.Text = "Preview"
        cbSortOrder.Text = "Ascending"
        lbReports.SelectedIndex = 0
        WebBrowser1.DocumentText = "<html></html>"
        lbTips.Text = "Tips:" & vbNewLine & _
                      "Click the page settings button and check" & vbNewLine & _
                      "'Print background Colors and Images'." & vbNewLine & _
                      "Also select correct pagesize, and" & vbNewLine & _
                      "remove 'Title' and 'URL' from" & vbNewLine & _
                      "the 'Headers and Footers' setting."

    End Sub

    ''' <summary>
    ''' The page setup chosen here applies to the print and preview calls made in DocumentCompleted,
    ''' which the tips text on the form refers to.
    ''' </summary>
    Private Sub btnPageSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSettings.Click
        WebBrowser1.ShowPageSetupDialog()
    End Sub

    ''' <summary>
    ''' Runs each time the browser finishes loading DocumentText, so it runs after every report
    ''' build. The cbSendTo index chooses the output: 0 opens print preview, 1 prints at once, 2
    ''' shows the print dialog, and 3 saves the page as an HTML file with its pictures.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If Me.ReportHTML = "" Then
            Exit Sub
        End If
        If cbSendTo.SelectedIndex = 0 Then
            Me.WindowState = FormWindowState.Maximized
            Me.Visible = False
            WebBrowser1.ShowPrintPreviewDialog()
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
        End If
        If cbSendTo.SelectedIndex = 1 Then
            WebBrowser1.Print()
        End If
        If cbSendTo.SelectedIndex = 2 Then
            WebBrowser1.ShowPrintDialog()
        End If
        If cbSendTo.SelectedIndex = 3 Then
            ' Offers the selected report's list text plus ".htm" as the default file name.
            ' Cancelling the dialog leaves nothing written.
            SaveFileDialog1.FileName = lbReports.Items(lbReports.SelectedIndex) & ".htm"
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Dim FilePath As String = SaveFileDialog1.FileName
            ' The picture folder sits beside the page and is named after it. For example, saving
            ' "C:\Out\List.htm" gives FolderPath "C:\Out\List files" and RelativeFolderPath "List
            ' files".
            Dim FolderPath As String = My.Computer.FileSystem.GetParentPath(FilePath) & "\" & My.Computer.FileSystem.GetName(FilePath).Replace(".htm", " ") & "files"
            Dim RelativeFolderPath As String = My.Computer.FileSystem.GetName(FilePath).Replace(".htm", " ") & "files"
            Dim NewPicURLs As New List(Of String)
            Dim URL As String
            ' Turns each absolute path into a link inside the relative folder by swapping a known
            ' prefix. A path in the program folder, such as templateimg.jpg or bar.png, becomes
            ' "List files\templateimg.jpg", and a path under the data folder's Cover subfolder
            ' loses that prefix the same way. NewPicURLs keeps the same index as OldPicURLs, and a
            ' path with neither prefix stays unchanged.
            For Each OldURL As String In Me.OldPicURLs
                URL = OldURL
                URL = URL.Replace(My.Computer.FileSystem.CurrentDirectory, RelativeFolderPath)
                URL = URL.Replace(Database.DataPath & "\Cover", RelativeFolderPath)
                NewPicURLs.Add(URL)
            Next
            ' Only the detailed and statistics reports add pictures, so only they create a folder;
            ' the simple list saves the page alone.
            If Me.OldPicURLs.Count > 0 Then

                'Remove old pictures folder and content
                If My.Computer.FileSystem.DirectoryExists(FolderPath) Then
                    ' Deleting the folder first means pictures from an earlier save under the same
                    ' name are not left behind.
                    My.Computer.FileSystem.DeleteDirectory(FolderPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                'Create a new pictures folder
                My.Computer.FileSystem.CreateDirectory(FolderPath)
                ' For each index, every occurrence of the old path in the page becomes the
                ' relative link. The file is then copied to the full target path, found by
                ' swapping RelativeFolderPath back for FolderPath. Copying overwrites an existing
                ' file, so a repeated path such as the placeholder cover is simply copied again.
                For i As Integer = 0 To Me.OldPicURLs.Count - 1
                    Me.ReportHTML = Me.ReportHTML.Replace(Me.OldPicURLs(i), NewPicURLs(i))
                    My.Computer.FileSystem.CopyFile(Me.OldPicURLs(i), NewPicURLs(i).Replace(RelativeFolderPath, FolderPath), True)
                Next
            End If

            'Save the file with the new URLs
            My.Computer.FileSystem.WriteAllText(FilePath, Me.ReportHTML, False, System.Text.Encoding.Default)
            ' Opens the saved page in whatever program the system links to the file type.
            Diagnostics.Process.Start(FilePath)
        End If
    End Sub

    ''' <summary>
    ''' Builds the page in three steps: filter text, statistics lines, then the body for the
    ''' selected report. It then assigns the page to the browser, and the resulting
    ''' DocumentCompleted handles the output. OldPicURLs is cleared first, so a later save copies
    ''' only this report's pictures.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        OldPicURLs.Clear()
        'First build the filter description
        Dim ReportFilter As String
        Dim Filters As New List(Of String)
        ' Values of DisplayedList below 9999 are used as a row index into the Lists table, and
        ' column 1 of that row supplies the list name shown in the filter text.
        If Main.DisplayedList < 9999 Then
            Filters.Add("Available in list '" & Main.LibraryDataSet.Lists.Rows(Main.DisplayedList)(1) & "'")
        End If
        If Main.tbSearchName.Text <> "" Then
            Filters.Add("Name contains '" & Main.tbSearchName.Text & "'")
        End If
        ' A year range with both bounds reads "from ... to ...", and one bound gives only that
        ' side. The genre block below follows the same pattern, joining two genres with "or".
        If Not Main.cbSearchYearFrom.Text = "" Or Not Main.cbSearchYearTo.Text = "" Then
            If Not Main.cbSearchYearFrom.Text = "" And Not Main.cbSearchYearTo.Text = "" Then
                Filters.Add("Release Year is from '" & Main.cbSearchYearFrom.Text & "' to '" & Main.cbSearchYearTo.Text & "'")
            Else
                If Not Main.cbSearchYearFrom.Text = "" Then
                    Filters.Add("Release Year is from " & Main.cbSearchYearFrom.Text)
                Else
                    Filters.Add("Release Year is to " & Main.cbSearchYearTo.Text)
                End If
            End If
        End If
        If Not Main.cbSearchGenre1.Text = "" Or Not Main.cbSearchGenre2.Text = "" Then
            If Not Main.cbSearchGenre1.Text = "" And Not Main.cbSearchGenre2.Text = "" Then
                Filters.Add("Genre is '" & Main.cbSearchGenre1.Text & "' or '" & Main.cbSearchGenre2.Text & "'")
            Else
                If Not Main.cbSearchGenre1.Text = "" Then
                    Filters.Add("Genre is '" & Main.cbSearchGenre1.Text & "'")
                Else
                    Filters.Add("Genre is '" & Main.cbSearchGenre2.Text & "'")
                End If
            End If
        End If
        If Main.tbSearchActor.Text <> "" Then
            Filters.Add("Actor name contains '" & Main.tbSearchActor.Text & "'")
        End If
        If Main.tbSearchDirector.Text <> "" Then
            Filters.Add("Director name contains '" & Main.tbSearchDirector.Text & "'")
        End If
        If Main.cbSearchMedia.Text <> "" Then
            Filters.Add("Media is '" & Main.cbSearchMedia.Text & "'")
        End If
        ' Adding "No filter" keeps the list from being empty, so the Remove after the loop always
        ' has a trailing "<br>" to strip.
        If Filters.Count = 0 Then
            Filters.Add("No filter")
        End If

        ReportFilter = ""
        For Each Filter As String In Filters
            ReportFilter += Filter & "<br>"
        Next
        ' Drops the last four characters, the final "<br>", so two filters A and B give "A<br>B".
        ReportFilter = ReportFilter.Remove(ReportFilter.Length - 4)

        'secondly we get statistics
        Dim ResultsList As New List(Of String)
        Dim ResultsID As New List(Of Integer)
        Dim Results As String

        ' Only rows still visible in the main grid are counted, so the report follows the grid's
        ' current filtering. Cell 1 of each row holds the value that is matched below against
        ' column 0, the ID, of the Movies table.
        For i = 0 To Main.dgMovieList.RowCount - 1
            If Main.dgMovieList.Rows(i).Visible = True Then
                ResultsID.Add(Main.dgMovieList.Rows(i).Cells(1).Value)
            End If
        Next

        ' Two lines are always added here, so the Remove that trims the trailing "<br>" always has
        ' one to strip.
        ResultsList.Add("Number of movies: " & ResultsID.Count)
        ResultsList.Add("Created: " & My.Computer.Clock.LocalTime)

        Results = ""
        For Each Result As String In ResultsList
            Results += Result & "<br>"
        Next
        Results = Results.Remove(Results.Length - 4)

        'thirdly we buildup the table or information requested
        If Me.lbReports.SelectedIndex = 0 Then
            'simple report
            Dim Columns As String
            Dim RowItems As List(Of String)
            Dim Rows As List(Of String)
            Dim Sortedlist(), SortedlistRow As Integer
            Dim SortedListString As String()
            Dim SortedListDate As Date()
            Dim SortedListNumber As Double()
            Columns = ""
            ' Header cells follow the order of clbColumns and include only checked items, in the
            ' same order the row cells are built later.
            For i = 0 To clbColumns.Items.Count - 1
                If clbColumns.GetItemChecked(i) = True Then
                    Columns += "<th>" & clbColumns.Items(i) & "</th>"
                End If
            Next
            ' Sortedlist holds Movies row indices, one per result. The three key arrays run beside
            ' it at the same positions, and only the one that matches the sort column's type gets
            ' filled. A row whose sort value is DBNull keeps that array's default: Nothing,
            ' Date.MinValue or 0.
            ReDim Sortedlist(ResultsID.Count - 1)
            ReDim SortedListString(ResultsID.Count - 1)
            ReDim SortedListDate(ResultsID.Count - 1)
            ReDim SortedListNumber(ResultsID.Count - 1)
            Dim Sortedcol As Integer = cbSortBy.SelectedIndex
            SortedlistRow = 0
            ' Walks the Movies table in its own order and keeps rows whose ID is among the visible
            ' results, so the unsorted order is table order, not grid order. For example,
            ' ResultsID {7, 3} with table rows holding IDs 3 then 7 gives Sortedlist {row of 3,
            ' row of 7}.
            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                If ResultsID.Contains(Main.LibraryDataSet.Movies.Rows.Item(i).Item(0)) Then
                    Sortedlist(SortedlistRow) = i
                    ' Sortedcol indexes ColNo, so ColNo(Sortedcol) is the table column read as the
                    ' sort key, not the cbSortBy position itself.
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(Me.ColNo.Item(Sortedcol)).Equals(DBNull.Value) Then
                        ' Indices 12 and 13 are "Added" and "Last Played" in the order AddCol
                        ' builds the list, so they are sorted as dates. Indices 0, 4, 11 and 14 are
                        ' "ID", "Rating", "Duration" and "Times Played", sorted as numbers; a rating
                        ' is stored as "7,5". Adding or moving a column before them shifts these
                        ' indices.
                        If (cbSortBy.SelectedIndex = 12 Or cbSortBy.SelectedIndex = 13) Then
                            SortedListDate(SortedlistRow) = CDate(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol)))
                        ElseIf (cbSortBy.SelectedIndex = 0 Or cbSortBy.SelectedIndex = 4 Or cbSortBy.SelectedIndex = 11 Or cbSortBy.SelectedIndex = 14) Then
                            ' Val always reads a period as the decimal point and stops at the
                            ' first character it cannot parse, so the text "7.5" becomes 7.5 under
                            ' any culture.
                            SortedListNumber(SortedlistRow) = Val(CStr(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol))).Replace(",", "."))
                        Else
                            SortedListString(SortedlistRow) = CStr(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol)))
                        End If
                    End If
                    SortedlistRow += 1
                End If
            Next

            'now sort the list
            If cbSortBy.SelectedIndex > 0 Then
                ' Sort index 0 (ID) skips sorting here, so the rows keep table order. Array.Sort
                ' orders the key array and moves the Sortedlist entries in step, so Sortedlist
                ' ends up ordered by key. Nothing string keys sort ahead of the others.
                If (cbSortBy.SelectedIndex = 12 Or cbSortBy.SelectedIndex = 13) Then
                    'sort the sortedlist according to the sortedlistdate list. This will sort sortedlist by date.
                    System.Array.Sort(SortedListDate, Sortedlist)
                ElseIf (cbSortBy.SelectedIndex = 0 Or cbSortBy.SelectedIndex = 4 Or cbSortBy.SelectedIndex = 11 Or cbSortBy.SelectedIndex = 14) Then
                    System.Array.Sort(SortedListNumber, Sortedlist)
                Else
                    'sort the sortedlist according to the sortedlist list. This will sort sortedlist by the values of sortedlist.
                    System.Array.Sort(SortedListString, Sortedlist)
                End If
            End If

            ' Descending order is made by reversing the ascending result. Only Sortedlist is read
            ' after this point.
            If cbSortOrder.SelectedIndex = 1 Then
                'Reverse sort
                System.Array.Reverse(Sortedlist)
                System.Array.Reverse(SortedListString)
                System.Array.Reverse(SortedListDate)
            End If

            RowItems = New List(Of String)
            Dim RowItemString As String = ""
            Rows = New List(Of String)
            Dim RowsString As String = ""

            ' Builds one HTML row per result, in Sortedlist order. cols walks ColNo and clbColumns
            ' by the same index, so the cells line up with the headers built above. A null field
            ' becomes an empty cell, so the later columns do not shift left.
            For i = 0 To ResultsID.Count - 1

                'Create a new row for the report
                RowItems.Clear()
                RowItemString = ""
                For cols As Integer = 0 To Me.ColNo.Count - 1
                    If clbColumns.GetItemChecked(cols) = True Then
                        If Not Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(Me.ColNo.Item(cols)).Equals(DBNull.Value) Then
                            RowItems.Add(Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(Me.ColNo.Item(cols)))
                        Else
                            RowItems.Add("")
                        End If
                    End If
                Next

                'Make a row out of all the items added
                For Each RowItem As String In RowItems
                    RowItemString += "<td>" & RowItem & "</td>"
                Next

                Rows.Add(RowItemString)
            Next

            'Finaly add the rows to the report
            For Each ReportRow As String In Rows
                RowsString += "<tr>" & ReportRow & "</tr>" & vbNewLine
            Next

            ' The template is read from the program folder, and its [Filter], [Results], [Column
            ' headers] and [Rows] markers are replaced with the parts built above.
            ReportHTML = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.CurrentDirectory & "\SimpleList.template")
            ReportHTML = ReportHTML.Replace("[Filter]", ReportFilter)
            ReportHTML = ReportHTML.Replace("[Results]", Results)
            ReportHTML = ReportHTML.Replace("[Column headers]", Columns)
            ReportHTML = ReportHTML.Replace("[Rows]", RowsString)
        End If

        ' The detailed report lays out two cards per table row. Each card shows a picture beside
        ' the checked fields, written as bold "Label: value" lines.
        If Me.lbReports.SelectedIndex = 1 Then
            'detailed information
            Dim Table As String
            ' Cellstart ends inside the img src attribute, so the picture path is placed between
            ' it and Cellpicend. Cellend closes the inner table and the outer cell.
            Dim Cellstart As String = vbNewLine & "<td width=""50%"">" & vbNewLine & "<table width=""100%"" class=""noborder"">" & vbNewLine & "<tr>" & vbNewLine & "<td class=""cellpic""><img src="""
            Dim Cellpicend As String = """></td>" & vbNewLine & "<td class=""celltext"">"
            Dim Cellend As String = "</td>" & vbNewLine & "</tr>" & vbNewLine & "</table>" & vbNewLine & "</td>"
            ' Cellcount alternates between 1 and 2: a card at 1 opens a table row, and a card at 2
            ' closes it.
            Dim Cellcount As Integer = 1
            ' ColumnNames keeps the checked labels in the same order as RowItems below, so field j
            ' is labelled ColumnNames(j).
            Dim ColumnNames As New List(Of String)
            For i = 0 To clbColumns.Items.Count - 1
                If clbColumns.GetItemChecked(i) = True Then
                    ColumnNames.Add(clbColumns.Items(i))
                End If
            Next
            Dim CellsSincePageBreak As Integer
            Dim Sortedlist(), SortedlistRow As Integer
            Dim SortedListString As String()
            Dim SortedListDate As Date()
            Dim SortedListNumber As Double()
            ReDim Sortedlist(ResultsID.Count - 1)
            ReDim SortedListString(ResultsID.Count - 1)
            ReDim SortedListDate(ResultsID.Count - 1)
            ReDim SortedListNumber(ResultsID.Count - 1)
            Dim Sortedcol As Integer = cbSortBy.SelectedIndex
            SortedlistRow = 0
            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                If ResultsID.Contains(Main.LibraryDataSet.Movies.Rows.Item(i).Item(0)) Then
                    Sortedlist(SortedlistRow) = i
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(Me.ColNo.Item(Sortedcol)).Equals(DBNull.Value) Then
                        If (cbSortBy.SelectedIndex = 12 Or cbSortBy.SelectedIndex = 13) Then
                            SortedListDate(SortedlistRow) = CDate(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol)))
                        ElseIf (cbSortBy.SelectedIndex = 0 Or cbSortBy.SelectedIndex = 4 Or cbSortBy.SelectedIndex = 11 Or cbSortBy.SelectedIndex = 14) Then
                            SortedListNumber(SortedlistRow) = Val(CStr(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol))).Replace(",", "."))
                        Else
                            SortedListString(SortedlistRow) = CStr(Main.LibraryDataSet.Movies.Rows.Item(i).Item(Me.ColNo.Item(Sortedcol)))
                        End If
                    End If
                    SortedlistRow += 1
                End If
            Next

            'now sort the list
            If (cbSortBy.SelectedIndex = 12 Or cbSortBy.SelectedIndex = 13) Then
                'sort the sortedlist according to the sortedlistdate list. This will sort sortedlist by date.
                System.Array.Sort(SortedListDate, Sortedlist)
            ElseIf (cbSortBy.SelectedIndex = 0 Or cbSortBy.SelectedIndex = 4 Or cbSortBy.SelectedIndex = 11 Or cbSortBy.SelectedIndex = 14) Then
                ' Unlike the simple list, this report sorts even for index 0, so ID order is
                ' numeric here.
                System.Array.Sort(SortedListNumber, Sortedlist)
            Else
                'sort the sortedlist according to the sortedlist list. This will sort sortedlist by the values of sortedlist.
                System.Array.Sort(SortedListString, Sortedlist)
            End If

            If cbSortOrder.SelectedIndex = 1 Then
                'Reverse sort
                System.Array.Reverse(Sortedlist)
                System.Array.Reverse(SortedListString)
                System.Array.Reverse(SortedListDate)
            End If

            Dim RowItems As New List(Of String)
            Dim TableCell As String = ""
            Dim Rows As New List(Of String)
            Dim FirstPage As Boolean = True
            Dim imagepath As String
            For i = 0 To ResultsID.Count - 1

                'Create a new row for the report
                RowItems.Clear()
                TableCell = ""
                imagepath = ""
                ' Column 10 holds a picture path that is appended to Database.DataPath. A null or
                ' empty value falls back to templateimg.jpg in the program folder. Every card's
                ' path, including repeats of the fallback, goes into OldPicURLs so saving can copy
                ' it.
                If Not Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(10).Equals(DBNull.Value) Then
                    If Not Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(10).ToString = "" Then
                        imagepath = Database.DataPath & Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(10).ToString
                    End If
                End If
                If imagepath = "" Then
                    imagepath = My.Computer.FileSystem.CurrentDirectory & "\templateimg.jpg"
                End If
                Me.OldPicURLs.Add(imagepath)
                For cols As Integer = 0 To Me.ColNo.Count - 1
                    If clbColumns.GetItemChecked(cols) = True Then
                        If Not Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(Me.ColNo.Item(cols)).Equals(DBNull.Value) Then
                            RowItems.Add(Main.LibraryDataSet.Movies.Rows(Sortedlist(i)).Item(Me.ColNo.Item(cols)))
                        Else
                            RowItems.Add("")
                        End If
                    End If
                Next

                If Cellcount = 1 Then
                    TableCell += "<tr>" & vbNewLine
                End If
                TableCell += Cellstart & imagepath & Cellpicend
                For j As Integer = 0 To RowItems.Count - 1
                    TableCell += "<b>" & ColumnNames.Item(j) & ": </b>" & RowItems.Item(j) & "<br>"
                Next
                ' Strips the trailing "<br>" added after the last field, if any.
                If RowItems.Count > 0 Then TableCell = TableCell.Remove(TableCell.Length - 4)
                TableCell += Cellend
                If Cellcount = 2 Then
                    TableCell += vbNewLine & "</tr>"
                End If
                ' The first page closes after 6 cards (3 rows), and each later page after 8 cards
                ' (4 rows). With 20 cards, breaks fall after cards 6 and 14. Both counts are even,
                ' so a break always follows a closed row.
                CellsSincePageBreak += 1
                If CellsSincePageBreak = 6 And FirstPage = True Then
                    CellsSincePageBreak = 0
                    FirstPage = False
                    TableCell += vbNewLine & "</table><div id=""PageBreak""></div>" & vbNewLine & "<table width=""100%"">" & vbNewLine
                End If
                If CellsSincePageBreak = 8 Then
                    CellsSincePageBreak = 0
                    TableCell += vbNewLine & "</table><div id=""PageBreak""></div>" & vbNewLine & "<table width=""100%"">" & vbNewLine
                End If
                Rows.Add(TableCell)
                ' Flips the card position so the next card either opens a new row or completes
                ' this one.
                If Cellcount = 1 Then
                    Cellcount = 2
                Else
                    Cellcount = 1
                End If
            Next
            ' With an odd result count the last row holds only one card, so a filler cell with no
            ' picture is placed beside it. For example, 5 results give rows 1–2, 3–4, then 5 with
            ' the filler.
            If (ResultsID.Count Mod 2) <> 0 Then
                'Add the last element to fill a column
                Rows.Add(Cellstart.Replace("<img src=""", "<br") & Cellpicend & Cellend)
            End If

            'Finally fit the table cell to the table
            For Each ReportCell As String In Rows
                ' Table starts as Nothing; VB string concatenation treats Nothing as an empty
                ' string, so the first append works.
                Table += ReportCell & vbNewLine
            Next

            ' The detailed template takes the same [Filter] and [Results] markers as the simple
            ' list, plus [Table] for all the cards.
            ReportHTML = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.CurrentDirectory & "\Detailedinformation.template")
            ReportHTML = ReportHTML.Replace("[Filter]", ReportFilter)
            ReportHTML = ReportHTML.Replace("[Results]", Results)
            ReportHTML = ReportHTML.Replace("[Table]", Table)

        End If

        ' The statistics report shows totals, the highest and lowest rated film, and bar graphs of
        ' film counts per genre, actor, director and year. Each graph is drawn only when its entry
        ' in clbColumns is checked.
        If Me.lbReports.SelectedIndex() = 2 Then
            'Statistics report
            Dim Moviecount As Integer
            Dim Genrecount As Integer
            Dim Timecounthours As Integer
            Dim Timecountminutes As Integer
            Dim HighestRankedMovie As String = ""
            Dim HighestRank As Decimal = 0
            Dim LowestRankedMovie As String = ""
            ' HighestRank starts at 0 and LowestRank at 9999, so the first numeric rating replaces
            ' both. If none of the results has a numeric rating, the page shows these start values
            ' with empty film names.
            Dim LowestRank As Decimal = 9999

            'First find the highest ranked movie
            Moviecount = ResultsID.Count
            Dim GenreList As New List(Of String)
            Dim ActorList As New List(Of String)
            Dim DirectorList As New List(Of String)
            Dim YearList As New List(Of String)

            ' The first pass over the results collects raw genre, actor, director and year names
            ' and sums durations. The column numbers follow AddCol: 1 name, 2 year, 3 genre, 5
            ' rating, 6 actors, 7 director, 14 duration.
            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                If ResultsID.Contains(Main.LibraryDataSet.Movies.Rows(i).Item(0)) Then
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(3).Equals(DBNull.Value) Then
                        If Not Main.LibraryDataSet.Movies.Rows(i).Item(3).ToString = "" Then
                            ' Genres and actors are comma-separated lists; "Action, Drama" splits
                            ' into "Action" and " Drama", and the leading space is removed further
                            ' down. Directors are kept as the whole field.
                            GenreList.AddRange(Main.LibraryDataSet.Movies.Rows(i).Item(3).ToString.Split(","))
                        End If
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(14).Equals(DBNull.Value) Then
                        ' Durations that are not numeric are skipped; the total is in minutes.
                        If IsNumeric(Main.LibraryDataSet.Movies.Rows(i).Item(14).ToString) Then Timecountminutes += CDbl(Main.LibraryDataSet.Movies.Rows(i).Item(14).ToString)
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(5).Equals(DBNull.Value) Then
                        If IsNumeric(Main.LibraryDataSet.Movies.Rows(i).Item(5).ToString) Then
                            ' The strict comparison keeps the first film in table order when
                            ' ratings tie. A rating is stored as "7,5", read as 7.5 whatever the
                            ' decimal separator.
                            If Val(Main.LibraryDataSet.Movies.Rows(i).Item(5).ToString.Replace(",", ".")) > HighestRank Then
                                HighestRank = CDec(Val(Main.LibraryDataSet.Movies.Rows(i).Item(5).ToString.Replace(",", ".")))
                                ' The film is shown as its name, followed by the year in
                                ' parentheses when a year is present, such as "Name (1999)".
                                HighestRankedMovie = Main.LibraryDataSet.Movies.Rows(i).Item(1).ToString
                                If Not Main.LibraryDataSet.Movies.Rows(i).Item(2).Equals(DBNull.Value) Then
                                    HighestRankedMovie += " (" & Main.LibraryDataSet.Movies.Rows(i).Item(2).ToString & ")"
                                End If
                            End If
                            If Val(Main.LibraryDataSet.Movies.Rows(i).Item(5).ToString.Replace(",", ".")) < LowestRank Then
                                LowestRank = CDec(Val(Main.LibraryDataSet.Movies.Rows(i).Item(5).ToString.Replace(",", ".")))
                                LowestRankedMovie = Main.LibraryDataSet.Movies.Rows(i).Item(1).ToString
                                If Not Main.LibraryDataSet.Movies.Rows(i).Item(2).Equals(DBNull.Value) Then
                                    LowestRankedMovie += " (" & Main.LibraryDataSet.Movies.Rows(i).Item(2).ToString & ")"
                                End If
                            End If
                        End If
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(6).Equals(DBNull.Value) Then
                        If Not Main.LibraryDataSet.Movies.Rows(i).Item(6).ToString = "" Then
                            ActorList.AddRange(Main.LibraryDataSet.Movies.Rows(i).Item(6).ToString.Split(","))
                        End If
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(7).Equals(DBNull.Value) Then
                        If Not Main.LibraryDataSet.Movies.Rows(i).Item(7).ToString = "" Then
                            DirectorList.Add(Main.LibraryDataSet.Movies.Rows(i).Item(7).ToString)
                        End If
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(2).Equals(DBNull.Value) Then
                        If IsNumeric(Main.LibraryDataSet.Movies.Rows(i).Item(2).ToString) Then
                            YearList.Add(Main.LibraryDataSet.Movies.Rows(i).Item(2).ToString)
                        End If
                    End If
                End If
            Next

            'Remove the ' ' at the beginning of the items.
            For i = 0 To GenreList.Count - 1
                ' Removes only one leading space from each name.
                If GenreList.Item(i).StartsWith(" ") Then
                    GenreList.Item(i) = GenreList.Item(i).Remove(0, 1)
                End If
            Next
            Dim GenreSortedList() As String
            ' Distinct followed by Sort gives unique names in alphabetical order. Genrecount is
            ' the number of distinct genres, printed on the page.
            GenreSortedList = GenreList.Distinct.ToArray
            System.Array.Sort(GenreSortedList)
            Genrecount = GenreSortedList.Count
            ' Each count array has one slot per distinct name at the same index. An empty name
            ' list gives a zero-length array.
            Dim GenreSortedCount(GenreSortedList.Count - 1) As Integer
            For i = 0 To GenreSortedList.Count - 1
                GenreSortedCount(i) = 0
            Next

            ' Splits the minute total into hours and minutes, so 245 minutes gives 4 hours and 5
            ' minutes.
            Timecounthours = CInt(Math.Floor(Timecountminutes / 60))
            Timecounthours = Math.Floor(Timecounthours)
            Timecountminutes -= Timecounthours * 60


            'Remove the ' ' at the beginning of the items.
            For i = 0 To ActorList.Count - 1
                If ActorList.Item(i).StartsWith(" ") Then
                    ActorList.Item(i) = ActorList.Item(i).Remove(0, 1)
                End If
            Next
            Dim ActorSortedList() As String
            ActorSortedList = ActorList.Distinct.ToArray
            System.Array.Sort(ActorSortedList)
            Dim ActorSortedCount(ActorSortedList.Count - 1) As Integer
            For i = 0 To ActorSortedList.Count - 1
                ActorSortedCount(i) = 0
            Next

            'Remove the ' ' at the beginning of the items.
            For i = 0 To DirectorList.Count - 1
                If DirectorList.Item(i).StartsWith(" ") Then
                    DirectorList.Item(i) = DirectorList.Item(i).Remove(0, 1)
                End If
            Next
            Dim DirectorSortedList() As String
            DirectorSortedList = DirectorList.Distinct.ToArray
            System.Array.Sort(DirectorSortedList)
            Dim DirectorSortedCount(DirectorSortedList.Count - 1) As Integer
            For i = 0 To DirectorSortedList.Count - 1
                DirectorSortedCount(i) = 0
            Next

            'Remove the ' ' at the beginning of the items.
            For i = 0 To YearList.Count - 1
                If YearList.Item(i).StartsWith(" ") Then
                    YearList.Item(i) = YearList.Item(i).Remove(0, 1)
                End If
            Next
            Dim YearSortedList() As String
            YearSortedList = YearList.Distinct.ToArray
            System.Array.Sort(YearSortedList)
            Dim YearSortedCount(YearSortedList.Count - 1) As Integer
            For i = 0 To YearSortedList.Count - 1
                YearSortedCount(i) = 0
            Next

            ' The second pass counts, for each distinct name, the result films whose field
            ' contains that name. Matching uses String.Contains on the raw field, not equality
            ' with a split item. Each name comes from some film's field, so every count is at
            ' least 1.
            For i = 0 To Main.LibraryDataSet.Movies.Rows.Count - 1
                If ResultsID.Contains(Main.LibraryDataSet.Movies.Rows(i).Item(0)) Then
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(3).Equals(DBNull.Value) Then
                        For j = 0 To GenreSortedList.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(i).Item(3).ToString.Contains(GenreSortedList(j)) Then
                                GenreSortedCount(j) += 1
                            End If
                        Next
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(6).Equals(DBNull.Value) Then
                        For j = 0 To ActorSortedList.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(i).Item(6).ToString.Contains(ActorSortedList(j)) Then
                                ActorSortedCount(j) += 1
                            End If
                        Next
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(7).Equals(DBNull.Value) Then
                        For j = 0 To DirectorSortedList.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(i).Item(7).ToString.Contains(DirectorSortedList(j)) Then
                                DirectorSortedCount(j) += 1
                            End If
                        Next
                    End If
                    If Not Main.LibraryDataSet.Movies.Rows(i).Item(2).Equals(DBNull.Value) Then
                        For j = 0 To YearSortedList.Count - 1
                            If Main.LibraryDataSet.Movies.Rows(i).Item(2).ToString.Contains(YearSortedList(j)) Then
                                YearSortedCount(j) += 1
                            End If
                        Next
                    End If
                End If
            Next

            ' "Numeric" (index 0) orders names by ascending count and carries the names along.
            ' "Alphabetic" keeps the alphabetical order from the earlier sort. Descending then
            ' reverses each count and name pair together, so names still match their counts.
            If cbSortBy.SelectedIndex = 0 Then
                System.Array.Sort(GenreSortedCount, GenreSortedList)
                System.Array.Sort(ActorSortedCount, ActorSortedList)
                System.Array.Sort(DirectorSortedCount, DirectorSortedList)
                System.Array.Sort(YearSortedCount, YearSortedList)
            End If
            If cbSortOrder.SelectedIndex = 1 Then
                'Sort descending
                System.Array.Reverse(GenreSortedCount)
                System.Array.Reverse(GenreSortedList)
                System.Array.Reverse(ActorSortedCount)
                System.Array.Reverse(ActorSortedList)
                System.Array.Reverse(DirectorSortedCount)
                System.Array.Reverse(DirectorSortedList)
                System.Array.Reverse(YearSortedCount)
                System.Array.Reverse(YearSortedList)
            End If

            'Now let start on the template
            Dim Graph As String
            ' The row templates differ only in the "first" and "last" classes. Their [name],
            ' [value] and [width] markers are filled per row, and [title] names the graph.
            Dim GraphTemplate As String = "<h3>[title]</h3>" & vbNewLine & "<table cellspacing=""0"" cellpadding=""0"" width=""100%"">" & vbNewLine
            Dim GraphRowFirstTemplate As String = "<tr>" & vbNewLine & "<td width=""220px"" class=""first"">[name]</td>" & vbNewLine & "<td class=""value first""><img src=""bar.png"" width=""[width]%"" height=""16"" />[value]</td>" & vbNewLine & "</tr>" & vbNewLine
            Dim GraphRowTemplate As String = "<tr>" & vbNewLine & "<td width=""220px"">[name]</td>" & vbNewLine & "<td class=""value""><img src=""bar.png"" width=""[width]%"" height=""16"" />[value]</td>" & vbNewLine & "</tr>" & vbNewLine
            Dim GraphRowLastTemplate As String = "<tr>" & vbNewLine & "<td width=""220px"">[name]</td>" & vbNewLine & "<td class=""value last""><img src=""bar.png"" width=""[width]%"" height=""16"" />[value]</td>" & vbNewLine & "</tr>" & vbNewLine
            Dim GraphEndTemplate As String = "</table>" & vbNewLine
            Dim Graphs As String = ""
            ' Divides the largest count by 90, so the biggest bar is drawn at 90% width. For
            ' example, a maximum of 12 gives a divisor of 0.1333, and a count of 4 gives 4 /
            ' 0.1333 = 30%. The Count > 0 check ensures row 0 exists, and since every count is at
            ' least 1 the divisor is never zero.
            If clbColumns.GetItemChecked(0) AndAlso GenreSortedList.Count > 0 Then
                Dim MaxCount As Decimal = 0
                For Each Count As Integer In GenreSortedCount
                    If Count > MaxCount Then MaxCount = Count
                Next
                MaxCount = MaxCount / 90
                Graphs += GraphTemplate.Replace("[title]", "Number of movies pr Genre")
                Graph = GraphRowFirstTemplate
                Graph = Graph.Replace("[name]", GenreSortedList(0))
                Graph = Graph.Replace("[value]", CStr(GenreSortedCount(0)))
                Graph = Graph.Replace("[width]", CStr(Math.Round(GenreSortedCount(0) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                Graphs += Graph
                ' The first and last rows use their own templates so they get the "first" and
                ' "last" classes. This loop covers the rows in between; a single label is only
                ' the first row.
                For i As Integer = 1 To GenreSortedList.Count - 2
                    Graph = GraphRowTemplate
                    Graph = Graph.Replace("[name]", GenreSortedList(i))
                    Graph = Graph.Replace("[value]", CStr(GenreSortedCount(i)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(GenreSortedCount(i) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                Next
                If GenreSortedList.Count > 1 Then
                    Graph = GraphRowLastTemplate
                    Graph = Graph.Replace("[name]", GenreSortedList(GenreSortedList.Count - 1))
                    Graph = Graph.Replace("[value]", CStr(GenreSortedCount(GenreSortedList.Count - 1)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(GenreSortedCount(GenreSortedList.Count - 1) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                End If
                Graphs += GraphEndTemplate
            End If
            ' Same layout and width scaling as the genre graph, applied to actors when the second
            ' entry is checked.
            If clbColumns.GetItemChecked(1) AndAlso ActorSortedList.Count > 0 Then
                Dim MaxCount As Decimal = 0
                For Each Count As Integer In ActorSortedCount
                    If Count > MaxCount Then MaxCount = Count
                Next
                MaxCount = MaxCount / 90
                Graphs += GraphTemplate.Replace("[title]", "Number of movies pr Actor")
                Graph = GraphRowFirstTemplate
                Graph = Graph.Replace("[name]", ActorSortedList(0))
                Graph = Graph.Replace("[value]", CStr(ActorSortedCount(0)))
                Graph = Graph.Replace("[width]", CStr(Math.Round(ActorSortedCount(0) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                Graphs += Graph
                For i As Integer = 1 To ActorSortedList.Count - 2
                    Graph = GraphRowTemplate
                    Graph = Graph.Replace("[name]", ActorSortedList(i))
                    Graph = Graph.Replace("[value]", CStr(ActorSortedCount(i)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(ActorSortedCount(i) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                Next
                If ActorSortedList.Count > 1 Then
                    Graph = GraphRowLastTemplate
                    Graph = Graph.Replace("[name]", ActorSortedList(ActorSortedList.Count - 1))
                    Graph = Graph.Replace("[value]", CStr(ActorSortedCount(ActorSortedList.Count - 1)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(ActorSortedCount(ActorSortedList.Count - 1) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                End If
                Graphs += GraphEndTemplate
            End If
            ' Same layout as above, applied to directors when the third entry is checked.
            If clbColumns.GetItemChecked(2) AndAlso DirectorSortedList.Count > 0 Then
                Dim MaxCount As Decimal = 0
                For Each Count As Integer In DirectorSortedCount
                    If Count > MaxCount Then MaxCount = Count
                Next
                MaxCount = MaxCount / 90
                Graphs += GraphTemplate.Replace("[title]", "Number of movies pr Director")
                Graph = GraphRowFirstTemplate
                Graph = Graph.Replace("[name]", DirectorSortedList(0))
                Graph = Graph.Replace("[value]", CStr(DirectorSortedCount(0)))
                Graph = Graph.Replace("[width]", CStr(Math.Round(DirectorSortedCount(0) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                Graphs += Graph
                For i As Integer = 1 To DirectorSortedList.Count - 2
                    Graph = GraphRowTemplate
                    Graph = Graph.Replace("[name]", DirectorSortedList(i))
                    Graph = Graph.Replace("[value]", CStr(DirectorSortedCount(i)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(DirectorSortedCount(i) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                Next
                If DirectorSortedList.Count > 1 Then
                    Graph = GraphRowLastTemplate
                    Graph = Graph.Replace("[name]", DirectorSortedList(DirectorSortedList.Count - 1))
                    Graph = Graph.Replace("[value]", CStr(DirectorSortedCount(DirectorSortedList.Count - 1)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(DirectorSortedCount(DirectorSortedList.Count - 1) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                End If
                Graphs += GraphEndTemplate
            End If
            ' Same layout as above, applied to years when the fourth entry is checked.
            If clbColumns.GetItemChecked(3) AndAlso YearSortedList.Count > 0 Then
                Dim MaxCount As Decimal = 0
                For Each Count As Integer In YearSortedCount
                    If Count > MaxCount Then MaxCount = Count
                Next
                MaxCount = MaxCount / 90
                Graphs += GraphTemplate.Replace("[title]", "Number of movies pr Years")
                Graph = GraphRowFirstTemplate
                Graph = Graph.Replace("[name]", YearSortedList(0))
                Graph = Graph.Replace("[value]", CStr(YearSortedCount(0)))
                Graph = Graph.Replace("[width]", CStr(Math.Round(YearSortedCount(0) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                Graphs += Graph
                For i As Integer = 1 To YearSortedList.Count - 2
                    Graph = GraphRowTemplate
                    Graph = Graph.Replace("[name]", YearSortedList(i))
                    Graph = Graph.Replace("[value]", CStr(YearSortedCount(i)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(YearSortedCount(i) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                Next
                If YearSortedList.Count > 1 Then
                    Graph = GraphRowLastTemplate
                    Graph = Graph.Replace("[name]", YearSortedList(YearSortedList.Count - 1))
                    Graph = Graph.Replace("[value]", CStr(YearSortedCount(YearSortedList.Count - 1)))
                    Graph = Graph.Replace("[width]", CStr(Math.Round(YearSortedCount(YearSortedList.Count - 1) / MaxCount, 0, MidpointRounding.AwayFromZero)))
                    Graphs += Graph
                End If
                Graphs += GraphEndTemplate
            End If

            'Put in the graph bars image URL
            Graphs = Graphs.Replace("bar.png", My.Computer.FileSystem.CurrentDirectory & "\bar.png")

            'Add image URL to list
            Me.OldPicURLs.Add(My.Computer.FileSystem.CurrentDirectory & "\bar.png")

            'Finally put the HTML together
            ReportHTML = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.CurrentDirectory & "\statistics.template")
            ' Fills the markers of statistics.template. The ranks go through CStr, so their
            ' decimal separator follows the current culture.
            ReportHTML = ReportHTML.Replace("[movies]", CStr(Moviecount))
            ReportHTML = ReportHTML.Replace("[Filter]", ReportFilter)
            ReportHTML = ReportHTML.Replace("[Results]", Results)
            ReportHTML = ReportHTML.Replace("[genres]", CStr(Genrecount))
            ReportHTML = ReportHTML.Replace("[hours]", CStr(Timecounthours))
            ReportHTML = ReportHTML.Replace("[minutes]", CStr(Timecountminutes))
            ReportHTML = ReportHTML.Replace("[HighestRankedMovie]", HighestRankedMovie)
            ReportHTML = ReportHTML.Replace("[HighestRank]", CStr(HighestRank))
            ReportHTML = ReportHTML.Replace("[LowestRankedMovie]", LowestRankedMovie)
            ReportHTML = ReportHTML.Replace("[LowestRank]", CStr(LowestRank))
            ReportHTML = ReportHTML.Replace("[graphs]", Graphs)
        End If

        'Write out the report
        WebBrowser1.DocumentText = ReportHTML

    End Sub

    ''' <summary>
    ''' Rebuilds the three column lists, the checkbox list and the sort choices for the selected
    ''' report, and resets the sort order to ascending. btnPrint_Click relies on these positions
    ''' when it reads the checked columns and sort index.
    ''' </summary>
    Private Sub lbReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbReports.SelectedIndexChanged
        ColNames.Clear()
        ColNo.Clear()
        ColDeafault.Clear()
        clbColumns.Items.Clear()
        cbSortBy.Items.Clear()
        cbSortOrder.Text = "Ascending"

        If lbReports.SelectedIndex = 0 Then
            ' Positions in this list are the cbSortBy indices tested in btnPrint_Click: 0 ID, 4
            ' Rating, 11 Duration, 12 and 13 the dates, 14 Times Played. The second argument is
            ' the Movies table column.
            AddCol("ID", 0, False)
            AddCol("Name", 1, True)
            AddCol("Release Year", 2, True)
            AddCol("Genre", 3, True)
            AddCol("Rating", 5, True)
            AddCol("Actors", 6, False)
            AddCol("Director", 7, False)
            AddCol("IMDB ID", 8, False)
            AddCol("Filepath", 9, False)
            AddCol("Media", 11, True)
            AddCol("Location", 13, False)
            AddCol("Duration", 14, False)
            AddCol("Added", 15, False)
            AddCol("Last Played", 16, False)
            AddCol("Times Played", 17, False)
            clbColumns.Items.AddRange(ColNames.ToArray)
            For i = 0 To clbColumns.Items.Count - 1
                If ColDeafault.Item(i) = True Then
                    clbColumns.SetItemChecked(i, True)
                End If
            Next
            cbSortBy.Items.AddRange(ColNames.ToArray)
            cbSortBy.Text = "ID"
        End If

        If lbReports.SelectedIndex = 1 Then
            AddCol("ID", 0, False)
            AddCol("Name", 1, True)
            AddCol("Release Year", 2, True)
            AddCol("Genre", 3, True)
            AddCol("Rating", 5, True)
            AddCol("Actors", 6, False)
            AddCol("Director", 7, False)
            AddCol("IMDB ID", 8, False)
            AddCol("Filepath", 9, False)
            AddCol("Media", 11, True)
            AddCol("Location", 13, False)
            AddCol("Duration", 14, False)
            AddCol("Added", 15, False)
            AddCol("Last Played", 16, False)
            AddCol("Times Played", 17, False)
            ' Plot is added last, so it leaves sort indices 0 to 14 identical to the simple list.
            AddCol("Plot", 4, True)
            clbColumns.Items.AddRange(ColNames.ToArray)
            For i = 0 To clbColumns.Items.Count - 1
                If ColDeafault.Item(i) = True Then
                    clbColumns.SetItemChecked(i, True)
                End If
            Next
            cbSortBy.Items.AddRange(ColNames.ToArray)
            cbSortBy.Text = "ID"
        End If

        If lbReports.SelectedIndex = 2 Then
            ' All four entries point at column 0. Only their checked state at positions 0 to 3 is
            ' read, and it chooses which graphs are drawn.
            AddCol("Number of movies pr Genre", 0, True)
            AddCol("Number of movies pr Actor", 0, True)
            AddCol("Number of movies pr Director", 0, True)
            AddCol("Number of movies pr Year", 0, True)
            clbColumns.Items.AddRange(ColNames.ToArray)
            For i = 0 To clbColumns.Items.Count - 1
                If ColDeafault.Item(i) = True Then
                    clbColumns.SetItemChecked(i, True)
                End If
            Next
            ' "Numeric" is index 0, which btnPrint_Click treats as sorting by count. The default
            ' of Descending puts the most frequent names first.
            cbSortBy.Items.Add("Numeric")
            cbSortBy.Items.Add("Alphabetic")
            cbSortBy.Text = "Numeric"
            cbSortOrder.Text = "Descending"
        End If
    End Sub

    ''' <summary>
    ''' Appends one entry to each of the three lists, keeping them the same length and
    ''' index-aligned.
    ''' </summary>
    Sub AddCol(ByVal Name As String, ByVal NO As Integer, ByVal Deafault As Boolean)
        ColNames.Add(Name)
        ColNo.Add(NO)
        ColDeafault.Add(Deafault)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the form; the report settings are rebuilt on the next load.
        Me.Close()
    End Sub

    Private Sub ButtonSpecAny1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny1.Click
        ' Opens the help page's Reports section in the default browser.
        System.Diagnostics.Process.Start("http://help.example/mymovielibrary/help.php?section=Reports")
    End Sub
End Class
