<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rent))
        Me.GroupEditInfo = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButtonSpecHeaderGeneral = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ButtonSpecHeaderHistory = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.ButtonSpecHeaderList = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.PanelList = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.dgList = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColMovie = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelHistroy = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.dgHistory = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColRentedTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColRentedOn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColReturnedOn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbName2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PanelGeneral = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.pbR10 = New System.Windows.Forms.PictureBox
        Me.pbR9 = New System.Windows.Forms.PictureBox
        Me.pbR8 = New System.Windows.Forms.PictureBox
        Me.pbR7 = New System.Windows.Forms.PictureBox
        Me.pbR6 = New System.Windows.Forms.PictureBox
        Me.pbR5 = New System.Windows.Forms.PictureBox
        Me.pbR4 = New System.Windows.Forms.PictureBox
        Me.pbR3 = New System.Windows.Forms.PictureBox
        Me.pbR2 = New System.Windows.Forms.PictureBox
        Me.pbR1 = New System.Windows.Forms.PictureBox
        Me.lbRating = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbName = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.dtReturnedOn = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.dtRentedOn = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.tbNotes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.tbRentedTo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.btnRent = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupEditInfo.Panel.SuspendLayout()
        Me.GroupEditInfo.SuspendLayout()
        CType(Me.PanelList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelList.SuspendLayout()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelHistroy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHistroy.SuspendLayout()
        CType(Me.dgHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGeneral.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupEditInfo
        '
        Me.GroupEditInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupEditInfo.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGeneral, Me.ButtonSpecHeaderHistory, Me.ButtonSpecHeaderList})
        Me.GroupEditInfo.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupEditInfo.Location = New System.Drawing.Point(1, 1)
        Me.GroupEditInfo.Name = "GroupEditInfo"
        '
        'GroupEditInfo.Panel
        '
        Me.GroupEditInfo.Panel.Controls.Add(Me.PanelList)
        Me.GroupEditInfo.Panel.Controls.Add(Me.PanelHistroy)
        Me.GroupEditInfo.Panel.Controls.Add(Me.PanelGeneral)
        Me.GroupEditInfo.Size = New System.Drawing.Size(578, 284)
        Me.GroupEditInfo.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupEditInfo.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupEditInfo.TabIndex = 5
        Me.GroupEditInfo.ValuesPrimary.Heading = "Rent Out Movie"
        Me.GroupEditInfo.ValuesPrimary.Image = My.Resources.Resources.user1_16
        Me.GroupEditInfo.ValuesSecondary.Heading = "Edit the movie information, and press Save to store the changes"
        '
        'ButtonSpecHeaderGeneral
        '
        Me.ButtonSpecHeaderGeneral.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.ButtonSpecHeaderGeneral.Text = "General"
        Me.ButtonSpecHeaderGeneral.UniqueName = "055A12F72C0D4516FBBEEE218DB07B9E"
        '
        'ButtonSpecHeaderHistory
        '
        Me.ButtonSpecHeaderHistory.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.ButtonSpecHeaderHistory.Text = "History"
        Me.ButtonSpecHeaderHistory.UniqueName = "A9C3187673514AEFAB819B2B78DF1F24"
        '
        'ButtonSpecHeaderList
        '
        Me.ButtonSpecHeaderList.Text = "Currently Rented Out Movies"
        Me.ButtonSpecHeaderList.UniqueName = "2F1332EE6D5244144099F18DD17E9443"
        '
        'PanelList
        '
        Me.PanelList.Controls.Add(Me.dgList)
        Me.PanelList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelList.Location = New System.Drawing.Point(0, 0)
        Me.PanelList.MinimumSize = New System.Drawing.Size(574, 231)
        Me.PanelList.Name = "PanelList"
        Me.PanelList.Size = New System.Drawing.Size(576, 234)
        Me.PanelList.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.PanelList.TabIndex = 79
        Me.PanelList.Visible = False
        '
        'dgList
        '
        Me.dgList.AllowUserToAddRows = False
        Me.dgList.AllowUserToDeleteRows = False
        Me.dgList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColMovie, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5})
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgList.Location = New System.Drawing.Point(0, 0)
        Me.dgList.Name = "dgList"
        Me.dgList.RowHeadersVisible = False
        Me.dgList.Size = New System.Drawing.Size(576, 234)
        Me.dgList.TabIndex = 91
        '
        'ColMovie
        '
        Me.ColMovie.HeaderText = "Movie"
        Me.ColMovie.Name = "ColMovie"
        Me.ColMovie.Width = 183
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Rented To"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Rented On"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Notes"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 165
        '
        'PanelHistroy
        '
        Me.PanelHistroy.Controls.Add(Me.dgHistory)
        Me.PanelHistroy.Controls.Add(Me.lbName2)
        Me.PanelHistroy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHistroy.Location = New System.Drawing.Point(0, 0)
        Me.PanelHistroy.MinimumSize = New System.Drawing.Size(574, 231)
        Me.PanelHistroy.Name = "PanelHistroy"
        Me.PanelHistroy.Size = New System.Drawing.Size(576, 234)
        Me.PanelHistroy.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.PanelHistroy.TabIndex = 78
        Me.PanelHistroy.Visible = False
        '
        'dgHistory
        '
        Me.dgHistory.AllowUserToAddRows = False
        Me.dgHistory.AllowUserToDeleteRows = False
        Me.dgHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColRentedTo, Me.ColStatus, Me.ColRentedOn, Me.ColReturnedOn, Me.ColNotes})
        Me.dgHistory.Location = New System.Drawing.Point(0, 45)
        Me.dgHistory.Name = "dgHistory"
        Me.dgHistory.RowHeadersVisible = False
        Me.dgHistory.Size = New System.Drawing.Size(576, 186)
        Me.dgHistory.TabIndex = 91
        '
        'ColRentedTo
        '
        Me.ColRentedTo.HeaderText = "Rented To"
        Me.ColRentedTo.Name = "ColRentedTo"
        Me.ColRentedTo.Width = 130
        '
        'ColStatus
        '
        Me.ColStatus.HeaderText = "Status"
        Me.ColStatus.Name = "ColStatus"
        '
        'ColRentedOn
        '
        Me.ColRentedOn.HeaderText = "Rented On"
        Me.ColRentedOn.Name = "ColRentedOn"
        Me.ColRentedOn.Width = 80
        '
        'ColReturnedOn
        '
        Me.ColReturnedOn.HeaderText = "Returned On"
        Me.ColReturnedOn.Name = "ColReturnedOn"
        Me.ColReturnedOn.Width = 80
        '
        'ColNotes
        '
        Me.ColNotes.HeaderText = "Notes"
        Me.ColNotes.Name = "ColNotes"
        Me.ColNotes.Width = 165
        '
        'lbName2
        '
        Me.lbName2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lbName2.Location = New System.Drawing.Point(8, 7)
        Me.lbName2.Name = "lbName2"
        Me.lbName2.Size = New System.Drawing.Size(147, 29)
        Me.lbName2.TabIndex = 90
        Me.lbName2.Values.Text = "Name of Movie"
        '
        'PanelGeneral
        '
        Me.PanelGeneral.Controls.Add(Me.KryptonPanel1)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel2)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel1)
        Me.PanelGeneral.Controls.Add(Me.lbStatus)
        Me.PanelGeneral.Controls.Add(Me.pbR10)
        Me.PanelGeneral.Controls.Add(Me.pbR9)
        Me.PanelGeneral.Controls.Add(Me.pbR8)
        Me.PanelGeneral.Controls.Add(Me.pbR7)
        Me.PanelGeneral.Controls.Add(Me.pbR6)
        Me.PanelGeneral.Controls.Add(Me.pbR5)
        Me.PanelGeneral.Controls.Add(Me.pbR4)
        Me.PanelGeneral.Controls.Add(Me.pbR3)
        Me.PanelGeneral.Controls.Add(Me.pbR2)
        Me.PanelGeneral.Controls.Add(Me.pbR1)
        Me.PanelGeneral.Controls.Add(Me.lbRating)
        Me.PanelGeneral.Controls.Add(Me.PictureBox2)
        Me.PanelGeneral.Controls.Add(Me.PictureBox3)
        Me.PanelGeneral.Controls.Add(Me.PictureBox4)
        Me.PanelGeneral.Controls.Add(Me.PictureBox5)
        Me.PanelGeneral.Controls.Add(Me.PictureBox6)
        Me.PanelGeneral.Controls.Add(Me.PictureBox7)
        Me.PanelGeneral.Controls.Add(Me.PictureBox8)
        Me.PanelGeneral.Controls.Add(Me.PictureBox9)
        Me.PanelGeneral.Controls.Add(Me.PictureBox10)
        Me.PanelGeneral.Controls.Add(Me.PictureBox11)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel7)
        Me.PanelGeneral.Controls.Add(Me.lbName)
        Me.PanelGeneral.Controls.Add(Me.KryptonButton1)
        Me.PanelGeneral.Controls.Add(Me.KryptonButton2)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel18)
        Me.PanelGeneral.Controls.Add(Me.dtReturnedOn)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel10)
        Me.PanelGeneral.Controls.Add(Me.dtRentedOn)
        Me.PanelGeneral.Controls.Add(Me.KryptonLabel12)
        Me.PanelGeneral.Controls.Add(Me.tbNotes)
        Me.PanelGeneral.Controls.Add(Me.tbRentedTo)
        Me.PanelGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGeneral.Location = New System.Drawing.Point(0, 0)
        Me.PanelGeneral.MinimumSize = New System.Drawing.Size(574, 231)
        Me.PanelGeneral.Name = "PanelGeneral"
        Me.PanelGeneral.Size = New System.Drawing.Size(576, 234)
        Me.PanelGeneral.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.PanelGeneral.TabIndex = 77
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(147, 215)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.KryptonPanel1.TabIndex = 112
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox1.InitialImage = My.Resources.Resources.cover
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(139, 207)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(164, 107)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel2.TabIndex = 115
        Me.KryptonLabel2.Values.Text = "Rented to"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(184, 70)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(44, 20)
        Me.KryptonLabel1.TabIndex = 113
        Me.KryptonLabel1.Values.Text = "Status"
        '
        'lbStatus
        '
        Me.lbStatus.Location = New System.Drawing.Point(233, 69)
        Me.lbStatus.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbStatus.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(100, 19)
        Me.lbStatus.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Dashed
        Me.lbStatus.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.TabIndex = 114
        Me.lbStatus.Values.Text = "Rented Out"
        '
        'pbR10
        '
        Me.pbR10.BackColor = System.Drawing.Color.Transparent
        Me.pbR10.Location = New System.Drawing.Point(334, 40)
        Me.pbR10.Name = "pbR10"
        Me.pbR10.Size = New System.Drawing.Size(15, 16)
        Me.pbR10.TabIndex = 110
        Me.pbR10.TabStop = False
        '
        'pbR9
        '
        Me.pbR9.BackColor = System.Drawing.Color.Transparent
        Me.pbR9.Location = New System.Drawing.Point(317, 40)
        Me.pbR9.Name = "pbR9"
        Me.pbR9.Size = New System.Drawing.Size(15, 16)
        Me.pbR9.TabIndex = 108
        Me.pbR9.TabStop = False
        '
        'pbR8
        '
        Me.pbR8.BackColor = System.Drawing.Color.Transparent
        Me.pbR8.Location = New System.Drawing.Point(300, 40)
        Me.pbR8.Name = "pbR8"
        Me.pbR8.Size = New System.Drawing.Size(15, 16)
        Me.pbR8.TabIndex = 106
        Me.pbR8.TabStop = False
        '
        'pbR7
        '
        Me.pbR7.BackColor = System.Drawing.Color.Transparent
        Me.pbR7.Location = New System.Drawing.Point(283, 40)
        Me.pbR7.Name = "pbR7"
        Me.pbR7.Size = New System.Drawing.Size(15, 16)
        Me.pbR7.TabIndex = 104
        Me.pbR7.TabStop = False
        '
        'pbR6
        '
        Me.pbR6.BackColor = System.Drawing.Color.Transparent
        Me.pbR6.Location = New System.Drawing.Point(266, 40)
        Me.pbR6.Name = "pbR6"
        Me.pbR6.Size = New System.Drawing.Size(15, 16)
        Me.pbR6.TabIndex = 103
        Me.pbR6.TabStop = False
        '
        'pbR5
        '
        Me.pbR5.BackColor = System.Drawing.Color.Transparent
        Me.pbR5.Location = New System.Drawing.Point(249, 40)
        Me.pbR5.Name = "pbR5"
        Me.pbR5.Size = New System.Drawing.Size(15, 16)
        Me.pbR5.TabIndex = 100
        Me.pbR5.TabStop = False
        '
        'pbR4
        '
        Me.pbR4.BackColor = System.Drawing.Color.Transparent
        Me.pbR4.Location = New System.Drawing.Point(232, 40)
        Me.pbR4.Name = "pbR4"
        Me.pbR4.Size = New System.Drawing.Size(15, 16)
        Me.pbR4.TabIndex = 99
        Me.pbR4.TabStop = False
        '
        'pbR3
        '
        Me.pbR3.BackColor = System.Drawing.Color.Transparent
        Me.pbR3.Location = New System.Drawing.Point(215, 40)
        Me.pbR3.Name = "pbR3"
        Me.pbR3.Size = New System.Drawing.Size(15, 16)
        Me.pbR3.TabIndex = 97
        Me.pbR3.TabStop = False
        '
        'pbR2
        '
        Me.pbR2.BackColor = System.Drawing.Color.Transparent
        Me.pbR2.Location = New System.Drawing.Point(198, 40)
        Me.pbR2.Name = "pbR2"
        Me.pbR2.Size = New System.Drawing.Size(15, 16)
        Me.pbR2.TabIndex = 95
        Me.pbR2.TabStop = False
        '
        'pbR1
        '
        Me.pbR1.BackColor = System.Drawing.Color.Transparent
        Me.pbR1.Location = New System.Drawing.Point(181, 40)
        Me.pbR1.Name = "pbR1"
        Me.pbR1.Size = New System.Drawing.Size(15, 16)
        Me.pbR1.TabIndex = 92
        Me.pbR1.TabStop = False
        '
        'lbRating
        '
        Me.lbRating.Location = New System.Drawing.Point(359, 38)
        Me.lbRating.Name = "lbRating"
        Me.lbRating.Size = New System.Drawing.Size(0, 2)
        Me.lbRating.StateCommon.Padding = New System.Windows.Forms.Padding(-2, -1, -2, -1)
        Me.lbRating.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Dashed
        Me.lbRating.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRating.TabIndex = 91
        Me.lbRating.Values.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(334, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox2.TabIndex = 111
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Location = New System.Drawing.Point(317, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox3.TabIndex = 109
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Location = New System.Drawing.Point(300, 40)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox4.TabIndex = 107
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Location = New System.Drawing.Point(283, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox5.TabIndex = 105
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Location = New System.Drawing.Point(266, 40)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox6.TabIndex = 102
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Location = New System.Drawing.Point(249, 40)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox7.TabIndex = 101
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Location = New System.Drawing.Point(232, 40)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox8.TabIndex = 98
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Location = New System.Drawing.Point(215, 40)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox9.TabIndex = 96
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Location = New System.Drawing.Point(198, 40)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox10.TabIndex = 94
        Me.PictureBox10.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Location = New System.Drawing.Point(181, 40)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox11.TabIndex = 93
        Me.PictureBox11.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(359, 38)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(0, 2)
        Me.KryptonLabel7.StateCommon.Padding = New System.Windows.Forms.Padding(-2, -1, -2, -1)
        Me.KryptonLabel7.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Dashed
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 90
        Me.KryptonLabel7.Values.Text = ""
        '
        'lbName
        '
        Me.lbName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lbName.Location = New System.Drawing.Point(162, 7)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(147, 29)
        Me.lbName.TabIndex = 89
        Me.lbName.Values.Text = "Name of Movie"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton1.Location = New System.Drawing.Point(637, 22)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(79, 40)
        Me.KryptonButton1.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.KryptonButton1.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.KryptonButton1.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.KryptonButton1.TabIndex = 88
        Me.KryptonButton1.Values.Text = "Save"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton2.Location = New System.Drawing.Point(-139, 22)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(79, 40)
        Me.KryptonButton2.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.KryptonButton2.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.KryptonButton2.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonButton2.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.KryptonButton2.TabIndex = 87
        Me.KryptonButton2.Values.Text = "Cancel"
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(379, 142)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel18.TabIndex = 84
        Me.KryptonLabel18.Values.Text = "Returned on"
        '
        'dtReturnedOn
        '
        Me.dtReturnedOn.CalendarTodayDate = New Date(2011, 5, 14, 0, 0, 0, 0)
        Me.dtReturnedOn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtReturnedOn.Location = New System.Drawing.Point(463, 140)
        Me.dtReturnedOn.MinimumSize = New System.Drawing.Size(0, 22)
        Me.dtReturnedOn.Name = "dtReturnedOn"
        Me.dtReturnedOn.Size = New System.Drawing.Size(100, 22)
        Me.dtReturnedOn.TabIndex = 83
        Me.dtReturnedOn.ValueNullable = New Date(2011, 5, 17, 0, 0, 0, 0)
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(160, 142)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel10.TabIndex = 82
        Me.KryptonLabel10.Values.Text = "Rented on"
        '
        'dtRentedOn
        '
        Me.dtRentedOn.CalendarTodayDate = New Date(2011, 5, 14, 0, 0, 0, 0)
        Me.dtRentedOn.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtRentedOn.Location = New System.Drawing.Point(233, 140)
        Me.dtRentedOn.MinimumSize = New System.Drawing.Size(0, 22)
        Me.dtRentedOn.Name = "dtRentedOn"
        Me.dtRentedOn.Size = New System.Drawing.Size(100, 22)
        Me.dtRentedOn.TabIndex = 80
        Me.dtRentedOn.ValueNullable = New Date(2011, 5, 8, 11, 55, 43, 0)
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(182, 173)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel12.TabIndex = 73
        Me.KryptonLabel12.Values.Text = "Notes"
        '
        'tbNotes
        '
        Me.tbNotes.Location = New System.Drawing.Point(233, 173)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(330, 45)
        Me.tbNotes.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbNotes.TabIndex = 61
        '
        'tbRentedTo
        '
        Me.tbRentedTo.Location = New System.Drawing.Point(233, 107)
        Me.tbRentedTo.Name = "tbRentedTo"
        Me.tbRentedTo.Size = New System.Drawing.Size(330, 22)
        Me.tbRentedTo.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbRentedTo.TabIndex = 56
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 304)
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
        'btnRent
        '
        Me.btnRent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRent.Location = New System.Drawing.Point(432, 304)
        Me.btnRent.Name = "btnRent"
        Me.btnRent.Size = New System.Drawing.Size(147, 40)
        Me.btnRent.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnRent.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnRent.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnRent.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnRent.TabIndex = 116
        Me.btnRent.Values.Text = "Receive Movie"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "5DBDA5A4487F49B248A9BB2EC427FCA7"
        '
        'Rent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(580, 345)
        Me.Controls.Add(Me.btnRent)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupEditInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Rent"
        Me.Text = "Rent Out"
        Me.GroupEditInfo.Panel.ResumeLayout(False)
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditInfo.ResumeLayout(False)
        CType(Me.PanelList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelList.ResumeLayout(False)
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelHistroy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHistroy.ResumeLayout(False)
        Me.PanelHistroy.PerformLayout()
        CType(Me.dgHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGeneral.ResumeLayout(False)
        Me.PanelGeneral.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupEditInfo As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGeneral As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderHistory As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PanelGeneral As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dtReturnedOn As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents dtRentedOn As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbNotes As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbRentedTo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbName As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pbR10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR4 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbR1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbRating As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnRent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelHistroy As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dgHistory As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents lbName2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColRentedTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRentedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReturnedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecHeaderList As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PanelList As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dgList As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ColMovie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
