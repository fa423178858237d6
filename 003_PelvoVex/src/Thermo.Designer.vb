<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Thermo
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
        Dim ScaleRangeFill2 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill3 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim ScaleRangeFill4 As NationalInstruments.UI.ScaleRangeFill = New NationalInstruments.UI.ScaleRangeFill()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Thermo))
        Me.Thermometer1 = New NationalInstruments.UI.WindowsForms.Thermometer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownTemp = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.Thermometer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Thermometer1
        '
        Me.Thermometer1.BackColor = System.Drawing.Color.LightGray
        Me.Thermometer1.Border = NationalInstruments.UI.Border.Etched
        Me.Thermometer1.Caption = " Temperature"
        Me.Thermometer1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thermometer1.CaptionForeColor = System.Drawing.Color.Black
        Me.Thermometer1.Enabled = False
        Me.Thermometer1.FillColor = System.Drawing.Color.Blue
        Me.Thermometer1.FillStyle = NationalInstruments.UI.FillStyle.HorizontalGradient
        Me.Thermometer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Thermometer1.ForeColor = System.Drawing.Color.DimGray
        Me.Thermometer1.Location = New System.Drawing.Point(5, 9)
        Me.Thermometer1.Name = "Thermometer1"
        Me.Thermometer1.OutOfRangeMode = NationalInstruments.UI.NumericOutOfRangeMode.Highlight
        Me.Thermometer1.Range = New NationalInstruments.UI.Range(-25.0R, 25.0R)
        ScaleRangeFill1.Distance = 1.0!
        ScaleRangeFill1.Range = New NationalInstruments.UI.Range(-50.0R, -19.0R)
        ScaleRangeFill1.Width = 2.0!
        ScaleRangeFill2.Distance = 1.0!
        ScaleRangeFill2.Range = New NationalInstruments.UI.Range(-19.0R, -17.0R)
        ScaleRangeFill2.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Green, System.Drawing.Color.Yellow, 0.5R)
        ScaleRangeFill2.Width = 2.0!
        ScaleRangeFill3.Distance = 1.0!
        ScaleRangeFill3.Range = New NationalInstruments.UI.Range(-17.0R, -16.0R)
        ScaleRangeFill3.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateSolidStyle(System.Drawing.Color.Yellow)
        ScaleRangeFill3.Width = 2.0!
        ScaleRangeFill4.Distance = 1.0!
        ScaleRangeFill4.Range = New NationalInstruments.UI.Range(-16.0R, 50.0R)
        ScaleRangeFill4.Style = NationalInstruments.UI.ScaleRangeFillStyle.CreateGradientStyle(System.Drawing.Color.Yellow, System.Drawing.Color.Red, 0.5R)
        ScaleRangeFill4.Width = 2.0!
        Me.Thermometer1.RangeFills.AddRange(New NationalInstruments.UI.ScaleRangeFill() {ScaleRangeFill1, ScaleRangeFill2, ScaleRangeFill3, ScaleRangeFill4})
        Me.Thermometer1.Size = New System.Drawing.Size(85, 213)
        Me.Thermometer1.TabIndex = 0
        Me.Thermometer1.ThermometerStyle = NationalInstruments.UI.ThermometerStyle.Flat
        Me.Thermometer1.Value = 22.0R
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        Me.Timer1.Tag = "NotStarted"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(351, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(101, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 21)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Thermoelectric cooling"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(90, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(216, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "°C"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(115, 69)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(155, 17)
        Me.CheckBox1.TabIndex = 63
        Me.CheckBox1.Text = "Use Thermoelectric cooling"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'NumericUpDownTemp
        '
        Me.NumericUpDownTemp.Location = New System.Drawing.Point(167, 97)
        Me.NumericUpDownTemp.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.NumericUpDownTemp.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.NumericUpDownTemp.Name = "NumericUpDownTemp"
        Me.NumericUpDownTemp.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownTemp.TabIndex = 64
        Me.NumericUpDownTemp.Value = New Decimal(New Integer() {20, 0, 0, -2147483648})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(112, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Setpoint:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(-142, 221)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(584, 81)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "G"
        '
        'Thermo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(313, 270)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NumericUpDownTemp)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Thermometer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Thermo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TEC Information"
        CType(Me.Thermometer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Thermometer1 As NationalInstruments.UI.WindowsForms.Thermometer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownTemp As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
