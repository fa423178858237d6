<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Full
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Full))
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.MaxCountCursor = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.Bleaching = New NationalInstruments.UI.ScatterPlot()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelSaturated = New System.Windows.Forms.Label()
        Me.TypeFlag = New System.Windows.Forms.Label()
        Me.LabelSec = New System.Windows.Forms.Label()
        Me.RadioButton0 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Tank1 = New NationalInstruments.UI.WindowsForms.Tank()
        Me.Tank2 = New NationalInstruments.UI.WindowsForms.Tank()
        Me.LabelID = New System.Windows.Forms.Label()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.Bleaching})
        Me.ScatterGraph1.Size = New System.Drawing.Size(381, 282)
        Me.ScatterGraph1.TabIndex = 17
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
        Me.MaxCountCursor.SnapMode = CType(0, NationalInstruments.UI.CursorSnapMode)
        Me.MaxCountCursor.VerticalCrosshairMode = CType(0, NationalInstruments.UI.CursorCrosshairMode)
        Me.MaxCountCursor.Visible = False
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.AntiAliased = True
        Me.ScatterPlot1.HistoryCapacity = 10000
        Me.ScatterPlot1.LineColor = System.Drawing.Color.Chartreuse
        Me.ScatterPlot1.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.GridVisible = True
        CType(Me.XAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = System.Drawing.Color.Transparent
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.GridVisible = True
        Me.XAxis1.Mode = CType(0, NationalInstruments.UI.AxisMode)
        Me.XAxis1.Range = New NationalInstruments.UI.Range(200.0R, 4475.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 4
        Me.YAxis1.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateGenericMode("G6")
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.GridVisible = True
        CType(Me.YAxis1.MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "G6")
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.MinorDivisions.GridVisible = True
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 66000.0R)
        '
        'Bleaching
        '
        Me.Bleaching.AntiAliased = True
        Me.Bleaching.HistoryCapacity = 10000
        Me.Bleaching.LineColor = System.Drawing.Color.WhiteSmoke
        Me.Bleaching.LineColorPrecedence = CType(1, NationalInstruments.UI.ColorPrecedence)
        Me.Bleaching.Visible = False
        Me.Bleaching.XAxis = Me.XAxis1
        Me.Bleaching.YAxis = Me.YAxis1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(399, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Total Progress: 0%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(399, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 21)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "FullScan"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(399, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Please keep the lid closed during the measurement..."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(496, 237)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 24)
        Me.Button1.TabIndex = 29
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
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Acquiring spectrum"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(399, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Acquiring spectrum... please wait."
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'LabelSaturated
        '
        Me.LabelSaturated.AutoSize = True
        Me.LabelSaturated.BackColor = System.Drawing.Color.Black
        Me.LabelSaturated.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSaturated.ForeColor = System.Drawing.Color.Red
        Me.LabelSaturated.Location = New System.Drawing.Point(106, 29)
        Me.LabelSaturated.Name = "LabelSaturated"
        Me.LabelSaturated.Size = New System.Drawing.Size(193, 13)
        Me.LabelSaturated.TabIndex = 34
        Me.LabelSaturated.Text = "Note! Spectrum is partially saturated"
        Me.LabelSaturated.Visible = False
        '
        'TypeFlag
        '
        Me.TypeFlag.AutoSize = True
        Me.TypeFlag.Location = New System.Drawing.Point(643, 283)
        Me.TypeFlag.Name = "TypeFlag"
        Me.TypeFlag.Size = New System.Drawing.Size(40, 13)
        Me.TypeFlag.TabIndex = 35
        Me.TypeFlag.Text = "Normal"
        Me.TypeFlag.Visible = False
        '
        'LabelSec
        '
        Me.LabelSec.AutoSize = True
        Me.LabelSec.BackColor = System.Drawing.Color.Transparent
        Me.LabelSec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSec.Location = New System.Drawing.Point(399, 81)
        Me.LabelSec.Name = "LabelSec"
        Me.LabelSec.Size = New System.Drawing.Size(82, 13)
        Me.LabelSec.TabIndex = 36
        Me.LabelSec.Text = "Remaining time:"
        Me.LabelSec.Visible = False
        '
        'RadioButton0
        '
        Me.RadioButton0.AutoSize = True
        Me.RadioButton0.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton0.Location = New System.Drawing.Point(59, 6)
        Me.RadioButton0.Name = "RadioButton0"
        Me.RadioButton0.Size = New System.Drawing.Size(40, 16)
        Me.RadioButton0.TabIndex = 37
        Me.RadioButton0.Text = "Raw"
        Me.RadioButton0.UseVisualStyleBackColor = True
        Me.RadioButton0.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(108, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton1.TabIndex = 38
        Me.RadioButton1.Text = "Abs"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(157, 6)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 39
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "T%"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'Tank1
        '
        Me.Tank1.Location = New System.Drawing.Point(395, 129)
        Me.Tank1.Name = "Tank1"
        Me.Tank1.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank1.ScalePosition = CType(1, NationalInstruments.UI.NumericScalePosition)
        Me.Tank1.ScaleVisible = False
        Me.Tank1.Size = New System.Drawing.Size(288, 35)
        Me.Tank1.TabIndex = 40
        Me.Tank1.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        Me.Tank1.ToolTipsEnabled = False
        '
        'Tank2
        '
        Me.Tank2.Location = New System.Drawing.Point(395, 185)
        Me.Tank2.Name = "Tank2"
        Me.Tank2.Range = New NationalInstruments.UI.Range(0.0R, 100.0R)
        Me.Tank2.ScalePosition = CType(1, NationalInstruments.UI.NumericScalePosition)
        Me.Tank2.ScaleVisible = False
        Me.Tank2.Size = New System.Drawing.Size(288, 35)
        Me.Tank2.TabIndex = 41
        Me.Tank2.TankStyle = NationalInstruments.UI.TankStyle.Raised3D
        Me.Tank2.ToolTipsEnabled = False
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelID.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.Location = New System.Drawing.Point(147, 33)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(212, 34)
        Me.LabelID.TabIndex = 84
        Me.LabelID.Text = "Natural diamond"
        Me.LabelID.Visible = False
        '
        'Full
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 302)
        Me.Controls.Add(Me.LabelID)
        Me.Controls.Add(Me.Tank2)
        Me.Controls.Add(Me.Tank1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton0)
        Me.Controls.Add(Me.LabelSec)
        Me.Controls.Add(Me.LabelSaturated)
        Me.Controls.Add(Me.TypeFlag)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Full"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FullScan"
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxCountCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tank2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ScatterGraph1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As Timer
    Friend WithEvents LabelSaturated As Label
    Friend WithEvents Bleaching As NationalInstruments.UI.ScatterPlot
    Friend WithEvents TypeFlag As Label
    Friend WithEvents MaxCountCursor As NationalInstruments.UI.XYCursor
    Friend WithEvents LabelSec As Label
    Friend WithEvents RadioButton0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Tank1 As NationalInstruments.UI.WindowsForms.Tank
    Friend WithEvents Tank2 As NationalInstruments.UI.WindowsForms.Tank
    Friend WithEvents LabelID As System.Windows.Forms.Label
End Class
