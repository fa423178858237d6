<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dark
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
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelSec = New System.Windows.Forms.Label()
        Me.Tank1 = New NationalInstruments.UI.WindowsForms.Tank()
        Me.Tank2 = New NationalInstruments.UI.WindowsForms.Tank()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tank1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tank2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Location = New System.Drawing.Point(12, 12)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1})
        Me.ScatterGraph1.Size = New System.Drawing.Size(381, 282)
        Me.ScatterGraph1.TabIndex = 16
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot1.PointColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.PointSize = New System.Drawing.Size(1, 1)
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        Me.XAxis1.Range = New NationalInstruments.UI.Range(200.0R, 4495.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.Caption = "Count"
        Me.YAxis1.CaptionVisible = False
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(399, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "DarkScan"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(399, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Please keep the lid closed during the measurement..."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(496, 237)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 24)
        Me.Button1.TabIndex = 20
        Me.Button1.TabStop = False
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(399, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Acquiring spectrum"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(399, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Acquiring dark spectrum... please wait."
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(335, 339)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Run"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(399, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Total Progress: 0%"
        '
        'LabelSec
        '
        Me.LabelSec.AutoSize = True
        Me.LabelSec.BackColor = System.Drawing.Color.Transparent
        Me.LabelSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSec.Location = New System.Drawing.Point(399, 82)
        Me.LabelSec.Name = "LabelSec"
        Me.LabelSec.Size = New System.Drawing.Size(82, 13)
        Me.LabelSec.TabIndex = 37
        Me.LabelSec.Text = "Remaining time:"
        Me.LabelSec.Visible = False
        '
        'Tank1
        '
        Me.Tank1.Location = New System.Drawing.Point(397, 129)
        Me.Tank1.Name = "Tank1"
        Me.Tank1.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank1.ScalePosition = NationalInstruments.UI.NumericScalePosition.Left
        Me.Tank1.ScaleVisible = False
        Me.Tank1.Size = New System.Drawing.Size(288, 35)
        Me.Tank1.TabIndex = 41
        Me.Tank1.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        Me.Tank1.ToolTipsEnabled = False
        '
        'Tank2
        '
        Me.Tank2.Location = New System.Drawing.Point(397, 185)
        Me.Tank2.Name = "Tank2"
        Me.Tank2.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank2.ScalePosition = NationalInstruments.UI.NumericScalePosition.Left
        Me.Tank2.ScaleVisible = False
        Me.Tank2.Size = New System.Drawing.Size(288, 35)
        Me.Tank2.TabIndex = 42
        Me.Tank2.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        Me.Tank2.ToolTipsEnabled = False
        '
        'Dark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 302)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tank2)
        Me.Controls.Add(Me.Tank1)
        Me.Controls.Add(Me.LabelSec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "Dark"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DarkScan"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents LabelSec As System.Windows.Forms.Label
    Friend WithEvents Tank1 As NationalInstruments.UI.WindowsForms.Tank
    Friend WithEvents Tank2 As NationalInstruments.UI.WindowsForms.Tank

End Class
