<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaColorMasterSet
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownNormMax = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownTrimMax = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxSavGol = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownNormMin = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownTrimMin = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMasterSetName = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.CheckBoxVisible = New System.Windows.Forms.CheckBox()
        Me.txtMasterSetID = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MasterStoneList = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Weight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownNormMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTrimMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNormMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTrimMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MasterStoneList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownNormMax)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownTrimMax)
        Me.GroupBox1.Controls.Add(Me.CheckBoxSavGol)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownNormMin)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownTrimMin)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 84)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(202, 155)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default parameters:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(173, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "nm"
        '
        'NumericUpDownNormMax
        '
        Me.NumericUpDownNormMax.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownNormMax.Location = New System.Drawing.Point(111, 94)
        Me.NumericUpDownNormMax.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownNormMax.Name = "NumericUpDownNormMax"
        Me.NumericUpDownNormMax.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownNormMax.TabIndex = 24
        Me.NumericUpDownNormMax.Value = New Decimal(New Integer() {705, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(173, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "nm"
        '
        'NumericUpDownTrimMax
        '
        Me.NumericUpDownTrimMax.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownTrimMax.Location = New System.Drawing.Point(111, 44)
        Me.NumericUpDownTrimMax.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownTrimMax.Name = "NumericUpDownTrimMax"
        Me.NumericUpDownTrimMax.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownTrimMax.TabIndex = 22
        Me.NumericUpDownTrimMax.Value = New Decimal(New Integer() {725, 0, 0, 0})
        '
        'CheckBoxSavGol
        '
        Me.CheckBoxSavGol.AutoSize = True
        Me.CheckBoxSavGol.Checked = True
        Me.CheckBoxSavGol.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSavGol.Location = New System.Drawing.Point(18, 123)
        Me.CheckBoxSavGol.Name = "CheckBoxSavGol"
        Me.CheckBoxSavGol.Size = New System.Drawing.Size(137, 17)
        Me.CheckBoxSavGol.TabIndex = 21
        Me.CheckBoxSavGol.Text = "Use Sav-Gol smoothing"
        Me.CheckBoxSavGol.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Normalize spectra between:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(80, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "and"
        '
        'NumericUpDownNormMin
        '
        Me.NumericUpDownNormMin.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownNormMin.Location = New System.Drawing.Point(18, 94)
        Me.NumericUpDownNormMin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownNormMin.Name = "NumericUpDownNormMin"
        Me.NumericUpDownNormMin.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownNormMin.TabIndex = 18
        Me.NumericUpDownNormMin.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDownNormMin.Value = New Decimal(New Integer() {695, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Trim spectra between:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(80, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "and"
        '
        'NumericUpDownTrimMin
        '
        Me.NumericUpDownTrimMin.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownTrimMin.Location = New System.Drawing.Point(18, 44)
        Me.NumericUpDownTrimMin.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownTrimMin.Name = "NumericUpDownTrimMin"
        Me.NumericUpDownTrimMin.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDownTrimMin.TabIndex = 15
        Me.NumericUpDownTrimMin.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDownTrimMin.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Master Set Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(238, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Master Stones:"
        '
        'txtMasterSetName
        '
        Me.txtMasterSetName.Location = New System.Drawing.Point(15, 26)
        Me.txtMasterSetName.Name = "txtMasterSetName"
        Me.txtMasterSetName.Size = New System.Drawing.Size(199, 20)
        Me.txtMasterSetName.TabIndex = 20
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(324, 256)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 27
        Me.Button6.Text = "Close"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Enabled = False
        Me.btnDown.Location = New System.Drawing.Point(464, 171)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(95, 23)
        Me.btnDown.TabIndex = 26
        Me.btnDown.Text = "Down"
        Me.btnDown.UseVisualStyleBackColor = True
        Me.btnDown.Visible = False
        '
        'btnUp
        '
        Me.btnUp.Enabled = False
        Me.btnUp.Location = New System.Drawing.Point(464, 142)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(95, 23)
        Me.btnUp.TabIndex = 25
        Me.btnUp.Text = "Up"
        Me.btnUp.UseVisualStyleBackColor = True
        Me.btnUp.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(464, 113)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(95, 23)
        Me.btnDelete.TabIndex = 24
        Me.btnDelete.Text = "Delete..."
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Enabled = False
        Me.btnNew.Location = New System.Drawing.Point(464, 84)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(95, 23)
        Me.btnNew.TabIndex = 23
        Me.btnNew.Text = "New..."
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.Location = New System.Drawing.Point(464, 26)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(95, 23)
        Me.btnEdit.TabIndex = 22
        Me.btnEdit.Text = "Edit..."
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'CheckBoxVisible
        '
        Me.CheckBoxVisible.AutoSize = True
        Me.CheckBoxVisible.Location = New System.Drawing.Point(15, 53)
        Me.CheckBoxVisible.Name = "CheckBoxVisible"
        Me.CheckBoxVisible.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxVisible.TabIndex = 28
        Me.CheckBoxVisible.Text = "Visible"
        Me.CheckBoxVisible.UseVisualStyleBackColor = True
        '
        'txtMasterSetID
        '
        Me.txtMasterSetID.Location = New System.Drawing.Point(184, 0)
        Me.txtMasterSetID.Name = "txtMasterSetID"
        Me.txtMasterSetID.Size = New System.Drawing.Size(30, 20)
        Me.txtMasterSetID.TabIndex = 29
        Me.txtMasterSetID.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(241, 256)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MasterStoneList
        '
        Me.MasterStoneList.AllowUserToAddRows = False
        Me.MasterStoneList.AllowUserToDeleteRows = False
        Me.MasterStoneList.AllowUserToResizeColumns = False
        Me.MasterStoneList.AllowUserToResizeRows = False
        Me.MasterStoneList.BackgroundColor = System.Drawing.Color.White
        Me.MasterStoneList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MasterStoneList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.MasterStoneList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MasterStoneList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Name, Me.Column1, Me.Weight})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MasterStoneList.DefaultCellStyle = DataGridViewCellStyle5
        Me.MasterStoneList.EnableHeadersVisualStyles = False
        Me.MasterStoneList.Location = New System.Drawing.Point(241, 29)
        Me.MasterStoneList.MultiSelect = False
        Me.MasterStoneList.Name = "MasterStoneList"
        Me.MasterStoneList.ReadOnly = True
        Me.MasterStoneList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.MasterStoneList.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        Me.MasterStoneList.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.MasterStoneList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MasterStoneList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MasterStoneList.ShowEditingIcon = False
        Me.MasterStoneList.Size = New System.Drawing.Size(217, 210)
        Me.MasterStoneList.TabIndex = 83
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 40
        '
        'Name
        '
        Me.Name.HeaderText = "Stone"
        Me.Name.Name = "Name"
        Me.Name.ReadOnly = True
        Me.Name.Width = 65
        '
        'Column1
        '
        Me.Column1.HeaderText = "Position"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 65
        '
        'Weight
        '
        Me.Weight.HeaderText = "Weight"
        Me.Weight.Name = "Weight"
        Me.Weight.ReadOnly = True
        Me.Weight.Width = 90
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(464, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 23)
        Me.Button2.TabIndex = 84
        Me.Button2.Text = "Import spectrum"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DiaColorMasterSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 287)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MasterStoneList)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtMasterSetID)
        Me.Controls.Add(Me.CheckBoxVisible)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.txtMasterSetName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Set"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownNormMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTrimMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNormMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTrimMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MasterStoneList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSavGol As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownNormMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownTrimMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownNormMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownTrimMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMasterSetName As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents CheckBoxVisible As System.Windows.Forms.CheckBox
    Friend WithEvents txtMasterSetID As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MasterStoneList As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Weight As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
