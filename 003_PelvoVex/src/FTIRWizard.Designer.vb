<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTIRWizard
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonAbs = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTrans = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRefl = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose the measurement type, remove the sample from the sample stage and click Start to acquire the background spectrum."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonRefl)
        Me.GroupBox1.Controls.Add(Me.RadioButtonTrans)
        Me.GroupBox1.Controls.Add(Me.RadioButtonAbs)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 100)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Measurement type"
        '
        'RadioButtonAbs
        '
        Me.RadioButtonAbs.AutoSize = True
        Me.RadioButtonAbs.Location = New System.Drawing.Point(15, 22)
        Me.RadioButtonAbs.Name = "RadioButtonAbs"
        Me.RadioButtonAbs.Size = New System.Drawing.Size(150, 17)
        Me.RadioButtonAbs.TabIndex = 2
        Me.RadioButtonAbs.Text = "Absorption"
        Me.RadioButtonAbs.UseVisualStyleBackColor = True
        Me.RadioButtonAbs.Checked = True
        Me.RadioButtonAbs.TabStop = True
        '
        'RadioButtonTrans
        '
        Me.RadioButtonTrans.AutoSize = True
        Me.RadioButtonTrans.Location = New System.Drawing.Point(15, 45)
        Me.RadioButtonTrans.Name = "RadioButtonTrans"
        Me.RadioButtonTrans.Size = New System.Drawing.Size(150, 17)
        Me.RadioButtonTrans.TabIndex = 3
        Me.RadioButtonTrans.Text = "Transmission"
        Me.RadioButtonTrans.UseVisualStyleBackColor = True
        '
        'RadioButtonRefl
        '
        Me.RadioButtonRefl.AutoSize = True
        Me.RadioButtonRefl.Location = New System.Drawing.Point(15, 68)
        Me.RadioButtonRefl.Name = "RadioButtonRefl"
        Me.RadioButtonRefl.Size = New System.Drawing.Size(150, 17)
        Me.RadioButtonRefl.TabIndex = 4
        Me.RadioButtonRefl.Text = "Specular reflectance"
        Me.RadioButtonRefl.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(232, 165)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(313, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FTIRWizard
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FTIRWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FTIR AutoScan Wizard"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAbs As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTrans As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRefl As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
