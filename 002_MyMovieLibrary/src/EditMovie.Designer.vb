<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditMovie
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditMovie))
        Me.GroupEditInfo = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGeneral = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderFiles = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.PanelFiles = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PanelAddFile = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnAddBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbAddFilePath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbAddMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbAddPart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbAddCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbAddOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbAddName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbAddLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnRemoveFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnAddFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgFiles = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMovieID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMedia = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColFilepath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColBrowse = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelGeneral = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbTimesPlayed = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dtLastPlayed = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dtAdded = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDuration = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbNotes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPlot = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbLocation = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbGenre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbIMDB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbYear = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDirector = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cbMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tbRating = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbActors = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ConChangeCover = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnFromIMDB = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuImageSelect1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuCheckButton1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton()
        Me.KryptonContextMenuImageSelect4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupEditCover = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonTextBox12 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox11 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox9 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox8 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupEditInfo.Panel.SuspendLayout()
        Me.GroupEditInfo.SuspendLayout()
        CType(Me.PanelFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFiles.SuspendLayout()
        CType(Me.PanelAddFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAddFile.SuspendLayout()
        CType(Me.cbAddMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGeneral.SuspendLayout()
        CType(Me.cbMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupEditCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupEditCover.Panel.SuspendLayout()
        Me.GroupEditCover.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupEditInfo
        '
        Me.GroupEditInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupEditInfo.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGeneral, Me.ButtonSpecHeaderFiles})
        Me.GroupEditInfo.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupEditInfo.Location = New System.Drawing.Point(278, 1)
        Me.GroupEditInfo.Name = "GroupEditInfo"
        '
        'GroupEditInfo.Panel
        '
        Me.GroupEditInfo.Panel.Controls.Add(Me.PanelFiles)
        Me.GroupEditInfo.Panel.Controls.Add(Me.PanelGeneral)
        Me.GroupEditInfo.Size = New System.Drawing.Size(548, 433)
        Me.GroupEditInfo.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupEditInfo.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupEditInfo.TabIndex = 4
        Me.GroupEditInfo.ValuesPrimary.Heading = " Edit Movie"
        Me.GroupEditInfo.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupEditInfo.ValuesSecondary.Heading = "Edit the movie information, and press Save to store the changes"
        '
        'ButtonSpecHeaderGeneral
        '
        Me.ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ButtonSpecHeaderGeneral.Text = "General"
        Me.ButtonSpecHeaderGeneral.UniqueName = "055A12F72C0D4516FBBEEE218DB07B9E"
        '
        'ButtonSpecHeaderFiles
        '
        Me.ButtonSpecHeaderFiles.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderFiles.Text = "Files"
        Me.ButtonSpecHeaderFiles.UniqueName = "A9C3187673514AEFAB819B2B78DF1F24"
        '
        'PanelFiles
        '
        Me.PanelFiles.Controls.Add(Me.PanelAddFile)
        Me.PanelFiles.Controls.Add(Me.btnRemoveFile)
        Me.PanelFiles.Controls.Add(Me.KryptonLabel14)
        Me.PanelFiles.Controls.Add(Me.btnAddFile)
        Me.PanelFiles.Controls.Add(Me.dgFiles)
        Me.PanelFiles.Location = New System.Drawing.Point(0, 0)
        Me.PanelFiles.Name = "PanelFiles"
        Me.PanelFiles.Size = New System.Drawing.Size(546, 383)
        Me.PanelFiles.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.PanelFiles.TabIndex = 78
        Me.PanelFiles.Visible = False
        '
        'PanelAddFile
        '
        Me.PanelAddFile.Controls.Add(Me.btnAddBrowse)
        Me.PanelAddFile.Controls.Add(Me.tbAddFilePath)
        Me.PanelAddFile.Controls.Add(Me.KryptonLabel17)
        Me.PanelAddFile.Controls.Add(Me.cbAddMedia)
        Me.PanelAddFile.Controls.Add(Me.KryptonLabel16)
        Me.PanelAddFile.Controls.Add(Me.KryptonLabel15)
        Me.PanelAddFile.Controls.Add(Me.tbAddPart)
        Me.PanelAddFile.Controls.Add(Me.lbAddCancel)
        Me.PanelAddFile.Controls.Add(Me.lbAddOK)
        Me.PanelAddFile.Controls.Add(Me.tbAddName)
        Me.PanelAddFile.Controls.Add(Me.lbAddLabel2)
        Me.PanelAddFile.Location = New System.Drawing.Point(88, 77)
        Me.PanelAddFile.Name = "PanelAddFile"
        Me.PanelAddFile.Size = New System.Drawing.Size(371, 183)
        Me.PanelAddFile.TabIndex = 81
        Me.PanelAddFile.Visible = False
        '
        'btnAddBrowse
        '
        Me.btnAddBrowse.Location = New System.Drawing.Point(334, 100)
        Me.btnAddBrowse.Name = "btnAddBrowse"
        Me.btnAddBrowse.Size = New System.Drawing.Size(25, 20)
        Me.btnAddBrowse.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-5)
        Me.btnAddBrowse.TabIndex = 11
        Me.btnAddBrowse.Values.Text = "..."
        '
        'tbAddFilePath
        '
        Me.tbAddFilePath.Location = New System.Drawing.Point(14, 100)
        Me.tbAddFilePath.Name = "tbAddFilePath"
        Me.tbAddFilePath.Size = New System.Drawing.Size(318, 20)
        Me.tbAddFilePath.TabIndex = 10
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(14, 74)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel17.TabIndex = 9
        Me.KryptonLabel17.Values.Text = "File path"
        '
        'cbAddMedia
        '
        Me.cbAddMedia.DropDownWidth = 113
        Me.cbAddMedia.Location = New System.Drawing.Point(246, 39)
        Me.cbAddMedia.Name = "cbAddMedia"
        Me.cbAddMedia.Size = New System.Drawing.Size(113, 21)
        Me.cbAddMedia.TabIndex = 8
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(246, 13)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel16.TabIndex = 7
        Me.KryptonLabel16.Values.Text = "Media"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(193, 13)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel15.TabIndex = 5
        Me.KryptonLabel15.Values.Text = "Part"
        '
        'tbAddPart
        '
        Me.tbAddPart.Location = New System.Drawing.Point(193, 39)
        Me.tbAddPart.Name = "tbAddPart"
        Me.tbAddPart.Size = New System.Drawing.Size(45, 20)
        Me.tbAddPart.TabIndex = 4
        '
        'lbAddCancel
        '
        Me.lbAddCancel.Location = New System.Drawing.Point(190, 148)
        Me.lbAddCancel.Name = "lbAddCancel"
        Me.lbAddCancel.Size = New System.Drawing.Size(68, 25)
        Me.lbAddCancel.TabIndex = 3
        Me.lbAddCancel.Values.Text = "Cancel"
        '
        'lbAddOK
        '
        Me.lbAddOK.Location = New System.Drawing.Point(116, 148)
        Me.lbAddOK.Name = "lbAddOK"
        Me.lbAddOK.Size = New System.Drawing.Size(68, 25)
        Me.lbAddOK.TabIndex = 2
        Me.lbAddOK.Values.Text = "OK"
        '
        'tbAddName
        '
        Me.tbAddName.Location = New System.Drawing.Point(14, 39)
        Me.tbAddName.Name = "tbAddName"
        Me.tbAddName.Size = New System.Drawing.Size(170, 20)
        Me.tbAddName.TabIndex = 1
        '
        'lbAddLabel2
        '
        Me.lbAddLabel2.Location = New System.Drawing.Point(14, 13)
        Me.lbAddLabel2.Name = "lbAddLabel2"
        Me.lbAddLabel2.Size = New System.Drawing.Size(43, 20)
        Me.lbAddLabel2.TabIndex = 0
        Me.lbAddLabel2.Values.Text = "Name"
        '
        'btnRemoveFile
        '
        Me.btnRemoveFile.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRemoveFile.Location = New System.Drawing.Point(411, 330)
        Me.btnRemoveFile.Name = "btnRemoveFile"
        Me.btnRemoveFile.Size = New System.Drawing.Size(124, 40)
        Me.btnRemoveFile.StateCommon.Back.Image = My.Resources.Resources.delete_small
        Me.btnRemoveFile.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnRemoveFile.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRemoveFile.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnRemoveFile.TabIndex = 80
        Me.btnRemoveFile.Values.Text = "Remove File"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(9, 12)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel14.TabIndex = 70
        Me.KryptonLabel14.Values.Text = "Movie files:"
        '
        'btnAddFile
        '
        Me.btnAddFile.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAddFile.Location = New System.Drawing.Point(281, 330)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(124, 40)
        Me.btnAddFile.StateCommon.Back.Image = My.Resources.Resources.add_small
        Me.btnAddFile.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFile.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFile.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFile.TabIndex = 79
        Me.btnAddFile.Values.Text = "Add File"
        '
        'dgFiles
        '
        Me.dgFiles.AllowUserToAddRows = False
        Me.dgFiles.AllowUserToDeleteRows = False
        Me.dgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColID, Me.ColMovieID, Me.ColName, Me.ColPart, Me.ColMedia, Me.ColFilepath, Me.ColBrowse, Me.colStatus})
        Me.dgFiles.Location = New System.Drawing.Point(11, 38)
        Me.dgFiles.Name = "dgFiles"
        Me.dgFiles.RowHeadersVisible = False
        Me.dgFiles.Size = New System.Drawing.Size(524, 272)
        Me.dgFiles.TabIndex = 0
        '
        'ColID
        '
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Visible = False
        '
        'ColMovieID
        '
        Me.ColMovieID.HeaderText = "MovieID"
        Me.ColMovieID.Name = "ColMovieID"
        Me.ColMovieID.Visible = False
        '
        'ColName
        '
        Me.ColName.HeaderText = "Name"
        Me.ColName.Name = "ColName"
        Me.ColName.Width = 120
        '
        'ColPart
        '
        Me.ColPart.HeaderText = "Part"
        Me.ColPart.Name = "ColPart"
        Me.ColPart.Width = 30
        '
        'ColMedia
        '
        Me.ColMedia.HeaderText = "Media"
        Me.ColMedia.MaxDropDownItems = 100
        Me.ColMedia.Name = "ColMedia"
        Me.ColMedia.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColMedia.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColMedia.Width = 60
        '
        'ColFilepath
        '
        Me.ColFilepath.HeaderText = "File path"
        Me.ColFilepath.Name = "ColFilepath"
        Me.ColFilepath.Width = 293
        '
        'ColBrowse
        '
        Me.ColBrowse.HeaderText = ""
        Me.ColBrowse.Name = "ColBrowse"
        Me.ColBrowse.Width = 20
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = False
        '
        'PanelGeneral
        '
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel19)
        Me.PanelGeneral.Controls.Add(Me.tbTimesPlayed)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel18)
        Me.PanelGeneral.Controls.Add(Me.dtLastPlayed)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel10)
        Me.PanelGeneral.Controls.Add(Me.dtAdded)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel12)
        Me.PanelGeneral.Controls.Add(Me.tbDuration)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel3)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel13)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel1)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel2)
        Me.PanelGeneral.Controls.Add(Me.tbNotes)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel4)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel9)
        Me.PanelGeneral.Controls.Add(Me.tbPlot)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel5)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel11)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel6)
        Me.PanelGeneral.Controls.Add(Me.tbLocation)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel7)
        Me.PanelGeneral.Controls.Add(Me.tbGenre)
        Me.PanelGeneral.Controls.Add(Me.tbIMDB)
        Me.PanelGeneral.Controls.Add(Me.tbYear)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel8)
        Me.PanelGeneral.Controls.Add(Me.tbDirector)
        Me.PanelGeneral.Controls.Add(Me.cbMedia)
        Me.PanelGeneral.Controls.Add(Me.tbRating)
        Me.PanelGeneral.Controls.Add(Me.tbName)
        Me.PanelGeneral.Controls.Add(Me.tbActors)
        Me.PanelGeneral.Location = New System.Drawing.Point(0, 0)
        Me.PanelGeneral.Name = "PanelGeneral"
        Me.PanelGeneral.Size = New System.Drawing.Size(546, 383)
        Me.PanelGeneral.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.PanelGeneral.TabIndex = 77
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(402, 223)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel19.TabIndex = 86
        Me.KryptonLabel19.Values.Text = "Times played"
        '
        'tbTimesPlayed
        '
        Me.tbTimesPlayed.Location = New System.Drawing.Point(490, 220)
        Me.tbTimesPlayed.Name = "tbTimesPlayed"
        Me.tbTimesPlayed.Size = New System.Drawing.Size(36, 22)
        Me.tbTimesPlayed.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbTimesPlayed.TabIndex = 85
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(194, 223)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel18.TabIndex = 84
        Me.KryptonLabel18.Values.Text = "Last played"
        '
        'dtLastPlayed
        '
        Me.dtLastPlayed.CalendarTodayDate = New Date(2011, 5, 14, 0, 0, 0, 0)
        Me.dtLastPlayed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtLastPlayed.Location = New System.Drawing.Point(270, 220)
        Me.dtLastPlayed.MinimumSize = New System.Drawing.Size(0, 22)
        Me.dtLastPlayed.Name = "dtLastPlayed"
        Me.dtLastPlayed.ShowCheckBox = True
        Me.dtLastPlayed.Size = New System.Drawing.Size(100, 22)
        Me.dtLastPlayed.TabIndex = 83
        Me.dtLastPlayed.ValueNullable = New Date(2011, 5, 8, 11, 55, 52, 0)
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(17, 223)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel10.TabIndex = 82
        Me.KryptonLabel10.Values.Text = "Added"
        '
        'dtAdded
        '
        Me.dtAdded.CalendarTodayDate = New Date(2011, 5, 14, 0, 0, 0, 0)
        Me.dtAdded.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtAdded.Location = New System.Drawing.Point(72, 220)
        Me.dtAdded.MinimumSize = New System.Drawing.Size(0, 22)
        Me.dtAdded.Name = "dtAdded"
        Me.dtAdded.ShowCheckBox = True
        Me.dtAdded.Size = New System.Drawing.Size(100, 22)
        Me.dtAdded.TabIndex = 80
        Me.dtAdded.ValueNullable = New Date(2011, 5, 8, 11, 55, 43, 0)
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(21, 320)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel12.TabIndex = 73
        Me.KryptonLabel12.Values.Text = "Notes"
        '
        'tbDuration
        '
        Me.tbDuration.Location = New System.Drawing.Point(490, 96)
        Me.tbDuration.Name = "tbDuration"
        Me.tbDuration.Size = New System.Drawing.Size(36, 22)
        Me.tbDuration.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDuration.TabIndex = 75
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(21, 139)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel3.TabIndex = 63
        Me.KryptonLabel3.Values.Text = "Actors"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(426, 96)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(58, 20)
        Me.KryptonLabel13.TabIndex = 76
        Me.KryptonLabel13.Values.Text = "Duration"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(21, 55)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel1.TabIndex = 62
        Me.KryptonLabel1.Values.Text = "Genre"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 98)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel2.TabIndex = 64
        Me.KryptonLabel2.Values.Text = "Director"
        '
        'tbNotes
        '
        Me.tbNotes.Location = New System.Drawing.Point(72, 320)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(456, 45)
        Me.tbNotes.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbNotes.TabIndex = 61
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(21, 179)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel4.TabIndex = 65
        Me.KryptonLabel4.Values.Text = "Media"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(252, 179)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel9.TabIndex = 66
        Me.KryptonLabel9.Values.Text = "Location"
        '
        'tbPlot
        '
        Me.tbPlot.Location = New System.Drawing.Point(72, 264)
        Me.tbPlot.Multiline = True
        Me.tbPlot.Name = "tbPlot"
        Me.tbPlot.Size = New System.Drawing.Size(456, 45)
        Me.tbPlot.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbPlot.TabIndex = 60
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(317, 98)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel5.TabIndex = 67
        Me.KryptonLabel5.Values.Text = "Rating"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(32, 264)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel11.TabIndex = 72
        Me.KryptonLabel11.Values.Text = "Plot"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(411, 17)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(34, 20)
        Me.KryptonLabel6.TabIndex = 68
        Me.KryptonLabel6.Values.Text = "Year"
        '
        'tbLocation
        '
        Me.tbLocation.Location = New System.Drawing.Point(315, 177)
        Me.tbLocation.Name = "tbLocation"
        Me.tbLocation.Size = New System.Drawing.Size(211, 22)
        Me.tbLocation.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbLocation.TabIndex = 58
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(21, 17)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel7.TabIndex = 69
        Me.KryptonLabel7.Values.Text = "Name"
        '
        'tbGenre
        '
        Me.tbGenre.Location = New System.Drawing.Point(72, 53)
        Me.tbGenre.Name = "tbGenre"
        Me.tbGenre.Size = New System.Drawing.Size(298, 22)
        Me.tbGenre.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbGenre.TabIndex = 52
        '
        'tbIMDB
        '
        Me.tbIMDB.Location = New System.Drawing.Point(451, 53)
        Me.tbIMDB.Name = "tbIMDB"
        Me.tbIMDB.Size = New System.Drawing.Size(75, 22)
        Me.tbIMDB.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbIMDB.TabIndex = 55
        '
        'tbYear
        '
        Me.tbYear.Location = New System.Drawing.Point(451, 15)
        Me.tbYear.Name = "tbYear"
        Me.tbYear.Size = New System.Drawing.Size(75, 22)
        Me.tbYear.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbYear.TabIndex = 51
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(404, 55)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel8.TabIndex = 70
        Me.KryptonLabel8.Values.Text = "IMDB"
        '
        'tbDirector
        '
        Me.tbDirector.Location = New System.Drawing.Point(72, 96)
        Me.tbDirector.Name = "tbDirector"
        Me.tbDirector.Size = New System.Drawing.Size(212, 22)
        Me.tbDirector.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDirector.TabIndex = 54
        '
        'cbMedia
        '
        Me.cbMedia.DropDownWidth = 179
        Me.cbMedia.Location = New System.Drawing.Point(72, 178)
        Me.cbMedia.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbMedia.Name = "cbMedia"
        Me.cbMedia.Size = New System.Drawing.Size(147, 22)
        Me.cbMedia.TabIndex = 57
        '
        'tbRating
        '
        Me.tbRating.Location = New System.Drawing.Point(369, 96)
        Me.tbRating.Name = "tbRating"
        Me.tbRating.Size = New System.Drawing.Size(36, 22)
        Me.tbRating.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbRating.TabIndex = 53
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(72, 15)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(298, 22)
        Me.tbName.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbName.TabIndex = 50
        '
        'tbActors
        '
        Me.tbActors.Location = New System.Drawing.Point(72, 137)
        Me.tbActors.Name = "tbActors"
        Me.tbActors.Size = New System.Drawing.Size(454, 22)
        Me.tbActors.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbActors.TabIndex = 56
        '
        'ConChangeCover
        '
        Me.ConChangeCover.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3})
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.KryptonCommand = Me.btnFromIMDB
        Me.KryptonContextMenuItem2.Tag = "FromIMDB"
        Me.KryptonContextMenuItem2.Text = "From IMDB"
        '
        'btnFromIMDB
        '
        Me.btnFromIMDB.Text = "From IMDB"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.KryptonCommand = Me.btnBrowse
        Me.KryptonContextMenuItem3.Tag = "Browse"
        Me.KryptonContextMenuItem3.Text = "Browse..."
        '
        'btnBrowse
        '
        Me.btnBrowse.Text = "Browse.."
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(747, 444)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 9
        Me.btnAddMovie.Values.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 444)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Values.Text = "Cancel"
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        Me.KryptonContextMenuItems1.Tag = "From IMDB"
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.ExtraText = ""
        '
        'KryptonContextMenuImageSelect1
        '
        Me.KryptonContextMenuImageSelect1.Tag = "Browse.."
        '
        'KryptonContextMenuCheckButton1
        '
        Me.KryptonContextMenuCheckButton1.Text = "CheckButton"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpg"
        Me.OpenFileDialog1.Filter = "jpg files|*.jpg"
        Me.OpenFileDialog1.Title = "Select Cover image file"
        '
        'GroupEditCover
        '
        Me.GroupEditCover.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1, Me.ButtonSpecHeaderGroup2})
        Me.GroupEditCover.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupEditCover.Location = New System.Drawing.Point(1, 1)
        Me.GroupEditCover.Name = "GroupEditCover"
        '
        'GroupEditCover.Panel
        '
        Me.GroupEditCover.Panel.Controls.Add(Me.PictureBox1)
        Me.GroupEditCover.Size = New System.Drawing.Size(271, 433)
        Me.GroupEditCover.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupEditCover.TabIndex = 10
        Me.GroupEditCover.ValuesPrimary.Heading = " Cover Photo"
        Me.GroupEditCover.ValuesPrimary.Image = My.Resources.Resources.photo_16
        Me.GroupEditCover.ValuesSecondary.Heading = "Change or remove this photo"
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.KryptonContextMenu = Me.ConChangeCover
        Me.ButtonSpecHeaderGroup1.Text = "Change"
        Me.ButtonSpecHeaderGroup1.UniqueName = "CC060FDFC5824F57A4A26226E6371B09"
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Text = "Remove"
        Me.ButtonSpecHeaderGroup2.UniqueName = "5652A0EB2FBD429F479B2225C5FB845B"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(269, 383)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "Select Movie File To Add"
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(190, 161)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 54)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 11
        Me.PanelProgress.Visible = False
        '
        'lbStatus
        '
        Me.lbStatus.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lbStatus.Location = New System.Drawing.Point(14, 12)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(355, 29)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Downloading thumbnails. Please wait..."
        '
        'KryptonTextBox12
        '
        Me.KryptonTextBox12.Location = New System.Drawing.Point(72, 137)
        Me.KryptonTextBox12.Name = "KryptonTextBox12"
        Me.KryptonTextBox12.Size = New System.Drawing.Size(454, 22)
        Me.KryptonTextBox12.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox12.TabIndex = 56
        '
        'KryptonTextBox11
        '
        Me.KryptonTextBox11.Location = New System.Drawing.Point(72, 217)
        Me.KryptonTextBox11.Name = "KryptonTextBox11"
        Me.KryptonTextBox11.Size = New System.Drawing.Size(421, 22)
        Me.KryptonTextBox11.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox11.TabIndex = 59
        '
        'KryptonTextBox9
        '
        Me.KryptonTextBox9.Location = New System.Drawing.Point(369, 96)
        Me.KryptonTextBox9.Name = "KryptonTextBox9"
        Me.KryptonTextBox9.Size = New System.Drawing.Size(36, 22)
        Me.KryptonTextBox9.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox9.TabIndex = 53
        '
        'KryptonTextBox8
        '
        Me.KryptonTextBox8.Location = New System.Drawing.Point(72, 96)
        Me.KryptonTextBox8.Name = "KryptonTextBox8"
        Me.KryptonTextBox8.Size = New System.Drawing.Size(212, 22)
        Me.KryptonTextBox8.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox8.TabIndex = 54
        '
        'KryptonTextBox4
        '
        Me.KryptonTextBox4.Location = New System.Drawing.Point(315, 177)
        Me.KryptonTextBox4.Name = "KryptonTextBox4"
        Me.KryptonTextBox4.Size = New System.Drawing.Size(211, 22)
        Me.KryptonTextBox4.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox4.TabIndex = 58
        '
        'KryptonTextBox3
        '
        Me.KryptonTextBox3.Location = New System.Drawing.Point(72, 257)
        Me.KryptonTextBox3.Multiline = True
        Me.KryptonTextBox3.Name = "KryptonTextBox3"
        Me.KryptonTextBox3.Size = New System.Drawing.Size(456, 45)
        Me.KryptonTextBox3.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox3.TabIndex = 60
        '
        'KryptonTextBox2
        '
        Me.KryptonTextBox2.Location = New System.Drawing.Point(72, 320)
        Me.KryptonTextBox2.Multiline = True
        Me.KryptonTextBox2.Name = "KryptonTextBox2"
        Me.KryptonTextBox2.Size = New System.Drawing.Size(456, 45)
        Me.KryptonTextBox2.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox2.TabIndex = 61
        '
        'KryptonTextBox1
        '
        Me.KryptonTextBox1.Location = New System.Drawing.Point(490, 96)
        Me.KryptonTextBox1.Name = "KryptonTextBox1"
        Me.KryptonTextBox1.Size = New System.Drawing.Size(36, 22)
        Me.KryptonTextBox1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.KryptonTextBox1.TabIndex = 75
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "4A1D2DF3710D481365B8B6884BE50008"
        '
        'EditMovie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(827, 485)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.GroupEditCover)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupEditInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EditMovie"
        Me.Text = "Edit Movie"
        Me.GroupEditInfo.Panel.ResumeLayout(False)
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditInfo.ResumeLayout(False)
        CType(Me.PanelFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFiles.ResumeLayout(False)
        Me.PanelFiles.PerformLayout()
        CType(Me.PanelAddFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAddFile.ResumeLayout(False)
        Me.PanelAddFile.PerformLayout()
        CType(Me.cbAddMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGeneral.ResumeLayout(False)
        Me.PanelGeneral.PerformLayout()
        CType(Me.cbMedia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditCover.Panel.ResumeLayout(False)
        CType(Me.GroupEditCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditCover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupEditInfo As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ConChangeCover As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuImageSelect1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton
    Friend WithEvents KryptonContextMenuImageSelect4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents btnFromIMDB As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupEditCover As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents tbDuration As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbNotes As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbPlot As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbLocation As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbIMDB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents tbName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbActors As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbRating As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbDirector As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbYear As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbGenre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGeneral As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderFiles As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PanelGeneral As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PanelFiles As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dgFiles As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents KryptonTextBox12 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox11 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox9 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox8 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnRemoveFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelAddFile As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnAddBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbAddFilePath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbAddMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbAddPart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbAddCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbAddOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbAddName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbAddLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovieID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMedia As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColFilepath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColBrowse As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtAdded As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbTimesPlayed As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dtLastPlayed As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
