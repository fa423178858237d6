<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaColor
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
        Me.ColumnStone = New System.Windows.Forms.ColumnHeader()
        Me.ColumnPosition = New System.Windows.Forms.ColumnHeader()
        Me.ColumnWeight = New System.Windows.Forms.ColumnHeader()
        Me.ColumnValue = New System.Windows.Forms.ColumnHeader()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxMasterSet = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ColumnStone
        '
        Me.ColumnStone.Text = "Master stone"
        Me.ColumnStone.Width = 160
        '
        'ColumnPosition
        '
        Me.ColumnPosition.Text = "Position"
        Me.ColumnPosition.Width = 70
        '
        'ColumnWeight
        '
        Me.ColumnWeight.Text = "Weight"
        Me.ColumnWeight.Width = 70
        '
        'ColumnValue
        '
        Me.ColumnValue.Text = "Color value"
        Me.ColumnValue.Width = 110
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Master set:"
        '
        'ComboBoxMasterSet
        '
        Me.ComboBoxMasterSet.Location = New System.Drawing.Point(90, 12)
        Me.ComboBoxMasterSet.Name = "ComboBoxMasterSet"
        Me.ComboBoxMasterSet.Size = New System.Drawing.Size(240, 21)
        Me.ComboBoxMasterSet.TabIndex = 1
        Me.ComboBoxMasterSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMasterSet.FormattingEnabled = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(338, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Master sets..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(12, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(436, 200)
        Me.ListView1.TabIndex = 3
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnStone, Me.ColumnPosition, Me.ColumnWeight, Me.ColumnValue})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'LabelResult
        '
        Me.LabelResult.Location = New System.Drawing.Point(12, 250)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(436, 60)
        Me.LabelResult.TabIndex = 4
        Me.LabelResult.Text = ""
        Me.LabelResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(237, 325)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Grade current spectrum"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(373, 325)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DiaColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(460, 360)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ComboBoxMasterSet)
        Me.Controls.Add(Me.Label1)
        Me.Name = "DiaColor"
        Me.Text = "Diamond color grading"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnStone As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnPosition As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnWeight As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMasterSet As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
