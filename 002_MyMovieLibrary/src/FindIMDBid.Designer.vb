<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindIMDBid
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FindIMDBid))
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
        Me.dgMovieList = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.Checked = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filename = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.MovieName = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.btnChangeIMDB = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn()
        Me.IMDBid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bkwSearch = New System.ComponentModel.BackgroundWorker()
        Me.PanelButtons = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnGetInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnCancelDownload = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupMovieList.Panel.SuspendLayout()
        Me.GroupMovieList.SuspendLayout()
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupMovieList.Location = New System.Drawing.Point(1, 1)
        Me.GroupMovieList.Name = "GroupMovieList"
        '
        'GroupMovieList.Panel
        '
        Me.GroupMovieList.Panel.Controls.Add(Me.dgMovieList)
        Me.GroupMovieList.Size = New System.Drawing.Size(731, 366)
        Me.GroupMovieList.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupMovieList.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupMovieList.TabIndex = 3
        Me.GroupMovieList.ValuesPrimary.Heading = "List of movies without IMDBid"
        Me.GroupMovieList.ValuesPrimary.Image = My.Resources.Resources.video_16
        Me.GroupMovieList.ValuesSecondary.Heading = ""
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
        'dgMovieList
        '
        Me.dgMovieList.AllowUserToAddRows = False
        Me.dgMovieList.AllowUserToResizeRows = False
        Me.dgMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Checked, Me.ColID, Me.Filename, Me.MovieName, Me.btnChangeIMDB, Me.IMDBid})
        Me.dgMovieList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMovieList.Location = New System.Drawing.Point(0, 0)
        Me.dgMovieList.Name = "dgMovieList"
        Me.dgMovieList.RowHeadersVisible = False
        Me.dgMovieList.Size = New System.Drawing.Size(729, 334)
        Me.dgMovieList.TabIndex = 0
        '
        'Checked
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = False
        Me.Checked.DefaultCellStyle = DataGridViewCellStyle3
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
        'ColID
        '
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Width = 60
        '
        'Filename
        '
        Me.Filename.HeaderText = "Local Movie Name"
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = True
        Me.Filename.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Filename.Width = 300
        '
        'MovieName
        '
        Me.MovieName.HeaderText = "IMDB Movie name"
        Me.MovieName.Name = "MovieName"
        Me.MovieName.ReadOnly = True
        Me.MovieName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MovieName.Width = 300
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
        'bkwSearch
        '
        Me.bkwSearch.WorkerReportsProgress = True
        Me.bkwSearch.WorkerSupportsCancellation = True
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelButtons.Controls.Add(Me.btnCancel)
        Me.PanelButtons.Controls.Add(Me.btnGetInfo)
        Me.PanelButtons.Controls.Add(Me.btnSearch)
        Me.PanelButtons.Location = New System.Drawing.Point(0, 382)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(732, 43)
        Me.PanelButtons.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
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
        Me.btnGetInfo.Location = New System.Drawing.Point(653, 2)
        Me.btnGetInfo.Name = "btnGetInfo"
        Me.btnGetInfo.Size = New System.Drawing.Size(79, 40)
        Me.btnGetInfo.StateCommon.Back.Image = My.Resources.Resources.save
        Me.btnGetInfo.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnGetInfo.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnGetInfo.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnGetInfo.TabIndex = 5
        Me.btnGetInfo.Values.Text = "Save"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(568, 2)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(79, 40)
        Me.btnSearch.StateCommon.Back.Image = My.Resources.Resources.search__2_
        Me.btnSearch.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnSearch.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnSearch.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Values.Text = "Search"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 394)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(644, 23)
        Me.ProgressBar1.TabIndex = 9
        Me.ProgressBar1.Visible = False
        '
        'btnCancelDownload
        '
        Me.btnCancelDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelDownload.Location = New System.Drawing.Point(654, 385)
        Me.btnCancelDownload.Name = "btnCancelDownload"
        Me.btnCancelDownload.Size = New System.Drawing.Size(79, 40)
        Me.btnCancelDownload.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancelDownload.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancelDownload.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancelDownload.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancelDownload.TabIndex = 11
        Me.btnCancelDownload.Values.Text = "Cancel"
        Me.btnCancelDownload.Visible = False
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "85C1B24BF836421F898EB8DE5B2B3736"
        '
        'FindIMDBid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(733, 426)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupMovieList)
        Me.Controls.Add(Me.btnCancelDownload)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FindIMDBid"
        Me.Text = "Find IMDBid"
        Me.GroupMovieList.Panel.ResumeLayout(False)
        CType(Me.GroupMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupMovieList.ResumeLayout(False)
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupMovieList As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnCheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnUncheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents btnRemove As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents dgMovieList As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents bkwSearch As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelButtons As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnGetInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCancelDownload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Checked As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filename As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents MovieName As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents btnChangeIMDB As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewButtonColumn
    Friend WithEvents IMDBid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KryptonContextMenu1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents btnRemoveChecked As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents btnRemoveUnchecked As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
