<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UVNWiz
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelStep = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrimMin = New System.Windows.Forms.NumericUpDown()
        Me.TrimMax = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownSpecAve = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownUVCutout = New System.Windows.Forms.NumericUpDown()
        Me.RadioButtonABS = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTRA = New System.Windows.Forms.RadioButton()
        Me.CheckBoxUsePreviousSource = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSameIntegrationTime = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrimMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrimMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSpecAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUVCutout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'LabelStep
        '
        Me.LabelStep.Location = New System.Drawing.Point(12, 12)
        Me.LabelStep.Name = "LabelStep"
        Me.LabelStep.Size = New System.Drawing.Size(396, 45)
        Me.LabelStep.TabIndex = 0
        Me.LabelStep.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxSameIntegrationTime)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUsePreviousSource)
        Me.GroupBox1.Controls.Add(Me.RadioButtonTRA)
        Me.GroupBox1.Controls.Add(Me.RadioButtonABS)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownUVCutout)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownSpecAve)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TrimMax)
        Me.GroupBox1.Controls.Add(Me.TrimMin)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 220)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Settings"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wavelength range (nm):"
        '
        'TrimMin
        '
        Me.TrimMin.Location = New System.Drawing.Point(200, 22)
        Me.TrimMin.Name = "TrimMin"
        Me.TrimMin.Size = New System.Drawing.Size(70, 20)
        Me.TrimMin.TabIndex = 3
        Me.TrimMin.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'TrimMax
        '
        Me.TrimMax.Location = New System.Drawing.Point(280, 22)
        Me.TrimMax.Name = "TrimMax"
        Me.TrimMax.Size = New System.Drawing.Size(70, 20)
        Me.TrimMax.TabIndex = 4
        Me.TrimMax.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Spectra averaging:"
        '
        'NumericUpDownSpecAve
        '
        Me.NumericUpDownSpecAve.Location = New System.Drawing.Point(200, 48)
        Me.NumericUpDownSpecAve.Name = "NumericUpDownSpecAve"
        Me.NumericUpDownSpecAve.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownSpecAve.TabIndex = 6
        Me.NumericUpDownSpecAve.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownSpecAve.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSpecAve.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "UV cut-out (absorbance):"
        '
        'NumericUpDownUVCutout
        '
        Me.NumericUpDownUVCutout.Location = New System.Drawing.Point(200, 74)
        Me.NumericUpDownUVCutout.Name = "NumericUpDownUVCutout"
        Me.NumericUpDownUVCutout.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownUVCutout.TabIndex = 8
        Me.NumericUpDownUVCutout.DecimalPlaces = 1
        Me.NumericUpDownUVCutout.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownUVCutout.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownUVCutout.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownUVCutout.Value = New Decimal(New Integer() {21, 0, 0, 65536})
        '
        'RadioButtonABS
        '
        Me.RadioButtonABS.AutoSize = True
        Me.RadioButtonABS.Location = New System.Drawing.Point(10, 104)
        Me.RadioButtonABS.Name = "RadioButtonABS"
        Me.RadioButtonABS.Size = New System.Drawing.Size(120, 17)
        Me.RadioButtonABS.TabIndex = 9
        Me.RadioButtonABS.Text = "Absorbance"
        Me.RadioButtonABS.UseVisualStyleBackColor = True
        Me.RadioButtonABS.Checked = True
        Me.RadioButtonABS.TabStop = True
        '
        'RadioButtonTRA
        '
        Me.RadioButtonTRA.AutoSize = True
        Me.RadioButtonTRA.Location = New System.Drawing.Point(200, 104)
        Me.RadioButtonTRA.Name = "RadioButtonTRA"
        Me.RadioButtonTRA.Size = New System.Drawing.Size(120, 17)
        Me.RadioButtonTRA.TabIndex = 10
        Me.RadioButtonTRA.Text = "Transmittance"
        Me.RadioButtonTRA.UseVisualStyleBackColor = True
        '
        'CheckBoxUsePreviousSource
        '
        Me.CheckBoxUsePreviousSource.AutoSize = True
        Me.CheckBoxUsePreviousSource.Location = New System.Drawing.Point(10, 134)
        Me.CheckBoxUsePreviousSource.Name = "CheckBoxUsePreviousSource"
        Me.CheckBoxUsePreviousSource.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxUsePreviousSource.TabIndex = 11
        Me.CheckBoxUsePreviousSource.Text = "Use the previous light source spectrum"
        Me.CheckBoxUsePreviousSource.UseVisualStyleBackColor = True
        '
        'CheckBoxSameIntegrationTime
        '
        Me.CheckBoxSameIntegrationTime.AutoSize = True
        Me.CheckBoxSameIntegrationTime.Location = New System.Drawing.Point(10, 160)
        Me.CheckBoxSameIntegrationTime.Name = "CheckBoxSameIntegrationTime"
        Me.CheckBoxSameIntegrationTime.Size = New System.Drawing.Size(300, 17)
        Me.CheckBoxSameIntegrationTime.TabIndex = 12
        Me.CheckBoxSameIntegrationTime.Text = "Measure the sample with the light source integration time"
        Me.CheckBoxSameIntegrationTime.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(252, 295)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Next >"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(333, 295)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UVNWiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(420, 330)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelStep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UVNWiz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UV-Vis-NIR AutoScan Wizard"
        CType(Me.TrimMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrimMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSpecAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUVCutout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelStep As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrimMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents TrimMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSpecAve As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownUVCutout As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButtonABS As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTRA As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxUsePreviousSource As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSameIntegrationTime As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
