Partial Class ManagLibRaman
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Open = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Expr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spectra2File = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxDetails = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxOwnerID = New System.Windows.Forms.TextBox()
        Me.TextBoxRamSize = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBoxSpectrumType = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelGroup = New System.Windows.Forms.Label()
        Me.ComboBoxGroup = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.TextBoxRamSampleNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxRamGem = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxRamColor = New System.Windows.Forms.TextBox()
        Me.TextBoxID = New System.Windows.Forms.TextBox()
        Me.TextBoxRamSpecies = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBoxPublished = New System.Windows.Forms.CheckBox()
        Me.TextBoxRamWeight = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBoxFilePL = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LabelBroad = New System.Windows.Forms.Label()
        Me.ScatterGraph2 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
        Me.YAxis2 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBoxPLLaser = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBoxPLNotes = New System.Windows.Forms.TextBox()
        Me.TextBoxPLAverages = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxPLExposureTime = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBoxFileRam = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.MaxCountCursor = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.Bleaching = New NationalInstruments.UI.ScatterPlot()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxRamExposureTime = New System.Windows.Forms.TextBox()
        Me.TextBoxRamLaser = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxRamAverages = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxRamNotes = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanelRaman = New System.Windows.Forms.Panel()
        Me.CheckBoxDirty = New System.Windows.Forms.CheckBox()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ComboBoxFilter = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LabelTypefilter = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDetails.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRaman.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Open, Me.Column1, Me.Expr1, Me.Spectra2File, Me.Type})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 70)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.Size = New System.Drawing.Size(495, 624)
        Me.DataGridView1.TabIndex = 6
        '
        'Open
        '
        Me.Open.DataPropertyName = "Open"
        Me.Open.HeaderText = "ID"
        Me.Open.Name = "Open"
        Me.Open.ReadOnly = True
        Me.Open.Visible = False
        Me.Open.Width = 15
        '
        'Column1
        '
        Me.Column1.HeaderText = "Sample No"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 85
        '
        'Expr1
        '
        Me.Expr1.DataPropertyName = "Expr1"
        Me.Expr1.HeaderText = "Gem/material"
        Me.Expr1.Name = "Expr1"
        Me.Expr1.ReadOnly = True
        Me.Expr1.Width = 145
        '
        'Spectra2File
        '
        Me.Spectra2File.DataPropertyName = "Spectra2File"
        Me.Spectra2File.HeaderText = "Color"
        Me.Spectra2File.Name = "Spectra2File"
        Me.Spectra2File.ReadOnly = True
        Me.Spectra2File.Width = 110
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Width = 135
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(437, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Group filter:"
        '
        'GroupBoxDetails
        '
        Me.GroupBoxDetails.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxDetails.Controls.Add(Me.Panel3)
        Me.GroupBoxDetails.Controls.Add(Me.Panel2)
        Me.GroupBoxDetails.Controls.Add(Me.Panel1)
        Me.GroupBoxDetails.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDetails.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxDetails.Location = New System.Drawing.Point(516, 61)
        Me.GroupBoxDetails.Name = "GroupBoxDetails"
        Me.GroupBoxDetails.Size = New System.Drawing.Size(794, 637)
        Me.GroupBoxDetails.TabIndex = 8
        Me.GroupBoxDetails.TabStop = False
        Me.GroupBoxDetails.Text = "Details:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.TextBoxOwnerID)
        Me.Panel3.Controls.Add(Me.TextBoxRamSize)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.TextBoxSpectrumType)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.LabelGroup)
        Me.Panel3.Controls.Add(Me.ComboBoxGroup)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.ComboBoxType)
        Me.Panel3.Controls.Add(Me.TextBoxRamSampleNo)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TextBoxRamGem)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.TextBoxRamColor)
        Me.Panel3.Controls.Add(Me.TextBoxID)
        Me.Panel3.Controls.Add(Me.TextBoxRamSpecies)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.CheckBoxPublished)
        Me.Panel3.Controls.Add(Me.TextBoxRamWeight)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(10, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(774, 124)
        Me.Panel3.TabIndex = 48
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(616, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 15)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Owner:"
        '
        'TextBoxOwnerID
        '
        Me.TextBoxOwnerID.Location = New System.Drawing.Point(683, 33)
        Me.TextBoxOwnerID.Name = "TextBoxOwnerID"
        Me.TextBoxOwnerID.Size = New System.Drawing.Size(78, 23)
        Me.TextBoxOwnerID.TabIndex = 54
        '
        'TextBoxRamSize
        '
        Me.TextBoxRamSize.Location = New System.Drawing.Point(683, 85)
        Me.TextBoxRamSize.Name = "TextBoxRamSize"
        Me.TextBoxRamSize.Size = New System.Drawing.Size(78, 23)
        Me.TextBoxRamSize.TabIndex = 53
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(616, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 15)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "Size:"
        '
        'TextBoxSpectrumType
        '
        Me.TextBoxSpectrumType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxSpectrumType.Enabled = False
        Me.TextBoxSpectrumType.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSpectrumType.Location = New System.Drawing.Point(346, 7)
        Me.TextBoxSpectrumType.Name = "TextBoxSpectrumType"
        Me.TextBoxSpectrumType.Size = New System.Drawing.Size(264, 23)
        Me.TextBoxSpectrumType.TabIndex = 51
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(254, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 15)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Spectrum type:"
        '
        'LabelGroup
        '
        Me.LabelGroup.AutoSize = True
        Me.LabelGroup.Location = New System.Drawing.Point(256, 88)
        Me.LabelGroup.Name = "LabelGroup"
        Me.LabelGroup.Size = New System.Drawing.Size(43, 15)
        Me.LabelGroup.TabIndex = 48
        Me.LabelGroup.Text = "Group:"
        Me.LabelGroup.Visible = False
        '
        'ComboBoxGroup
        '
        Me.ComboBoxGroup.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxGroup.Enabled = False
        Me.ComboBoxGroup.FormattingEnabled = True
        Me.ComboBoxGroup.Location = New System.Drawing.Point(346, 85)
        Me.ComboBoxGroup.Name = "ComboBoxGroup"
        Me.ComboBoxGroup.Size = New System.Drawing.Size(264, 23)
        Me.ComboBoxGroup.TabIndex = 47
        Me.ComboBoxGroup.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Status:"
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownHeight = 500
        Me.ComboBoxType.DropDownWidth = 240
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.IntegralHeight = False
        Me.ComboBoxType.Location = New System.Drawing.Point(86, 59)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(160, 23)
        Me.ComboBoxType.TabIndex = 45
        '
        'TextBoxRamSampleNo
        '
        Me.TextBoxRamSampleNo.Location = New System.Drawing.Point(86, 85)
        Me.TextBoxRamSampleNo.Name = "TextBoxRamSampleNo"
        Me.TextBoxRamSampleNo.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxRamSampleNo.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Sample No:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(256, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Color:"
        '
        'TextBoxRamGem
        '
        Me.TextBoxRamGem.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxRamGem.Location = New System.Drawing.Point(86, 33)
        Me.TextBoxRamGem.Name = "TextBoxRamGem"
        Me.TextBoxRamGem.Size = New System.Drawing.Size(160, 23)
        Me.TextBoxRamGem.TabIndex = 22
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(616, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 15)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Record ID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Gem:"
        '
        'TextBoxRamColor
        '
        Me.TextBoxRamColor.Location = New System.Drawing.Point(346, 59)
        Me.TextBoxRamColor.Name = "TextBoxRamColor"
        Me.TextBoxRamColor.Size = New System.Drawing.Size(264, 23)
        Me.TextBoxRamColor.TabIndex = 24
        '
        'TextBoxID
        '
        Me.TextBoxID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxID.Enabled = False
        Me.TextBoxID.Location = New System.Drawing.Point(683, 7)
        Me.TextBoxID.Name = "TextBoxID"
        Me.TextBoxID.Size = New System.Drawing.Size(78, 23)
        Me.TextBoxID.TabIndex = 43
        '
        'TextBoxRamSpecies
        '
        Me.TextBoxRamSpecies.Location = New System.Drawing.Point(346, 33)
        Me.TextBoxRamSpecies.Name = "TextBoxRamSpecies"
        Me.TextBoxRamSpecies.Size = New System.Drawing.Size(264, 23)
        Me.TextBoxRamSpecies.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 15)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Type:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(256, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 15)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Species:"
        '
        'CheckBoxPublished
        '
        Me.CheckBoxPublished.AutoSize = True
        Me.CheckBoxPublished.Location = New System.Drawing.Point(87, 10)
        Me.CheckBoxPublished.Name = "CheckBoxPublished"
        Me.CheckBoxPublished.Size = New System.Drawing.Size(78, 19)
        Me.CheckBoxPublished.TabIndex = 40
        Me.CheckBoxPublished.Text = "Published"
        Me.CheckBoxPublished.UseVisualStyleBackColor = True
        '
        'TextBoxRamWeight
        '
        Me.TextBoxRamWeight.Location = New System.Drawing.Point(683, 59)
        Me.TextBoxRamWeight.Name = "TextBoxRamWeight"
        Me.TextBoxRamWeight.Size = New System.Drawing.Size(78, 23)
        Me.TextBoxRamWeight.TabIndex = 38
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(616, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 15)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Weight ct:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TextBoxFilePL)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.LabelBroad)
        Me.Panel2.Controls.Add(Me.ScatterGraph2)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.TextBoxPLLaser)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.TextBoxPLNotes)
        Me.Panel2.Controls.Add(Me.TextBoxPLAverages)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TextBoxPLExposureTime)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Location = New System.Drawing.Point(401, 153)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(383, 474)
        Me.Panel2.TabIndex = 47
        '
        'TextBoxFilePL
        '
        Me.TextBoxFilePL.Enabled = False
        Me.TextBoxFilePL.Location = New System.Drawing.Point(64, 426)
        Me.TextBoxFilePL.Multiline = True
        Me.TextBoxFilePL.Name = "TextBoxFilePL"
        Me.TextBoxFilePL.Size = New System.Drawing.Size(307, 33)
        Me.TextBoxFilePL.TabIndex = 50
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 426)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 15)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "File:"
        '
        'LabelBroad
        '
        Me.LabelBroad.AutoSize = True
        Me.LabelBroad.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBroad.Location = New System.Drawing.Point(11, 9)
        Me.LabelBroad.Name = "LabelBroad"
        Me.LabelBroad.Size = New System.Drawing.Size(167, 17)
        Me.LabelBroad.TabIndex = 48
        Me.LabelBroad.Text = "Broad range (PL) spectrum:"
        '
        'ScatterGraph2
        '
        Me.ScatterGraph2.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.Border = NationalInstruments.UI.Border.Dashed
        Me.ScatterGraph2.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1})
        Me.ScatterGraph2.Location = New System.Drawing.Point(16, 76)
        Me.ScatterGraph2.Name = "ScatterGraph2"
        Me.ScatterGraph2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2, Me.ScatterPlot3})
        Me.ScatterGraph2.Size = New System.Drawing.Size(354, 234)
        Me.ScatterGraph2.TabIndex = 19
        Me.ScatterGraph2.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis2})
        Me.ScatterGraph2.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis2})
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.Red
        Me.XyCursor1.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyCursor1.Plot = Me.ScatterPlot2
        Me.XyCursor1.PointSize = New System.Drawing.Size(0, 0)
        Me.XyCursor1.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor1.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.XyCursor1.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.XyCursor1.Visible = False
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.AntiAliased = True
        Me.ScatterPlot2.HistoryCapacity = 10000
        Me.ScatterPlot2.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot2.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot2.XAxis = Me.XAxis2
        Me.ScatterPlot2.YAxis = Me.YAxis2
        '
        'XAxis2
        '
        Me.XAxis2.AutoMinorDivisionFrequency = 4
        Me.XAxis2.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.EndLabelsAlwaysVisible = False
        Me.XAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis2.MajorDivisions.GridVisible = True
        Me.XAxis2.MajorDivisions.LabelBackColor = System.Drawing.Color.Transparent
        Me.XAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis2.MinorDivisions.GridVisible = True
        Me.XAxis2.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis2.Range = New NationalInstruments.UI.Range(200.0R, 4475.0R)
        '
        'YAxis2
        '
        Me.YAxis2.AutoMinorDivisionFrequency = 4
        Me.YAxis2.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateGenericMode("G6")
        Me.YAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis2.MajorDivisions.GridVisible = True
        Me.YAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis2.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "G6")
        Me.YAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis2.MinorDivisions.GridVisible = True
        Me.YAxis2.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.AntiAliased = True
        Me.ScatterPlot3.HistoryCapacity = 10000
        Me.ScatterPlot3.LineColor = System.Drawing.Color.WhiteSmoke
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot3.Visible = False
        Me.ScatterPlot3.XAxis = Me.XAxis2
        Me.ScatterPlot3.YAxis = Me.YAxis2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 321)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 15)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Laser λ:"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(78, 47)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(62, 23)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Remove"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBoxPLLaser
        '
        Me.TextBoxPLLaser.Location = New System.Drawing.Point(64, 316)
        Me.TextBoxPLLaser.Name = "TextBoxPLLaser"
        Me.TextBoxPLLaser.Size = New System.Drawing.Size(51, 23)
        Me.TextBoxPLLaser.TabIndex = 44
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(15, 47)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(57, 23)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Import..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBoxPLNotes
        '
        Me.TextBoxPLNotes.Location = New System.Drawing.Point(64, 342)
        Me.TextBoxPLNotes.Multiline = True
        Me.TextBoxPLNotes.Name = "TextBoxPLNotes"
        Me.TextBoxPLNotes.Size = New System.Drawing.Size(307, 78)
        Me.TextBoxPLNotes.TabIndex = 42
        '
        'TextBoxPLAverages
        '
        Me.TextBoxPLAverages.Location = New System.Drawing.Point(181, 316)
        Me.TextBoxPLAverages.Name = "TextBoxPLAverages"
        Me.TextBoxPLAverages.Size = New System.Drawing.Size(51, 23)
        Me.TextBoxPLAverages.TabIndex = 38
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 345)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 15)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Notes:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(121, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 15)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Averages:"
        '
        'TextBoxPLExposureTime
        '
        Me.TextBoxPLExposureTime.Location = New System.Drawing.Point(320, 316)
        Me.TextBoxPLExposureTime.Name = "TextBoxPLExposureTime"
        Me.TextBoxPLExposureTime.Size = New System.Drawing.Size(51, 23)
        Me.TextBoxPLExposureTime.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(236, 321)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 15)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Exposure time:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TextBoxFileRam)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ScatterGraph1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TextBoxRamExposureTime)
        Me.Panel1.Controls.Add(Me.TextBoxRamLaser)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TextBoxRamAverages)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TextBoxRamNotes)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(10, 153)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 474)
        Me.Panel1.TabIndex = 46
        '
        'TextBoxFileRam
        '
        Me.TextBoxFileRam.Enabled = False
        Me.TextBoxFileRam.Location = New System.Drawing.Point(60, 426)
        Me.TextBoxFileRam.Multiline = True
        Me.TextBoxFileRam.Name = "TextBoxFileRam"
        Me.TextBoxFileRam.Size = New System.Drawing.Size(310, 33)
        Me.TextBoxFileRam.TabIndex = 41
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 426)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 15)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "File:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(242, 17)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Background corrected Raman spectrum:"
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.Dashed
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.MaxCountCursor})
        Me.ScatterGraph1.Location = New System.Drawing.Point(11, 76)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.Bleaching})
        Me.ScatterGraph1.Size = New System.Drawing.Size(359, 234)
        Me.ScatterGraph1.TabIndex = 19
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'MaxCountCursor
        '
        Me.MaxCountCursor.Color = System.Drawing.Color.Red
        Me.MaxCountCursor.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.MaxCountCursor.Plot = Me.ScatterPlot1
        Me.MaxCountCursor.PointSize = New System.Drawing.Size(0, 0)
        Me.MaxCountCursor.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.MaxCountCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.MaxCountCursor.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.MaxCountCursor.Visible = False
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MajorDivisions.LabelBackColor = System.Drawing.Color.Transparent
        Me.XAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(200.0R, 4475.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateGenericMode("G6")
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "G6")
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'Bleaching
        '
        Me.Bleaching.AntiAliased = True
        Me.Bleaching.HistoryCapacity = 10000
        Me.Bleaching.LineColor = System.Drawing.Color.WhiteSmoke
        Me.Bleaching.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.Bleaching.Visible = False
        Me.Bleaching.XAxis = Me.XAxis1
        Me.Bleaching.YAxis = Me.YAxis1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 320)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 15)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Laser λ:"
        '
        'TextBoxRamExposureTime
        '
        Me.TextBoxRamExposureTime.Location = New System.Drawing.Point(320, 315)
        Me.TextBoxRamExposureTime.Name = "TextBoxRamExposureTime"
        Me.TextBoxRamExposureTime.Size = New System.Drawing.Size(50, 23)
        Me.TextBoxRamExposureTime.TabIndex = 28
        '
        'TextBoxRamLaser
        '
        Me.TextBoxRamLaser.Location = New System.Drawing.Point(60, 315)
        Me.TextBoxRamLaser.Name = "TextBoxRamLaser"
        Me.TextBoxRamLaser.Size = New System.Drawing.Size(50, 23)
        Me.TextBoxRamLaser.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(116, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Averages:"
        '
        'TextBoxRamAverages
        '
        Me.TextBoxRamAverages.Location = New System.Drawing.Point(174, 315)
        Me.TextBoxRamAverages.Name = "TextBoxRamAverages"
        Me.TextBoxRamAverages.Size = New System.Drawing.Size(50, 23)
        Me.TextBoxRamAverages.TabIndex = 30
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(11, 47)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 23)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Import..."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(235, 321)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 15)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Exposure time:"
        '
        'TextBoxRamNotes
        '
        Me.TextBoxRamNotes.Location = New System.Drawing.Point(60, 342)
        Me.TextBoxRamNotes.Multiline = True
        Me.TextBoxRamNotes.Name = "TextBoxRamNotes"
        Me.TextBoxRamNotes.Size = New System.Drawing.Size(310, 78)
        Me.TextBoxRamNotes.TabIndex = 34
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(72, 47)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 23)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Remove"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 345)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 15)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Notes:"
        '
        'PanelRaman
        '
        Me.PanelRaman.BackColor = System.Drawing.Color.Silver
        Me.PanelRaman.Controls.Add(Me.CheckBoxDirty)
        Me.PanelRaman.Controls.Add(Me.ButtonDelete)
        Me.PanelRaman.Controls.Add(Me.Button1)
        Me.PanelRaman.Controls.Add(Me.ButtonSave)
        Me.PanelRaman.Location = New System.Drawing.Point(928, 9)
        Me.PanelRaman.Name = "PanelRaman"
        Me.PanelRaman.Size = New System.Drawing.Size(295, 31)
        Me.PanelRaman.TabIndex = 9
        '
        'CheckBoxDirty
        '
        Me.CheckBoxDirty.AutoSize = True
        Me.CheckBoxDirty.Location = New System.Drawing.Point(247, 8)
        Me.CheckBoxDirty.Name = "CheckBoxDirty"
        Me.CheckBoxDirty.Size = New System.Drawing.Size(45, 17)
        Me.CheckBoxDirty.TabIndex = 3
        Me.CheckBoxDirty.Text = "dirty"
        Me.CheckBoxDirty.UseVisualStyleBackColor = True
        Me.CheckBoxDirty.Visible = False
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Enabled = False
        Me.ButtonDelete.Location = New System.Drawing.Point(85, 4)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDelete.TabIndex = 2
        Me.ButtonDelete.Text = "Delete..."
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.Location = New System.Drawing.Point(166, 4)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSave.TabIndex = 0
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ComboBoxFilter
        '
        Me.ComboBoxFilter.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxFilter.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFilter.FormattingEnabled = True
        Me.ComboBoxFilter.Location = New System.Drawing.Point(516, 11)
        Me.ComboBoxFilter.Name = "ComboBoxFilter"
        Me.ComboBoxFilter.Size = New System.Drawing.Size(404, 23)
        Me.ComboBoxFilter.TabIndex = 12
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 15)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Spectrum type filter:"
        '
        'LabelTypefilter
        '
        Me.LabelTypefilter.AutoSize = True
        Me.LabelTypefilter.BackColor = System.Drawing.Color.Silver
        Me.LabelTypefilter.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTypefilter.Location = New System.Drawing.Point(146, 13)
        Me.LabelTypefilter.Name = "LabelTypefilter"
        Me.LabelTypefilter.Size = New System.Drawing.Size(22, 15)
        Me.LabelTypefilter.TabIndex = 14
        Me.LabelTypefilter.Text = "xxx"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.PanelRaman)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(-3, -3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1355, 52)
        Me.Panel4.TabIndex = 16
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1225, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ManagLibRaman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1318, 706)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LabelTypefilter)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.ComboBoxFilter)
        Me.Controls.Add(Me.GroupBoxDetails)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "ManagLibRaman"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Library Manager"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDetails.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRaman.ResumeLayout(False)
        Me.PanelRaman.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
