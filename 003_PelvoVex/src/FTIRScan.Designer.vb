<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTIRScan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTIRScan))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.MaxCountCursor = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.MaximumSignal = New NationalInstruments.UI.ScatterPlot()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ScatterGraph2 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
        Me.YAxis2 = New NationalInstruments.UI.YAxis()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.LabelC = New System.Windows.Forms.Label()
        Me.LabelMin = New System.Windows.Forms.Label()
        Me.LabelMax = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelLevel = New System.Windows.Forms.Label()
        Me.LabelSig = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LabelDir = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Labeltot = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ScatterGraph3 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis3 = New NationalInstruments.UI.XAxis()
        Me.YAxis3 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot4 = New NationalInstruments.UI.ScatterPlot()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelAdjust = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Tank1 = New NationalInstruments.UI.WindowsForms.Tank()
        Me.Tank2 = New NationalInstruments.UI.WindowsForms.Tank()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton0 = New System.Windows.Forms.RadioButton()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ScatterGraph3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdjust.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tank1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tank2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.MaxCountCursor})
        Me.ScatterGraph1.Location = New System.Drawing.Point(12, 12)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.MaximumSignal})
        Me.ScatterGraph1.Size = New System.Drawing.Size(381, 282)
        Me.ScatterGraph1.TabIndex = 18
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
        Me.MaxCountCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.MaxCountCursor.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.Target
        Me.MaxCountCursor.Visible = False
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 100000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot1.LineWidth = 0.5!
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.Inverted = True
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(450.0R, 7300.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateGenericMode("G6")
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "G6")
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'MaximumSignal
        '
        Me.MaximumSignal.AntiAliased = True
        Me.MaximumSignal.FillToBaseStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.MaximumSignal.HistoryCapacity = 10000
        Me.MaximumSignal.LineColor = System.Drawing.Color.Red
        Me.MaximumSignal.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.MaximumSignal.LineWidth = 2.0!
        Me.MaximumSignal.Visible = False
        Me.MaximumSignal.XAxis = Me.XAxis1
        Me.MaximumSignal.YAxis = Me.YAxis1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(399, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 21)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Acquiring background spectrum"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(403, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Total Progress: 0%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(400, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Please keep the lid closed during the measurement..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(400, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Acquiring spectrum... please wait."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(749, 556)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(659, 556)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "ref"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'ScatterGraph2
        '
        Me.ScatterGraph2.BackColor = System.Drawing.Color.Black
        Me.ScatterGraph2.Location = New System.Drawing.Point(983, 162)
        Me.ScatterGraph2.Name = "ScatterGraph2"
        Me.ScatterGraph2.PlotAreaBorder = NationalInstruments.UI.Border.SolidBlack
        Me.ScatterGraph2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2})
        Me.ScatterGraph2.Size = New System.Drawing.Size(293, 73)
        Me.ScatterGraph2.TabIndex = 40
        Me.ScatterGraph2.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis2})
        Me.ScatterGraph2.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis2})
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.AntiAliased = True
        Me.ScatterPlot2.HistoryCapacity = 100000
        Me.ScatterPlot2.XAxis = Me.XAxis2
        Me.ScatterPlot2.YAxis = Me.YAxis2
        '
        'XAxis2
        '
        Me.XAxis2.Range = New NationalInstruments.UI.Range(600.0R, 6000.0R)
        Me.XAxis2.Visible = False
        '
        'YAxis2
        '
        Me.YAxis2.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateGenericMode("G6")
        Me.YAxis2.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        Me.YAxis2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(578, 556)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "sam"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(463, 240)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 43
        Me.Button4.Text = "Cancel"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'LabelC
        '
        Me.LabelC.AutoSize = True
        Me.LabelC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelC.Location = New System.Drawing.Point(403, 175)
        Me.LabelC.Name = "LabelC"
        Me.LabelC.Size = New System.Drawing.Size(61, 13)
        Me.LabelC.TabIndex = 44
        Me.LabelC.Text = "Initializing..."
        '
        'LabelMin
        '
        Me.LabelMin.AutoSize = True
        Me.LabelMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMin.Location = New System.Drawing.Point(93, 54)
        Me.LabelMin.Name = "LabelMin"
        Me.LabelMin.Size = New System.Drawing.Size(10, 13)
        Me.LabelMin.TabIndex = 45
        Me.LabelMin.Text = "-"
        '
        'LabelMax
        '
        Me.LabelMax.AutoSize = True
        Me.LabelMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMax.Location = New System.Drawing.Point(93, 67)
        Me.LabelMax.Name = "LabelMax"
        Me.LabelMax.Size = New System.Drawing.Size(10, 13)
        Me.LabelMax.TabIndex = 46
        Me.LabelMax.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 135)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Max signal T%:"
        '
        'LabelLevel
        '
        Me.LabelLevel.AutoSize = True
        Me.LabelLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLevel.Location = New System.Drawing.Point(92, 135)
        Me.LabelLevel.Name = "LabelLevel"
        Me.LabelLevel.Size = New System.Drawing.Size(10, 13)
        Me.LabelLevel.TabIndex = 57
        Me.LabelLevel.Text = "-"
        '
        'LabelSig
        '
        Me.LabelSig.AutoSize = True
        Me.LabelSig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSig.Location = New System.Drawing.Point(93, 122)
        Me.LabelSig.Name = "LabelSig"
        Me.LabelSig.Size = New System.Drawing.Size(10, 13)
        Me.LabelSig.TabIndex = 56
        Me.LabelSig.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Max signal:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Power spectum:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Interferometer:"
        '
        'LabelDir
        '
        Me.LabelDir.AutoSize = True
        Me.LabelDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDir.Location = New System.Drawing.Point(93, 42)
        Me.LabelDir.Name = "LabelDir"
        Me.LabelDir.Size = New System.Drawing.Size(10, 13)
        Me.LabelDir.TabIndex = 52
        Me.LabelDir.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Direction:"
        '
        'Labeltot
        '
        Me.Labeltot.AutoSize = True
        Me.Labeltot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeltot.Location = New System.Drawing.Point(93, 80)
        Me.Labeltot.Name = "Labeltot"
        Me.Labeltot.Size = New System.Drawing.Size(10, 13)
        Me.Labeltot.TabIndex = 50
        Me.Labeltot.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Tot. signal:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Max. signal:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Min. signal:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.LabelMax)
        Me.GroupBox2.Controls.Add(Me.LabelLevel)
        Me.GroupBox2.Controls.Add(Me.LabelMin)
        Me.GroupBox2.Controls.Add(Me.LabelSig)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Labeltot)
        Me.GroupBox2.Controls.Add(Me.LabelDir)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(399, 312)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(286, 177)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Latest Scan:"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(544, 240)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 60
        Me.Button5.Text = "More..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ScatterGraph3
        '
        Me.ScatterGraph3.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph3.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph3.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1})
        Me.ScatterGraph3.Location = New System.Drawing.Point(19, 305)
        Me.ScatterGraph3.Name = "ScatterGraph3"
        Me.ScatterGraph3.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot3, Me.ScatterPlot4})
        Me.ScatterGraph3.Size = New System.Drawing.Size(374, 208)
        Me.ScatterGraph3.TabIndex = 61
        Me.ScatterGraph3.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis3})
        Me.ScatterGraph3.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis3})
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.Red
        Me.XyCursor1.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyCursor1.Plot = Me.ScatterPlot3
        Me.XyCursor1.PointSize = New System.Drawing.Size(0, 0)
        Me.XyCursor1.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor1.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.XyCursor1.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.Target
        Me.XyCursor1.Visible = False
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.AntiAliased = True
        Me.ScatterPlot3.HistoryCapacity = 100000
        Me.ScatterPlot3.LineColor = System.Drawing.Color.Yellow
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot3.LineWidth = 0.5!
        Me.ScatterPlot3.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot3.XAxis = Me.XAxis3
        Me.ScatterPlot3.YAxis = Me.YAxis3
        '
        'XAxis3
        '
        Me.XAxis3.AutoMinorDivisionFrequency = 4
        Me.XAxis3.EndLabelsAlwaysVisible = False
        Me.XAxis3.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis3.MajorDivisions.GridVisible = True
        Me.XAxis3.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis3.MinorDivisions.GridVisible = True
        Me.XAxis3.Range = New NationalInstruments.UI.Range(450.0R, 7300.0R)
        '
        'YAxis3
        '
        Me.YAxis3.AutoMinorDivisionFrequency = 4
        Me.YAxis3.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateSimpleDoubleMode(0)
        Me.YAxis3.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis3.MajorDivisions.GridVisible = True
        Me.YAxis3.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0M")
        Me.YAxis3.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis3.MinorDivisions.GridVisible = True
        Me.YAxis3.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.YAxis3.Range = New NationalInstruments.UI.Range(0.0R, 15.0R)
        '
        'ScatterPlot4
        '
        Me.ScatterPlot4.AntiAliased = True
        Me.ScatterPlot4.HistoryCapacity = 100000
        Me.ScatterPlot4.LineColor = System.Drawing.Color.LimeGreen
        Me.ScatterPlot4.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot4.PointColor = System.Drawing.Color.LimeGreen
        Me.ScatterPlot4.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot4.XAxis = Me.XAxis3
        Me.ScatterPlot4.YAxis = Me.YAxis3
        '
        'PanelAdjust
        '
        Me.PanelAdjust.Controls.Add(Me.Label15)
        Me.PanelAdjust.Controls.Add(Me.Label14)
        Me.PanelAdjust.Controls.Add(Me.Label13)
        Me.PanelAdjust.Controls.Add(Me.PictureBox1)
        Me.PanelAdjust.Controls.Add(Me.PictureBox2)
        Me.PanelAdjust.Location = New System.Drawing.Point(395, 90)
        Me.PanelAdjust.Name = "PanelAdjust"
        Me.PanelAdjust.Size = New System.Drawing.Size(276, 137)
        Me.PanelAdjust.TabIndex = 63
        Me.PanelAdjust.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(171, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "DOWN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(84, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "UP"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(255, 39)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Adjust signal by turning the sample height adjustment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "knob until the highest" & _
            " signal point (red line) has been" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reached."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(45, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 104)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(140, 26)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 104)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'Tank1
        '
        Me.Tank1.Location = New System.Drawing.Point(399, 139)
        Me.Tank1.Name = "Tank1"
        Me.Tank1.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank1.ScalePosition = NationalInstruments.UI.NumericScalePosition.Right
        Me.Tank1.ScaleVisible = False
        Me.Tank1.Size = New System.Drawing.Size(288, 35)
        Me.Tank1.TabIndex = 64
        Me.Tank1.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        '
        'Tank2
        '
        Me.Tank2.Location = New System.Drawing.Point(399, 191)
        Me.Tank2.Name = "Tank2"
        Me.Tank2.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank2.ScalePosition = NationalInstruments.UI.NumericScalePosition.Right
        Me.Tank2.ScaleVisible = False
        Me.Tank2.Size = New System.Drawing.Size(288, 35)
        Me.Tank2.TabIndex = 65
        Me.Tank2.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(150, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 68
        Me.RadioButton2.Text = "T%"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(101, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton1.TabIndex = 67
        Me.RadioButton1.Text = "Abs"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton0
        '
        Me.RadioButton0.AutoSize = True
        Me.RadioButton0.Checked = True
        Me.RadioButton0.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton0.Location = New System.Drawing.Point(52, 6)
        Me.RadioButton0.Name = "RadioButton0"
        Me.RadioButton0.Size = New System.Drawing.Size(40, 16)
        Me.RadioButton0.TabIndex = 66
        Me.RadioButton0.TabStop = True
        Me.RadioButton0.Text = "Raw"
        Me.RadioButton0.UseVisualStyleBackColor = True
        Me.RadioButton0.Visible = False
        '
        'FTIRScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton0)
        Me.Controls.Add(Me.Tank2)
        Me.Controls.Add(Me.Tank1)
        Me.Controls.Add(Me.PanelAdjust)
        Me.Controls.Add(Me.ScatterGraph3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LabelC)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ScatterGraph2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FTIRScan"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scan FTIR Spectrum"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ScatterGraph3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdjust.ResumeLayout(False)
        Me.PanelAdjust.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents MaxCountCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents MaximumSignal As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ScatterGraph2 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis2 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis2 As NationalInstruments.UI.YAxis
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LabelC As System.Windows.Forms.Label
    Friend WithEvents LabelMin As System.Windows.Forms.Label
    Friend WithEvents LabelMax As System.Windows.Forms.Label
    Friend WithEvents Labeltot As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelDir As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelSig As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelLevel As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ScatterGraph3 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents XyCursor1 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis3 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis3 As NationalInstruments.UI.YAxis
    Friend WithEvents ScatterPlot4 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PanelAdjust As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Tank1 As NationalInstruments.UI.WindowsForms.Tank
    Friend WithEvents Tank2 As NationalInstruments.UI.WindowsForms.Tank
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton0 As System.Windows.Forms.RadioButton
End Class
