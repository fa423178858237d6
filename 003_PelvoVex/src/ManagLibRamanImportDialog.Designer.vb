<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManagLibRamanImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ManagLibRamanImport))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButtonAVACSV = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPECSV = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBSpek = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMAGI = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBoxImportType = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelWait = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.RadioButtonAVACSV)
        Me.GroupBox1.Controls.Add(Me.RadioButtonPECSV)
        Me.GroupBox1.Controls.Add(Me.RadioButtonBSpek)
        Me.GroupBox1.Controls.Add(Me.RadioButtonMAGI)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(530, 166)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select file type:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(179, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 13)
        Me.Label8.TabIndex = 102
        Me.Label8.Text = "Possible spectrum types:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 101
        Me.Label7.Text = "File format:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(179, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 100
        Me.Label6.Text = "RAW (nm/intensity)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(179, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(344, 13)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "FTT (FTIR - transmission spectrum) or FTA (FTIR - absorption spectrum)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(179, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "RAM (Raman / PL)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(179, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 13)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "All types, automatically assigned"
        '
        'RadioButtonAVACSV
        '
        Me.RadioButtonAVACSV.AutoSize = True
        Me.RadioButtonAVACSV.Location = New System.Drawing.Point(19, 131)
        Me.RadioButtonAVACSV.Name = "RadioButtonAVACSV"
        Me.RadioButtonAVACSV.Size = New System.Drawing.Size(99, 17)
        Me.RadioButtonAVACSV.TabIndex = 3
        Me.RadioButtonAVACSV.Text = "BELSANOR PL (.csv)"
        Me.RadioButtonAVACSV.UseVisualStyleBackColor = True
        '
        'RadioButtonPECSV
        '
        Me.RadioButtonPECSV.AutoSize = True
        Me.RadioButtonPECSV.Location = New System.Drawing.Point(19, 108)
        Me.RadioButtonPECSV.Name = "RadioButtonPECSV"
        Me.RadioButtonPECSV.Size = New System.Drawing.Size(140, 17)
        Me.RadioButtonPECSV.TabIndex = 2
        Me.RadioButtonPECSV.Text = "Perkin-Elmer FTIR (.csv)"
        Me.RadioButtonPECSV.UseVisualStyleBackColor = True
        '
        'RadioButtonBSpek
        '
        Me.RadioButtonBSpek.AutoSize = True
        Me.RadioButtonBSpek.Location = New System.Drawing.Point(19, 85)
        Me.RadioButtonBSpek.Name = "RadioButtonBSpek"
        Me.RadioButtonBSpek.Size = New System.Drawing.Size(128, 17)
        Me.RadioButtonBSpek.TabIndex = 1
        Me.RadioButtonBSpek.Text = "BWSpek Raman (.txt)"
        Me.RadioButtonBSpek.UseVisualStyleBackColor = True
        '
        'RadioButtonMAGI
        '
        Me.RadioButtonMAGI.AutoSize = True
        Me.RadioButtonMAGI.Checked = True
        Me.RadioButtonMAGI.Location = New System.Drawing.Point(19, 62)
        Me.RadioButtonMAGI.Name = "RadioButtonMAGI"
        Me.RadioButtonMAGI.Size = New System.Drawing.Size(123, 17)
        Me.RadioButtonMAGI.TabIndex = 0
        Me.RadioButtonMAGI.TabStop = True
        Me.RadioButtonMAGI.Text = "MAGI Spectrum (.txt)"
        Me.RadioButtonMAGI.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(184, 194)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(265, 194)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBoxImportType
        '
        Me.TextBoxImportType.Location = New System.Drawing.Point(358, 226)
        Me.TextBoxImportType.Name = "TextBoxImportType"
        Me.TextBoxImportType.Size = New System.Drawing.Size(43, 20)
        Me.TextBoxImportType.TabIndex = 44
        Me.TextBoxImportType.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(375, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 227)
        Me.Panel1.TabIndex = 45
        Me.Panel1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(235, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Please wait..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(234, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Importing spectrum and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "compiling search data..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(26, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(139, 134)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 95
        Me.PictureBox1.TabStop = False
        '
        'LabelWait
        '
        Me.LabelWait.AutoSize = True
        Me.LabelWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWait.Location = New System.Drawing.Point(50, 88)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(280, 20)
        Me.LabelWait.TabIndex = 46
        Me.LabelWait.Text = "Importing spectrum. Please wait..."
        Me.LabelWait.Visible = False
        '
        'ManagLibRamanImport
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(558, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBoxImportType)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "ManagLibRamanImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import spectrum"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonMAGI As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxImportType As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonPECSV As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonBSpek As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAVACSV As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelWait As System.Windows.Forms.Label
End Class
