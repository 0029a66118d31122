<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImdbManualCover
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImdbManualCover))
        Me.GroupIMDB = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.lvThumbnail = New System.Windows.Forms.ListView()
        Me.ThumbnailList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.GroupIMDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupIMDB.Panel.SuspendLayout()
        Me.GroupIMDB.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupIMDB
        '
        Me.GroupIMDB.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupIMDB.Location = New System.Drawing.Point(1, 1)
        Me.GroupIMDB.Name = "GroupIMDB"
        '
        'GroupIMDB.Panel
        '
        Me.GroupIMDB.Panel.Controls.Add(Me.lvThumbnail)
        Me.GroupIMDB.Size = New System.Drawing.Size(398, 430)
        Me.GroupIMDB.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupIMDB.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupIMDB.TabIndex = 3
        Me.GroupIMDB.ValuesPrimary.Heading = "Get cover art from IMDB"
        Me.GroupIMDB.ValuesPrimary.Image = My.Resources.Resources.photo_16
        Me.GroupIMDB.ValuesSecondary.Heading = "Select the image you want, and press OK"
        '
        'lvThumbnail
        '
        Me.lvThumbnail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvThumbnail.LargeImageList = Me.ThumbnailList
        Me.lvThumbnail.Location = New System.Drawing.Point(0, 0)
        Me.lvThumbnail.Name = "lvThumbnail"
        Me.lvThumbnail.Size = New System.Drawing.Size(396, 380)
        Me.lvThumbnail.TabIndex = 0
        Me.lvThumbnail.TileSize = New System.Drawing.Size(1, 1)
        Me.lvThumbnail.UseCompatibleStateImageBehavior = False
        '
        'ThumbnailList
        '
        Me.ThumbnailList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ThumbnailList.ImageSize = New System.Drawing.Size(80, 80)
        Me.ThumbnailList.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(320, 443)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 10
        Me.btnAddMovie.Values.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 443)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Values.Text = "Cancel"
        '
        'ImdbManualCover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 484)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.GroupIMDB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ImdbManualCover"
        Me.Text = "Cover art from IMDB"
        Me.GroupIMDB.Panel.ResumeLayout(False)
        CType(Me.GroupIMDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupIMDB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupIMDB As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents lvThumbnail As System.Windows.Forms.ListView
    Friend WithEvents ThumbnailList As System.Windows.Forms.ImageList
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
