' Positions the main form's sixteen toolbar buttons to fit the panel width and moves the ones that
' do not fit into the ContextTools menu. It also applies one of three Krypton palettes with
' matching colours, and reads and writes named rows of the Settings table. It fills the library
' dataset once, and handles clicks, double clicks and arrow keys in the movie grid. Both settings
' helpers call ConnectToDB first, so the Settings table is filled before its rows are scanned. The
' grid handlers share SelectedRow and RowID, and each one that finds a movie passes RowID to
' ShowDetailedValues.
Imports Ionic.Zip

Imports ComponentFactory.Krypton.Toolkit

Partial Public Class Main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'dim variables


    Public Sub RearangeButtons()
        'caliculate number of buttons to place
        If ButtonArangement.Count > 0 Then

            'Find whats the largest size allowed
            Dim numButtons As Double
            ' numButtons starts as the panel width in pixels and becomes the number of 81-pixel
            ' slots that fit side by side; every button is placed at its slot index times 81.
            numButtons = PanelButtons.Width
            numButtons = (numButtons / 81)

            ' Floor drops a partly fitting slot, so a button is never shown cut off; for example,
            ' a width of 500 gives 6.17, which becomes 6 slots at x = 0, 81, … 405.
            numButtons = Math.Floor(numButtons)

            ' There are only sixteen buttons, so more slots than that would change nothing; the
            ' cap also bounds the menu test further down.
            If numButtons > 16 Then
                numButtons = 16
            End If


            'Loop through button positions to set them
            Dim LoopCount As Integer
            ' ButtonArangement(k) is the slot chosen for button k. Each loop finds the LoopCount
            ' equal to that slot and shows the button there if the slot is below numButtons;
            ' otherwise it parks the button at 0,0 hidden. A slot outside 0–15 matches no
            ' LoopCount and leaves the button as it was. The loops read entries 0 to 15, so the
            ' list needs sixteen entries whenever it is not empty.
            For LoopCount = 0 To 15
                If ButtonArangement(0) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnAddMovie.Location = New Point(LoopCount * 81, 0)
                        btnAddMovie.Visible = True
                    Else
                        btnAddMovie.Location = New Point(0, 0)
                        btnAddMovie.Visible = False
                    End If

                End If
            Next

            ' Same placement for button index 1; each following loop repeats it for the next
            ' index, up to 15.
            For LoopCount = 0 To 15
                If ButtonArangement(1) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnAddFolder.Location = New Point(LoopCount * 81, 0)
                        btnAddFolder.Visible = True
                    Else
                        btnAddFolder.Location = New Point(0, 0)
                        btnAddFolder.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(2) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnSearch.Location = New Point(LoopCount * 81, 0)
                        btnSearch.Visible = True
                    Else
                        btnSearch.Location = New Point(0, 0)
                        btnSearch.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(3) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnPlayMovie.Location = New Point(LoopCount * 81, 0)
                        btnPlayMovie.Visible = True
                    Else
                        btnPlayMovie.Location = New Point(0, 0)
                        btnPlayMovie.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(4) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnIMDB.Location = New Point(LoopCount * 81, 0)
                        btnIMDB.Visible = True
                    Else
                        btnIMDB.Location = New Point(0, 0)
                        btnIMDB.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(5) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnEditMovie.Location = New Point(LoopCount * 81, 0)
                        btnEditMovie.Visible = True
                    Else
                        btnEditMovie.Location = New Point(0, 0)
                        btnEditMovie.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(6) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnDelete.Location = New Point(LoopCount * 81, 0)
                        btnDelete.Visible = True
                    Else
                        btnDelete.Location = New Point(0, 0)
                        btnDelete.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(7) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnAddToList.Location = New Point(LoopCount * 81, 0)
                        btnAddToList.Visible = True
                    Else
                        btnAddToList.Location = New Point(0, 0)
                        btnAddToList.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(8) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnReports.Location = New Point(LoopCount * 81, 0)
                        btnReports.Visible = True
                    Else
                        btnReports.Location = New Point(0, 0)
                        btnReports.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(9) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnRent.Location = New Point(LoopCount * 81, 0)
                        btnRent.Visible = True
                    Else
                        btnRent.Location = New Point(0, 0)
                        btnRent.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(10) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnBackup.Location = New Point(LoopCount * 81, 0)
                        btnBackup.Visible = True
                    Else
                        btnBackup.Location = New Point(0, 0)
                        btnBackup.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(11) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnRestore.Location = New Point(LoopCount * 81, 0)
                        btnRestore.Visible = True
                    Else
                        btnRestore.Location = New Point(0, 0)
                        btnRestore.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(12) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnFindIMDBID.Location = New Point(LoopCount * 81, 0)
                        btnFindIMDBID.Visible = True
                    Else
                        btnFindIMDBID.Location = New Point(0, 0)
                        btnFindIMDBID.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(13) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnUpdate.Location = New Point(LoopCount * 81, 0)
                        btnUpdate.Visible = True
                    Else
                        btnUpdate.Location = New Point(0, 0)
                        btnUpdate.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(14) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnImport.Location = New Point(LoopCount * 81, 0)
                        btnImport.Visible = True
                    Else
                        btnImport.Location = New Point(0, 0)
                        btnImport.Visible = False
                    End If

                End If
            Next

            For LoopCount = 0 To 15
                If ButtonArangement(15) = LoopCount Then
                    If numButtons > LoopCount Then
                        btnExport.Location = New Point(LoopCount * 81, 0)
                        btnExport.Visible = True
                    Else
                        btnExport.Location = New Point(0, 0)
                        btnExport.Visible = False
                    End If

                End If
            Next


            ' Create dropdown menu for the ones off screen
            'create variables
            Dim mySelectedItem As ToolStripMenuItem

            'delete items from context menu
            ContextTools.Items.Clear()

            'loop through items
            For menuPosition = 0 To ButtonArangement.Count - 1
                ' The outer loop walks slot numbers in order and the inner loop finds the buttons
                ' in each slot, so menu items appear sorted by slot. With 6 visible slots, buttons
                ' in slots 6, 7 and 8 become the first, second and third items. If two buttons
                ' share a slot, both are added, in button-index order.
                For arraRange = 0 To ButtonArangement.Count - 1
                    ' menuPosition >= numButtons selects exactly the slots the placement loops
                    ' hid, so every hidden button in slots 0–15 gets a menu item and no shown
                    ' button does.
                    If ButtonArangement(arraRange) = menuPosition And menuPosition >= numButtons Then
                        'load button information
                        mySelectedItem = New ToolStripMenuItem
                        ' ButtonText, ButtonName and ButtonIcon are read with the same index as
                        ' ButtonArangement, so they must hold one entry per button in the same
                        ' order.
                        mySelectedItem.Text = ButtonText(arraRange)
                        mySelectedItem.Name = ButtonName(arraRange) & "TS"
                        ' Tag keeps the button index, so a handler can tell which button an item
                        ' stands for.
                        mySelectedItem.Tag = arraRange
                        mySelectedItem.Image = ButtonIcon(arraRange)

                        'monitor things that are clicked
                        If ButtonName(arraRange) = "btnAddMovie" Then AddHandler mySelectedItem.Click, AddressOf btnAddMovie_Click
                        ' The Click handler is chosen by matching ButtonName against these sixteen
                        ' names, so an item whose name matches none of them is added without a
                        ' handler. Items are rebuilt after every Clear, so handlers are never
                        ' attached twice to one item.
                        If ButtonName(arraRange) = "btnAddFolder" Then AddHandler mySelectedItem.Click, AddressOf btnAddFolder_Click
                        If ButtonName(arraRange) = "btnSearch" Then AddHandler mySelectedItem.Click, AddressOf btnSearch_Click
                        If ButtonName(arraRange) = "btnPlayMovie" Then AddHandler mySelectedItem.Click, AddressOf btnPlayMovie_Click
                        If ButtonName(arraRange) = "btnIMDB" Then AddHandler mySelectedItem.Click, AddressOf btnIMDB_Click
                        If ButtonName(arraRange) = "btnEditMovie" Then AddHandler mySelectedItem.Click, AddressOf btnEditMovie_Click
                        If ButtonName(arraRange) = "btnDelete" Then AddHandler mySelectedItem.Click, AddressOf btnDelete_Click
                        If ButtonName(arraRange) = "btnAddToList" Then AddHandler mySelectedItem.Click, AddressOf btnAddToList_Click
                        If ButtonName(arraRange) = "btnReports" Then AddHandler mySelectedItem.Click, AddressOf btnReports_Click
                        If ButtonName(arraRange) = "btnRent" Then AddHandler mySelectedItem.Click, AddressOf btnRent_Click
                        If ButtonName(arraRange) = "btnBackup" Then AddHandler mySelectedItem.Click, AddressOf btnBackup_Click
                        If ButtonName(arraRange) = "btnRestore" Then AddHandler mySelectedItem.Click, AddressOf btnRestore_Click
                        If ButtonName(arraRange) = "btnFindIMDBID" Then AddHandler mySelectedItem.Click, AddressOf btnFindIMDBID_Click
                        If ButtonName(arraRange) = "btnUpdate" Then AddHandler mySelectedItem.Click, AddressOf btnUpdate_Click
                        If ButtonName(arraRange) = "btnImport" Then AddHandler mySelectedItem.Click, AddressOf btnImport_Click
                        If ButtonName(arraRange) = "btnExport" Then AddHandler mySelectedItem.Click, AddressOf btnExport_Click

                        'load button to context menu
                        ContextTools.Items.Add(mySelectedItem)

                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Skin numbers 0, 1 and 2 set the palette and the five Skin colours; any other number leaves
    ''' them as they were, but the steps after the three blocks still repaint the controls with the
    ''' current colours.
    ''' </summary>
    Public Sub ChangeSkin(ByVal SkinNumber As Integer)
        'set pallet
        If SkinNumber = 0 Then
            KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
            SkinBackColor = Color.FromArgb(187, 206, 230)
            SkinActiveColor = Color.FromArgb(153, 180, 209)
            SkinInactive1Color = Color.FromArgb(215, 228, 242)
            SkinInactive2Color = Color.FromArgb(191, 205, 219)
            SkinSelectionColor = Color.FromArgb(218, 231, 245)
        End If
        If SkinNumber = 1 Then
            KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
            SkinBackColor = Color.FromArgb(227, 230, 232)
            SkinActiveColor = Color.FromArgb(171, 171, 171)
            SkinInactive1Color = Color.FromArgb(242, 243, 245)
            SkinInactive2Color = Color.FromArgb(207, 212, 218)
            SkinSelectionColor = Color.FromArgb(224, 227, 230)
        End If
        If SkinNumber = 2 Then
            KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
            SkinBackColor = Color.FromArgb(252, 252, 252)
            SkinActiveColor = Color.FromArgb(171, 171, 171)
            SkinInactive1Color = Color.FromArgb(255, 255, 255)
            SkinInactive2Color = Color.FromArgb(240, 240, 240)
            SkinSelectionColor = Color.FromArgb(153, 204, 255)
        End If

        'Main background color 
        Me.BackColor = SkinBackColor

        'Main Color for movie list
        dgMovieList.StateCommon.Background.Color1 = SkinInactive1Color
        ' The list area, its header group and the search group all share the lightest colour, so
        ' the grid blends with its frame.
        KryptonHeaderGroup2.StateCommon.Back.Color1 = SkinInactive1Color

        GroupSearch.StateCommon.Back.Color1 = SkinInactive1Color

        'Main Color for movie details
        PictureBox1.BackColor = SkinActiveColor
        ' The picture box and details panel use the active colour, which marks the details area
        ' apart from the list.
        KryptonPanel1.StateCommon.Color1 = SkinActiveColor

        'second Color for movief details
        tbPlot.StateCommon.Back.Color1 = SkinInactive2Color
        ' Plot and notes boxes take the second inactive colour, one step darker than the list in
        ' each palette, for example 191,205,219 against 215,228,242 for skin 0.
        tbNotes.StateCommon.Back.Color1 = SkinInactive2Color

        'Main BG for cell colors
        dgMovieList.RowsDefaultCellStyle.SelectionBackColor = SkinSelectionColor

    End Sub


    ''' <summary>
    ''' Updates every Settings row whose column 1 equals the name. If no row has that name, nothing
    ''' is written. New names get a row only through ReadFromSettingsDatabase, so a value is stored
    ''' only after that name has been read at least once.
    ''' </summary>
    Public Sub WriteToSettingsDatabase(ByVal SettingsVariable As String, ByVal SettingsValue As String)

        Call ConnectToDB()


        For i = 0 To LibraryDataSet.Settings.Rows.Count - 1

            If LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                ' Each match is written at once with Update and the table is refilled, so the
                ' in-memory rows keep matching the database after every change.
                Dim editRow As LibraryDataSet.SettingsRow = LibraryDataSet.Settings.Rows(i)

                editRow.SettingsValue = SettingsValue

                SettingsTableAdapter.Update(editRow)
                SettingsTableAdapter.Fill(Me.LibraryDataSet.Settings)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Has no As clause, so it returns Object: the stored column-2 value, or the default. Callers
    ''' compare the result as a string, as the double-click handler does.
    ''' </summary>
    Public Function ReadFromSettingsDatabase(ByVal SettingsVariable As String, ByVal DeafaltValue As String)
        Call ConnectToDB()
        Dim SettingsValue As Object = ""

        Dim Exists As Boolean = False
        ' The scan does not stop at the first match, so if two rows share a name, the last one's
        ' value is returned.
        For i = 0 To LibraryDataSet.Settings.Rows.Count - 1

            If LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                Exists = True
                SettingsValue = LibraryDataSet.Settings.Rows(i).Item(2)

            End If

        Next

        ' A missing name is stored with its default and the default is returned. For example, the
        ' first call with "DoubbleclickAction" and "Play Movie" inserts that row, and later calls
        ' return whatever value has since been saved.
        If Exists = False Then
            SettingsValue = DeafaltValue
            Dim newRow As LibraryDataSet.SettingsRow = LibraryDataSet.Settings.NewSettingsRow
            newRow.SettingsVariable = SettingsVariable
            newRow.SettingsValue = DeafaltValue
            LibraryDataSet.Settings.Rows.Add(newRow)

            SettingsTableAdapter.Update(newRow)
            ' Refilling after the insert brings back the row as the database stored it, so later
            ' scans see the saved row.
            SettingsTableAdapter.Fill(Me.LibraryDataSet.Settings)

        End If

        Return SettingsValue
    End Function
    ''' <summary>
    ''' Points the table adapters at Library.mdb in Database.DataPath (the |DataDirectory| of their
    ''' connection string) and fills the tables. Only the first call does this.
    ''' </summary>
    Public Sub ConnectToDB()
        If DBconnected Then Return
        ' This must run before any adapter opens a connection, because the connection string
        ' resolves |DataDirectory| only when it is opened.
        AppDomain.CurrentDomain.SetData("DataDirectory", Database.DataPath)
        If LibraryDataSet Is Nothing Then LibraryDataSet = New LibraryDataSet
        ' If() keeps an adapter that already exists and creates one only when the field is
        ' Nothing.
        MoviesTableAdapter = If(MoviesTableAdapter, New LibraryDataSetTableAdapters.MoviesTableAdapter)
        FilesTableAdapter = If(FilesTableAdapter, New LibraryDataSetTableAdapters.FilesTableAdapter)
        ListsTableAdapter = If(ListsTableAdapter, New LibraryDataSetTableAdapters.ListsTableAdapter)
        SettingsTableAdapter = If(SettingsTableAdapter, New LibraryDataSetTableAdapters.SettingsTableAdapter)
        FilenameConversionTableAdapter = If(FilenameConversionTableAdapter, New LibraryDataSetTableAdapters.FilenameConversionTableAdapter)
        RentTableAdapter = If(RentTableAdapter, New LibraryDataSetTableAdapters.RentTableAdapter)
        MoviesTableAdapter.Fill(LibraryDataSet.Movies)
        FilesTableAdapter.Fill(LibraryDataSet.Files)
        ListsTableAdapter.Fill(LibraryDataSet.Lists)
        SettingsTableAdapter.Fill(LibraryDataSet.Settings)
        FilenameConversionTableAdapter.Fill(LibraryDataSet.FilenameConversion)
        RentTableAdapter.Fill(LibraryDataSet.Rent)
        ' The flag is set only after all six fills succeed, so a fill that throws leaves it False
        ' and the next call tries again.
        DBconnected = True
    End Sub
    ''' <summary>
    ''' The ID that the database gives the next movie, so that a new movie's ID and Movie_ID are
    ''' equal. Movies.ID is an AUTOINCREMENT key: one above the last ID handed out, which SQLite
    ''' keeps in sqlite_sequence (no row there before the first movie).
    ''' </summary>
    Public Function GetNewID() As Integer
        Dim con As New OleDb.OleDbConnection(My.Settings.LibraryConnectionString)
        con.Open()
        ' OleDb binds parameters by position through the ? placeholder, so the Nothing name passed
        ' below does not matter.
        Dim cmd As New OleDb.OleDbCommand("SELECT seq FROM sqlite_sequence WHERE name = ?", con)
        cmd.Parameters.AddWithValue(Nothing, "Movies")
        Dim lastID As Object = cmd.ExecuteScalar()
        con.Close()
        ' Before the first movie, ExecuteScalar finds no row and returns Nothing, which CInt turns
        ' into 0, so the first ID is 1. With seq 41 the result is 42.
        Return CInt(lastID) + 1
    End Function
    Private Sub dgMovieList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellClick

        ' Nothing happens while the Movies table is empty or the list shows no movie.
        If LibraryDataSet.Movies.Rows.Count > 0 And dgMovieList.SelectedCells.Count > 0 Then
            ' The first selected cell decides the row, so SelectedRow follows the grid's own
            ' selection rather than e.RowIndex.
            SelectedRow = dgMovieList.SelectedCells.Item(0).RowIndex ' Selected Row
            ' Column 0 holds the check box toggled below, so a click there does not select the
            ' whole row; a click in any other column does.
            If e.ColumnIndex > 0 Then dgMovieList.Rows(SelectedRow).Selected = True


            ' Handles pending window messages so the new selection is painted before the details
            ' load.
            Application.DoEvents()


            ' Cell 1 of the row holds the movie ID that ShowDetailedValues looks up.
            RowID = dgMovieList.Rows(SelectedRow).Cells(1).Value

            ShowDetailedValues(RowID)


            ' e.RowIndex is -1 for the header row, which has no check box to toggle.
            If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
                ' An unchecked row becomes checked and every cell is tinted light green
                ' (197,242,159); a checked row is cleared and set back to white, so the colour
                ' always shows the check state.
                If dgMovieList.Rows(e.RowIndex).Cells(0).Value = False Then
                    dgMovieList.Rows(e.RowIndex).Cells(0).Value = True
                    For i = 0 To dgMovieList.Columns.Count - 1
                        dgMovieList.Rows(e.RowIndex).Cells(i).Style.BackColor = Color.FromArgb(197, 242, 159)

                    Next
                Else
                    dgMovieList.Rows(e.RowIndex).Cells(0).Value = False
                    For i = 0 To dgMovieList.Columns.Count - 1
                        dgMovieList.Rows(e.RowIndex).Cells(i).Style.BackColor = Color.White

                    Next
                End If
            End If
        End If

    End Sub

    Private Sub dgMovieList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMovieList.CellDoubleClick
        ' A list that shows no movie has none to act on.
        If dgMovieList.SelectedCells.Count = 0 Then Exit Sub
        ' Re-selects the row saved by the earlier click, since a double click also fires CellClick
        ' first.
        dgMovieList.Rows(SelectedRow).Selected = True

        Application.DoEvents()


        ' Reading with a default stores "Play Movie" the first time, so the setting always exists
        ' after the first double click.
        Dim DoubbleClickAction As String = ReadFromSettingsDatabase("DoubbleclickAction", "Play Movie")

        ' Each action is a PerformClick on the matching toolbar button, so it runs the same
        ' handler as a click, even while that button is hidden in the menu.
        If DoubbleClickAction = "Play Movie" Then btnPlayMovie.PerformClick()

        If DoubbleClickAction = "Go to IMDB" Then btnIMDB.PerformClick()

        If DoubbleClickAction = "Edit Movie" Then btnEditMovie.PerformClick()
        ' "Select Movie" drops the row highlight and toggles the check box and tint exactly as a
        ' click in column 0 does.
        If DoubbleClickAction = "Select Movie" And e.RowIndex >= 0 Then

            dgMovieList.Rows(SelectedRow).Selected = False

            If dgMovieList.Rows(e.RowIndex).Cells(0).Value = False Then
                dgMovieList.Rows(e.RowIndex).Cells(0).Value = True
                For i = 0 To dgMovieList.Columns.Count - 1
                    dgMovieList.Rows(e.RowIndex).Cells(i).Style.BackColor = Color.FromArgb(197, 242, 159)

                Next
            Else
                dgMovieList.Rows(e.RowIndex).Cells(0).Value = False
                For i = 0 To dgMovieList.Columns.Count - 1
                    dgMovieList.Rows(e.RowIndex).Cells(i).Style.BackColor = Color.White

                Next
            End If

        End If
    End Sub

    Private Sub dgMovieList_KyePressDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgMovieList.KeyDown
        Dim direction As String = ""
        ' A list that shows no movie has no selected row to move from.
        If dgMovieList.SelectedCells.Count = 0 Then Exit Sub
        ' Down and Up move SelectedRow one row from the current selection, and direction tells the
        ' loop below which way to skip hidden rows.
        If e.KeyCode = Keys.Down Then
            SelectedRow = dgMovieList.SelectedCells.Item(0).RowIndex + 1 ' Selected Row
            direction = "Down"
        End If
        If e.KeyCode = Keys.Up Then
            SelectedRow = dgMovieList.SelectedCells.Item(0).RowIndex - 1 ' Selected Row
            direction = "Up"
        End If
        ' Other keys have no direction to step past hidden rows in, so they leave the selection alone.
        If direction = "" Then Exit Sub

        Dim vissibleFound As Boolean = False
        ' Steps over hidden (filtered-out) rows until a visible row or either end of the grid is
        ' reached. For example, with row 3 selected and rows 4 and 5 hidden, Down tries 4, then 5,
        ' then stops at 6.
        Do Until vissibleFound = True
            'find first cell that is shown
            'find closest visible cell back
            If (SelectedRow >= 0 And SelectedRow < dgMovieList.Rows.Count) Then
                If dgMovieList.Rows(SelectedRow).Visible = False Then
                    If direction = "Down" Then SelectedRow = SelectedRow + 1
                    If direction = "Up" Then SelectedRow = SelectedRow - 1
                Else
                    vissibleFound = True
                End If
            Else
                vissibleFound = True
            End If

        Loop

        ' If no visible row is left in that direction, SelectedRow goes back to the selected row, and
        ' the selection and details are unchanged.
        If (SelectedRow >= 0 And SelectedRow < dgMovieList.Rows.Count) Then
            ' The found row is selected and its movie shown through the same Cells(1) ID lookup as
            ' a click.
            dgMovieList.Rows(SelectedRow).Selected = True


            RowID = dgMovieList.Rows(SelectedRow).Cells(1).Value

            ShowDetailedValues(RowID)
        Else
            ' Restores SelectedRow, which the loop moved past the last or first row.
            SelectedRow = dgMovieList.SelectedCells.Item(0).RowIndex
        End If

    End Sub


    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        ' The dialog is modal to the main form, and Using disposes it once it closes.
        Using Settings As New SettingsForm
            Settings.ShowDialog(Me)
        End Using
    End Sub

End Class
