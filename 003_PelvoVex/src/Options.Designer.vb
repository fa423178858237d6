<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.components = New System.ComponentModel.Container()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownBoxCar = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNIST = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSavGol = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCD = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSat = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSpline = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxSearchRaman = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownRSS = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxSearchPL = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxImgFolder = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxCrystalSleuth = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBoxColorTheme = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.NumericUpDownLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBoxGridlines = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoConn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoSave = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMaxWin = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.RadioButtonF = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBoxCar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRSS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ColorDialog1
        '
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(456, 300)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.NumericUpDown4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.NumericUpDown5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.NumericUpDown2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(448, 274)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "PreScan"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.CheckBoxSpline)
        Me.TabPage2.Controls.Add(Me.CheckBoxSat)
        Me.TabPage2.Controls.Add(Me.CheckBoxCCD)
        Me.TabPage2.Controls.Add(Me.CheckBoxSavGol)
        Me.TabPage2.Controls.Add(Me.CheckBoxNIST)
        Me.TabPage2.Controls.Add(Me.CheckBox3)
        Me.TabPage2.Controls.Add(Me.NumericUpDownBoxCar)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(448, 274)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Spectrometer"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.NumericUpDownRSS)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.CheckBoxSearchRaman)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(448, 274)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Raman"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button6)
        Me.TabPage4.Controls.Add(Me.CheckBoxSearchPL)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(448, 274)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "PL"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.CheckBox1)
        Me.TabPage5.Controls.Add(Me.CheckBox2)
        Me.TabPage5.Controls.Add(Me.CheckBoxMaxWin)
        Me.TabPage5.Controls.Add(Me.CheckBoxAutoSave)
        Me.TabPage5.Controls.Add(Me.CheckBoxAutoConn)
        Me.TabPage5.Controls.Add(Me.CheckBoxGridlines)
        Me.TabPage5.Controls.Add(Me.Button5)
        Me.TabPage5.Controls.Add(Me.NumericUpDownLineWidth)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.ComboBoxColorTheme)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.TextBoxCrystalSleuth)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.TextBoxImgFolder)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.TextBox4)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(448, 274)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "General"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Raman: longest exposure time (ms):"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(260, 14)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown2.TabIndex = 7
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "PL: longest exposure time (ms):"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(260, 40)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown1.TabIndex = 9
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Raman: target counts:"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(260, 66)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown3.TabIndex = 11
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "PL: target counts:"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(260, 92)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown5.TabIndex = 13
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Raman: first exposure time (ms):"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(260, 118)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown4.TabIndex = 15
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(362, 240)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "Defaults"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "License key:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(120, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(310, 20)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "BoxCar:"
        '
        'NumericUpDownBoxCar
        '
        Me.NumericUpDownBoxCar.Location = New System.Drawing.Point(120, 42)
        Me.NumericUpDownBoxCar.Name = "NumericUpDownBoxCar"
        Me.NumericUpDownBoxCar.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownBoxCar.TabIndex = 20
        Me.NumericUpDownBoxCar.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownBoxCar.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(220, 43)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox3.TabIndex = 21
        Me.CheckBox3.Text = "Show BoxCar tool"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBoxNIST
        '
        Me.CheckBoxNIST.AutoSize = True
        Me.CheckBoxNIST.Location = New System.Drawing.Point(12, 72)
        Me.CheckBoxNIST.Name = "CheckBoxNIST"
        Me.CheckBoxNIST.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxNIST.TabIndex = 22
        Me.CheckBoxNIST.Text = "Use spectral intensity correction"
        Me.CheckBoxNIST.UseVisualStyleBackColor = True
        '
        'CheckBoxSavGol
        '
        Me.CheckBoxSavGol.AutoSize = True
        Me.CheckBoxSavGol.Location = New System.Drawing.Point(12, 96)
        Me.CheckBoxSavGol.Name = "CheckBoxSavGol"
        Me.CheckBoxSavGol.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSavGol.TabIndex = 23
        Me.CheckBoxSavGol.Text = "Savitzky-Golay smoothing after FullScan"
        Me.CheckBoxSavGol.UseVisualStyleBackColor = True
        '
        'CheckBoxCCD
        '
        Me.CheckBoxCCD.AutoSize = True
        Me.CheckBoxCCD.Location = New System.Drawing.Point(12, 120)
        Me.CheckBoxCCD.Name = "CheckBoxCCD"
        Me.CheckBoxCCD.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxCCD.TabIndex = 24
        Me.CheckBoxCCD.Text = "CCD nonlinearity correction"
        Me.CheckBoxCCD.UseVisualStyleBackColor = True
        '
        'CheckBoxSat
        '
        Me.CheckBoxSat.AutoSize = True
        Me.CheckBoxSat.Location = New System.Drawing.Point(12, 144)
        Me.CheckBoxSat.Name = "CheckBoxSat"
        Me.CheckBoxSat.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSat.TabIndex = 25
        Me.CheckBoxSat.Text = "Display saturated pixels"
        Me.CheckBoxSat.UseVisualStyleBackColor = True
        '
        'CheckBoxSpline
        '
        Me.CheckBoxSpline.AutoSize = True
        Me.CheckBoxSpline.Location = New System.Drawing.Point(12, 168)
        Me.CheckBoxSpline.Name = "CheckBoxSpline"
        Me.CheckBoxSpline.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSpline.TabIndex = 26
        Me.CheckBoxSpline.Text = "Spline to integer Raman shifts after FullScan"
        Me.CheckBoxSpline.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(362, 240)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 27
        Me.Button7.Text = "Defaults"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Fingerprint zone (cmˉ¹):"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(200, 13)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(70, 20)
        Me.TextBox2.TabIndex = 29
        Me.TextBox2.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(280, 13)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.TabIndex = 30
        Me.TextBox3.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 75)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.Text = "Raman search algorithm"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 22)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton2.TabIndex = 32
        Me.RadioButton2.Text = "ADV"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 46)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton3.TabIndex = 33
        Me.RadioButton3.Text = "FDLS"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'CheckBoxSearchRaman
        '
        Me.CheckBoxSearchRaman.AutoSize = True
        Me.CheckBoxSearchRaman.Location = New System.Drawing.Point(12, 132)
        Me.CheckBoxSearchRaman.Name = "CheckBoxSearchRaman"
        Me.CheckBoxSearchRaman.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSearchRaman.TabIndex = 34
        Me.CheckBoxSearchRaman.Text = "Run the library search after a Raman AutoScan"
        Me.CheckBoxSearchRaman.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Raman search speed:"
        '
        'NumericUpDownRSS
        '
        Me.NumericUpDownRSS.Location = New System.Drawing.Point(200, 158)
        Me.NumericUpDownRSS.Name = "NumericUpDownRSS"
        Me.NumericUpDownRSS.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownRSS.TabIndex = 36
        Me.NumericUpDownRSS.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownRSS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(362, 240)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 37
        Me.Button4.Text = "Defaults"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 75)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.Text = "PL search algorithm"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton4.TabIndex = 39
        Me.RadioButton4.Text = "CO"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 46)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton1.TabIndex = 40
        Me.RadioButton1.Text = "ADV"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CheckBoxSearchPL
        '
        Me.CheckBoxSearchPL.AutoSize = True
        Me.CheckBoxSearchPL.Location = New System.Drawing.Point(12, 100)
        Me.CheckBoxSearchPL.Name = "CheckBoxSearchPL"
        Me.CheckBoxSearchPL.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSearchPL.TabIndex = 41
        Me.CheckBoxSearchPL.Text = "Run the library search after a PL AutoScan"
        Me.CheckBoxSearchPL.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(362, 240)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 42
        Me.Button6.Text = "Defaults"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "My Spectra folder:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(150, 13)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(285, 20)
        Me.TextBox4.TabIndex = 44
        Me.TextBox4.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Image folder:"
        '
        'TextBoxImgFolder
        '
        Me.TextBoxImgFolder.Location = New System.Drawing.Point(150, 39)
        Me.TextBoxImgFolder.Name = "TextBoxImgFolder"
        Me.TextBoxImgFolder.Size = New System.Drawing.Size(285, 20)
        Me.TextBoxImgFolder.TabIndex = 46
        Me.TextBoxImgFolder.Text = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "CrystalSleuth folder:"
        '
        'TextBoxCrystalSleuth
        '
        Me.TextBoxCrystalSleuth.Location = New System.Drawing.Point(150, 65)
        Me.TextBoxCrystalSleuth.Name = "TextBoxCrystalSleuth"
        Me.TextBoxCrystalSleuth.Size = New System.Drawing.Size(285, 20)
        Me.TextBoxCrystalSleuth.TabIndex = 48
        Me.TextBoxCrystalSleuth.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 13)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Color theme:"
        '
        'ComboBoxColorTheme
        '
        Me.ComboBoxColorTheme.Location = New System.Drawing.Point(150, 91)
        Me.ComboBoxColorTheme.Name = "ComboBoxColorTheme"
        Me.ComboBoxColorTheme.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxColorTheme.TabIndex = 50
        Me.ComboBoxColorTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxColorTheme.FormattingEnabled = True
        Me.ComboBoxColorTheme.Items.AddRange(New Object() {"MAGI Black", "Blue Sky", "Steel Blue", "Gray & White", "Green laser", "White"})
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(12, 120)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(100, 13)
        Me.Label68.TabIndex = 51
        Me.Label68.Text = "Line width:"
        '
        'NumericUpDownLineWidth
        '
        Me.NumericUpDownLineWidth.Location = New System.Drawing.Point(150, 118)
        Me.NumericUpDownLineWidth.Name = "NumericUpDownLineWidth"
        Me.NumericUpDownLineWidth.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownLineWidth.TabIndex = 52
        Me.NumericUpDownLineWidth.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(320, 116)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(115, 23)
        Me.Button5.TabIndex = 53
        Me.Button5.Text = "Plot color..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'CheckBoxGridlines
        '
        Me.CheckBoxGridlines.AutoSize = True
        Me.CheckBoxGridlines.Location = New System.Drawing.Point(12, 146)
        Me.CheckBoxGridlines.Name = "CheckBoxGridlines"
        Me.CheckBoxGridlines.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxGridlines.TabIndex = 54
        Me.CheckBoxGridlines.Text = "Show gridlines"
        Me.CheckBoxGridlines.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoConn
        '
        Me.CheckBoxAutoConn.AutoSize = True
        Me.CheckBoxAutoConn.Location = New System.Drawing.Point(12, 168)
        Me.CheckBoxAutoConn.Name = "CheckBoxAutoConn"
        Me.CheckBoxAutoConn.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxAutoConn.TabIndex = 55
        Me.CheckBoxAutoConn.Text = "Connect the spectrometer at start"
        Me.CheckBoxAutoConn.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoSave
        '
        Me.CheckBoxAutoSave.AutoSize = True
        Me.CheckBoxAutoSave.Location = New System.Drawing.Point(12, 190)
        Me.CheckBoxAutoSave.Name = "CheckBoxAutoSave"
        Me.CheckBoxAutoSave.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxAutoSave.TabIndex = 56
        Me.CheckBoxAutoSave.Text = "Save every spectrum automatically"
        Me.CheckBoxAutoSave.UseVisualStyleBackColor = True
        '
        'CheckBoxMaxWin
        '
        Me.CheckBoxMaxWin.AutoSize = True
        Me.CheckBoxMaxWin.Location = New System.Drawing.Point(12, 212)
        Me.CheckBoxMaxWin.Name = "CheckBoxMaxWin"
        Me.CheckBoxMaxWin.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxMaxWin.TabIndex = 57
        Me.CheckBoxMaxWin.Text = "Maximize the window at start"
        Me.CheckBoxMaxWin.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(240, 146)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox2.TabIndex = 58
        Me.CheckBox2.Text = "Require laser calibration"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(240, 168)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox1.TabIndex = 59
        Me.CheckBox1.Text = "Warn when calibration is old"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButtonF)
        Me.Panel1.Controls.Add(Me.RadioButtonC)
        Me.Panel1.Location = New System.Drawing.Point(240, 190)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 45)
        Me.Panel1.TabIndex = 60
        '
        'RadioButtonC
        '
        Me.RadioButtonC.AutoSize = True
        Me.RadioButtonC.Location = New System.Drawing.Point(0, 2)
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.Size = New System.Drawing.Size(100, 17)
        Me.RadioButtonC.TabIndex = 61
        Me.RadioButtonC.Text = "Celsius"
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'RadioButtonF
        '
        Me.RadioButtonF.AutoSize = True
        Me.RadioButtonF.Location = New System.Drawing.Point(0, 24)
        Me.RadioButtonF.Name = "RadioButtonF"
        Me.RadioButtonF.Size = New System.Drawing.Size(100, 17)
        Me.RadioButtonF.TabIndex = 62
        Me.RadioButtonF.Text = "Fahrenheit"
        Me.RadioButtonF.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(312, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 63
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(393, 320)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 64
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Options
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(480, 355)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBoxCar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRSS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
