<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Backup))
        Me.GroupAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LoadingCircle1 = New MRG.Controls.UI.LoadingCircle()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDateTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbFilepath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAddFolder.Panel.SuspendLayout()
        Me.GroupAddFolder.SuspendLayout()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupAddFolder
        '
        Me.GroupAddFolder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupAddFolder.Location = New System.Drawing.Point(1, 1)
        Me.GroupAddFolder.Name = "GroupAddFolder"
        '
        'GroupAddFolder.Panel
        '
        Me.GroupAddFolder.Panel.Controls.Add(Me.PanelProgress)
        Me.GroupAddFolder.Panel.Controls.Add(Me.tbDateTime)
        Me.GroupAddFolder.Panel.Controls.Add(Me.KryptonLabel3)
        Me.GroupAddFolder.Panel.Controls.Add(Me.tbDescription)
        Me.GroupAddFolder.Panel.Controls.Add(Me.KryptonLabel2)
        Me.GroupAddFolder.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupAddFolder.Panel.Controls.Add(Me.btnBrowseFilepath)
        Me.GroupAddFolder.Panel.Controls.Add(Me.tbFilepath)
        Me.GroupAddFolder.Size = New System.Drawing.Size(704, 147)
        Me.GroupAddFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupAddFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupAddFolder.TabIndex = 6
        Me.GroupAddFolder.ValuesPrimary.Heading = "Create a backup of your movie library"
        Me.GroupAddFolder.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupAddFolder.ValuesSecondary.Heading = "Its possible to enter a description and change the path\filename. Click 'Backup no" & _
            "w' to create the backup."
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.LoadingCircle1)
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(124, 19)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 75)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 10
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
        Me.lbStatus.Size = New System.Drawing.Size(278, 29)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Creating backup. Please wait..."
        '
        'tbDateTime
        '
        Me.tbDateTime.Enabled = False
        Me.tbDateTime.Location = New System.Drawing.Point(525, 19)
        Me.tbDateTime.Name = "tbDateTime"
        Me.tbDateTime.Size = New System.Drawing.Size(133, 22)
        Me.tbDateTime.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDateTime.TabIndex = 54
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(431, 21)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel3.TabIndex = 53
        Me.KryptonLabel3.Values.Text = "Date and time"
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(86, 19)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(309, 22)
        Me.tbDescription.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDescription.TabIndex = 52
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(7, 21)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel2.TabIndex = 51
        Me.KryptonLabel2.Values.Text = "Description"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(11, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel1.TabIndex = 50
        Me.KryptonLabel1.Values.Text = "Output file"
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(664, 55)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 49
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbFilepath
        '
        Me.tbFilepath.Location = New System.Drawing.Point(86, 55)
        Me.tbFilepath.Name = "tbFilepath"
        Me.tbFilepath.Size = New System.Drawing.Size(572, 22)
        Me.tbFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbFilepath.TabIndex = 48
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Location = New System.Drawing.Point(586, 154)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(119, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources.backup2
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 3
        Me.btnAddFolder.Values.Text = "Backup now"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1, 154)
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
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Choose backup filename and location"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "52589AFA5C884B00D0AC7D8A13340881"
        '
        'Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(705, 195)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupAddFolder)
        Me.Controls.Add(Me.btnAddFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Backup"
        Me.Text = "Backup"
        Me.GroupAddFolder.Panel.ResumeLayout(False)
        Me.GroupAddFolder.Panel.PerformLayout()
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.ResumeLayout(False)
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupAddFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbFilepath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbDateTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LoadingCircle1 As MRG.Controls.UI.LoadingCircle
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
