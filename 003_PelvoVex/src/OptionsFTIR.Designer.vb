<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsFTIR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsFTIR))
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ComboBoxDirection = New System.Windows.Forms.ComboBox()
        Me.ComboBoxApo = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBoxFTIRResolution = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownZeroFillingFactor = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownLaserFill = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDownCenterShift = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMaxWavenumber = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDownGain = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCutpoints = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownAverages = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinWavenumber = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownLaserWavelength = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBoxSavGol = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSpline = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxLicenseKey = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxSerialNumber = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxMySpectraFolder = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CheckBoxAutoSave = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckBoxAutoConn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxGridlines = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDownLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxMaxWin = New System.Windows.Forms.CheckBox()
        Me.ComboBoxColorTheme = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.CheckBoxNormalization = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxImgFolder = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel13.SuspendLayout()
        CType(Me.NumericUpDownZeroFillingFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLaserFill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCenterShift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMaxWavenumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCutpoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAverages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinWavenumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLaserWavelength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Transparent
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.ComboBoxDirection)
        Me.Panel13.Controls.Add(Me.ComboBoxApo)
        Me.Panel13.Controls.Add(Me.Label14)
        Me.Panel13.Controls.Add(Me.ComboBoxFTIRResolution)
        Me.Panel13.Controls.Add(Me.NumericUpDownZeroFillingFactor)
        Me.Panel13.Controls.Add(Me.Label11)
        Me.Panel13.Controls.Add(Me.NumericUpDownLaserFill)
        Me.Panel13.Controls.Add(Me.Label10)
        Me.Panel13.Controls.Add(Me.Label15)
        Me.Panel13.Controls.Add(Me.NumericUpDownCenterShift)
        Me.Panel13.Controls.Add(Me.NumericUpDownMaxWavenumber)
        Me.Panel13.Controls.Add(Me.Label6)
        Me.Panel13.Controls.Add(Me.Label9)
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.Label13)
        Me.Panel13.Controls.Add(Me.NumericUpDownGain)
        Me.Panel13.Controls.Add(Me.NumericUpDownCutpoints)
        Me.Panel13.Controls.Add(Me.NumericUpDownAverages)
        Me.Panel13.Controls.Add(Me.Label8)
        Me.Panel13.Controls.Add(Me.NumericUpDownMinWavenumber)
        Me.Panel13.Controls.Add(Me.NumericUpDownLaserWavelength)
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Controls.Add(Me.Label16)
        Me.Panel13.Controls.Add(Me.Label3)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Location = New System.Drawing.Point(12, 117)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(519, 146)
        Me.Panel13.TabIndex = 66
        '
        'ComboBoxDirection
        '
        Me.ComboBoxDirection.FormattingEnabled = True
        Me.ComboBoxDirection.Items.AddRange(New Object() {"Up", "Down", "Both"})
        Me.ComboBoxDirection.Location = New System.Drawing.Point(281, 62)
        Me.ComboBoxDirection.Name = "ComboBoxDirection"
        Me.ComboBoxDirection.Size = New System.Drawing.Size(57, 21)
        Me.ComboBoxDirection.TabIndex = 6
        '
        'ComboBoxApo
        '
        Me.ComboBoxApo.DropDownWidth = 90
        Me.ComboBoxApo.FormattingEnabled = True
        Me.ComboBoxApo.Items.AddRange(New Object() {"No apodization ", "Fejer", "Cos1", "Cos2", "Cos3", "Cos4", "Hann", "Hamming", "Blackman", "Harris1", "Harris2", "Harris3", "Harris4", "Riss", "Rieman", "Boman", "Poisson2", "Poisson3", "Poisson4", "Cauchy3", "Cauchy4", "Cauchy5", "Gauss"})
        Me.ComboBoxApo.Location = New System.Drawing.Point(281, 114)
        Me.ComboBoxApo.Name = "ComboBoxApo"
        Me.ComboBoxApo.Size = New System.Drawing.Size(57, 21)
        Me.ComboBoxApo.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(138, 15)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Acquisition parameters:"
        '
        'ComboBoxFTIRResolution
        '
        Me.ComboBoxFTIRResolution.FormattingEnabled = True
        Me.ComboBoxFTIRResolution.Items.AddRange(New Object() {"1", "2", "4", "8", "16", "32"})
        Me.ComboBoxFTIRResolution.Location = New System.Drawing.Point(447, 88)
        Me.ComboBoxFTIRResolution.Name = "ComboBoxFTIRResolution"
        Me.ComboBoxFTIRResolution.Size = New System.Drawing.Size(57, 21)
        Me.ComboBoxFTIRResolution.TabIndex = 10
        '
        'NumericUpDownZeroFillingFactor
        '
        Me.NumericUpDownZeroFillingFactor.Location = New System.Drawing.Point(447, 62)
        Me.NumericUpDownZeroFillingFactor.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownZeroFillingFactor.Name = "NumericUpDownZeroFillingFactor"
        Me.NumericUpDownZeroFillingFactor.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownZeroFillingFactor.TabIndex = 7
        Me.NumericUpDownZeroFillingFactor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(353, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Zero filling factor:"
        '
        'NumericUpDownLaserFill
        '
        Me.NumericUpDownLaserFill.Location = New System.Drawing.Point(447, 36)
        Me.NumericUpDownLaserFill.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownLaserFill.Name = "NumericUpDownLaserFill"
        Me.NumericUpDownLaserFill.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownLaserFill.TabIndex = 4
        Me.NumericUpDownLaserFill.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(353, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Laser fill:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(353, 118)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Default averages:"
        '
        'NumericUpDownCenterShift
        '
        Me.NumericUpDownCenterShift.Location = New System.Drawing.Point(281, 36)
        Me.NumericUpDownCenterShift.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.NumericUpDownCenterShift.Minimum = New Decimal(New Integer() {50000, 0, 0, -2147483648})
        Me.NumericUpDownCenterShift.Name = "NumericUpDownCenterShift"
        Me.NumericUpDownCenterShift.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownCenterShift.TabIndex = 3
        '
        'NumericUpDownMaxWavenumber
        '
        Me.NumericUpDownMaxWavenumber.Location = New System.Drawing.Point(133, 114)
        Me.NumericUpDownMaxWavenumber.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownMaxWavenumber.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NumericUpDownMaxWavenumber.Name = "NumericUpDownMaxWavenumber"
        Me.NumericUpDownMaxWavenumber.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownMaxWavenumber.TabIndex = 11
        Me.NumericUpDownMaxWavenumber.Value = New Decimal(New Integer() {7300, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(205, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Gain:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(205, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Center shift:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(205, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Apodization:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "Max. wavenumber:"
        '
        'NumericUpDownGain
        '
        Me.NumericUpDownGain.Location = New System.Drawing.Point(281, 88)
        Me.NumericUpDownGain.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownGain.Name = "NumericUpDownGain"
        Me.NumericUpDownGain.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownGain.TabIndex = 9
        '
        'NumericUpDownCutpoints
        '
        Me.NumericUpDownCutpoints.Location = New System.Drawing.Point(133, 62)
        Me.NumericUpDownCutpoints.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.NumericUpDownCutpoints.Name = "NumericUpDownCutpoints"
        Me.NumericUpDownCutpoints.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownCutpoints.TabIndex = 5
        Me.NumericUpDownCutpoints.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'NumericUpDownAverages
        '
        Me.NumericUpDownAverages.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownAverages.Location = New System.Drawing.Point(447, 114)
        Me.NumericUpDownAverages.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownAverages.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownAverages.Name = "NumericUpDownAverages"
        Me.NumericUpDownAverages.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownAverages.TabIndex = 13
        Me.NumericUpDownAverages.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Cutpoints:"
        '
        'NumericUpDownMinWavenumber
        '
        Me.NumericUpDownMinWavenumber.Location = New System.Drawing.Point(133, 88)
        Me.NumericUpDownMinWavenumber.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownMinWavenumber.Minimum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NumericUpDownMinWavenumber.Name = "NumericUpDownMinWavenumber"
        Me.NumericUpDownMinWavenumber.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownMinWavenumber.TabIndex = 8
        Me.NumericUpDownMinWavenumber.Value = New Decimal(New Integer() {450, 0, 0, 0})
        '
        'NumericUpDownLaserWavelength
        '
        Me.NumericUpDownLaserWavelength.Location = New System.Drawing.Point(133, 36)
        Me.NumericUpDownLaserWavelength.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumericUpDownLaserWavelength.Minimum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NumericUpDownLaserWavelength.Name = "NumericUpDownLaserWavelength"
        Me.NumericUpDownLaserWavelength.Size = New System.Drawing.Size(57, 20)
        Me.NumericUpDownLaserWavelength.TabIndex = 2
        Me.NumericUpDownLaserWavelength.Value = New Decimal(New Integer() {6767, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(205, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Direction(s):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(353, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Default resolution:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Laser wavelength:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Min. wavenumber:"
        '
        'CheckBoxSavGol
        '
        Me.CheckBoxSavGol.AutoSize = True
        Me.CheckBoxSavGol.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSavGol.Location = New System.Drawing.Point(133, 12)
        Me.CheckBoxSavGol.Name = "CheckBoxSavGol"
        Me.CheckBoxSavGol.Size = New System.Drawing.Size(96, 17)
        Me.CheckBoxSavGol.TabIndex = 14
        Me.CheckBoxSavGol.Text = "Savitzky-Golay"
        Me.CheckBoxSavGol.UseVisualStyleBackColor = True
        '
        'CheckBoxSpline
        '
        Me.CheckBoxSpline.AutoSize = True
        Me.CheckBoxSpline.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxSpline.Location = New System.Drawing.Point(264, 12)
        Me.CheckBoxSpline.Name = "CheckBoxSpline"
        Me.CheckBoxSpline.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxSpline.TabIndex = 15
        Me.CheckBoxSpline.Text = "Spline"
        Me.CheckBoxSpline.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Device license key:"
        '
        'TextBoxLicenseKey
        '
        Me.TextBoxLicenseKey.Location = New System.Drawing.Point(133, 60)
        Me.TextBoxLicenseKey.Name = "TextBoxLicenseKey"
        Me.TextBoxLicenseKey.Size = New System.Drawing.Size(361, 20)
        Me.TextBoxLicenseKey.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Device serial number:"
        '
        'TextBoxSerialNumber
        '
        Me.TextBoxSerialNumber.Location = New System.Drawing.Point(133, 34)
        Me.TextBoxSerialNumber.Name = "TextBoxSerialNumber"
        Me.TextBoxSerialNumber.Size = New System.Drawing.Size(109, 20)
        Me.TextBoxSerialNumber.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "MySpectra folder:"
        '
        'TextBoxMySpectraFolder
        '
        Me.TextBoxMySpectraFolder.Location = New System.Drawing.Point(133, 34)
        Me.TextBoxMySpectraFolder.Name = "TextBoxMySpectraFolder"
        Me.TextBoxMySpectraFolder.Size = New System.Drawing.Size(297, 20)
        Me.TextBoxMySpectraFolder.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(133, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(351, 12)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "MySpectra folder is a folder in your computer you can set as home for your FTIR fi" & _
    "les."
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Transparent
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.TextBoxImgFolder)
        Me.Panel15.Controls.Add(Me.Label35)
        Me.Panel15.Controls.Add(Me.CheckBoxAutoSave)
        Me.Panel15.Controls.Add(Me.Label39)
        Me.Panel15.Controls.Add(Me.Label36)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Controls.Add(Me.Label38)
        Me.Panel15.Controls.Add(Me.Button7)
        Me.Panel15.Controls.Add(Me.CheckBoxAutoConn)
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
        Me.Panel15.Location = New System.Drawing.Point(12, 316)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(519, 286)
        Me.Panel15.TabIndex = 68
        '
        'CheckBoxAutoSave
        '
        Me.CheckBoxAutoSave.AutoSize = True
        Me.CheckBoxAutoSave.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAutoSave.Location = New System.Drawing.Point(133, 225)
        Me.CheckBoxAutoSave.Name = "CheckBoxAutoSave"
        Me.CheckBoxAutoSave.Size = New System.Drawing.Size(238, 17)
        Me.CheckBoxAutoSave.TabIndex = 65
        Me.CheckBoxAutoSave.Text = "Save spectrum automatically after acquisition"
        Me.CheckBoxAutoSave.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 203)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 13)
        Me.Label39.TabIndex = 64
        Me.Label39.Text = "AutoConnect:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(16, 157)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "Screen size:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(16, 180)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 13)
        Me.Label37.TabIndex = 62
        Me.Label37.Text = "Gridlines:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(16, 226)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 61
        Me.Label38.Text = "AutoSave:"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(436, 32)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(68, 23)
        Me.Button7.TabIndex = 53
        Me.Button7.Text = "Set Current"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoConn
        '
        Me.CheckBoxAutoConn.AutoSize = True
        Me.CheckBoxAutoConn.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxAutoConn.Location = New System.Drawing.Point(133, 203)
        Me.CheckBoxAutoConn.Name = "CheckBoxAutoConn"
        Me.CheckBoxAutoConn.Size = New System.Drawing.Size(252, 17)
        Me.CheckBoxAutoConn.TabIndex = 49
        Me.CheckBoxAutoConn.Text = "Try spectrometer connection on program startup"
        Me.CheckBoxAutoConn.UseVisualStyleBackColor = True
        '
        'CheckBoxGridlines
        '
        Me.CheckBoxGridlines.AutoSize = True
        Me.CheckBoxGridlines.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxGridlines.Location = New System.Drawing.Point(133, 180)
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
        Me.Label22.Location = New System.Drawing.Point(16, 132)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Line width:"
        '
        'NumericUpDownLineWidth
        '
        Me.NumericUpDownLineWidth.Location = New System.Drawing.Point(133, 130)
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
        Me.CheckBoxMaxWin.Location = New System.Drawing.Point(133, 156)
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
        Me.Label58.Location = New System.Drawing.Point(16, 103)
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
        'CheckBoxNormalization
        '
        Me.CheckBoxNormalization.AutoSize = True
        Me.CheckBoxNormalization.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxNormalization.Location = New System.Drawing.Point(356, 12)
        Me.CheckBoxNormalization.Name = "CheckBoxNormalization"
        Me.CheckBoxNormalization.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxNormalization.TabIndex = 16
        Me.CheckBoxNormalization.Text = "Normalization"
        Me.CheckBoxNormalization.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(257, 611)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(174, 611)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.CheckBoxSavGol)
        Me.Panel1.Controls.Add(Me.CheckBoxNormalization)
        Me.Panel1.Controls.Add(Me.CheckBoxSpline)
        Me.Panel1.Location = New System.Drawing.Point(12, 269)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(519, 42)
        Me.Panel1.TabIndex = 72
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(16, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 15)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Post-Processing:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TextBoxSerialNumber)
        Me.Panel2.Controls.Add(Me.TextBoxLicenseKey)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(519, 99)
        Me.Panel2.TabIndex = 73
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(16, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 15)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Licensing:"
        '
        'TextBoxImgFolder
        '
        Me.TextBoxImgFolder.Location = New System.Drawing.Point(133, 72)
        Me.TextBoxImgFolder.Name = "TextBoxImgFolder"
        Me.TextBoxImgFolder.Size = New System.Drawing.Size(297, 20)
        Me.TextBoxImgFolder.TabIndex = 67
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 73)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 13)
        Me.Label35.TabIndex = 66
        Me.Label35.Text = "Default image folder:"
        '
        'OptionsFTIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(544, 645)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsFTIR"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences"
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.NumericUpDownZeroFillingFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLaserFill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCenterShift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMaxWavenumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCutpoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAverages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinWavenumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLaserWavelength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMySpectraFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxGridlines As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxMaxWin As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxColorTheme As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownLaserWavelength As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownCenterShift As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCutpoints As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownLaserFill As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSpline As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownMaxWavenumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownMinWavenumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownZeroFillingFactor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSavGol As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxNormalization As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAverages As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFTIRResolution As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxApo As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDirection As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAutoConn As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxImgFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
End Class
