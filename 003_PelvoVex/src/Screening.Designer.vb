<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Screening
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Screening))
        Me.IntTime = New System.Windows.Forms.NumericUpDown()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.Annotation = New NationalInstruments.UI.XYRangeAnnotation()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.LabelPros = New System.Windows.Forms.Label()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.IntTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IntTime
        '
        Me.IntTime.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.IntTime.Location = New System.Drawing.Point(159, 222)
        Me.IntTime.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.IntTime.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.IntTime.Name = "IntTime"
        Me.IntTime.Size = New System.Drawing.Size(60, 20)
        Me.IntTime.TabIndex = 80
        Me.IntTime.Value = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.IntTime.Visible = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.Annotation})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Location = New System.Drawing.Point(353, 12)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1})
        Me.ScatterGraph1.Size = New System.Drawing.Size(388, 289)
        Me.ScatterGraph1.TabIndex = 81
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
        Me.Annotation.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0!, -45!)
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
        Me.XAxis1.Caption = "Raman Shift (cmˉ¹)"
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(1310.0R, 1360.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.Caption = "Intensity"
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Position = NationalInstruments.UI.YAxisPosition.Right
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 85000.0R)
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'LabelPros
        '
        Me.LabelPros.AutoSize = True
        Me.LabelPros.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPros.Location = New System.Drawing.Point(155, 4)
        Me.LabelPros.Name = "LabelPros"
        Me.LabelPros.Size = New System.Drawing.Size(58, 21)
        Me.LabelPros.TabIndex = 82
        Me.LabelPros.Text = "Signal"
        Me.LabelPros.Visible = False
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelID.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.Location = New System.Drawing.Point(364, 19)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(122, 34)
        Me.LabelID.TabIndex = 83
        Me.LabelID.Text = "Diamond"
        Me.LabelID.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "Exposure time (ms):"
        Me.Label8.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(234, 21)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Colorless Diamond Screening"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(107, 270)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 86
        Me.Button1.Text = "Exit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(18, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(291, 13)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "This tool is used for rapid colorless or near colorless diamond"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 13)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "screening. It separates diamond from all the imitations but does"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(325, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "not make distinction between natural and laboratory made diamond."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(297, 13)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "It is advised to start with known diamond sample, making sure"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(317, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "diamond Raman peak intensity at 1332 cmˉ¹ is stronger than 8000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(295, 13)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Each sample is analysed after inserting it on the sample stage"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 181)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "and closing the lid."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "counts. "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Instructions:"
        '
        'Screening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 313)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.LabelID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.IntTime)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelPros)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Screening"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuavaLia Diamond Screening"
        CType(Me.IntTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IntTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents Annotation As NationalInstruments.UI.XYRangeAnnotation
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents LabelPros As System.Windows.Forms.Label
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
