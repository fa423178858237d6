<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DiaN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiaN))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, ""), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "1282,  480"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "A"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "A-type aggregated nitrogen (IaA)"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "-", System.Drawing.Color.SpringGreen, System.Drawing.Color.WhiteSmoke, New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "1175, 1010", "B", "B-type aggregated nitrogen (IaB)", "-"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "1130, 2688", "C", "Single nitrogen, N⁰ (Ib)", "-"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "1046", "X", "Charged single nitrogen (N+)", "-"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "2800", "B⁰", "Uncompensated boron (IIb)", "-"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "4168", "AC", "Amber centers", "-"}, -1, System.Drawing.Color.DarkGray, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "1450", "H1a", "Irradiation defect", "-"}, -1, System.Drawing.Color.DarkGray, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "4930", "H1b", "Irradiation defect", "-"}, -1, System.Drawing.Color.DarkGray, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "5165", "H1c", "Irradiation defect", "-"}, -1, System.Drawing.Color.DarkGray, System.Drawing.Color.Empty, Nothing)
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
        Me.SaturationCursor = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot4 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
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
        Me.XyRangeAnnotation7 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation6 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation5 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation1 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation2 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation3 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XyRangeAnnotation4 = New NationalInstruments.UI.XYRangeAnnotation()
        Me.ArtificiallyCorrected = New NationalInstruments.UI.XYPointAnnotation()
        Me.XyCursor2 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.XyCursor3 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor4 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor5 = New NationalInstruments.UI.XYCursor()
        Me.XyCursor6 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.ScatterPlot7 = New NationalInstruments.UI.ScatterPlot()
        Me.PureDiamondSpectrum = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis4 = New NationalInstruments.UI.XAxis()
        Me.PanelBoron = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PanelLowQualityWarning = New System.Windows.Forms.Panel()
        Me.LabelLowQualityWarning = New System.Windows.Forms.Label()
        Me.LabelIrr2 = New System.Windows.Forms.Label()
        Me.LabelIrr1 = New System.Windows.Forms.Label()
        Me.LabelIrr = New System.Windows.Forms.Label()
        Me.LabelType = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelN = New System.Windows.Forms.Label()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelPotentially = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.waven = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PeakName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Expla = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Det = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxWarning = New System.Windows.Forms.PictureBox()
        Me.PanelDisclaimer = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LabelSatur = New System.Windows.Forms.Label()
        Me.LabelBoron = New System.Windows.Forms.Label()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaturationCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XyCursor6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBoron.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelLowQualityWarning.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDisclaimer.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyPointAnnotation1, Me.Sample, Me.Reference, Me.FTIRPointAnnotation1, Me.FTIRPointAnnotation2, Me.FTIRPointAnnotation3, Me.FTIRPointAnnotation4})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Caption = "Nitrogen absorption region"
        Me.ScatterGraph1.CaptionBackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.CaptionFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScatterGraph1.CaptionForeColor = System.Drawing.Color.Gainsboro
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1, Me.Analyzer, Me.CursorDiamonRaman, Me.LabelCursor, Me.LocationCursor, Me.SaturationCursor})
        Me.ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.None
        Me.ScatterGraph1.Location = New System.Drawing.Point(17, 68)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.PlotAreaBorder = NationalInstruments.UI.Border.Dotted
        Me.ScatterGraph1.PlotAreaImageAlignment = NationalInstruments.UI.ImageAlignment.TopLeft
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot4})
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
        Me.XyPointAnnotation1.ArrowZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyPointAnnotation1.AutoHide = True
        Me.XyPointAnnotation1.Caption = "XyPointAnnotation1"
        Me.XyPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -18.0!, -34.0!)
        Me.XyPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation1.CaptionForeColor = System.Drawing.Color.Black
        Me.XyPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyPointAnnotation1.ShapeLineColor = System.Drawing.Color.Crimson
        Me.XyPointAnnotation1.ShapeSize = New System.Drawing.Size(5, 5)
        Me.XyPointAnnotation1.ShapeVisible = False
        Me.XyPointAnnotation1.ToolTipMode = NationalInstruments.UI.AnnotationToolTipMode.CaptionAndCoordinates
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
        Me.XAxis1.MinorDivisions.TickColor = System.Drawing.Color.Gray
        Me.XAxis1.MinorDivisions.TickLength = 1.0!
        Me.XAxis1.MinorDivisions.TickVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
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
        Me.YAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.Gray
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        Me.YAxis1.MajorDivisions.LabelVisible = False
        Me.YAxis1.MajorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis1.MajorDivisions.TickLength = 3.0!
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
        Me.Sample.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 5.0!)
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
        Me.Reference.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 20.0!)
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
        Me.FTIRPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -90.0!, -33.0!)
        Me.FTIRPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation1.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.FTIRPointAnnotation1.ShapeLineColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation1.ShapeSize = New System.Drawing.Size(15, 15)
        Me.FTIRPointAnnotation1.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation1.ShapeZOrder = NationalInstruments.UI.AnnotationZOrder.OverData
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
        Me.FTIRPointAnnotation2.AutoHide = True
        Me.FTIRPointAnnotation2.Caption = "xx"
        Me.FTIRPointAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 30.0!)
        Me.FTIRPointAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation2.CaptionForeColor = System.Drawing.Color.Black
        Me.FTIRPointAnnotation2.CaptionZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.FTIRPointAnnotation2.ShapeFillColor = System.Drawing.Color.Black
        Me.FTIRPointAnnotation2.ShapeLineColor = System.Drawing.Color.Black
        Me.FTIRPointAnnotation2.ShapeSize = New System.Drawing.Size(4, 4)
        Me.FTIRPointAnnotation2.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation2.ShapeZOrder = NationalInstruments.UI.AnnotationZOrder.OverData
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
        Me.FTIRPointAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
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
        Me.FTIRPointAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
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
        Me.XyCursor1.LabelXFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0.0")
        Me.XyCursor1.Plot = Me.ScatterPlot1
        Me.XyCursor1.PointSize = New System.Drawing.Size(10, 10)
        Me.XyCursor1.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.XyCursor1.Visible = False
        Me.XyCursor1.XPosition = 500.0R
        Me.XyCursor1.YPosition = 500.0R
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.FillToBaseColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ScatterPlot1.HistoryCapacity = 60000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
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
        Me.Analyzer.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.Analyzer.LineWidth = 2.0!
        Me.Analyzer.Plot = Me.ScatterPlot1
        Me.Analyzer.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.Analyzer.SnapMode = NationalInstruments.UI.CursorSnapMode.NextData
        Me.Analyzer.Visible = False
        Me.Analyzer.XPosition = 0.0R
        Me.Analyzer.YPosition = 0.0R
        '
        'CursorDiamonRaman
        '
        Me.CursorDiamonRaman.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.CursorDiamonRaman.Plot = Me.ScatterPlot1
        Me.CursorDiamonRaman.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.CursorDiamonRaman.Visible = False
        Me.CursorDiamonRaman.XPosition = 1332.0R
        '
        'LabelCursor
        '
        Me.LabelCursor.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.OnAxis
        Me.LabelCursor.Plot = Me.ScatterPlot1
        Me.LabelCursor.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.OnAxis
        Me.LabelCursor.Visible = False
        Me.LabelCursor.XPosition = 500.0R
        Me.LabelCursor.YPosition = 500.0R
        '
        'LocationCursor
        '
        Me.LocationCursor.Color = System.Drawing.Color.Gray
        Me.LocationCursor.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.LocationCursor.LabelDisplay = NationalInstruments.UI.XYCursorLabelDisplay.CaptionAndPosition
        Me.LocationCursor.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.LocationCursor.Plot = Me.ScatterPlot1
        Me.LocationCursor.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.LocationCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.FreeMove
        Me.LocationCursor.Tag = ""
        Me.LocationCursor.Visible = False
        '
        'SaturationCursor
        '
        Me.SaturationCursor.Plot = Me.ScatterPlot1
        Me.SaturationCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.FreeMove
        Me.SaturationCursor.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.SaturationCursor.Visible = False
        Me.SaturationCursor.YPosition = 11.0R
        '
        'ScatterPlot4
        '
        Me.ScatterPlot4.HistoryCapacity = 10000
        Me.ScatterPlot4.Visible = False
        Me.ScatterPlot4.XAxis = Me.XAxis1
        Me.ScatterPlot4.YAxis = Me.YAxis1
        '
        'XAxis2
        '
        Me.XAxis2.AutoMinorDivisionFrequency = 4
        Me.XAxis2.Caption = "Wavelength (nm)"
        Me.XAxis2.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.CaptionForeColor = System.Drawing.Color.White
        Me.XAxis2.CaptionPosition = NationalInstruments.UI.XAxisPosition.Top
        Me.XAxis2.EndLabelsAlwaysVisible = False
        Me.XAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis2.MajorDivisions.LabelForeColor = System.Drawing.Color.Maroon
        Me.XAxis2.MajorDivisions.LabelVisible = False
        Me.XAxis2.MajorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis2.MajorDivisions.TickVisible = False
        Me.XAxis2.MinorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis2.MinorDivisions.TickLength = 1.0!
        Me.XAxis2.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis2.Position = NationalInstruments.UI.XAxisPosition.Top
        Me.XAxis2.Range = New NationalInstruments.UI.Range(190.0R, 4500.0R)
        Me.XAxis2.Visible = False
        '
        'ScatterGraph2
        '
        Me.ScatterGraph2.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyPointAnnotation2, Me.XyPointAnnotation3, Me.XyPointAnnotation4, Me.XyPointAnnotation5, Me.XyPointAnnotation6, Me.XyPointAnnotation7, Me.XyPointAnnotation8, Me.XyRangeAnnotation7, Me.XyRangeAnnotation6, Me.XyRangeAnnotation5, Me.XyRangeAnnotation1, Me.XyRangeAnnotation2, Me.XyRangeAnnotation3, Me.XyRangeAnnotation4, Me.ArtificiallyCorrected})
        Me.ScatterGraph2.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph2.Caption = "Nitrogen Level"
        Me.ScatterGraph2.CaptionBackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph2.CaptionFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScatterGraph2.CaptionForeColor = System.Drawing.Color.Gainsboro
        Me.ScatterGraph2.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor2, Me.XyCursor3, Me.XyCursor4, Me.XyCursor5, Me.XyCursor6})
        Me.ScatterGraph2.InteractionMode = NationalInstruments.UI.GraphInteractionModes.None
        Me.ScatterGraph2.Location = New System.Drawing.Point(17, 447)
        Me.ScatterGraph2.Name = "ScatterGraph2"
        Me.ScatterGraph2.PlotAreaBorder = NationalInstruments.UI.Border.Dotted
        Me.ScatterGraph2.PlotAreaImageAlignment = NationalInstruments.UI.ImageAlignment.TopLeft
        Me.ScatterGraph2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2, Me.ScatterPlot3, Me.ScatterPlot7, Me.PureDiamondSpectrum})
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
        Me.XyPointAnnotation2.ArrowZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyPointAnnotation2.AutoHide = True
        Me.XyPointAnnotation2.Caption = "XyPointAnnotation1"
        Me.XyPointAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -18.0!, -34.0!)
        Me.XyPointAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyPointAnnotation2.ShapeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyPointAnnotation2.ShapeLineColor = System.Drawing.Color.Crimson
        Me.XyPointAnnotation2.ShapeSize = New System.Drawing.Size(5, 5)
        Me.XyPointAnnotation2.ShapeVisible = False
        Me.XyPointAnnotation2.ToolTipMode = NationalInstruments.UI.AnnotationToolTipMode.CaptionAndCoordinates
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
        Me.XAxis3.MajorDivisions.TickColor = System.Drawing.Color.Gray
        Me.XAxis3.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis3.MinorDivisions.TickColor = System.Drawing.Color.Gray
        Me.XAxis3.MinorDivisions.TickLength = 1.0!
        Me.XAxis3.MinorDivisions.TickVisible = True
        Me.XAxis3.Mode = NationalInstruments.UI.AxisMode.AutoScaleLoose
        Me.XAxis3.OriginLineColor = System.Drawing.Color.Gray
        Me.XAxis3.Range = New NationalInstruments.UI.Range(1000.0R, 4400.0R)
        '
        'YAxis2
        '
        Me.YAxis2.BaseLineColor = System.Drawing.Color.Black
        Me.YAxis2.Caption = "Normalized Absorbance"
        Me.YAxis2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.YAxis2.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateSimpleDoubleMode(0)
        Me.YAxis2.EndLabelsAlwaysVisible = False
        Me.YAxis2.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis2.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis2.MajorDivisions.LabelForeColor = System.Drawing.Color.Gray
        Me.YAxis2.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        Me.YAxis2.MajorDivisions.LabelVisible = False
        Me.YAxis2.MajorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis2.MajorDivisions.TickLength = 3.0!
        Me.YAxis2.MajorDivisions.TickVisible = False
        Me.YAxis2.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis2.MinorDivisions.TickColor = System.Drawing.Color.DarkGray
        Me.YAxis2.MinorDivisions.TickLength = 1.0!
        Me.YAxis2.Mode = NationalInstruments.UI.AxisMode.AutoScaleLoose
        Me.YAxis2.Range = New NationalInstruments.UI.Range(0.0R, 15.0R)
        '
        'XyPointAnnotation3
        '
        Me.XyPointAnnotation3.ArrowVisible = False
        Me.XyPointAnnotation3.Caption = "Sample"
        Me.XyPointAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 5.0!)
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
        Me.XyPointAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 20.0!)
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
        Me.XyPointAnnotation5.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -90.0!, -33.0!)
        Me.XyPointAnnotation5.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation5.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation5.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.XyPointAnnotation5.ShapeLineColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation5.ShapeSize = New System.Drawing.Size(9, 9)
        Me.XyPointAnnotation5.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.XyPointAnnotation5.ShapeZOrder = NationalInstruments.UI.AnnotationZOrder.OverData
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
        Me.XyPointAnnotation6.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -90.0!, -33.0!)
        Me.XyPointAnnotation6.CaptionFont = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation6.ShapeFillColor = System.Drawing.Color.Red
        Me.XyPointAnnotation6.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.XyPointAnnotation6.ShapeLineColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation6.ShapeSize = New System.Drawing.Size(6, 6)
        Me.XyPointAnnotation6.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.XyPointAnnotation6.ShapeZOrder = NationalInstruments.UI.AnnotationZOrder.OverData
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
        Me.XyPointAnnotation7.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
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
        Me.XyPointAnnotation8.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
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
        'XyRangeAnnotation7
        '
        Me.XyRangeAnnotation7.ArrowVisible = False
        Me.XyRangeAnnotation7.Caption = "Very high"
        Me.XyRangeAnnotation7.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 5.0!)
        Me.XyRangeAnnotation7.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation7.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation7.RangeLineColor = System.Drawing.Color.DimGray
        Me.XyRangeAnnotation7.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation7.XAxis = Me.XAxis3
        Me.XyRangeAnnotation7.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation7.YAxis = Me.YAxis2
        Me.XyRangeAnnotation7.YRange = New NationalInstruments.UI.Range(13.25R, 16.0R)
        '
        'XyRangeAnnotation6
        '
        Me.XyRangeAnnotation6.ArrowVisible = False
        Me.XyRangeAnnotation6.Caption = "High"
        Me.XyRangeAnnotation6.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 40.0!)
        Me.XyRangeAnnotation6.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation6.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation6.RangeFillColor = System.Drawing.Color.LimeGreen
        Me.XyRangeAnnotation6.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation6.RangeLineColor = System.Drawing.Color.DimGray
        Me.XyRangeAnnotation6.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation6.XAxis = Me.XAxis3
        Me.XyRangeAnnotation6.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation6.YAxis = Me.YAxis2
        Me.XyRangeAnnotation6.YRange = New NationalInstruments.UI.Range(9.4R, 13.25R)
        '
        'XyRangeAnnotation5
        '
        Me.XyRangeAnnotation5.ArrowVisible = False
        Me.XyRangeAnnotation5.Caption = "Moderate"
        Me.XyRangeAnnotation5.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 119.0!)
        Me.XyRangeAnnotation5.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation5.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation5.RangeFillColor = System.Drawing.Color.Green
        Me.XyRangeAnnotation5.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation5.RangeLineColor = System.Drawing.Color.Black
        Me.XyRangeAnnotation5.RangeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyRangeAnnotation5.XAxis = Me.XAxis3
        Me.XyRangeAnnotation5.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation5.YAxis = Me.YAxis2
        Me.XyRangeAnnotation5.YRange = New NationalInstruments.UI.Range(5.6R, 9.4R)
        '
        'XyRangeAnnotation1
        '
        Me.XyRangeAnnotation1.ArrowVisible = False
        Me.XyRangeAnnotation1.ArrowZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyRangeAnnotation1.Caption = "Low-Moderate"
        Me.XyRangeAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 195.0!)
        Me.XyRangeAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation1.RangeFillColor = System.Drawing.Color.Snow
        Me.XyRangeAnnotation1.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation1.RangeLineColor = System.Drawing.Color.DimGray
        Me.XyRangeAnnotation1.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation1.XAxis = Me.XAxis3
        Me.XyRangeAnnotation1.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation1.YAxis = Me.YAxis2
        Me.XyRangeAnnotation1.YRange = New NationalInstruments.UI.Range(2.85R, 5.6R)
        '
        'XyRangeAnnotation2
        '
        Me.XyRangeAnnotation2.ArrowVisible = False
        Me.XyRangeAnnotation2.ArrowZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyRangeAnnotation2.Caption = "Low"
        Me.XyRangeAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 251.0!)
        Me.XyRangeAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation2.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation2.RangeFillColor = System.Drawing.Color.WhiteSmoke
        Me.XyRangeAnnotation2.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation2.RangeLineColor = System.Drawing.Color.Black
        Me.XyRangeAnnotation2.RangeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyRangeAnnotation2.XAxis = Me.XAxis3
        Me.XyRangeAnnotation2.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation2.YAxis = Me.YAxis2
        Me.XyRangeAnnotation2.YRange = New NationalInstruments.UI.Range(0.9R, 2.85R)
        '
        'XyRangeAnnotation3
        '
        Me.XyRangeAnnotation3.ArrowVisible = False
        Me.XyRangeAnnotation3.ArrowZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyRangeAnnotation3.Caption = "Very Low"
        Me.XyRangeAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 4.0!, 288.0!)
        Me.XyRangeAnnotation3.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation3.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyRangeAnnotation3.RangeFillColor = System.Drawing.Color.SeaShell
        Me.XyRangeAnnotation3.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation3.RangeLineColor = System.Drawing.Color.DimGray
        Me.XyRangeAnnotation3.RangeLineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyRangeAnnotation3.XAxis = Me.XAxis3
        Me.XyRangeAnnotation3.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation3.YAxis = Me.YAxis2
        Me.XyRangeAnnotation3.YRange = New NationalInstruments.UI.Range(0.09R, 0.9R)
        '
        'XyRangeAnnotation4
        '
        Me.XyRangeAnnotation4.ArrowVisible = False
        Me.XyRangeAnnotation4.Caption = "Type IIa"
        Me.XyRangeAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 2.0!, 245.0!)
        Me.XyRangeAnnotation4.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyRangeAnnotation4.CaptionVisible = False
        Me.XyRangeAnnotation4.CaptionZOrder = NationalInstruments.UI.AnnotationZOrder.OverAxes
        Me.XyRangeAnnotation4.RangeFillColor = System.Drawing.Color.Snow
        Me.XyRangeAnnotation4.RangeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyRangeAnnotation4.RangeLineColor = System.Drawing.Color.Black
        Me.XyRangeAnnotation4.RangeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.XyRangeAnnotation4.XAxis = Me.XAxis3
        Me.XyRangeAnnotation4.XRange = New NationalInstruments.UI.Range(200.0R, 10000.0R)
        Me.XyRangeAnnotation4.YAxis = Me.YAxis2
        Me.XyRangeAnnotation4.YRange = New NationalInstruments.UI.Range(0.0R, 0.09R)
        '
        'ArtificiallyCorrected
        '
        Me.ArtificiallyCorrected.ArrowColor = System.Drawing.Color.DarkGray
        Me.ArtificiallyCorrected.ArrowHeadSize = New System.Drawing.Size(8, 8)
        Me.ArtificiallyCorrected.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.SolidStealth
        Me.ArtificiallyCorrected.Caption = "Artificially corrected diamond  absorption"
        Me.ArtificiallyCorrected.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -164.0!, -17.0!)
        Me.ArtificiallyCorrected.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.ArtificiallyCorrected.ShapeVisible = False
        Me.ArtificiallyCorrected.Visible = False
        Me.ArtificiallyCorrected.XAxis = Me.XAxis3
        Me.ArtificiallyCorrected.XPosition = 2208.0R
        Me.ArtificiallyCorrected.YAxis = Me.YAxis2
        Me.ArtificiallyCorrected.YPosition = 11.13R
        '
        'XyCursor2
        '
        Me.XyCursor2.Color = System.Drawing.Color.Red
        Me.XyCursor2.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyCursor2.LabelVisible = True
        Me.XyCursor2.LabelXFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0.0")
        Me.XyCursor2.Plot = Me.ScatterPlot2
        Me.XyCursor2.PointSize = New System.Drawing.Size(10, 10)
        Me.XyCursor2.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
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
        Me.ScatterPlot2.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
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
        Me.XyCursor3.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.XyCursor3.LineWidth = 2.0!
        Me.XyCursor3.Plot = Me.ScatterPlot2
        Me.XyCursor3.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor3.SnapMode = NationalInstruments.UI.CursorSnapMode.NextData
        Me.XyCursor3.Visible = False
        Me.XyCursor3.XPosition = 0.0R
        Me.XyCursor3.YPosition = 0.0R
        '
        'XyCursor4
        '
        Me.XyCursor4.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.XyCursor4.Plot = Me.ScatterPlot2
        Me.XyCursor4.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor4.Visible = False
        Me.XyCursor4.XPosition = 1332.0R
        '
        'XyCursor5
        '
        Me.XyCursor5.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.OnAxis
        Me.XyCursor5.Plot = Me.ScatterPlot2
        Me.XyCursor5.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.OnAxis
        Me.XyCursor5.Visible = False
        Me.XyCursor5.XPosition = 500.0R
        Me.XyCursor5.YPosition = 500.0R
        '
        'XyCursor6
        '
        Me.XyCursor6.Color = System.Drawing.Color.Gray
        Me.XyCursor6.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.None
        Me.XyCursor6.LabelDisplay = NationalInstruments.UI.XYCursorLabelDisplay.CaptionAndPosition
        Me.XyCursor6.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.XyCursor6.Plot = Me.ScatterPlot2
        Me.XyCursor6.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.XyCursor6.SnapMode = NationalInstruments.UI.CursorSnapMode.FreeMove
        Me.XyCursor6.Tag = ""
        Me.XyCursor6.Visible = False
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.FillToBaseColor = System.Drawing.Color.Black
        Me.ScatterPlot3.FillToBaseStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.ScatterPlot3.HistoryCapacity = 10000
        Me.ScatterPlot3.LineColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot3.XAxis = Me.XAxis3
        Me.ScatterPlot3.YAxis = Me.YAxis2
        '
        'ScatterPlot7
        '
        Me.ScatterPlot7.LineColor = System.Drawing.Color.Yellow
        Me.ScatterPlot7.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot7.Visible = False
        Me.ScatterPlot7.XAxis = Me.XAxis3
        Me.ScatterPlot7.YAxis = Me.YAxis2
        '
        'PureDiamondSpectrum
        '
        Me.PureDiamondSpectrum.HistoryCapacity = 10000
        Me.PureDiamondSpectrum.LineColor = System.Drawing.Color.Chartreuse
        Me.PureDiamondSpectrum.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.PureDiamondSpectrum.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.PureDiamondSpectrum.XAxis = Me.XAxis3
        Me.PureDiamondSpectrum.YAxis = Me.YAxis2
        '
        'XAxis4
        '
        Me.XAxis4.AutoMinorDivisionFrequency = 4
        Me.XAxis4.Caption = "Wavelength (nm)"
        Me.XAxis4.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis4.CaptionForeColor = System.Drawing.Color.White
        Me.XAxis4.CaptionPosition = NationalInstruments.UI.XAxisPosition.Top
        Me.XAxis4.EndLabelsAlwaysVisible = False
        Me.XAxis4.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis4.MajorDivisions.LabelForeColor = System.Drawing.Color.Maroon
        Me.XAxis4.MajorDivisions.LabelVisible = False
        Me.XAxis4.MajorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis4.MajorDivisions.TickVisible = False
        Me.XAxis4.MinorDivisions.TickColor = System.Drawing.Color.Maroon
        Me.XAxis4.MinorDivisions.TickLength = 1.0!
        Me.XAxis4.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis4.Position = NationalInstruments.UI.XAxisPosition.Top
        Me.XAxis4.Range = New NationalInstruments.UI.Range(190.0R, 4500.0R)
        Me.XAxis4.Visible = False
        '
        'PanelBoron
        '
        Me.PanelBoron.BackColor = System.Drawing.Color.Black
        Me.PanelBoron.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBoron.Controls.Add(Me.Label5)
        Me.PanelBoron.Controls.Add(Me.Label10)
        Me.PanelBoron.Location = New System.Drawing.Point(44, 476)
        Me.PanelBoron.Name = "PanelBoron"
        Me.PanelBoron.Size = New System.Drawing.Size(484, 307)
        Me.PanelBoron.TabIndex = 91
        Me.PanelBoron.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(255, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 17)
        Me.Label5.TabIndex = 85
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label10.Location = New System.Drawing.Point(75, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(330, 42)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "This diamond contains uncompensated boron." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nitrogen analysis " &
    "was aborted."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.PanelLowQualityWarning)
        Me.Panel5.Controls.Add(Me.LabelIrr2)
        Me.Panel5.Controls.Add(Me.LabelIrr1)
        Me.Panel5.Controls.Add(Me.LabelIrr)
        Me.Panel5.Controls.Add(Me.LabelType)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.LabelN)
        Me.Panel5.Controls.Add(Me.LabelID)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Location = New System.Drawing.Point(560, 482)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(552, 302)
        Me.Panel5.TabIndex = 84
        Me.Panel5.Visible = False
        '
        'PanelLowQualityWarning
        '
        Me.PanelLowQualityWarning.BackColor = System.Drawing.Color.Transparent
        Me.PanelLowQualityWarning.BackgroundImage = CType(resources.GetObject("PanelLowQualityWarning.BackgroundImage"), System.Drawing.Image)
        Me.PanelLowQualityWarning.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelLowQualityWarning.Controls.Add(Me.LabelLowQualityWarning)
        Me.PanelLowQualityWarning.Location = New System.Drawing.Point(17, 251)
        Me.PanelLowQualityWarning.Name = "PanelLowQualityWarning"
        Me.PanelLowQualityWarning.Size = New System.Drawing.Size(518, 38)
        Me.PanelLowQualityWarning.TabIndex = 101
        Me.PanelLowQualityWarning.Visible = False
        '
        'LabelLowQualityWarning
        '
        Me.LabelLowQualityWarning.AutoSize = True
        Me.LabelLowQualityWarning.BackColor = System.Drawing.Color.Transparent
        Me.LabelLowQualityWarning.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLowQualityWarning.ForeColor = System.Drawing.Color.Gainsboro
        Me.LabelLowQualityWarning.Location = New System.Drawing.Point(14, 9)
        Me.LabelLowQualityWarning.Name = "LabelLowQualityWarning"
        Me.LabelLowQualityWarning.Size = New System.Drawing.Size(487, 17)
        Me.LabelLowQualityWarning.TabIndex = 86
        Me.LabelLowQualityWarning.Text = "This analysis may contain inaccuracies due to saturation of the diamond spectrum." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LabelLowQualityWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelIrr2
        '
        Me.LabelIrr2.AutoSize = True
        Me.LabelIrr2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIrr2.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelIrr2.Location = New System.Drawing.Point(282, 168)
        Me.LabelIrr2.Name = "LabelIrr2"
        Me.LabelIrr2.Size = New System.Drawing.Size(97, 30)
        Me.LabelIrr2.TabIndex = 87
        Me.LabelIrr2.Text = "Detected"
        Me.LabelIrr2.Visible = False
        '
        'LabelIrr1
        '
        Me.LabelIrr1.AutoSize = True
        Me.LabelIrr1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIrr1.ForeColor = System.Drawing.Color.Gainsboro
        Me.LabelIrr1.Location = New System.Drawing.Point(72, 168)
        Me.LabelIrr1.Name = "LabelIrr1"
        Me.LabelIrr1.Size = New System.Drawing.Size(213, 30)
        Me.LabelIrr1.TabIndex = 86
        Me.LabelIrr1.Text = "Irradiation....................."
        Me.LabelIrr1.Visible = False
        '
        'LabelIrr
        '
        Me.LabelIrr.AutoSize = True
        Me.LabelIrr.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIrr.ForeColor = System.Drawing.Color.Black
        Me.LabelIrr.Location = New System.Drawing.Point(255, 158)
        Me.LabelIrr.Name = "LabelIrr"
        Me.LabelIrr.Size = New System.Drawing.Size(0, 17)
        Me.LabelIrr.TabIndex = 85
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelType.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelType.Location = New System.Drawing.Point(282, 88)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(43, 30)
        Me.LabelType.TabIndex = 83
        Me.LabelType.Text = "xxx"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(48, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(238, 30)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Identity..............................."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label8.Location = New System.Drawing.Point(48, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(237, 30)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Type...................................."
        '
        'LabelN
        '
        Me.LabelN.AutoSize = True
        Me.LabelN.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelN.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelN.Location = New System.Drawing.Point(282, 127)
        Me.LabelN.Name = "LabelN"
        Me.LabelN.Size = New System.Drawing.Size(60, 30)
        Me.LabelN.TabIndex = 80
        Me.LabelN.Text = "none"
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelID.Location = New System.Drawing.Point(282, 51)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(43, 30)
        Me.LabelID.TabIndex = 79
        Me.LabelID.Text = "xxx"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label4.Location = New System.Drawing.Point(72, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(213, 30)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Nitrogen level.............."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelPotentially)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Location = New System.Drawing.Point(560, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(552, 278)
        Me.Panel1.TabIndex = 88
        Me.Panel1.Visible = False
        '
        'LabelPotentially
        '
        Me.LabelPotentially.AutoSize = True
        Me.LabelPotentially.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPotentially.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelPotentially.Location = New System.Drawing.Point(9, 242)
        Me.LabelPotentially.Name = "LabelPotentially"
        Me.LabelPotentially.Size = New System.Drawing.Size(534, 30)
        Me.LabelPotentially.TabIndex = 96
        Me.LabelPotentially.Text = "* H1a-defect has been nominally detected. However, this stone exhibits a pattern " &
    "of hydrogen-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "related peaks which may overlap w" &
    "ith H1a peak. Visual inspection of the spectrum is recommended."
        Me.LabelPotentially.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(418, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 86
        Me.Label13.Text = "Detected"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label12.Location = New System.Drawing.Point(179, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 17)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label9.Location = New System.Drawing.Point(117, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 17)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Center"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label7.Location = New System.Drawing.Point(18, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 17)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "Locations"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.Black
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.id, Me.waven, Me.PeakName, Me.Expla, Me.Det})
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.DarkGray
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9})
        Me.ListView1.Location = New System.Drawing.Point(15, 45)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(501, 195)
        Me.ListView1.TabIndex = 74
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'id
        '
        Me.id.Text = "id"
        Me.id.Width = 0
        '
        'waven
        '
        Me.waven.Text = "Location:"
        Me.waven.Width = 100
        '
        'PeakName
        '
        Me.PeakName.Text = "Name:"
        '
        'Expla
        '
        Me.Expla.Text = "Explanation:"
        Me.Expla.Width = 240
        '
        'Det
        '
        Me.Det.Text = "Detected:"
        Me.Det.Width = 80
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(737, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 21)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Tested absorption features"
        Me.Label1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-10, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1154, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label2.Location = New System.Drawing.Point(794, 450)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 21)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Results"
        Me.Label2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 600
        '
        'PictureBoxWarning
        '
        Me.PictureBoxWarning.Image = CType(resources.GetObject("PictureBoxWarning.Image"), System.Drawing.Image)
        Me.PictureBoxWarning.Location = New System.Drawing.Point(307, 56)
        Me.PictureBoxWarning.Name = "PictureBoxWarning"
        Me.PictureBoxWarning.Size = New System.Drawing.Size(26, 24)
        Me.PictureBoxWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxWarning.TabIndex = 95
        Me.PictureBoxWarning.TabStop = False
        '
        'PanelDisclaimer
        '
        Me.PanelDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.PanelDisclaimer.Controls.Add(Me.Panel2)
        Me.PanelDisclaimer.Controls.Add(Me.LabelSatur)
        Me.PanelDisclaimer.Controls.Add(Me.LabelBoron)
        Me.PanelDisclaimer.Location = New System.Drawing.Point(1118, 68)
        Me.PanelDisclaimer.Name = "PanelDisclaimer"
        Me.PanelDisclaimer.Size = New System.Drawing.Size(1123, 740)
        Me.PanelDisclaimer.TabIndex = 100
        Me.PanelDisclaimer.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.PictureBoxWarning)
        Me.Panel2.Location = New System.Drawing.Point(182, 176)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(793, 363)
        Me.Panel2.TabIndex = 96
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(75, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(668, 126)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = resources.GetString("Label15.Text")
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(284, 276)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(287, 24)
        Me.CheckBox2.TabIndex = 89
        Me.CheckBox2.Text = "I have no clue what the above means"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(339, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 25)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "Disclaimer"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(160, 276)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(77, 24)
        Me.CheckBox1.TabIndex = 86
        Me.CheckBox1.Text = "I Agree"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LabelSatur
        '
        Me.LabelSatur.AutoSize = True
        Me.LabelSatur.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSatur.ForeColor = System.Drawing.Color.White
        Me.LabelSatur.Location = New System.Drawing.Point(16, 294)
        Me.LabelSatur.Name = "LabelSatur"
        Me.LabelSatur.Size = New System.Drawing.Size(34, 13)
        Me.LabelSatur.TabIndex = 88
        Me.LabelSatur.Text = "Satur"
        Me.LabelSatur.Visible = False
        '
        'LabelBoron
        '
        Me.LabelBoron.AutoSize = True
        Me.LabelBoron.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBoron.ForeColor = System.Drawing.Color.White
        Me.LabelBoron.Location = New System.Drawing.Point(16, 307)
        Me.LabelBoron.Name = "LabelBoron"
        Me.LabelBoron.Size = New System.Drawing.Size(39, 26)
        Me.LabelBoron.TabIndex = 87
        Me.LabelBoron.Text = "boron" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "found"
        Me.LabelBoron.Visible = False
        '
        'DiaN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1129, 840)
        Me.Controls.Add(Me.PanelDisclaimer)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ScatterGraph2)
        Me.Controls.Add(Me.PanelBoron)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diamond Type Analysis"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaturationCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScatterGraph2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XyCursor6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBoron.ResumeLayout(False)
        Me.PanelBoron.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelLowQualityWarning.ResumeLayout(False)
        Me.PanelLowQualityWarning.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDisclaimer.ResumeLayout(False)
        Me.PanelDisclaimer.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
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
    Friend WithEvents XyRangeAnnotation1 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation2 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation3 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation4 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyCursor2 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XyCursor3 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor4 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor5 As NationalInstruments.UI.XYCursor
    Friend WithEvents XyCursor6 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis4 As NationalInstruments.UI.XAxis
    Friend WithEvents XyRangeAnnotation5 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XyRangeAnnotation6 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents Panel5 As Panel
    Friend WithEvents LabelType As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LabelN As Label
    Friend WithEvents LabelID As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents id As ColumnHeader
    Friend WithEvents waven As ColumnHeader
    Friend WithEvents PeakName As ColumnHeader
    Friend WithEvents Expla As ColumnHeader
    Friend WithEvents Det As ColumnHeader
    Friend WithEvents LabelIrr As Label
    Friend WithEvents ScatterPlot4 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XyRangeAnnotation7 As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents PanelBoron As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ScatterPlot7 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents LabelIrr2 As Label
    Friend WithEvents LabelIrr1 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents PictureBoxWarning As PictureBox
    Friend WithEvents SaturationCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents LabelPotentially As Label
    Friend WithEvents PureDiamondSpectrum As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ArtificiallyCorrected As NationalInstruments.UI.XYPointAnnotation
    Friend WithEvents PanelDisclaimer As Panel
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents LabelSatur As Label
    Friend WithEvents LabelBoron As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PanelLowQualityWarning As Panel
    Friend WithEvents LabelLowQualityWarning As Label
End Class
