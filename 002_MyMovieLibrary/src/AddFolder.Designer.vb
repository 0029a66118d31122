<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddFolder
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddFolder))
        Me.GroupMovieList = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnCheckAll = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnUncheckAll = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.btnRemove = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KryptonContextMenu1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnRemoveChecked = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnRemoveUnchecked = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.dgFilelist = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.Checked = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.Filename = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.RefinedName = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.MovieName = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.btnChangeIMDB = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn()
        Me.IMDBid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompleteFilepath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnRemoveFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbFolderlist = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.PanelButtons = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnGetInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.ButtonSpecAny2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.bkwSearch = New System.ComponentModel.BackgroundWorker()
        Me.bkwGetInfo = New System.ComponentModel.BackgroundWorker()
        Me.btnCancelDownload = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.GroupMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupMovieList.Panel.SuspendLayout()
        Me.GroupMovieList.SuspendLayout()
        CType(Me.dgFilelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAddFolder.Panel.SuspendLayout()
        Me.GroupAddFolder.SuspendLayout()
        CType(Me.PanelButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupMovieList
        '
        Me.GroupMovieList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupMovieList.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.btnCheckAll, Me.btnUncheckAll, Me.btnRemove})
        Me.GroupMovieList.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupMovieList.Location = New System.Drawing.Point(1, 167)
        Me.GroupMovieList.Name = "GroupMovieList"
        '
        'GroupMovieList.Panel
        '
        Me.GroupMovieList.Panel.Controls.Add(Me.dgFilelist)
        Me.GroupMovieList.Size = New System.Drawing.Size(720, 353)
        Me.GroupMovieList.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupMovieList.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupMovieList.TabIndex = 2
        Me.GroupMovieList.ValuesPrimary.Heading = "List of movie files in folders"
        Me.GroupMovieList.ValuesPrimary.Image = My.Resources.Resources.video_16
        Me.GroupMovieList.ValuesSecondary.Heading = "The list is empty. You need to add a folder."
        '
        'btnCheckAll
        '
        Me.btnCheckAll.Text = "Check all"
        Me.btnCheckAll.UniqueName = "C3ECBBA683A64D19F5A33E065B2D89EC"
        '
        'btnUncheckAll
        '
        Me.btnUncheckAll.Text = "Uncheck all"
        Me.btnUncheckAll.UniqueName = "8F8DF0C4ECD1486069AE4A5FC3ADA9AA"
        '
        'btnRemove
        '
        Me.btnRemove.KryptonContextMenu = Me.KryptonContextMenu1
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UniqueName = "D04AF4EE4DB2430DD092399BC1673A0C"
        '
        'KryptonContextMenu1
        '
        Me.KryptonContextMenu1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1, Me.KryptonContextMenuItem2})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.KryptonCommand = Me.btnRemoveChecked
        Me.KryptonContextMenuItem1.Text = "Remove all checked movies"
        '
        'btnRemoveChecked
        '
        Me.btnRemoveChecked.Text = "Remove checked movies"
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.KryptonCommand = Me.btnRemoveUnchecked
        Me.KryptonContextMenuItem2.Text = "Remove all unchecked movies"
        '
        'btnRemoveUnchecked
        '
        Me.btnRemoveUnchecked.Text = "Remove unchecked movies"
        '
        'dgFilelist
        '
        Me.dgFilelist.AllowUserToAddRows = False
        Me.dgFilelist.AllowUserToResizeRows = False
        Me.dgFilelist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Checked, Me.Filename, Me.RefinedName, Me.MovieName, Me.btnChangeIMDB, Me.IMDBid, Me.CompleteFilepath})
        Me.dgFilelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFilelist.Location = New System.Drawing.Point(0, 0)
        Me.dgFilelist.Name = "dgFilelist"
        Me.dgFilelist.RowHeadersVisible = False
        Me.dgFilelist.Size = New System.Drawing.Size(718, 303)
        Me.dgFilelist.TabIndex = 0
        '
        'Checked
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        Me.Checked.DefaultCellStyle = DataGridViewCellStyle1
        Me.Checked.FalseValue = Nothing
        Me.Checked.HeaderText = ""
        Me.Checked.IndeterminateValue = Nothing
        Me.Checked.Name = "Checked"
        Me.Checked.ReadOnly = True
        Me.Checked.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Checked.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Checked.TrueValue = Nothing
        Me.Checked.Width = 23
        '
        'Filename
        '
        Me.Filename.HeaderText = "Filename"
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = True
        Me.Filename.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Filename.Width = 250
        '
        'RefinedName
        '
        Me.RefinedName.HeaderText = "Refined name"
        Me.RefinedName.Name = "RefinedName"
        Me.RefinedName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RefinedName.Width = 200
        '
        'MovieName
        '
        Me.MovieName.HeaderText = "IMDB Movie name"
        Me.MovieName.Name = "MovieName"
        Me.MovieName.ReadOnly = True
        Me.MovieName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MovieName.Width = 200
        '
        'btnChangeIMDB
        '
        Me.btnChangeIMDB.HeaderText = ""
        Me.btnChangeIMDB.Name = "btnChangeIMDB"
        Me.btnChangeIMDB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btnChangeIMDB.ToolTipText = "Search IMDB manually..."
        Me.btnChangeIMDB.Width = 25
        '
        'IMDBid
        '
        Me.IMDBid.HeaderText = "IMDBid"
        Me.IMDBid.Name = "IMDBid"
        Me.IMDBid.Visible = False
        '
        'CompleteFilepath
        '
        Me.CompleteFilepath.HeaderText = "CompleteFilepath"
        Me.CompleteFilepath.Name = "CompleteFilepath"
        Me.CompleteFilepath.Visible = False
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAddFolder.Location = New System.Drawing.Point(584, 12)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(124, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources.add_small
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.LeftTopNoClip
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 3
        Me.btnAddFolder.Values.Text = "Add Folder"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Enabled = False
        Me.btnSearch.Location = New System.Drawing.Point(556, 1)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(79, 40)
        Me.btnSearch.StateCommon.Back.Image = My.Resources.Resources.search__2_
        Me.btnSearch.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.LeftTopNoClip
        Me.btnSearch.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSearch.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Values.Text = "Search"
        '
        'GroupAddFolder
        '
        Me.GroupAddFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupAddFolder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupAddFolder.Location = New System.Drawing.Point(1, 1)
        Me.GroupAddFolder.Name = "GroupAddFolder"
        '
        'GroupAddFolder.Panel
        '
        Me.GroupAddFolder.Panel.Controls.Add(Me.btnRemoveFolder)
        Me.GroupAddFolder.Panel.Controls.Add(Me.lbFolderlist)
        Me.GroupAddFolder.Panel.Controls.Add(Me.btnAddFolder)
        Me.GroupAddFolder.Size = New System.Drawing.Size(720, 160)
        Me.GroupAddFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupAddFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupAddFolder.TabIndex = 5
        Me.GroupAddFolder.ValuesPrimary.Heading = "Add folder containing movie files"
        Me.GroupAddFolder.ValuesPrimary.Image = My.Resources.Resources.folder_16
        Me.GroupAddFolder.ValuesSecondary.Heading = "Click 'Add Folder' to add a new folder. Select a folder and click 'Remove Folder' " & _
            "to remove it."
        '
        'btnRemoveFolder
        '
        Me.btnRemoveFolder.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRemoveFolder.Location = New System.Drawing.Point(584, 60)
        Me.btnRemoveFolder.Name = "btnRemoveFolder"
        Me.btnRemoveFolder.Size = New System.Drawing.Size(124, 40)
        Me.btnRemoveFolder.StateCommon.Back.Image = My.Resources.Resources.delete_small
        Me.btnRemoveFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.LeftTopNoClip
        Me.btnRemoveFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRemoveFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnRemoveFolder.TabIndex = 51
        Me.btnRemoveFolder.Values.Text = "Remove Folder"
        '
        'lbFolderlist
        '
        Me.lbFolderlist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFolderlist.Location = New System.Drawing.Point(10, 12)
        Me.lbFolderlist.Name = "lbFolderlist"
        Me.lbFolderlist.Size = New System.Drawing.Size(568, 88)
        Me.lbFolderlist.TabIndex = 50
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Text = "..."
        Me.ButtonSpecAny1.UniqueName = "485E6481D75A4360A9838978EF67D424"
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelButtons.Controls.Add(Me.btnCancel)
        Me.PanelButtons.Controls.Add(Me.btnGetInfo)
        Me.PanelButtons.Controls.Add(Me.btnSearch)
        Me.PanelButtons.Location = New System.Drawing.Point(2, 526)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(719, 42)
        Me.PanelButtons.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.RightTopNoClip
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Values.Text = "Cancel"
        '
        'btnGetInfo
        '
        Me.btnGetInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetInfo.Enabled = False
        Me.btnGetInfo.Location = New System.Drawing.Point(641, 1)
        Me.btnGetInfo.Name = "btnGetInfo"
        Me.btnGetInfo.Size = New System.Drawing.Size(79, 40)
        Me.btnGetInfo.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnGetInfo.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.LeftTopNoClip
        Me.btnGetInfo.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnGetInfo.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnGetInfo.TabIndex = 5
        Me.btnGetInfo.Values.Text = "Get info"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 535)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(635, 23)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        '
        'ButtonSpecAny2
        '
        Me.ButtonSpecAny2.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny2.UniqueName = "2F3208E63B5B45B735BD803AE1BF29CA"
        '
        'bkwSearch
        '
        Me.bkwSearch.WorkerReportsProgress = True
        Me.bkwSearch.WorkerSupportsCancellation = True
        '
        'bkwGetInfo
        '
        Me.bkwGetInfo.WorkerReportsProgress = True
        Me.bkwGetInfo.WorkerSupportsCancellation = True
        '
        'btnCancelDownload
        '
        Me.btnCancelDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancelDownload.Location = New System.Drawing.Point(642, 527)
        Me.btnCancelDownload.Name = "btnCancelDownload"
        Me.btnCancelDownload.Size = New System.Drawing.Size(79, 40)
        Me.btnCancelDownload.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancelDownload.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.RightTopNoClip
        Me.btnCancelDownload.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancelDownload.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancelDownload.TabIndex = 10
        Me.btnCancelDownload.Values.Text = "Cancel"
        Me.btnCancelDownload.Visible = False
        '
        'AddFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny2})
        Me.ClientSize = New System.Drawing.Size(722, 568)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupAddFolder)
        Me.Controls.Add(Me.GroupMovieList)
        Me.Controls.Add(Me.btnCancelDownload)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(738, 550)
        Me.Name = "AddFolder"
        Me.Text = "Add Folder"
        Me.GroupMovieList.Panel.ResumeLayout(False)
        CType(Me.GroupMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupMovieList.ResumeLayout(False)
        CType(Me.dgFilelist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.Panel.ResumeLayout(False)
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.ResumeLayout(False)
        CType(Me.PanelButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupMovieList As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupAddFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents PanelButtons As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents KryptonContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents btnGetInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnUncheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnRemove As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnRemoveChecked As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents btnRemoveUnchecked As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbFolderlist As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents btnRemoveFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButtonSpecAny2 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents bkwSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents bkwGetInfo As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnCancelDownload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgFilelist As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents Checked As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents Filename As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents RefinedName As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents MovieName As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents btnChangeIMDB As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn
    Friend WithEvents IMDBid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompleteFilepath As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
