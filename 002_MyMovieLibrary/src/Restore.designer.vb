<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Restore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Restore))
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupRestoreFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LoadingCircle1 = New MRG.Controls.UI.LoadingCircle()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dgBackupList = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.DateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filepath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbFilepath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupRestoreFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupRestoreFolder.Panel.SuspendLayout()
        Me.GroupRestoreFolder.SuspendLayout()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        CType(Me.dgBackupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 377)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = Global.My_Movie_Library.My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Values.Text = "Cancel"
        '
        'GroupRestoreFolder
        '
        Me.GroupRestoreFolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupRestoreFolder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupRestoreFolder.Location = New System.Drawing.Point(1, 1)
        Me.GroupRestoreFolder.Name = "GroupRestoreFolder"
        '
        'GroupRestoreFolder.Panel
        '
        Me.GroupRestoreFolder.Panel.Controls.Add(Me.PanelProgress)
        Me.GroupRestoreFolder.Panel.Controls.Add(Me.dgBackupList)
        Me.GroupRestoreFolder.Size = New System.Drawing.Size(620, 267)
        Me.GroupRestoreFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupRestoreFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupRestoreFolder.TabIndex = 11
        Me.GroupRestoreFolder.ValuesPrimary.Heading = "Restore a backup form the deafalt folder"
        Me.GroupRestoreFolder.ValuesPrimary.Image = Global.My_Movie_Library.My.Resources.Resources.document_pencil_16
        Me.GroupRestoreFolder.ValuesSecondary.Heading = "Select the backup you want to restore, and click 'Restore'."
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.LoadingCircle1)
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(85, 110)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 75)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 14
        Me.PanelProgress.Visible = False
        '
        'LoadingCircle1
        '
        Me.LoadingCircle1.Active = False
        Me.LoadingCircle1.BackColor = System.Drawing.Color.Transparent
        Me.LoadingCircle1.Color = System.Drawing.SystemColors.GradientInactiveCaption
        Me.LoadingCircle1.InnerCircleRadius = 6
        Me.LoadingCircle1.Location = New System.Drawing.Point(10, 24)
        Me.LoadingCircle1.Name = "LoadingCircle1"
        Me.LoadingCircle1.NumberSpoke = 9
        Me.LoadingCircle1.OuterCircleRadius = 7
        Me.LoadingCircle1.RotationSpeed = 100
        Me.LoadingCircle1.Size = New System.Drawing.Size(38, 29)
        Me.LoadingCircle1.SpokeThickness = 4
        Me.LoadingCircle1.StylePreset = MRG.Controls.UI.LoadingCircle.StylePresets.Firefox
        Me.LoadingCircle1.TabIndex = 1
        Me.LoadingCircle1.Text = "LoadingCircle1"
        '
        'lbStatus
        '
        Me.lbStatus.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lbStatus.Location = New System.Drawing.Point(46, 23)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(288, 29)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Restoring backup. Please wait..."
        '
        'dgBackupList
        '
        Me.dgBackupList.AllowUserToAddRows = False
        Me.dgBackupList.AllowUserToDeleteRows = False
        Me.dgBackupList.AllowUserToResizeRows = False
        Me.dgBackupList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateTime, Me.Description, Me.User, Me.Filepath})
        Me.dgBackupList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgBackupList.Location = New System.Drawing.Point(0, 0)
        Me.dgBackupList.Name = "dgBackupList"
        Me.dgBackupList.ReadOnly = True
        Me.dgBackupList.RowHeadersVisible = False
        Me.dgBackupList.Size = New System.Drawing.Size(618, 217)
        Me.dgBackupList.StateCommon.Background.Color1 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgBackupList.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.dgBackupList.TabIndex = 0
        '
        'DateTime
        '
        Me.DateTime.HeaderText = "Date and Time"
        Me.DateTime.Name = "DateTime"
        Me.DateTime.ReadOnly = True
        Me.DateTime.Width = 120
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Width = 300
        '
        'User
        '
        Me.User.HeaderText = "Created by"
        Me.User.Name = "User"
        Me.User.ReadOnly = True
        Me.User.Width = 180
        '
        'Filepath
        '
        Me.Filepath.HeaderText = "Filepath"
        Me.Filepath.Name = "Filepath"
        Me.Filepath.ReadOnly = True
        Me.Filepath.Visible = False
        Me.Filepath.Width = 150
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFolder.Location = New System.Drawing.Point(525, 377)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(96, 40)
        Me.btnAddFolder.StateCommon.Back.Image = Global.My_Movie_Library.My.Resources.Resources.restore2
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 10
        Me.btnAddFolder.Values.Text = "Restore"
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(1, 274)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.btnBrowseFilepath)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.tbFilepath)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(620, 97)
        Me.KryptonHeaderGroup1.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.KryptonHeaderGroup1.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.KryptonHeaderGroup1.TabIndex = 13
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Restore a backup file manually"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = Global.My_Movie_Library.My.Resources.Resources.folder_16
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "Click [...] to select the backup you want to restore, and click 'Restore'."
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(581, 12)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 51
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbFilepath
        '
        Me.tbFilepath.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilepath.Location = New System.Drawing.Point(11, 12)
        Me.tbFilepath.Name = "tbFilepath"
        Me.tbFilepath.Size = New System.Drawing.Size(564, 22)
        Me.tbFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbFilepath.TabIndex = 50
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "mmlb"
        Me.OpenFileDialog1.Filter = "My Movie Library backup|*.mmlb"
        Me.OpenFileDialog1.Title = "Select a backup file"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = Global.My_Movie_Library.My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "836C5BC3845F4BE213A9AD5C4C0269A6"
        '
        'Restore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(621, 417)
        Me.Controls.Add(Me.KryptonHeaderGroup1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupRestoreFolder)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(637, 455)
        Me.Name = "Restore"
        Me.Text = "Restore"
        Me.GroupRestoreFolder.Panel.ResumeLayout(False)
        CType(Me.GroupRestoreFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupRestoreFolder.ResumeLayout(False)
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        CType(Me.dgBackupList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupRestoreFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents dgBackupList As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents DateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents User As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filepath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbFilepath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LoadingCircle1 As MRG.Controls.UI.LoadingCircle
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
