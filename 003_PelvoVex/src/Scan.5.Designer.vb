Partial Class Scan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        Dim AxisCustomDivision1 As NationalInstruments.UI.AxisCustomDivision = New NationalInstruments.UI.AxisCustomDivision()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'ZoomHomeToolStripMenuItem
        '
        Me.ZoomHomeToolStripMenuItem.Image = CType(resources.GetObject("ZoomHomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZoomHomeToolStripMenuItem.Name = "ZoomHomeToolStripMenuItem"
        Me.ZoomHomeToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ZoomHomeToolStripMenuItem.Text = "Zoom Home"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(246, 6)
        Me.ToolStripSeparator11.Visible = False
        '
        'MoveSpectraToolStripMenuItem1
        '
        Me.MoveSpectraToolStripMenuItem1.Image = CType(resources.GetObject("MoveSpectraToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.MoveSpectraToolStripMenuItem1.Name = "MoveSpectraToolStripMenuItem1"
        Me.MoveSpectraToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.MoveSpectraToolStripMenuItem1.Text = "Move Spectra"
        Me.MoveSpectraToolStripMenuItem1.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(246, 6)
        '
        'ShowCursorToolStripMenuItem
        '
        Me.ShowCursorToolStripMenuItem.Image = CType(resources.GetObject("ShowCursorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowCursorToolStripMenuItem.Name = "ShowCursorToolStripMenuItem"
        Me.ShowCursorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ShowCursorToolStripMenuItem.Text = "XY Cursor (Snap to nearest point)"
        '
        'XYCursorFloatingToolStripMenuItem1
        '
        Me.XYCursorFloatingToolStripMenuItem1.Image = CType(resources.GetObject("XYCursorFloatingToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.XYCursorFloatingToolStripMenuItem1.Name = "XYCursorFloatingToolStripMenuItem1"
        Me.XYCursorFloatingToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.XYCursorFloatingToolStripMenuItem1.Text = "XY Cursor (Floating)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(246, 6)
        '
        'ClearToolStripMenuItem1
        '
        Me.ClearToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearAllSpectraToolStripMenuItem, Me.ClearAllSnapshotsToolStripMenuItem, Me.ClearAllExceptSnapshotsToolStripMenuItem1, Me.ClearPeakLocationsToolStripMenuItem1, Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem1})
        Me.ClearToolStripMenuItem1.Image = CType(resources.GetObject("ClearToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ClearToolStripMenuItem1.Name = "ClearToolStripMenuItem1"
        Me.ClearToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ClearToolStripMenuItem1.Text = "Clear"
        '
        'ClearAllSpectraToolStripMenuItem
        '
        Me.ClearAllSpectraToolStripMenuItem.Name = "ClearAllSpectraToolStripMenuItem"
        Me.ClearAllSpectraToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllSpectraToolStripMenuItem.Text = "All Spectra"
        '
        'ClearAllSnapshotsToolStripMenuItem
        '
        Me.ClearAllSnapshotsToolStripMenuItem.Name = "ClearAllSnapshotsToolStripMenuItem"
        Me.ClearAllSnapshotsToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllSnapshotsToolStripMenuItem.Text = "All Snapshots"
        '
        'ClearAllExceptSnapshotsToolStripMenuItem1
        '
        Me.ClearAllExceptSnapshotsToolStripMenuItem1.Name = "ClearAllExceptSnapshotsToolStripMenuItem1"
        Me.ClearAllExceptSnapshotsToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllExceptSnapshotsToolStripMenuItem1.Text = "All Except Snapshots"
        '
        'ClearPeakLocationsToolStripMenuItem1
        '
        Me.ClearPeakLocationsToolStripMenuItem1.Name = "ClearPeakLocationsToolStripMenuItem1"
        Me.ClearPeakLocationsToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.ClearPeakLocationsToolStripMenuItem1.Text = "Peak Locations && Labels"
        '
        'AllSnapshotsPeakLocationsLabelsToolStripMenuItem1
        '
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem1.Name = "AllSnapshotsPeakLocationsLabelsToolStripMenuItem1"
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem1.Text = "All Snapshots, Peak Locations && Labels"
        '
        'AddLabelToolStripMenuItem
        '
        Me.AddLabelToolStripMenuItem.Enabled = False
        Me.AddLabelToolStripMenuItem.Image = CType(resources.GetObject("AddLabelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddLabelToolStripMenuItem.Name = "AddLabelToolStripMenuItem"
        Me.AddLabelToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AddLabelToolStripMenuItem.Text = "Add label"
        '
        'TrimToolStripMenuItem
        '
        Me.TrimToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrimLeftOfCursorToolStripMenuItem1, Me.TrimRightOfCursorToolStripMenuItem1})
        Me.TrimToolStripMenuItem.Enabled = False
        Me.TrimToolStripMenuItem.Image = CType(resources.GetObject("TrimToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrimToolStripMenuItem.Name = "TrimToolStripMenuItem"
        Me.TrimToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.TrimToolStripMenuItem.Text = "Trim"
        '
        'TrimLeftOfCursorToolStripMenuItem1
        '
        Me.TrimLeftOfCursorToolStripMenuItem1.Name = "TrimLeftOfCursorToolStripMenuItem1"
        Me.TrimLeftOfCursorToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.TrimLeftOfCursorToolStripMenuItem1.Text = "Trim left of cursor"
        '
        'TrimRightOfCursorToolStripMenuItem1
        '
        Me.TrimRightOfCursorToolStripMenuItem1.Name = "TrimRightOfCursorToolStripMenuItem1"
        Me.TrimRightOfCursorToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.TrimRightOfCursorToolStripMenuItem1.Text = "Trim right of cursor"
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.Red
        Me.XyCursor1.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyCursor1.LabelVisible = True
        Me.XyCursor1.LabelXFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0.0")
        Me.XyCursor1.Plot = Me.ScatterPlot1
        Me.XyCursor1.PointSize = New System.Drawing.Size(10, 10)
        Me.XyCursor1.SnapMode = NationalInstruments.UI.CursorSnapMode.ToPlot
        Me.XyCursor1.Visible = False
        Me.XyCursor1.XPosition = 500.0R
        Me.XyCursor1.YPosition = 500.0R
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.FillToBaseColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ScatterPlot1.HistoryCapacity = 60000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1.PointSize = New System.Drawing.Size(3, 3)
        Me.ScatterPlot1.SmoothUpdates = True
        Me.ScatterPlot1.ToolTipsEnabled = True
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'Analyzer
        '
        Me.Analyzer.Color = System.Drawing.Color.MidnightBlue
        Me.Analyzer.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.NoCrosshair
        Me.Analyzer.LineWidth = 2.0!
        Me.Analyzer.Plot = Me.ScatterPlot1
        Me.Analyzer.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.Analyzer.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.Analyzer.Visible = False
        Me.Analyzer.XPosition = 0.0R
        Me.Analyzer.YPosition = 0.0R
        '
        'CursorDiamonRaman
        '
        Me.CursorDiamonRaman.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.NoCrosshair
        Me.CursorDiamonRaman.Plot = Me.ScatterPlot1
        Me.CursorDiamonRaman.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.CursorDiamonRaman.Visible = False
        Me.CursorDiamonRaman.XPosition = 1332.0R
        '
        'LabelCursor
        '
        Me.LabelCursor.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.Short
        Me.LabelCursor.Plot = Me.ScatterPlot1
        Me.LabelCursor.VerticalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.Short
        Me.LabelCursor.Visible = False
        Me.LabelCursor.XPosition = 500.0R
        Me.LabelCursor.YPosition = 500.0R
        '
        'LocationCursor
        '
        Me.LocationCursor.Color = System.Drawing.Color.Gray
        Me.LocationCursor.HorizontalCrosshairMode = NationalInstruments.UI.CursorCrosshairMode.NoCrosshair
        Me.LocationCursor.LabelDisplay = NationalInstruments.UI.XYCursorLabelDisplay.HideBoth
        Me.LocationCursor.LineStyle = NationalInstruments.UI.LineStyle.Dot
        Me.LocationCursor.Plot = Me.ScatterPlot1
        Me.LocationCursor.PointStyle = NationalInstruments.UI.PointStyle.None
        Me.LocationCursor.SnapMode = NationalInstruments.UI.CursorSnapMode.Floating
        Me.LocationCursor.Tag = ""
        Me.LocationCursor.Visible = False
        '
        'Slot1
        '
        Me.Slot1.AntiAliased = True
        Me.Slot1.FillToBaseStyle = NationalInstruments.UI.FillStyle.HorizontalGradient
        Me.Slot1.HistoryCapacity = 10000
        Me.Slot1.LineColor = System.Drawing.Color.WhiteSmoke
        Me.Slot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.Slot1.ToolTipsEnabled = True
        Me.Slot1.XAxis = Me.XAxis1
        Me.Slot1.YAxis = Me.YAxis1
        '
        'Slot1Original
        '
        Me.Slot1Original.AntiAliased = True
        Me.Slot1Original.HistoryCapacity = 10000
        Me.Slot1Original.Snappable = False
        Me.Slot1Original.Visible = False
        Me.Slot1Original.XAxis = Me.XAxis1
        Me.Slot1Original.YAxis = Me.YAxis1
        '
        'ScatterPlot1_nm
        '
        Me.ScatterPlot1_nm.AntiAliased = True
        Me.ScatterPlot1_nm.HistoryCapacity = 10000
        Me.ScatterPlot1_nm.LineColor = System.Drawing.Color.MediumSpringGreen
        Me.ScatterPlot1_nm.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1_nm.Snappable = False
        Me.ScatterPlot1_nm.Visible = False
        Me.ScatterPlot1_nm.XAxis = Me.XAxis1
        Me.ScatterPlot1_nm.YAxis = Me.YAxis1
        '
        'ScatterPlot1Chost
        '
        Me.ScatterPlot1Chost.AntiAliased = True
        Me.ScatterPlot1Chost.HistoryCapacity = 10000
        Me.ScatterPlot1Chost.Snappable = False
        Me.ScatterPlot1Chost.Visible = False
        Me.ScatterPlot1Chost.XAxis = Me.XAxis1
        Me.ScatterPlot1Chost.YAxis = Me.YAxis1
        '
        'FirstDiff
        '
        Me.FirstDiff.AntiAliased = True
        Me.FirstDiff.FillToBaseColor = System.Drawing.Color.PapayaWhip
        Me.FirstDiff.FillToBaseStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.FirstDiff.HistoryCapacity = 10000
        Me.FirstDiff.LineColor = System.Drawing.Color.Fuchsia
        Me.FirstDiff.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.FirstDiff.PointSize = New System.Drawing.Size(1, 1)
        Me.FirstDiff.Snappable = False
        Me.FirstDiff.Visible = False
        Me.FirstDiff.XAxis = Me.XAxis1
        Me.FirstDiff.YAxis = Me.YAxis1
        '
        'saturationdigit
        '
        Me.saturationdigit.HistoryCapacity = 10000
        Me.saturationdigit.LineColor = System.Drawing.Color.Red
        Me.saturationdigit.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.saturationdigit.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.saturationdigit.PointColor = System.Drawing.Color.IndianRed
        Me.saturationdigit.PointSize = New System.Drawing.Size(2, 2)
        Me.saturationdigit.PointStyle = NationalInstruments.UI.PointStyle.SolidCircle
        Me.saturationdigit.Snappable = False
        Me.saturationdigit.Visible = False
        Me.saturationdigit.XAxis = Me.XAxis1
        Me.saturationdigit.YAxis = Me.YAxis1
        '
        'saturationvalue
        '
        Me.saturationvalue.FillToBaseColor = System.Drawing.Color.Red
        Me.saturationvalue.FillToBaseStyle = NationalInstruments.UI.FillStyle.None
        Me.saturationvalue.HistoryCapacity = 10000
        Me.saturationvalue.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.saturationvalue.LineToBaseColor = System.Drawing.Color.OrangeRed
        Me.saturationvalue.PointColor = System.Drawing.Color.Red
        Me.saturationvalue.PointSize = New System.Drawing.Size(6, 6)
        Me.saturationvalue.PointStyle = NationalInstruments.UI.PointStyle.SolidDiamond
        Me.saturationvalue.Snappable = False
        Me.saturationvalue.Visible = False
        Me.saturationvalue.XAxis = Me.XAxis1
        Me.saturationvalue.YAxis = Me.YAxis1
        '
        'saturationdigitChost
        '
        Me.saturationdigitChost.HistoryCapacity = 10000
        Me.saturationdigitChost.LineStyle = NationalInstruments.UI.LineStyle.None
        Me.saturationdigitChost.PointColor = System.Drawing.Color.OrangeRed
        Me.saturationdigitChost.PointSize = New System.Drawing.Size(2, 2)
        Me.saturationdigitChost.PointStyle = NationalInstruments.UI.PointStyle.SolidCircle
        Me.saturationdigitChost.Snappable = False
        Me.saturationdigitChost.Visible = False
        Me.saturationdigitChost.XAxis = Me.XAxis1
        Me.saturationdigitChost.YAxis = Me.YAxis1
        '
        'XAxis2
        '
        Me.XAxis2.AutoMinorDivisionFrequency = 4
        Me.XAxis2.Caption = "Wavelength (nm)"
        Me.XAxis2.CaptionBackColor = System.Drawing.Color.Transparent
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
        '
        'XAxisSpectrum
        '
        Me.XAxisSpectrum.BaseLineVisible = True
        Me.XAxisSpectrum.CaptionVisible = False
        AxisCustomDivision1.DisplayStyle = NationalInstruments.UI.CustomDivisionDisplayStyle.TickAndLine
        AxisCustomDivision1.GridLineStyle = NationalInstruments.UI.LineStyle.None
        AxisCustomDivision1.LabelVisible = False
        AxisCustomDivision1.LineWidth = 15.0!
        AxisCustomDivision1.TickColor = System.Drawing.Color.Black
        AxisCustomDivision1.TickVisible = False
        Me.XAxisSpectrum.CustomDivisions.AddRange(New NationalInstruments.UI.AxisCustomDivision() {AxisCustomDivision1})
        Me.XAxisSpectrum.EndLabelsAlwaysVisible = False
        Me.XAxisSpectrum.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.Disabled
        Me.XAxisSpectrum.MajorDivisions.LabelVisible = False
        Me.XAxisSpectrum.MajorDivisions.TickVisible = False
        Me.XAxisSpectrum.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxisSpectrum.Range = New NationalInstruments.UI.Range(200.0R, 1100.0R)
        Me.XAxisSpectrum.Visible = False
        '
        'Led1
        '
        Me.Led1.BackColor = System.Drawing.SystemColors.Control
        Me.Led1.BlinkInterval = System.TimeSpan.Parse("00:00:00.1000000")
        Me.Led1.CaptionPosition = NationalInstruments.UI.CaptionPosition.Left
        Me.Led1.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.Led1.Location = New System.Drawing.Point(5, 666)
        Me.Led1.Name = "Led1"
        Me.Led1.OffColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Led1.Size = New System.Drawing.Size(25, 25)
        Me.Led1.TabIndex = 17
        Me.Led1.Visible = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1383, 731)
        Me.ShapeContainer1.TabIndex = 20
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RectangleShape2.BorderColor = System.Drawing.Color.White
        Me.RectangleShape2.CornerRadius = 2
        Me.RectangleShape2.FillColor = System.Drawing.Color.LightGray
        Me.RectangleShape2.FillGradientColor = System.Drawing.Color.White
        Me.RectangleShape2.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Horizontal
        Me.RectangleShape2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.RectangleShape2.Location = New System.Drawing.Point(189, 176)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(41, 13)
        Me.RectangleShape2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(171, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Exposure time (ms):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(354, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Averages:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(907, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Laser (mW):"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(573, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Flash count:"
        Me.Label5.Visible = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 3
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown1.Location = New System.Drawing.Point(953, 88)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {8323, 0, 0, 65536})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {3317, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(98, 20)
        Me.NumericUpDown1.TabIndex = 25
        Me.NumericUpDown1.Value = New Decimal(New Integer() {5323, 0, 0, 65536})
        Me.NumericUpDown1.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton11, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton5, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripSeparator8, Me.ToolStripButton6, Me.ToolStripButton22, Me.ToolStripSplitButton1})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 138)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(41, 328)
        Me.ToolStrip2.TabIndex = 34
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoSize = False
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Zoom X and Y"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.AutoSize = False
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton13.Text = "ToolStripButton11"
        Me.ToolStripButton13.ToolTipText = "Pan"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.AutoSize = False
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton14.Text = "ToolStripButton11"
        Me.ToolStripButton14.ToolTipText = "Zoom X"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.AutoSize = False
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton15.Text = "ToolStripButton11"
        Me.ToolStripButton15.ToolTipText = "Zoom Y"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton5.Text = "ToolStripButton11"
        Me.ToolStripButton5.ToolTipText = "Zoom 2x Around Point"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton8.Text = "Zoom Home"
        Me.ToolStripButton8.ToolTipText = "Zoom Home"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(39, 36)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "Create Image"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(39, 6)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton6.Text = "ToolStripButton11"
        Me.ToolStripButton6.ToolTipText = "Show XY-Cursor"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.AutoSize = False
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(40, 40)
        Me.ToolStripButton22.Text = "ToolStripButton11"
        Me.ToolStripButton22.ToolTipText = "Move Labels"
        Me.ToolStripButton22.Visible = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ShowAnnotationsToolStripMenuItem, Me.ShowGridlinesToolStripMenuItem1, Me.ShowNmScaleToolStripMenuItem, Me.ToolStripSeparator14, Me.ReverseXaxisToolStripMenuItem, Me.LogarithmicYaxisToolStripMenuItem, Me.AutoScaleReferenceToolStripMenuItem, Me.AutoPileReferenceToolStripMenuItem, Me.YaxisUnitToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(39, 20)
        Me.ToolStripSplitButton1.Text = "View"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Checked = True
        Me.ToolStripMenuItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(225, 22)
        Me.ToolStripMenuItem3.Text = "Show Caption"
        '
        'ShowAnnotationsToolStripMenuItem
        '
        Me.ShowAnnotationsToolStripMenuItem.Checked = True
        Me.ShowAnnotationsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAnnotationsToolStripMenuItem.Name = "ShowAnnotationsToolStripMenuItem"
        Me.ShowAnnotationsToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ShowAnnotationsToolStripMenuItem.Text = "Show Annotations"
        '
        'ShowGridlinesToolStripMenuItem1
        '
        Me.ShowGridlinesToolStripMenuItem1.Checked = True
        Me.ShowGridlinesToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowGridlinesToolStripMenuItem1.Name = "ShowGridlinesToolStripMenuItem1"
        Me.ShowGridlinesToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.ShowGridlinesToolStripMenuItem1.Text = "Show Gridlines"
        '
        'ShowNmScaleToolStripMenuItem
        '
        Me.ShowNmScaleToolStripMenuItem.Name = "ShowNmScaleToolStripMenuItem"
        Me.ShowNmScaleToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ShowNmScaleToolStripMenuItem.Text = "Show wavelength (nm) scale"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(222, 6)
        '
        'ReverseXaxisToolStripMenuItem
        '
        Me.ReverseXaxisToolStripMenuItem.Name = "ReverseXaxisToolStripMenuItem"
        Me.ReverseXaxisToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ReverseXaxisToolStripMenuItem.Text = "Reverse X-axis"
        '
        'LogarithmicYaxisToolStripMenuItem
        '
        Me.LogarithmicYaxisToolStripMenuItem.Name = "LogarithmicYaxisToolStripMenuItem"
        Me.LogarithmicYaxisToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.LogarithmicYaxisToolStripMenuItem.Text = "Logarithmic Y-axis"
        '
        'AutoScaleReferenceToolStripMenuItem
        '
        Me.AutoScaleReferenceToolStripMenuItem.Checked = True
        Me.AutoScaleReferenceToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoScaleReferenceToolStripMenuItem.Name = "AutoScaleReferenceToolStripMenuItem"
        Me.AutoScaleReferenceToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.AutoScaleReferenceToolStripMenuItem.Text = "AutoScale Reference"
        '
        'AutoPileReferenceToolStripMenuItem
        '
        Me.AutoPileReferenceToolStripMenuItem.Name = "AutoPileReferenceToolStripMenuItem"
        Me.AutoPileReferenceToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.AutoPileReferenceToolStripMenuItem.Text = "AutoPile Reference"
        '
        'YaxisUnitToolStripMenuItem
        '
        Me.YaxisUnitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CountsToolStripMenuItem, Me.CountsPerSecondCPSToolStripMenuItem})
        Me.YaxisUnitToolStripMenuItem.Name = "YaxisUnitToolStripMenuItem"
        Me.YaxisUnitToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.YaxisUnitToolStripMenuItem.Text = "Y-axis unit"
        Me.YaxisUnitToolStripMenuItem.Visible = False
        '
        'CountsToolStripMenuItem
        '
        Me.CountsToolStripMenuItem.Checked = True
        Me.CountsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CountsToolStripMenuItem.Name = "CountsToolStripMenuItem"
        Me.CountsToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CountsToolStripMenuItem.Text = "Counts"
        '
        'CountsPerSecondCPSToolStripMenuItem
        '
        Me.CountsPerSecondCPSToolStripMenuItem.Name = "CountsPerSecondCPSToolStripMenuItem"
        Me.CountsPerSecondCPSToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CountsPerSecondCPSToolStripMenuItem.Text = "Counts Per Second (CPS)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSpectrometer, Me.StatusDark, Me.Celsiuslabel, Me.LabelCalibration, Me.ToolStripStatusIntensityCalibrationFileLoaded, Me.CursorLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 709)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1383, 22)
        Me.StatusStrip1.TabIndex = 35
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelSpectrometer
        '
        Me.ToolStripStatusLabelSpectrometer.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabelSpectrometer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabelSpectrometer.Name = "ToolStripStatusLabelSpectrometer"
        Me.ToolStripStatusLabelSpectrometer.Size = New System.Drawing.Size(157, 17)
        Me.ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection"
        '
        'StatusDark
        '
        Me.StatusDark.BackColor = System.Drawing.SystemColors.Control
        Me.StatusDark.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusDark.Name = "StatusDark"
        Me.StatusDark.Padding = New System.Windows.Forms.Padding(50, 0, 0, 0)
        Me.StatusDark.Size = New System.Drawing.Size(182, 17)
        Me.StatusDark.Text = "Current dark spectrum: -"
        '
        'Celsiuslabel
        '
        Me.Celsiuslabel.BackColor = System.Drawing.Color.Transparent
        Me.Celsiuslabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Celsiuslabel.Name = "Celsiuslabel"
        Me.Celsiuslabel.Size = New System.Drawing.Size(114, 17)
        Me.Celsiuslabel.Text = "Spectrometer temp: -"
        '
        'LabelCalibration
        '
        Me.LabelCalibration.BackColor = System.Drawing.Color.Transparent
        Me.LabelCalibration.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalibration.Name = "LabelCalibration"
        Me.LabelCalibration.Padding = New System.Windows.Forms.Padding(50, 0, 0, 0)
        Me.LabelCalibration.Size = New System.Drawing.Size(151, 17)
        Me.LabelCalibration.Text = "Laser calibration: -"
        '
        'ToolStripStatusIntensityCalibrationFileLoaded
        '
        Me.ToolStripStatusIntensityCalibrationFileLoaded.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusIntensityCalibrationFileLoaded.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusIntensityCalibrationFileLoaded.Name = "ToolStripStatusIntensityCalibrationFileLoaded"
        Me.ToolStripStatusIntensityCalibrationFileLoaded.Padding = New System.Windows.Forms.Padding(50, 0, 0, 0)
        Me.ToolStripStatusIntensityCalibrationFileLoaded.Size = New System.Drawing.Size(169, 17)
        Me.ToolStripStatusIntensityCalibrationFileLoaded.Text = "Intensity calibration: -"
        '
        'CursorLabel
        '
        Me.CursorLabel.BackColor = System.Drawing.Color.Transparent
        Me.CursorLabel.Name = "CursorLabel"
        Me.CursorLabel.Size = New System.Drawing.Size(48, 17)
        Me.CursorLabel.Text = "Cursor: "
        Me.CursorLabel.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(699, 138)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(273, 319)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(265, 293)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "Tools"
        Me.TabPage1.Text = "Tools"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnFindPeaks)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 286)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(123, 150)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 63)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Diamond Color Grading"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnFindPeaks
        '
        Me.btnFindPeaks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindPeaks.Location = New System.Drawing.Point(7, 150)
        Me.btnFindPeaks.Name = "btnFindPeaks"
        Me.btnFindPeaks.Size = New System.Drawing.Size(110, 63)
        Me.btnFindPeaks.TabIndex = 7
        Me.btnFindPeaks.Text = "Find Peaks"
        Me.btnFindPeaks.UseVisualStyleBackColor = True
        Me.btnFindPeaks.Visible = False
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(7, 150)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(234, 63)
        Me.Button14.TabIndex = 6
        Me.Button14.Text = "Search Against the Raman Library"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(123, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 63)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Smooth"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(123, 81)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(117, 63)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Export to CrystalSleuth"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(7, 12)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(111, 63)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Trim Fingerprint Zone"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(7, 218)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(234, 63)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Search Against the PL Library (Experimental)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(7, 81)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(111, 63)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "Background Correction"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButtonFilterRaman)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(265, 293)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "Library1"
        Me.TabPage2.Text = "Raman Library"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ButtonFilterRaman
        '
        Me.ButtonFilterRaman.Enabled = False
        Me.ButtonFilterRaman.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFilterRaman.Location = New System.Drawing.Point(221, 5)
        Me.ButtonFilterRaman.Name = "ButtonFilterRaman"
        Me.ButtonFilterRaman.Size = New System.Drawing.Size(36, 21)
        Me.ButtonFilterRaman.TabIndex = 11
        Me.ButtonFilterRaman.Text = "Clear"
        Me.ButtonFilterRaman.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(11, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(21, 21)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "S"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Filter:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Open, Me.Expr1, Me.Spectra2File, Me.Ref})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.DataGridView1.DataSource = Me.List1BindingSource
    End Sub
End Class
