<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNew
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
        Me.TextBoxGem = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxSpecies = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxColor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxSampleNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDownDBID = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumericUpDownType = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDownDBID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gem:"
        '
        'TextBoxGem
        '
        Me.TextBoxGem.Location = New System.Drawing.Point(110, 12)
        Me.TextBoxGem.Name = "TextBoxGem"
        Me.TextBoxGem.Size = New System.Drawing.Size(238, 20)
        Me.TextBoxGem.TabIndex = 1
        Me.TextBoxGem.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Species:"
        '
        'TextBoxSpecies
        '
        Me.TextBoxSpecies.Location = New System.Drawing.Point(110, 38)
        Me.TextBoxSpecies.Name = "TextBoxSpecies"
        Me.TextBoxSpecies.Size = New System.Drawing.Size(238, 20)
        Me.TextBoxSpecies.TabIndex = 3
        Me.TextBoxSpecies.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Color:"
        '
        'TextBoxColor
        '
        Me.TextBoxColor.Location = New System.Drawing.Point(110, 64)
        Me.TextBoxColor.Name = "TextBoxColor"
        Me.TextBoxColor.Size = New System.Drawing.Size(238, 20)
        Me.TextBoxColor.TabIndex = 5
        Me.TextBoxColor.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Sample no.:"
        '
        'TextBoxSampleNo
        '
        Me.TextBoxSampleNo.Location = New System.Drawing.Point(110, 90)
        Me.TextBoxSampleNo.Name = "TextBoxSampleNo"
        Me.TextBoxSampleNo.Size = New System.Drawing.Size(238, 20)
        Me.TextBoxSampleNo.TabIndex = 7
        Me.TextBoxSampleNo.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Library (DBID):"
        '
        'NumericUpDownDBID
        '
        Me.NumericUpDownDBID.Location = New System.Drawing.Point(110, 116)
        Me.NumericUpDownDBID.Name = "NumericUpDownDBID"
        Me.NumericUpDownDBID.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownDBID.TabIndex = 9
        Me.NumericUpDownDBID.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Type:"
        '
        'NumericUpDownType
        '
        Me.NumericUpDownType.Location = New System.Drawing.Point(110, 142)
        Me.NumericUpDownType.Name = "NumericUpDownType"
        Me.NumericUpDownType.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownType.TabIndex = 11
        Me.NumericUpDownType.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDownType.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 185)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(273, 185)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'AddNew
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(360, 220)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NumericUpDownType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NumericUpDownDBID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxSampleNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxColor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxSpecies)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxGem)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add new library spectrum"
        CType(Me.NumericUpDownDBID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxGem As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSpecies As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxColor As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSampleNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDBID As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownType As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
