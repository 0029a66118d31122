<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayFileSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayFileSelect))
        Me.GroupAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.dgFiles = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMovieID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColMedia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFilepath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAddFolder.Panel.SuspendLayout()
        Me.GroupAddFolder.SuspendLayout()
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupAddFolder
        '
        Me.GroupAddFolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupAddFolder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupAddFolder.Location = New System.Drawing.Point(1, 1)
        Me.GroupAddFolder.Name = "GroupAddFolder"
        '
        'GroupAddFolder.Panel
        '
        Me.GroupAddFolder.Panel.Controls.Add(Me.dgFiles)
        Me.GroupAddFolder.Size = New System.Drawing.Size(673, 211)
        Me.GroupAddFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupAddFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupAddFolder.TabIndex = 6
        Me.GroupAddFolder.ValuesPrimary.Heading = "Select the files you want to play"
        Me.GroupAddFolder.ValuesPrimary.Image = My.Resources.Resources.paly_16
        Me.GroupAddFolder.ValuesSecondary.Heading = "Click 'Play Selected' to play the selected file, or click 'Play All' to play all t" & _
            "he files in the list."
        '
        'dgFiles
        '
        Me.dgFiles.AllowUserToAddRows = False
        Me.dgFiles.AllowUserToDeleteRows = False
        Me.dgFiles.AllowUserToResizeRows = False
        Me.dgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColID, Me.ColMovieID, Me.ColName, Me.ColPart, Me.ColMedia, Me.ColFilepath})
        Me.dgFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFiles.Location = New System.Drawing.Point(0, 0)
        Me.dgFiles.Name = "dgFiles"
        Me.dgFiles.ReadOnly = True
        Me.dgFiles.RowHeadersVisible = False
        Me.dgFiles.Size = New System.Drawing.Size(671, 161)
        Me.dgFiles.TabIndex = 1
        '
        'ColID
        '
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.ReadOnly = True
        Me.ColID.Visible = False
        '
        'ColMovieID
        '
        Me.ColMovieID.HeaderText = "MovieID"
        Me.ColMovieID.Name = "ColMovieID"
        Me.ColMovieID.ReadOnly = True
        Me.ColMovieID.Visible = False
        '
        'ColName
        '
        Me.ColName.HeaderText = "Name"
        Me.ColName.Name = "ColName"
        Me.ColName.ReadOnly = True
        Me.ColName.Width = 170
        '
        'ColPart
        '
        Me.ColPart.HeaderText = "Part"
        Me.ColPart.Name = "ColPart"
        Me.ColPart.ReadOnly = True
        Me.ColPart.Width = 50
        '
        'ColMedia
        '
        Me.ColMedia.HeaderText = "Media"
        Me.ColMedia.Name = "ColMedia"
        Me.ColMedia.ReadOnly = True
        Me.ColMedia.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ColFilepath
        '
        Me.ColFilepath.HeaderText = "File path"
        Me.ColFilepath.Name = "ColFilepath"
        Me.ColFilepath.ReadOnly = True
        Me.ColFilepath.Width = 350
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(545, 226)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(129, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.play21
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 15
        Me.btnAddMovie.Values.Text = "Play All"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 226)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.cancel
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Values.Text = "Cancel"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton1.Location = New System.Drawing.Point(410, 226)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(129, 40)
        Me.KryptonButton1.StateCommon.Back.Image = My.Resources.Resources.play2
        Me.KryptonButton1.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.KryptonButton1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.KryptonButton1.TabIndex = 16
        Me.KryptonButton1.Values.Text = "Play Selected"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "CC1839F5FD634EB43880A7BBF21674B1"
        '
        'PlayFileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(675, 267)
        Me.Controls.Add(Me.KryptonButton1)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupAddFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(691, 226)
        Me.Name = "PlayFileSelect"
        Me.Text = "Play Movie"
        Me.GroupAddFolder.Panel.ResumeLayout(False)
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.ResumeLayout(False)
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupAddFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents dgFiles As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMovieID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMedia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFilepath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
