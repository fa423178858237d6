Partial Class Scan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        '
        'KillNoiseToolStripMenuItem
        '
        Me.KillNoiseToolStripMenuItem.Name = "KillNoiseToolStripMenuItem"
        Me.KillNoiseToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.KillNoiseToolStripMenuItem.Text = "KillNoise"
        '
        'AlexToolStripMenuItem
        '
        Me.AlexToolStripMenuItem.Name = "AlexToolStripMenuItem"
        Me.AlexToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AlexToolStripMenuItem.Text = "Robin"
        '
        'AdjustSignalToolStripMenuItem
        '
        Me.AdjustSignalToolStripMenuItem.Name = "AdjustSignalToolStripMenuItem"
        Me.AdjustSignalToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AdjustSignalToolStripMenuItem.Text = "Adjust signal"
        '
        'SearchDiaToolStripMenuItem
        '
        Me.SearchDiaToolStripMenuItem.Name = "SearchDiaToolStripMenuItem"
        Me.SearchDiaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SearchDiaToolStripMenuItem.Text = "Search dia"
        '
        'PeakLocationsToolStripMenuItem
        '
        Me.PeakLocationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmeraldToolStripMenuItem})
        Me.PeakLocationsToolStripMenuItem.Name = "PeakLocationsToolStripMenuItem"
        Me.PeakLocationsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PeakLocationsToolStripMenuItem.Text = "peak locations"
        '
        'EmeraldToolStripMenuItem
        '
        Me.EmeraldToolStripMenuItem.Name = "EmeraldToolStripMenuItem"
        Me.EmeraldToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EmeraldToolStripMenuItem.Text = "Emerald"
        '
        'FTIRWizardToolStripMenuItem
        '
        Me.FTIRWizardToolStripMenuItem.Name = "FTIRWizardToolStripMenuItem"
        Me.FTIRWizardToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.FTIRWizardToolStripMenuItem.Text = "FTIR Wizard"
        '
        'KubelkaMunkToolStripMenuItem
        '
        Me.KubelkaMunkToolStripMenuItem.Name = "KubelkaMunkToolStripMenuItem"
        Me.KubelkaMunkToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.KubelkaMunkToolStripMenuItem.Text = "Kubelka-Munk"
        '
        'CreateShortcutToolStripMenuItem
        '
        Me.CreateShortcutToolStripMenuItem.Name = "CreateShortcutToolStripMenuItem"
        Me.CreateShortcutToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CreateShortcutToolStripMenuItem.Text = "Create shortcut"
        '
        'TempTool1ToolStripMenuItem
        '
        Me.TempTool1ToolStripMenuItem.Name = "TempTool1ToolStripMenuItem"
        Me.TempTool1ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.TempTool1ToolStripMenuItem.Text = "Temp tool 1"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeDatabaseToolStripMenuItem, Me.ManageCurrentDatabaseToolStripMenuItem, Me.CreateNewDatabaseToolStripMenuItem})
        Me.DatabaseToolStripMenuItem.Enabled = False
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        Me.DatabaseToolStripMenuItem.Visible = False
        '
        'ChangeDatabaseToolStripMenuItem
        '
        Me.ChangeDatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MAGIDatabaseToolStripMenuItem, Me.CustomDatabaseToolStripMenuItem})
        Me.ChangeDatabaseToolStripMenuItem.Name = "ChangeDatabaseToolStripMenuItem"
        Me.ChangeDatabaseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ChangeDatabaseToolStripMenuItem.Text = "Change Database"
        '
        'MAGIDatabaseToolStripMenuItem
        '
        Me.MAGIDatabaseToolStripMenuItem.Checked = True
        Me.MAGIDatabaseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MAGIDatabaseToolStripMenuItem.Name = "MAGIDatabaseToolStripMenuItem"
        Me.MAGIDatabaseToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.MAGIDatabaseToolStripMenuItem.Text = "Northgate QuavaLia Database"
        '
        'CustomDatabaseToolStripMenuItem
        '
        Me.CustomDatabaseToolStripMenuItem.Name = "CustomDatabaseToolStripMenuItem"
        Me.CustomDatabaseToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.CustomDatabaseToolStripMenuItem.Text = "Custom Database..."
        '
        'ManageCurrentDatabaseToolStripMenuItem
        '
        Me.ManageCurrentDatabaseToolStripMenuItem.Name = "ManageCurrentDatabaseToolStripMenuItem"
        Me.ManageCurrentDatabaseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ManageCurrentDatabaseToolStripMenuItem.Text = "Manage Current Database"
        '
        'CreateNewDatabaseToolStripMenuItem
        '
        Me.CreateNewDatabaseToolStripMenuItem.Name = "CreateNewDatabaseToolStripMenuItem"
        Me.CreateNewDatabaseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CreateNewDatabaseToolStripMenuItem.Text = "Create New Database..."
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomToolStripMenuItem, Me.ShowCaptionToolStripMenuItem, Me.ShowAnnotationsToolStripMenuItem1, Me.ShowGridlinesToolStripMenuItem2, Me.ShowWavelengthnmScaleToolStripMenuItem, Me.ToolStripSeparator15, Me.ReverseXaxisToolStripMenuItem1, Me.LogarithmicYaxisToolStripMenuItem1, Me.AutoScaleReferenceToolStripMenuItem1, Me.AutoPileReferenceToolStripMenuItem1})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomXAndYToolStripMenuItem, Me.PanToolStripMenuItem, Me.ZoomXToolStripMenuItem, Me.ZoomYToolStripMenuItem1, Me.Zoom2xAroundPointToolStripMenuItem1, Me.ResetZoomPanToolStripMenuItem, Me.ToolStripSeparator1, Me.MoveSpectraToolStripMenuItem, Me.ToolStripSeparator12, Me.XYCursorToolStripMenuItem, Me.XYCursorFloatingToolStripMenuItem})
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        Me.ZoomToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ZoomToolStripMenuItem.Text = "&Zoom && Cursor"
        '
        'ZoomXAndYToolStripMenuItem
        '
        Me.ZoomXAndYToolStripMenuItem.Image = CType(resources.GetObject("ZoomXAndYToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZoomXAndYToolStripMenuItem.Name = "ZoomXAndYToolStripMenuItem"
        Me.ZoomXAndYToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ZoomXAndYToolStripMenuItem.Text = "Zoom X && Y"
        '
        'PanToolStripMenuItem
        '
        Me.PanToolStripMenuItem.Image = CType(resources.GetObject("PanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PanToolStripMenuItem.Name = "PanToolStripMenuItem"
        Me.PanToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.PanToolStripMenuItem.Text = "Pan"
        '
        'ZoomXToolStripMenuItem
        '
        Me.ZoomXToolStripMenuItem.Image = CType(resources.GetObject("ZoomXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZoomXToolStripMenuItem.Name = "ZoomXToolStripMenuItem"
        Me.ZoomXToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ZoomXToolStripMenuItem.Text = "Zoom X"
        '
        'ZoomYToolStripMenuItem1
        '
        Me.ZoomYToolStripMenuItem1.Image = CType(resources.GetObject("ZoomYToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ZoomYToolStripMenuItem1.Name = "ZoomYToolStripMenuItem1"
        Me.ZoomYToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ZoomYToolStripMenuItem1.Text = "Zoom Y"
        '
        'Zoom2xAroundPointToolStripMenuItem1
        '
        Me.Zoom2xAroundPointToolStripMenuItem1.Name = "Zoom2xAroundPointToolStripMenuItem1"
        Me.Zoom2xAroundPointToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.Zoom2xAroundPointToolStripMenuItem1.Text = "Zoom 2x Around Point"
        Me.Zoom2xAroundPointToolStripMenuItem1.Visible = False
        '
        'ResetZoomPanToolStripMenuItem
        '
        Me.ResetZoomPanToolStripMenuItem.Image = CType(resources.GetObject("ResetZoomPanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ResetZoomPanToolStripMenuItem.Name = "ResetZoomPanToolStripMenuItem"
        Me.ResetZoomPanToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ResetZoomPanToolStripMenuItem.Text = "Reset Zoom && Pan"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(246, 6)
        '
        'MoveSpectraToolStripMenuItem
        '
        Me.MoveSpectraToolStripMenuItem.Name = "MoveSpectraToolStripMenuItem"
        Me.MoveSpectraToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MoveSpectraToolStripMenuItem.Text = "Move Spectra"
        Me.MoveSpectraToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(246, 6)
        Me.ToolStripSeparator12.Visible = False
        '
        'XYCursorToolStripMenuItem
        '
        Me.XYCursorToolStripMenuItem.Image = CType(resources.GetObject("XYCursorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.XYCursorToolStripMenuItem.Name = "XYCursorToolStripMenuItem"
        Me.XYCursorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.XYCursorToolStripMenuItem.Text = "XY Cursor (Snap to nearest point)"
        '
        'XYCursorFloatingToolStripMenuItem
        '
        Me.XYCursorFloatingToolStripMenuItem.Image = CType(resources.GetObject("XYCursorFloatingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.XYCursorFloatingToolStripMenuItem.Name = "XYCursorFloatingToolStripMenuItem"
        Me.XYCursorFloatingToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.XYCursorFloatingToolStripMenuItem.Text = "XY Cursor (Floating)"
        '
        'ShowCaptionToolStripMenuItem
        '
        Me.ShowCaptionToolStripMenuItem.Checked = True
        Me.ShowCaptionToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowCaptionToolStripMenuItem.Name = "ShowCaptionToolStripMenuItem"
        Me.ShowCaptionToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ShowCaptionToolStripMenuItem.Text = "Show &Caption"
        '
        'ShowAnnotationsToolStripMenuItem1
        '
        Me.ShowAnnotationsToolStripMenuItem1.Checked = True
        Me.ShowAnnotationsToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAnnotationsToolStripMenuItem1.Name = "ShowAnnotationsToolStripMenuItem1"
        Me.ShowAnnotationsToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.ShowAnnotationsToolStripMenuItem1.Text = "Show &Annotations"
        '
        'ShowGridlinesToolStripMenuItem2
        '
        Me.ShowGridlinesToolStripMenuItem2.Checked = True
        Me.ShowGridlinesToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowGridlinesToolStripMenuItem2.Name = "ShowGridlinesToolStripMenuItem2"
        Me.ShowGridlinesToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.ShowGridlinesToolStripMenuItem2.Text = "Show Gridlines"
        '
        'ShowWavelengthnmScaleToolStripMenuItem
        '
        Me.ShowWavelengthnmScaleToolStripMenuItem.Name = "ShowWavelengthnmScaleToolStripMenuItem"
        Me.ShowWavelengthnmScaleToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ShowWavelengthnmScaleToolStripMenuItem.Text = "Show &wavelength (nm) scale"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(222, 6)
        '
        'ReverseXaxisToolStripMenuItem1
        '
        Me.ReverseXaxisToolStripMenuItem1.Name = "ReverseXaxisToolStripMenuItem1"
        Me.ReverseXaxisToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.ReverseXaxisToolStripMenuItem1.Text = "&Reverse X-axis"
        '
        'LogarithmicYaxisToolStripMenuItem1
        '
        Me.LogarithmicYaxisToolStripMenuItem1.Name = "LogarithmicYaxisToolStripMenuItem1"
        Me.LogarithmicYaxisToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.LogarithmicYaxisToolStripMenuItem1.Text = "&Logarithmic Y-axis"
        '
        'AutoScaleReferenceToolStripMenuItem1
        '
        Me.AutoScaleReferenceToolStripMenuItem1.Checked = True
        Me.AutoScaleReferenceToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoScaleReferenceToolStripMenuItem1.Name = "AutoScaleReferenceToolStripMenuItem1"
        Me.AutoScaleReferenceToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.AutoScaleReferenceToolStripMenuItem1.Text = "Auto&Scale Reference"
        '
        'AutoPileReferenceToolStripMenuItem1
        '
        Me.AutoPileReferenceToolStripMenuItem1.Name = "AutoPileReferenceToolStripMenuItem1"
        Me.AutoPileReferenceToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.AutoPileReferenceToolStripMenuItem1.Text = "Auto&Pile Reference"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.ThermoelectricCoolingToolStripMenuItem, Me.AdvancedSettingsToolStripMenuItem, Me.CheckForLibraryUpdatesToolStripMenuItem, Me.CheckForSoftwareUpdatesToolStripMenuItem, Me.VisitWebsiteToolStripMenuItem, Me.AboutPelvoVexToolStripMenuItem})
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "Settin&gs"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = CType(resources.GetObject("OptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.OptionsToolStripMenuItem.Text = "&Preferences..."
        '
        'ThermoelectricCoolingToolStripMenuItem
        '
        Me.ThermoelectricCoolingToolStripMenuItem.Enabled = False
        Me.ThermoelectricCoolingToolStripMenuItem.Image = CType(resources.GetObject("ThermoelectricCoolingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ThermoelectricCoolingToolStripMenuItem.Name = "ThermoelectricCoolingToolStripMenuItem"
        Me.ThermoelectricCoolingToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ThermoelectricCoolingToolStripMenuItem.Text = "Thermoelectric cooling..."
        '
        'AdvancedSettingsToolStripMenuItem
        '
        Me.AdvancedSettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoftwareModeToolStripMenuItem1, Me.UnitResponseCalibrationModeToolStripMenuItem, Me.SystemEngineerMaintenanceModeToolStripMenuItem})
        Me.AdvancedSettingsToolStripMenuItem.Image = CType(resources.GetObject("AdvancedSettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdvancedSettingsToolStripMenuItem.Name = "AdvancedSettingsToolStripMenuItem"
        Me.AdvancedSettingsToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.AdvancedSettingsToolStripMenuItem.Text = "&Advanced Settings"
        '
        'SoftwareModeToolStripMenuItem1
        '
        Me.SoftwareModeToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RamanToolStripMenuItem1, Me.FTIRToolStripMenuItem2, Me.UVVisNIRToolStripMenuItem2})
        Me.SoftwareModeToolStripMenuItem1.Name = "SoftwareModeToolStripMenuItem1"
        Me.SoftwareModeToolStripMenuItem1.Size = New System.Drawing.Size(267, 22)
        Me.SoftwareModeToolStripMenuItem1.Text = "Software mode"
        '
        'RamanToolStripMenuItem1
        '
        Me.RamanToolStripMenuItem1.Name = "RamanToolStripMenuItem1"
        Me.RamanToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.RamanToolStripMenuItem1.Text = "Raman"
        '
        'FTIRToolStripMenuItem2
        '
        Me.FTIRToolStripMenuItem2.Enabled = False
        Me.FTIRToolStripMenuItem2.Name = "FTIRToolStripMenuItem2"
        Me.FTIRToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.FTIRToolStripMenuItem2.Text = "FTIR"
        '
        'UVVisNIRToolStripMenuItem2
        '
        Me.UVVisNIRToolStripMenuItem2.Enabled = False
        Me.UVVisNIRToolStripMenuItem2.Name = "UVVisNIRToolStripMenuItem2"
        Me.UVVisNIRToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.UVVisNIRToolStripMenuItem2.Text = "UV-Vis-NIR"
        '
        'UnitResponseCalibrationModeToolStripMenuItem
        '
        Me.UnitResponseCalibrationModeToolStripMenuItem.Name = "UnitResponseCalibrationModeToolStripMenuItem"
        Me.UnitResponseCalibrationModeToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.UnitResponseCalibrationModeToolStripMenuItem.Text = "&Unit Response Calibration Mode"
        '
        'SystemEngineerMaintenanceModeToolStripMenuItem
        '
        Me.SystemEngineerMaintenanceModeToolStripMenuItem.Name = "SystemEngineerMaintenanceModeToolStripMenuItem"
        Me.SystemEngineerMaintenanceModeToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.SystemEngineerMaintenanceModeToolStripMenuItem.Text = "&System Engineer Maintenance Mode"
        '
        'CheckForLibraryUpdatesToolStripMenuItem
        '
        Me.CheckForLibraryUpdatesToolStripMenuItem.Image = CType(resources.GetObject("CheckForLibraryUpdatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckForLibraryUpdatesToolStripMenuItem.Name = "CheckForLibraryUpdatesToolStripMenuItem"
        Me.CheckForLibraryUpdatesToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CheckForLibraryUpdatesToolStripMenuItem.Text = "Check Library &Updates..."
        '
        'CheckForSoftwareUpdatesToolStripMenuItem
        '
        Me.CheckForSoftwareUpdatesToolStripMenuItem.Image = CType(resources.GetObject("CheckForSoftwareUpdatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckForSoftwareUpdatesToolStripMenuItem.Name = "CheckForSoftwareUpdatesToolStripMenuItem"
        Me.CheckForSoftwareUpdatesToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CheckForSoftwareUpdatesToolStripMenuItem.Text = "Check Software Updates..."
        '
        'VisitWebsiteToolStripMenuItem
        '
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.VisitWebsiteToolStripMenuItem.Text = "&Visit Northgate website"
        '
        'AboutPelvoVexToolStripMenuItem
        '
        Me.AboutPelvoVexToolStripMenuItem.Name = "AboutPelvoVexToolStripMenuItem"
        Me.AboutPelvoVexToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.AboutPelvoVexToolStripMenuItem.Text = "A&bout software..."
        '
        'LibraryUpdateAvailableToolStripMenuItem
        '
        Me.LibraryUpdateAvailableToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LibraryUpdateAvailableToolStripMenuItem.Name = "LibraryUpdateAvailableToolStripMenuItem"
        Me.LibraryUpdateAvailableToolStripMenuItem.Size = New System.Drawing.Size(154, 20)
        Me.LibraryUpdateAvailableToolStripMenuItem.Text = "Library Update available..."
        Me.LibraryUpdateAvailableToolStripMenuItem.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton16, Me.ToolStripButton17, Me.ToolStripSeparator3, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton7, Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripButton19, Me.ToolStripButton2, Me.ToolStripButtonFTIRBackground, Me.ToolStripButtonFTIRAdjust, Me.ToolStripButton20, Me.ToolStripbuttonScanSample, Me.ToolStripButton3, Me.ToolStripButton21, Me.ToolStripSeparator16, Me.ToolStripButton10, Me.ToolStripButton18})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1383, 53)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.AutoSize = False
        Me.ToolStripButton16.AutoToolTip = False
        Me.ToolStripButton16.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(79, 50)
        Me.ToolStripButton16.Text = "Open"
        Me.ToolStripButton16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.AutoSize = False
        Me.ToolStripButton17.AutoToolTip = False
        Me.ToolStripButton17.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton17.Enabled = False
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(79, 50)
        Me.ToolStripButton17.Text = "Save"
        Me.ToolStripButton17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 53)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoSize = False
        Me.ToolStripButton12.AutoToolTip = False
        Me.ToolStripButton12.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton12.Enabled = False
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton12.Text = "Calibration"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 53)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.AutoToolTip = False
        Me.ToolStripButton7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton7.Enabled = False
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton7.Text = "AutoScan"
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.AutoToolTip = False
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton1.Text = "AutoScan"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 53)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoSize = False
        Me.ToolStripButton4.AutoToolTip = False
        Me.ToolStripButton4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton4.Text = "PreScan"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.AutoSize = False
        Me.ToolStripButton19.AutoToolTip = False
        Me.ToolStripButton19.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton19.Enabled = False
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton19.Text = "PreScan"
        Me.ToolStripButton19.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton19.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.AutoToolTip = False
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(90, 50)
        Me.ToolStripButton2.Text = "DarkScan"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButtonFTIRBackground
        '
        Me.ToolStripButtonFTIRBackground.AutoSize = False
        Me.ToolStripButtonFTIRBackground.AutoToolTip = False
        Me.ToolStripButtonFTIRBackground.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButtonFTIRBackground.Enabled = False
        Me.ToolStripButtonFTIRBackground.Image = CType(resources.GetObject("ToolStripButtonFTIRBackground.Image"), System.Drawing.Image)
        Me.ToolStripButtonFTIRBackground.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFTIRBackground.Name = "ToolStripButtonFTIRBackground"
        Me.ToolStripButtonFTIRBackground.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButtonFTIRBackground.Text = "ScanBkg"
        Me.ToolStripButtonFTIRBackground.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButtonFTIRBackground.Visible = False
        '
        'ToolStripButtonFTIRAdjust
        '
        Me.ToolStripButtonFTIRAdjust.AutoSize = False
        Me.ToolStripButtonFTIRAdjust.AutoToolTip = False
        Me.ToolStripButtonFTIRAdjust.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButtonFTIRAdjust.Enabled = False
        Me.ToolStripButtonFTIRAdjust.Image = CType(resources.GetObject("ToolStripButtonFTIRAdjust.Image"), System.Drawing.Image)
        Me.ToolStripButtonFTIRAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFTIRAdjust.Name = "ToolStripButtonFTIRAdjust"
        Me.ToolStripButtonFTIRAdjust.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButtonFTIRAdjust.Text = "Adjust"
        Me.ToolStripButtonFTIRAdjust.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButtonFTIRAdjust.Visible = False
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.AutoSize = False
        Me.ToolStripButton20.AutoToolTip = False
        Me.ToolStripButton20.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton20.Enabled = False
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton20.Text = "ScanSource"
        Me.ToolStripButton20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton20.Visible = False
        '
        'ToolStripbuttonScanSample
        '
        Me.ToolStripbuttonScanSample.AutoSize = False
        Me.ToolStripbuttonScanSample.AutoToolTip = False
        Me.ToolStripbuttonScanSample.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripbuttonScanSample.Enabled = False
        Me.ToolStripbuttonScanSample.Image = CType(resources.GetObject("ToolStripbuttonScanSample.Image"), System.Drawing.Image)
        Me.ToolStripbuttonScanSample.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripbuttonScanSample.Name = "ToolStripbuttonScanSample"
        Me.ToolStripbuttonScanSample.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripbuttonScanSample.Text = "ScanSample"
        Me.ToolStripbuttonScanSample.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripbuttonScanSample.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.AutoToolTip = False
        Me.ToolStripButton3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton3.Text = "FullScan"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.AutoSize = False
        Me.ToolStripButton21.AutoToolTip = False
        Me.ToolStripButton21.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton21.Enabled = False
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton21.Text = "Dark&&Full"
        Me.ToolStripButton21.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 53)
        Me.ToolStripSeparator16.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AutoSize = False
        Me.ToolStripButton10.AutoToolTip = False
        Me.ToolStripButton10.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton10.Text = "Trans"
        Me.ToolStripButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.AutoSize = False
        Me.ToolStripButton18.AutoToolTip = False
        Me.ToolStripButton18.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(69, 50)
        Me.ToolStripButton18.Text = "Abs"
        Me.ToolStripButton18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton18.Visible = False
        '
        'ScatterGraph1
        '
        Me.ScatterGraph1.Annotations.AddRange(New NationalInstruments.UI.XYAnnotation() {Me.XyPointAnnotation1, Me.Sample, Me.Reference, Me.FTIRPointAnnotation1, Me.FTIRPointAnnotation2, Me.FTIRPointAnnotation3, Me.FTIRPointAnnotation4})
        Me.ScatterGraph1.BackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.Border = NationalInstruments.UI.Border.None
        Me.ScatterGraph1.Caption = "No spectrum"
        Me.ScatterGraph1.CaptionBackColor = System.Drawing.Color.Transparent
        Me.ScatterGraph1.CaptionFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScatterGraph1.CaptionForeColor = System.Drawing.Color.White
        Me.ScatterGraph1.CaptionVisible = False
        Me.ScatterGraph1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ScatterGraph1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1, Me.Analyzer, Me.CursorDiamonRaman, Me.LabelCursor, Me.LocationCursor})
        Me.ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)
        Me.ScatterGraph1.InteractionModeDefault = CType(3, NationalInstruments.UI.GraphDefaultInteractionMode)
        Me.ScatterGraph1.Location = New System.Drawing.Point(44, 131)
        Me.ScatterGraph1.Name = "ScatterGraph1"
        Me.ScatterGraph1.PlotAreaBorder = NationalInstruments.UI.Border.Dotted
        Me.ScatterGraph1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.Slot1, Me.Slot1Original, Me.ScatterPlot1_nm, Me.ScatterPlot1Chost, Me.FirstDiff, Me.saturationdigit, Me.saturationvalue, Me.saturationdigitChost})
        Me.ScatterGraph1.SelectionColor = System.Drawing.Color.Aqua
        Me.ScatterGraph1.Size = New System.Drawing.Size(649, 559)
        Me.ScatterGraph1.TabIndex = 16
        Me.ScatterGraph1.UseColorGenerator = True
        Me.ScatterGraph1.Visible = False
        Me.ScatterGraph1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1, Me.XAxis2, Me.XAxisSpectrum})
        Me.ScatterGraph1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        Me.ScatterGraph1.ZoomAnimation = False
        '
        'XyPointAnnotation1
        '
        Me.XyPointAnnotation1.ArrowColor = System.Drawing.Color.Gray
        Me.XyPointAnnotation1.ArrowHeadSize = New System.Drawing.Size(10, 7)
        Me.XyPointAnnotation1.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.XyPointAnnotation1.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.XyPointAnnotation1.ArrowZOrder = CType(1, NationalInstruments.UI.AnnotationZOrder)
        Me.XyPointAnnotation1.AutoHide = True
        Me.XyPointAnnotation1.Caption = "XyPointAnnotation1"
        Me.XyPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -18.0!, -34.0!)
        Me.XyPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XyPointAnnotation1.CaptionForeColor = System.Drawing.Color.DarkGray
        Me.XyPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.None
        Me.XyPointAnnotation1.ShapeLineColor = System.Drawing.Color.Crimson
        Me.XyPointAnnotation1.ShapeSize = New System.Drawing.Size(5, 5)
        Me.XyPointAnnotation1.ShapeVisible = False
        Me.XyPointAnnotation1.ToolTipMode = CType(3, NationalInstruments.UI.AnnotationToolTipMode)
        Me.XyPointAnnotation1.Visible = False
        Me.XyPointAnnotation1.XAxis = Me.XAxis1
        Me.XyPointAnnotation1.XPosition = 1000.0R
        Me.XyPointAnnotation1.YAxis = Me.YAxis1
        Me.XyPointAnnotation1.YPosition = 60000.0R
        '
        'XAxis1
        '
        Me.XAxis1.AutoMinorDivisionFrequency = 4
        Me.XAxis1.Caption = "Raman shift (cmˉ¹)"
        Me.XAxis1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.CaptionForeColor = System.Drawing.Color.White
        Me.XAxis1.EndLabelsAlwaysVisible = False
        Me.XAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.XAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.White
        Me.XAxis1.MajorDivisions.TickColor = System.Drawing.Color.White
        Me.XAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XAxis1.MinorDivisions.TickColor = System.Drawing.Color.White
        Me.XAxis1.MinorDivisions.TickLength = 1.0!
        Me.XAxis1.MinorDivisions.TickVisible = True
        Me.XAxis1.Mode = CType(6, NationalInstruments.UI.AxisMode)
        Me.XAxis1.OriginLineColor = System.Drawing.Color.Gray
        Me.XAxis1.Range = New NationalInstruments.UI.Range(190.0R, 4495.0R)
        '
        'YAxis1
        '
        Me.YAxis1.AutoMinorDivisionFrequency = 2
        Me.YAxis1.Caption = "Raman Intensity (Counts)"
        Me.YAxis1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.CaptionForeColor = System.Drawing.Color.White
        Me.YAxis1.EditRangeNumericFormatMode = NationalInstruments.UI.NumericFormatMode.CreateSimpleDoubleMode(0)
        Me.YAxis1.EndLabelsAlwaysVisible = False
        Me.YAxis1.MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
        Me.YAxis1.MajorDivisions.LabelFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.MajorDivisions.LabelForeColor = System.Drawing.Color.White
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(CType(0, NationalInstruments.UI.FormatStringMode), "F0")
        Me.YAxis1.MajorDivisions.TickColor = System.Drawing.Color.White
        Me.YAxis1.MajorDivisions.TickLength = 1.0!
        Me.YAxis1.MinorDivisions.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0.0R, 67000.0R)
        '
        'Sample
        '
        Me.Sample.ArrowVisible = False
        Me.Sample.Caption = "Sample"
        Me.Sample.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 5.0!)
        Me.Sample.CaptionFont = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sample.CaptionForeColor = System.Drawing.Color.Chartreuse
        Me.Sample.ShapeVisible = False
        Me.Sample.Visible = False
        Me.Sample.XAxis = Me.XAxis1
        Me.Sample.XPosition = 620.5R
        Me.Sample.YAxis = Me.YAxis1
        Me.Sample.YPosition = 60300.0R
        '
        'Reference
        '
        Me.Reference.ArrowVisible = False
        Me.Reference.Caption = "Reference"
        Me.Reference.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5.0!, 20.0!)
        Me.Reference.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reference.ShapeVisible = False
        Me.Reference.Visible = False
        Me.Reference.XAxis = Me.XAxis1
        Me.Reference.XPosition = 620.5R
        Me.Reference.YAxis = Me.YAxis1
        Me.Reference.YPosition = 60300.0R
        '
        'FTIRPointAnnotation1
        '
        Me.FTIRPointAnnotation1.ArrowColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation1.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.FTIRPointAnnotation1.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.FTIRPointAnnotation1.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.FTIRPointAnnotation1.AutoHide = True
        Me.FTIRPointAnnotation1.Caption = "FTIRAnnotation"
        Me.FTIRPointAnnotation1.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -90.0!, -33.0!)
        Me.FTIRPointAnnotation1.CaptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation1.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation1.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.FTIRPointAnnotation1.ShapeLineColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation1.ShapeSize = New System.Drawing.Size(9, 9)
        Me.FTIRPointAnnotation1.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation1.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.FTIRPointAnnotation1.Visible = False
        Me.FTIRPointAnnotation1.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation1.XPosition = 1000.0R
        Me.FTIRPointAnnotation1.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation1.YPosition = 45000.0R
        '
        'FTIRPointAnnotation2
        '
        Me.FTIRPointAnnotation2.ArrowColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation2.ArrowHeadSize = New System.Drawing.Size(6, 6)
        Me.FTIRPointAnnotation2.ArrowHeadStyle = NationalInstruments.UI.ArrowStyle.None
        Me.FTIRPointAnnotation2.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.TopCenter
        Me.FTIRPointAnnotation2.AutoHide = True
        Me.FTIRPointAnnotation2.Caption = "FTIRAnnotationSmall"
        Me.FTIRPointAnnotation2.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -90.0!, -33.0!)
        Me.FTIRPointAnnotation2.CaptionFont = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation2.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation2.ShapeFillStyle = NationalInstruments.UI.FillStyle.VerticalGradient
        Me.FTIRPointAnnotation2.ShapeLineColor = System.Drawing.Color.Gray
        Me.FTIRPointAnnotation2.ShapeSize = New System.Drawing.Size(6, 6)
        Me.FTIRPointAnnotation2.ShapeStyle = NationalInstruments.UI.ShapeStyle.Oval
        Me.FTIRPointAnnotation2.ShapeZOrder = CType(0, NationalInstruments.UI.AnnotationZOrder)
        Me.FTIRPointAnnotation2.Visible = False
        Me.FTIRPointAnnotation2.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation2.XPosition = 620.5R
        Me.FTIRPointAnnotation2.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation2.YPosition = 60300.0R
        '
        'FTIRPointAnnotation3
        '
        Me.FTIRPointAnnotation3.ArrowTailAlignment = NationalInstruments.UI.BoundsAlignment.BottomCenter
        Me.FTIRPointAnnotation3.ArrowVisible = False
        Me.FTIRPointAnnotation3.AutoHide = True
        Me.FTIRPointAnnotation3.Caption = "XyPointAnnotation2"
        Me.FTIRPointAnnotation3.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
        Me.FTIRPointAnnotation3.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation3.CaptionVisible = False
        Me.FTIRPointAnnotation3.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation3.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.FTIRPointAnnotation3.ShapeSize = New System.Drawing.Size(2, 2)
        Me.FTIRPointAnnotation3.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.FTIRPointAnnotation3.Visible = False
        Me.FTIRPointAnnotation3.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation3.XPosition = 620.5R
        Me.FTIRPointAnnotation3.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation3.YPosition = 60300.0R
        '
        'FTIRPointAnnotation4
        '
        Me.FTIRPointAnnotation4.ArrowVisible = False
        Me.FTIRPointAnnotation4.AutoHide = True
        Me.FTIRPointAnnotation4.Caption = "XyPointAnnotation2"
        Me.FTIRPointAnnotation4.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, 0.0!, 25.0!)
        Me.FTIRPointAnnotation4.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTIRPointAnnotation4.CaptionVisible = False
        Me.FTIRPointAnnotation4.ShapeFillColor = System.Drawing.Color.Red
        Me.FTIRPointAnnotation4.ShapeLineStyle = NationalInstruments.UI.LineStyle.None
        Me.FTIRPointAnnotation4.ShapeSize = New System.Drawing.Size(2, 7)
        Me.FTIRPointAnnotation4.ShapeStyle = NationalInstruments.UI.ShapeStyle.Rectangle
        Me.FTIRPointAnnotation4.Visible = False
        Me.FTIRPointAnnotation4.XAxis = Me.XAxis1
        Me.FTIRPointAnnotation4.XPosition = 620.5R
        Me.FTIRPointAnnotation4.YAxis = Me.YAxis1
        Me.FTIRPointAnnotation4.YPosition = 60300.0R
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PanToolStripMenuItem1, Me.ZoomXToolStripMenuItem1, Me.ZoomYToolStripMenuItem, Me.Zoom2xAroundPointToolStripMenuItem, Me.ZoomHomeToolStripMenuItem, Me.ToolStripSeparator11, Me.MoveSpectraToolStripMenuItem1, Me.ToolStripSeparator13, Me.ShowCursorToolStripMenuItem, Me.XYCursorFloatingToolStripMenuItem1, Me.ToolStripSeparator7, Me.ClearToolStripMenuItem1, Me.AddLabelToolStripMenuItem, Me.TrimToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(250, 286)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem1.Text = "Zoom X and Y"
        '
        'PanToolStripMenuItem1
        '
        Me.PanToolStripMenuItem1.Image = CType(resources.GetObject("PanToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PanToolStripMenuItem1.Name = "PanToolStripMenuItem1"
        Me.PanToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.PanToolStripMenuItem1.Text = "Pan"
        '
        'ZoomXToolStripMenuItem1
        '
        Me.ZoomXToolStripMenuItem1.Image = CType(resources.GetObject("ZoomXToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ZoomXToolStripMenuItem1.Name = "ZoomXToolStripMenuItem1"
        Me.ZoomXToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ZoomXToolStripMenuItem1.Text = "Zoom X"
        '
        'ZoomYToolStripMenuItem
        '
        Me.ZoomYToolStripMenuItem.Image = CType(resources.GetObject("ZoomYToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZoomYToolStripMenuItem.Name = "ZoomYToolStripMenuItem"
        Me.ZoomYToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ZoomYToolStripMenuItem.Text = "Zoom Y"
        '
        'Zoom2xAroundPointToolStripMenuItem
        '
        Me.Zoom2xAroundPointToolStripMenuItem.Image = CType(resources.GetObject("Zoom2xAroundPointToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Zoom2xAroundPointToolStripMenuItem.Name = "Zoom2xAroundPointToolStripMenuItem"
        Me.Zoom2xAroundPointToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.Zoom2xAroundPointToolStripMenuItem.Text = "Zoom 2x Around Point"
        Me.Zoom2xAroundPointToolStripMenuItem.Visible = False
    End Sub

End Class
