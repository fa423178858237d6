<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveSpectrum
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaveSpectrum))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBoxFolder = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBoxCut = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBoxOperator = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBoxOwner = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBoxSize = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBoxTag = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.CheckBoxLabels = New System.Windows.Forms.CheckBox
        Me.TextBoxWeight = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxNotes = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBoxColor = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxMaterial = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TextBoxWavelength = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TextBoxBoxCar = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxLaserPower = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxAverages = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxExpTime = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBoxAutoScanFileName = New System.Windows.Forms.TextBox
        Me.CheckBoxNameVerified = New System.Windows.Forms.CheckBox
        Me.TextBoxFTIRGain = New System.Windows.Forms.TextBox
        Me.TextBoxFTIRResolution = New System.Windows.Forms.TextBox
        Me.LabelFTIRGain = New System.Windows.Forms.Label
        Me.LabelFTIRResolution = New System.Windows.Forms.Label
        Me.SpectrumTypeExplanation = New System.Windows.Forms.TextBox
        Me.TextBoxSWver = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBoxSN = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxHW = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Spectrumtype = New System.Windows.Forms.TextBox
        Me.LabelSpectrumtype = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBoxTimeStamp = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.TextBoxFolder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBoxFileName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(349, 85)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Required information:"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(307, 53)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBoxFolder
        '
        Me.TextBoxFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFolder.Location = New System.Drawing.Point(77, 53)
        Me.TextBoxFolder.Name = "TextBoxFolder"
        Me.TextBoxFolder.Size = New System.Drawing.Size(224, 20)
        Me.TextBoxFolder.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Folder:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ".txt"
        '
        'TextBoxFileName
        '
        Me.TextBoxFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFileName.Location = New System.Drawing.Point(77, 23)
        Me.TextBoxFileName.Name = "TextBoxFileName"
        Me.TextBoxFileName.Size = New System.Drawing.Size(224, 20)
        Me.TextBoxFileName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Filename:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxCut)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.TextBoxOperator)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TextBoxOwner)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.TextBoxSize)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TextBoxTag)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLabels)
        Me.GroupBox2.Controls.Add(Me.TextBoxWeight)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBoxNotes)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TextBoxColor)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBoxMaterial)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 103)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(349, 317)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Optional:"
        '
        'TextBoxCut
        '
        Me.TextBoxCut.Location = New System.Drawing.Point(77, 97)
        Me.TextBoxCut.Name = "TextBoxCut"
        Me.TextBoxCut.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxCut.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 99)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Cut:"
        '
        'TextBoxOperator
        '
        Me.TextBoxOperator.Location = New System.Drawing.Point(77, 176)
        Me.TextBoxOperator.Name = "TextBoxOperator"
        Me.TextBoxOperator.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxOperator.TabIndex = 11
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 178)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Operator:"
        '
        'TextBoxOwner
        '
        Me.TextBoxOwner.Location = New System.Drawing.Point(77, 149)
        Me.TextBoxOwner.Name = "TextBoxOwner"
        Me.TextBoxOwner.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxOwner.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Owner :"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(307, 18)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(27, 23)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBoxSize
        '
        Me.TextBoxSize.Location = New System.Drawing.Point(186, 123)
        Me.TextBoxSize.Name = "TextBoxSize"
        Me.TextBoxSize.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxSize.TabIndex = 9
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(150, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Size:"
        '
        'TextBoxTag
        '
        Me.TextBoxTag.Location = New System.Drawing.Point(77, 19)
        Me.TextBoxTag.Name = "TextBoxTag"
        Me.TextBoxTag.Size = New System.Drawing.Size(224, 20)
        Me.TextBoxTag.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Sample #:"
        '
        'CheckBoxLabels
        '
        Me.CheckBoxLabels.AutoSize = True
        Me.CheckBoxLabels.Checked = True
        Me.CheckBoxLabels.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLabels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxLabels.Location = New System.Drawing.Point(77, 285)
        Me.CheckBoxLabels.Name = "CheckBoxLabels"
        Me.CheckBoxLabels.Size = New System.Drawing.Size(161, 17)
        Me.CheckBoxLabels.TabIndex = 13
        Me.CheckBoxLabels.Text = "Save peak positions && labels"
        Me.CheckBoxLabels.UseVisualStyleBackColor = True
        '
        'TextBoxWeight
        '
        Me.TextBoxWeight.Location = New System.Drawing.Point(77, 123)
        Me.TextBoxWeight.Name = "TextBoxWeight"
        Me.TextBoxWeight.Size = New System.Drawing.Size(66, 20)
        Me.TextBoxWeight.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 125)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Weight (ct):"
        '
        'TextBoxNotes
        '
        Me.TextBoxNotes.Location = New System.Drawing.Point(77, 201)
        Me.TextBoxNotes.Multiline = True
        Me.TextBoxNotes.Name = "TextBoxNotes"
        Me.TextBoxNotes.Size = New System.Drawing.Size(257, 77)
        Me.TextBoxNotes.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 201)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Notes:"
        '
        'TextBoxColor
        '
        Me.TextBoxColor.Location = New System.Drawing.Point(77, 71)
        Me.TextBoxColor.Name = "TextBoxColor"
        Me.TextBoxColor.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxColor.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Color:"
        '
        'TextBoxMaterial
        '
        Me.TextBoxMaterial.Location = New System.Drawing.Point(77, 45)
        Me.TextBoxMaterial.Name = "TextBoxMaterial"
        Me.TextBoxMaterial.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxMaterial.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Material:"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(119, 149)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(133, 16)
        Me.CheckBox2.TabIndex = 30
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "Savitzky-Golay smoothing"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TextBoxWavelength
        '
        Me.TextBoxWavelength.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxWavelength.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxWavelength.Enabled = False
        Me.TextBoxWavelength.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxWavelength.Location = New System.Drawing.Point(119, 98)
        Me.TextBoxWavelength.Name = "TextBoxWavelength"
        Me.TextBoxWavelength.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxWavelength.TabIndex = 31
        Me.TextBoxWavelength.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Laser wavelength:"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(119, 164)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(208, 16)
        Me.CheckBox1.TabIndex = 29
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Intensity corrected (unit response calibration)"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBoxBoxCar
        '
        Me.TextBoxBoxCar.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxBoxCar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxBoxCar.Enabled = False
        Me.TextBoxBoxCar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBoxCar.Location = New System.Drawing.Point(119, 124)
        Me.TextBoxBoxCar.Name = "TextBoxBoxCar"
        Me.TextBoxBoxCar.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxBoxCar.TabIndex = 23
        Me.TextBoxBoxCar.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Boxcar:"
        '
        'TextBoxLaserPower
        '
        Me.TextBoxLaserPower.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxLaserPower.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxLaserPower.Enabled = False
        Me.TextBoxLaserPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLaserPower.Location = New System.Drawing.Point(119, 137)
        Me.TextBoxLaserPower.Name = "TextBoxLaserPower"
        Me.TextBoxLaserPower.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxLaserPower.TabIndex = 21
        Me.TextBoxLaserPower.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Laser power:"
        '
        'TextBoxAverages
        '
        Me.TextBoxAverages.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxAverages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxAverages.Enabled = False
        Me.TextBoxAverages.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAverages.Location = New System.Drawing.Point(119, 111)
        Me.TextBoxAverages.Name = "TextBoxAverages"
        Me.TextBoxAverages.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxAverages.TabIndex = 19
        Me.TextBoxAverages.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Averages:"
        '
        'TextBoxExpTime
        '
        Me.TextBoxExpTime.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxExpTime.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxExpTime.Enabled = False
        Me.TextBoxExpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxExpTime.Location = New System.Drawing.Point(119, 85)
        Me.TextBoxExpTime.Name = "TextBoxExpTime"
        Me.TextBoxExpTime.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxExpTime.TabIndex = 17
        Me.TextBoxExpTime.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Exp. time:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(315, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(396, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.TextBoxAutoScanFileName)
        Me.GroupBox3.Controls.Add(Me.CheckBoxNameVerified)
        Me.GroupBox3.Controls.Add(Me.TextBoxFTIRGain)
        Me.GroupBox3.Controls.Add(Me.TextBoxFTIRResolution)
        Me.GroupBox3.Controls.Add(Me.LabelFTIRGain)
        Me.GroupBox3.Controls.Add(Me.LabelFTIRResolution)
        Me.GroupBox3.Controls.Add(Me.SpectrumTypeExplanation)
        Me.GroupBox3.Controls.Add(Me.TextBoxSWver)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TextBoxSN)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TextBoxHW)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Spectrumtype)
        Me.GroupBox3.Controls.Add(Me.LabelSpectrumtype)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.TextBoxTimeStamp)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.TextBoxWavelength)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TextBoxExpTime)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TextBoxAverages)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.TextBoxLaserPower)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TextBoxBoxCar)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(369, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(346, 408)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Metadata:"
        '
        'TextBoxAutoScanFileName
        '
        Me.TextBoxAutoScanFileName.Location = New System.Drawing.Point(119, 299)
        Me.TextBoxAutoScanFileName.Name = "TextBoxAutoScanFileName"
        Me.TextBoxAutoScanFileName.Size = New System.Drawing.Size(206, 20)
        Me.TextBoxAutoScanFileName.TabIndex = 46
        Me.TextBoxAutoScanFileName.Visible = False
        '
        'CheckBoxNameVerified
        '
        Me.CheckBoxNameVerified.AutoSize = True
        Me.CheckBoxNameVerified.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNameVerified.Location = New System.Drawing.Point(6, 302)
        Me.CheckBoxNameVerified.Name = "CheckBoxNameVerified"
        Me.CheckBoxNameVerified.Size = New System.Drawing.Size(92, 17)
        Me.CheckBoxNameVerified.TabIndex = 45
        Me.CheckBoxNameVerified.TabStop = False
        Me.CheckBoxNameVerified.Text = "NameVerfified"
        Me.CheckBoxNameVerified.UseVisualStyleBackColor = True
        Me.CheckBoxNameVerified.Visible = False
        '
        'TextBoxFTIRGain
        '
        Me.TextBoxFTIRGain.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxFTIRGain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxFTIRGain.Enabled = False
        Me.TextBoxFTIRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFTIRGain.Location = New System.Drawing.Point(75, 232)
        Me.TextBoxFTIRGain.Name = "TextBoxFTIRGain"
        Me.TextBoxFTIRGain.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxFTIRGain.TabIndex = 44
        Me.TextBoxFTIRGain.TabStop = False
        Me.TextBoxFTIRGain.Visible = False
        '
        'TextBoxFTIRResolution
        '
        Me.TextBoxFTIRResolution.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxFTIRResolution.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxFTIRResolution.Enabled = False
        Me.TextBoxFTIRResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFTIRResolution.Location = New System.Drawing.Point(75, 220)
        Me.TextBoxFTIRResolution.Name = "TextBoxFTIRResolution"
        Me.TextBoxFTIRResolution.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxFTIRResolution.TabIndex = 43
        Me.TextBoxFTIRResolution.TabStop = False
        Me.TextBoxFTIRResolution.Visible = False
        '
        'LabelFTIRGain
        '
        Me.LabelFTIRGain.AutoSize = True
        Me.LabelFTIRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFTIRGain.Location = New System.Drawing.Point(19, 231)
        Me.LabelFTIRGain.Name = "LabelFTIRGain"
        Me.LabelFTIRGain.Size = New System.Drawing.Size(27, 12)
        Me.LabelFTIRGain.TabIndex = 42
        Me.LabelFTIRGain.Text = "Gain:"
        Me.LabelFTIRGain.Visible = False
        '
        'LabelFTIRResolution
        '
        Me.LabelFTIRResolution.AutoSize = True
        Me.LabelFTIRResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFTIRResolution.Location = New System.Drawing.Point(17, 219)
        Me.LabelFTIRResolution.Name = "LabelFTIRResolution"
        Me.LabelFTIRResolution.Size = New System.Drawing.Size(52, 12)
        Me.LabelFTIRResolution.TabIndex = 41
        Me.LabelFTIRResolution.Text = "Resolution:"
        Me.LabelFTIRResolution.Visible = False
        '
        'SpectrumTypeExplanation
        '
        Me.SpectrumTypeExplanation.BackColor = System.Drawing.SystemColors.Control
        Me.SpectrumTypeExplanation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SpectrumTypeExplanation.Enabled = False
        Me.SpectrumTypeExplanation.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpectrumTypeExplanation.Location = New System.Drawing.Point(143, 20)
        Me.SpectrumTypeExplanation.Name = "SpectrumTypeExplanation"
        Me.SpectrumTypeExplanation.Size = New System.Drawing.Size(193, 11)
        Me.SpectrumTypeExplanation.TabIndex = 40
        Me.SpectrumTypeExplanation.TabStop = False
        '
        'TextBoxSWver
        '
        Me.TextBoxSWver.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxSWver.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxSWver.Enabled = False
        Me.TextBoxSWver.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSWver.Location = New System.Drawing.Point(119, 72)
        Me.TextBoxSWver.Name = "TextBoxSWver"
        Me.TextBoxSWver.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxSWver.TabIndex = 39
        Me.TextBoxSWver.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 12)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Software version:"
        '
        'TextBoxSN
        '
        Me.TextBoxSN.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxSN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxSN.Enabled = False
        Me.TextBoxSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSN.Location = New System.Drawing.Point(119, 59)
        Me.TextBoxSN.Name = "TextBoxSN"
        Me.TextBoxSN.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxSN.TabIndex = 37
        Me.TextBoxSN.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(19, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 12)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "S/N:"
        '
        'TextBoxHW
        '
        Me.TextBoxHW.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxHW.Enabled = False
        Me.TextBoxHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxHW.Location = New System.Drawing.Point(119, 46)
        Me.TextBoxHW.Name = "TextBoxHW"
        Me.TextBoxHW.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxHW.TabIndex = 35
        Me.TextBoxHW.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(19, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 12)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Hardware:"
        '
        'Spectrumtype
        '
        Me.Spectrumtype.BackColor = System.Drawing.SystemColors.Control
        Me.Spectrumtype.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Spectrumtype.Enabled = False
        Me.Spectrumtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spectrumtype.Location = New System.Drawing.Point(119, 20)
        Me.Spectrumtype.Name = "Spectrumtype"
        Me.Spectrumtype.Size = New System.Drawing.Size(23, 11)
        Me.Spectrumtype.TabIndex = 18
        Me.Spectrumtype.TabStop = False
        '
        'LabelSpectrumtype
        '
        Me.LabelSpectrumtype.AutoSize = True
        Me.LabelSpectrumtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSpectrumtype.Location = New System.Drawing.Point(19, 19)
        Me.LabelSpectrumtype.Name = "LabelSpectrumtype"
        Me.LabelSpectrumtype.Size = New System.Drawing.Size(70, 12)
        Me.LabelSpectrumtype.TabIndex = 17
        Me.LabelSpectrumtype.Text = "Spectrum Type:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(119, 180)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(217, 139)
        Me.TextBox1.TabIndex = 33
        Me.TextBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 180)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 12)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Post-Processing Log:"
        '
        'TextBoxTimeStamp
        '
        Me.TextBoxTimeStamp.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxTimeStamp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxTimeStamp.Enabled = False
        Me.TextBoxTimeStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTimeStamp.Location = New System.Drawing.Point(119, 33)
        Me.TextBoxTimeStamp.Name = "TextBoxTimeStamp"
        Me.TextBoxTimeStamp.Size = New System.Drawing.Size(129, 11)
        Me.TextBoxTimeStamp.TabIndex = 17
        Me.TextBoxTimeStamp.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Timestamp:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Location = New System.Drawing.Point(-24, 423)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(923, 81)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "G"
        '
        'SaveSpectrum
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 475)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaveSpectrum"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Spectrum"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxBoxCar As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLaserPower As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAverages As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxExpTime As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxColor As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxWavelength As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxTimeStamp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LabelSpectrumtype As System.Windows.Forms.Label
    Friend WithEvents Spectrumtype As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxHW As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSN As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSWver As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLabels As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxTag As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSize As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SpectrumTypeExplanation As System.Windows.Forms.TextBox
    Friend WithEvents LabelFTIRResolution As System.Windows.Forms.Label
    Friend WithEvents LabelFTIRGain As System.Windows.Forms.Label
    Friend WithEvents TextBoxFTIRResolution As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFTIRGain As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBoxNameVerified As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxAutoScanFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOperator As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCut As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
