<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calibration2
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
        Dim AxisCustomDivision1 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision2 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision3 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision4 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision5 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision6 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision7 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision8 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision9 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision10 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision11 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision12 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision13 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision14 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision15 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision16 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision17 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision18 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision19 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision20 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision21 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision22 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision23 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision24 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision25 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision26 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision27 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision28 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision29 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision30 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision31 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision32 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision33 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision34 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision35 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision36 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision37 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision38 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision39 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision40 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision41 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision42 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision43 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision44 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision45 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision46 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision47 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision48 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision49 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision50 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision51 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision52 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision53 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision54 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision55 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision56 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision57 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision58 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision59 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision60 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision61 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision62 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim AxisCustomDivision63 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calibration2))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.CompletetdText = New NationalInstruments.UI.XYPointAnnotation()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.AlignCursor = New NationalInstruments.UI.XYCursor()
        Me.Treshold = New NationalInstruments.UI.XYCursor()
        Me.FirstDifferentialCurve = New NationalInstruments.UI.ScatterPlot()
        Me.DataPoints = New NationalInstruments.UI.ScatterPlot()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Knob1 = New NationalInstruments.UI.WindowsForms.Knob()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownExp = New System.Windows.Forms.NumericUpDown()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.LabelError = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.LabelMinimumSignalValue = New System.Windows.Forms.Label()
        Me.LabelMinimumSignal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlignCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Treshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Knob1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.CompletetdText})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1, Me.AlignCursor, Me.Treshold})
        Me.ScatterGraph1.Location = New System.Drawing.Point(514, 31)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.PlotAreaBorder = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.FirstDifferentialCurve, Me.DataPoints})
        Me.ScatterGraph1.Size = New System.Drawing.Size(444, 340)
        Me.ScatterGraph1.TabIndex = 17
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'CompletetdText
        '
        Me.CompletetdText.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.CompletetdText.ArrowLineStyle = NationalInstruments.UI.LineStyle.None
        Me.CompletetdText.Caption = "AutoAlign Completed"
        Me.CompletetdText.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 2.0!, 3.0!)
        Me.CompletetdText.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompletetdText.CaptionForeColor = System.Drawing.Color.LimeGreen
        Me.CompletetdText.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.CompletetdText.ShapeStyle = NationalInstruments.UI.ShapeStyle.None
        Me.CompletetdText.Visible = False
        Me.CompletetdText.XAxis = Me.XAxis1
        Me.CompletetdText.XPosition = 1314.2R
        Me.CompletetdText.YAxis = Me.YAxis1
        Me.CompletetdText.YPosition = 59400.0R
        '
        'XAxis1
        '
        Me.XAxis1.AutoSpacing = False
        Me.XAxis1.Caption = "Raman shift (cmˉ¹)"
        Me.XAxis1.CaptionForeColor = System.Drawing.Color.Black
        AxisCustomDivision1.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision1.GridVisible = True
        AxisCustomDivision1.TickColor = System.Drawing.Color.Black
        AxisCustomDivision1.TickLength = 1.0!
        AxisCustomDivision1.Value = 1300.8R
        AxisCustomDivision2.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision2.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision2.GridVisible = True
        AxisCustomDivision2.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision2.TickColor = System.Drawing.Color.Black
        AxisCustomDivision2.Value = 1301.8R
        AxisCustomDivision3.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision3.GridVisible = True
        AxisCustomDivision3.TickColor = System.Drawing.Color.Black
        AxisCustomDivision3.TickLength = 1.0!
        AxisCustomDivision3.Value = 1302.8R
        AxisCustomDivision4.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision4.GridVisible = True
        AxisCustomDivision4.TickColor = System.Drawing.Color.Black
        AxisCustomDivision4.TickLength = 1.0!
        AxisCustomDivision4.Value = 1303.8R
        AxisCustomDivision5.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision5.GridVisible = True
        AxisCustomDivision5.TickColor = System.Drawing.Color.Black
        AxisCustomDivision5.TickLength = 1.0!
        AxisCustomDivision5.Value = 1304.8R
        AxisCustomDivision6.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision6.GridVisible = True
        AxisCustomDivision6.TickColor = System.Drawing.Color.Black
        AxisCustomDivision6.TickLength = 1.0!
        AxisCustomDivision6.Value = 1305.8R
        AxisCustomDivision7.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision7.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision7.GridVisible = True
        AxisCustomDivision7.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision7.TickColor = System.Drawing.Color.Black
        AxisCustomDivision7.Value = 1306.8R
        AxisCustomDivision8.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision8.GridVisible = True
        AxisCustomDivision8.TickColor = System.Drawing.Color.Black
        AxisCustomDivision8.TickLength = 1.0!
        AxisCustomDivision8.Value = 1307.8R
        AxisCustomDivision9.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision9.GridVisible = True
        AxisCustomDivision9.TickColor = System.Drawing.Color.Black
        AxisCustomDivision9.TickLength = 1.0!
        AxisCustomDivision9.Value = 1308.8R
        AxisCustomDivision10.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision10.GridVisible = True
        AxisCustomDivision10.TickColor = System.Drawing.Color.Black
        AxisCustomDivision10.TickLength = 1.0!
        AxisCustomDivision10.Value = 1309.8R
        AxisCustomDivision11.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision11.GridVisible = True
        AxisCustomDivision11.TickColor = System.Drawing.Color.Black
        AxisCustomDivision11.TickLength = 1.0!
        AxisCustomDivision11.Value = 1310.8R
        AxisCustomDivision12.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision12.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision12.GridVisible = True
        AxisCustomDivision12.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision12.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision12.TickColor = System.Drawing.Color.Black
        AxisCustomDivision12.Value = 1311.8R
        AxisCustomDivision13.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision13.GridVisible = True
        AxisCustomDivision13.TickColor = System.Drawing.Color.Black
        AxisCustomDivision13.TickLength = 1.0!
        AxisCustomDivision13.Value = 1312.8R
        AxisCustomDivision14.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision14.GridVisible = True
        AxisCustomDivision14.TickColor = System.Drawing.Color.Black
        AxisCustomDivision14.TickLength = 1.0!
        AxisCustomDivision14.Value = 1313.8R
        AxisCustomDivision15.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision15.GridVisible = True
        AxisCustomDivision15.TickColor = System.Drawing.Color.Black
        AxisCustomDivision15.TickLength = 1.0!
        AxisCustomDivision15.Value = 1314.8R
        AxisCustomDivision16.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision16.GridVisible = True
        AxisCustomDivision16.TickColor = System.Drawing.Color.Black
        AxisCustomDivision16.TickLength = 1.0!
        AxisCustomDivision16.Value = 1315.8R
        AxisCustomDivision17.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision17.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision17.GridVisible = True
        AxisCustomDivision17.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision17.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision17.TickColor = System.Drawing.Color.Black
        AxisCustomDivision17.Value = 1316.8R
        AxisCustomDivision18.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision18.GridVisible = True
        AxisCustomDivision18.TickColor = System.Drawing.Color.Black
        AxisCustomDivision18.TickLength = 1.0!
        AxisCustomDivision18.Value = 1317.8R
        AxisCustomDivision19.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision19.GridVisible = True
        AxisCustomDivision19.TickColor = System.Drawing.Color.Black
        AxisCustomDivision19.TickLength = 1.0!
        AxisCustomDivision19.Value = 1318.8R
        AxisCustomDivision20.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision20.GridVisible = True
        AxisCustomDivision20.TickColor = System.Drawing.Color.Black
        AxisCustomDivision20.TickLength = 1.0!
        AxisCustomDivision20.Value = 1319.8R
        AxisCustomDivision21.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision21.GridVisible = True
        AxisCustomDivision21.TickColor = System.Drawing.Color.Black
        AxisCustomDivision21.TickLength = 1.0!
        AxisCustomDivision21.Value = 1320.8R
        AxisCustomDivision22.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision22.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision22.GridVisible = True
        AxisCustomDivision22.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision22.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision22.TickColor = System.Drawing.Color.Black
        AxisCustomDivision22.Value = 1321.8R
        AxisCustomDivision23.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision23.GridVisible = True
        AxisCustomDivision23.TickColor = System.Drawing.Color.Black
        AxisCustomDivision23.TickLength = 1.0!
        AxisCustomDivision23.Value = 1322.8R
        AxisCustomDivision24.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision24.GridVisible = True
        AxisCustomDivision24.TickColor = System.Drawing.Color.Black
        AxisCustomDivision24.TickLength = 1.0!
        AxisCustomDivision24.Value = 1323.8R
        AxisCustomDivision25.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision25.GridVisible = True
        AxisCustomDivision25.TickColor = System.Drawing.Color.Black
        AxisCustomDivision25.TickLength = 1.0!
        AxisCustomDivision25.Value = 1324.8R
        AxisCustomDivision26.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision26.GridVisible = True
        AxisCustomDivision26.TickColor = System.Drawing.Color.Black
        AxisCustomDivision26.TickLength = 1.0!
        AxisCustomDivision26.Value = 1325.8R
        AxisCustomDivision27.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision27.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision27.GridVisible = True
        AxisCustomDivision27.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision27.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision27.TickColor = System.Drawing.Color.Black
        AxisCustomDivision27.Value = 1326.8R
        AxisCustomDivision28.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision28.GridVisible = True
        AxisCustomDivision28.TickColor = System.Drawing.Color.Black
        AxisCustomDivision28.TickLength = 1.0!
        AxisCustomDivision28.Value = 1327.8R
        AxisCustomDivision29.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision29.GridVisible = True
        AxisCustomDivision29.TickColor = System.Drawing.Color.Black
        AxisCustomDivision29.TickLength = 1.0!
        AxisCustomDivision29.Value = 1328.8R
        AxisCustomDivision30.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision30.GridVisible = True
        AxisCustomDivision30.TickColor = System.Drawing.Color.Black
        AxisCustomDivision30.TickLength = 1.0!
        AxisCustomDivision30.Value = 1329.8R
        AxisCustomDivision31.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision31.GridVisible = True
        AxisCustomDivision31.LabelVisible = False
        AxisCustomDivision31.TickColor = System.Drawing.Color.Black
        AxisCustomDivision31.TickLength = 1.0!
        AxisCustomDivision31.Value = 1330.8R
        AxisCustomDivision32.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision32.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision32.GridVisible = True
        AxisCustomDivision32.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision32.TickColor = System.Drawing.Color.Black
        AxisCustomDivision32.TickLength = 10.0!
        AxisCustomDivision32.Value = 1331.8R
        AxisCustomDivision33.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision33.GridVisible = True
        AxisCustomDivision33.TickColor = System.Drawing.Color.Black
        AxisCustomDivision33.TickLength = 1.0!
        AxisCustomDivision33.Value = 1332.8R
        AxisCustomDivision34.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision34.GridVisible = True
        AxisCustomDivision34.TickColor = System.Drawing.Color.Black
        AxisCustomDivision34.TickLength = 1.0!
        AxisCustomDivision34.Value = 1333.8R
        AxisCustomDivision35.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision35.GridVisible = True
        AxisCustomDivision35.TickColor = System.Drawing.Color.Black
        AxisCustomDivision35.TickLength = 1.0!
        AxisCustomDivision35.Value = 1334.8R
        AxisCustomDivision36.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision36.GridVisible = True
        AxisCustomDivision36.TickColor = System.Drawing.Color.Black
        AxisCustomDivision36.TickLength = 1.0!
        AxisCustomDivision36.Value = 1335.8R
        AxisCustomDivision37.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision37.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision37.GridVisible = True
        AxisCustomDivision37.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision37.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision37.TickColor = System.Drawing.Color.Black
        AxisCustomDivision37.Value = 1336.8R
        AxisCustomDivision38.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision38.GridVisible = True
        AxisCustomDivision38.TickColor = System.Drawing.Color.Black
        AxisCustomDivision38.TickLength = 1.0!
        AxisCustomDivision38.Value = 1337.8R
        AxisCustomDivision39.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision39.GridVisible = True
        AxisCustomDivision39.TickColor = System.Drawing.Color.Black
        AxisCustomDivision39.TickLength = 1.0!
        AxisCustomDivision39.Value = 1338.8R
        AxisCustomDivision40.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision40.GridVisible = True
        AxisCustomDivision40.TickColor = System.Drawing.Color.Black
        AxisCustomDivision40.TickLength = 1.0!
        AxisCustomDivision40.Value = 1339.8R
        AxisCustomDivision41.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision41.GridVisible = True
        AxisCustomDivision41.TickColor = System.Drawing.Color.Black
        AxisCustomDivision41.TickLength = 1.0!
        AxisCustomDivision41.Value = 1340.8R
        AxisCustomDivision42.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision42.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision42.GridVisible = True
        AxisCustomDivision42.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision42.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision42.TickColor = System.Drawing.Color.Black
        AxisCustomDivision42.Value = 1341.8R
        AxisCustomDivision43.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision43.GridVisible = True
        AxisCustomDivision43.TickColor = System.Drawing.Color.Black
        AxisCustomDivision43.TickLength = 1.0!
        AxisCustomDivision43.Value = 1342.8R
        AxisCustomDivision44.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision44.GridVisible = True
        AxisCustomDivision44.TickColor = System.Drawing.Color.Black
        AxisCustomDivision44.TickLength = 1.0!
        AxisCustomDivision44.Value = 1343.8R
        AxisCustomDivision45.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision45.GridVisible = True
        AxisCustomDivision45.TickColor = System.Drawing.Color.Black
        AxisCustomDivision45.TickLength = 1.0!
        AxisCustomDivision45.Value = 1344.8R
        AxisCustomDivision46.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision46.GridVisible = True
        AxisCustomDivision46.TickColor = System.Drawing.Color.Black
        AxisCustomDivision46.TickLength = 1.0!
        AxisCustomDivision46.Value = 1345.8R
        AxisCustomDivision47.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision47.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision47.GridVisible = True
        AxisCustomDivision47.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision47.LabelForeColor = System.Drawing.Color.Black
        AxisCustomDivision47.TickColor = System.Drawing.Color.Black
        AxisCustomDivision47.Value = 1346.8R
        AxisCustomDivision48.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision48.GridVisible = True
        AxisCustomDivision48.TickColor = System.Drawing.Color.Black
        AxisCustomDivision48.TickLength = 1.0!
        AxisCustomDivision48.Value = 1347.8R
        AxisCustomDivision49.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision49.GridVisible = True
        AxisCustomDivision49.TickColor = System.Drawing.Color.Black
        AxisCustomDivision49.TickLength = 1.0!
        AxisCustomDivision49.Value = 1348.8R
        AxisCustomDivision50.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision50.GridVisible = True
        AxisCustomDivision50.TickColor = System.Drawing.Color.Black
        AxisCustomDivision50.TickLength = 1.0!
        AxisCustomDivision50.Value = 1349.8R
        AxisCustomDivision51.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision51.GridVisible = True
        AxisCustomDivision51.TickColor = System.Drawing.Color.Black
        AxisCustomDivision51.TickLength = 1.0!
        AxisCustomDivision51.Value = 1350.8R
        AxisCustomDivision52.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision52.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision52.GridVisible = True
        AxisCustomDivision52.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision52.TickColor = System.Drawing.Color.Black
        AxisCustomDivision52.Value = 1351.8R
        AxisCustomDivision53.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision53.GridVisible = True
        AxisCustomDivision53.TickColor = System.Drawing.Color.Black
        AxisCustomDivision53.TickLength = 1.0!
        AxisCustomDivision53.Value = 1352.8R
        AxisCustomDivision54.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision54.GridVisible = True
        AxisCustomDivision54.TickColor = System.Drawing.Color.Black
        AxisCustomDivision54.TickLength = 1.0!
        AxisCustomDivision54.Value = 1353.8R
        AxisCustomDivision55.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision55.GridVisible = True
        AxisCustomDivision55.TickColor = System.Drawing.Color.Black
        AxisCustomDivision55.TickLength = 1.0!
        AxisCustomDivision55.Value = 1354.8R
        AxisCustomDivision56.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision56.GridVisible = True
        AxisCustomDivision56.TickColor = System.Drawing.Color.Black
        AxisCustomDivision56.TickLength = 1.0!
        AxisCustomDivision56.Value = 1355.8R
        AxisCustomDivision57.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision57.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision57.GridVisible = True
        AxisCustomDivision57.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision57.TickColor = System.Drawing.Color.Black
        AxisCustomDivision57.Value = 1356.8R
        AxisCustomDivision58.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision58.GridVisible = True
        AxisCustomDivision58.TickColor = System.Drawing.Color.Black
        AxisCustomDivision58.TickLength = 1.0!
        AxisCustomDivision58.Value = 1357.8R
        AxisCustomDivision59.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision59.GridVisible = True
        AxisCustomDivision59.TickColor = System.Drawing.Color.Black
        AxisCustomDivision59.TickLength = 1.0!
        AxisCustomDivision59.Value = 1358.8R
        AxisCustomDivision60.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision60.GridVisible = True
        AxisCustomDivision60.TickColor = System.Drawing.Color.Black
        AxisCustomDivision60.TickLength = 1.0!
        AxisCustomDivision60.Value = 1359.8R
        AxisCustomDivision61.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision61.GridVisible = True
        AxisCustomDivision61.TickColor = System.Drawing.Color.Black
        AxisCustomDivision61.TickLength = 1.0!
        AxisCustomDivision61.Value = 1360.8R
        AxisCustomDivision62.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.ShowValue
        AxisCustomDivision62.GridColor = System.Drawing.Color.DarkGreen
        AxisCustomDivision62.GridVisible = True
        AxisCustomDivision62.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AxisCustomDivision62.TickColor = System.Drawing.Color.Black
        AxisCustomDivision62.Value = 1361.8R
        AxisCustomDivision63.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        AxisCustomDivision63.GridVisible = True
        AxisCustomDivision63.TickColor = System.Drawing.Color.Black
        AxisCustomDivision63.TickLength = 1.0!
        AxisCustomDivision63.Value = 1362.8R
        Me.XAxis1.CustomDivisions.AddRange(New NationalInstruments.UI.AxisCustomDivision() {AxisCustomDivision1, AxisCustomDivision2, AxisCustomDivision3, AxisCustomDivision4, AxisCustomDivision5, AxisCustomDivision6, AxisCustomDivision7, AxisCustomDivision8, AxisCustomDivision9, AxisCustomDivision10, AxisCustomDivision11, AxisCustomDivision12, AxisCustomDivision13, AxisCustomDivision14, AxisCustomDivision15, AxisCustomDivision16, AxisCustomDivision17, AxisCustomDivision18, AxisCustomDivision19, AxisCustomDivision20, AxisCustomDivision21, AxisCustomDivision22, AxisCustomDivision23, AxisCustomDivision24, AxisCustomDivision25, AxisCustomDivision26, AxisCustomDivision27, AxisCustomDivision28, AxisCustomDivision29, AxisCustomDivision30, AxisCustomDivision31, AxisCustomDivision32, AxisCustomDivision33, AxisCustomDivision34, AxisCustomDivision35, AxisCustomDivision36, AxisCustomDivision37, AxisCustomDivision38, AxisCustomDivision39, AxisCustomDivision40, AxisCustomDivision41, AxisCustomDivision42, AxisCustomDivision43, AxisCustomDivision44, AxisCustomDivision45, AxisCustomDivision46, AxisCustomDivision47, AxisCustomDivision48, AxisCustomDivision49, AxisCustomDivision50, AxisCustomDivision51, AxisCustomDivision52, AxisCustomDivision53, AxisCustomDivision54, AxisCustomDivision55, AxisCustomDivision56, AxisCustomDivision57, AxisCustomDivision58, AxisCustomDivision59, AxisCustomDivision60, AxisCustomDivision61, AxisCustomDivision62, AxisCustomDivision63})
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis1.MajorDivisions.Base = 1332.0R
        Me.XAxis1.MajorDivisions.Interval = 1.0R
        Me.XAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.White
        Me.XAxis1.MajorDivisions.LabelVisible = False
        Me.XAxis1.MajorDivisions.TickVisible = False
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(1299.8R, 1363.8R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 3
        Me.YAxis1.Caption = "Count"
        Me.YAxis1.CaptionVisible = False
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.Red
        Me.XyCursor1.HorizontalCrosshairLength = 0.0!
        Me.XyCursor1.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.XyCursor1.LabelDisplay = NationalInstruments.UI.XYCursorLabelDisplay.None
        Me.XyCursor1.Plot = Me.ScatterPlot1
        Me.XyCursor1.PointSize = New System.Drawing.Size(0, 0)
        Me.XyCursor1.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor1.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.XyCursor1.XPosition = 1331.8R
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Yellow
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'AlignCursor
        '
        Me.AlignCursor.Plot = Me.ScatterPlot1
        Me.AlignCursor.PointSize = New System.Drawing.Size(3, 3)
        Me.AlignCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.AlignCursor.Visible = False
        '
        'Treshold
        '
        Me.Treshold.Color = System.Drawing.Color.OrangeRed
        Me.Treshold.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.Treshold.Plot = Me.ScatterPlot1
        Me.Treshold.PointSize = New System.Drawing.Size(0, 0)
        Me.Treshold.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.Treshold.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.Treshold.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.Treshold.Visible = False
        Me.Treshold.YPosition = 8000.0R
        '
        'FirstDifferentialCurve
        '
        Me.FirstDifferentialCurve.AntiAliased = True
        Me.FirstDifferentialCurve.HistoryCapacity = 10000
        Me.FirstDifferentialCurve.LineColor = System.Drawing.Color.DeepSkyBlue
        Me.FirstDifferentialCurve.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.FirstDifferentialCurve.Visible = False
        Me.FirstDifferentialCurve.XAxis = Me.XAxis1
        Me.FirstDifferentialCurve.YAxis = Me.YAxis1
        '
        'DataPoints
        '
        Me.DataPoints.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.DataPoints.PointSize = New System.Drawing.Size(4, 4)
        Me.DataPoints.PointStyle = NationalInstruments.UI.PointStyle.Cross
        Me.DataPoints.Visible = False
        Me.DataPoints.XAxis = Me.XAxis1
        Me.DataPoints.YAxis = Me.YAxis1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(126, 559)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Acquiring spectrum"
        Me.Label3.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 572)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Insert the sample on the stage and close the lid."
        Me.Label1.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(182, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "Apply"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Knob1
        '
        Me.Knob1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Knob1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Knob1.KnobStyle = NationalInstruments.UI.KnobStyle.RaisedWithThinNeedle3D
        Me.Knob1.Location = New System.Drawing.Point(220, 30)
        Me.Knob1.Name = "Knob1"
        Me.Knob1.PointerColor = System.Drawing.Color.Lime
        Me.Knob1.Range = New NationalInstruments.UI.Range(531.3R, 532.7R)
        Me.Knob1.Size = New System.Drawing.Size(296, 268)
        Me.Knob1.TabIndex = 41
        Me.Knob1.Value = 532.0R
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(263, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Exposure time (ms):"
        '
        'NumericUpDownExp
        '
        Me.NumericUpDownExp.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownExp.Location = New System.Drawing.Point(116, 171)
        Me.NumericUpDownExp.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDownExp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownExp.Name = "NumericUpDownExp"
        Me.NumericUpDownExp.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownExp.TabIndex = 48
        Me.NumericUpDownExp.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(299, 313)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(141, 28)
        Me.Button3.TabIndex = 49
        Me.Button3.Text = "AutoCalibration"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.BackColor = System.Drawing.Color.Transparent
        Me.LabelID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelID.Location = New System.Drawing.Point(552, 10)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(223, 21)
        Me.LabelID.TabIndex = 84
        Me.LabelID.Text = "Diamond correctly detected"
        Me.LabelID.Visible = False
        '
        'LabelError
        '
        Me.LabelError.AutoSize = True
        Me.LabelError.BackColor = System.Drawing.Color.Transparent
        Me.LabelError.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelError.ForeColor = System.Drawing.Color.Red
        Me.LabelError.Location = New System.Drawing.Point(556, 10)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(347, 21)
        Me.LabelError.TabIndex = 85
        Me.LabelError.Text = "Diamond calibration piece was not detected"
        Me.LabelError.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 13)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Method 1: Manual calibration"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.Controls.Add(Me.LabelMinimumSignalValue)
        Me.Panel12.Controls.Add(Me.LabelMinimumSignal)
        Me.Panel12.Controls.Add(Me.Label2)
        Me.Panel12.Controls.Add(Me.Button3)
        Me.Panel12.Controls.Add(Me.Label17)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Controls.Add(Me.Label14)
        Me.Panel12.Controls.Add(Me.Label13)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.Label60)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Controls.Add(Me.NumericUpDownExp)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.Knob1)
        Me.Panel12.Location = New System.Drawing.Point(-1, 1)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(516, 357)
        Me.Panel12.TabIndex = 87
        '
        'LabelMinimumSignalValue
        '
        Me.LabelMinimumSignalValue.AutoSize = True
        Me.LabelMinimumSignalValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinimumSignalValue.Location = New System.Drawing.Point(113, 199)
        Me.LabelMinimumSignalValue.Name = "LabelMinimumSignalValue"
        Me.LabelMinimumSignalValue.Size = New System.Drawing.Size(37, 13)
        Me.LabelMinimumSignalValue.TabIndex = 95
        Me.LabelMinimumSignalValue.Text = "20000"
        Me.LabelMinimumSignalValue.Visible = False
        '
        'LabelMinimumSignal
        '
        Me.LabelMinimumSignal.AutoSize = True
        Me.LabelMinimumSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinimumSignal.Location = New System.Drawing.Point(10, 199)
        Me.LabelMinimumSignal.Name = "LabelMinimumSignal"
        Me.LabelMinimumSignal.Size = New System.Drawing.Size(81, 13)
        Me.LabelMinimumSignal.TabIndex = 94
        Me.LabelMinimumSignal.Text = "Minimum signal:"
        Me.LabelMinimumSignal.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 21)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Laser Wavelength Calibration"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 330)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(222, 12)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "clicking the AutoCalibration- button or pressing Enter."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 316)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(235, 12)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Let the system to perform a fully automatic calibration by"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 293)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(176, 13)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Method 2: Automatic calibration"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(189, 12)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "the new calibration by clicking Apply- button. "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(215, 12)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Iterare the adjustments until you are satisfied. Save"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(209, 12)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "laser wavelength adjustment by rotating the knob."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(243, 12)
        Me.Label13.TabIndex = 88
        Me.Label13.Text = "red 1331.8 cmˉ¹ line. If the peak is off-center, make a slight"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(10, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(234, 12)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "Pay attention how well the peak is distributed around the"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(10, 72)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(242, 12)
        Me.Label60.TabIndex = 55
        Me.Label60.Text = "You should see yellow diamond Raman signal in the graph."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(-19, 367)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1033, 100)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "G"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'Calibration2
        '
        Me.AcceptButton = Me.Button3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(976, 416)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.LabelError)
        Me.Controls.Add(Me.LabelID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Calibration2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laser Wavelength Calibration Tool"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlignCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Treshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Knob1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownExp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents XyCursor1 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Knob1 As NationalInstruments.UI.WindowsForms.Knob
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownExp As System.Windows.Forms.NumericUpDown
    Friend WithEvents FirstDifferentialCurve As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CompletetdText As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents AlignCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents LabelError As System.Windows.Forms.Label
    Friend WithEvents DataPoints As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Treshold As NationalInstruments.UI.XYCursor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelMinimumSignal As System.Windows.Forms.Label
    Friend WithEvents LabelMinimumSignalValue As System.Windows.Forms.Label
End Class
