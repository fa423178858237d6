<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEForm))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelL = New System.Windows.Forms.Label()
        Me.Labela = New System.Windows.Forms.Label()
        Me.Labelb = New System.Windows.Forms.Label()
        Me.LabelH = New System.Windows.Forms.Label()
        Me.LabelC = New System.Windows.Forms.Label()
        Me.LabelL2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LabelL2Word = New System.Windows.Forms.Label()
        Me.LabelCWord = New System.Windows.Forms.Label()
        Me.LabelHWord = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelGIATone = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LabelGIAHue = New System.Windows.Forms.Label()
        Me.LabelGIAColor = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelGIASaturation = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Black
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Location = New System.Drawing.Point(10, 79)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.PlotAreaImage = CType(resources.GetObject("ScatterGraph1.PlotAreaImage"), System.Drawing.Image)
        Me.ScatterGraph1.PlotAreaImageAlignment = NationalInstruments.UI.ImageAlignment.BottomLeft
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot2})
        Me.ScatterGraph1.Size = New System.Drawing.Size(398, 364)
        Me.ScatterGraph1.TabIndex = 17
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.White
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1.PointColor = System.Drawing.Color.Cornsilk
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        CType(Me.XAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = System.Drawing.Color.Black
        CType(Me.XAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.XAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.White
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(-100.0R, 100.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.Caption = "Count"
        Me.YAxis1.CaptionVisible = False
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        CType(Me.YAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.YAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.White
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.YAxis1.Range = New NationalInstruments.UI.Range(-100.0R, 100.0R)
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.ScatterPlot2.PointColor = System.Drawing.Color.White
        Me.ScatterPlot2.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot2.PointStyle = NationalInstruments.UI.PointStyle.SolidCircle
        Me.ScatterPlot2.XAxis = Me.XAxis1
        Me.ScatterPlot2.YAxis = Me.YAxis1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(43, 12)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(55, 17)
        Me.Label46.TabIndex = 18
        Me.Label46.Text = "CIELAB:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(45, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "L*:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(45, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "a*:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(45, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "b*:"
        '
        'LabelL
        '
        Me.LabelL.AutoSize = True
        Me.LabelL.BackColor = System.Drawing.Color.Black
        Me.LabelL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL.ForeColor = System.Drawing.Color.White
        Me.LabelL.Location = New System.Drawing.Point(71, 32)
        Me.LabelL.Name = "LabelL"
        Me.LabelL.Size = New System.Drawing.Size(11, 13)
        Me.LabelL.TabIndex = 22
        Me.LabelL.Text = "-"
        '
        'Labela
        '
        Me.Labela.AutoSize = True
        Me.Labela.BackColor = System.Drawing.Color.Black
        Me.Labela.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labela.ForeColor = System.Drawing.Color.White
        Me.Labela.Location = New System.Drawing.Point(71, 45)
        Me.Labela.Name = "Labela"
        Me.Labela.Size = New System.Drawing.Size(11, 13)
        Me.Labela.TabIndex = 23
        Me.Labela.Text = "-"
        '
        'Labelb
        '
        Me.Labelb.AutoSize = True
        Me.Labelb.BackColor = System.Drawing.Color.Black
        Me.Labelb.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelb.ForeColor = System.Drawing.Color.White
        Me.Labelb.Location = New System.Drawing.Point(71, 58)
        Me.Labelb.Name = "Labelb"
        Me.Labelb.Size = New System.Drawing.Size(11, 13)
        Me.Labelb.TabIndex = 24
        Me.Labelb.Text = "-"
        '
        'LabelH
        '
        Me.LabelH.AutoSize = True
        Me.LabelH.BackColor = System.Drawing.Color.Black
        Me.LabelH.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelH.ForeColor = System.Drawing.Color.White
        Me.LabelH.Location = New System.Drawing.Point(165, 58)
        Me.LabelH.Name = "LabelH"
        Me.LabelH.Size = New System.Drawing.Size(11, 13)
        Me.LabelH.TabIndex = 39
        Me.LabelH.Text = "-"
        '
        'LabelC
        '
        Me.LabelC.AutoSize = True
        Me.LabelC.BackColor = System.Drawing.Color.Black
        Me.LabelC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC.ForeColor = System.Drawing.Color.White
        Me.LabelC.Location = New System.Drawing.Point(165, 45)
        Me.LabelC.Name = "LabelC"
        Me.LabelC.Size = New System.Drawing.Size(11, 13)
        Me.LabelC.TabIndex = 38
        Me.LabelC.Text = "-"
        '
        'LabelL2
        '
        Me.LabelL2.AutoSize = True
        Me.LabelL2.BackColor = System.Drawing.Color.Black
        Me.LabelL2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL2.ForeColor = System.Drawing.Color.White
        Me.LabelL2.Location = New System.Drawing.Point(165, 32)
        Me.LabelL2.Name = "LabelL2"
        Me.LabelL2.Size = New System.Drawing.Size(11, 13)
        Me.LabelL2.TabIndex = 37
        Me.LabelL2.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Black
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(137, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "H:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(137, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "C:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(137, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "L:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(135, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 17)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "CIELCH:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(298, 472)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(328, 492)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 18)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(275, 449)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(124, 17)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 42
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'LabelL2Word
        '
        Me.LabelL2Word.AutoSize = True
        Me.LabelL2Word.BackColor = System.Drawing.Color.Black
        Me.LabelL2Word.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelL2Word.ForeColor = System.Drawing.Color.White
        Me.LabelL2Word.Location = New System.Drawing.Point(274, 32)
        Me.LabelL2Word.Name = "LabelL2Word"
        Me.LabelL2Word.Size = New System.Drawing.Size(11, 13)
        Me.LabelL2Word.TabIndex = 44
        Me.LabelL2Word.Text = "-"
        Me.LabelL2Word.Visible = False
        '
        'LabelCWord
        '
        Me.LabelCWord.AutoSize = True
        Me.LabelCWord.BackColor = System.Drawing.Color.Black
        Me.LabelCWord.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCWord.ForeColor = System.Drawing.Color.White
        Me.LabelCWord.Location = New System.Drawing.Point(274, 45)
        Me.LabelCWord.Name = "LabelCWord"
        Me.LabelCWord.Size = New System.Drawing.Size(11, 13)
        Me.LabelCWord.TabIndex = 45
        Me.LabelCWord.Text = "-"
        Me.LabelCWord.Visible = False
        '
        'LabelHWord
        '
        Me.LabelHWord.AutoSize = True
        Me.LabelHWord.BackColor = System.Drawing.Color.Black
        Me.LabelHWord.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHWord.ForeColor = System.Drawing.Color.White
        Me.LabelHWord.Location = New System.Drawing.Point(274, 58)
        Me.LabelHWord.Name = "LabelHWord"
        Me.LabelHWord.Size = New System.Drawing.Size(11, 13)
        Me.LabelHWord.TabIndex = 46
        Me.LabelHWord.Text = "-"
        Me.LabelHWord.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(216, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Chroma:"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Black
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(216, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Lightness:"
        Me.Label7.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(216, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Hue:"
        Me.Label12.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(414, -3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(714, 639)
        Me.PictureBox4.TabIndex = 50
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(596, 365)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(367, 92)
        Me.PictureBox5.TabIndex = 51
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(593, 167)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(372, 184)
        Me.PictureBox6.TabIndex = 52
        Me.PictureBox6.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(43, 480)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 17)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "Tone:"
        '
        'LabelGIATone
        '
        Me.LabelGIATone.AutoSize = True
        Me.LabelGIATone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGIATone.ForeColor = System.Drawing.Color.White
        Me.LabelGIATone.Location = New System.Drawing.Point(123, 480)
        Me.LabelGIATone.Name = "LabelGIATone"
        Me.LabelGIATone.Size = New System.Drawing.Size(13, 17)
        Me.LabelGIATone.TabIndex = 53
        Me.LabelGIATone.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(43, 501)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 17)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Hue:"
        '
        'LabelGIAHue
        '
        Me.LabelGIAHue.AutoSize = True
        Me.LabelGIAHue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGIAHue.ForeColor = System.Drawing.Color.White
        Me.LabelGIAHue.Location = New System.Drawing.Point(123, 501)
        Me.LabelGIAHue.Name = "LabelGIAHue"
        Me.LabelGIAHue.Size = New System.Drawing.Size(13, 17)
        Me.LabelGIAHue.TabIndex = 55
        Me.LabelGIAHue.Text = "-"
        '
        'LabelGIAColor
        '
        Me.LabelGIAColor.AutoSize = True
        Me.LabelGIAColor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGIAColor.ForeColor = System.Drawing.Color.White
        Me.LabelGIAColor.Location = New System.Drawing.Point(123, 525)
        Me.LabelGIAColor.Name = "LabelGIAColor"
        Me.LabelGIAColor.Size = New System.Drawing.Size(64, 17)
        Me.LabelGIAColor.TabIndex = 57
        Me.LabelGIAColor.Text = "GIA Color"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(43, 457)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 17)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Saturation:"
        '
        'LabelGIASaturation
        '
        Me.LabelGIASaturation.AutoSize = True
        Me.LabelGIASaturation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGIASaturation.ForeColor = System.Drawing.Color.White
        Me.LabelGIASaturation.Location = New System.Drawing.Point(123, 457)
        Me.LabelGIASaturation.Name = "LabelGIASaturation"
        Me.LabelGIASaturation.Size = New System.Drawing.Size(13, 17)
        Me.LabelGIASaturation.TabIndex = 58
        Me.LabelGIASaturation.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(441, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Hue wheel"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(732, 147)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 17)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Saturation Scale"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(742, 356)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 17)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Tone Scale"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(43, 525)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 17)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "GIA color:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(168, 576)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CIEForm
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1120, 621)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelHWord)
        Me.Controls.Add(Me.LabelCWord)
        Me.Controls.Add(Me.LabelL2Word)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LabelH)
        Me.Controls.Add(Me.LabelC)
        Me.Controls.Add(Me.LabelL2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Labelb)
        Me.Controls.Add(Me.Labela)
        Me.Controls.Add(Me.LabelL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LabelGIASaturation)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LabelGIAHue)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LabelGIATone)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LabelGIAColor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CIEForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Color analysis"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelL As System.Windows.Forms.Label
    Friend WithEvents Labela As System.Windows.Forms.Label
    Friend WithEvents Labelb As System.Windows.Forms.Label
    Friend WithEvents LabelH As System.Windows.Forms.Label
    Friend WithEvents LabelC As System.Windows.Forms.Label
    Friend WithEvents LabelL2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelL2Word As System.Windows.Forms.Label
    Friend WithEvents LabelCWord As System.Windows.Forms.Label
    Friend WithEvents LabelHWord As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelGIATone As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelGIAHue As System.Windows.Forms.Label
    Friend WithEvents LabelGIAColor As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabelGIASaturation As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
