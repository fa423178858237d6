<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CopyImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CopyImage))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonBlack = New System.Windows.Forms.RadioButton()
        Me.RadioButtonWhite = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.NumericUpDownLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.LabelIndex = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownCustomSize2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownCustomSize1 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButtonSizeCustom = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSizeMini = New System.Windows.Forms.RadioButton()
        Me.RadioButtonExtraLarge = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSizeLarge = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSizeMedium = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSizeSmall = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSizeCurrent = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownCustomSize2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCustomSize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(587, 404)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 28)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "CopyOld"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(357, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 28)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Caption:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(61, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(364, 20)
        Me.TextBox1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonBlack)
        Me.GroupBox1.Controls.Add(Me.RadioButtonWhite)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(291, 49)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Background color:"
        '
        'RadioButtonBlack
        '
        Me.RadioButtonBlack.AutoSize = True
        Me.RadioButtonBlack.Location = New System.Drawing.Point(95, 19)
        Me.RadioButtonBlack.Name = "RadioButtonBlack"
        Me.RadioButtonBlack.Size = New System.Drawing.Size(122, 17)
        Me.RadioButtonBlack.TabIndex = 2
        Me.RadioButtonBlack.Text = "Current Color Theme"
        Me.RadioButtonBlack.UseVisualStyleBackColor = True
        '
        'RadioButtonWhite
        '
        Me.RadioButtonWhite.AutoSize = True
        Me.RadioButtonWhite.Checked = True
        Me.RadioButtonWhite.Location = New System.Drawing.Point(25, 19)
        Me.RadioButtonWhite.Name = "RadioButtonWhite"
        Me.RadioButtonWhite.Size = New System.Drawing.Size(53, 17)
        Me.RadioButtonWhite.TabIndex = 1
        Me.RadioButtonWhite.TabStop = True
        Me.RadioButtonWhite.Text = "White"
        Me.RadioButtonWhite.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(42, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(99, 28)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Copy to Clipboard"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDownLineWidth
        '
        Me.NumericUpDownLineWidth.Location = New System.Drawing.Point(387, 57)
        Me.NumericUpDownLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownLineWidth.Name = "NumericUpDownLineWidth"
        Me.NumericUpDownLineWidth.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownLineWidth.TabIndex = 3
        Me.NumericUpDownLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelIndex
        '
        Me.LabelIndex.AutoSize = True
        Me.LabelIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndex.Location = New System.Drawing.Point(323, 60)
        Me.LabelIndex.Name = "LabelIndex"
        Me.LabelIndex.Size = New System.Drawing.Size(58, 13)
        Me.LabelIndex.TabIndex = 50
        Me.LabelIndex.Text = "Line width:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Location = New System.Drawing.Point(-29, 228)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(536, 60)
        Me.GroupBox2.TabIndex = 51
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "G"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(252, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(99, 28)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Save As PDF..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(147, 19)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 28)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "Save As Image..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDownCustomSize2)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownCustomSize1)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeCustom)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeMini)
        Me.GroupBox3.Controls.Add(Me.RadioButtonExtraLarge)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeLarge)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeMedium)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeSmall)
        Me.GroupBox3.Controls.Add(Me.RadioButtonSizeCurrent)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 97)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(412, 130)
        Me.GroupBox3.TabIndex = 52
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Image size:"
        '
        'NumericUpDownCustomSize2
        '
        Me.NumericUpDownCustomSize2.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownCustomSize2.Location = New System.Drawing.Point(287, 97)
        Me.NumericUpDownCustomSize2.Maximum = New Decimal(New Integer() {200000, 0, 0, 0})
        Me.NumericUpDownCustomSize2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCustomSize2.Name = "NumericUpDownCustomSize2"
        Me.NumericUpDownCustomSize2.Size = New System.Drawing.Size(53, 20)
        Me.NumericUpDownCustomSize2.TabIndex = 12
        Me.NumericUpDownCustomSize2.Value = New Decimal(New Integer() {768, 0, 0, 0})
        '
        'NumericUpDownCustomSize1
        '
        Me.NumericUpDownCustomSize1.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownCustomSize1.Location = New System.Drawing.Point(210, 97)
        Me.NumericUpDownCustomSize1.Maximum = New Decimal(New Integer() {200000, 0, 0, 0})
        Me.NumericUpDownCustomSize1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCustomSize1.Name = "NumericUpDownCustomSize1"
        Me.NumericUpDownCustomSize1.Size = New System.Drawing.Size(53, 20)
        Me.NumericUpDownCustomSize1.TabIndex = 11
        Me.NumericUpDownCustomSize1.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'RadioButtonSizeCustom
        '
        Me.RadioButtonSizeCustom.AutoSize = True
        Me.RadioButtonSizeCustom.Location = New System.Drawing.Point(210, 74)
        Me.RadioButtonSizeCustom.Name = "RadioButtonSizeCustom"
        Me.RadioButtonSizeCustom.Size = New System.Drawing.Size(81, 17)
        Me.RadioButtonSizeCustom.TabIndex = 10
        Me.RadioButtonSizeCustom.Text = "Custom size"
        Me.RadioButtonSizeCustom.UseVisualStyleBackColor = True
        '
        'RadioButtonSizeMini
        '
        Me.RadioButtonSizeMini.AutoSize = True
        Me.RadioButtonSizeMini.Location = New System.Drawing.Point(24, 53)
        Me.RadioButtonSizeMini.Name = "RadioButtonSizeMini"
        Me.RadioButtonSizeMini.Size = New System.Drawing.Size(100, 17)
        Me.RadioButtonSizeMini.TabIndex = 5
        Me.RadioButtonSizeMini.Text = "Mini (400 x 300)"
        Me.RadioButtonSizeMini.UseVisualStyleBackColor = True
        '
        'RadioButtonExtraLarge
        '
        Me.RadioButtonExtraLarge.AutoSize = True
        Me.RadioButtonExtraLarge.Location = New System.Drawing.Point(210, 53)
        Me.RadioButtonExtraLarge.Name = "RadioButtonExtraLarge"
        Me.RadioButtonExtraLarge.Size = New System.Drawing.Size(147, 17)
        Me.RadioButtonExtraLarge.TabIndex = 9
        Me.RadioButtonExtraLarge.Text = "Extra Large (1600 x 1200)"
        Me.RadioButtonExtraLarge.UseVisualStyleBackColor = True
        '
        'RadioButtonSizeLarge
        '
        Me.RadioButtonSizeLarge.AutoSize = True
        Me.RadioButtonSizeLarge.Location = New System.Drawing.Point(210, 30)
        Me.RadioButtonSizeLarge.Name = "RadioButtonSizeLarge"
        Me.RadioButtonSizeLarge.Size = New System.Drawing.Size(120, 17)
        Me.RadioButtonSizeLarge.TabIndex = 8
        Me.RadioButtonSizeLarge.Text = "Large (1280 x 1024)"
        Me.RadioButtonSizeLarge.UseVisualStyleBackColor = True
        '
        'RadioButtonSizeMedium
        '
        Me.RadioButtonSizeMedium.AutoSize = True
        Me.RadioButtonSizeMedium.Location = New System.Drawing.Point(24, 97)
        Me.RadioButtonSizeMedium.Name = "RadioButtonSizeMedium"
        Me.RadioButtonSizeMedium.Size = New System.Drawing.Size(124, 17)
        Me.RadioButtonSizeMedium.TabIndex = 7
        Me.RadioButtonSizeMedium.Text = "Medium (1024 x 768)"
        Me.RadioButtonSizeMedium.UseVisualStyleBackColor = True
        '
        'RadioButtonSizeSmall
        '
        Me.RadioButtonSizeSmall.AutoSize = True
        Me.RadioButtonSizeSmall.Location = New System.Drawing.Point(24, 74)
        Me.RadioButtonSizeSmall.Name = "RadioButtonSizeSmall"
        Me.RadioButtonSizeSmall.Size = New System.Drawing.Size(106, 17)
        Me.RadioButtonSizeSmall.TabIndex = 6
        Me.RadioButtonSizeSmall.Text = "Small (800 x 600)"
        Me.RadioButtonSizeSmall.UseVisualStyleBackColor = True
        '
        'RadioButtonSizeCurrent
        '
        Me.RadioButtonSizeCurrent.AutoSize = True
        Me.RadioButtonSizeCurrent.Checked = True
        Me.RadioButtonSizeCurrent.Location = New System.Drawing.Point(24, 30)
        Me.RadioButtonSizeCurrent.Name = "RadioButtonSizeCurrent"
        Me.RadioButtonSizeCurrent.Size = New System.Drawing.Size(110, 17)
        Me.RadioButtonSizeCurrent.TabIndex = 4
        Me.RadioButtonSizeCurrent.TabStop = True
        Me.RadioButtonSizeCurrent.Text = "Current graph size"
        Me.RadioButtonSizeCurrent.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(269, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "x"
        '
        'CopyImage
        '
        Me.AcceptButton = Me.Button4
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(437, 284)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LabelIndex)
        Me.Controls.Add(Me.NumericUpDownLineWidth)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CopyImage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Image"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownCustomSize2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCustomSize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonBlack As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonWhite As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelIndex As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonSizeCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSizeMini As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonExtraLarge As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSizeLarge As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSizeMedium As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSizeSmall As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSizeCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownCustomSize2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownCustomSize1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
