Partial Class Scan
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue Ã¨ richiesta da Progettazione Windows Form
    'PuÃ² essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'DataGridView1
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(6, 33)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(251, 254)
        Me.DataGridView1.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "M%"
        Me.DataGridViewTextBoxColumn2.HeaderText = "%M"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Match percentage"
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'Open
        '
        Me.Open.DataPropertyName = "Open"
        Me.Open.HeaderText = ""
        Me.Open.Name = "Open"
        Me.Open.ReadOnly = True
        Me.Open.Visible = False
        Me.Open.Width = 15
        '
        'Expr1
        '
        Me.Expr1.DataPropertyName = "Expr1"
        Me.Expr1.HeaderText = "Gem/material"
        Me.Expr1.Name = "Expr1"
        Me.Expr1.ReadOnly = True
        Me.Expr1.Width = 201
        '
        'Spectra2File
        '
        Me.Spectra2File.DataPropertyName = "Spectra2File"
        Me.Spectra2File.HeaderText = "Spectra2File"
        Me.Spectra2File.Name = "Spectra2File"
        Me.Spectra2File.ReadOnly = True
        '
        'Ref
        '
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Ref"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Visible = False
        Me.Ref.Width = 5
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenAsNewSampleToolStripMenuItem, Me.OpenAsSnapshotToolStripMenuItem, Me.DeleteFileToolStripMenuItem, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem, Me.CreateNewFolderToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(187, 136)
        '
        'OpenAsNewSampleToolStripMenuItem
        '
        Me.OpenAsNewSampleToolStripMenuItem.Name = "OpenAsNewSampleToolStripMenuItem"
        Me.OpenAsNewSampleToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.OpenAsNewSampleToolStripMenuItem.Text = "Open as New Sample"
        '
        'OpenAsSnapshotToolStripMenuItem
        '
        Me.OpenAsSnapshotToolStripMenuItem.Name = "OpenAsSnapshotToolStripMenuItem"
        Me.OpenAsSnapshotToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.OpenAsSnapshotToolStripMenuItem.Text = "Open as Snapshot"
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DeleteFileToolStripMenuItem.Text = "Delete..."
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Enabled = False
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'CreateNewFolderToolStripMenuItem
        '
        Me.CreateNewFolderToolStripMenuItem.Name = "CreateNewFolderToolStripMenuItem"
        Me.CreateNewFolderToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CreateNewFolderToolStripMenuItem.Text = "Create New Folder..."
        '
        'List1BindingSource
        '
        Me.List1BindingSource.DataMember = "List1"
        Me.List1BindingSource.DataSource = Me.QuavaLiaDataSet
        Me.List1BindingSource.Filter = "DBID=1"
        Me.List1BindingSource.Sort = "M% DESC, Expr1 ASC"
        '
        'QuavaLiaDataSet
        '
        Me.QuavaLiaDataSet.DataSetName = "QuavaLiaDataSet"
        Me.QuavaLiaDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(40, 6)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(175, 20)
        Me.TextBox4.TabIndex = 10
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ButtonFilter2)
        Me.TabPage3.Controls.Add(Me.Label85)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.ButtonFTIRApplication)
        Me.TabPage3.Controls.Add(Me.ComboBoxFTIRApplication)
        Me.TabPage3.Controls.Add(Me.ComboBoxPLDB)
        Me.TabPage3.Controls.Add(Me.Label84)
        Me.TabPage3.Controls.Add(Me.ComboBoxDRIFT)
        Me.TabPage3.Controls.Add(Me.Button11)
        Me.TabPage3.Controls.Add(Me.DataGridView2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(265, 293)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "Library2"
        Me.TabPage3.Text = "PL Library"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ButtonFilter2
        '
        Me.ButtonFilter2.Enabled = False
        Me.ButtonFilter2.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFilter2.Location = New System.Drawing.Point(219, 31)
        Me.ButtonFilter2.Name = "ButtonFilter2"
        Me.ButtonFilter2.Size = New System.Drawing.Size(36, 21)
        Me.ButtonFilter2.TabIndex = 18
        Me.ButtonFilter2.Text = "Clear"
        Me.ButtonFilter2.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(4, 35)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(36, 13)
        Me.Label85.TabIndex = 16
        Me.Label85.Text = "Filter:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(47, 32)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(166, 20)
        Me.TextBox5.TabIndex = 17
        '
        'ButtonFTIRApplication
        '
        Me.ButtonFTIRApplication.Enabled = False
        Me.ButtonFTIRApplication.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFTIRApplication.Location = New System.Drawing.Point(218, 263)
        Me.ButtonFTIRApplication.Name = "ButtonFTIRApplication"
        Me.ButtonFTIRApplication.Size = New System.Drawing.Size(36, 21)
        Me.ButtonFTIRApplication.TabIndex = 15
        Me.ButtonFTIRApplication.Text = "Go"
        Me.ButtonFTIRApplication.UseVisualStyleBackColor = True
        Me.ButtonFTIRApplication.Visible = False
        '
        'ComboBoxFTIRApplication
        '
        Me.ComboBoxFTIRApplication.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxFTIRApplication.DropDownWidth = 230
        Me.ComboBoxFTIRApplication.Enabled = False
        Me.ComboBoxFTIRApplication.FormattingEnabled = True
        Me.ComboBoxFTIRApplication.Location = New System.Drawing.Point(9, 263)
        Me.ComboBoxFTIRApplication.Name = "ComboBoxFTIRApplication"
        Me.ComboBoxFTIRApplication.Size = New System.Drawing.Size(204, 21)
        Me.ComboBoxFTIRApplication.TabIndex = 14
        Me.ComboBoxFTIRApplication.Visible = False
        '
        'ComboBoxPLDB
        '
        Me.ComboBoxPLDB.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxPLDB.FormattingEnabled = True
        Me.ComboBoxPLDB.Location = New System.Drawing.Point(62, 7)
        Me.ComboBoxPLDB.Name = "ComboBoxPLDB"
        Me.ComboBoxPLDB.Size = New System.Drawing.Size(207, 21)
        Me.ComboBoxPLDB.TabIndex = 11
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(3, 10)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(43, 13)
        Me.Label84.TabIndex = 13
        Me.Label84.Text = "Group:"
        '
        'ComboBoxDRIFT
        '
        Me.ComboBoxDRIFT.BackColor = System.Drawing.Color.LightGreen
        Me.ComboBoxDRIFT.DropDownHeight = 450
        Me.ComboBoxDRIFT.DropDownWidth = 230
        Me.ComboBoxDRIFT.FormattingEnabled = True
        Me.ComboBoxDRIFT.IntegralHeight = False
        Me.ComboBoxDRIFT.Location = New System.Drawing.Point(47, 7)
        Me.ComboBoxDRIFT.Name = "ComboBoxDRIFT"
        Me.ComboBoxDRIFT.Size = New System.Drawing.Size(207, 21)
        Me.ComboBoxDRIFT.TabIndex = 12
        Me.ComboBoxDRIFT.Visible = False
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(237, 0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(21, 21)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "S"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn1, Me.MBSDataGridViewTextBoxColumn, Me.OpenDataGridViewTextBoxColumn, Me.Expr1DataGridViewTextBoxColumn, Me.Expr2, Me.Spectra1FileDataGridViewTextBoxColumn, Me.PublishedDataGridViewCheckBoxColumn, Me.RefDataGridViewTextBoxColumn, Me.DBIDDataGridViewTextBoxColumn})
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.DataGridView2.DataSource = Me.List2BindingSource
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(7, 62)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.ShowEditingIcon = False
        Me.DataGridView2.Size = New System.Drawing.Size(251, 195)
        Me.DataGridView2.TabIndex = 1
        '
        'IdDataGridViewTextBoxColumn1
        '
        Me.IdDataGridViewTextBoxColumn1.DataPropertyName = "id"
        Me.IdDataGridViewTextBoxColumn1.HeaderText = "id"
        Me.IdDataGridViewTextBoxColumn1.Name = "IdDataGridViewTextBoxColumn1"
        Me.IdDataGridViewTextBoxColumn1.ReadOnly = True
        Me.IdDataGridViewTextBoxColumn1.Visible = False
        '
        'MBSDataGridViewTextBoxColumn
        '
        Me.MBSDataGridViewTextBoxColumn.DataPropertyName = "M%BS"
        Me.MBSDataGridViewTextBoxColumn.HeaderText = "%M"
        Me.MBSDataGridViewTextBoxColumn.Name = "MBSDataGridViewTextBoxColumn"
        Me.MBSDataGridViewTextBoxColumn.ReadOnly = True
        Me.MBSDataGridViewTextBoxColumn.ToolTipText = "Match percentage"
        Me.MBSDataGridViewTextBoxColumn.Width = 30
        '
        'OpenDataGridViewTextBoxColumn
        '
        Me.OpenDataGridViewTextBoxColumn.DataPropertyName = "Open"
        Me.OpenDataGridViewTextBoxColumn.HeaderText = "Open"
        Me.OpenDataGridViewTextBoxColumn.Name = "OpenDataGridViewTextBoxColumn"
        Me.OpenDataGridViewTextBoxColumn.ReadOnly = True
        Me.OpenDataGridViewTextBoxColumn.Visible = False
        '
        'Expr1DataGridViewTextBoxColumn
        '
        Me.Expr1DataGridViewTextBoxColumn.DataPropertyName = "Expr1"
        Me.Expr1DataGridViewTextBoxColumn.HeaderText = "Gem/material"
        Me.Expr1DataGridViewTextBoxColumn.Name = "Expr1DataGridViewTextBoxColumn"
        Me.Expr1DataGridViewTextBoxColumn.ReadOnly = True
        Me.Expr1DataGridViewTextBoxColumn.Width = 201
        '
        'Expr2
        '
        Me.Expr2.DataPropertyName = "Expr2"
        Me.Expr2.HeaderText = "Gem/material"
        Me.Expr2.Name = "Expr2"
        Me.Expr2.ReadOnly = True
        Me.Expr2.Visible = False
        Me.Expr2.Width = 201
        '
        'Spectra1FileDataGridViewTextBoxColumn
        '
        Me.Spectra1FileDataGridViewTextBoxColumn.DataPropertyName = "Spectra1File"
        Me.Spectra1FileDataGridViewTextBoxColumn.HeaderText = "Spectra1File"
        Me.Spectra1FileDataGridViewTextBoxColumn.Name = "Spectra1FileDataGridViewTextBoxColumn"
        Me.Spectra1FileDataGridViewTextBoxColumn.ReadOnly = True
        Me.Spectra1FileDataGridViewTextBoxColumn.Visible = False
        '
        'PublishedDataGridViewCheckBoxColumn
        '
        Me.PublishedDataGridViewCheckBoxColumn.DataPropertyName = "Published"
        Me.PublishedDataGridViewCheckBoxColumn.HeaderText = "Published"
        Me.PublishedDataGridViewCheckBoxColumn.Name = "PublishedDataGridViewCheckBoxColumn"
        Me.PublishedDataGridViewCheckBoxColumn.ReadOnly = True
        Me.PublishedDataGridViewCheckBoxColumn.Visible = False
        '
        'RefDataGridViewTextBoxColumn
        '
        Me.RefDataGridViewTextBoxColumn.DataPropertyName = "Ref"
        Me.RefDataGridViewTextBoxColumn.HeaderText = "Ref"
        Me.RefDataGridViewTextBoxColumn.Name = "RefDataGridViewTextBoxColumn"
        Me.RefDataGridViewTextBoxColumn.ReadOnly = True
        Me.RefDataGridViewTextBoxColumn.Visible = False
        '
        'DBIDDataGridViewTextBoxColumn
        '
        Me.DBIDDataGridViewTextBoxColumn.DataPropertyName = "DBID"
        Me.DBIDDataGridViewTextBoxColumn.HeaderText = "DBID"
        Me.DBIDDataGridViewTextBoxColumn.Name = "DBIDDataGridViewTextBoxColumn"
        Me.DBIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.DBIDDataGridViewTextBoxColumn.Visible = False
        '
        'List2BindingSource
        '
        Me.List2BindingSource.DataMember = "List2"
        Me.List2BindingSource.DataSource = Me.QuavaLiaDataSet2
        Me.List2BindingSource.Filter = "DBID=0"
        Me.List2BindingSource.Sort = "M%BS DESC, Expr1 ASC"
        '
        'QuavaLiaDataSet2
        '
        Me.QuavaLiaDataSet2.DataSetName = "QuavaLiaDataSet2"
        Me.QuavaLiaDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ListView1)
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.TabPage4.Controls.Add(Me.Button9)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.LabelRescue)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(265, 293)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "Files"
        Me.TabPage4.Text = "MySpectra"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(6, 6)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(249, 250)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 225
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_icon_small.gif")
        Me.ImageList1.Images.SetKeyName(1, "imageUP.jpg")
        Me.ImageList1.Images.SetKeyName(2, "file2.png")
        Me.ImageList1.Images.SetKeyName(3, "HP-HardDrive.png")
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(130, 264)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(128, 23)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Open as New Sample"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(8, 264)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(116, 23)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "Refresh List"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(99, 264)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'LabelRescue
        '
        Me.LabelRescue.AutoSize = True
        Me.LabelRescue.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRescue.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelRescue.Location = New System.Drawing.Point(21, 210)
        Me.LabelRescue.Name = "LabelRescue"
        Me.LabelRescue.Size = New System.Drawing.Size(223, 48)
        Me.LabelRescue.TabIndex = 5
        Me.LabelRescue.Text = "This list displays last 25 acquired and automatically" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "saved spectra. You can rescue a spect" & _
    "rum by selecting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "it from the list and opening as New Sample, then saving" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to any desired location."
        Me.LabelRescue.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.TakeSnapshotToolStripMenuItem, Me.OpenAsNewMeasurementToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(243, 70)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(242, 22)
        Me.ToolStripMenuItem2.Text = "Open at QuavaLia website"
        '
        'TakeSnapshotToolStripMenuItem
        '
        Me.TakeSnapshotToolStripMenuItem.Name = "TakeSnapshotToolStripMenuItem"
        Me.TakeSnapshotToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.TakeSnapshotToolStripMenuItem.Text = "Take Snapshot"
        '
        'OpenAsNewMeasurementToolStripMenuItem
        '
        Me.OpenAsNewMeasurementToolStripMenuItem.Name = "OpenAsNewMeasurementToolStripMenuItem"
        Me.OpenAsNewMeasurementToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.OpenAsNewMeasurementToolStripMenuItem.Text = "Open as new Measurement"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.CheckBoxCPS)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBoxPile)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBoxAutoScale)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(1011, 650)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(255, 111)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'CheckBoxCPS
        '
        Me.CheckBoxCPS.AutoSize = True
        Me.CheckBoxCPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCPS.Location = New System.Drawing.Point(7, 83)
        Me.CheckBoxCPS.Name = "CheckBoxCPS"
        Me.CheckBoxCPS.Size = New System.Drawing.Size(211, 17)
        Me.CheckBoxCPS.TabIndex = 23
        Me.CheckBoxCPS.Text = "Plot Y-axis as CPS (Counts per second)"
        Me.CheckBoxCPS.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(7, 12)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox4.TabIndex = 20
        Me.CheckBox4.Text = "Show Caption"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBoxPile
        '
        Me.CheckBoxPile.AutoSize = True
        Me.CheckBoxPile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPile.Location = New System.Drawing.Point(119, 59)
        Me.CheckBoxPile.Name = "CheckBoxPile"
        Me.CheckBoxPile.Size = New System.Drawing.Size(118, 17)
        Me.CheckBoxPile.TabIndex = 22
        Me.CheckBoxPile.Text = "AutoPile Reference"
        Me.CheckBoxPile.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(7, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Reverse X-axis"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoScale
        '
        Me.CheckBoxAutoScale.AutoSize = True
        Me.CheckBoxAutoScale.Checked = True
        Me.CheckBoxAutoScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAutoScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAutoScale.Location = New System.Drawing.Point(119, 35)
        Me.CheckBoxAutoScale.Name = "CheckBoxAutoScale"
        Me.CheckBoxAutoScale.Size = New System.Drawing.Size(128, 17)
        Me.CheckBoxAutoScale.TabIndex = 21
        Me.CheckBoxAutoScale.Text = "AutoScale Reference"
        Me.CheckBoxAutoScale.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(7, 59)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Logarithmic Y-axis"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(119, 12)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox3.TabIndex = 19
        Me.CheckBox3.Text = "Show nm scale"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'NumericUpDownBoxCar
        '
        Me.NumericUpDownBoxCar.Location = New System.Drawing.Point(521, 88)
        Me.NumericUpDownBoxCar.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownBoxCar.Name = "NumericUpDownBoxCar"
        Me.NumericUpDownBoxCar.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownBoxCar.TabIndex = 38
        Me.NumericUpDownBoxCar.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 40)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        Me.IdDataGridViewTextBoxColumn.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(12, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 30)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Name. type............" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "description"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(12, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Species:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(156, 69)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Exp. time:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkGray
        Me.Label17.Location = New System.Drawing.Point(217, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "xx xxx ms"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(12, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Averages:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkGray
        Me.Label19.Location = New System.Drawing.Point(96, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "xx"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(12, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Resolution:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkGray
        Me.Label21.Location = New System.Drawing.Point(96, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "10cmˉ¹"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(12, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 13)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Reference #:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(12, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Similar rruff ref:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(12, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Notes:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DarkGray
        Me.Label27.Location = New System.Drawing.Point(96, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(152, 13)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "species name.... species name"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.DarkGray
        Me.TextBox1.Location = New System.Drawing.Point(16, 148)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(250, 72)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.Text = "lorem ipsum lorem ipsum lorem ipsum lorem ipsum ipsum lorem, lorem ipsum..."
        Me.TextBox1.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.DarkGray
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.LightBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(96, 42)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(54, 13)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Lime
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelID.Location = New System.Drawing.Point(96, 132)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(17, 13)
        Me.LabelID.TabIndex = 17
        Me.LabelID.Text = "xx"
        Me.LabelID.Visible = False
        '
        'RRUFF1
        '
        Me.RRUFF1.AutoSize = True
        Me.RRUFF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RRUFF1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.RRUFF1.LinkColor = System.Drawing.Color.LightBlue
        Me.RRUFF1.Location = New System.Drawing.Point(96, 113)
        Me.RRUFF1.Name = "RRUFF1"
        Me.RRUFF1.Size = New System.Drawing.Size(49, 13)
        Me.RRUFF1.TabIndex = 18
        Me.RRUFF1.TabStop = True
        Me.RRUFF1.Text = "RRUFF1"
        Me.RRUFF1.VisitedLinkColor = System.Drawing.Color.Lime
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.LabelN)
        Me.Panel1.Controls.Add(Me.rruffeditbox)
        Me.Panel1.Controls.Add(Me.Label75)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.Label73)
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.RRUFF3)
        Me.Panel1.Controls.Add(Me.RRUFF2)
        Me.Panel1.Controls.Add(Me.RRUFF1)
        Me.Panel1.Controls.Add(Me.LabelID)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Location = New System.Drawing.Point(699, 469)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(273, 222)
        Me.Panel1.TabIndex = 41
        Me.Panel1.Visible = False
        '
        'LabelN
        '
        Me.LabelN.AutoSize = True
        Me.LabelN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelN.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelN.Location = New System.Drawing.Point(13, 149)
        Me.LabelN.MaximumSize = New System.Drawing.Size(250, 0)
        Me.LabelN.Name = "LabelN"
        Me.LabelN.Size = New System.Drawing.Size(38, 13)
        Me.LabelN.TabIndex = 28
        Me.LabelN.Text = "Notes:"
        '
        'rruffeditbox
        '
        Me.rruffeditbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.rruffeditbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rruffeditbox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rruffeditbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rruffeditbox.ForeColor = System.Drawing.Color.DarkGray
        Me.rruffeditbox.Location = New System.Drawing.Point(119, 132)
        Me.rruffeditbox.Name = "rruffeditbox"
        Me.rruffeditbox.Size = New System.Drawing.Size(74, 20)
        Me.rruffeditbox.TabIndex = 27
        Me.rruffeditbox.TabStop = False
        Me.rruffeditbox.Visible = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.DarkGray
        Me.Label75.Location = New System.Drawing.Point(96, 98)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(17, 13)
        Me.Label75.TabIndex = 26
        Me.Label75.Text = "xx"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(12, 98)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(49, 13)
        Me.Label74.TabIndex = 25
        Me.Label74.Text = "Sav-Gol:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.DarkGray
        Me.Label73.Location = New System.Drawing.Point(217, 98)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(17, 13)
        Me.Label73.TabIndex = 24
        Me.Label73.Text = "xx"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(156, 98)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(50, 13)
        Me.Label72.TabIndex = 23
        Me.Label72.Text = "Int. corr:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.DarkGray
        Me.Label46.Location = New System.Drawing.Point(217, 83)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 13)
        Me.Label46.TabIndex = 22
        Me.Label46.Text = "xx"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(156, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Boxcar:"
        '
        'RRUFF3
        '
        Me.RRUFF3.AutoSize = True
        Me.RRUFF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RRUFF3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.RRUFF3.LinkColor = System.Drawing.Color.LightBlue
        Me.RRUFF3.Location = New System.Drawing.Point(217, 113)
        Me.RRUFF3.Name = "RRUFF3"
        Me.RRUFF3.Size = New System.Drawing.Size(49, 13)
        Me.RRUFF3.TabIndex = 20
        Me.RRUFF3.TabStop = True
        Me.RRUFF3.Text = "RRUFF3"
        Me.RRUFF3.VisitedLinkColor = System.Drawing.Color.Lime
        '
        'RRUFF2
        '
        Me.RRUFF2.AutoSize = True
        Me.RRUFF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RRUFF2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.RRUFF2.LinkColor = System.Drawing.Color.LightBlue
        Me.RRUFF2.Location = New System.Drawing.Point(156, 113)
        Me.RRUFF2.Name = "RRUFF2"
        Me.RRUFF2.Size = New System.Drawing.Size(49, 13)
        Me.RRUFF2.TabIndex = 19
        Me.RRUFF2.TabStop = True
        Me.RRUFF2.Text = "RRUFF2"
        Me.RRUFF2.VisitedLinkColor = System.Drawing.Color.Lime
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn3.HeaderText = "id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(912, 85)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(35, 22)
        Me.Button12.TabIndex = 46
        Me.Button12.Text = "I2C"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(474, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Boxcar:"
        Me.Label11.Visible = False
        '
        'NumericUpDownLaserPower
        '
        Me.NumericUpDownLaserPower.BackColor = System.Drawing.Color.White
        Me.NumericUpDownLaserPower.Location = New System.Drawing.Point(855, 87)
        Me.NumericUpDownLaserPower.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDownLaserPower.Name = "NumericUpDownLaserPower"
        Me.NumericUpDownLaserPower.Size = New System.Drawing.Size(48, 20)
        Me.NumericUpDownLaserPower.TabIndex = 48
        Me.NumericUpDownLaserPower.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.LabelN2)
        Me.Panel2.Controls.Add(Me.LabelFTRes)
        Me.Panel2.Controls.Add(Me.LabelPost)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.LabelSavGol)
        Me.Panel2.Controls.Add(Me.LabelWavelength)
        Me.Panel2.Controls.Add(Me.Label68)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.LabelIntensityCorrected)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Location = New System.Drawing.Point(1006, 396)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(275, 242)
        Me.Panel2.TabIndex = 50
        Me.Panel2.Visible = False
        '
        'LabelN2
        '
        Me.LabelN2.AutoSize = True
        Me.LabelN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelN2.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelN2.Location = New System.Drawing.Point(9, 146)
        Me.LabelN2.MaximumSize = New System.Drawing.Size(250, 0)
        Me.LabelN2.Name = "LabelN2"
        Me.LabelN2.Size = New System.Drawing.Size(38, 13)
        Me.LabelN2.TabIndex = 38
        Me.LabelN2.Text = "Notes:"
        '
        'LabelFTRes
        '
        Me.LabelFTRes.AutoSize = True
        Me.LabelFTRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFTRes.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelFTRes.Location = New System.Drawing.Point(93, 79)
        Me.LabelFTRes.Name = "LabelFTRes"
        Me.LabelFTRes.Size = New System.Drawing.Size(30, 13)
        Me.LabelFTRes.TabIndex = 37
        Me.LabelFTRes.Text = "cm-1"
        Me.LabelFTRes.Visible = False
        '
        'LabelPost
        '
        Me.LabelPost.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.LabelPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPost.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LabelPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPost.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelPost.Location = New System.Drawing.Point(64, 2)
        Me.LabelPost.Multiline = True
        Me.LabelPost.Name = "LabelPost"
        Me.LabelPost.ReadOnly = True
        Me.LabelPost.Size = New System.Drawing.Size(35, 25)
        Me.LabelPost.TabIndex = 36
        '
    End Sub

End Class
