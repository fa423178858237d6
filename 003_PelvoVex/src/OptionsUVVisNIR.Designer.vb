<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsUVVisNIR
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NumericUpDownStray = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LabelUV = New System.Windows.Forms.Label()
        Me.CheckBoxUV = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDownFirstPixel = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelSerialNumber = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownDefaultIntegrationTime = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownDefaultBoxCar = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxLicenseKey = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDownDefaultAverages = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NumericUpDownUVCutout = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.NumericUpDownTreshold = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NumericUpDownPreScanSteps = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBoxABSTRA = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBoxNormalization = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSavGol = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownPreScanPercentage = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownMaxWavelength = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinWavelength = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDownPreAveraging = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CheckBoxVisibleSpectrum = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBoxImgFolder = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CheckBoxAutoConn = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBoxAutoSave = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckBoxGridlines = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDownLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxMaxWin = New System.Windows.Forms.CheckBox()
        Me.ComboBoxColorTheme = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBoxMySpectraFolder = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDownStray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUVVisNirLightSourceStabilizationTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownFirstPixel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDefaultIntegrationTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDefaultBoxCar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDefaultAverages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUVCutout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPreScanSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPreScanPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMaxWavelength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinWavelength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPreAveraging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.NumericUpDownStray)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.LabelUV)
        Me.Panel2.Controls.Add(Me.CheckBoxUV)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.NumericUpDownUVVisNirLightSourceStabilizationTime)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.NumericUpDownFirstPixel)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.LabelSerialNumber)
        Me.Panel2.Controls.Add(Me.TextBoxDescription)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.NumericUpDownDefaultIntegrationTime)
        Me.Panel2.Controls.Add(Me.NumericUpDownDefaultBoxCar)
        Me.Panel2.Controls.Add(Me.TextBoxLicenseKey)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.NumericUpDownDefaultAverages)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(411, 484)
        Me.Panel2.TabIndex = 74
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(208, 297)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(15, 13)
        Me.Label34.TabIndex = 114
        Me.Label34.Text = "%"
        '
        'NumericUpDownStray
        '
        Me.NumericUpDownStray.DecimalPlaces = 2
        Me.NumericUpDownStray.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDownStray.Location = New System.Drawing.Point(145, 295)
        Me.NumericUpDownStray.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownStray.Name = "NumericUpDownStray"
        Me.NumericUpDownStray.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownStray.TabIndex = 113
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(10, 297)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(106, 13)
        Me.Label35.TabIndex = 112
        Me.Label35.Text = "Stray light correction:"
        '
        'LabelUV
        '
        Me.LabelUV.AutoSize = True
        Me.LabelUV.ForeColor = System.Drawing.Color.Black
        Me.LabelUV.Location = New System.Drawing.Point(11, 271)
        Me.LabelUV.Name = "LabelUV"
        Me.LabelUV.Size = New System.Drawing.Size(106, 13)
        Me.LabelUV.TabIndex = 111
        Me.LabelUV.Text = "UV-LED light source:"
        '
        'CheckBoxUV
        '
        Me.CheckBoxUV.AutoSize = True
        Me.CheckBoxUV.Enabled = False
        Me.CheckBoxUV.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxUV.Location = New System.Drawing.Point(145, 270)
        Me.CheckBoxUV.Name = "CheckBoxUV"
        Me.CheckBoxUV.Size = New System.Drawing.Size(222, 17)
        Me.CheckBoxUV.TabIndex = 21
        Me.CheckBoxUV.Text = "Use UV-LEDs for enhanced UV-spectrum"
        Me.CheckBoxUV.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(209, 220)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 110
        Me.Label28.Text = "ms"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(11, 220)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 109
        Me.Label31.Text = "Long stabilization:"
        '
        'NumericUpDownUVVisNirLightSourceLongStabilizationTime
        '
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Location = New System.Drawing.Point(145, 218)
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Name = "NumericUpDownUVVisNirLightSourceLongStabilizationTime"
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.TabIndex = 108
        Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime.Value = New Decimal(New Integer() {30000, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(209, 197)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 13)
        Me.Label27.TabIndex = 103
        Me.Label27.Text = "ms"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(10, 193)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(125, 13)
        Me.Label25.TabIndex = 102
        Me.Label25.Text = "Light source stabilization:"
        '
        'NumericUpDownUVVisNirLightSourceStabilizationTime
        '
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Location = New System.Drawing.Point(145, 191)
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Name = "NumericUpDownUVVisNirLightSourceStabilizationTime"
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.TabIndex = 101
        Me.NumericUpDownUVVisNirLightSourceStabilizationTime.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(208, 246)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 13)
        Me.Label18.TabIndex = 93
        Me.Label18.Text = "#"
        '
        'NumericUpDownFirstPixel
        '
        Me.NumericUpDownFirstPixel.Location = New System.Drawing.Point(145, 244)
        Me.NumericUpDownFirstPixel.Name = "NumericUpDownFirstPixel"
        Me.NumericUpDownFirstPixel.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownFirstPixel.TabIndex = 92
        Me.NumericUpDownFirstPixel.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(10, 246)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "First useable pixel:"
        '
        'LabelSerialNumber
        '
        Me.LabelSerialNumber.AutoSize = True
        Me.LabelSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.LabelSerialNumber.Location = New System.Drawing.Point(142, 37)
        Me.LabelSerialNumber.Name = "LabelSerialNumber"
        Me.LabelSerialNumber.Size = New System.Drawing.Size(141, 13)
        Me.LabelSerialNumber.TabIndex = 90
        Me.LabelSerialNumber.Text = "No spectrometer connection"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Location = New System.Drawing.Point(145, 61)
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(246, 20)
        Me.TextBoxDescription.TabIndex = 89
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "Description:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "Serial number:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(209, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "ms"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(10, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 13)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "Default Integration time:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 15)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Spectrometer:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Default BoxCar:"
        '
        'NumericUpDownDefaultIntegrationTime
        '
        Me.NumericUpDownDefaultIntegrationTime.Location = New System.Drawing.Point(145, 113)
        Me.NumericUpDownDefaultIntegrationTime.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownDefaultIntegrationTime.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownDefaultIntegrationTime.Name = "NumericUpDownDefaultIntegrationTime"
        Me.NumericUpDownDefaultIntegrationTime.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownDefaultIntegrationTime.TabIndex = 80
        Me.NumericUpDownDefaultIntegrationTime.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDownDefaultBoxCar
        '
        Me.NumericUpDownDefaultBoxCar.Location = New System.Drawing.Point(145, 165)
        Me.NumericUpDownDefaultBoxCar.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownDefaultBoxCar.Name = "NumericUpDownDefaultBoxCar"
        Me.NumericUpDownDefaultBoxCar.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownDefaultBoxCar.TabIndex = 76
        Me.NumericUpDownDefaultBoxCar.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBoxLicenseKey
        '
        Me.TextBoxLicenseKey.Location = New System.Drawing.Point(145, 87)
        Me.TextBoxLicenseKey.Name = "TextBoxLicenseKey"
        Me.TextBoxLicenseKey.Size = New System.Drawing.Size(246, 20)
        Me.TextBoxLicenseKey.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "License Key:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(11, 141)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Default Averages:"
        '
        'NumericUpDownDefaultAverages
        '
        Me.NumericUpDownDefaultAverages.Location = New System.Drawing.Point(145, 139)
        Me.NumericUpDownDefaultAverages.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownDefaultAverages.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownDefaultAverages.Name = "NumericUpDownDefaultAverages"
        Me.NumericUpDownDefaultAverages.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownDefaultAverages.TabIndex = 13
        Me.NumericUpDownDefaultAverages.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(218, 127)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(25, 13)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Abs"
        '
        'NumericUpDownUVCutout
        '
        Me.NumericUpDownUVCutout.DecimalPlaces = 1
        Me.NumericUpDownUVCutout.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownUVCutout.Location = New System.Drawing.Point(155, 125)
        Me.NumericUpDownUVCutout.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownUVCutout.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDownUVCutout.Name = "NumericUpDownUVCutout"
        Me.NumericUpDownUVCutout.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownUVCutout.TabIndex = 111
        Me.NumericUpDownUVCutout.Value = New Decimal(New Integer() {21, 0, 0, 65536})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(20, 127)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 13)
        Me.Label33.TabIndex = 112
        Me.Label33.Text = "Absorption cutout treshold:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(470, 101)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 13)
        Me.Label30.TabIndex = 107
        Me.Label30.Text = "ms"
        '
        'NumericUpDownTreshold
        '
        Me.NumericUpDownTreshold.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownTreshold.Location = New System.Drawing.Point(408, 96)
        Me.NumericUpDownTreshold.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownTreshold.Name = "NumericUpDownTreshold"
        Me.NumericUpDownTreshold.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownTreshold.TabIndex = 105
        Me.NumericUpDownTreshold.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(285, 98)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(118, 13)
        Me.Label29.TabIndex = 106
        Me.Label29.Text = "PreScan 10% Treshold:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(471, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 13)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "ms"
        '
        'NumericUpDownPreScanSteps
        '
        Me.NumericUpDownPreScanSteps.Location = New System.Drawing.Point(408, 70)
        Me.NumericUpDownPreScanSteps.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownPreScanSteps.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownPreScanSteps.Name = "NumericUpDownPreScanSteps"
        Me.NumericUpDownPreScanSteps.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownPreScanSteps.TabIndex = 98
        Me.NumericUpDownPreScanSteps.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(285, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 99
        Me.Label23.Text = "PreScan Step:"
        '
        'ComboBoxABSTRA
        '
        Me.ComboBoxABSTRA.FormattingEnabled = True
        Me.ComboBoxABSTRA.Location = New System.Drawing.Point(155, 43)
        Me.ComboBoxABSTRA.Name = "ComboBoxABSTRA"
        Me.ComboBoxABSTRA.Size = New System.Drawing.Size(82, 21)
        Me.ComboBoxABSTRA.TabIndex = 95
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(20, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 13)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "Default reporting type:"
        '
        'CheckBoxNormalization
        '
        Me.CheckBoxNormalization.AutoSize = True
        Me.CheckBoxNormalization.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNormalization.Location = New System.Drawing.Point(155, 183)
        Me.CheckBoxNormalization.Name = "CheckBoxNormalization"
        Me.CheckBoxNormalization.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxNormalization.TabIndex = 16
        Me.CheckBoxNormalization.Text = "Normalization"
        Me.CheckBoxNormalization.UseVisualStyleBackColor = True
        '
        'CheckBoxSavGol
        '
        Me.CheckBoxSavGol.AutoSize = True
        Me.CheckBoxSavGol.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSavGol.Location = New System.Drawing.Point(288, 183)
        Me.CheckBoxSavGol.Name = "CheckBoxSavGol"
        Me.CheckBoxSavGol.Size = New System.Drawing.Size(169, 17)
        Me.CheckBoxSavGol.TabIndex = 14
        Me.CheckBoxSavGol.Text = "Savitzky-Golay smoothing filter"
        Me.CheckBoxSavGol.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(20, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(154, 15)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "AutoScan Post-Processing:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(470, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "%"
        '
        'NumericUpDownPreScanPercentage
        '
        Me.NumericUpDownPreScanPercentage.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownPreScanPercentage.Location = New System.Drawing.Point(408, 44)
        Me.NumericUpDownPreScanPercentage.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownPreScanPercentage.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownPreScanPercentage.Name = "NumericUpDownPreScanPercentage"
        Me.NumericUpDownPreScanPercentage.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownPreScanPercentage.TabIndex = 78
        Me.NumericUpDownPreScanPercentage.Value = New Decimal(New Integer() {85, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(285, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "PreScan Max. Exposure:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(218, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "nm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(218, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "nm"
        '
        'NumericUpDownMaxWavelength
        '
        Me.NumericUpDownMaxWavelength.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownMaxWavelength.Location = New System.Drawing.Point(155, 99)
        Me.NumericUpDownMaxWavelength.Maximum = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.NumericUpDownMaxWavelength.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownMaxWavelength.Name = "NumericUpDownMaxWavelength"
        Me.NumericUpDownMaxWavelength.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownMaxWavelength.TabIndex = 11
        Me.NumericUpDownMaxWavelength.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(20, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(192, 15)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "AutoScan acquisition parameters:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 13)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "Default max. wavelength:"
        '
        'NumericUpDownMinWavelength
        '
        Me.NumericUpDownMinWavelength.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownMinWavelength.Location = New System.Drawing.Point(155, 72)
        Me.NumericUpDownMinWavelength.Maximum = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.NumericUpDownMinWavelength.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownMinWavelength.Name = "NumericUpDownMinWavelength"
        Me.NumericUpDownMinWavelength.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownMinWavelength.TabIndex = 8
        Me.NumericUpDownMinWavelength.Value = New Decimal(New Integer() {350, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(20, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Default min. wavelength:"
        '
        'NumericUpDownPreAveraging
        '
        Me.NumericUpDownPreAveraging.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownPreAveraging.Location = New System.Drawing.Point(408, 122)
        Me.NumericUpDownPreAveraging.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDownPreAveraging.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownPreAveraging.Name = "NumericUpDownPreAveraging"
        Me.NumericUpDownPreAveraging.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownPreAveraging.TabIndex = 96
        Me.NumericUpDownPreAveraging.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(285, 125)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 13)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Default Hardware avg:"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.TextBoxImgFolder)
        Me.Panel15.Controls.Add(Me.Label40)
        Me.Panel15.Controls.Add(Me.Label39)
        Me.Panel15.Controls.Add(Me.CheckBoxAutoConn)
        Me.Panel15.Controls.Add(Me.Label36)
        Me.Panel15.Controls.Add(Me.CheckBoxAutoSave)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Controls.Add(Me.Label38)
        Me.Panel15.Controls.Add(Me.Button7)
        Me.Panel15.Controls.Add(Me.CheckBoxGridlines)
        Me.Panel15.Controls.Add(Me.Label22)
        Me.Panel15.Controls.Add(Me.NumericUpDownLineWidth)
        Me.Panel15.Controls.Add(Me.CheckBoxMaxWin)
        Me.Panel15.Controls.Add(Me.ComboBoxColorTheme)
        Me.Panel15.Controls.Add(Me.Label58)
        Me.Panel15.Controls.Add(Me.Label66)
        Me.Panel15.Controls.Add(Me.Label26)
        Me.Panel15.Controls.Add(Me.TextBoxMySpectraFolder)
        Me.Panel15.Controls.Add(Me.Label5)
        Me.Panel15.Location = New System.Drawing.Point(429, 233)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(548, 263)
        Me.Panel15.TabIndex = 76
        '
        'CheckBoxVisibleSpectrum
        '
        Me.CheckBoxVisibleSpectrum.AutoSize = True
        Me.CheckBoxVisibleSpectrum.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxVisibleSpectrum.Location = New System.Drawing.Point(757, 539)
        Me.CheckBoxVisibleSpectrum.Name = "CheckBoxVisibleSpectrum"
        Me.CheckBoxVisibleSpectrum.Size = New System.Drawing.Size(216, 17)
        Me.CheckBoxVisibleSpectrum.TabIndex = 64
        Me.CheckBoxVisibleSpectrum.Text = "Show colors of visible range of spectrum"
        Me.CheckBoxVisibleSpectrum.UseVisualStyleBackColor = True
        Me.CheckBoxVisibleSpectrum.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(663, 540)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 63
        Me.Label41.Text = "Visible Spectrum:"
        Me.Label41.Visible = False
        '
        'TextBoxImgFolder
        '
        Me.TextBoxImgFolder.Location = New System.Drawing.Point(133, 75)
        Me.TextBoxImgFolder.Name = "TextBoxImgFolder"
        Me.TextBoxImgFolder.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxImgFolder.TabIndex = 62
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(20, 77)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 13)
        Me.Label40.TabIndex = 61
        Me.Label40.Text = "Default image folder:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(20, 202)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 13)
        Me.Label39.TabIndex = 60
        Me.Label39.Text = "AutoConnect:"
        '
        'CheckBoxAutoConn
        '
        Me.CheckBoxAutoConn.AutoSize = True
        Me.CheckBoxAutoConn.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAutoConn.Location = New System.Drawing.Point(133, 201)
        Me.CheckBoxAutoConn.Name = "CheckBoxAutoConn"
        Me.CheckBoxAutoConn.Size = New System.Drawing.Size(252, 17)
        Me.CheckBoxAutoConn.TabIndex = 59
        Me.CheckBoxAutoConn.Text = "Try spectrometer connection on program startup"
        Me.CheckBoxAutoConn.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(20, 154)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Screen size:"
        '
        'CheckBoxAutoSave
        '
        Me.CheckBoxAutoSave.AutoSize = True
        Me.CheckBoxAutoSave.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAutoSave.Location = New System.Drawing.Point(133, 224)
        Me.CheckBoxAutoSave.Name = "CheckBoxAutoSave"
        Me.CheckBoxAutoSave.Size = New System.Drawing.Size(238, 17)
        Me.CheckBoxAutoSave.TabIndex = 57
        Me.CheckBoxAutoSave.Text = "Save spectrum automatically after acquisition"
        Me.CheckBoxAutoSave.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(20, 177)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 13)
        Me.Label37.TabIndex = 56
        Me.Label37.Text = "Gridlines:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(20, 225)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 55
        Me.Label38.Text = "AutoSave:"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(463, 31)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 23)
        Me.Button7.TabIndex = 54
        Me.Button7.Text = "Set Current"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBoxGridlines
        '
        Me.CheckBoxGridlines.AutoSize = True
        Me.CheckBoxGridlines.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxGridlines.Location = New System.Drawing.Point(133, 176)
        Me.CheckBoxGridlines.Name = "CheckBoxGridlines"
        Me.CheckBoxGridlines.Size = New System.Drawing.Size(94, 17)
        Me.CheckBoxGridlines.TabIndex = 21
        Me.CheckBoxGridlines.Text = "Show gridlines"
        Me.CheckBoxGridlines.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(20, 129)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Line width:"
        '
        'NumericUpDownLineWidth
        '
        Me.NumericUpDownLineWidth.Location = New System.Drawing.Point(133, 127)
        Me.NumericUpDownLineWidth.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDownLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownLineWidth.Name = "NumericUpDownLineWidth"
        Me.NumericUpDownLineWidth.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownLineWidth.TabIndex = 19
        Me.NumericUpDownLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBoxMaxWin
        '
        Me.CheckBoxMaxWin.AutoSize = True
        Me.CheckBoxMaxWin.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxMaxWin.Location = New System.Drawing.Point(133, 153)
        Me.CheckBoxMaxWin.Name = "CheckBoxMaxWin"
        Me.CheckBoxMaxWin.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxMaxWin.TabIndex = 20
        Me.CheckBoxMaxWin.Text = "Open program in full screen"
        Me.CheckBoxMaxWin.UseVisualStyleBackColor = True
        '
        'ComboBoxColorTheme
        '
        Me.ComboBoxColorTheme.FormattingEnabled = True
        Me.ComboBoxColorTheme.Location = New System.Drawing.Point(133, 100)
        Me.ComboBoxColorTheme.Name = "ComboBoxColorTheme"
        Me.ComboBoxColorTheme.Size = New System.Drawing.Size(232, 21)
        Me.ComboBoxColorTheme.TabIndex = 18
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(20, 108)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(66, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "Color theme:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(16, 12)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(85, 15)
        Me.Label66.TabIndex = 7
        Me.Label66.Text = "Misc. settings:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(133, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(328, 12)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "MySpectra folder is a folder in your computer you can set as home for your files." &
    ""
        '
        'TextBoxMySpectraFolder
        '
        Me.TextBoxMySpectraFolder.Location = New System.Drawing.Point(133, 34)
        Me.TextBoxMySpectraFolder.Name = "TextBoxMySpectraFolder"
        Me.TextBoxMySpectraFolder.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxMySpectraFolder.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "MySpectra folder:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(418, 511)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 77
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(499, 511)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 78
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ComboBoxABSTRA)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.NumericUpDownUVCutout)
        Me.Panel1.Controls.Add(Me.NumericUpDownMinWavelength)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.NumericUpDownMaxWavelength)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.NumericUpDownPreAveraging)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CheckBoxNormalization)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.CheckBoxSavGol)
        Me.Panel1.Controls.Add(Me.NumericUpDownPreScanPercentage)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.NumericUpDownTreshold)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.NumericUpDownPreScanSteps)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Location = New System.Drawing.Point(429, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(548, 215)
        Me.Panel1.TabIndex = 79
        '
        'OptionsUVVisNIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(985, 551)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.CheckBoxVisibleSpectrum)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsUVVisNIR"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDownStray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUVVisNirLightSourceLongStabilizationTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUVVisNirLightSourceStabilizationTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownFirstPixel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDefaultIntegrationTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDefaultBoxCar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDefaultAverages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUVCutout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPreScanSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPreScanPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMaxWavelength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinWavelength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPreAveraging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSavGol As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxNormalization As System.Windows.Forms.CheckBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxGridlines As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxMaxWin As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxColorTheme As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMySpectraFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMaxWavelength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDefaultAverages As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownMinWavelength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPreScanPercentage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDefaultBoxCar As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDefaultIntegrationTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelSerialNumber As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownFirstPixel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxABSTRA As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPreAveraging As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPreScanSteps As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUVVisNirLightSourceStabilizationTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownTreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUVVisNirLightSourceLongStabilizationTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUVCutout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LabelUV As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUV As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownStray As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoConn As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxImgFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxVisibleSpectrum As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
End Class
