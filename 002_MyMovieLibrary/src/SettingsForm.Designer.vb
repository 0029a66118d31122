<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbMedia = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbDeafaltMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbFileFormats = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbBackupDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbDoubbleclickAction = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSkin = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbProxyServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbProxyUser = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbProxyPW = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkAutoUpdate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.dgFilenameConversion = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.colToReplace = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.colReplaceWith = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.btnOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.dgFilenameConversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 14)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Media (separated by ;)"
        '
        'tbMedia
        '
        Me.tbMedia.Location = New System.Drawing.Point(190, 12)
        Me.tbMedia.Name = "tbMedia"
        Me.tbMedia.Size = New System.Drawing.Size(310, 22)
        Me.tbMedia.TabIndex = 1
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 42)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Values.Text = "Default media"
        '
        'cbDeafaltMedia
        '
        Me.cbDeafaltMedia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDeafaltMedia.Location = New System.Drawing.Point(190, 40)
        Me.cbDeafaltMedia.Name = "cbDeafaltMedia"
        Me.cbDeafaltMedia.Size = New System.Drawing.Size(310, 22)
        Me.cbDeafaltMedia.TabIndex = 3
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(12, 70)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Values.Text = "File formats (separated by ;)"
        '
        'tbFileFormats
        '
        Me.tbFileFormats.Location = New System.Drawing.Point(190, 68)
        Me.tbFileFormats.Name = "tbFileFormats"
        Me.tbFileFormats.Size = New System.Drawing.Size(310, 22)
        Me.tbFileFormats.TabIndex = 5
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(12, 98)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.TabIndex = 6
        Me.KryptonLabel4.Values.Text = "Backup folder"
        '
        'tbBackupDir
        '
        Me.tbBackupDir.Location = New System.Drawing.Point(190, 96)
        Me.tbBackupDir.Name = "tbBackupDir"
        Me.tbBackupDir.Size = New System.Drawing.Size(310, 22)
        Me.tbBackupDir.TabIndex = 7
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(12, 126)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.TabIndex = 8
        Me.KryptonLabel5.Values.Text = "Double-click on a movie"
        '
        'cbDoubbleclickAction
        '
        Me.cbDoubbleclickAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDoubbleclickAction.Items.AddRange(New Object() {"Play Movie", "Go to IMDB", "Edit Movie", "Select Movie"})
        Me.cbDoubbleclickAction.Location = New System.Drawing.Point(190, 124)
        Me.cbDoubbleclickAction.Name = "cbDoubbleclickAction"
        Me.cbDoubbleclickAction.Size = New System.Drawing.Size(310, 22)
        Me.cbDoubbleclickAction.TabIndex = 9
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(12, 154)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.TabIndex = 10
        Me.KryptonLabel6.Values.Text = "Skin"
        '
        'cbSkin
        '
        Me.cbSkin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkin.Items.AddRange(New Object() {"Office 2010 Blue", "Office 2010 Silver", "System"})
        Me.cbSkin.Location = New System.Drawing.Point(190, 152)
        Me.cbSkin.Name = "cbSkin"
        Me.cbSkin.Size = New System.Drawing.Size(310, 22)
        Me.cbSkin.TabIndex = 11
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(12, 182)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.TabIndex = 12
        Me.KryptonLabel7.Values.Text = "Proxy server (empty: none)"
        '
        'tbProxyServer
        '
        Me.tbProxyServer.Location = New System.Drawing.Point(190, 180)
        Me.tbProxyServer.Name = "tbProxyServer"
        Me.tbProxyServer.Size = New System.Drawing.Size(310, 22)
        Me.tbProxyServer.TabIndex = 13
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(12, 210)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.TabIndex = 14
        Me.KryptonLabel8.Values.Text = "Proxy user"
        '
        'tbProxyUser
        '
        Me.tbProxyUser.Location = New System.Drawing.Point(190, 208)
        Me.tbProxyUser.Name = "tbProxyUser"
        Me.tbProxyUser.Size = New System.Drawing.Size(310, 22)
        Me.tbProxyUser.TabIndex = 15
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(12, 238)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.TabIndex = 16
        Me.KryptonLabel9.Values.Text = "Proxy password"
        '
        'tbProxyPW
        '
        Me.tbProxyPW.Location = New System.Drawing.Point(190, 236)
        Me.tbProxyPW.Name = "tbProxyPW"
        Me.tbProxyPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbProxyPW.Size = New System.Drawing.Size(310, 22)
        Me.tbProxyPW.TabIndex = 17
        '
        'chkAutoUpdate
        '
        Me.chkAutoUpdate.Location = New System.Drawing.Point(12, 266)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.TabIndex = 18
        Me.chkAutoUpdate.Values.Text = "Look for a new version at start"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(12, 294)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.TabIndex = 19
        Me.KryptonLabel10.Values.Text = "Filename conversion: text to replace, and its replacement"
        '
        'dgFilenameConversion
        '
        Me.dgFilenameConversion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colToReplace, Me.colReplaceWith})
        Me.dgFilenameConversion.Location = New System.Drawing.Point(12, 318)
        Me.dgFilenameConversion.Name = "dgFilenameConversion"
        Me.dgFilenameConversion.Size = New System.Drawing.Size(488, 150)
        Me.dgFilenameConversion.TabIndex = 20
        '
        'colToReplace
        '
        Me.colToReplace.DataPropertyName = "ToReplace"
        Me.colToReplace.HeaderText = "Text to replace"
        Me.colToReplace.Name = "colToReplace"
        Me.colToReplace.Width = 210
        '
        'colReplaceWith
        '
        Me.colReplaceWith.DataPropertyName = "ReplaceWith"
        Me.colReplaceWith.HeaderText = "Replacement"
        Me.colReplaceWith.Name = "colReplaceWith"
        Me.colReplaceWith.Width = 210
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(344, 480)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Values.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(425, 480)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Values.Text = "Cancel"
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(512, 520)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.tbMedia)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.cbDeafaltMedia)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.tbFileFormats)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.tbBackupDir)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.cbDoubbleclickAction)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.cbSkin)
        Me.Controls.Add(Me.KryptonLabel7)
        Me.Controls.Add(Me.tbProxyServer)
        Me.Controls.Add(Me.KryptonLabel8)
        Me.Controls.Add(Me.tbProxyUser)
        Me.Controls.Add(Me.KryptonLabel9)
        Me.Controls.Add(Me.tbProxyPW)
        Me.Controls.Add(Me.chkAutoUpdate)
        Me.Controls.Add(Me.KryptonLabel10)
        Me.Controls.Add(Me.dgFilenameConversion)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.dgFilenameConversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbMedia As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbDeafaltMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbFileFormats As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbBackupDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbDoubbleclickAction As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSkin As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbProxyServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbProxyUser As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbProxyPW As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkAutoUpdate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dgFilenameConversion As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents colToReplace As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents colReplaceWith As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents btnOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
