''' <summary>
''' Dialog that lists video files from the chosen folders and adds the checked ones to the library
''' with their IMDB details. Grid code refers to columns by index, so the designer column order has
''' to stay as it is.
''' </summary>
Public Class AddFolder
    '-Variables------------------------------------------------------
    Public FileFormats As New List(Of String) 'Which file formats is allowed
    ''' <summary>
    ''' The before and after lists are paired by index, and FileNameConvBefore sets how many pairs
    ''' are applied.
    ''' </summary>
    Public FileNameConvBefore As New List(Of String)
    Public FileNameConvAfter As New List(Of String)
    Public MoviesToExclude As New List(Of String)
    Public HTMLsource As String 'HTML source when searching on IMDB
    Public ManualRowNumber As Integer 'The row selected for a manual search
    Public DeafaltMedia As String 'The media type the user selected in the settingsform as deafalt
    Public CoverPath As String 'The path to the tmp cover
    Public NoCover As Boolean 'Is cover missing?

    Public NumberOfAddedMovies As Integer
    Public FilesInLibrary As New List(Of String)

    ''' <summary>
    ''' These lists run in parallel: entry i in each list belongs to the same movie.
    ''' </summary>
    Public NewName As New List(Of String)
    Public NewYear As New List(Of String)
    Public NewGenre As New List(Of String)
    Public NewPlot As New List(Of String)
    Public NewRating As New List(Of String)
    Public NewActors As New List(Of String)
    Public NewDirector As New List(Of String)
    Public NewIMDBid As New List(Of String)
    Public NewFilepath As New List(Of String)
    Public NewMedia As New List(Of String)
    Public NewDuration As New List(Of String)

    Public NewCoverPath As New List(Of String)
    Public NewNoCover As New List(Of Boolean)

    Public SearchedYet As Boolean = False

    Private Sub AddFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-Adjust color bands from selected skin
        Me.BackColor = Main.SkinBackColor
        dgFilelist.StateCommon.Background.Color1 = Main.SkinInactive1Color
        Me.GroupAddFolder.StateCommon.Back.Color1 = Main.SkinInactive1Color

        Dim Formats As String
        Dim List As New List(Of String)
        Dim MediaString As String
        MediaString = Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
        List.AddRange(MediaString.Split(";"))
        ' The media type is picked by index from the Media setting. With the defaults,
        ' "DVD;BlueRay;Harddisk" splits into three items and index 2 gives "Harddisk".
        DeafaltMedia = List.Item(Main.ReadFromSettingsDatabase("DeafaltMedia", "2"))

        'Read filename conversion settings
        FileNameConvBefore.Add(".")
        FileNameConvAfter.Add(" ")

        Formats = Main.ReadFromSettingsDatabase("FileFormats", ".avi;.mkv;.divx;.wmv;.mov")
        FileFormats.AddRange(Formats.Split(";"))

        'Read movies to exclude from settings
        Dim MovieStr As String
        MovieStr = ""
        MovieStr = Main.ReadFromSettingsDatabase("MoviesToExclude", "")
        ' An empty setting splits into one empty entry, which never equals a full file path in
        ' column 6.
        MoviesToExclude.AddRange(MovieStr.Split(";"))

        For i = 0 To Main.LibraryDataSet.FilenameConversion.Rows.Count - 1
            ' A null cell still adds "" so that each table row adds exactly one entry to each
            ' list, keeping a before value and its after value at the same index.
            If Not Main.LibraryDataSet.FilenameConversion.Rows(i).Item(1).Equals(System.DBNull.Value) Then
                FileNameConvBefore.Add(Main.LibraryDataSet.FilenameConversion.Rows(i).Item(1))
            Else
                FileNameConvBefore.Add("")
            End If
            If Not Main.LibraryDataSet.FilenameConversion.Rows(i).Item(2).Equals(System.DBNull.Value) Then
                FileNameConvAfter.Add(Main.LibraryDataSet.FilenameConversion.Rows(i).Item(2))
            Else
                FileNameConvAfter.Add("")
            End If
        Next

        'Fill FilesInLibrary with list of files in the library
        For i = 0 To Main.LibraryDataSet.Files.Rows.Count - 1
            If Not Main.LibraryDataSet.Files.Rows(i).Item(2).Equals(System.DBNull.Value) Then
                If Not Main.LibraryDataSet.Files.Rows(i).Item(2).ToString = "" Then
                    FilesInLibrary.Add(Main.LibraryDataSet.Files.Rows(i).Item(2))
                End If
            End If
        Next


        'Get list with all folders to load movies from
        Dim FolderList As String
        FolderList = ""
        FolderList = Main.ReadFromSettingsDatabase("MovieFolders", "")
        ' The split is skipped for an empty setting so that no blank folder is listed.
        If Not FolderList = "" Then
            lbFolderlist.Items.AddRange(FolderList.Split(";"))
        End If

        'Show movies in folders
        GetMoviesInFolder()

        'Sort movies in datagridview by IMDB movie name
        dgFilelist.Sort(dgFilelist.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    '=====================================================
    'SavesFoldersToDatabase
    'Saves all/the scan folders to the database
    Public Sub SaveFoldersToDatabase()
        Dim FoldersString As String = ""
        Dim I As Integer

        ' The items are joined with ";" and no trailing separator, for example two folders A and B
        ' give "A;B".
        For Each itm In lbFolderlist.Items
            FoldersString = FoldersString & itm
            I = I + 1
            If Not I = lbFolderlist.Items.Count Then FoldersString = FoldersString & ";"
        Next

        WriteToSettingsDatabase("MovieFolders", FoldersString)
    End Sub

    '=====================================================
    'WriteToSettingsDatabase
    'Writes a setting to the settings database
    Public Sub WriteToSettingsDatabase(ByVal SettingsVariable As String, ByVal SettingsValue As String)
        ' Only an existing row whose key in column 1 matches is updated. If no row has that key,
        ' nothing is written.
        For i = 0 To Main.LibraryDataSet.Settings.Rows.Count - 1
            If Main.LibraryDataSet.Settings.Rows(i).Item(1) = SettingsVariable Then
                Dim SettingsRow As LibraryDataSet.SettingsRow = Main.LibraryDataSet.Settings.Rows(i)
                SettingsRow.SettingsValue = SettingsValue
                ' The Settings table is refilled after each update, so the DataSet holds what was
                ' written.
                Main.SettingsTableAdapter.Update(SettingsRow)
                'Update DataSet
                Main.SettingsTableAdapter.Fill(Main.LibraryDataSet.Settings)
            End If

        Next
    End Sub

    '=====================================================
    'GetMoviesInFolder
    'Loops through all folders that is listed in the folder list, finds files in subfolders, and adds new files to the dgFilelist
    Public Sub GetMoviesInFolder()
        For Each itm In lbFolderlist.Items
            Dim Folder = itm
            Dim SubFoldersIncluded As Boolean = False
            'If folder includes subfolders it wil be stored to the database with then phrase (including subfolders) added to the end.
            'If this is the case the if phrase will be true and the " (including subfolders)" will be removed before the folder is loaded
            If Folder.tostring.Contains(" (including subfolders)") Then
                SubFoldersIncluded = True
                Folder = Folder.tostring.Replace(" (including subfolders)", "")
            End If

            If My.Computer.FileSystem.DirectoryExists(Folder) Then
                Dim FileList() As String 'List of movie files
                Dim FileListNoPath() As String 'List of movie files, only contains the filename
                Dim TmpFileList As New List(Of String)
                If SubFoldersIncluded Then
                    'Loops through all subfolders in "Folder" to find movies
                    'First add all files from main folder
                    'Get all filepathes in folder
                    For Each FoundFile In My.Computer.FileSystem.GetFiles(Folder)
                        TmpFileList.Add(FoundFile)
                    Next
                    'Loop through folders in folder
                    For Each Directory In My.Computer.FileSystem.GetDirectories(Folder)
                        'Loop through files in folder
                        Try
                            For Each NewFile In My.Computer.FileSystem.GetFiles(Directory, FileIO.SearchOption.SearchAllSubDirectories)
                                TmpFileList.Add(NewFile)
                            Next
                        Catch ex As Exception
                        End Try
                    Next
                Else
                    TmpFileList = My.Computer.FileSystem.GetFiles(Folder).ToList
                End If

                Dim TmpFileList2 As New List(Of String)
                'Loop through all movies in folder - and subfolders
                For Each Movie As String In TmpFileList
                    'Loops through all formats in FileFormats
                    For Each Format As String In FileFormats
                        'Check all formats with all files in the folder
                        If Movie.EndsWith(Format, StringComparison.OrdinalIgnoreCase) = True Then
                            'Add the movie with a correct extention to the final filelist - TmpFileList2
                            TmpFileList2.Add(Movie)
                        End If
                    Next
                Next

                'Creates arrays
                ReDim FileListNoPath(TmpFileList2.Count)
                ReDim FileList(TmpFileList2.Count)
                Dim MovieAllreadyAdded As Boolean 'True if row allready exists in table
                'Sets filelist to the TmpFileList2 (with full filepathes)
                Dim I As Integer = 0
                For Each Movie As String In TmpFileList2
                    'Check if file allready is listed in dgFilelist
                    MovieAllreadyAdded = False
                    ' Rows are matched on the full path in column 6. Rescanning after a folder is
                    ' added or removed therefore does not duplicate rows that are already listed.
                    For k As Integer = 0 To dgFilelist.Rows.Count - 1
                        If dgFilelist.Rows(k).Cells(6).Value = Movie Then
                            MovieAllreadyAdded = True
                        End If
                    Next
                    'Add file if file is not allready in dategriedview
                    If Not MovieAllreadyAdded Then
                        I = I + 1
                        FileList(I) = Movie 'Full filepath added to FileList
                        FileListNoPath(I) = My.Computer.FileSystem.GetName(Movie) 'Only filename added to FileListNoPath
                    End If
                Next

                'Only do the following if filelist contains movies in "Folder" (one element will be nothing)
                If TmpFileList2.Count > 0 Then

                    ' Slot 1 is Nothing when every matched file was already in the grid, so there
                    ' is nothing new to add.
                    If FileListNoPath(1) = Nothing Then
                    Else
                        'Number of files that are not listed yet
                        Dim NumberOfNewFiles As Integer = I

                        '-Check for filename conversions--------------------------------------------
                        Dim FileNameConvB(FileNameConvBefore.Count) As String
                        Dim FileNameConvA(FileNameConvBefore.Count) As String
                        I = 0
                        For Each MyString In FileNameConvBefore
                            I = I + 1
                            FileNameConvB(I) = MyString
                        Next
                        I = 0
                        For Each MyString In FileNameConvAfter
                            I = I + 1
                            FileNameConvA(I) = MyString
                        Next

                        Dim RefinedFilename(TmpFileList2.Count) As String
                        'Loops through filelist to refine all filepathes
                        For i = 1 To NumberOfNewFiles
                            'Remove extention
                            RefinedFilename(i) = FileListNoPath(i).Remove(FileListNoPath(i).LastIndexOf("."))
                            'Do filename conversions acording to the filename conv table
                            For k = 1 To FileNameConvBefore.Count
                                ' A rule with no text to replace is passed over: Replace of "" throws.
                                If FileNameConvB(k) <> "" Then RefinedFilename(i) = RefinedFilename(i).Replace(FileNameConvB(k), FileNameConvA(k))
                            Next
                        Next

                        '-Add movies to datagridview-------------------------------------------------
                        For i = 1 To NumberOfNewFiles
                            ' The values must follow the designer column order: Checked, Filename,
                            ' RefinedName, MovieName, button text, IMDBid, CompleteFilepath. An
                            ' empty IMDBid is what btnGetInfoEnabledState treats as "not found".
                            dgFilelist.Rows.Add(New String() {True, FileListNoPath(i), RefinedFilename(i), "Click Search", "Search IMDB manually...", "", FileList(i)})
                        Next

                        '-Mark exsisting movies------------------------------------------------------
                        For i = 0 To dgFilelist.Rows.Count - 1
                            Dim FileExistInLibrary As Boolean = False
                            Dim MovieIsExcluded As Boolean = False

                            'Loop through all movies in library and check if it is the same as one of the movies in the dgFilelist
                            For Each LibFile In FilesInLibrary
                                'If a movie is allready in the library mark it blue in the dgFilelist
                                If dgFilelist.Rows(i).Cells(6).Value = LibFile Then
                                    FileExistInLibrary = True
                                End If
                            Next
                            ' The exclusion list is only checked for files not already in the
                            ' library, so "File exists in library" is never replaced by "File
                            ' excluded".
                            If Not FileExistInLibrary Then
                                For Each ExcludedMovie In MoviesToExclude
                                    If dgFilelist.Rows(i).Cells(6).Value = ExcludedMovie Then
                                        MovieIsExcluded = True
                                    End If
                                Next
                            End If

                            If FileExistInLibrary Then
                                ' Marked rows are unchecked, so the search removes them and they
                                ' are never looked up.
                                dgFilelist.Rows(i).Cells(0).Value = False
                                dgFilelist.Rows(i).Cells(3).Value = "File exists in library"
                                dgFilelist.Rows(i).Cells(3).Style.BackColor = Color.DarkBlue
                                dgFilelist.Rows(i).Cells(3).Style.ForeColor = Color.White
                            End If

                            If MovieIsExcluded Then
                                dgFilelist.Rows(i).Cells(0).Value = False
                                dgFilelist.Rows(i).Cells(3).Value = "File excluded"
                                dgFilelist.Rows(i).Cells(3).Style.BackColor = Color.DarkBlue
                                dgFilelist.Rows(i).Cells(3).Style.ForeColor = Color.White
                            End If
                        Next
                        If dgFilelist.Rows.Count > 0 Then
                            btnSearch.Enabled = True
                            Me.GroupMovieList.ValuesSecondary.Heading = "You can edit the 'Refined filename'. Click 'Search' to search for the selected movies on IMDB."
                        End If
                    End If
                End If
            Else
                MessageBox.Show("Folder '" & Folder & "' does not exist.", "Invalid folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next
        'Sort movies in datagridview by IMDB movie name
        dgFilelist.Sort(dgFilelist.Columns(3), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    '=====================================================
    'btnAddFolder_Click
    Private Sub btnAddFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnAddFolder.Click
        FolderBrowserDialog1.ShowDialog()
        Dim Exists As Boolean
        Dim NewString As Object
        ' If folder exist, add new folder
        If My.Computer.FileSystem.DirectoryExists(FolderBrowserDialog1.SelectedPath) Then
            'Check if the selected folder exists in the listox and mark exists if not
            For Each itm In lbFolderlist.Items
                NewString = itm
                ' The suffix is removed before comparing, so one folder cannot be listed both with
                ' and without its subfolders.
                NewString = NewString.ToString.Replace(" (including subfolders)", "")
                If FolderBrowserDialog1.SelectedPath = NewString Then Exists = True
            Next
            If Not Exists Then
                'Ask if the folder should include subfolders before adding it to the array
                Dim Result As DialogResult = MessageBox.Show("Do you want to include subfolders?", "Include subfolders?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Result = DialogResult.Yes Then
                    lbFolderlist.Items.Add(FolderBrowserDialog1.SelectedPath & " (including subfolders)")
                Else
                    lbFolderlist.Items.Add(FolderBrowserDialog1.SelectedPath)
                End If

                'Save folderlist to database and update moviedata
                SaveFoldersToDatabase()
                GetMoviesInFolder()
            End If
        End If
    End Sub

    '=====================================================
    'btnSearch_Click
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        SearchedYet = True

        'Remove focus from listview
        lbFolderlist.Select()
        dgFilelist.Select()

        'First removes all unchecked movies from dgFilelist
        For i = dgFilelist.Rows.Count - 1 To 0 Step -1
            If dgFilelist.Rows(i).Cells(0).Value = False And Not dgFilelist.Rows(i).IsNewRow Then
                dgFilelist.Rows.RemoveAt(i)
            End If
        Next
        Dim NumberOfRows As Integer

        'First go through all movies and set the state to "pending..", so that searched movies are easier to distinguish
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = True Then
                NumberOfRows = NumberOfRows + 1
                dgFilelist.Rows(i).Cells(3).Value = "Pending.."
            End If
        Next

        PanelButtons.Hide()
        ProgressBar1.Show()
        btnCancelDownload.Show()

        ProgressBar1.Minimum = 0
        ' The maximum is the number of checked rows, and the search worker reports one step per
        ' checked row.
        ProgressBar1.Maximum = NumberOfRows
        ProgressBar1.Value = 0
        Application.DoEvents()

        'Search for movies
        IMDB.SetProxy()

        bkwSearch.RunWorkerAsync()
    End Sub

    '=====================================================
    'btnGetInfoEnabledState
    'Hides or show the btnGetInfo button, depending on if there are movies selected in the movie listview
    Public Sub btnGetInfoEnabledState()
        If SearchedYet Then
            Dim NotFoundCount As Integer
            For i = 0 To dgFilelist.Rows.Count - 1
                ' A row counts as found only if column 5 holds an IMDB id. Get info is enabled
                ' only when every remaining row has one.
                If dgFilelist.Rows(i).Cells(5).Value = "" Then
                    dgFilelist.Rows(i).Cells(3).Value = "Movie not found!"
                    dgFilelist.Rows(i).Cells(3).Style.BackColor = Color.DarkRed
                    dgFilelist.Rows(i).Cells(3).Style.ForeColor = Color.White
                    NotFoundCount = NotFoundCount + 1
                Else
                    dgFilelist.Rows(i).Cells(3).Style.BackColor = Color.White
                    dgFilelist.Rows(i).Cells(3).Style.ForeColor = Color.Black
                End If
            Next

            If NotFoundCount > 0 Then
                Me.GroupMovieList.ValuesSecondary.Heading = NotFoundCount & " movies was not found on IMDB. Click the button to the right of a movie to do a manual search, or remove them"
                btnGetInfo.Enabled = False
            Else 'If All movies is found
                Me.GroupMovieList.ValuesSecondary.Heading = "All movies was found on IMDB. Click the button to the right of a movie if you wish to do a manual search. Then click 'Get info'."
                btnGetInfo.Enabled = True
            End If
        End If
    End Sub

    '=====================================================
    'GetMovieInformation
    Public Sub GetMovieInformation(ByVal IMDBid As String, ByVal MovieName As String, ByVal Filepath As String, ByVal Media As String)
        ' This runs on the Get info worker, so the heading and the message pumping are done on the
        ' UI thread, through Invoke.
        Invoke(New MethodInvoker(
            Sub()
                GroupMovieList.ValuesSecondary.Heading = "Downloading information about '" & MovieName & "'..."
                Application.DoEvents()
            End Sub))

        Dim IMDBStr As New List(Of String)
        Dim Directors As String
        Dim Actors As String
        Dim Plot As String
        Dim Name As String
        Dim Rating As String
        Dim Year As String
        Dim Genre As String
        Dim Duration As String

        'Get information and put it in tables
        IMDBStr = IMDB.GetMovieInformation(0, IMDBid)
        ' These positions are fixed: 0 name, 1 year, 2 genre, 3 plot, 4 rating, 5 actors, 6
        ' directors, 8 cover source and 9 duration.
        Name = IMDBStr(0)
        Year = IMDBStr(1)
        Genre = IMDBStr(2)
        Plot = IMDBStr(3)
        Rating = IMDBStr(4)
        Actors = IMDBStr(5)
        Directors = IMDBStr(6)
        Duration = IMDBStr(9)
        Invoke(New MethodInvoker(AddressOf Application.DoEvents))

        'Get cover
        Dim CoverPath As String
        CoverPath = IMDB.GetMovieCover(IMDBStr(8))
        ' When the result is "NoCover", Me.CoverPath keeps the previous movie's path and only the
        ' NoCover flag is changed.
        If CoverPath = "NoCover" Then
            NoCover = True
        Else
            NoCover = False
            Me.CoverPath = CoverPath
        End If
        Invoke(New MethodInvoker(AddressOf Application.DoEvents))

        'Store new rows
        NewName.Add(Name)
        NewYear.Add(Year)
        NewGenre.Add(Genre)
        NewPlot.Add(Plot)
        NewRating.Add(Rating)
        NewActors.Add(Actors)
        NewDirector.Add(Directors)
        NewIMDBid.Add(IMDBid)
        NewFilepath.Add(Filepath)
        NewMedia.Add(Media)
        NewDuration.Add(Duration)

        NewCoverPath.Add(Me.CoverPath)
        NewNoCover.Add(NoCover)

        'Update progress bar+
        bkwGetInfo.ReportProgress(0)
        Invoke(New MethodInvoker(AddressOf Application.DoEvents))
    End Sub

    '=====================================================
    'Datagridview_CellClick
    'Handles all clicks on cells in Datagridview
    Private Sub dgFilelist_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFilelist.CellClick
        ' Header clicks arrive with RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub

        'Button in IMDB column clickd - Manual search
        If e.ColumnIndex = 4 Then
            'Show Manualsearch
            ManualRowNumber = e.RowIndex
            AddFolderManualSearch.CallFunction = "AddFolder"
            AddFolderManualSearch.Show()
        End If

        'Checkbox clicked
        If e.ColumnIndex = 0 Then
            If dgFilelist.Rows(e.RowIndex).Cells(0).Value = False Then
                dgFilelist.Rows(e.RowIndex).Cells(0).Value = True
            Else
                dgFilelist.Rows(e.RowIndex).Cells(0).Value = False
            End If
        End If
    End Sub

    '=====================================================
    'btnGetInfo_Click
    'Downloads information about movies searched for
    Private Sub btnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetInfo.Click
        PanelButtons.Hide()
        ProgressBar1.Show()
        btnCancelDownload.Show()

        ProgressBar1.Minimum = 0
        ' The maximum counts all rows, while progress is only reported for checked rows. The
        ' completion handler sets the bar to its maximum anyway.
        ProgressBar1.Maximum = dgFilelist.Rows.Count
        ProgressBar1.Value = 0
        Application.DoEvents()

        'Get movie info
        Dim SaveTitel As String = GroupMovieList.ValuesSecondary.Heading
        NumberOfAddedMovies = 0

        IMDB.SetProxy()
        bkwGetInfo.RunWorkerAsync()

    End Sub

    '=====================================================
    'btnCheckAll_Click
    'Checks all movies in the file list
    Private Sub btnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckAll.Click
        For i = 0 To dgFilelist.Rows.Count - 1
            dgFilelist.Rows(i).Cells(0).Value = True
        Next
    End Sub

    '=====================================================
    'btnUncheckAll_Click
    'Unchecks all movies in the file list
    Private Sub btnUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUncheckAll.Click
        For i = 0 To dgFilelist.Rows.Count - 1
            dgFilelist.Rows(i).Cells(0).Value = False
        Next
    End Sub

    '=====================================================
    'btnRemoveChecked_Click
    'Remove all checked movies
    Private Sub btnRemoveChecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveChecked.Execute
        'Remove focus from listview
        lbFolderlist.Select()
        dgFilelist.Select()

        Dim NumberOfRemoves As Integer
        ' This count is only used for the confirmation message.
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = True And Not dgFilelist.Rows(i).IsNewRow Then
                NumberOfRemoves = NumberOfRemoves + 1
            End If
        Next

        Dim Result As DialogResult = MessageBox.Show("Are you sure you want to remove the " & NumberOfRemoves & " checked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            Dim MoviesToRemove As String = ""
            For i = dgFilelist.Rows.Count - 1 To 0 Step -1
                If dgFilelist.Rows(i).Cells(0).Value = True And Not dgFilelist.Rows(i).IsNewRow Then
                    ' Paths are joined with a leading ";", which is cut off before those not yet
                    ' excluded join the exclusions. Because the loop runs backwards, removing rows
                    ' holding paths A then B gives ";B;A", and B then A are excluded.
                    MoviesToRemove = MoviesToRemove & ";" & dgFilelist.Rows(i).Cells(6).Value
                    dgFilelist.Rows.RemoveAt(i)
                End If
            Next
            If MoviesToRemove <> "" Then
                MoviesToExclude.AddRange(MoviesToRemove.Remove(0, 1).Split(";").Except(MoviesToExclude).ToList)
                Main.WriteToSettingsDatabase("MoviesToExclude", String.Join(";", MoviesToExclude))
            End If
        End If
        btnGetInfoEnabledState()
    End Sub

    '=====================================================
    'btnRemoveUnchecked_Click
    'Remove all unchecked movies
    Private Sub btnRemoveUnchecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveUnchecked.Execute
        'Remove focus from listview
        lbFolderlist.Select()
        dgFilelist.Select()

        Dim NumberOfRemoves As Integer
        For i = 0 To dgFilelist.Rows.Count - 1
            If dgFilelist.Rows(i).Cells(0).Value = False And Not dgFilelist.Rows(i).IsNewRow Then
                NumberOfRemoves = NumberOfRemoves + 1
            End If
        Next

        Dim Result As DialogResult = MessageBox.Show("Are you sure you want to remove the " & NumberOfRemoves & " unchecked movies?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            Dim MoviesToRemove As String = ""
            For i = dgFilelist.Rows.Count - 1 To 0 Step -1
                If dgFilelist.Rows(i).Cells(0).Value = False And Not dgFilelist.Rows(i).IsNewRow Then
                    MoviesToRemove = MoviesToRemove & ";" & dgFilelist.Rows(i).Cells(6).Value
                    dgFilelist.Rows.RemoveAt(i)
                End If
            Next
            If MoviesToRemove <> "" Then
                MoviesToExclude.AddRange(MoviesToRemove.Remove(0, 1).Split(";").Except(MoviesToExclude).ToList)
                Main.WriteToSettingsDatabase("MoviesToExclude", String.Join(";", MoviesToExclude))
            End If
        End If
        btnGetInfoEnabledState()
    End Sub


    '=====================================================
    'btnCancel_Click
    'Closes form
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    '=====================================================
    'btnRemoveFolder_Click
    'Removes a folder
    Private Sub btnRemoveFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFolder.Click
        Dim RemoveIt As Boolean

        Dim Result As DialogResult = MessageBox.Show("Are you sure you want to remove the selected folder?", "Remove?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then RemoveIt = True

        'Remove selected indexes from listbox
        If RemoveIt Then
            ' The list is walked backwards so that several selected folders can be removed without
            ' skipping any.
            For i = lbFolderlist.Items.Count - 1 To 0 Step -1
                If lbFolderlist.GetSelected(i) = True Then
                    ' The folder's movie rows go with it; a row that another listed folder also
                    ' holds comes back with the scan below.
                    Dim Folder As String = lbFolderlist.Items(i).ToString.Replace(" (including subfolders)", "").TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
                    For k = dgFilelist.Rows.Count - 1 To 0 Step -1
                        If dgFilelist.Rows(k).Cells(6).Value.StartsWith(Folder) Then dgFilelist.Rows.RemoveAt(k)
                    Next
                    lbFolderlist.Items.RemoveAt(i)
                End If
            Next
            'Save folderlist to database and update moviedata
            SaveFoldersToDatabase()
            GetMoviesInFolder()
        End If
    End Sub

    '=====================================================
    'LoadBrowserAndWait
    'Loads a page by URL and waits while loading. When loaded the HTMLsource is returned
    Function LoadBrowserAndWait(ByVal URL As String) As Object
        Dim myWebClient As New System.Net.WebClient
        ' The page text is also kept in HTMLsource. Download errors from WebClient are not caught
        ' here.
        HTMLsource = (myWebClient.DownloadString(URL))

        Return HTMLsource
    End Function

    Private Sub ButtonSpecAny2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSpecAny2.Click
        Process.Start("http://www.help.example/mymovielibrary/help.php?section=Add_a_folder_containing_movie_files")
    End Sub

    Private Sub bkwSearch_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkwSearch.DoWork
        'Get movie info
        Dim Pbar As New ProgressBar

        For i = 0 To dgFilelist.Rows.Count - 1
            ' Cancellation is checked once per row, so a lookup that has already started runs to
            ' its end. The grid and the heading belong to the UI thread, so the worker reads and
            ' writes them there, through Invoke, on the row it took.
            Dim Index As Integer = i
            Dim Row As DataGridViewRow = Nothing
            Dim SearchFor As String = Nothing
            Invoke(New MethodInvoker(
                Sub()
                    If Not bkwSearch.CancellationPending AndAlso dgFilelist.Rows(Index).Cells(0).Value = True Then
                        Row = dgFilelist.Rows(Index)
                        SearchFor = Row.Cells(2).Value
                        GroupMovieList.ValuesSecondary.Heading = "Searching for '" & SearchFor & "' on IMDB..."
                        Application.DoEvents()
                    End If
                End Sub))
            If Row IsNot Nothing Then
                Dim IMDBSearchResult(,) As String = IMDB.SearchForMovies(SearchFor)

                Invoke(New MethodInvoker(
                    Sub()
                        ' Length counts every cell of the two-dimensional result, so any result with
                        ' at least two cells is treated as found.
                        If IMDBSearchResult.Length > 1 Then
                            ' "ResultPage" means the search landed on a list of results. In that case
                            ' cell (0,1) is passed on and the id and title come from positions 7, 0
                            ' and 1 of the returned list.
                            If IMDBSearchResult(0, 0) = "ResultPage" Then
                                'Load page to handle multiple results
                                Dim MovieInfo As New List(Of String)
                                MovieInfo = IMDB.GetMovieInformation(1, IMDBSearchResult(0, 1))

                                Row.Cells(5).Value = MovieInfo(7)
                                Row.Cells(3).Value = MovieInfo(0) & " (" & MovieInfo(1) & ")"
                            Else
                                'Result page is the Move page. No multiple results
                                Row.Cells(5).Value = IMDBSearchResult(0, 0)
                                Row.Cells(3).Value = IMDBSearchResult(0, 1)
                            End If
                        Else
                            'Movie not found
                            Row.Cells(3).Value = "Movie not found!"
                            Row.Cells(3).Style.BackColor = Color.DarkRed
                            Row.Cells(3).Style.ForeColor = Color.White
                        End If
                    End Sub))

                bkwSearch.ReportProgress(0)
            End If
        Next
    End Sub

    Private Sub bkwSearch_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkwSearch.RunWorkerCompleted
        ' This also runs after a cancel. Rows that were never reached keep an empty id and are
        ' shown as not found, which keeps Get info disabled.
        btnGetInfoEnabledState()
        PanelButtons.Show()
        ProgressBar1.Hide()
        btnCancelDownload.Hide()
    End Sub

    Private Sub bkwSearch_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bkwSearch.ProgressChanged
        ProgressBar1.Value = ProgressBar1.Value + 1
        Application.DoEvents()
    End Sub

    Private Sub bkwGetInfo_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkwGetInfo.DoWork
        'Remove all new rows
        NewName.Clear()
        NewYear.Clear()
        NewGenre.Clear()
        NewPlot.Clear()
        NewRating.Clear()
        NewActors.Clear()
        NewDirector.Clear()
        NewIMDBid.Clear()
        NewFilepath.Clear()
        NewMedia.Clear()
        NewDuration.Clear()

        NewCoverPath.Clear()
        NewNoCover.Clear()

        NumberOfAddedMovies = 0

        For i = 0 To dgFilelist.Rows.Count - 1
            'If the movie is selected then get the info
            If Not bkwGetInfo.CancellationPending AndAlso dgFilelist.Rows(i).Cells(0).Value = True Then
                ' Column 3 holds the title text shown in the grid, and it is only used in the
                ' progress heading.
                GetMovieInformation(dgFilelist.Rows(i).Cells(5).Value, dgFilelist.Rows(i).Cells(3).Value, dgFilelist.Rows(i).Cells(6).Value, DeafaltMedia)
                NumberOfAddedMovies = NumberOfAddedMovies + 1
            End If
        Next
    End Sub

    Private Sub bkwGetInfo_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkwGetInfo.RunWorkerCompleted
        ' The bar is forced to full because its maximum counted unchecked rows as well.
        ProgressBar1.Value = ProgressBar1.Maximum
        Application.DoEvents()

        'Store the movies by calling the AddMovie function.
        'Loop through new movies and send them to the "AddMovie" function
        For i = 0 To NewName.Count - 1
            Database.AddMovie(NewName.Item(i), NewYear.Item(i), NewGenre.Item(i), NewPlot.Item(i), NewRating.Item(i), NewActors.Item(i), NewDirector.Item(i), NewIMDBid.Item(i), NewFilepath.Item(i), NewMedia.Item(i), NewDuration.Item(i), NewCoverPath.Item(i), NewNoCover.Item(i))
        Next

        Me.GroupMovieList.ValuesSecondary.Heading = NumberOfAddedMovies & " movies was successfully added to the library."

        NewName.Clear()
        NewYear.Clear()
        NewGenre.Clear()
        NewPlot.Clear()
        NewRating.Clear()
        NewActors.Clear()
        NewDirector.Clear()
        NewIMDBid.Clear()
        NewFilepath.Clear()
        NewMedia.Clear()
        NewDuration.Clear()

        NewCoverPath.Clear()
        NewNoCover.Clear()

        MessageBox.Show(NumberOfAddedMovies & " movies was successfully added to the library.", "Download completed!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub bkwGetInfo_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bkwGetInfo.ProgressChanged
        ProgressBar1.Value = ProgressBar1.Value + 1
        Application.DoEvents()
    End Sub

    Private Sub btnCancelDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelDownload.Click
        ' CancelAsync only sets a request that the worker reads before its next row. The buttons
        ' come back (after Get info the dialog closes) in the worker's completed handler, once
        ' the current lookup has ended.
        If bkwSearch.IsBusy Then
            bkwSearch.CancelAsync()
        End If
        If bkwGetInfo.IsBusy Then
            bkwGetInfo.CancelAsync()
        End If
        btnCancelDownload.Hide()
    End Sub

    Private Sub dgFilelist_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFilelist.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If dgFilelist.Rows(e.RowIndex).Cells(0).Value = False Then
            dgFilelist.Rows(e.RowIndex).Cells(0).Value = True
        Else
            dgFilelist.Rows(e.RowIndex).Cells(0).Value = False
        End If
    End Sub
End Class
