Partial Class Main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPlayMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnIMDB = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnEditMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddToList = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnReports = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRent = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnBackup = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRestore = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnFindIMDBID = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnUpdate = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnImport = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnExport = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnTools = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.ContextTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupListOfMovies = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecListShow = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecSelect = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.dgMovieList = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColCheck = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReleaseYearDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GenreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatingDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActorsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DirectorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MediaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMDBIDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FilepathDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotesDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocationDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DurationDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LastPlayedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimesPlayedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lists = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MoviesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibraryDataSet = New My_Movie_Library.LibraryDataSet()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbR1 = New System.Windows.Forms.PictureBox()
        Me.pbR2 = New System.Windows.Forms.PictureBox()
        Me.pbR3 = New System.Windows.Forms.PictureBox()
        Me.pbR4 = New System.Windows.Forms.PictureBox()
        Me.pbR5 = New System.Windows.Forms.PictureBox()
        Me.pbR6 = New System.Windows.Forms.PictureBox()
        Me.pbR7 = New System.Windows.Forms.PictureBox()
        Me.pbR8 = New System.Windows.Forms.PictureBox()
        Me.pbR9 = New System.Windows.Forms.PictureBox()
        Me.pbR10 = New System.Windows.Forms.PictureBox()
        Me.lbRating = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbGenre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbDirector = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbMedia = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbLocation = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbActor = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPlot = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNotes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.GroupSearch = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbSearchName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cbSearchYearFrom = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbSearchYearTo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbSearchGenre1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbSearchGenre2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tbSearchActor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbSearchDirector = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cbSearchMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ContextShowHide = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextSelect = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripShowColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSelectNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextListAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextListShow = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ListsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FilenameConversionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RentBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MoviesTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.MoviesTableAdapter()
        Me.FilesTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.FilesTableAdapter()
        Me.ListsTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.ListsTableAdapter()
        Me.SettingsTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.SettingsTableAdapter()
        Me.FilenameConversionTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.FilenameConversionTableAdapter()
        Me.RentTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.RentTableAdapter()
        Me.TableAdapterManager = New My_Movie_Library.LibraryDataSetTableAdapters.TableAdapterManager()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.PanelButtons.SuspendLayout()
        Me.ContextSelect.SuspendLayout()
        Me.ContextListShow.SuspendLayout()
        CType(Me.GroupListOfMovies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupListOfMovies.Panel.SuspendLayout()
        Me.GroupListOfMovies.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSearch.Panel.SuspendLayout()
        Me.GroupSearch.SuspendLayout()
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoviesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchYearFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchYearTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchGenre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchGenre2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RentBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelButtons.BackColor = System.Drawing.Color.Transparent
        Me.PanelButtons.Controls.Add(Me.btnAddMovie)
        Me.PanelButtons.Controls.Add(Me.btnAddFolder)
        Me.PanelButtons.Controls.Add(Me.btnSearch)
        Me.PanelButtons.Controls.Add(Me.btnPlayMovie)
        Me.PanelButtons.Controls.Add(Me.btnIMDB)
        Me.PanelButtons.Controls.Add(Me.btnEditMovie)
        Me.PanelButtons.Controls.Add(Me.btnDelete)
        Me.PanelButtons.Controls.Add(Me.btnAddToList)
        Me.PanelButtons.Controls.Add(Me.btnReports)
        Me.PanelButtons.Controls.Add(Me.btnRent)
        Me.PanelButtons.Controls.Add(Me.btnBackup)
        Me.PanelButtons.Controls.Add(Me.btnRestore)
        Me.PanelButtons.Controls.Add(Me.btnFindIMDBID)
        Me.PanelButtons.Controls.Add(Me.btnUpdate)
        Me.PanelButtons.Controls.Add(Me.btnImport)
        Me.PanelButtons.Controls.Add(Me.btnExport)
        Me.PanelButtons.Location = New System.Drawing.Point(1, 1)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(836, 42)
        Me.PanelButtons.TabIndex = 0
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Location = New System.Drawing.Point(0, 0)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.add_small
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 0
        Me.btnAddMovie.Values.Text = "Add Movie"
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Location = New System.Drawing.Point(81, 0)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(79, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources.folder_16
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 1
        Me.btnAddFolder.Values.Text = "Add Folder"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(162, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(79, 40)
        Me.btnSearch.StateCommon.Back.Image = My.Resources.Resources.search__2_
        Me.btnSearch.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnSearch.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSearch.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Values.Text = "Search"
        '
        'btnPlayMovie
        '
        Me.btnPlayMovie.Location = New System.Drawing.Point(243, 0)
        Me.btnPlayMovie.Name = "btnPlayMovie"
        Me.btnPlayMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnPlayMovie.StateCommon.Back.Image = My.Resources.Resources.paly_16
        Me.btnPlayMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnPlayMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnPlayMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnPlayMovie.TabIndex = 3
        Me.btnPlayMovie.Values.Text = "Play"
        '
        'btnIMDB
        '
        Me.btnIMDB.Location = New System.Drawing.Point(324, 0)
        Me.btnIMDB.Name = "btnIMDB"
        Me.btnIMDB.Size = New System.Drawing.Size(79, 40)
        Me.btnIMDB.StateCommon.Back.Image = My.Resources.Resources.network_16
        Me.btnIMDB.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnIMDB.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnIMDB.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnIMDB.TabIndex = 4
        Me.btnIMDB.Values.Text = "IMDB"
        '
        'btnEditMovie
        '
        Me.btnEditMovie.Location = New System.Drawing.Point(405, 0)
        Me.btnEditMovie.Name = "btnEditMovie"
        Me.btnEditMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnEditMovie.StateCommon.Back.Image = My.Resources.Resources.document_pencil_16
        Me.btnEditMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnEditMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnEditMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnEditMovie.TabIndex = 5
        Me.btnEditMovie.Values.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(486, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(79, 40)
        Me.btnDelete.StateCommon.Back.Image = My.Resources.Resources.delete_small
        Me.btnDelete.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnDelete.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnDelete.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Values.Text = "Delete"
        '
        'btnAddToList
        '
        Me.btnAddToList.Location = New System.Drawing.Point(567, 0)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(79, 40)
        Me.btnAddToList.StateCommon.Back.Image = My.Resources.Resources.label_16
        Me.btnAddToList.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddToList.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddToList.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnAddToList.TabIndex = 7
        Me.btnAddToList.Values.Text = "Add to List"
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(648, 0)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(79, 40)
        Me.btnReports.StateCommon.Back.Image = My.Resources.Resources.print_16
        Me.btnReports.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnReports.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnReports.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnReports.TabIndex = 8
        Me.btnReports.Values.Text = "Reports"
        '
        'btnRent
        '
        Me.btnRent.Location = New System.Drawing.Point(729, 0)
        Me.btnRent.Name = "btnRent"
        Me.btnRent.Size = New System.Drawing.Size(79, 40)
        Me.btnRent.StateCommon.Back.Image = My.Resources.Resources.user1_16
        Me.btnRent.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnRent.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRent.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnRent.TabIndex = 9
        Me.btnRent.Values.Text = "Rent"
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(810, 0)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(79, 40)
        Me.btnBackup.StateCommon.Back.Image = My.Resources.Resources.backup2
        Me.btnBackup.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnBackup.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnBackup.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnBackup.TabIndex = 10
        Me.btnBackup.Values.Text = "Backup"
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(891, 0)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(79, 40)
        Me.btnRestore.StateCommon.Back.Image = My.Resources.Resources.restore2
        Me.btnRestore.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnRestore.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRestore.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnRestore.TabIndex = 11
        Me.btnRestore.Values.Text = "Restore"
        '
        'btnFindIMDBID
        '
        Me.btnFindIMDBID.Location = New System.Drawing.Point(972, 0)
        Me.btnFindIMDBID.Name = "btnFindIMDBID"
        Me.btnFindIMDBID.Size = New System.Drawing.Size(79, 40)
        Me.btnFindIMDBID.StateCommon.Back.Image = My.Resources.Resources.network_16
        Me.btnFindIMDBID.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnFindIMDBID.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnFindIMDBID.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnFindIMDBID.TabIndex = 12
        Me.btnFindIMDBID.Values.Text = "Find IDs"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(1053, 0)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(79, 40)
        Me.btnUpdate.StateCommon.Back.Image = My.Resources.Resources.document_16
        Me.btnUpdate.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnUpdate.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnUpdate.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnUpdate.TabIndex = 13
        Me.btnUpdate.Values.Text = "Update"
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(1134, 0)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(79, 40)
        Me.btnImport.StateCommon.Back.Image = My.Resources.Resources.folder_16
        Me.btnImport.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnImport.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnImport.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnImport.TabIndex = 14
        Me.btnImport.Values.Text = "Import"
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(1215, 0)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(79, 40)
        Me.btnExport.StateCommon.Back.Image = My.Resources.Resources.save
        Me.btnExport.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnExport.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnExport.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnExport.TabIndex = 15
        Me.btnExport.Values.Text = "Export"
        '
        'btnTools
        '
        Me.btnTools.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTools.Location = New System.Drawing.Point(839, 1)
        Me.btnTools.Name = "btnTools"
        Me.btnTools.Size = New System.Drawing.Size(79, 40)
        Me.btnTools.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnTools.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnTools.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnTools.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnTools.TabIndex = 1
        Me.btnTools.ContextMenuStrip = Me.ContextTools
        Me.btnTools.Values.Text = "Tools"
        '
        'ContextTools
        '
        Me.ContextTools.Name = "ContextTools"
        Me.ContextTools.Size = New System.Drawing.Size(61, 4)
        '
        'btnSettings
        '
        Me.btnSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSettings.Location = New System.Drawing.Point(920, 1)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(79, 40)
        Me.btnSettings.StateCommon.Back.Image = My.Resources.Resources.gear_16
        Me.btnSettings.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnSettings.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSettings.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.btnSettings.TabIndex = 2
        Me.btnSettings.Values.Text = "Settings"
        '
        'GroupListOfMovies
        '
        Me.GroupListOfMovies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupListOfMovies.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecListShow, Me.ButtonSpecSelect})
        Me.GroupListOfMovies.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupListOfMovies.Location = New System.Drawing.Point(1, 45)
        Me.GroupListOfMovies.Name = "GroupListOfMovies"
        '
        'GroupListOfMovies.Panel
        '
        Me.GroupListOfMovies.Panel.Controls.Add(Me.dgMovieList)
        Me.GroupListOfMovies.Size = New System.Drawing.Size(658, 574)
        Me.GroupListOfMovies.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupListOfMovies.TabIndex = 3
        Me.GroupListOfMovies.ValuesPrimary.Heading = "Movies"
        Me.GroupListOfMovies.ValuesPrimary.Image = My.Resources.Resources.video_16
        Me.GroupListOfMovies.ValuesSecondary.Heading = "Click a movie to see its details, or tick it to select it"
        '
        'ButtonSpecListShow
        '
        Me.ButtonSpecListShow.ContextMenuStrip = Me.ContextListShow
        Me.ButtonSpecListShow.Text = "Lists"
        Me.ButtonSpecListShow.UniqueName = "5A7659A0DEF040AA7A6A698D82DC88D3"
        '
        'ButtonSpecSelect
        '
        Me.ButtonSpecSelect.ContextMenuStrip = Me.ContextSelect
        Me.ButtonSpecSelect.Text = "Select"
        Me.ButtonSpecSelect.UniqueName = "6A0C476DA6BC605AB8040072AF8DC42F"
        '
        'dgMovieList
        '
        Me.dgMovieList.AllowUserToAddRows = False
        Me.dgMovieList.AllowUserToDeleteRows = False
        Me.dgMovieList.AllowUserToOrderColumns = True
        Me.dgMovieList.AutoGenerateColumns = False
        Me.dgMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCheck, Me.IDDataGridViewTextBoxColumn, Me.NameDataGridViewTextBoxColumn, Me.ReleaseYearDataGridViewTextBoxColumn, Me.GenreDataGridViewTextBoxColumn, Me.RatingDataGridViewTextBoxColumn, Me.ActorsDataGridViewTextBoxColumn, Me.DirectorDataGridViewTextBoxColumn, Me.MediaDataGridViewTextBoxColumn1, Me.IMDBIDDataGridViewTextBoxColumn1, Me.FilepathDataGridViewTextBoxColumn1, Me.NotesDataGridViewTextBoxColumn1, Me.LocationDataGridViewTextBoxColumn1, Me.DurationDataGridViewTextBoxColumn, Me.AddedDataGridViewTextBoxColumn, Me.LastPlayedDataGridViewTextBoxColumn, Me.TimesPlayedDataGridViewTextBoxColumn, Me.Lists})
        Me.dgMovieList.DataSource = Me.MoviesBindingSource
        Me.dgMovieList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMovieList.Location = New System.Drawing.Point(0, 0)
        Me.dgMovieList.MultiSelect = False
        Me.dgMovieList.Name = "dgMovieList"
        Me.dgMovieList.ReadOnly = True
        Me.dgMovieList.RowHeadersVisible = False
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.dgMovieList.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgMovieList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMovieList.Size = New System.Drawing.Size(656, 524)
        Me.dgMovieList.TabIndex = 0
        '
        'ColCheck
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        Me.ColCheck.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColCheck.FalseValue = False
        Me.ColCheck.HeaderText = ""
        Me.ColCheck.Name = "ColCheck"
        Me.ColCheck.ReadOnly = True
        Me.ColCheck.TrueValue = True
        Me.ColCheck.Width = 25
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Visible = False
        Me.IDDataGridViewTextBoxColumn.Width = 50
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        Me.NameDataGridViewTextBoxColumn.ReadOnly = True
        Me.NameDataGridViewTextBoxColumn.Width = 200
        '
        'ReleaseYearDataGridViewTextBoxColumn
        '
        Me.ReleaseYearDataGridViewTextBoxColumn.DataPropertyName = "Release_Year"
        Me.ReleaseYearDataGridViewTextBoxColumn.HeaderText = "Release Year"
        Me.ReleaseYearDataGridViewTextBoxColumn.Name = "ReleaseYearDataGridViewTextBoxColumn"
        Me.ReleaseYearDataGridViewTextBoxColumn.ReadOnly = True
        Me.ReleaseYearDataGridViewTextBoxColumn.Width = 80
        '
        'GenreDataGridViewTextBoxColumn
        '
        Me.GenreDataGridViewTextBoxColumn.DataPropertyName = "Genre"
        Me.GenreDataGridViewTextBoxColumn.HeaderText = "Genre"
        Me.GenreDataGridViewTextBoxColumn.Name = "GenreDataGridViewTextBoxColumn"
        Me.GenreDataGridViewTextBoxColumn.ReadOnly = True
        Me.GenreDataGridViewTextBoxColumn.Width = 130
        '
        'RatingDataGridViewTextBoxColumn
        '
        Me.RatingDataGridViewTextBoxColumn.DataPropertyName = "Rating"
        Me.RatingDataGridViewTextBoxColumn.HeaderText = "Rating"
        Me.RatingDataGridViewTextBoxColumn.Name = "RatingDataGridViewTextBoxColumn"
        Me.RatingDataGridViewTextBoxColumn.ReadOnly = True
        Me.RatingDataGridViewTextBoxColumn.Width = 50
        '
        'ActorsDataGridViewTextBoxColumn
        '
        Me.ActorsDataGridViewTextBoxColumn.DataPropertyName = "Actors"
        Me.ActorsDataGridViewTextBoxColumn.HeaderText = "Actors"
        Me.ActorsDataGridViewTextBoxColumn.Name = "ActorsDataGridViewTextBoxColumn"
        Me.ActorsDataGridViewTextBoxColumn.ReadOnly = True
        Me.ActorsDataGridViewTextBoxColumn.Width = 150
        '
        'DirectorDataGridViewTextBoxColumn
        '
        Me.DirectorDataGridViewTextBoxColumn.DataPropertyName = "Director"
        Me.DirectorDataGridViewTextBoxColumn.HeaderText = "Director"
        Me.DirectorDataGridViewTextBoxColumn.Name = "DirectorDataGridViewTextBoxColumn"
        Me.DirectorDataGridViewTextBoxColumn.ReadOnly = True
        Me.DirectorDataGridViewTextBoxColumn.Width = 110
        '
        'MediaDataGridViewTextBoxColumn1
        '
        Me.MediaDataGridViewTextBoxColumn1.DataPropertyName = "Media"
        Me.MediaDataGridViewTextBoxColumn1.HeaderText = "Media"
        Me.MediaDataGridViewTextBoxColumn1.Name = "MediaDataGridViewTextBoxColumn1"
        Me.MediaDataGridViewTextBoxColumn1.ReadOnly = True
        Me.MediaDataGridViewTextBoxColumn1.Width = 80
        '
        'IMDBIDDataGridViewTextBoxColumn1
        '
        Me.IMDBIDDataGridViewTextBoxColumn1.DataPropertyName = "IMDB_ID"
        Me.IMDBIDDataGridViewTextBoxColumn1.HeaderText = "IMDB ID"
        Me.IMDBIDDataGridViewTextBoxColumn1.Name = "IMDBIDDataGridViewTextBoxColumn1"
        Me.IMDBIDDataGridViewTextBoxColumn1.ReadOnly = True
        Me.IMDBIDDataGridViewTextBoxColumn1.Visible = False
        Me.IMDBIDDataGridViewTextBoxColumn1.Width = 80
        '
        'FilepathDataGridViewTextBoxColumn1
        '
        Me.FilepathDataGridViewTextBoxColumn1.DataPropertyName = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn1.HeaderText = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn1.Name = "FilepathDataGridViewTextBoxColumn1"
        Me.FilepathDataGridViewTextBoxColumn1.ReadOnly = True
        Me.FilepathDataGridViewTextBoxColumn1.Visible = False
        Me.FilepathDataGridViewTextBoxColumn1.Width = 150
        '
        'NotesDataGridViewTextBoxColumn1
        '
        Me.NotesDataGridViewTextBoxColumn1.DataPropertyName = "Notes"
        Me.NotesDataGridViewTextBoxColumn1.HeaderText = "Notes"
        Me.NotesDataGridViewTextBoxColumn1.Name = "NotesDataGridViewTextBoxColumn1"
        Me.NotesDataGridViewTextBoxColumn1.ReadOnly = True
        Me.NotesDataGridViewTextBoxColumn1.Visible = False
        Me.NotesDataGridViewTextBoxColumn1.Width = 150
        '
        'LocationDataGridViewTextBoxColumn1
        '
        Me.LocationDataGridViewTextBoxColumn1.DataPropertyName = "Location"
        Me.LocationDataGridViewTextBoxColumn1.HeaderText = "Location"
        Me.LocationDataGridViewTextBoxColumn1.Name = "LocationDataGridViewTextBoxColumn1"
        Me.LocationDataGridViewTextBoxColumn1.ReadOnly = True
        Me.LocationDataGridViewTextBoxColumn1.Visible = False
        Me.LocationDataGridViewTextBoxColumn1.Width = 150
        '
        'DurationDataGridViewTextBoxColumn
        '
        Me.DurationDataGridViewTextBoxColumn.DataPropertyName = "Duration"
        Me.DurationDataGridViewTextBoxColumn.HeaderText = "Duration"
        Me.DurationDataGridViewTextBoxColumn.Name = "DurationDataGridViewTextBoxColumn"
        Me.DurationDataGridViewTextBoxColumn.ReadOnly = True
        Me.DurationDataGridViewTextBoxColumn.Visible = False
        Me.DurationDataGridViewTextBoxColumn.Width = 60
        '
        'AddedDataGridViewTextBoxColumn
        '
        Me.AddedDataGridViewTextBoxColumn.DataPropertyName = "Added"
        Me.AddedDataGridViewTextBoxColumn.HeaderText = "Added"
        Me.AddedDataGridViewTextBoxColumn.Name = "AddedDataGridViewTextBoxColumn"
        Me.AddedDataGridViewTextBoxColumn.ReadOnly = True
        Me.AddedDataGridViewTextBoxColumn.Visible = False
        Me.AddedDataGridViewTextBoxColumn.Width = 80
        '
        'LastPlayedDataGridViewTextBoxColumn
        '
        Me.LastPlayedDataGridViewTextBoxColumn.DataPropertyName = "LastPlayed"
        Me.LastPlayedDataGridViewTextBoxColumn.HeaderText = "Last Played"
        Me.LastPlayedDataGridViewTextBoxColumn.Name = "LastPlayedDataGridViewTextBoxColumn"
        Me.LastPlayedDataGridViewTextBoxColumn.ReadOnly = True
        Me.LastPlayedDataGridViewTextBoxColumn.Visible = False
        Me.LastPlayedDataGridViewTextBoxColumn.Width = 80
        '
        'TimesPlayedDataGridViewTextBoxColumn
        '
        Me.TimesPlayedDataGridViewTextBoxColumn.DataPropertyName = "TimesPlayed"
        Me.TimesPlayedDataGridViewTextBoxColumn.HeaderText = "Times Played"
        Me.TimesPlayedDataGridViewTextBoxColumn.Name = "TimesPlayedDataGridViewTextBoxColumn"
        Me.TimesPlayedDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimesPlayedDataGridViewTextBoxColumn.Visible = False
        Me.TimesPlayedDataGridViewTextBoxColumn.Width = 60
        '
        'Lists
        '
        Me.Lists.DataPropertyName = "Lists"
        Me.Lists.HeaderText = "Lists"
        Me.Lists.Name = "Lists"
        Me.Lists.ReadOnly = True
        Me.Lists.Visible = False
        Me.Lists.Width = 100
        '
        'MoviesBindingSource
        '
        Me.MoviesBindingSource.DataMember = "Movies"
        Me.MoviesBindingSource.DataSource = Me.LibraryDataSet
        '
        'LibraryDataSet
        '
        Me.LibraryDataSet.DataSetName = "LibraryDataSet"
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(663, 45)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbName)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR6)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR7)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR8)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR10)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbRating)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbGenre)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbDirector)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbMedia)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbLocation)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbActor)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.tbPlot)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.tbNotes)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(336, 574)
        Me.KryptonHeaderGroup2.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.KryptonHeaderGroup2.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.KryptonHeaderGroup2.TabIndex = 4
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Movie Details"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = My.Resources.Resources.document_16
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = "The movie chosen in the list"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(147, 215)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.KryptonPanel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox1.Image = My.Resources.Resources.cover
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(139, 207)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbName
        '
        Me.lbName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lbName.Location = New System.Drawing.Point(156, 3)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(175, 29)
        Me.lbName.TabIndex = 1
        Me.lbName.Values.Text = ""
        '
        'pbR1
        '
        Me.pbR1.BackColor = System.Drawing.Color.Transparent
        Me.pbR1.Location = New System.Drawing.Point(158, 36)
        Me.pbR1.Name = "pbR1"
        Me.pbR1.Size = New System.Drawing.Size(15, 16)
        Me.pbR1.TabIndex = 2
        Me.pbR1.TabStop = False
        '
        'pbR2
        '
        Me.pbR2.BackColor = System.Drawing.Color.Transparent
        Me.pbR2.Location = New System.Drawing.Point(175, 36)
        Me.pbR2.Name = "pbR2"
        Me.pbR2.Size = New System.Drawing.Size(15, 16)
        Me.pbR2.TabIndex = 3
        Me.pbR2.TabStop = False
        '
        'pbR3
        '
        Me.pbR3.BackColor = System.Drawing.Color.Transparent
        Me.pbR3.Location = New System.Drawing.Point(192, 36)
        Me.pbR3.Name = "pbR3"
        Me.pbR3.Size = New System.Drawing.Size(15, 16)
        Me.pbR3.TabIndex = 4
        Me.pbR3.TabStop = False
        '
        'pbR4
        '
        Me.pbR4.BackColor = System.Drawing.Color.Transparent
        Me.pbR4.Location = New System.Drawing.Point(209, 36)
        Me.pbR4.Name = "pbR4"
        Me.pbR4.Size = New System.Drawing.Size(15, 16)
        Me.pbR4.TabIndex = 5
        Me.pbR4.TabStop = False
        '
        'pbR5
        '
        Me.pbR5.BackColor = System.Drawing.Color.Transparent
        Me.pbR5.Location = New System.Drawing.Point(226, 36)
        Me.pbR5.Name = "pbR5"
        Me.pbR5.Size = New System.Drawing.Size(15, 16)
        Me.pbR5.TabIndex = 6
        Me.pbR5.TabStop = False
        '
        'pbR6
        '
        Me.pbR6.BackColor = System.Drawing.Color.Transparent
        Me.pbR6.Location = New System.Drawing.Point(243, 36)
        Me.pbR6.Name = "pbR6"
        Me.pbR6.Size = New System.Drawing.Size(15, 16)
        Me.pbR6.TabIndex = 7
        Me.pbR6.TabStop = False
        '
        'pbR7
        '
        Me.pbR7.BackColor = System.Drawing.Color.Transparent
        Me.pbR7.Location = New System.Drawing.Point(260, 36)
        Me.pbR7.Name = "pbR7"
        Me.pbR7.Size = New System.Drawing.Size(15, 16)
        Me.pbR7.TabIndex = 8
        Me.pbR7.TabStop = False
        '
        'pbR8
        '
        Me.pbR8.BackColor = System.Drawing.Color.Transparent
        Me.pbR8.Location = New System.Drawing.Point(277, 36)
        Me.pbR8.Name = "pbR8"
        Me.pbR8.Size = New System.Drawing.Size(15, 16)
        Me.pbR8.TabIndex = 9
        Me.pbR8.TabStop = False
        '
        'pbR9
        '
        Me.pbR9.BackColor = System.Drawing.Color.Transparent
        Me.pbR9.Location = New System.Drawing.Point(294, 36)
        Me.pbR9.Name = "pbR9"
        Me.pbR9.Size = New System.Drawing.Size(15, 16)
        Me.pbR9.TabIndex = 10
        Me.pbR9.TabStop = False
        '
        'pbR10
        '
        Me.pbR10.BackColor = System.Drawing.Color.Transparent
        Me.pbR10.Location = New System.Drawing.Point(311, 36)
        Me.pbR10.Name = "pbR10"
        Me.pbR10.Size = New System.Drawing.Size(15, 16)
        Me.pbR10.TabIndex = 11
        Me.pbR10.TabStop = False
        '
        'lbRating
        '
        Me.lbRating.Location = New System.Drawing.Point(156, 54)
        Me.lbRating.Name = "lbRating"
        Me.lbRating.Size = New System.Drawing.Size(175, 20)
        Me.lbRating.TabIndex = 12
        Me.lbRating.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(156, 78)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel1.TabIndex = 13
        Me.KryptonLabel1.Values.Text = "Genre"
        '
        'lbGenre
        '
        Me.lbGenre.Location = New System.Drawing.Point(156, 96)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(175, 20)
        Me.lbGenre.TabIndex = 14
        Me.lbGenre.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(156, 120)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel2.TabIndex = 15
        Me.KryptonLabel2.Values.Text = "Director"
        '
        'lbDirector
        '
        Me.lbDirector.Location = New System.Drawing.Point(156, 138)
        Me.lbDirector.Name = "lbDirector"
        Me.lbDirector.Size = New System.Drawing.Size(175, 20)
        Me.lbDirector.TabIndex = 16
        Me.lbDirector.Values.Text = ""
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(156, 162)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel3.TabIndex = 17
        Me.KryptonLabel3.Values.Text = "Media"
        '
        'lbMedia
        '
        Me.lbMedia.Location = New System.Drawing.Point(156, 180)
        Me.lbMedia.Name = "lbMedia"
        Me.lbMedia.Size = New System.Drawing.Size(175, 20)
        Me.lbMedia.TabIndex = 18
        Me.lbMedia.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(3, 224)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel4.TabIndex = 19
        Me.KryptonLabel4.Values.Text = "Location"
        '
        'lbLocation
        '
        Me.lbLocation.Location = New System.Drawing.Point(70, 224)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(260, 20)
        Me.lbLocation.TabIndex = 20
        Me.lbLocation.Values.Text = ""
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(3, 246)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel5.TabIndex = 21
        Me.KryptonLabel5.Values.Text = "Actors"
        '
        'lbActor
        '
        Me.lbActor.Location = New System.Drawing.Point(70, 246)
        Me.lbActor.Name = "lbActor"
        Me.lbActor.Size = New System.Drawing.Size(260, 20)
        Me.lbActor.TabIndex = 22
        Me.lbActor.Values.Text = ""
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel9.Location = New System.Drawing.Point(3, 270)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel9.TabIndex = 23
        Me.KryptonLabel9.Values.Text = "Plot"
        '
        'tbPlot
        '
        Me.tbPlot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPlot.Location = New System.Drawing.Point(3, 290)
        Me.tbPlot.Multiline = True
        Me.tbPlot.Name = "tbPlot"
        Me.tbPlot.ReadOnly = True
        Me.tbPlot.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbPlot.Size = New System.Drawing.Size(326, 120)
        Me.tbPlot.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbPlot.TabIndex = 24
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel10.Location = New System.Drawing.Point(3, 416)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel10.TabIndex = 25
        Me.KryptonLabel10.Values.Text = "Notes"
        '
        'tbNotes
        '
        Me.tbNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNotes.Location = New System.Drawing.Point(3, 436)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.ReadOnly = True
        Me.tbNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNotes.Size = New System.Drawing.Size(326, 84)
        Me.tbNotes.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbNotes.TabIndex = 26
        '
        'GroupSearch
        '
        Me.GroupSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupSearch.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupSearch.Location = New System.Drawing.Point(1, 45)
        Me.GroupSearch.Name = "GroupSearch"
        '
        'GroupSearch.Panel
        '
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel6)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchName)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel8)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchYearFrom)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel13)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchYearTo)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel12)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchGenre1)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel14)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchGenre2)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel15)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchActor)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel16)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchDirector)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel17)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchMedia)
        Me.GroupSearch.Size = New System.Drawing.Size(210, 574)
        Me.GroupSearch.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupSearch.TabIndex = 5
        Me.GroupSearch.ValuesPrimary.Heading = "Search"
        Me.GroupSearch.ValuesPrimary.Image = My.Resources.Resources.search__2_
        Me.GroupSearch.ValuesSecondary.Heading = "Only matching movies are listed"
        Me.GroupSearch.Visible = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel6.TabIndex = 0
        Me.KryptonLabel6.Values.Text = "Name contains"
        '
        'tbSearchName
        '
        Me.tbSearchName.Location = New System.Drawing.Point(3, 23)
        Me.tbSearchName.Name = "tbSearchName"
        Me.tbSearchName.Size = New System.Drawing.Size(200, 22)
        Me.tbSearchName.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchName.TabIndex = 1
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(3, 51)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel8.TabIndex = 2
        Me.KryptonLabel8.Values.Text = "Release year from"
        '
        'cbSearchYearFrom
        '
        Me.cbSearchYearFrom.DropDownWidth = 90
        Me.cbSearchYearFrom.Location = New System.Drawing.Point(3, 71)
        Me.cbSearchYearFrom.Name = "cbSearchYearFrom"
        Me.cbSearchYearFrom.Size = New System.Drawing.Size(90, 21)
        Me.cbSearchYearFrom.TabIndex = 3
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(96, 71)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(20, 20)
        Me.KryptonLabel13.TabIndex = 4
        Me.KryptonLabel13.Values.Text = "to"
        '
        'cbSearchYearTo
        '
        Me.cbSearchYearTo.DropDownWidth = 85
        Me.cbSearchYearTo.Location = New System.Drawing.Point(118, 71)
        Me.cbSearchYearTo.Name = "cbSearchYearTo"
        Me.cbSearchYearTo.Size = New System.Drawing.Size(85, 21)
        Me.cbSearchYearTo.TabIndex = 5
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(3, 99)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel12.TabIndex = 6
        Me.KryptonLabel12.Values.Text = "Genre"
        '
        'cbSearchGenre1
        '
        Me.cbSearchGenre1.DropDownWidth = 200
        Me.cbSearchGenre1.Location = New System.Drawing.Point(3, 119)
        Me.cbSearchGenre1.Name = "cbSearchGenre1"
        Me.cbSearchGenre1.Size = New System.Drawing.Size(200, 21)
        Me.cbSearchGenre1.TabIndex = 7
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(3, 143)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(20, 20)
        Me.KryptonLabel14.TabIndex = 8
        Me.KryptonLabel14.Values.Text = "or"
        '
        'cbSearchGenre2
        '
        Me.cbSearchGenre2.DropDownWidth = 200
        Me.cbSearchGenre2.Location = New System.Drawing.Point(3, 163)
        Me.cbSearchGenre2.Name = "cbSearchGenre2"
        Me.cbSearchGenre2.Size = New System.Drawing.Size(200, 21)
        Me.cbSearchGenre2.TabIndex = 9
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(3, 191)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel15.TabIndex = 10
        Me.KryptonLabel15.Values.Text = "Actor contains"
        '
        'tbSearchActor
        '
        Me.tbSearchActor.Location = New System.Drawing.Point(3, 211)
        Me.tbSearchActor.Name = "tbSearchActor"
        Me.tbSearchActor.Size = New System.Drawing.Size(200, 22)
        Me.tbSearchActor.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchActor.TabIndex = 11
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(3, 239)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel16.TabIndex = 12
        Me.KryptonLabel16.Values.Text = "Director contains"
        '
        'tbSearchDirector
        '
        Me.tbSearchDirector.Location = New System.Drawing.Point(3, 259)
        Me.tbSearchDirector.Name = "tbSearchDirector"
        Me.tbSearchDirector.Size = New System.Drawing.Size(200, 22)
        Me.tbSearchDirector.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchDirector.TabIndex = 13
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(3, 287)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel17.TabIndex = 14
        Me.KryptonLabel17.Values.Text = "Media is"
        '
        'cbSearchMedia
        '
        Me.cbSearchMedia.DropDownWidth = 200
        Me.cbSearchMedia.Location = New System.Drawing.Point(3, 307)
        Me.cbSearchMedia.Name = "cbSearchMedia"
        Me.cbSearchMedia.Size = New System.Drawing.Size(200, 21)
        Me.cbSearchMedia.TabIndex = 15
        '
        'ContextShowHide
        '
        Me.ContextShowHide.Name = "ContextShowHide"
        Me.ContextShowHide.Size = New System.Drawing.Size(61, 4)
        '
        'ContextSelect
        '
        Me.ContextSelect.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripShowColumn, Me.ToolStripSeparator1, Me.ToolStripSelectAll, Me.ToolStripSelectNone})
        Me.ContextSelect.Name = "ContextSelect"
        Me.ContextSelect.Size = New System.Drawing.Size(145, 76)
        '
        'ToolStripShowColumn
        '
        Me.ToolStripShowColumn.DropDown = Me.ContextShowHide
        Me.ToolStripShowColumn.Name = "ToolStripShowColumn"
        Me.ToolStripShowColumn.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripShowColumn.Text = "Show column"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'ToolStripSelectAll
        '
        Me.ToolStripSelectAll.Name = "ToolStripSelectAll"
        Me.ToolStripSelectAll.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripSelectAll.Text = "Select all"
        '
        'ToolStripSelectNone
        '
        Me.ToolStripSelectNone.Name = "ToolStripSelectNone"
        Me.ToolStripSelectNone.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripSelectNone.Text = "Select none"
        '
        'ContextListAdd
        '
        Me.ContextListAdd.Name = "ContextListAdd"
        Me.ContextListAdd.Size = New System.Drawing.Size(61, 4)
        '
        'ContextListShow
        '
        Me.ContextListShow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextListShow.Name = "ContextListShow"
        Me.ContextListShow.Size = New System.Drawing.Size(167, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.ToolStripMenuItem1.Text = "Whole collection"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.label_16
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(166, 22)
        Me.ToolStripMenuItem2.Text = "Manage lists..."
        '
        'FilesBindingSource
        '
        Me.FilesBindingSource.DataMember = "Files"
        Me.FilesBindingSource.DataSource = Me.LibraryDataSet
        '
        'ListsBindingSource
        '
        Me.ListsBindingSource.DataMember = "Lists"
        Me.ListsBindingSource.DataSource = Me.LibraryDataSet
        '
        'SettingsBindingSource
        '
        Me.SettingsBindingSource.DataMember = "Settings"
        Me.SettingsBindingSource.DataSource = Me.LibraryDataSet
        '
        'FilenameConversionBindingSource
        '
        Me.FilenameConversionBindingSource.DataMember = "FilenameConversion"
        Me.FilenameConversionBindingSource.DataSource = Me.LibraryDataSet
        '
        'RentBindingSource
        '
        Me.RentBindingSource.DataMember = "Rent"
        Me.RentBindingSource.DataSource = Me.LibraryDataSet
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 620)
        Me.Controls.Add(Me.GroupSearch)
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.GroupListOfMovies)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnTools)
        Me.Controls.Add(Me.PanelButtons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Movie Library"
        Me.PanelButtons.ResumeLayout(False)
        Me.ContextSelect.ResumeLayout(False)
        Me.ContextListShow.ResumeLayout(False)
        Me.GroupListOfMovies.Panel.ResumeLayout(False)
        CType(Me.GroupListOfMovies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupListOfMovies.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        Me.GroupSearch.Panel.ResumeLayout(False)
        Me.GroupSearch.Panel.PerformLayout()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSearch.ResumeLayout(False)
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoviesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchYearFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchYearTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchGenre1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchGenre2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RentBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents btnEditMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSettings As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgMovieList As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents LibraryDataSet As My_Movie_Library.LibraryDataSet
    Friend WithEvents GroupListOfMovies As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecShowHide As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents lbName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbRating As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbGenre As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbR2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR3 As System.Windows.Forms.PictureBox
    Friend WithEvents tbNotes As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbPlot As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbLocation As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbMedia As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbDirector As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbActor As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TableAdapterManager As My_Movie_Library.LibraryDataSetTableAdapters.TableAdapterManager
    Friend WithEvents btnPlayMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnIMDB As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FilenameConversionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FilenameConversionTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.FilenameConversionTableAdapter
    Friend WithEvents SettingsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SettingsTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.SettingsTableAdapter
    Friend WithEvents GroupSearch As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSearchYearFrom As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbSearchName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cbSearchGenre2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSearchGenre1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbSearchActor As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSearchYearTo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbSearchDirector As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSearchMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
