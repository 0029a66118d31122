<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddFolderManualSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddFolderManualSearch))
        Me.GroupSearch = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tbSearch = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbResults = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSearch.Panel.SuspendLayout()
        Me.GroupSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupSearch
        '
        Me.GroupSearch.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupSearch.Location = New System.Drawing.Point(1, 1)
        Me.GroupSearch.Name = "GroupSearch"
        '
        'GroupSearch.Panel
        '
        Me.GroupSearch.Panel.Controls.Add(Me.lbResults)
        Me.GroupSearch.Panel.Controls.Add(Me.btnSearch)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearch)
        Me.GroupSearch.Size = New System.Drawing.Size(398, 330)
        Me.GroupSearch.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupSearch.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupSearch.TabIndex = 3
        Me.GroupSearch.ValuesPrimary.Heading = "Search IMDB manually"
        Me.GroupSearch.ValuesPrimary.Image = My.Resources.Resources.search__2_
        Me.GroupSearch.ValuesSecondary.Heading = "Edit the name and click 'Search'"
        '
        'tbSearch
        '
        Me.tbSearch.Location = New System.Drawing.Point(8, 10)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(290, 20)
        Me.tbSearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(306, 6)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(82, 28)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Values.Text = "Search"
        '
        'lbResults
        '
        Me.lbResults.Location = New System.Drawing.Point(8, 42)
        Me.lbResults.Name = "lbResults"
        Me.lbResults.Size = New System.Drawing.Size(380, 230)
        Me.lbResults.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(320, 343)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 40)
        Me.btnOK.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnOK.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnOK.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnOK.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Values.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 343)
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
        'AddFolderManualSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 384)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AddFolderManualSearch"
        Me.Text = "Search IMDB manually"
        Me.GroupSearch.Panel.ResumeLayout(False)
        Me.GroupSearch.Panel.PerformLayout()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSearch.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupSearch As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents tbSearch As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnSearch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbResults As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
