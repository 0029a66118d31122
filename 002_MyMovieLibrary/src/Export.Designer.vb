<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Export))
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GroupImport = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbFilepath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupImport.Panel.SuspendLayout()
        Me.GroupImport.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.ProgressBar1)
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(147, 101)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 75)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 15
        Me.PanelProgress.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 39)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(420, 23)
        Me.ProgressBar1.TabIndex = 1
        '
        'lbStatus
        '
        Me.lbStatus.Location = New System.Drawing.Point(3, 6)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(178, 20)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Updating 'Movie'. Please wait..."
        '
        'GroupImport
        '
        Me.GroupImport.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupImport.Location = New System.Drawing.Point(1, 1)
        Me.GroupImport.Name = "GroupImport"
        '
        'GroupImport.Panel
        '
        Me.GroupImport.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupImport.Panel.Controls.Add(Me.btnBrowseFilepath)
        Me.GroupImport.Panel.Controls.Add(Me.tbFilepath)
        Me.GroupImport.Size = New System.Drawing.Size(704, 243)
        Me.GroupImport.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupImport.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupImport.TabIndex = 14
        Me.GroupImport.ValuesPrimary.Heading = "Export all movies to file"
        Me.GroupImport.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupImport.ValuesSecondary.Heading = "Choose a folder/filename, and press press 'Next' to export."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 21)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel1.TabIndex = 53
        Me.KryptonLabel1.Values.Text = "Export file"
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(663, 19)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 52
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbFilepath
        '
        Me.tbFilepath.Location = New System.Drawing.Point(85, 19)
        Me.tbFilepath.Name = "tbFilepath"
        Me.tbFilepath.Size = New System.Drawing.Size(572, 22)
        Me.tbFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbFilepath.TabIndex = 51
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "csv file|*.csv"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1, 258)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TopLeft
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Values.Text = "Cancel"
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Location = New System.Drawing.Point(626, 258)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(79, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TileFlipY
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 16
        Me.btnAddFolder.Values.Text = "Next"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "085645D4BA6442B022A6422B6DB4DF37"
        '
        'Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(706, 299)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.GroupImport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Export"
        Me.Text = "Export movies to file"
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.GroupImport.Panel.ResumeLayout(False)
        Me.GroupImport.Panel.PerformLayout()
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupImport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GroupImport As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbFilepath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
