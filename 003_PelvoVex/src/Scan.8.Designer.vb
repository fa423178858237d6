Partial Class Scan
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        Me.btnHalogen.Location = New System.Drawing.Point(51, 3)
        Me.btnHalogen.Name = "btnHalogen"
        Me.btnHalogen.Size = New System.Drawing.Size(57, 16)
        Me.btnHalogen.TabIndex = 0
        Me.btnHalogen.TabStop = True
        Me.btnHalogen.Text = "Halogen"
        Me.btnHalogen.UseVisualStyleBackColor = True
        '
        'LightsourcePanel
        '
        Me.LightsourcePanel.BackColor = System.Drawing.Color.DimGray
        Me.LightsourcePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LightsourcePanel.Controls.Add(Me.btnXenon)
        Me.LightsourcePanel.Controls.Add(Me.Label76)
        Me.LightsourcePanel.Controls.Add(Me.btnHalogen)
        Me.LightsourcePanel.Enabled = False
        Me.LightsourcePanel.Location = New System.Drawing.Point(702, 87)
        Me.LightsourcePanel.Name = "LightsourcePanel"
        Me.LightsourcePanel.Size = New System.Drawing.Size(175, 23)
        Me.LightsourcePanel.TabIndex = 58
        Me.LightsourcePanel.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(289, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Resolution:"
        Me.Label12.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(6, 567)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Gain:"
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(171, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Averages:"
        Me.Label9.Visible = False
        '
        'NumericUpDownFTIRAverages
        '
        Me.NumericUpDownFTIRAverages.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownFTIRAverages.Location = New System.Drawing.Point(5, 503)
        Me.NumericUpDownFTIRAverages.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDownFTIRAverages.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownFTIRAverages.Name = "NumericUpDownFTIRAverages"
        Me.NumericUpDownFTIRAverages.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownFTIRAverages.TabIndex = 49
        Me.NumericUpDownFTIRAverages.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownFTIRAverages.Visible = False
        '
        'ComboBoxFTIRResolution
        '
        Me.ComboBoxFTIRResolution.FormattingEnabled = True
        Me.ComboBoxFTIRResolution.Items.AddRange(New Object() {"1", "2", "4", "8", "16", "32"})
        Me.ComboBoxFTIRResolution.Location = New System.Drawing.Point(5, 542)
        Me.ComboBoxFTIRResolution.Name = "ComboBoxFTIRResolution"
        Me.ComboBoxFTIRResolution.Size = New System.Drawing.Size(43, 21)
        Me.ComboBoxFTIRResolution.TabIndex = 55
        Me.ComboBoxFTIRResolution.Visible = False
        '
        'ComboBoxFTIRResult
        '
        Me.ComboBoxFTIRResult.DropDownWidth = 120
        Me.ComboBoxFTIRResult.FormattingEnabled = True
        Me.ComboBoxFTIRResult.Items.AddRange(New Object() {"Absorption", "Transmission", "Specular reflectance"})
        Me.ComboBoxFTIRResult.Location = New System.Drawing.Point(-45, 625)
        Me.ComboBoxFTIRResult.Name = "ComboBoxFTIRResult"
        Me.ComboBoxFTIRResult.Size = New System.Drawing.Size(93, 21)
        Me.ComboBoxFTIRResult.TabIndex = 59
        Me.ComboBoxFTIRResult.Visible = False
        '
        'LabelFTIRResult
        '
        Me.LabelFTIRResult.AutoSize = True
        Me.LabelFTIRResult.BackColor = System.Drawing.Color.Transparent
        Me.LabelFTIRResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFTIRResult.ForeColor = System.Drawing.Color.White
        Me.LabelFTIRResult.Location = New System.Drawing.Point(415, 90)
        Me.LabelFTIRResult.Name = "LabelFTIRResult"
        Me.LabelFTIRResult.Size = New System.Drawing.Size(62, 13)
        Me.LabelFTIRResult.TabIndex = 60
        Me.LabelFTIRResult.Text = "Experiment:"
        Me.LabelFTIRResult.Visible = False
        '
        'ComboBoxFTIRGain
        '
        Me.ComboBoxFTIRGain.FormattingEnabled = True
        Me.ComboBoxFTIRGain.Items.AddRange(New Object() {"0", "1", "2", "4", "8"})
        Me.ComboBoxFTIRGain.Location = New System.Drawing.Point(3, 585)
        Me.ComboBoxFTIRGain.Name = "ComboBoxFTIRGain"
        Me.ComboBoxFTIRGain.Size = New System.Drawing.Size(45, 21)
        Me.ComboBoxFTIRGain.TabIndex = 61
        Me.ComboBoxFTIRGain.Visible = False
        '
        'List2TableAdapter
        '
        Me.List2TableAdapter.ClearBeforeFill = True
        '
        'List2FTIRBindingSource
        '
        Me.List2FTIRBindingSource.DataMember = "List2"
        Me.List2FTIRBindingSource.DataSource = Me.QuavaLiaDataSet2
        Me.List2FTIRBindingSource.Filter = "DBID=0"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(12, 123)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(17, 13)
        Me.Button13.TabIndex = 62
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(154, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1006, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 63
        Me.PictureBox2.TabStop = False
        '
        'Scan
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1383, 731)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.ComboBoxFTIRGain)
        Me.Controls.Add(Me.LabelFTIRResult)
        Me.Controls.Add(Me.ComboBoxFTIRResult)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboBoxFTIRResolution)
        Me.Controls.Add(Me.NumericUpDownFTIRAverages)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LightsourcePanel)
        Me.Controls.Add(Me.UnitResponseWarning)
        Me.Controls.Add(Me.NumericUpDownStrobe)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.NumericUpDownLaserPower)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.NumericUpDownBoxCar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Led1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.NumericUpDownAverages)
        Me.Controls.Add(Me.NumericUpDownIntTime)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.ScatterGraph1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.ScanLocation
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Scan"
        Me.Text = "NWSL - Northwind Spectral Labs"
        CType(Me.NumericUpDownIntTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAverages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        CType(Me.List1BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuavaLiaDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.List2BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuavaLiaDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownBoxCar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDownLaserPower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBoxFTIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStrobe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.LightsourcePanel.ResumeLayout(False)
        Me.LightsourcePanel.PerformLayout()
        CType(Me.NumericUpDownFTIRAverages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.List2FTIRBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
