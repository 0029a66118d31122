<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Import))
        Me.GroupSelectFile = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.cbQuotationMarks = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbOtherSeperator = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.raOther = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.raTab = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.raSemi = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.udTopRows = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbFilepath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupImport = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.dgImportFile = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupSelectFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSelectFile.Panel.SuspendLayout()
        Me.GroupSelectFile.SuspendLayout()
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupImport.Panel.SuspendLayout()
        Me.GroupImport.SuspendLayout()
        CType(Me.dgImportFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupSelectFile
        '
        Me.GroupSelectFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupSelectFile.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupSelectFile.Location = New System.Drawing.Point(1, 1)
        Me.GroupSelectFile.Name = "GroupSelectFile"
        '
        'GroupSelectFile.Panel
        '
        Me.GroupSelectFile.Panel.Controls.Add(Me.cbQuotationMarks)
        Me.GroupSelectFile.Panel.Controls.Add(Me.KryptonLabel3)
        Me.GroupSelectFile.Panel.Controls.Add(Me.tbOtherSeperator)
        Me.GroupSelectFile.Panel.Controls.Add(Me.raOther)
        Me.GroupSelectFile.Panel.Controls.Add(Me.raTab)
        Me.GroupSelectFile.Panel.Controls.Add(Me.raSemi)
        Me.GroupSelectFile.Panel.Controls.Add(Me.udTopRows)
        Me.GroupSelectFile.Panel.Controls.Add(Me.KryptonLabel2)
        Me.GroupSelectFile.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupSelectFile.Panel.Controls.Add(Me.btnBrowseFilepath)
        Me.GroupSelectFile.Panel.Controls.Add(Me.tbFilepath)
        Me.GroupSelectFile.Size = New System.Drawing.Size(704, 369)
        Me.GroupSelectFile.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupSelectFile.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupSelectFile.TabIndex = 7
        Me.GroupSelectFile.ValuesPrimary.Heading = "Import a textfile with movies"
        Me.GroupSelectFile.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupSelectFile.ValuesSecondary.Heading = "Select a file to import and set the correct character to seperate the colums. Pres" & _
            "s 'Next' to continue"
        '
        'cbQuotationMarks
        '
        Me.cbQuotationMarks.Location = New System.Drawing.Point(358, 146)
        Me.cbQuotationMarks.Name = "cbQuotationMarks"
        Me.cbQuotationMarks.Size = New System.Drawing.Size(205, 20)
        Me.cbQuotationMarks.TabIndex = 58
        Me.cbQuotationMarks.Values.Text = "Quotation marks on each column"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(147, 93)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel3.TabIndex = 57
        Me.KryptonLabel3.Values.Text = "Seperator"
        '
        'tbOtherSeperator
        '
        Me.tbOtherSeperator.Location = New System.Drawing.Point(245, 173)
        Me.tbOtherSeperator.Name = "tbOtherSeperator"
        Me.tbOtherSeperator.Size = New System.Drawing.Size(30, 20)
        Me.tbOtherSeperator.TabIndex = 56
        '
        'raOther
        '
        Me.raOther.Location = New System.Drawing.Point(183, 173)
        Me.raOther.Name = "raOther"
        Me.raOther.Size = New System.Drawing.Size(56, 20)
        Me.raOther.TabIndex = 55
        Me.raOther.Values.Text = "Other:"
        '
        'raTab
        '
        Me.raTab.Location = New System.Drawing.Point(183, 146)
        Me.raTab.Name = "raTab"
        Me.raTab.Size = New System.Drawing.Size(43, 20)
        Me.raTab.TabIndex = 54
        Me.raTab.Values.Text = "Tab"
        '
        'raSemi
        '
        Me.raSemi.Location = New System.Drawing.Point(183, 119)
        Me.raSemi.Name = "raSemi"
        Me.raSemi.Size = New System.Drawing.Size(79, 20)
        Me.raSemi.TabIndex = 53
        Me.raSemi.Values.Text = "Semicolon"
        '
        'udTopRows
        '
        Me.udTopRows.Location = New System.Drawing.Point(546, 93)
        Me.udTopRows.Name = "udTopRows"
        Me.udTopRows.Size = New System.Drawing.Size(40, 22)
        Me.udTopRows.TabIndex = 52
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(372, 93)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(176, 20)
        Me.KryptonLabel2.TabIndex = 51
        Me.KryptonLabel2.Values.Text = "Number of top-rows to ignore"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 18)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel1.TabIndex = 50
        Me.KryptonLabel1.Values.Text = "Import file"
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(665, 16)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 49
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbFilepath
        '
        Me.tbFilepath.Location = New System.Drawing.Point(87, 16)
        Me.tbFilepath.Name = "tbFilepath"
        Me.tbFilepath.Size = New System.Drawing.Size(572, 22)
        Me.tbFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbFilepath.TabIndex = 48
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 384)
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
        'btnAddFolder
        '
        Me.btnAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFolder.Location = New System.Drawing.Point(626, 384)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(79, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 10
        Me.btnAddFolder.Values.Text = "Next"
        '
        'GroupImport
        '
        Me.GroupImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupImport.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupImport.Location = New System.Drawing.Point(1, 1)
        Me.GroupImport.Name = "GroupImport"
        '
        'GroupImport.Panel
        '
        Me.GroupImport.Panel.Controls.Add(Me.dgImportFile)
        Me.GroupImport.Size = New System.Drawing.Size(704, 369)
        Me.GroupImport.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupImport.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupImport.TabIndex = 12
        Me.GroupImport.ValuesPrimary.Heading = "Select the columns to import"
        Me.GroupImport.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupImport.ValuesSecondary.Heading = "Select the correct colums to import. Press 'Next' to start."
        Me.GroupImport.Visible = False
        '
        'dgImportFile
        '
        Me.dgImportFile.AllowUserToAddRows = False
        Me.dgImportFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgImportFile.ColumnHeadersVisible = False
        Me.dgImportFile.Location = New System.Drawing.Point(0, 0)
        Me.dgImportFile.Name = "dgImportFile"
        Me.dgImportFile.RowHeadersVisible = False
        Me.dgImportFile.Size = New System.Drawing.Size(702, 319)
        Me.dgImportFile.TabIndex = 0
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.ProgressBar1)
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(141, 137)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 75)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 13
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
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "438D4A707C2342AF4B95D0240A1C3773"
        '
        'Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(706, 425)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.GroupImport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Controls.Add(Me.GroupSelectFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(722, 463)
        Me.Name = "Import"
        Me.Text = "Import movies from file"
        Me.GroupSelectFile.Panel.ResumeLayout(False)
        Me.GroupSelectFile.Panel.PerformLayout()
        CType(Me.GroupSelectFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSelectFile.ResumeLayout(False)
        Me.GroupImport.Panel.ResumeLayout(False)
        CType(Me.GroupImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupImport.ResumeLayout(False)
        CType(Me.dgImportFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupSelectFile As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbFilepath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents udTopRows As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbQuotationMarks As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbOtherSeperator As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents raOther As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents raTab As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents raSemi As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupImport As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents dgImportFile As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
