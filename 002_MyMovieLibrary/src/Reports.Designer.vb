<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reports))
        Me.lbReports = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.GroupAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.btnPageSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cbSendTo = New System.Windows.Forms.ComboBox
        Me.btnPrint = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.clbColumns = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
        Me.PanelAditionalSettings = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.cbSortOrder = New System.Windows.Forms.ComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cbSortBy = New System.Windows.Forms.ComboBox
        Me.lbTips = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAddFolder.Panel.SuspendLayout()
        Me.GroupAddFolder.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.PanelAditionalSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAditionalSettings.Panel.SuspendLayout()
        Me.PanelAditionalSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbReports
        '
        Me.lbReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbReports.Items.AddRange(New Object() {"Simple list", "Detailed information", "Statistics"})
        Me.lbReports.Location = New System.Drawing.Point(0, 0)
        Me.lbReports.Name = "lbReports"
        Me.lbReports.Size = New System.Drawing.Size(227, 338)
        Me.lbReports.TabIndex = 12
        '
        'GroupAddFolder
        '
        Me.GroupAddFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupAddFolder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupAddFolder.Location = New System.Drawing.Point(1, 1)
        Me.GroupAddFolder.Name = "GroupAddFolder"
        '
        'GroupAddFolder.Panel
        '
        Me.GroupAddFolder.Panel.Controls.Add(Me.lbReports)
        Me.GroupAddFolder.Size = New System.Drawing.Size(229, 388)
        Me.GroupAddFolder.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupAddFolder.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupAddFolder.TabIndex = 13
        Me.GroupAddFolder.ValuesPrimary.Heading = "List of Reports"
        Me.GroupAddFolder.ValuesPrimary.Image = My.Resources.Resources.print_16
        Me.GroupAddFolder.ValuesSecondary.Heading = "Select a report to print."
        '
        'btnPageSettings
        '
        Me.btnPageSettings.Location = New System.Drawing.Point(17, 139)
        Me.btnPageSettings.Name = "btnPageSettings"
        Me.btnPageSettings.Size = New System.Drawing.Size(121, 27)
        Me.btnPageSettings.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnPageSettings.TabIndex = 63
        Me.btnPageSettings.Values.Text = "Page settings"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(8, 71)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLabel6.TabIndex = 61
        Me.KryptonLabel6.Values.Text = "Send report to:"
        '
        'cbSendTo
        '
        Me.cbSendTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSendTo.FormattingEnabled = True
        Me.cbSendTo.Items.AddRange(New Object() {"Preview", "Deafault printer", "Choose printer", "File"})
        Me.cbSendTo.Location = New System.Drawing.Point(17, 97)
        Me.cbSendTo.Name = "cbSendTo"
        Me.cbSendTo.Size = New System.Drawing.Size(121, 21)
        Me.cbSendTo.TabIndex = 62
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(621, 402)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(79, 40)
        Me.btnPrint.StateCommon.Back.Image = My.Resources.Resources._next
        Me.btnPrint.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnPrint.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnPrint.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Values.Text = "Print"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 402)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Values.Text = "Cancel"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(236, 405)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(199, 43)
        Me.WebBrowser1.TabIndex = 16
        Me.WebBrowser1.Visible = False
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(236, 1)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.clbColumns)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(229, 388)
        Me.KryptonHeaderGroup1.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.KryptonHeaderGroup1.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.KryptonHeaderGroup1.TabIndex = 64
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Information to print"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = My.Resources.Resources.document_16
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "Choose what information you want to print."
        '
        'clbColumns
        '
        Me.clbColumns.CheckOnClick = True
        Me.clbColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbColumns.Location = New System.Drawing.Point(0, 0)
        Me.clbColumns.Name = "clbColumns"
        Me.clbColumns.Size = New System.Drawing.Size(227, 338)
        Me.clbColumns.TabIndex = 0
        '
        'PanelAditionalSettings
        '
        Me.PanelAditionalSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAditionalSettings.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.PanelAditionalSettings.Location = New System.Drawing.Point(471, 1)
        Me.PanelAditionalSettings.Name = "PanelAditionalSettings"
        '
        'PanelAditionalSettings.Panel
        '
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.cbSortOrder)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.KryptonLabel1)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.cbSortBy)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.lbTips)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.KryptonLabel6)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.cbSendTo)
        Me.PanelAditionalSettings.Panel.Controls.Add(Me.btnPageSettings)
        Me.PanelAditionalSettings.Size = New System.Drawing.Size(229, 388)
        Me.PanelAditionalSettings.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.PanelAditionalSettings.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.PanelAditionalSettings.TabIndex = 65
        Me.PanelAditionalSettings.ValuesPrimary.Heading = "Additional settings"
        Me.PanelAditionalSettings.ValuesPrimary.Image = My.Resources.Resources.gear_16
        Me.PanelAditionalSettings.ValuesSecondary.Heading = "Choose where to send the report."
        '
        'cbSortOrder
        '
        Me.cbSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSortOrder.FormattingEnabled = True
        Me.cbSortOrder.Items.AddRange(New Object() {"Ascending", "Descending"})
        Me.cbSortOrder.Location = New System.Drawing.Point(117, 39)
        Me.cbSortOrder.Name = "cbSortOrder"
        Me.cbSortOrder.Size = New System.Drawing.Size(94, 21)
        Me.cbSortOrder.TabIndex = 67
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 13)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(52, 20)
        Me.KryptonLabel1.TabIndex = 65
        Me.KryptonLabel1.Values.Text = "Sort by:"
        '
        'cbSortBy
        '
        Me.cbSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSortBy.FormattingEnabled = True
        Me.cbSortBy.Location = New System.Drawing.Point(17, 39)
        Me.cbSortBy.Name = "cbSortBy"
        Me.cbSortBy.Size = New System.Drawing.Size(94, 21)
        Me.cbSortBy.TabIndex = 66
        '
        'lbTips
        '
        Me.lbTips.Location = New System.Drawing.Point(3, 179)
        Me.lbTips.Name = "lbTips"
        Me.lbTips.Size = New System.Drawing.Size(202, 20)
        Me.lbTips.TabIndex = 64
        Me.lbTips.Values.Text = "Tips: Click the page settings button"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "htm"
        Me.SaveFileDialog1.Filter = "HTML files|*.htm"
        Me.SaveFileDialog1.Title = "Send report to file"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "A1E29DED9488429991BAAE56D20177E5"
        '
        'Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(701, 443)
        Me.Controls.Add(Me.PanelAditionalSettings)
        Me.Controls.Add(Me.KryptonHeaderGroup1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupAddFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(717, 435)
        Me.Name = "Reports"
        Me.Text = "Reports"
        Me.GroupAddFolder.Panel.ResumeLayout(False)
        CType(Me.GroupAddFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAddFolder.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.PanelAditionalSettings.Panel.ResumeLayout(False)
        Me.PanelAditionalSettings.Panel.PerformLayout()
        CType(Me.PanelAditionalSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAditionalSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbReports As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents GroupAddFolder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSendTo As System.Windows.Forms.ComboBox
    Friend WithEvents btnPageSettings As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnPrint As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents clbColumns As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents PanelAditionalSettings As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents lbTips As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSortBy As System.Windows.Forms.ComboBox
    Friend WithEvents cbSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
