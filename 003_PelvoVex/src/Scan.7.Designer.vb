Partial Class Scan
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        LabelPost.Text = "lorem ipsum lorem ipsum lorem ipsum lorem ipsum ipsum lorem, lorem ipsum..."
        LabelPost.Visible = False
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label71.ForeColor = System.Drawing.Color.White
        Label71.Location = New System.Drawing.Point(144, 105)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(48, 13)
        Label71.TabIndex = 35
        Label71.Text = "Sav-Gol:"
        '
        'LabelSavGol
        '
        LabelSavGol.AutoSize = True
        LabelSavGol.ForeColor = System.Drawing.Color.DarkGray
        LabelSavGol.Location = New System.Drawing.Point(223, 105)
        LabelSavGol.Name = "LabelSavGol"
        LabelSavGol.Size = New System.Drawing.Size(17, 13)
        LabelSavGol.TabIndex = 34
        LabelSavGol.Text = "xx"
        '
        'LabelWavelength
        '
        LabelWavelength.AutoSize = True
        LabelWavelength.ForeColor = System.Drawing.Color.DarkGray
        LabelWavelength.Location = New System.Drawing.Point(201, 130)
        LabelWavelength.Name = "LabelWavelength"
        LabelWavelength.Size = New System.Drawing.Size(17, 13)
        LabelWavelength.TabIndex = 33
        LabelWavelength.Text = "xx"
        LabelWavelength.Visible = False
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label68.ForeColor = System.Drawing.Color.White
        Label68.Location = New System.Drawing.Point(122, 130)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(68, 13)
        Label68.TabIndex = 32
        Label68.Text = "Wavelength:"
        Label68.Visible = False
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label65.ForeColor = System.Drawing.Color.White
        Label65.Location = New System.Drawing.Point(9, 105)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(73, 13)
        Label65.TabIndex = 31
        Label65.Text = "Int. corrected:"
        '
        'LabelIntensityCorrected
        '
        LabelIntensityCorrected.AutoSize = True
        LabelIntensityCorrected.ForeColor = System.Drawing.Color.DarkGray
        LabelIntensityCorrected.Location = New System.Drawing.Point(93, 105)
        LabelIntensityCorrected.Name = "LabelIntensityCorrected"
        LabelIntensityCorrected.Size = New System.Drawing.Size(17, 13)
        LabelIntensityCorrected.TabIndex = 30
        LabelIntensityCorrected.Text = "xx"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.ForeColor = System.Drawing.Color.DarkGray
        Label58.Location = New System.Drawing.Point(93, 66)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(38, 13)
        Label58.TabIndex = 29
        Label58.Text = "weight"
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.ForeColor = System.Drawing.Color.White
        Label60.Location = New System.Drawing.Point(9, 66)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(62, 13)
        Label60.TabIndex = 28
        Label60.Text = "Weight (ct):"
        '
        'Label42
        '
        Label42.AutoSize = True
        Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.DarkGray
        Label42.Location = New System.Drawing.Point(93, 92)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(17, 13)
        Label42.TabIndex = 27
        Label42.Text = "xx"
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.ForeColor = System.Drawing.Color.White
        Label40.Location = New System.Drawing.Point(9, 27)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(61, 13)
        Label40.TabIndex = 26
        Label40.Text = "Timestamp:"
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.ForeColor = System.Drawing.Color.DarkGray
        Label41.Location = New System.Drawing.Point(93, 27)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(24, 13)
        Label41.TabIndex = 25
        Label41.Text = "n/a"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.ForeColor = System.Drawing.Color.White
        Label31.Location = New System.Drawing.Point(9, 92)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(68, 13)
        Label31.TabIndex = 24
        Label31.Text = "Laser power:"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.DarkGray
        Label13.Location = New System.Drawing.Point(93, 53)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(30, 13)
        Label13.TabIndex = 23
        Label13.Text = "color"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.White
        Label30.Location = New System.Drawing.Point(9, 53)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(34, 13)
        Label30.TabIndex = 22
        Label30.Text = "Color:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.White
        Label6.Location = New System.Drawing.Point(9, 12)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(26, 13)
        Label6.TabIndex = 21
        Label6.Text = "File:"
        '
        'TextBox2
        '
        TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox2.ForeColor = System.Drawing.Color.DarkGray
        TextBox2.Location = New System.Drawing.Point(12, 146)
        TextBox2.Multiline = True
        TextBox2.Name = "TextBox2"
        TextBox2.ReadOnly = True
        TextBox2.Size = New System.Drawing.Size(260, 93)
        TextBox2.TabIndex = 14
        TextBox2.Text = "lorem ipsum lorem ipsum lorem ipsum lorem ipsum ipsum lorem, lorem ipsum..."
        TextBox2.Visible = False
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.DarkGray
        Label23.Location = New System.Drawing.Point(93, 40)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(155, 13)
        Label23.TabIndex = 13
        Label23.Text = "material name..... material name"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.White
        Label28.Location = New System.Drawing.Point(9, 129)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(38, 13)
        Label28.TabIndex = 12
        Label28.Text = "Notes:"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.Color.DarkGray
        Label32.Location = New System.Drawing.Point(223, 79)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(22, 13)
        Label32.TabIndex = 7
        Label32.Text = "xxx"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.Color.White
        Label33.Location = New System.Drawing.Point(144, 79)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(55, 13)
        Label33.TabIndex = 6
        Label33.Text = "Averages:"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.DarkGray
        Label34.Location = New System.Drawing.Point(223, 92)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(17, 13)
        Label34.TabIndex = 5
        Label34.Text = "xx"
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.Color.White
        Label35.Location = New System.Drawing.Point(144, 92)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(43, 13)
        Label35.TabIndex = 4
        Label35.Text = "Boxcar:"
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.DarkGray
        Label36.Location = New System.Drawing.Point(93, 79)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(51, 13)
        Label36.TabIndex = 3
        Label36.Text = "xx xxx ms"
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.White
        Label37.Location = New System.Drawing.Point(9, 79)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(76, 13)
        Label37.TabIndex = 2
        Label37.Text = "Exposure time:"
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.ForeColor = System.Drawing.Color.White
        Label38.Location = New System.Drawing.Point(9, 40)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(74, 13)
        Label38.TabIndex = 1
        Label38.Text = "Gem/Material:"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.DarkGray
        Label39.Location = New System.Drawing.Point(93, 12)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(46, 13)
        Label39.TabIndex = 0
        Label39.Text = "filename"
        '
        'Panel3
        '
        Panel3.BackColor = System.Drawing.Color.Gray
        Panel3.Controls.Add(Label88)
        Panel3.Controls.Add(LabelOperator)
        Panel3.Controls.Add(Label87)
        Panel3.Controls.Add(LabelOwner)
        Panel3.Controls.Add(Label86)
        Panel3.Controls.Add(LabelCut)
        Panel3.Controls.Add(LabelFTIRGain)
        Panel3.Controls.Add(LabelFTIRRes)
        Panel3.Controls.Add(Label83)
        Panel3.Controls.Add(Label82)
        Panel3.Controls.Add(Label81)
        Panel3.Controls.Add(Label7)
        Panel3.Controls.Add(LabelSize)
        Panel3.Controls.Add(Label80)
        Panel3.Controls.Add(LabelSTag)
        Panel3.Controls.Add(LabelSWver)
        Panel3.Controls.Add(Label79)
        Panel3.Controls.Add(LabelSN)
        Panel3.Controls.Add(Label78)
        Panel3.Controls.Add(LabelHW)
        Panel3.Controls.Add(Label77)
        Panel3.Controls.Add(TextBoxPost)
        Panel3.Controls.Add(Label69)
        Panel3.Controls.Add(Label70)
        Panel3.Controls.Add(Label67)
        Panel3.Controls.Add(Label66)
        Panel3.Controls.Add(Label64)
        Panel3.Controls.Add(Label29)
        Panel3.Controls.Add(Label61)
        Panel3.Controls.Add(Label62)
        Panel3.Controls.Add(TextBox3)
        Panel3.Controls.Add(Label50)
        Panel3.Controls.Add(Label51)
        Panel3.Controls.Add(Label47)
        Panel3.Controls.Add(Label49)
        Panel3.Controls.Add(Label25)
        Panel3.Controls.Add(Label43)
        Panel3.Controls.Add(Label44)
        Panel3.Controls.Add(Label45)
        Panel3.Controls.Add(Label48)
        Panel3.Controls.Add(Label52)
        Panel3.Controls.Add(Label53)
        Panel3.Controls.Add(Label54)
        Panel3.Controls.Add(Label55)
        Panel3.Controls.Add(Label56)
        Panel3.Controls.Add(Label57)
        Panel3.Controls.Add(Label59)
        Panel3.Location = New System.Drawing.Point(995, 156)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(313, 329)
        Panel3.TabIndex = 52
        Panel3.Visible = False
        '
        'Label88
        '
        Label88.AutoSize = True
        Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label88.ForeColor = System.Drawing.Color.Chartreuse
        Label88.Location = New System.Drawing.Point(133, 176)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(48, 13)
        Label88.TabIndex = 62
        Label88.Text = "Operator"
        '
        'LabelOperator
        '
        LabelOperator.AutoSize = True
        LabelOperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelOperator.ForeColor = System.Drawing.Color.DarkGray
        LabelOperator.Location = New System.Drawing.Point(217, 176)
        LabelOperator.Name = "LabelOperator"
        LabelOperator.Size = New System.Drawing.Size(10, 13)
        LabelOperator.TabIndex = 61
        LabelOperator.Text = "-"
        '
        'Label87
        '
        Label87.AutoSize = True
        Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label87.ForeColor = System.Drawing.Color.Chartreuse
        Label87.Location = New System.Drawing.Point(133, 153)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(38, 13)
        Label87.TabIndex = 60
        Label87.Text = "Owner"
        '
        'LabelOwner
        '
        LabelOwner.AutoSize = True
        LabelOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelOwner.ForeColor = System.Drawing.Color.DarkGray
        LabelOwner.Location = New System.Drawing.Point(217, 153)
        LabelOwner.Name = "LabelOwner"
        LabelOwner.Size = New System.Drawing.Size(10, 13)
        LabelOwner.TabIndex = 59
        LabelOwner.Text = "-"
        '
        'Label86
        '
        Label86.AutoSize = True
        Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label86.ForeColor = System.Drawing.Color.Chartreuse
        Label86.Location = New System.Drawing.Point(121, 131)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(23, 13)
        Label86.TabIndex = 58
        Label86.Text = "Cut"
        '
        'LabelCut
        '
        LabelCut.AutoSize = True
        LabelCut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelCut.ForeColor = System.Drawing.Color.DarkGray
        LabelCut.Location = New System.Drawing.Point(205, 131)
        LabelCut.Name = "LabelCut"
        LabelCut.Size = New System.Drawing.Size(10, 13)
        LabelCut.TabIndex = 57
        LabelCut.Text = "-"
        '
        'LabelFTIRGain
        '
        LabelFTIRGain.AutoSize = True
        LabelFTIRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelFTIRGain.ForeColor = System.Drawing.Color.DarkGray
        LabelFTIRGain.Location = New System.Drawing.Point(241, 258)
        LabelFTIRGain.Name = "LabelFTIRGain"
        LabelFTIRGain.Size = New System.Drawing.Size(10, 13)
        LabelFTIRGain.TabIndex = 56
        LabelFTIRGain.Text = "-"
        '
        'LabelFTIRRes
        '
        LabelFTIRRes.AutoSize = True
        LabelFTIRRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelFTIRRes.ForeColor = System.Drawing.Color.DarkGray
        LabelFTIRRes.Location = New System.Drawing.Point(241, 241)
        LabelFTIRRes.Name = "LabelFTIRRes"
        LabelFTIRRes.Size = New System.Drawing.Size(10, 13)
        LabelFTIRRes.TabIndex = 55
        LabelFTIRRes.Text = "-"
        '
        'Label83
        '
        Label83.AutoSize = True
        Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label83.ForeColor = System.Drawing.Color.Chartreuse
        Label83.Location = New System.Drawing.Point(173, 254)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(32, 13)
        Label83.TabIndex = 54
        Label83.Text = "Gain:"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label82.ForeColor = System.Drawing.Color.Chartreuse
        Label82.Location = New System.Drawing.Point(173, 241)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(60, 13)
        Label82.TabIndex = 53
        Label82.Text = "Resolution:"
        '
        'Label81
        '
        Label81.AutoSize = True
        Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label81.ForeColor = System.Drawing.Color.Chartreuse
        Label81.Location = New System.Drawing.Point(166, 216)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(34, 13)
        Label81.TabIndex = 52
        Label81.Text = "FTIR:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.Chartreuse
        Label7.Location = New System.Drawing.Point(233, 26)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(27, 13)
        Label7.TabIndex = 51
        Label7.Text = "Size"
        '
        'LabelSize
        '
        LabelSize.AutoSize = True
        LabelSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelSize.ForeColor = System.Drawing.Color.DarkGray
        LabelSize.Location = New System.Drawing.Point(280, 26)
        LabelSize.Name = "LabelSize"
        LabelSize.Size = New System.Drawing.Size(10, 13)
        LabelSize.TabIndex = 50
        LabelSize.Text = "-"
        '
        'Label80
        '
        Label80.AutoSize = True
        Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label80.ForeColor = System.Drawing.Color.Chartreuse
        Label80.Location = New System.Drawing.Point(233, 13)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(26, 13)
        Label80.TabIndex = 49
        Label80.Text = "Tag"
        '
        'LabelSTag
        '
        LabelSTag.AutoSize = True
        LabelSTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelSTag.ForeColor = System.Drawing.Color.DarkGray
        LabelSTag.Location = New System.Drawing.Point(280, 13)
        LabelSTag.Name = "LabelSTag"
        LabelSTag.Size = New System.Drawing.Size(10, 13)
        LabelSTag.TabIndex = 48
        LabelSTag.Text = "-"
        '
        'LabelSWver
        '
        LabelSWver.AutoSize = True
        LabelSWver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelSWver.ForeColor = System.Drawing.Color.DarkGray
        LabelSWver.Location = New System.Drawing.Point(202, 107)
        LabelSWver.Name = "LabelSWver"
        LabelSWver.Size = New System.Drawing.Size(10, 13)
        LabelSWver.TabIndex = 47
        LabelSWver.Text = "-"
        '
        'Label79
        '
        Label79.AutoSize = True
        Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label79.ForeColor = System.Drawing.Color.Chartreuse
        Label79.Location = New System.Drawing.Point(118, 108)
        Label79.Name = "Label79"
        Label79.Size = New System.Drawing.Size(40, 13)
        Label79.TabIndex = 46
        Label79.Text = "SWver"
        '
        'LabelSN
        '
        LabelSN.AutoSize = True
        LabelSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelSN.ForeColor = System.Drawing.Color.DarkGray
        LabelSN.Location = New System.Drawing.Point(202, 89)
        LabelSN.Name = "LabelSN"
        LabelSN.Size = New System.Drawing.Size(10, 13)
        LabelSN.TabIndex = 45
        LabelSN.Text = "-"
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label78.ForeColor = System.Drawing.Color.Chartreuse
        Label78.Location = New System.Drawing.Point(118, 89)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(30, 13)
        Label78.TabIndex = 44
        Label78.Text = "S/N:"
        '
        'LabelHW
        '
        LabelHW.AutoSize = True
        LabelHW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelHW.ForeColor = System.Drawing.Color.DarkGray
        LabelHW.Location = New System.Drawing.Point(202, 72)
        LabelHW.Name = "LabelHW"
        LabelHW.Size = New System.Drawing.Size(10, 13)
        LabelHW.TabIndex = 43
        LabelHW.Text = "-"
        '
        'Label77
        '
        Label77.AutoSize = True
        Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label77.ForeColor = System.Drawing.Color.Chartreuse
        Label77.Location = New System.Drawing.Point(118, 72)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(56, 13)
        Label77.TabIndex = 42
        Label77.Text = "Hardware:"
        '
        'TextBoxPost
        '
        TextBoxPost.BackColor = System.Drawing.Color.Gray
        TextBoxPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBoxPost.Cursor = System.Windows.Forms.Cursors.Arrow
        TextBoxPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBoxPost.ForeColor = System.Drawing.Color.Chartreuse
        TextBoxPost.Location = New System.Drawing.Point(3, 206)
        TextBoxPost.Multiline = True
        TextBoxPost.Name = "TextBoxPost"
        TextBoxPost.ReadOnly = True
        TextBoxPost.Size = New System.Drawing.Size(124, 38)
        TextBoxPost.TabIndex = 41
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label69.ForeColor = System.Drawing.Color.DarkGray
        Label69.Location = New System.Drawing.Point(97, 109)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(10, 13)
        Label69.TabIndex = 40
        Label69.Text = "-"
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label70.ForeColor = System.Drawing.Color.Chartreuse
        Label70.Location = New System.Drawing.Point(13, 109)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(42, 13)
        Label70.TabIndex = 39
        Label70.Text = "SavGol"
        '
        'Label67
        '
        Label67.AutoSize = True
        Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label67.ForeColor = System.Drawing.Color.DarkGray
        Label67.Location = New System.Drawing.Point(202, 59)
        Label67.Name = "Label67"
        Label67.Size = New System.Drawing.Size(10, 13)
        Label67.TabIndex = 38
        Label67.Text = "-"
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.Color.Chartreuse
        Label66.Location = New System.Drawing.Point(118, 59)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(68, 13)
        Label66.TabIndex = 37
        Label66.Text = "Wavelength:"
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label64.ForeColor = System.Drawing.Color.DarkGray
        Label64.Location = New System.Drawing.Point(96, 96)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(10, 13)
        Label64.TabIndex = 36
        Label64.Text = "-"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.ForeColor = System.Drawing.Color.Chartreuse
        Label29.Location = New System.Drawing.Point(12, 96)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(70, 13)
        Label29.TabIndex = 35
        Label29.Text = "IntCorrection:"
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.ForeColor = System.Drawing.Color.Chartreuse
        Label61.Location = New System.Drawing.Point(118, 13)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(44, 13)
        Label61.TabIndex = 34
        Label61.Text = "Weight:"
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.ForeColor = System.Drawing.Color.DarkGray
        Label62.Location = New System.Drawing.Point(202, 13)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(10, 13)
        Label62.TabIndex = 33
        Label62.Text = "-"
        '
        'TextBox3
        '
        TextBox3.BackColor = System.Drawing.Color.Gray
        TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox3.Cursor = System.Windows.Forms.Cursors.Arrow
        TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox3.ForeColor = System.Drawing.Color.Chartreuse
        TextBox3.Location = New System.Drawing.Point(3, 165)
        TextBox3.Multiline = True
        TextBox3.Name = "TextBox3"
        TextBox3.ReadOnly = True
        TextBox3.Size = New System.Drawing.Size(124, 38)
        TextBox3.TabIndex = 32
        TextBox3.Text = "-"
        '
        'Label50
        '
        Label50.AutoSize = True
        Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.ForeColor = System.Drawing.Color.Chartreuse
        Label50.Location = New System.Drawing.Point(9, 50)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(34, 13)
        Label50.TabIndex = 31
        Label50.Text = "Color:"
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label51.ForeColor = System.Drawing.Color.DarkGray
        Label51.Location = New System.Drawing.Point(93, 50)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(10, 13)
        Label51.TabIndex = 30
        Label51.Text = "-"
        '
        'Label47
        '
        Label47.AutoSize = True
        Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.ForeColor = System.Drawing.Color.Chartreuse
        Label47.Location = New System.Drawing.Point(9, 37)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(47, 13)
        Label47.TabIndex = 29
        Label47.Text = "Material:"
        '
        'Label49
        '
        Label49.AutoSize = True
        Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.ForeColor = System.Drawing.Color.DarkGray
        Label49.Location = New System.Drawing.Point(93, 37)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(10, 13)
        Label49.TabIndex = 28
        Label49.Text = "-"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.DarkGray
        Label25.Location = New System.Drawing.Point(96, 76)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(10, 13)
        Label25.TabIndex = 27
        Label25.Text = "-"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.ForeColor = System.Drawing.Color.Chartreuse
        Label43.Location = New System.Drawing.Point(9, 25)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(61, 13)
        Label43.TabIndex = 26
        Label43.Text = "Timestamp:"
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.ForeColor = System.Drawing.Color.DarkGray
        Label44.Location = New System.Drawing.Point(93, 25)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(10, 13)
        Label44.TabIndex = 25
        Label44.Text = "-"
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.Chartreuse
        Label45.Location = New System.Drawing.Point(12, 76)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(68, 13)
        Label45.TabIndex = 24
        Label45.Text = "Laser power:"
        '
        'Label48
        '
        Label48.AutoSize = True
        Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label48.ForeColor = System.Drawing.Color.Chartreuse
        Label48.Location = New System.Drawing.Point(9, 12)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(26, 13)
        Label48.TabIndex = 21
        Label48.Text = "File:"
        '
        'Label52
        '
        Label52.AutoSize = True
        Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label52.ForeColor = System.Drawing.Color.DarkGray
        Label52.Location = New System.Drawing.Point(202, 26)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(10, 13)
        Label52.TabIndex = 7
        Label52.Text = "-"
        '
        'Label53
        '
        Label53.AutoSize = True
        Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label53.ForeColor = System.Drawing.Color.Chartreuse
        Label53.Location = New System.Drawing.Point(118, 26)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(55, 13)
        Label53.TabIndex = 6
        Label53.Text = "Averages:"
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label54.ForeColor = System.Drawing.Color.DarkGray
        Label54.Location = New System.Drawing.Point(202, 39)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(10, 13)
        Label54.TabIndex = 5
        Label54.Text = "-"
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.ForeColor = System.Drawing.Color.Chartreuse
        Label55.Location = New System.Drawing.Point(118, 39)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(43, 13)
        Label55.TabIndex = 4
        Label55.Text = "Boxcar:"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.ForeColor = System.Drawing.Color.DarkGray
        Label56.Location = New System.Drawing.Point(96, 63)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(10, 13)
        Label56.TabIndex = 3
        Label56.Text = "-"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.ForeColor = System.Drawing.Color.Chartreuse
        Label57.Location = New System.Drawing.Point(12, 63)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(76, 13)
        Label57.TabIndex = 2
        Label57.Text = "Exposure time:"
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.ForeColor = System.Drawing.Color.DarkGray
        Label59.Location = New System.Drawing.Point(93, 12)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(10, 13)
        Label59.TabIndex = 0
        Label59.Text = "-"
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(1068, 94)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(45, 13)
        Label63.TabIndex = 53
        Label63.Text = "Label63"
        Label63.Visible = False
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.Black
        Panel4.Controls.Add(PictureBoxFTIR)
        Panel4.Controls.Add(PictureBox4)
        Panel4.Controls.Add(PictureBox1)
        Panel4.Location = New System.Drawing.Point(0, 77)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(154, 43)
        Panel4.TabIndex = 54
        '
        'PictureBoxFTIR
        '
        PictureBoxFTIR.BackColor = System.Drawing.Color.Black
        PictureBoxFTIR.Image = CType(resources.GetObject("PictureBoxFTIR.Image"), System.Drawing.Image)
        PictureBoxFTIR.Location = New System.Drawing.Point(5, 1)
        PictureBoxFTIR.Name = "PictureBoxFTIR"
        PictureBoxFTIR.Size = New System.Drawing.Size(157, 40)
        PictureBoxFTIR.TabIndex = 59
        PictureBoxFTIR.TabStop = False
        PictureBoxFTIR.Visible = False
        '
        'PictureBox4
        '
        PictureBox4.BackColor = System.Drawing.Color.Black
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(5, 1)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(145, 40)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox4.TabIndex = 59
        PictureBox4.TabStop = False
        PictureBox4.Visible = False
        '
        'NumericUpDownStrobe
        '
        NumericUpDownStrobe.Enabled = False
        NumericUpDownStrobe.Location = New System.Drawing.Point(645, 88)
        NumericUpDownStrobe.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        NumericUpDownStrobe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        NumericUpDownStrobe.Name = "NumericUpDownStrobe"
        NumericUpDownStrobe.Size = New System.Drawing.Size(40, 20)
        NumericUpDownStrobe.TabIndex = 55
        NumericUpDownStrobe.Value = New Decimal(New Integer() {1, 0, 0, 0})
        NumericUpDownStrobe.Visible = False
        '
        'UnitResponseWarning
        '
        UnitResponseWarning.AutoSize = True
        UnitResponseWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        UnitResponseWarning.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UnitResponseWarning.ForeColor = System.Drawing.Color.Red
        UnitResponseWarning.Location = New System.Drawing.Point(107, 123)
        UnitResponseWarning.Name = "UnitResponseWarning"
        UnitResponseWarning.Size = New System.Drawing.Size(259, 17)
        UnitResponseWarning.TabIndex = 56
        UnitResponseWarning.Text = "Unit Response Calibration Mode Activated!"
        UnitResponseWarning.Visible = False
        '
        'ContextMenuStrip4
        '
        ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {RemoveToolStripMenuItem, BackgrouCorrToolStripMenuItem, ChangeColorToolStripMenuItem, TrimCustomRangeToolStripMenuItem1, EditAnnotationToolStripMenuItem, ExportToCrystalSleuthToolStripMenuItem, LineThicknessToolStripMenuItem, SuperimposeToolStripMenuItem, FindPeakscm1ToolStripMenuItem, FindPeaksnmToolStripMenuItem})
        ContextMenuStrip4.Name = "ContextMenuStrip4"
        ContextMenuStrip4.Size = New System.Drawing.Size(198, 224)
        '
        'RemoveToolStripMenuItem
        '
        RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        RemoveToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        RemoveToolStripMenuItem.Text = "Remove"
        '
        'BackgrouCorrToolStripMenuItem
        '
        BackgrouCorrToolStripMenuItem.Name = "BackgrouCorrToolStripMenuItem"
        BackgrouCorrToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        BackgrouCorrToolStripMenuItem.Text = "Background Correction"
        '
        'ChangeColorToolStripMenuItem
        '
        ChangeColorToolStripMenuItem.Name = "ChangeColorToolStripMenuItem"
        ChangeColorToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        ChangeColorToolStripMenuItem.Text = "Change Color..."
        '
        'TrimCustomRangeToolStripMenuItem1
        '
        TrimCustomRangeToolStripMenuItem1.Name = "TrimCustomRangeToolStripMenuItem1"
        TrimCustomRangeToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        TrimCustomRangeToolStripMenuItem1.Text = "Trim Custom range..."
        '
        'EditAnnotationToolStripMenuItem
        '
        EditAnnotationToolStripMenuItem.Name = "EditAnnotationToolStripMenuItem"
        EditAnnotationToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        EditAnnotationToolStripMenuItem.Text = "Edit Annotation text..."
        '
        'ExportToCrystalSleuthToolStripMenuItem
        '
        ExportToCrystalSleuthToolStripMenuItem.Name = "ExportToCrystalSleuthToolStripMenuItem"
        ExportToCrystalSleuthToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        ExportToCrystalSleuthToolStripMenuItem.Text = "Export to CrystalSleuth"
        '
        'LineThicknessToolStripMenuItem
        '
        LineThicknessToolStripMenuItem.Name = "LineThicknessToolStripMenuItem"
        LineThicknessToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        LineThicknessToolStripMenuItem.Text = "Line thickness..."
        LineThicknessToolStripMenuItem.Visible = False
        '
        'SuperimposeToolStripMenuItem
        '
        SuperimposeToolStripMenuItem.Name = "SuperimposeToolStripMenuItem"
        SuperimposeToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        SuperimposeToolStripMenuItem.Text = "Superimpose"
        '
        'FindPeakscm1ToolStripMenuItem
        '
        FindPeakscm1ToolStripMenuItem.Enabled = False
        FindPeakscm1ToolStripMenuItem.Name = "FindPeakscm1ToolStripMenuItem"
        FindPeakscm1ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        FindPeakscm1ToolStripMenuItem.Text = "Find peaks (cmˉ¹)"
        '
        'FindPeaksnmToolStripMenuItem
        '
        FindPeaksnmToolStripMenuItem.Enabled = False
        FindPeaksnmToolStripMenuItem.Name = "FindPeaksnmToolStripMenuItem"
        FindPeaksnmToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        FindPeaksnmToolStripMenuItem.Text = "Find peaks (nm)"
        '
        'List1TableAdapter
        '
        List1TableAdapter.ClearBeforeFill = True
        '
        'Label76
        '
        Label76.AutoSize = True
        Label76.BackColor = System.Drawing.Color.Transparent
        Label76.ForeColor = System.Drawing.Color.White
        Label76.Location = New System.Drawing.Point(3, 4)
        Label76.Name = "Label76"
        Label76.Size = New System.Drawing.Size(44, 13)
        Label76.TabIndex = 48
        Label76.Text = "Source:"
        '
        'btnXenon
        '
        btnXenon.AutoSize = True
        btnXenon.FlatAppearance.BorderSize = 0
        btnXenon.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnXenon.ForeColor = System.Drawing.Color.White
        btnXenon.Location = New System.Drawing.Point(111, 3)
        btnXenon.Name = "btnXenon"
        btnXenon.Size = New System.Drawing.Size(57, 16)
        btnXenon.TabIndex = 1
        btnXenon.Text = "Xe-flash"
        btnXenon.UseVisualStyleBackColor = True
        '
        'btnHalogen
        '
        btnHalogen.AutoSize = True
        btnHalogen.Checked = True
        btnHalogen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHalogen.ForeColor = System.Drawing.Color.White

    End Sub


End Class
