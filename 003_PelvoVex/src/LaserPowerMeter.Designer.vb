<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LaserPowerMeter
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
        Dim ScaleRangeFill1 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill6 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill7 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill2 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill3 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill4 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill5 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill8 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LaserPowerMeter))
        Me.Gauge1 = New NationalInstruments.UI.WindowsForms.Gauge()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.Gauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Gauge1
        '
        Me.Gauge1.CaptionVisible = False
        Me.Gauge1.DialColor = System.Drawing.Color.Black
        Me.Gauge1.GaugeStyle = NationalInstruments.UI.GaugeStyle.SunkenWithThinNeedle3D
        Me.Gauge1.Location = New System.Drawing.Point(-136, -4)
        Me.Gauge1.MajorDivisions.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gauge1.MajorDivisions.LabelForeColor = System.Drawing.Color.White
        Me.Gauge1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0' mW'")
        CType(Me.Gauge1.MajorDivisions, NationalInstruments.UI.ScaleDivisions).LineWidth = 4.0!
        CType(Me.Gauge1.MajorDivisions, NationalInstruments.UI.ScaleDivisions).TickColor = System.Drawing.Color.Black
        CType(Me.Gauge1.MajorDivisions, NationalInstruments.UI.ScaleDivisions).TickLength = 14.0!
        Me.Gauge1.MinorDivisions.Interval = 5.0R
        Me.Gauge1.MinorDivisions.LineWidth = 4.0!
        Me.Gauge1.MinorDivisions.TickColor = System.Drawing.Color.Black
        Me.Gauge1.MinorDivisions.TickLength = 6.0!
        Me.Gauge1.Name = "Gauge1"
        Me.Gauge1.PointerColor = System.Drawing.Color.Chartreuse
        Me.Gauge1.Range = New NationalInstruments.UI.Range(0.0R, 500.0R)
        ScaleRangeFill1.Distance = 3.0!
        ScaleRangeFill1.Range = New NationalInstruments.UI.Range(0.0R, 500.0R)
        ScaleRangeFill1.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateSolidStyle(System.Drawing.Color.White)
        ScaleRangeFill1.Width = 1.0!
        ScaleRangeFill6.Range = New NationalInstruments.UI.Range(190.0R, 210.0R)
        ScaleRangeFill6.Width = 4.0!
        ScaleRangeFill7.Range = New NationalInstruments.UI.Range(170.0R, 190.0R)
        ScaleRangeFill7.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Yellow, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer)), 0.5R)
        ScaleRangeFill7.Width = 4.0!
        ScaleRangeFill2.Range = New NationalInstruments.UI.Range(210.0R, 230.0R)
        ScaleRangeFill2.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Green, System.Drawing.Color.Yellow, 0.5R)
        ScaleRangeFill2.Width = 4.0!
        ScaleRangeFill3.Range = New NationalInstruments.UI.Range(230.0R, 250.0R)
        ScaleRangeFill3.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Yellow, System.Drawing.Color.Red, 0.5R)
        ScaleRangeFill3.Width = 4.0!
        ScaleRangeFill4.Range = New NationalInstruments.UI.Range(250.0R, 500.0R)
        ScaleRangeFill4.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateSolidStyle(System.Drawing.Color.Red)
        ScaleRangeFill4.Width = 4.0!
        ScaleRangeFill5.Range = New NationalInstruments.UI.Range(150.0R, 170.0R)
        ScaleRangeFill5.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Red, System.Drawing.Color.Yellow, 0.5R)
        ScaleRangeFill5.Width = 4.0!
        ScaleRangeFill8.Range = New NationalInstruments.UI.Range(0.0R, 150.0R)
        ScaleRangeFill8.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateSolidStyle(System.Drawing.Color.Red)
        ScaleRangeFill8.Width = 4.0!
        Me.Gauge1.RangeFills.AddRange(New NationalInstruments.UI.ScaleRangeFill() {ScaleRangeFill1, ScaleRangeFill6, ScaleRangeFill7, ScaleRangeFill2, ScaleRangeFill3, ScaleRangeFill4, ScaleRangeFill5, ScaleRangeFill8})
        Me.Gauge1.ScaleArc = New NationalInstruments.UI.Arc(153.0!, -125.0!)
        Me.Gauge1.ScaleBaseLineColor = System.Drawing.Color.Chartreuse
        Me.Gauge1.Size = New System.Drawing.Size(1045, 922)
        Me.Gauge1.SpindleColor = System.Drawing.Color.Black
        Me.Gauge1.TabIndex = 39
        Me.Gauge1.ToolTipFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0' mW'")
        Me.Gauge1.Value = 204.0R
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(-82, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 230)
        Me.Panel1.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(22, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "204 mW"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(640, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 40)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "λ=532 nm"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(783, 265)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 292)
        Me.Panel2.TabIndex = 42
        '
        'LaserPowerMeter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1049, 569)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Gauge1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LaserPowerMeter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Laser Power Meter"
        CType(Me.Gauge1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Gauge1 As NationalInstruments.UI.WindowsForms.Gauge
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
