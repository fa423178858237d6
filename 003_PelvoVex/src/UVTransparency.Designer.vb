<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UVTransparency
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
        Dim ScaleRangeFill1 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill2 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill3 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill4 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill5 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UVTransparency))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.Annotation = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelPass = New System.Windows.Forms.Label()
        Me.Gauge1 = New NationalInstruments.UI.WindowsForms.Gauge()
        Me.LabelInitial = New System.Windows.Forms.Label()
        Me.CheckBoxAudioSignal = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PanelRaman = New System.Windows.Forms.Panel()
        Me.PanelRamanFail = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelRamanOK = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelNotDiamond = New System.Windows.Forms.Label()
        Me.LabelDiamond = New System.Windows.Forms.Label()
        Me.PictureBoxRamanNo = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRamanYes = New System.Windows.Forms.PictureBox()
        Me.ScatterGraph2 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.XyRangeAnnotation1 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
        Me.YAxis2 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelUV = New System.Windows.Forms.Panel()
        Me.PanelUVII = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelUVIa = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelSkipped = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelNotPerfomed = New System.Windows.Forms.Label()
        Me.LabelUVFail = New System.Windows.Forms.Label()
        Me.LabelUVPass = New System.Windows.Forms.Label()
        Me.PictureBoxUVYes = New System.Windows.Forms.PictureBox()
        Me.PictureBoxUVNo = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBoxSkip = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRaman.SuspendLayout()
        Me.PanelRamanFail.SuspendLayout()
        Me.PanelRamanOK.SuspendLayout()
        CType(Me.PictureBoxRamanNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRamanYes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUV.SuspendLayout()
        Me.PanelUVII.SuspendLayout()
        Me.PanelUVIa.SuspendLayout()
        Me.PanelSkipped.SuspendLayout()
        CType(Me.PictureBoxUVYes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxUVNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.Annotation})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Location = New System.Drawing.Point(510, 69)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot3})
        Me.ScatterGraph1.Size = New System.Drawing.Size(265, 296)
        Me.ScatterGraph1.TabIndex = 31
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'Annotation
        '
        Me.Annotation.ArrowHeadAlignment = NationalInstruments.UI.BoundsAlignment.MiddleRight
        Me.Annotation.ArrowHeadSize = New System.Drawing.Size(6, 4)
        Me.Annotation.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.SolidStealth
        Me.Annotation.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.MiddleCenter
        Me.Annotation.ArrowTailSize = New System.Drawing.Size(25, 5)
        Me.Annotation.Caption = "Raman Fingerprint Zone"
        Me.Annotation.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, -45.0!)
        Me.Annotation.RangeFillColor = System.Drawing.Color.Transparent
        Me.Annotation.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.Annotation.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.Annotation.Visible = False
        Me.Annotation.XAxis = Me.XAxis1
        Me.Annotation.XRange = New NationalInstruments.UI.Range(190.0R, 1600.0R)
        Me.Annotation.YAxis = Me.YAxis1
        Me.Annotation.YRange = New NationalInstruments.UI.Range(0.0R, 53000.0R)
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.Caption = "Wavelength (nm)"
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(540.0R, 700.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.Caption = "UV Indicator intensity"
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 65000.0R)
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot1.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.ScatterPlot1.PointSize = New System.Drawing.Size(1, 1)
        Me.ScatterPlot1.PointStyle = NationalInstruments.UI.PointStyle.SolidCircle
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.HistoryCapacity = 10000
        Me.ScatterPlot3.LineColor = System.Drawing.Color.Red
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot3.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.ScatterPlot3.PointColor = System.Drawing.Color.Red
        Me.ScatterPlot3.PointSize = New System.Drawing.Size(1, 1)
        Me.ScatterPlot3.PointStyle = NationalInstruments.UI.PointStyle.SolidCircle
        Me.ScatterPlot3.XAxis = Me.XAxis1
        Me.ScatterPlot3.YAxis = Me.YAxis1
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'LabelResult
        '
        Me.LabelResult.AutoSize = True
        Me.LabelResult.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelResult.Location = New System.Drawing.Point(537, 19)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(58, 21)
        Me.LabelResult.TabIndex = 33
        Me.LabelResult.Text = "Signal"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(412, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 24)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelPass
        '
        Me.LabelPass.AutoSize = True
        Me.LabelPass.BackColor = System.Drawing.Color.Transparent
        Me.LabelPass.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPass.ForeColor = System.Drawing.Color.Green
        Me.LabelPass.Location = New System.Drawing.Point(784, 203)
        Me.LabelPass.Name = "LabelPass"
        Me.LabelPass.Size = New System.Drawing.Size(192, 30)
        Me.LabelPass.TabIndex = 36
        Me.LabelPass.Text = "PASS - Not type II"
        Me.LabelPass.Visible = False
        '
        'Gauge1
        '
        Me.Gauge1.DialColor = System.Drawing.Color.Black
        Me.Gauge1.GaugeStyle = NationalInstruments.UI.GaugeStyle.SunkenWithThinNeedle
        Me.Gauge1.Location = New System.Drawing.Point(283, 4)
        Me.Gauge1.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gauge1.MajorDivisions.LabelForeColor = System.Drawing.Color.White
        Me.Gauge1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0'%'")
        Me.Gauge1.MajorDivisions.TickColor = System.Drawing.Color.White
        Me.Gauge1.MajorDivisions.TickLength = 6.0!
        Me.Gauge1.MinorDivisions.TickColor = System.Drawing.Color.White
        Me.Gauge1.Name = "Gauge1"
        Me.Gauge1.PointerColor = System.Drawing.Color.Chartreuse
        Me.Gauge1.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        ScaleRangeFill1.Distance = -1.0!
        ScaleRangeFill1.Range = New NationalInstruments.UI.Range(0.0R, 1.0R)
        ScaleRangeFill1.Width = 3.0!
        ScaleRangeFill2.Distance = -1.0!
        ScaleRangeFill2.Range = New NationalInstruments.UI.Range(1.0R, 1.5R)
        ScaleRangeFill2.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Green, System.Drawing.Color.Yellow, 0.5R)
        ScaleRangeFill2.Width = 3.0!
        ScaleRangeFill3.Distance = -1.0!
        ScaleRangeFill3.Range = New NationalInstruments.UI.Range(1.5R, 2.0R)
        ScaleRangeFill3.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Yellow, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer)), 0.47435897435897434R)
        ScaleRangeFill3.Width = 3.0!
        ScaleRangeFill4.Distance = -1.0!
        ScaleRangeFill4.Range = New NationalInstruments.UI.Range(2.0R, 2.5R)
        ScaleRangeFill4.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.Red, 0.5R)
        ScaleRangeFill4.Width = 3.0!
        ScaleRangeFill5.Distance = -1.0!
        ScaleRangeFill5.Range = New NationalInstruments.UI.Range(2.5R, 100.0R)
        ScaleRangeFill5.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateSolidStyle(System.Drawing.Color.Red)
        ScaleRangeFill5.Width = 3.0!
        Me.Gauge1.RangeFills.AddRange(New NationalInstruments.UI.ScaleRangeFill() {ScaleRangeFill1, ScaleRangeFill2, ScaleRangeFill3, ScaleRangeFill4, ScaleRangeFill5})
        Me.Gauge1.ScaleArc = New NationalInstruments.UI.Arc(240.0!, -277.0!)
        Me.Gauge1.ScaleBaseLineVisible = True
        Me.Gauge1.ScaleType = NationalInstruments.UI.ScaleType.Linear
        Me.Gauge1.Size = New System.Drawing.Size(173, 160)
        Me.Gauge1.SpindleColor = System.Drawing.Color.Black
        Me.Gauge1.TabIndex = 38
        Me.Gauge1.ToolTipFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0'%'")
        '
        'LabelInitial
        '
        Me.LabelInitial.AutoSize = True
        Me.LabelInitial.BackColor = System.Drawing.Color.Transparent
        Me.LabelInitial.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInitial.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LabelInitial.Location = New System.Drawing.Point(165, 75)
        Me.LabelInitial.Name = "LabelInitial"
        Me.LabelInitial.Size = New System.Drawing.Size(252, 21)
        Me.LabelInitial.TabIndex = 76
        Me.LabelInitial.Text = "Please wait for self calibration..."
        Me.LabelInitial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAudioSignal
        '
        Me.CheckBoxAudioSignal.AutoSize = True
        Me.CheckBoxAudioSignal.Checked = True
        Me.CheckBoxAudioSignal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxAudioSignal.Location = New System.Drawing.Point(599, 492)
        Me.CheckBoxAudioSignal.Name = "CheckBoxAudioSignal"
        Me.CheckBoxAudioSignal.Size = New System.Drawing.Size(83, 17)
        Me.CheckBoxAudioSignal.TabIndex = 26
        Me.CheckBoxAudioSignal.Text = "Audio signal"
        Me.CheckBoxAudioSignal.UseVisualStyleBackColor = True
        Me.CheckBoxAudioSignal.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(12, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 62)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Start test"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PanelRaman
        '
        Me.PanelRaman.BackColor = System.Drawing.Color.LightGray
        Me.PanelRaman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRaman.Controls.Add(Me.PanelRamanFail)
        Me.PanelRaman.Controls.Add(Me.PanelRamanOK)
        Me.PanelRaman.Controls.Add(Me.LabelNotDiamond)
        Me.PanelRaman.Controls.Add(Me.LabelDiamond)
        Me.PanelRaman.Controls.Add(Me.PictureBoxRamanNo)
        Me.PanelRaman.Controls.Add(Me.PictureBoxRamanYes)
        Me.PanelRaman.Controls.Add(Me.ScatterGraph2)
        Me.PanelRaman.Controls.Add(Me.Label1)
        Me.PanelRaman.Location = New System.Drawing.Point(781, 55)
        Me.PanelRaman.Name = "PanelRaman"
        Me.PanelRaman.Size = New System.Drawing.Size(453, 112)
        Me.PanelRaman.TabIndex = 78
        '
        'PanelRamanFail
        '
        Me.PanelRamanFail.BackColor = System.Drawing.Color.Transparent
        Me.PanelRamanFail.Controls.Add(Me.Label3)
        Me.PanelRamanFail.Location = New System.Drawing.Point(96, 76)
        Me.PanelRamanFail.Name = "PanelRamanFail"
        Me.PanelRamanFail.Size = New System.Drawing.Size(166, 20)
        Me.PanelRamanFail.TabIndex = 90
        Me.PanelRamanFail.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(5, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 15)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Not identified as Diamond"
        '
        'PanelRamanOK
        '
        Me.PanelRamanOK.BackColor = System.Drawing.Color.Transparent
        Me.PanelRamanOK.Controls.Add(Me.Label6)
        Me.PanelRamanOK.Location = New System.Drawing.Point(96, 79)
        Me.PanelRamanOK.Name = "PanelRamanOK"
        Me.PanelRamanOK.Size = New System.Drawing.Size(166, 22)
        Me.PanelRamanOK.TabIndex = 89
        Me.PanelRamanOK.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(4, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 15)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Identified as Diamond"
        '
        'LabelNotDiamond
        '
        Me.LabelNotDiamond.AutoSize = True
        Me.LabelNotDiamond.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNotDiamond.ForeColor = System.Drawing.Color.Red
        Me.LabelNotDiamond.Location = New System.Drawing.Point(95, 32)
        Me.LabelNotDiamond.Name = "LabelNotDiamond"
        Me.LabelNotDiamond.Size = New System.Drawing.Size(72, 45)
        Me.LabelNotDiamond.TabIndex = 88
        Me.LabelNotDiamond.Text = "Fail"
        Me.LabelNotDiamond.Visible = False
        '
        'LabelDiamond
        '
        Me.LabelDiamond.AutoSize = True
        Me.LabelDiamond.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDiamond.ForeColor = System.Drawing.Color.Green
        Me.LabelDiamond.Location = New System.Drawing.Point(95, 32)
        Me.LabelDiamond.Name = "LabelDiamond"
        Me.LabelDiamond.Size = New System.Drawing.Size(85, 45)
        Me.LabelDiamond.TabIndex = 87
        Me.LabelDiamond.Text = "Pass"
        Me.LabelDiamond.Visible = False
        '
        'PictureBoxRamanNo
        '
        Me.PictureBoxRamanNo.Image = CType(resources.GetObject("PictureBoxRamanNo.Image"), System.Drawing.Image)
        Me.PictureBoxRamanNo.Location = New System.Drawing.Point(7, 35)
        Me.PictureBoxRamanNo.Name = "PictureBoxRamanNo"
        Me.PictureBoxRamanNo.Size = New System.Drawing.Size(62, 49)
        Me.PictureBoxRamanNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxRamanNo.TabIndex = 86
        Me.PictureBoxRamanNo.TabStop = False
        Me.PictureBoxRamanNo.Visible = False
        '
        'PictureBoxRamanYes
        '
        Me.PictureBoxRamanYes.Image = CType(resources.GetObject("PictureBoxRamanYes.Image"), System.Drawing.Image)
        Me.PictureBoxRamanYes.Location = New System.Drawing.Point(7, 35)
        Me.PictureBoxRamanYes.Name = "PictureBoxRamanYes"
        Me.PictureBoxRamanYes.Size = New System.Drawing.Size(62, 49)
        Me.PictureBoxRamanYes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxRamanYes.TabIndex = 85
        Me.PictureBoxRamanYes.TabStop = False
        Me.PictureBoxRamanYes.Visible = False
        '
        'ScatterGraph2
        '
        Me.ScatterGraph2.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyRangeAnnotation1})
        Me.ScatterGraph2.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.Border = NationalInstruments.UI.Border.SunkenLite
        Me.ScatterGraph2.Location = New System.Drawing.Point(279, 4)
        Me.ScatterGraph2.Name = "ScatterGraph2"
        Me.ScatterGraph2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2})
        Me.ScatterGraph2.Size = New System.Drawing.Size(169, 103)
        Me.ScatterGraph2.TabIndex = 85
        Me.ScatterGraph2.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis2})
        Me.ScatterGraph2.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis2})
        '
        'XyRangeAnnotation1
        '
        Me.XyRangeAnnotation1.ArrowHeadAlignment = NationalInstruments.UI.BoundsAlignment.MiddleRight
        Me.XyRangeAnnotation1.ArrowHeadSize = New System.Drawing.Size(6, 4)
        Me.XyRangeAnnotation1.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.SolidStealth
        Me.XyRangeAnnotation1.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.MiddleCenter
        Me.XyRangeAnnotation1.ArrowTailSize = New System.Drawing.Size(25, 5)
        Me.XyRangeAnnotation1.Caption = "Raman Fingerprint Zone"
        Me.XyRangeAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, -45.0!)
        Me.XyRangeAnnotation1.RangeFillColor = System.Drawing.Color.Transparent
        Me.XyRangeAnnotation1.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation1.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation1.Visible = False
        Me.XyRangeAnnotation1.XAxis = Me.XAxis2
        Me.XyRangeAnnotation1.XRange = New NationalInstruments.UI.Range(190.0R, 1600.0R)
        Me.XyRangeAnnotation1.YAxis = Me.YAxis2
        Me.XyRangeAnnotation1.YRange = New NationalInstruments.UI.Range(0.0R, 53000.0R)
        '
        'XAxis2
        '
        Me.XAxis2.AutoMinorDivisionFrequency = 4
        Me.XAxis2.EndLabelsAlwaysVisible = False
        Me.XAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis2.MajorDivisions.GridVisible = True
        Me.XAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis2.MinorDivisions.GridVisible = True
        Me.XAxis2.Mode = NationalInstruments.UI.AxisMode.AutoScaleExact
        Me.XAxis2.Range = New NationalInstruments.UI.Range(540.0R, 715.0R)
        Me.XAxis2.Visible = False
        '
        'YAxis2
        '
        Me.YAxis2.AutoMinorDivisionFrequency = 4
        Me.YAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis2.MajorDivisions.GridVisible = True
        Me.YAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis2.MinorDivisions.GridVisible = True
        Me.YAxis2.Range = New NationalInstruments.UI.Range(0.0R, 65000.0R)
        Me.YAxis2.Visible = False
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.AntiAliased = True
        Me.ScatterPlot2.HistoryCapacity = 10000
        Me.ScatterPlot2.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot2.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot2.XAxis = Me.XAxis2
        Me.ScatterPlot2.YAxis = Me.YAxis2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 17)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Raman fingerprint test:"
        '
        'PanelUV
        '
        Me.PanelUV.BackColor = System.Drawing.Color.LightGray
        Me.PanelUV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelUV.Controls.Add(Me.PanelUVII)
        Me.PanelUV.Controls.Add(Me.PanelUVIa)
        Me.PanelUV.Controls.Add(Me.PanelSkipped)
        Me.PanelUV.Controls.Add(Me.LabelNotPerfomed)
        Me.PanelUV.Controls.Add(Me.LabelUVFail)
        Me.PanelUV.Controls.Add(Me.Gauge1)
        Me.PanelUV.Controls.Add(Me.LabelUVPass)
        Me.PanelUV.Controls.Add(Me.PictureBoxUVYes)
        Me.PanelUV.Controls.Add(Me.PictureBoxUVNo)
        Me.PanelUV.Controls.Add(Me.Label2)
        Me.PanelUV.Location = New System.Drawing.Point(13, 132)
        Me.PanelUV.Name = "PanelUV"
        Me.PanelUV.Size = New System.Drawing.Size(453, 172)
        Me.PanelUV.TabIndex = 79
        '
        'PanelUVII
        '
        Me.PanelUVII.BackColor = System.Drawing.Color.Transparent
        Me.PanelUVII.Controls.Add(Me.Label4)
        Me.PanelUVII.Controls.Add(Me.Label15)
        Me.PanelUVII.Controls.Add(Me.Label14)
        Me.PanelUVII.Controls.Add(Me.Label13)
        Me.PanelUVII.Location = New System.Drawing.Point(7, 100)
        Me.PanelUVII.Name = "PanelUVII"
        Me.PanelUVII.Size = New System.Drawing.Size(247, 67)
        Me.PanelUVII.TabIndex = 81
        Me.PanelUVII.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(227, 15)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "The stone requires further examination"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(3, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(190, 15)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Synthetic (HPHT or CVD) diamond"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(3, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(242, 15)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Natural HPHT-treated type II or IaB diamond"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(3, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(219, 15)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Natural untreated type II or IaB diamond"
        '
        'PanelUVIa
        '
        Me.PanelUVIa.BackColor = System.Drawing.Color.Transparent
        Me.PanelUVIa.Controls.Add(Me.Label16)
        Me.PanelUVIa.Controls.Add(Me.Label5)
        Me.PanelUVIa.Location = New System.Drawing.Point(81, 82)
        Me.PanelUVIa.Name = "PanelUVIa"
        Me.PanelUVIa.Size = New System.Drawing.Size(181, 47)
        Me.PanelUVIa.TabIndex = 80
        Me.PanelUVIa.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Green
        Me.Label16.Location = New System.Drawing.Point(3, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 15)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Natural type Ia diamond"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 15)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Opaque to SWUV light"
        '
        'PanelSkipped
        '
        Me.PanelSkipped.BackColor = System.Drawing.Color.Transparent
        Me.PanelSkipped.Controls.Add(Me.Button3)
        Me.PanelSkipped.Controls.Add(Me.Label9)
        Me.PanelSkipped.Controls.Add(Me.Label7)
        Me.PanelSkipped.Controls.Add(Me.Label8)
        Me.PanelSkipped.Location = New System.Drawing.Point(41, 90)
        Me.PanelSkipped.Name = "PanelSkipped"
        Me.PanelSkipped.Size = New System.Drawing.Size(206, 77)
        Me.PanelSkipped.TabIndex = 92
        Me.PanelSkipped.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(62, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(97, 23)
        Me.Button3.TabIndex = 62
        Me.Button3.Text = "Test anyway"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(3, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 15)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "as diamond."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(3, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(208, 15)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "because the sample was not identified"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 15)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "UV transparency test was skipped"
        '
        'LabelNotPerfomed
        '
        Me.LabelNotPerfomed.AutoSize = True
        Me.LabelNotPerfomed.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNotPerfomed.ForeColor = System.Drawing.Color.DimGray
        Me.LabelNotPerfomed.Location = New System.Drawing.Point(7, 34)
        Me.LabelNotPerfomed.Name = "LabelNotPerfomed"
        Me.LabelNotPerfomed.Size = New System.Drawing.Size(247, 45)
        Me.LabelNotPerfomed.TabIndex = 91
        Me.LabelNotPerfomed.Text = "Not performed"
        Me.LabelNotPerfomed.Visible = False
        '
        'LabelUVFail
        '
        Me.LabelUVFail.AutoSize = True
        Me.LabelUVFail.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUVFail.ForeColor = System.Drawing.Color.Red
        Me.LabelUVFail.Location = New System.Drawing.Point(75, 40)
        Me.LabelUVFail.Name = "LabelUVFail"
        Me.LabelUVFail.Size = New System.Drawing.Size(81, 45)
        Me.LabelUVFail.TabIndex = 90
        Me.LabelUVFail.Text = "Fail:"
        Me.LabelUVFail.Visible = False
        '
        'LabelUVPass
        '
        Me.LabelUVPass.AutoSize = True
        Me.LabelUVPass.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUVPass.ForeColor = System.Drawing.Color.Green
        Me.LabelUVPass.Location = New System.Drawing.Point(75, 38)
        Me.LabelUVPass.Name = "LabelUVPass"
        Me.LabelUVPass.Size = New System.Drawing.Size(103, 45)
        Me.LabelUVPass.TabIndex = 89
        Me.LabelUVPass.Text = "Pass: "
        Me.LabelUVPass.Visible = False
        '
        'PictureBoxUVYes
        '
        Me.PictureBoxUVYes.Image = CType(resources.GetObject("PictureBoxUVYes.Image"), System.Drawing.Image)
        Me.PictureBoxUVYes.Location = New System.Drawing.Point(7, 38)
        Me.PictureBoxUVYes.Name = "PictureBoxUVYes"
        Me.PictureBoxUVYes.Size = New System.Drawing.Size(62, 49)
        Me.PictureBoxUVYes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxUVYes.TabIndex = 88
        Me.PictureBoxUVYes.TabStop = False
        Me.PictureBoxUVYes.Visible = False
        '
        'PictureBoxUVNo
        '
        Me.PictureBoxUVNo.Image = CType(resources.GetObject("PictureBoxUVNo.Image"), System.Drawing.Image)
        Me.PictureBoxUVNo.Location = New System.Drawing.Point(6, 38)
        Me.PictureBoxUVNo.Name = "PictureBoxUVNo"
        Me.PictureBoxUVNo.Size = New System.Drawing.Size(62, 49)
        Me.PictureBoxUVNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxUVNo.TabIndex = 87
        Me.PictureBoxUVNo.TabStop = False
        Me.PictureBoxUVNo.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 17)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Shortwave UV transparency test:"
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.Color.Black
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.Color.Black
        Me.RectangleShape1.CornerRadius = 2
        Me.RectangleShape1.Enabled = False
        Me.RectangleShape1.FillColor = System.Drawing.Color.Black
        Me.RectangleShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.RectangleShape1.Location = New System.Drawing.Point(143, -3)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(347, 42)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(485, 349)
        Me.ShapeContainer1.TabIndex = 81
        Me.ShapeContainer1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(145, 40)
        Me.PictureBox2.TabIndex = 82
        Me.PictureBox2.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(61, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 12)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "    DiaGuard™     "
        '
        'CheckBoxSkip
        '
        Me.CheckBoxSkip.AutoSize = True
        Me.CheckBoxSkip.Checked = True
        Me.CheckBoxSkip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxSkip.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSkip.Location = New System.Drawing.Point(782, 173)
        Me.CheckBoxSkip.Name = "CheckBoxSkip"
        Me.CheckBoxSkip.Size = New System.Drawing.Size(167, 17)
        Me.CheckBoxSkip.TabIndex = 83
        Me.CheckBoxSkip.TabStop = False
        Me.CheckBoxSkip.Text = "Skip Raman fingerprint test"
        Me.CheckBoxSkip.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(201, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(246, 15)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "For colorless to near colorless (D-J) diamonds"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(-22, 307)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(543, 100)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "G"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(788, 251)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 45)
        Me.Button4.TabIndex = 86
        Me.Button4.TabStop = False
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(788, 302)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 42)
        Me.Button5.TabIndex = 87
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 107)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'UVTransparency
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 349)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CheckBoxSkip)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PanelUV)
        Me.Controls.Add(Me.PanelRaman)
        Me.Controls.Add(Me.LabelPass)
        Me.Controls.Add(Me.LabelInitial)
        Me.Controls.Add(Me.CheckBoxAudioSignal)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UVTransparency"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DiaGuard™"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gauge1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRaman.ResumeLayout(False)
        Me.PanelRaman.PerformLayout()
        Me.PanelRamanFail.ResumeLayout(False)
        Me.PanelRamanFail.PerformLayout()
        Me.PanelRamanOK.ResumeLayout(False)
        Me.PanelRamanOK.PerformLayout()
        CType(Me.PictureBoxRamanNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRamanYes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUV.ResumeLayout(False)
        Me.PanelUV.PerformLayout()
        Me.PanelUVII.ResumeLayout(False)
        Me.PanelUVII.PerformLayout()
        Me.PanelUVIa.ResumeLayout(False)
        Me.PanelUVIa.PerformLayout()
        Me.PanelSkipped.ResumeLayout(False)
        Me.PanelSkipped.PerformLayout()
        CType(Me.PictureBoxUVYes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxUVNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents Annotation As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelPass As System.Windows.Forms.Label
    Friend WithEvents Gauge1 As NationalInstruments.UI.WindowsForms.Gauge
    Friend WithEvents CheckBoxAudioSignal As System.Windows.Forms.CheckBox
    Friend WithEvents LabelInitial As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PanelRaman As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelUV As System.Windows.Forms.Panel
    Friend WithEvents PanelUVII As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelUVIa As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelNotDiamond As System.Windows.Forms.Label
    Friend WithEvents LabelDiamond As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRamanNo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRamanYes As System.Windows.Forms.PictureBox
    Friend WithEvents ScatterGraph2 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents XyRangeAnnotation1 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XAxis2 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis2 As NationalInstruments.UI.YAxis
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents LabelUVFail As System.Windows.Forms.Label
    Friend WithEvents LabelUVPass As System.Windows.Forms.Label
    Friend WithEvents PictureBoxUVYes As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxUVNo As System.Windows.Forms.PictureBox
    Friend WithEvents PanelRamanOK As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelRamanFail As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelNotPerfomed As System.Windows.Forms.Label
    Friend WithEvents PanelSkipped As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSkip As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
