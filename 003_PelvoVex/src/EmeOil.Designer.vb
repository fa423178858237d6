<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmeOil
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmeOil))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.XyPointAnnotation1 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.Sample = New NationalInstruments.UI.XYPointAnnotation()
        Me.Reference = New NationalInstruments.UI.XYPointAnnotation()
        Me.FTIRPointAnnotation1 = New NationalInstruments.UI.XYPointAnnotation()
        Me.FTIRPointAnnotation2 = New NationalInstruments.UI.XYPointAnnotation()
        Me.FTIRPointAnnotation3 = New NationalInstruments.UI.XYPointAnnotation()
        Me.FTIRPointAnnotation4 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.Analyzer = New NationalInstruments.UI.XYCursor()
        Me.CursorDiamonRaman = New NationalInstruments.UI.XYCursor()
        Me.LabelCursor = New NationalInstruments.UI.XYCursor()
        Me.LocationCursor = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot5 = New NationalInstruments.UI.ScatterPlot()
        Me.ScatterPlot6 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Weight = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Substance = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Substacetype = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ScatterGraph2 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.XyPointAnnotation2 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XAxis3 = New NationalInstruments.UI.XAxis()
        Me.YAxis2 = New NationalInstruments.UI.YAxis()
        Me.XyPointAnnotation3 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyPointAnnotation4 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyPointAnnotation5 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyPointAnnotation6 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyPointAnnotation7 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyPointAnnotation8 = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyRangeAnnotation1 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation2 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation3 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation4 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyCursor2 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.XyCursor3 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor4 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor5 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor6 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.ScatterPlot4 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis4 = New NationalInstruments.UI.XAxis()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelNoEvidence = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelDisclaimer = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.PictureBoxWarning = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelIrr = New System.Windows.Forms.Label()
        Me.LabelR3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelR2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelDisclaimer.SuspendLayout()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyPointAnnotation1, Me.Sample, Me.Reference, Me.FTIRPointAnnotation1, Me.FTIRPointAnnotation2, Me.FTIRPointAnnotation3, Me.FTIRPointAnnotation4})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Caption = "Organic fillers absorption region"
        Me.ScatterGraph1.CaptionBackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.CaptionFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScatterGraph1.CaptionForeColor = System.Drawing.Color.White
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1, Me.Analyzer, Me.CursorDiamonRaman, Me.LabelCursor, Me.LocationCursor})
        Me.ScatterGraph1.InteractionMode = CType(0, NationalInstruments.UI.GraphInteractionModes)
        Me.ScatterGraph1.Location = New System.Drawing.Point(17, 74)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.PlotAreaBorder = NationalInstruments.UI.Border.Dotted
        Me.ScatterGraph1.PlotAreaImageAlignment = CType(0, NationalInstruments.UI.ImageAlignment)
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot5, Me.ScatterPlot6})
        Me.ScatterGraph1.SelectionColor = System.Drawing.Color.Aqua
        Me.ScatterGraph1.Size = New System.Drawing.Size(529, 360)
        Me.ScatterGraph1.TabIndex = 17
        Me.ScatterGraph1.UseColorGenerator = True
        Me.ScatterGraph1.Visible = False
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1, Me.XAxis2})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        Me.ScatterGraph1.ZoomAnimation = False
        '
        'XyPointAnnotation1
        '
        Me.XyPointAnnotation1.ArrowColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation1.ArrowHeadSize = New System.Drawing.Size(10, 7)
        Me.XyPointAnnotation1.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.XyPointAnnotation1.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.XyPointAnnotation1.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyPointAnnotation1.AutoHide = True
        Me.XyPointAnnotation1.Caption = "XyPointAnnotation1"
        Me.XyPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, CType(-18.0!, Single), CType(-34.0!, Single))
        Me.XyPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyPointAnnotation1.ShapeLineColor = System.Drawing.Color.Crimson
        Me.XyPointAnnotation1.ShapeSize = New System.Drawing.Size(5, 5)
        Me.XyPointAnnotation1.ShapeVisible = False
        Me.XyPointAnnotation1.ToolTipMode = CType(3, NationalInstruments.UI.AnnotationToolTipMode)
        Me.XyPointAnnotation1.Visible = False
        Me.XyPointAnnotation1.XAxis = Me.XAxis1
        Me.XyPointAnnotation1.XPosition = 1000.0R
        Me.XyPointAnnotation1.YAxis = Me.YAxis1
        Me.XyPointAnnotation1.YPosition = 60000.0R
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.Caption = "Wavenumber (cmˉ¹)"
        Me.XAxis1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.Inverted = True
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.DarkGray
        Me.XAxis1.MajorDivisions.TickColor = System.Drawing.Color.Gray
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.XAxis1.MinorDivisions.TickLength = 1.0!
        Me.XAxis1.MinorDivisions.TickVisible = True
        Me.XAxis1.Mode = CType(6, NationalInstruments.UI.AxisMode)
        Me.XAxis1.OriginLineColor = System.Drawing.Color.Gray
        Me.XAxis1.Range = New NationalInstruments.UI.Range(400.0R, 4000.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 2
        Me.YAxis1.Caption = "Absorbance"
        Me.YAxis1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.YAxis1.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateSimpleDoubleMode(0)
        Me.YAxis1.EndLabelsAlwaysVisible = False
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.DarkGray
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "F2")
        Me.YAxis1.MajorDivisions.LabelVisible = False
        Me.YAxis1.MajorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis1.MajorDivisions.TickLength = 1.0!
        Me.YAxis1.MajorDivisions.TickVisible = False
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis1.MinorDivisions.TickLength = 1.0!
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 5.0R)
        '
        'Sample
        '
        Me.Sample.ArrowVisible = False
        Me.Sample.Caption = "Sample"
        Me.Sample.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(5.0!, Single), CType(5.0!, Single))
        Me.Sample.CaptionFont = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sample.CaptionForeColor = System.Drawing.Color.Chartreuse
        Me.Sample.ShapeVisible = False
        Me.Sample.Visible = False
        Me.Sample.XAxis = Me.XAxis1
        Me.Sample.XPosition = 620.5R
        Me.Sample.YAxis = Me.YAxis1
        Me.Sample.YPosition = 60300.0R
        '
        'Reference
        '
        Me.Reference.ArrowVisible = False
        Me.Reference.Caption = "Reference"
        Me.Reference.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(5.0!, Single), CType(20.0!, Single))
        Me.Reference.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reference.ShapeVisible = False
        Me.Reference.Visible = False
        Me.Reference.XAxis = Me.XAxis1
        Me.Reference.XPosition = 620.5R
        Me.Reference.YAxis = Me.YAxis1
        Me.Reference.YPosition = 60300.0R
        '
        'FTIRPointAnnotation1
        '
        Me.FTIRPointAnnotation1.ArrowColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation1.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.FTIRPointAnnotation1.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.FTIRPointAnnotation1.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.FTIRPointAnnotation1.AutoHide = True
        Me.FTIRPointAnnotation1.Caption = "FTIRAnnotation"
        Me.FTIRPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, CType(-90.0!, Single), CType(-33.0!, Single))
        Me.FTIRPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation1.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.FTIRPointAnnotation1.ShapeLineColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation1.ShapeSize = New System.Drawing.Size(15, 15)
        Me.FTIRPointAnnotation1.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation1.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.FTIRPointAnnotation1.Visible = False
        Me.FTIRPointAnnotation1.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation1.XPosition = 1000.0R
        Me.FTIRPointAnnotation1.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation1.YPosition = 45000.0R
        '
        'FTIRPointAnnotation2
        '
        Me.FTIRPointAnnotation2.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.FTIRPointAnnotation2.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.Open
        Me.FTIRPointAnnotation2.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.FTIRPointAnnotation2.ArrowVisible = False
        Me.FTIRPointAnnotation2.AutoHide = True
        Me.FTIRPointAnnotation2.Caption = "xx"
        Me.FTIRPointAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, CType(30.0!, Single))
        Me.FTIRPointAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation2.CaptionForeColor = System.Drawing.Color.Black
        Me.FTIRPointAnnotation2.CaptionVisible = False
        Me.FTIRPointAnnotation2.CaptionZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.FTIRPointAnnotation2.ShapeFillColor = System.Drawing.Color.OrangeRed
        Me.FTIRPointAnnotation2.ShapeLineColor = System.Drawing.Color.Black
        Me.FTIRPointAnnotation2.ShapeSize = New System.Drawing.Size(4, 4)
        Me.FTIRPointAnnotation2.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation2.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.FTIRPointAnnotation2.Visible = False
        Me.FTIRPointAnnotation2.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation2.XPosition = 620.5R
        Me.FTIRPointAnnotation2.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation2.YPosition = 60300.0R
        '
        'FTIRPointAnnotation3
        '
        Me.FTIRPointAnnotation3.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.BottomCenter
        Me.FTIRPointAnnotation3.ArrowVisible = False
        Me.FTIRPointAnnotation3.AutoHide = True
        Me.FTIRPointAnnotation3.Caption = "XyPointAnnotation2"
        Me.FTIRPointAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, CType(25.0!, Single))
        Me.FTIRPointAnnotation3.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation3.CaptionVisible = False
        Me.FTIRPointAnnotation3.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation3.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.FTIRPointAnnotation3.ShapeSize = New System.Drawing.Size(2, 2)
        Me.FTIRPointAnnotation3.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.FTIRPointAnnotation3.Visible = False
        Me.FTIRPointAnnotation3.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation3.XPosition = 620.5R
        Me.FTIRPointAnnotation3.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation3.YPosition = 60300.0R
        '
        'FTIRPointAnnotation4
        '
        Me.FTIRPointAnnotation4.ArrowVisible = False
        Me.FTIRPointAnnotation4.AutoHide = True
        Me.FTIRPointAnnotation4.Caption = "XyPointAnnotation2"
        Me.FTIRPointAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, CType(25.0!, Single))
        Me.FTIRPointAnnotation4.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation4.CaptionVisible = False
        Me.FTIRPointAnnotation4.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation4.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.FTIRPointAnnotation4.ShapeSize = New System.Drawing.Size(2, 7)
        Me.FTIRPointAnnotation4.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.FTIRPointAnnotation4.Visible = False
        Me.FTIRPointAnnotation4.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation4.XPosition = 620.5R
        Me.FTIRPointAnnotation4.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation4.YPosition = 60300.0R
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.Red
        Me.XyCursor1.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyCursor1.LabelVisible = True
        Me.XyCursor1.LabelXFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "0.0")
        Me.XyCursor1.Plot = Me.ScatterPlot1
        Me.XyCursor1.PointSize = New System.Drawing.Size(10, 10)
        Me.XyCursor1.SnapMode = CType(2, NationalInstruments.UI.CursorSnapMode)
        Me.XyCursor1.Visible = False
        Me.XyCursor1.XPosition = 500.0R
        Me.XyCursor1.YPosition = 500.0R
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.FillToBaseColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ScatterPlot1.HistoryCapacity = 60000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ScatterPlot1.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot1.LineToBaseColor = System.Drawing.Color.Maroon
        Me.ScatterPlot1.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot1.SmoothUpdates = True
        Me.ScatterPlot1.ToolTipsEnabled = True
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'Analyzer
        '
        Me.Analyzer.Color = System.Drawing.Color.MidnightBlue
        Me.Analyzer.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.Analyzer.LineWidth = 2.0!
        Me.Analyzer.Plot = Me.ScatterPlot1
        Me.Analyzer.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.Analyzer.SnapMode = CType(1, NationalInstruments.UI.CursorSnapMode)
        Me.Analyzer.Visible = False
        Me.Analyzer.XPosition = 0.0R
        Me.Analyzer.YPosition = 0.0R
        '
        'CursorDiamonRaman
        '
        Me.CursorDiamonRaman.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.CursorDiamonRaman.Plot = Me.ScatterPlot1
        Me.CursorDiamonRaman.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.CursorDiamonRaman.Visible = False
        Me.CursorDiamonRaman.XPosition = 1332.0R
        '
        'LabelCursor
        '
        Me.LabelCursor.HorizontalCrosshairMode = CType(1, NationalInstruments.UI.CursorCrosshairMode)
        Me.LabelCursor.Plot = Me.ScatterPlot1
        Me.LabelCursor.VerticalCrosshairMode = CType(1, NationalInstruments.UI.CursorCrosshairMode)
        Me.LabelCursor.Visible = False
        Me.LabelCursor.XPosition = 500.0R
        Me.LabelCursor.YPosition = 500.0R
        '
        'LocationCursor
        '
        Me.LocationCursor.Color = System.Drawing.Color.Gray
        Me.LocationCursor.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.LocationCursor.LabelDisplay = CType(0, NationalInstruments.UI.XYCursorLabelDisplay)
        Me.LocationCursor.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.LocationCursor.Plot = Me.ScatterPlot1
        Me.LocationCursor.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.LocationCursor.SnapMode = CType(0, NationalInstruments.UI.CursorSnapMode)
        Me.LocationCursor.Tag = ""
        Me.LocationCursor.Visible = False
        '
        'ScatterPlot5
        '
        Me.ScatterPlot5.HistoryCapacity = 10000
        Me.ScatterPlot5.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot5.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot5.XAxis = Me.XAxis1
        Me.ScatterPlot5.YAxis = Me.YAxis1
        '
        'ScatterPlot6
        '
        Me.ScatterPlot6.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot6.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot6.XAxis = Me.XAxis1
        Me.ScatterPlot6.YAxis = Me.YAxis1
        '
        'XAxis2
        '
        Me.XAxis2.AutoMinorDivisionFrequency = 4
        Me.XAxis2.Caption = "Wavelength (nm)"
        Me.XAxis2.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.CaptionForeColor = System.Drawing.Color.White
        Me.XAxis2.CaptionPosition = CType(1, NationalInstruments.UI.XAxisPosition)
        Me.XAxis2.EndLabelsAlwaysVisible = False
        Me.XAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.MajorDivisions.LabelForeColor = System.Drawing.Color.Maroon
        Me.XAxis2.MajorDivisions.LabelVisible = False
        Me.XAxis2.MajorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis2.MajorDivisions.TickVisible = False
        Me.XAxis2.MinorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis2.MinorDivisions.TickLength = 1.0!
        Me.XAxis2.Mode = CType(6, NationalInstruments.UI.AxisMode)
        Me.XAxis2.Position = CType(1, NationalInstruments.UI.XAxisPosition)
        Me.XAxis2.Range = New NationalInstruments.UI.Range(190.0R, 4500.0R)
        Me.XAxis2.Visible = False
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.Black
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.id, Me.Weight, Me.Substance, Me.Substacetype})
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.DarkGray
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(14, 31)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Scrollable = False
        Me.ListView1.Size = New System.Drawing.Size(501, 232)
        Me.ListView1.TabIndex = 74
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'id
        '
        Me.id.Text = "id"
        Me.id.Width = 0
        '
        'Weight
        '
        Me.Weight.Text = "Match:"
        Me.Weight.Width = 80
        '
        'Substance
        '
        Me.Substance.Text = "Name:"
        Me.Substance.Width = 180
        '
        'Substacetype
        '
        Me.Substacetype.Text = "Type:"
        Me.Substacetype.Width = 223
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(12, 25)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(0, 25)
        Me.Label48.TabIndex = 75
        '
        'ScatterGraph2
        '
        Me.ScatterGraph2.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyPointAnnotation2, Me.XyPointAnnotation3, Me.XyPointAnnotation4, Me.XyPointAnnotation5, Me.XyPointAnnotation6, Me.XyPointAnnotation7, Me.XyPointAnnotation8, Me.XyRangeAnnotation1, Me.XyRangeAnnotation2, Me.XyRangeAnnotation3, Me.XyRangeAnnotation4})
        Me.ScatterGraph2.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph2.Caption = "Detected amount of filler substances"
        Me.ScatterGraph2.CaptionBackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.CaptionFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScatterGraph2.CaptionForeColor = System.Drawing.Color.Gainsboro
        Me.ScatterGraph2.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor2, Me.XyCursor3, Me.XyCursor4, Me.XyCursor5, Me.XyCursor6})
        Me.ScatterGraph2.InteractionMode = CType(0, NationalInstruments.UI.GraphInteractionModes)
        Me.ScatterGraph2.Location = New System.Drawing.Point(17, 437)
        Me.ScatterGraph2.Name = "ScatterGraph2"
        Me.ScatterGraph2.PlotAreaBorder = NationalInstruments.UI.Border.Dotted
        Me.ScatterGraph2.PlotAreaImageAlignment = CType(0, NationalInstruments.UI.ImageAlignment)
        Me.ScatterGraph2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2, Me.ScatterPlot3, Me.ScatterPlot4})
        Me.ScatterGraph2.SelectionColor = System.Drawing.Color.Aqua
        Me.ScatterGraph2.Size = New System.Drawing.Size(529, 385)
        Me.ScatterGraph2.TabIndex = 76
        Me.ScatterGraph2.UseColorGenerator = True
        Me.ScatterGraph2.Visible = False
        Me.ScatterGraph2.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis3, Me.XAxis4})
        Me.ScatterGraph2.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis2})
        Me.ScatterGraph2.ZoomAnimation = False
        '
        'XyPointAnnotation2
        '
        Me.XyPointAnnotation2.ArrowColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation2.ArrowHeadSize = New System.Drawing.Size(10, 7)
        Me.XyPointAnnotation2.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.XyPointAnnotation2.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.XyPointAnnotation2.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyPointAnnotation2.AutoHide = True
        Me.XyPointAnnotation2.Caption = "XyPointAnnotation1"
        Me.XyPointAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, CType(-18.0!, Single), CType(-34.0!, Single))
        Me.XyPointAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyPointAnnotation2.ShapeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyPointAnnotation2.ShapeLineColor = System.Drawing.Color.Crimson
        Me.XyPointAnnotation2.ShapeSize = New System.Drawing.Size(5, 5)
        Me.XyPointAnnotation2.ShapeVisible = False
        Me.XyPointAnnotation2.ToolTipMode = CType(3, NationalInstruments.UI.AnnotationToolTipMode)
        Me.XyPointAnnotation2.Visible = False
        Me.XyPointAnnotation2.XAxis = Me.XAxis3
        Me.XyPointAnnotation2.XPosition = 1000.0R
        Me.XyPointAnnotation2.YAxis = Me.YAxis2
        Me.XyPointAnnotation2.YPosition = 60000.0R
        '
        'XAxis3
        '
        Me.XAxis3.AutoMinorDivisionFrequency = 4
        Me.XAxis3.Caption = "Wavenumber (cmˉ¹)"
        Me.XAxis3.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis3.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XAxis3.Inverted = True
        Me.XAxis3.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis3.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis3.MajorDivisions.LabelForeColor = System.Drawing.Color.DarkGray
        Me.XAxis3.MajorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.XAxis3.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis3.MinorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.XAxis3.MinorDivisions.TickLength = 1.0!
        Me.XAxis3.MinorDivisions.TickVisible = True
        Me.XAxis3.Mode = CType(6, NationalInstruments.UI.AxisMode)
        Me.XAxis3.OriginLineColor = System.Drawing.Color.Gray
        Me.XAxis3.Range = New NationalInstruments.UI.Range(2000.0R, 4000.0R)
        '
        'YAxis2
        '
        Me.YAxis2.BaseLineColor = System.Drawing.Color.Black
        Me.YAxis2.Caption = "Normalized Transmission"
        Me.YAxis2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.YAxis2.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateSimpleDoubleMode(0)
        Me.YAxis2.EndLabelsAlwaysVisible = False
        Me.YAxis2.Inverted = True
        Me.YAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis2.MajorDivisions.LabelForeColor = System.Drawing.Color.DarkGray
        Me.YAxis2.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "F0")
        Me.YAxis2.MajorDivisions.LabelVisible = False
        Me.YAxis2.MajorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis2.MajorDivisions.TickLength = 1.0!
        Me.YAxis2.MajorDivisions.TickVisible = False
        Me.YAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis2.MinorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis2.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        '
        'XyPointAnnotation3
        '
        Me.XyPointAnnotation3.ArrowVisible = False
        Me.XyPointAnnotation3.Caption = "Sample"
        Me.XyPointAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(5.0!, Single), CType(5.0!, Single))
        Me.XyPointAnnotation3.CaptionFont = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation3.CaptionForeColor = System.Drawing.Color.Chartreuse
        Me.XyPointAnnotation3.ShapeVisible = False
        Me.XyPointAnnotation3.Visible = False
        Me.XyPointAnnotation3.XAxis = Me.XAxis3
        Me.XyPointAnnotation3.XPosition = 620.5R
        Me.XyPointAnnotation3.YAxis = Me.YAxis2
        Me.XyPointAnnotation3.YPosition = 60300.0R
        '
        'XyPointAnnotation4
        '
        Me.XyPointAnnotation4.ArrowVisible = False
        Me.XyPointAnnotation4.Caption = "Reference"
        Me.XyPointAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(5.0!, Single), CType(20.0!, Single))
        Me.XyPointAnnotation4.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation4.ShapeVisible = False
        Me.XyPointAnnotation4.Visible = False
        Me.XyPointAnnotation4.XAxis = Me.XAxis3
        Me.XyPointAnnotation4.XPosition = 620.5R
        Me.XyPointAnnotation4.YAxis = Me.YAxis2
        Me.XyPointAnnotation4.YPosition = 60300.0R
        '
        'XyPointAnnotation5
        '
        Me.XyPointAnnotation5.ArrowColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation5.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.XyPointAnnotation5.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.XyPointAnnotation5.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.XyPointAnnotation5.AutoHide = True
        Me.XyPointAnnotation5.Caption = "FTIRAnnotation"
        Me.XyPointAnnotation5.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, CType(-90.0!, Single), CType(-33.0!, Single))
        Me.XyPointAnnotation5.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation5.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation5.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.XyPointAnnotation5.ShapeLineColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation5.ShapeSize = New System.Drawing.Size(9, 9)
        Me.XyPointAnnotation5.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.XyPointAnnotation5.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.XyPointAnnotation5.Visible = False
        Me.XyPointAnnotation5.XAxis = Me.XAxis3
        Me.XyPointAnnotation5.XPosition = 1000.0R
        Me.XyPointAnnotation5.YAxis = Me.YAxis2
        Me.XyPointAnnotation5.YPosition = 45000.0R
        '
        'XyPointAnnotation6
        '
        Me.XyPointAnnotation6.ArrowColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation6.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.XyPointAnnotation6.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.XyPointAnnotation6.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.XyPointAnnotation6.AutoHide = True
        Me.XyPointAnnotation6.Caption = "FTIRAnnotationSmall"
        Me.XyPointAnnotation6.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, CType(-90.0!, Single), CType(-33.0!, Single))
        Me.XyPointAnnotation6.CaptionFont = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation6.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation6.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.XyPointAnnotation6.ShapeLineColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation6.ShapeSize = New System.Drawing.Size(6, 6)
        Me.XyPointAnnotation6.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.XyPointAnnotation6.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.XyPointAnnotation6.Visible = False
        Me.XyPointAnnotation6.XAxis = Me.XAxis3
        Me.XyPointAnnotation6.XPosition = 620.5R
        Me.XyPointAnnotation6.YAxis = Me.YAxis2
        Me.XyPointAnnotation6.YPosition = 60300.0R
        '
        'XyPointAnnotation7
        '
        Me.XyPointAnnotation7.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.BottomCenter
        Me.XyPointAnnotation7.ArrowVisible = False
        Me.XyPointAnnotation7.AutoHide = True
        Me.XyPointAnnotation7.Caption = "XyPointAnnotation2"
        Me.XyPointAnnotation7.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, CType(25.0!, Single))
        Me.XyPointAnnotation7.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation7.CaptionVisible = False
        Me.XyPointAnnotation7.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation7.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyPointAnnotation7.ShapeSize = New System.Drawing.Size(2, 2)
        Me.XyPointAnnotation7.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.XyPointAnnotation7.Visible = False
        Me.XyPointAnnotation7.XAxis = Me.XAxis3
        Me.XyPointAnnotation7.XPosition = 620.5R
        Me.XyPointAnnotation7.YAxis = Me.YAxis2
        Me.XyPointAnnotation7.YPosition = 60300.0R
        '
        'XyPointAnnotation8
        '
        Me.XyPointAnnotation8.ArrowVisible = False
        Me.XyPointAnnotation8.AutoHide = True
        Me.XyPointAnnotation8.Caption = "XyPointAnnotation2"
        Me.XyPointAnnotation8.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, CType(25.0!, Single))
        Me.XyPointAnnotation8.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation8.CaptionVisible = False
        Me.XyPointAnnotation8.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation8.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyPointAnnotation8.ShapeSize = New System.Drawing.Size(2, 7)
        Me.XyPointAnnotation8.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.XyPointAnnotation8.Visible = False
        Me.XyPointAnnotation8.XAxis = Me.XAxis3
        Me.XyPointAnnotation8.XPosition = 620.5R
        Me.XyPointAnnotation8.YAxis = Me.YAxis2
        Me.XyPointAnnotation8.YPosition = 60300.0R
        '
        'XyRangeAnnotation1
        '
        Me.XyRangeAnnotation1.ArrowVisible = False
        Me.XyRangeAnnotation1.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyRangeAnnotation1.Caption = "None"
        Me.XyRangeAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(4.0!, Single), CType(278.0!, Single))
        Me.XyRangeAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation1.RangeFillColor = System.Drawing.Color.ForestGreen
        Me.XyRangeAnnotation1.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation1.RangeLineColor = System.Drawing.Color.Gray
        Me.XyRangeAnnotation1.RangeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyRangeAnnotation1.XAxis = Me.XAxis3
        Me.XyRangeAnnotation1.XRange = New NationalInstruments.UI.Range(2000.0R, 4000.0R)
        Me.XyRangeAnnotation1.YAxis = Me.YAxis2
        Me.XyRangeAnnotation1.YRange = New NationalInstruments.UI.Range(90.0R, 100.0R)
        '
        'XyRangeAnnotation2
        '
        Me.XyRangeAnnotation2.ArrowVisible = False
        Me.XyRangeAnnotation2.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyRangeAnnotation2.Caption = "Minor"
        Me.XyRangeAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(4.0!, Single), CType(233.0!, Single))
        Me.XyRangeAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation2.RangeFillColor = System.Drawing.Color.OliveDrab
        Me.XyRangeAnnotation2.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation2.RangeLineColor = System.Drawing.Color.Gray
        Me.XyRangeAnnotation2.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation2.XAxis = Me.XAxis3
        Me.XyRangeAnnotation2.XRange = New NationalInstruments.UI.Range(2000.0R, 4000.0R)
        Me.XyRangeAnnotation2.YAxis = Me.YAxis2
        Me.XyRangeAnnotation2.YRange = New NationalInstruments.UI.Range(75.0R, 90.0R)
        '
        'XyRangeAnnotation3
        '
        Me.XyRangeAnnotation3.ArrowVisible = False
        Me.XyRangeAnnotation3.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyRangeAnnotation3.Caption = "Moderate"
        Me.XyRangeAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(4.0!, Single), CType(172.0!, Single))
        Me.XyRangeAnnotation3.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation3.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation3.RangeFillColor = System.Drawing.Color.Olive
        Me.XyRangeAnnotation3.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation3.RangeLineColor = System.Drawing.Color.Gray
        Me.XyRangeAnnotation3.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation3.XAxis = Me.XAxis3
        Me.XyRangeAnnotation3.XRange = New NationalInstruments.UI.Range(2000.0R, 4000.0R)
        Me.XyRangeAnnotation3.YAxis = Me.YAxis2
        Me.XyRangeAnnotation3.YRange = New NationalInstruments.UI.Range(55.0R, 75.0R)
        '
        'XyRangeAnnotation4
        '
        Me.XyRangeAnnotation4.ArrowVisible = False
        Me.XyRangeAnnotation4.Caption = "Significant"
        Me.XyRangeAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, CType(4.0!, Single), CType(16.0!, Single))
        Me.XyRangeAnnotation4.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation4.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation4.CaptionZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyRangeAnnotation4.RangeFillColor = System.Drawing.Color.DarkRed
        Me.XyRangeAnnotation4.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation4.RangeLineColor = System.Drawing.Color.Gray
        Me.XyRangeAnnotation4.RangeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyRangeAnnotation4.XAxis = Me.XAxis3
        Me.XyRangeAnnotation4.XRange = New NationalInstruments.UI.Range(2000.0R, 4000.0R)
        Me.XyRangeAnnotation4.YAxis = Me.YAxis2
        Me.XyRangeAnnotation4.YRange = New NationalInstruments.UI.Range(0.0R, 55.0R)
        '
        'XyCursor2
        '
        Me.XyCursor2.Color = System.Drawing.Color.Red
        Me.XyCursor2.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyCursor2.LabelVisible = True
        Me.XyCursor2.LabelXFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "0.0")
        Me.XyCursor2.Plot = Me.ScatterPlot2
        Me.XyCursor2.PointSize = New System.Drawing.Size(10, 10)
        Me.XyCursor2.SnapMode = CType(2, NationalInstruments.UI.CursorSnapMode)
        Me.XyCursor2.Visible = False
        Me.XyCursor2.XPosition = 500.0R
        Me.XyCursor2.YPosition = 500.0R
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.AntiAliased = True
        Me.ScatterPlot2.FillToBaseColor = System.Drawing.Color.DarkRed
        Me.ScatterPlot2.FillToBaseStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.ScatterPlot2.HistoryCapacity = 60000
        Me.ScatterPlot2.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot2.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot2.PointColor = System.Drawing.Color.YellowGreen
        Me.ScatterPlot2.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot2.SmoothUpdates = True
        Me.ScatterPlot2.ToolTipsEnabled = True
        Me.ScatterPlot2.XAxis = Me.XAxis3
        Me.ScatterPlot2.YAxis = Me.YAxis2
        '
        'XyCursor3
        '
        Me.XyCursor3.Color = System.Drawing.Color.MidnightBlue
        Me.XyCursor3.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.XyCursor3.LineWidth = 2.0!
        Me.XyCursor3.Plot = Me.ScatterPlot2
        Me.XyCursor3.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor3.SnapMode = CType(1, NationalInstruments.UI.CursorSnapMode)
        Me.XyCursor3.Visible = False
        Me.XyCursor3.XPosition = 0.0R
        Me.XyCursor3.YPosition = 0.0R
        '
        'XyCursor4
        '
        Me.XyCursor4.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.XyCursor4.Plot = Me.ScatterPlot2
        Me.XyCursor4.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor4.Visible = False
        Me.XyCursor4.XPosition = 1332.0R
        '
        'XyCursor5
        '
        Me.XyCursor5.HorizontalCrosshairMode = CType(1, NationalInstruments.UI.CursorCrosshairMode)
        Me.XyCursor5.Plot = Me.ScatterPlot2
        Me.XyCursor5.VerticalCrosshairMode = CType(1, NationalInstruments.UI.CursorCrosshairMode)
        Me.XyCursor5.Visible = False
        Me.XyCursor5.XPosition = 500.0R
        Me.XyCursor5.YPosition = 500.0R
        '
        'XyCursor6
        '
        Me.XyCursor6.Color = System.Drawing.Color.Gray
        Me.XyCursor6.HorizontalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.XyCursor6.LabelDisplay = CType(0, NationalInstruments.UI.XYCursorLabelDisplay)
        Me.XyCursor6.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyCursor6.Plot = Me.ScatterPlot2
        Me.XyCursor6.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor6.SnapMode = CType(0, NationalInstruments.UI.CursorSnapMode)
        Me.XyCursor6.Tag = ""
        Me.XyCursor6.Visible = False
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.HistoryCapacity = 10000
        Me.ScatterPlot3.LineColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ScatterPlot3.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot3.XAxis = Me.XAxis3
        Me.ScatterPlot3.YAxis = Me.YAxis2
        '
        'ScatterPlot4
        '
        Me.ScatterPlot4.HistoryCapacity = 10000
        Me.ScatterPlot4.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot4.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot4.XAxis = Me.XAxis3
        Me.ScatterPlot4.YAxis = Me.YAxis2
        '
        'XAxis4
        '
        Me.XAxis4.AutoMinorDivisionFrequency = 4
        Me.XAxis4.Caption = "Wavelength (nm)"
        Me.XAxis4.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis4.CaptionForeColor = System.Drawing.Color.White
        Me.XAxis4.CaptionPosition = CType(1, NationalInstruments.UI.XAxisPosition)
        Me.XAxis4.EndLabelsAlwaysVisible = False
        Me.XAxis4.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis4.MajorDivisions.LabelForeColor = System.Drawing.Color.Maroon
        Me.XAxis4.MajorDivisions.LabelVisible = False
        Me.XAxis4.MajorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis4.MajorDivisions.TickVisible = False
        Me.XAxis4.MinorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis4.MinorDivisions.TickLength = 1.0!
        Me.XAxis4.Mode = CType(6, NationalInstruments.UI.AxisMode)
        Me.XAxis4.Position = CType(1, NationalInstruments.UI.XAxisPosition)
        Me.XAxis4.Range = New NationalInstruments.UI.Range(190.0R, 4500.0R)
        Me.XAxis4.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelNoEvidence)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Location = New System.Drawing.Point(560, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(533, 278)
        Me.Panel1.TabIndex = 77
        Me.Panel1.Visible = False
        '
        'LabelNoEvidence
        '
        Me.LabelNoEvidence.AutoSize = True
        Me.LabelNoEvidence.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoEvidence.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelNoEvidence.Location = New System.Drawing.Point(173, 113)
        Me.LabelNoEvidence.Name = "LabelNoEvidence"
        Me.LabelNoEvidence.Size = New System.Drawing.Size(158, 42)
        Me.LabelNoEvidence.TabIndex = 82
        Me.LabelNoEvidence.Text = "No organic filler" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "substances identified."
        Me.LabelNoEvidence.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelNoEvidence.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(278, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 17)
        Me.Label13.TabIndex = 81
        Me.Label13.Text = "Type"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label12.Location = New System.Drawing.Point(98, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 17)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label6.Location = New System.Drawing.Point(19, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 17)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "Match"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(718, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 21)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Best matching filler candidates"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(790, 441)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Results"
        Me.Label2.Visible = False
        '
        'PanelDisclaimer
        '
        Me.PanelDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.PanelDisclaimer.Controls.Add(Me.CheckBox2)
        Me.PanelDisclaimer.Controls.Add(Me.PictureBoxWarning)
        Me.PanelDisclaimer.Controls.Add(Me.CheckBox1)
        Me.PanelDisclaimer.Controls.Add(Me.Label9)
        Me.PanelDisclaimer.Controls.Add(Me.Label19)
        Me.PanelDisclaimer.Location = New System.Drawing.Point(1099, 74)
        Me.PanelDisclaimer.Name = "PanelDisclaimer"
        Me.PanelDisclaimer.Size = New System.Drawing.Size(686, 558)
        Me.PanelDisclaimer.TabIndex = 85
        Me.PanelDisclaimer.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(267, 506)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(287, 24)
        Me.CheckBox2.TabIndex = 97
        Me.CheckBox2.Text = "I have no clue what the above means"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'PictureBoxWarning
        '
        Me.PictureBoxWarning.Image = CType(resources.GetObject("PictureBoxWarning.Image"), System.Drawing.Image)
        Me.PictureBoxWarning.Location = New System.Drawing.Point(220, 57)
        Me.PictureBoxWarning.Name = "PictureBoxWarning"
        Me.PictureBoxWarning.Size = New System.Drawing.Size(26, 24)
        Me.PictureBoxWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxWarning.TabIndex = 96
        Me.PictureBoxWarning.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(115, 506)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(68, 24)
        Me.CheckBox1.TabIndex = 86
        Me.CheckBox1.Text = "Got it!"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(45, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(571, 336)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(251, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 25)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Disclaimers"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.LabelIrr)
        Me.Panel2.Controls.Add(Me.LabelR3)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.LabelR2)
        Me.Panel2.Location = New System.Drawing.Point(560, 471)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(533, 303)
        Me.Panel2.TabIndex = 96
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(35, 249)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(468, 49)
        Me.Panel3.TabIndex = 88
        Me.Panel3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(30, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(406, 34)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Note: The degree of clarity enhancement suggested by this analysis " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "must be confirmed" & _
            " by visual inspection."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelIrr
        '
        Me.LabelIrr.AutoSize = True
        Me.LabelIrr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIrr.ForeColor = System.Drawing.Color.Black
        Me.LabelIrr.Location = New System.Drawing.Point(255, 148)
        Me.LabelIrr.Name = "LabelIrr"
        Me.LabelIrr.Size = New System.Drawing.Size(0, 17)
        Me.LabelIrr.TabIndex = 85
        '
        'LabelR3
        '
        Me.LabelR3.AutoSize = True
        Me.LabelR3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelR3.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelR3.Location = New System.Drawing.Point(268, 98)
        Me.LabelR3.Name = "LabelR3"
        Me.LabelR3.Size = New System.Drawing.Size(43, 30)
        Me.LabelR3.TabIndex = 83
        Me.LabelR3.Text = "xxx"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label14.Location = New System.Drawing.Point(39, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(229, 30)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "Clarity Enhancement....."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label15.Location = New System.Drawing.Point(63, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(210, 30)
        Me.Label15.TabIndex = 82
        Me.Label15.Text = "Degree.........................."
        '
        'LabelR2
        '
        Me.LabelR2.AutoSize = True
        Me.LabelR2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelR2.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelR2.Location = New System.Drawing.Point(268, 51)
        Me.LabelR2.Name = "LabelR2"
        Me.LabelR2.Size = New System.Drawing.Size(43, 30)
        Me.LabelR2.TabIndex = 79
        Me.LabelR2.Text = "xxx"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-22, -4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1154, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 97
        Me.PictureBox1.TabStop = False
        '
        'EmeOil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1110, 825)
        Me.Controls.Add(Me.PanelDisclaimer)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ScatterGraph2)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmeOil"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelDisclaimer.ResumeLayout(False)
        Me.PanelDisclaimer.PerformLayout()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents XyPointAnnotation1 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Sample As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents Reference As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents FTIRPointAnnotation1 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents FTIRPointAnnotation2 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents FTIRPointAnnotation3 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents FTIRPointAnnotation4 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyCursor1 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Analyzer As NationalInstruments.UI.XYCursor
    Friend WithEvents CursorDiamonRaman As NationalInstruments.UI.XYCursor
    Friend WithEvents LabelCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents LocationCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents XAxis2 As NationalInstruments.UI.XAxis
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents Weight As System.Windows.Forms.ColumnHeader
    Friend WithEvents Substance As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents ScatterGraph2 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents XyPointAnnotation2 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XAxis3 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis2 As NationalInstruments.UI.YAxis
    Friend WithEvents XyPointAnnotation3 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyPointAnnotation4 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyPointAnnotation5 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyPointAnnotation6 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyPointAnnotation7 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyPointAnnotation8 As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents XyCursor2 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XyCursor3 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor4 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor5 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor6 As NationalInstruments.UI.XYCursor
    Friend WithEvents XAxis4 As NationalInstruments.UI.XAxis
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XyRangeAnnotation1 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation2 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation3 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation4 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelDisclaimer As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Substacetype As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabelIrr As System.Windows.Forms.Label
    Friend WithEvents LabelR3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabelR2 As System.Windows.Forms.Label
    Friend WithEvents ScatterPlot4 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents LabelNoEvidence As System.Windows.Forms.Label
    Friend WithEvents PictureBoxWarning As System.Windows.Forms.PictureBox
    Friend WithEvents ScatterPlot5 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ScatterPlot6 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
