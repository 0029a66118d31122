<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageLists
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManageLists))
        Me.GroupAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.PanelAddList = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.tbAddDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbAddCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbAddOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbAddName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbAddLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dgLists = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.ColID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemoveFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAddFolder.Panel.SuspendLayout()
        Me.GroupAddFolder.SuspendLayout()
        CType(Me.PanelAddList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAddList.SuspendLayout()
        CType(Me.dgLists, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupAddFolder.Panel.Controls.Add(Me.PanelAddList)
        Me.GroupAddFolder.Panel.Controls.Add(Me.dgLists)
        Me.GroupAddFolder.Panel.Controls.Add(Me.btnRemoveFolder)
        Me.GroupAddFolder.Panel.Controls.Add(Me.btnAddFolder)
        Me.GroupAddFolder.Size = New System.Drawing.Size(611, 288)
        Me.GroupAddFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupAddFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupAddFolder.TabIndex = 6
        Me.GroupAddFolder.ValuesPrimary.Heading = "Managle Lists"
        Me.GroupAddFolder.ValuesPrimary.Image = My.Resources.Resources.label_16
        Me.GroupAddFolder.ValuesSecondary.Heading = "Click 'Add List' to add a new list, or click 'Remove List' to remove the selected " & _
            "list."
        '
        'PanelAddList
        '
        Me.PanelAddList.Controls.Add(Me.tbAddDescription)
        Me.PanelAddList.Controls.Add(Me.KryptonLabel17)
        Me.PanelAddList.Controls.Add(Me.lbAddCancel)
        Me.PanelAddList.Controls.Add(Me.lbAddOK)
        Me.PanelAddList.Controls.Add(Me.tbAddName)
        Me.PanelAddList.Controls.Add(Me.lbAddLabel2)
        Me.PanelAddList.Location = New System.Drawing.Point(117, 28)
        Me.PanelAddList.Name = "PanelAddList"
        Me.PanelAddList.Size = New System.Drawing.Size(367, 183)
        Me.PanelAddList.TabIndex = 82
        Me.PanelAddList.Visible = False
        '
        'tbAddDescription
        '
        Me.tbAddDescription.Location = New System.Drawing.Point(14, 100)
        Me.tbAddDescription.Name = "tbAddDescription"
        Me.tbAddDescription.Size = New System.Drawing.Size(338, 20)
        Me.tbAddDescription.TabIndex = 10
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(14, 74)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel17.TabIndex = 9
        Me.KryptonLabel17.Values.Text = "Description"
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
        'dgLists
        '
        Me.dgLists.AllowUserToAddRows = False
        Me.dgLists.AllowUserToDeleteRows = False
        Me.dgLists.AllowUserToResizeRows = False
        Me.dgLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLists.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColID, Me.ColName, Me.colDescription, Me.colStatus})
        Me.dgLists.Location = New System.Drawing.Point(1, 1)
        Me.dgLists.Name = "dgLists"
        Me.dgLists.RowHeadersVisible = False
        Me.dgLists.Size = New System.Drawing.Size(468, 234)
        Me.dgLists.TabIndex = 52
        '
        'ColID
        '
        Me.ColID.HeaderText = "ID"
        Me.ColID.Name = "ColID"
        Me.ColID.Visible = False
        '
        'ColName
        '
        Me.ColName.HeaderText = "Name"
        Me.ColName.Name = "ColName"
        Me.ColName.Width = 150
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 300
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = False
        '
        'btnRemoveFolder
        '
        Me.btnRemoveFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveFolder.Location = New System.Drawing.Point(475, 60)
        Me.btnRemoveFolder.Name = "btnRemoveFolder"
        Me.btnRemoveFolder.Size = New System.Drawing.Size(124, 40)
        Me.btnRemoveFolder.StateCommon.Back.Image = My.Resources.Resources.delete_small
        Me.btnRemoveFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnRemoveFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRemoveFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnRemoveFolder.TabIndex = 51
        Me.btnRemoveFolder.Values.Text = "Remove List"
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFolder.Location = New System.Drawing.Point(475, 12)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(124, 40)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources.add_small
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddFolder.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddFolder.TabIndex = 3
        Me.btnAddFolder.Values.Text = "Add List"
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(533, 307)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 11
        Me.btnAddMovie.Values.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 307)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Values.Text = "Cancel"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "2497C586CEDC45855DA92113D0109CEA"
        '
        'ManageLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(613, 348)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupAddFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ManageLists"
        Me.Text = "Manage Lists"
        Me.GroupAddFolder.Panel.ResumeLayout(False)
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.ResumeLayout(False)
        CType(Me.PanelAddList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAddList.ResumeLayout(False)
        Me.PanelAddList.PerformLayout()
        CType(Me.dgLists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupAddFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents dgLists As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents btnRemoveFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelAddList As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents tbAddDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbAddCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbAddOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbAddName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbAddLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
