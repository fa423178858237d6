Partial Class Scan
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        '
        'CopyDataToClipboardforExcelToolStripMenuItem
        '
        Me.CopyDataToClipboardforExcelToolStripMenuItem.Name = "CopyDataToClipboardforExcelToolStripMenuItem"
        Me.CopyDataToClipboardforExcelToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopyDataToClipboardforExcelToolStripMenuItem.Text = "Copy Data to Clipboard (for Excel)"
        '
        'CopyGraphImageToClipboardToolStripMenuItem
        '
        Me.CopyGraphImageToClipboardToolStripMenuItem.Image = CType(resources.GetObject("CopyGraphImageToClipboardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyGraphImageToClipboardToolStripMenuItem.Name = "CopyGraphImageToClipboardToolStripMenuItem"
        Me.CopyGraphImageToClipboardToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopyGraphImageToClipboardToolStripMenuItem.Text = "Create &Image"
        '
        'SpectrometerToolStripMenuItem
        '
        Me.SpectrometerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectFTIRspectrometerToolStripMenuItem, Me.FindSpectrometerToolStripMenuItem, Me.CloseSpectrometerConnectionToolStripMenuItem})
        Me.SpectrometerToolStripMenuItem.Name = "SpectrometerToolStripMenuItem"
        Me.SpectrometerToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.SpectrometerToolStripMenuItem.Text = "&Spectrometer"
        '
        'ConnectFTIRspectrometerToolStripMenuItem
        '
        Me.ConnectFTIRspectrometerToolStripMenuItem.Image = CType(resources.GetObject("ConnectFTIRspectrometerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConnectFTIRspectrometerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ConnectFTIRspectrometerToolStripMenuItem.Name = "ConnectFTIRspectrometerToolStripMenuItem"
        Me.ConnectFTIRspectrometerToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ConnectFTIRspectrometerToolStripMenuItem.Text = "Connect FTIR-spectrometer"
        Me.ConnectFTIRspectrometerToolStripMenuItem.Visible = False
        '
        'FindSpectrometerToolStripMenuItem
        '
        Me.FindSpectrometerToolStripMenuItem.Image = CType(resources.GetObject("FindSpectrometerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindSpectrometerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FindSpectrometerToolStripMenuItem.Name = "FindSpectrometerToolStripMenuItem"
        Me.FindSpectrometerToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.FindSpectrometerToolStripMenuItem.Text = "&Find Spectrometer"
        '
        'CloseSpectrometerConnectionToolStripMenuItem
        '
        Me.CloseSpectrometerConnectionToolStripMenuItem.Image = CType(resources.GetObject("CloseSpectrometerConnectionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseSpectrometerConnectionToolStripMenuItem.Name = "CloseSpectrometerConnectionToolStripMenuItem"
        Me.CloseSpectrometerConnectionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.CloseSpectrometerConnectionToolStripMenuItem.Text = "&Close Spectrometer Connection"
        '
        'AcquireToolStripMenuItem
        '
        Me.AcquireToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalibrationToolStripMenuItem, Me.ToolStripSeparator9, Me.AutoScanToolStripMenuItem, Me.AutoScanUVVisNirToolStripMenuItem, Me.ToolStripSeparator10, Me.PreScanToolStripMenuItem1, Me.PreScanuvvisnirToolStripMenuItem, Me.DarkSpectrumToolStripMenuItem, Me.PreScanToolStripMenuItem, Me.FullScanToolStripMenuItem, Me.DarkFullToolStripMenuItem, Me.SpecialToolsToolStripMenuItem, Me.ScanSourceToolStripMenuItem, Me.ScanSampleToolStripMenuItem, Me.FTIRScanBackgroundToolStripMenuItem, Me.FTIRScanSampleToolStripMenuItem})
        Me.AcquireToolStripMenuItem.Name = "AcquireToolStripMenuItem"
        Me.AcquireToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.AcquireToolStripMenuItem.Text = "&Acquisition"
        '
        'CalibrationToolStripMenuItem
        '
        Me.CalibrationToolStripMenuItem.Image = CType(resources.GetObject("CalibrationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalibrationToolStripMenuItem.Name = "CalibrationToolStripMenuItem"
        Me.CalibrationToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.CalibrationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CalibrationToolStripMenuItem.Text = "&Calibration"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(176, 6)
        '
        'AutoScanToolStripMenuItem
        '
        Me.AutoScanToolStripMenuItem.Image = CType(resources.GetObject("AutoScanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoScanToolStripMenuItem.Name = "AutoScanToolStripMenuItem"
        Me.AutoScanToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.AutoScanToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AutoScanToolStripMenuItem.Text = "&AutoScan"
        '
        'AutoScanUVVisNirToolStripMenuItem
        '
        Me.AutoScanUVVisNirToolStripMenuItem.Image = CType(resources.GetObject("AutoScanUVVisNirToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoScanUVVisNirToolStripMenuItem.Name = "AutoScanUVVisNirToolStripMenuItem"
        Me.AutoScanUVVisNirToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AutoScanUVVisNirToolStripMenuItem.Text = "AutoScan"
        Me.AutoScanUVVisNirToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(176, 6)
        '
        'PreScanToolStripMenuItem1
        '
        Me.PreScanToolStripMenuItem1.Image = CType(resources.GetObject("PreScanToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PreScanToolStripMenuItem1.Name = "PreScanToolStripMenuItem1"
        Me.PreScanToolStripMenuItem1.ShortcutKeyDisplayString = ""
        Me.PreScanToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.PreScanToolStripMenuItem1.Text = "&PreScan"
        '
        'PreScanuvvisnirToolStripMenuItem
        '
        Me.PreScanuvvisnirToolStripMenuItem.Image = CType(resources.GetObject("PreScanuvvisnirToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PreScanuvvisnirToolStripMenuItem.Name = "PreScanuvvisnirToolStripMenuItem"
        Me.PreScanuvvisnirToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.PreScanuvvisnirToolStripMenuItem.Text = "PreScan"
        Me.PreScanuvvisnirToolStripMenuItem.Visible = False
        '
        'DarkSpectrumToolStripMenuItem
        '
        Me.DarkSpectrumToolStripMenuItem.Image = CType(resources.GetObject("DarkSpectrumToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DarkSpectrumToolStripMenuItem.Name = "DarkSpectrumToolStripMenuItem"
        Me.DarkSpectrumToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.DarkSpectrumToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DarkSpectrumToolStripMenuItem.Text = "&DarkScan"
        '
        'PreScanToolStripMenuItem
        '
        Me.PreScanToolStripMenuItem.Name = "PreScanToolStripMenuItem"
        Me.PreScanToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.PreScanToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.PreScanToolStripMenuItem.Text = "Scan&Once"
        Me.PreScanToolStripMenuItem.Visible = False
        '
        'FullScanToolStripMenuItem
        '
        Me.FullScanToolStripMenuItem.Image = CType(resources.GetObject("FullScanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FullScanToolStripMenuItem.Name = "FullScanToolStripMenuItem"
        Me.FullScanToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.FullScanToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FullScanToolStripMenuItem.Text = "&FullScan"
        '
        'DarkFullToolStripMenuItem
        '
        Me.DarkFullToolStripMenuItem.Image = CType(resources.GetObject("DarkFullToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DarkFullToolStripMenuItem.Name = "DarkFullToolStripMenuItem"
        Me.DarkFullToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DarkFullToolStripMenuItem.Text = "Dark&&Full"
        '
        'SpecialToolsToolStripMenuItem
        '
        Me.SpecialToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PhotoBleachingToolStripMenuItem, Me.ColorlessDiamondScreeningToolStripMenuItem, Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem})
        Me.SpecialToolsToolStripMenuItem.Image = CType(resources.GetObject("SpecialToolsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpecialToolsToolStripMenuItem.Name = "SpecialToolsToolStripMenuItem"
        Me.SpecialToolsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SpecialToolsToolStripMenuItem.Text = "Special Acquisitions"
        '
        'PhotoBleachingToolStripMenuItem
        '
        Me.PhotoBleachingToolStripMenuItem.Image = CType(resources.GetObject("PhotoBleachingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PhotoBleachingToolStripMenuItem.Name = "PhotoBleachingToolStripMenuItem"
        Me.PhotoBleachingToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.PhotoBleachingToolStripMenuItem.Text = "Photo-Bleaching"
        '
        'ColorlessDiamondScreeningToolStripMenuItem
        '
        Me.ColorlessDiamondScreeningToolStripMenuItem.Image = CType(resources.GetObject("ColorlessDiamondScreeningToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ColorlessDiamondScreeningToolStripMenuItem.Name = "ColorlessDiamondScreeningToolStripMenuItem"
        Me.ColorlessDiamondScreeningToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.ColorlessDiamondScreeningToolStripMenuItem.Text = "Colorless Diamond Screening"
        '
        'DiaGuardTypeIIDiamondScreeningToolStripMenuItem
        '
        Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Image = CType(resources.GetObject("DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Name = "DiaGuardTypeIIDiamondScreeningToolStripMenuItem"
        Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Text = "DiaGuard™ - Diamond Type Screening"
        '
        'ScanSourceToolStripMenuItem
        '
        Me.ScanSourceToolStripMenuItem.Image = CType(resources.GetObject("ScanSourceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScanSourceToolStripMenuItem.Name = "ScanSourceToolStripMenuItem"
        Me.ScanSourceToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ScanSourceToolStripMenuItem.Text = "ScanSource"
        Me.ScanSourceToolStripMenuItem.Visible = False
        '
        'ScanSampleToolStripMenuItem
        '
        Me.ScanSampleToolStripMenuItem.Image = CType(resources.GetObject("ScanSampleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScanSampleToolStripMenuItem.Name = "ScanSampleToolStripMenuItem"
        Me.ScanSampleToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ScanSampleToolStripMenuItem.Text = "ScanSample"
        Me.ScanSampleToolStripMenuItem.Visible = False
        '
        'FTIRScanBackgroundToolStripMenuItem
        '
        Me.FTIRScanBackgroundToolStripMenuItem.Image = CType(resources.GetObject("FTIRScanBackgroundToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FTIRScanBackgroundToolStripMenuItem.Name = "FTIRScanBackgroundToolStripMenuItem"
        Me.FTIRScanBackgroundToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FTIRScanBackgroundToolStripMenuItem.Text = "Scan Background"
        Me.FTIRScanBackgroundToolStripMenuItem.Visible = False
        '
        'FTIRScanSampleToolStripMenuItem
        '
        Me.FTIRScanSampleToolStripMenuItem.Image = CType(resources.GetObject("FTIRScanSampleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FTIRScanSampleToolStripMenuItem.Name = "FTIRScanSampleToolStripMenuItem"
        Me.FTIRScanSampleToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FTIRScanSampleToolStripMenuItem.Text = "Scan Sample"
        Me.FTIRScanSampleToolStripMenuItem.Visible = False
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrimToolStripMenuItem1, Me.RemoveBackgroundToolStripMenuItem, Me.FTIRNormalizeToolStripMenuItem, Me.SearchAgainstFingerprintLibraryToolStripMenuItem, Me.SearchAgainstBroadScanLibraryToolStripMenuItem, Me.PostProcessingToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Enabled = False
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'TrimToolStripMenuItem1
        '
        Me.TrimToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrimFingerprintZoneToolStripMenuItem1, Me.TrimCustomRangeToolStripMenuItem, Me.TrimLeftOfCursorToolStripMenuItem, Me.TrimRightOfCursorToolStripMenuItem})
        Me.TrimToolStripMenuItem1.Name = "TrimToolStripMenuItem1"
        Me.TrimToolStripMenuItem1.Size = New System.Drawing.Size(306, 22)
        Me.TrimToolStripMenuItem1.Text = "&Trim"
        '
        'TrimFingerprintZoneToolStripMenuItem1
        '
        Me.TrimFingerprintZoneToolStripMenuItem1.Name = "TrimFingerprintZoneToolStripMenuItem1"
        Me.TrimFingerprintZoneToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.TrimFingerprintZoneToolStripMenuItem1.Text = "Trim &Fingerprint Zone"
        '
        'TrimCustomRangeToolStripMenuItem
        '
        Me.TrimCustomRangeToolStripMenuItem.Name = "TrimCustomRangeToolStripMenuItem"
        Me.TrimCustomRangeToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TrimCustomRangeToolStripMenuItem.Text = "Trim &Custom Range..."
        '
        'TrimLeftOfCursorToolStripMenuItem
        '
        Me.TrimLeftOfCursorToolStripMenuItem.Enabled = False
        Me.TrimLeftOfCursorToolStripMenuItem.Name = "TrimLeftOfCursorToolStripMenuItem"
        Me.TrimLeftOfCursorToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TrimLeftOfCursorToolStripMenuItem.Text = "Trim &left of cursor"
        '
        'TrimRightOfCursorToolStripMenuItem
        '
        Me.TrimRightOfCursorToolStripMenuItem.Enabled = False
        Me.TrimRightOfCursorToolStripMenuItem.Name = "TrimRightOfCursorToolStripMenuItem"
        Me.TrimRightOfCursorToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TrimRightOfCursorToolStripMenuItem.Text = "Trim &right of cursor"
        '
        'RemoveBackgroundToolStripMenuItem
        '
        Me.RemoveBackgroundToolStripMenuItem.Name = "RemoveBackgroundToolStripMenuItem"
        Me.RemoveBackgroundToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.RemoveBackgroundToolStripMenuItem.Text = "&Background Correction"
        '
        'FTIRNormalizeToolStripMenuItem
        '
        Me.FTIRNormalizeToolStripMenuItem.Name = "FTIRNormalizeToolStripMenuItem"
        Me.FTIRNormalizeToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.FTIRNormalizeToolStripMenuItem.Text = "Normalize (min-max)"
        Me.FTIRNormalizeToolStripMenuItem.Visible = False
        '
        'SearchAgainstFingerprintLibraryToolStripMenuItem
        '
        Me.SearchAgainstFingerprintLibraryToolStripMenuItem.Name = "SearchAgainstFingerprintLibraryToolStripMenuItem"
        Me.SearchAgainstFingerprintLibraryToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.SearchAgainstFingerprintLibraryToolStripMenuItem.Text = "Search Against the &Raman Library"
        '
        'SearchAgainstBroadScanLibraryToolStripMenuItem
        '
        Me.SearchAgainstBroadScanLibraryToolStripMenuItem.Name = "SearchAgainstBroadScanLibraryToolStripMenuItem"
        Me.SearchAgainstBroadScanLibraryToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.SearchAgainstBroadScanLibraryToolStripMenuItem.Text = "Search Against the &PL Library (Experimental)"
        '
        'PostProcessingToolStripMenuItem
        '
        Me.PostProcessingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SavitzkyGolayFilterToolStripMenuItem, Me.SplineSmoothingToolStripMenuItem, Me.PoissonNoiseFilterToolStripMenuItem, Me.KubelkaMunkTransformationToolStripMenuItem, Me.LUCToolStripMenuItem, Me.SpecialAppToolStripMenuItem, Me.ArithmeticCalculationsToolStripMenuItem, Me.FindPeaksToolStripMenuItem, Me.CalculatePeakLocationsInNanometersToolStripMenuItem, Me.ModifyXAxisToolStripMenuItem1, Me.NoiseToolStripMenuItem, Me.Calculate1stDiffToolStripMenuItem, Me.Calculate2ndDiffToolStripMenuItem, Me.Show4thDerivativeToolStripMenuItem, Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem, Me.PeakSharpeningToolStripMenuItem, Me.ASHToolStripMenuItem, Me.ColorAnalysisToolStripMenuItem1, Me.DiamondColorGradingToolStripMenuItem2})
        Me.PostProcessingToolStripMenuItem.Name = "PostProcessingToolStripMenuItem"
        Me.PostProcessingToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.PostProcessingToolStripMenuItem.Text = "&Advanced PostProcessing"
        '
        'SavitzkyGolayFilterToolStripMenuItem
        '
        Me.SavitzkyGolayFilterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalSmoothingToolStripMenuItem, Me.ModestSmoothingToolStripMenuItem, Me.StrongSmoothingToolStripMenuItem, Me.VeryStrongSmoothingToolStripMenuItem, Me.ExtraStrongToolStripMenuItem})
        Me.SavitzkyGolayFilterToolStripMenuItem.Name = "SavitzkyGolayFilterToolStripMenuItem"
        Me.SavitzkyGolayFilterToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.SavitzkyGolayFilterToolStripMenuItem.Text = "Savitzky-Golay Smoothing Filter"
        '
        'NormalSmoothingToolStripMenuItem
        '
        Me.NormalSmoothingToolStripMenuItem.Name = "NormalSmoothingToolStripMenuItem"
        Me.NormalSmoothingToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NormalSmoothingToolStripMenuItem.Text = "5 - Normal"
        '
        'ModestSmoothingToolStripMenuItem
        '
        Me.ModestSmoothingToolStripMenuItem.Name = "ModestSmoothingToolStripMenuItem"
        Me.ModestSmoothingToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ModestSmoothingToolStripMenuItem.Text = "7 - Modest"
        '
        'StrongSmoothingToolStripMenuItem
        '
        Me.StrongSmoothingToolStripMenuItem.Name = "StrongSmoothingToolStripMenuItem"
        Me.StrongSmoothingToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.StrongSmoothingToolStripMenuItem.Text = "11 - Strong"
        '
        'VeryStrongSmoothingToolStripMenuItem
        '
        Me.VeryStrongSmoothingToolStripMenuItem.Name = "VeryStrongSmoothingToolStripMenuItem"
        Me.VeryStrongSmoothingToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.VeryStrongSmoothingToolStripMenuItem.Text = "17 - Very strong"
        '
        'ExtraStrongToolStripMenuItem
        '
        Me.ExtraStrongToolStripMenuItem.Name = "ExtraStrongToolStripMenuItem"
        Me.ExtraStrongToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ExtraStrongToolStripMenuItem.Text = "25 - Extra strong"
        '
        'SplineSmoothingToolStripMenuItem
        '
        Me.SplineSmoothingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem3, Me.ProcessToolStripMenuItem3})
        Me.SplineSmoothingToolStripMenuItem.Name = "SplineSmoothingToolStripMenuItem"
        Me.SplineSmoothingToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.SplineSmoothingToolStripMenuItem.Text = "Spline smoothing"
        '
        'PreviewToolStripMenuItem3
        '
        Me.PreviewToolStripMenuItem3.Name = "PreviewToolStripMenuItem3"
        Me.PreviewToolStripMenuItem3.Size = New System.Drawing.Size(115, 22)
        Me.PreviewToolStripMenuItem3.Text = "Preview"
        '
        'ProcessToolStripMenuItem3
        '
        Me.ProcessToolStripMenuItem3.Name = "ProcessToolStripMenuItem3"
        Me.ProcessToolStripMenuItem3.Size = New System.Drawing.Size(115, 22)
        Me.ProcessToolStripMenuItem3.Text = "Process"
        '
        'PoissonNoiseFilterToolStripMenuItem
        '
        Me.PoissonNoiseFilterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem2, Me.ProcessToolStripMenuItem2})
        Me.PoissonNoiseFilterToolStripMenuItem.Name = "PoissonNoiseFilterToolStripMenuItem"
        Me.PoissonNoiseFilterToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.PoissonNoiseFilterToolStripMenuItem.Text = "Poisson Noise Filter"
        '
        'PreviewToolStripMenuItem2
        '
        Me.PreviewToolStripMenuItem2.Name = "PreviewToolStripMenuItem2"
        Me.PreviewToolStripMenuItem2.Size = New System.Drawing.Size(115, 22)
        Me.PreviewToolStripMenuItem2.Text = "Preview"
        '
        'ProcessToolStripMenuItem2
        '
        Me.ProcessToolStripMenuItem2.Name = "ProcessToolStripMenuItem2"
        Me.ProcessToolStripMenuItem2.Size = New System.Drawing.Size(115, 22)
        Me.ProcessToolStripMenuItem2.Text = "Process"
        '
        'KubelkaMunkTransformationToolStripMenuItem
        '
        Me.KubelkaMunkTransformationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProcessToolStripMenuItem4})
        Me.KubelkaMunkTransformationToolStripMenuItem.Name = "KubelkaMunkTransformationToolStripMenuItem"
        Me.KubelkaMunkTransformationToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.KubelkaMunkTransformationToolStripMenuItem.Text = "Kubelka-Munk transformation"
        Me.KubelkaMunkTransformationToolStripMenuItem.Visible = False
        '
        'ProcessToolStripMenuItem4
        '
        Me.ProcessToolStripMenuItem4.Name = "ProcessToolStripMenuItem4"
        Me.ProcessToolStripMenuItem4.Size = New System.Drawing.Size(114, 22)
        Me.ProcessToolStripMenuItem4.Text = "Process"
        '
        'LUCToolStripMenuItem
        '
        Me.LUCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem1, Me.ProcessToolStripMenuItem1})
        Me.LUCToolStripMenuItem.Name = "LUCToolStripMenuItem"
        Me.LUCToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.LUCToolStripMenuItem.Text = "Resolution Enhancement (Peak Sharpening)"
        '
        'PreviewToolStripMenuItem1
        '
        Me.PreviewToolStripMenuItem1.Name = "PreviewToolStripMenuItem1"
        Me.PreviewToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.PreviewToolStripMenuItem1.Text = "Preview"
        '
        'ProcessToolStripMenuItem1
        '
        Me.ProcessToolStripMenuItem1.Name = "ProcessToolStripMenuItem1"
        Me.ProcessToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.ProcessToolStripMenuItem1.Text = "Process"
        '
        'SpecialAppToolStripMenuItem
        '
        Me.SpecialAppToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmeraldPhotolumToolStripMenuItem})
        Me.SpecialAppToolStripMenuItem.Name = "SpecialAppToolStripMenuItem"
        Me.SpecialAppToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.SpecialAppToolStripMenuItem.Text = "Special Applications"
        '
        'EmeraldPhotolumToolStripMenuItem
        '
        Me.EmeraldPhotolumToolStripMenuItem.Name = "EmeraldPhotolumToolStripMenuItem"
        Me.EmeraldPhotolumToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EmeraldPhotolumToolStripMenuItem.Text = "Emerald Photoluminescence"
        '
        'ArithmeticCalculationsToolStripMenuItem
        '
        Me.ArithmeticCalculationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SampleReferenceToolStripMenuItem})
        Me.ArithmeticCalculationsToolStripMenuItem.Name = "ArithmeticCalculationsToolStripMenuItem"
        Me.ArithmeticCalculationsToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.ArithmeticCalculationsToolStripMenuItem.Text = "Arithmetic Calculations"
        Me.ArithmeticCalculationsToolStripMenuItem.Visible = False
        '
        'SampleReferenceToolStripMenuItem
        '
        Me.SampleReferenceToolStripMenuItem.Name = "SampleReferenceToolStripMenuItem"
        Me.SampleReferenceToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SampleReferenceToolStripMenuItem.Text = "Sample - Reference"
        '
        'FindPeaksToolStripMenuItem
        '
        Me.FindPeaksToolStripMenuItem.Name = "FindPeaksToolStripMenuItem"
        Me.FindPeaksToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.FindPeaksToolStripMenuItem.Text = "Find peaks (cmˉ¹)"
        '
        'CalculatePeakLocationsInNanometersToolStripMenuItem
        '
        Me.CalculatePeakLocationsInNanometersToolStripMenuItem.Name = "CalculatePeakLocationsInNanometersToolStripMenuItem"
        Me.CalculatePeakLocationsInNanometersToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.CalculatePeakLocationsInNanometersToolStripMenuItem.Text = "Find peaks (nm)"
        '
        'ModifyXAxisToolStripMenuItem1
        '
        Me.ModifyXAxisToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromWavenumbercm1ToWavelengthnmToolStripMenuItem, Me.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem})
        Me.ModifyXAxisToolStripMenuItem1.Name = "ModifyXAxisToolStripMenuItem1"
        Me.ModifyXAxisToolStripMenuItem1.Size = New System.Drawing.Size(369, 22)
        Me.ModifyXAxisToolStripMenuItem1.Text = "Modify X-Axis"
        '
        'FromWavenumbercm1ToWavelengthnmToolStripMenuItem
        '
        Me.FromWavenumbercm1ToWavelengthnmToolStripMenuItem.Name = "FromWavenumbercm1ToWavelengthnmToolStripMenuItem"
        Me.FromWavenumbercm1ToWavelengthnmToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.FromWavenumbercm1ToWavelengthnmToolStripMenuItem.Text = "From Raman shift (cmˉ¹) to Wavelength (nm)  [Ctrl+N]"
        '
        'FromWavelengthnmToRamanShiftcm1ToolStripMenuItem
        '
        Me.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem.Name = "FromWavelengthnmToRamanShiftcm1ToolStripMenuItem"
        Me.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem.Text = "From Wavelength (nm) to Raman shift (cmˉ¹)  [Ctrl+R]"
        '
        'NoiseToolStripMenuItem
        '
        Me.NoiseToolStripMenuItem.Name = "NoiseToolStripMenuItem"
        Me.NoiseToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.NoiseToolStripMenuItem.Text = "Show Noise"
        '
        'Calculate1stDiffToolStripMenuItem
        '
        Me.Calculate1stDiffToolStripMenuItem.Name = "Calculate1stDiffToolStripMenuItem"
        Me.Calculate1stDiffToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.Calculate1stDiffToolStripMenuItem.Text = "Show 1st Derivative"
        '
        'Calculate2ndDiffToolStripMenuItem
        '
        Me.Calculate2ndDiffToolStripMenuItem.Name = "Calculate2ndDiffToolStripMenuItem"
        Me.Calculate2ndDiffToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.Calculate2ndDiffToolStripMenuItem.Text = "Show 2nd Derivative"
        '
        'Show4thDerivativeToolStripMenuItem
        '
        Me.Show4thDerivativeToolStripMenuItem.Name = "Show4thDerivativeToolStripMenuItem"
        Me.Show4thDerivativeToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.Show4thDerivativeToolStripMenuItem.Text = "Show 4th Derivative"
        '
        'ResolutionEnhancementPeakSharpening2ToolStripMenuItem
        '
        Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem.Name = "ResolutionEnhancementPeakSharpening2ToolStripMenuItem"
        Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem.Text = "DISABLED Resolution Enhancement (Peak Sharpening) 2"
        Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem.Visible = False
        '
        'PeakSharpeningToolStripMenuItem
        '
        Me.PeakSharpeningToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem, Me.ProcessToolStripMenuItem})
        Me.PeakSharpeningToolStripMenuItem.Name = "PeakSharpeningToolStripMenuItem"
        Me.PeakSharpeningToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.PeakSharpeningToolStripMenuItem.Text = "DISABLED Resolution Enhancement (Peak Sharpening) 1"
        Me.PeakSharpeningToolStripMenuItem.Visible = False
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.PreviewToolStripMenuItem.Text = "Preview"
        '
        'ProcessToolStripMenuItem
        '
        Me.ProcessToolStripMenuItem.Name = "ProcessToolStripMenuItem"
        Me.ProcessToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ProcessToolStripMenuItem.Text = "Process"
        '
        'ASHToolStripMenuItem
        '
        Me.ASHToolStripMenuItem.Name = "ASHToolStripMenuItem"
        Me.ASHToolStripMenuItem.Size = New System.Drawing.Size(369, 22)
        Me.ASHToolStripMenuItem.Text = "DISABLED ASH"
        Me.ASHToolStripMenuItem.Visible = False
        '
        'ColorAnalysisToolStripMenuItem1
        '
        Me.ColorAnalysisToolStripMenuItem1.Name = "ColorAnalysisToolStripMenuItem1"
        Me.ColorAnalysisToolStripMenuItem1.Size = New System.Drawing.Size(369, 22)
        Me.ColorAnalysisToolStripMenuItem1.Text = "Color Analysis"
        Me.ColorAnalysisToolStripMenuItem1.Visible = False
        '
        'DiamondColorGradingToolStripMenuItem2
        '
        Me.DiamondColorGradingToolStripMenuItem2.Name = "DiamondColorGradingToolStripMenuItem2"
        Me.DiamondColorGradingToolStripMenuItem2.Size = New System.Drawing.Size(369, 22)
        Me.DiamondColorGradingToolStripMenuItem2.Text = "Diamond Color Grading"
        Me.DiamondColorGradingToolStripMenuItem2.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        Me.HelpToolStripMenuItem.Visible = False
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'AdministratorToolsToolStripMenuItem
        '
        Me.AdministratorToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoftwareModeToolStripMenuItem, Me.SpectraDatabaseToolStripMenuItem, Me.GPIOToolStripMenuItem, Me.ChangeDBIDToolStripMenuItem, Me.UVVISNIRToolStripMenuItem, Me.MakeImageForWebsiteToolStripMenuItem, Me.SpecialApplicationsToolStripMenuItem, Me.DiamondFTIRAnalysisToolStripMenuItem, Me.NormalizedFirstDerivativeToolStripMenuItem, Me.PhosToolStripMenuItem, Me.SampleXReferenceToolStripMenuItem, Me.EEPromToolStripMenuItem, Me.SpamColorToolStripMenuItem, Me.SpamPeakToolStripMenuItem, Me.PixelSpectrumToolStripMenuItem, Me.USBProgrammerToolStripMenuItem, Me.ShutterCycleTestToolStripMenuItem, Me.MD5CalculatorToolStripMenuItem, Me.SearchTimesToolStripMenuItem, Me.JadepeaksToolStripMenuItem, Me.FTIRToolStripMenuItem, Me.TempTool1ToolStripMenuItem})
        Me.AdministratorToolsToolStripMenuItem.Enabled = False
        Me.AdministratorToolsToolStripMenuItem.Name = "AdministratorToolsToolStripMenuItem"
        Me.AdministratorToolsToolStripMenuItem.Size = New System.Drawing.Size(124, 20)
        Me.AdministratorToolsToolStripMenuItem.Text = "Administrator Tools"
        Me.AdministratorToolsToolStripMenuItem.Visible = False
        '
        'SoftwareModeToolStripMenuItem
        '
        Me.SoftwareModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RamanToolStripMenuItem, Me.UVVisNIRToolStripMenuItem1, Me.FTIRToolStripMenuItem1})
        Me.SoftwareModeToolStripMenuItem.Name = "SoftwareModeToolStripMenuItem"
        Me.SoftwareModeToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SoftwareModeToolStripMenuItem.Text = "Software Mode"
        '
        'RamanToolStripMenuItem
        '
        Me.RamanToolStripMenuItem.Name = "RamanToolStripMenuItem"
        Me.RamanToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.RamanToolStripMenuItem.Text = "Raman"
        '
        'UVVisNIRToolStripMenuItem1
        '
        Me.UVVisNIRToolStripMenuItem1.Name = "UVVisNIRToolStripMenuItem1"
        Me.UVVisNIRToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.UVVisNIRToolStripMenuItem1.Text = "UV-Vis-NIR"
        '
        'FTIRToolStripMenuItem1
        '
        Me.FTIRToolStripMenuItem1.Name = "FTIRToolStripMenuItem1"
        Me.FTIRToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.FTIRToolStripMenuItem1.Text = "FTIR"
        '
        'SpectraDatabaseToolStripMenuItem
        '
        Me.SpectraDatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewToolStripMenuItem, Me.AddNewToolStripMenuItem1, Me.MagagLibRamToolStripMenuItem, Me.AsyncUpdateCheckToolStripMenuItem})
        Me.SpectraDatabaseToolStripMenuItem.Name = "SpectraDatabaseToolStripMenuItem"
        Me.SpectraDatabaseToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SpectraDatabaseToolStripMenuItem.Text = "Library Composition"
        '
        'AddNewToolStripMenuItem
        '
        Me.AddNewToolStripMenuItem.Name = "AddNewToolStripMenuItem"
        Me.AddNewToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AddNewToolStripMenuItem.Text = "Compose"
        '
        'AddNewToolStripMenuItem1
        '
        Me.AddNewToolStripMenuItem1.Name = "AddNewToolStripMenuItem1"
        Me.AddNewToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.AddNewToolStripMenuItem1.Text = "Add New"
        Me.AddNewToolStripMenuItem1.Visible = False
        '
        'MagagLibRamToolStripMenuItem
        '
        Me.MagagLibRamToolStripMenuItem.Name = "MagagLibRamToolStripMenuItem"
        Me.MagagLibRamToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.MagagLibRamToolStripMenuItem.Text = "ManagLibRam"
        '
        'AsyncUpdateCheckToolStripMenuItem
        '
        Me.AsyncUpdateCheckToolStripMenuItem.Name = "AsyncUpdateCheckToolStripMenuItem"
        Me.AsyncUpdateCheckToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AsyncUpdateCheckToolStripMenuItem.Text = "Async Update Check"
        '
        'GPIOToolStripMenuItem
        '
        Me.GPIOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShutterToolStripMenuItem, Me.VOutToolStripMenuItem, Me.ShutterTestToolStripMenuItem, Me.Open12VOutWithShutterToolStripMenuItem})
        Me.GPIOToolStripMenuItem.Name = "GPIOToolStripMenuItem"
        Me.GPIOToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.GPIOToolStripMenuItem.Text = "GPIO"
        '
        'ShutterToolStripMenuItem
        '
        Me.ShutterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem2, Me.CloseToolStripMenuItem1})
        Me.ShutterToolStripMenuItem.Name = "ShutterToolStripMenuItem"
        Me.ShutterToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ShutterToolStripMenuItem.Text = "Shutter"
        '
        'OpenToolStripMenuItem2
        '
        Me.OpenToolStripMenuItem2.Name = "OpenToolStripMenuItem2"
        Me.OpenToolStripMenuItem2.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem2.Text = "Open"
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'VOutToolStripMenuItem
        '
        Me.VOutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem3, Me.CloseToolStripMenuItem2})
        Me.VOutToolStripMenuItem.Name = "VOutToolStripMenuItem"
        Me.VOutToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.VOutToolStripMenuItem.Text = "12V Out"
        '
        'OpenToolStripMenuItem3
        '
        Me.OpenToolStripMenuItem3.Name = "OpenToolStripMenuItem3"
        Me.OpenToolStripMenuItem3.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem3.Text = "Open"
        '
        'CloseToolStripMenuItem2
        '
        Me.CloseToolStripMenuItem2.Name = "CloseToolStripMenuItem2"
        Me.CloseToolStripMenuItem2.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem2.Text = "Close"
        '
        'ShutterTestToolStripMenuItem
        '
        Me.ShutterTestToolStripMenuItem.Name = "ShutterTestToolStripMenuItem"
        Me.ShutterTestToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ShutterTestToolStripMenuItem.Text = "Shutter Test"
        '
        'Open12VOutWithShutterToolStripMenuItem
        '
        Me.Open12VOutWithShutterToolStripMenuItem.Name = "Open12VOutWithShutterToolStripMenuItem"
        Me.Open12VOutWithShutterToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.Open12VOutWithShutterToolStripMenuItem.Text = "Open12V Out with Shutter"
        '
        'ChangeDBIDToolStripMenuItem
        '
        Me.ChangeDBIDToolStripMenuItem.Name = "ChangeDBIDToolStripMenuItem"
        Me.ChangeDBIDToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ChangeDBIDToolStripMenuItem.Text = "Change DBID"
        Me.ChangeDBIDToolStripMenuItem.Visible = False
        '
        'UVVISNIRToolStripMenuItem
        '
        Me.UVVISNIRToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartStrobe16msRateToolStripMenuItem, Me.StartStrobe50msRateToolStripMenuItem, Me.StopStrobeToolStripMenuItem, Me.XaxisAsPixelsToolStripMenuItem, Me.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem, Me.BkgCorrectionToolStripMenuItem, Me.DiamondCapeTestToolStripMenuItem, Me.Minus10nmToolStripMenuItem, Me.SumSampleRefToolStripMenuItem, Me.NatDiamondPLToolStripMenuItem})
        Me.UVVISNIRToolStripMenuItem.Name = "UVVISNIRToolStripMenuItem"
        Me.UVVISNIRToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.UVVISNIRToolStripMenuItem.Text = "UV-Vis-NIR"
        '
        'StartStrobe16msRateToolStripMenuItem
        '
        Me.StartStrobe16msRateToolStripMenuItem.Name = "StartStrobe16msRateToolStripMenuItem"
        Me.StartStrobe16msRateToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.StartStrobe16msRateToolStripMenuItem.Text = "Start Strobe (16ms rate)"
        '
        'StartStrobe50msRateToolStripMenuItem
        '
        Me.StartStrobe50msRateToolStripMenuItem.Name = "StartStrobe50msRateToolStripMenuItem"
        Me.StartStrobe50msRateToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.StartStrobe50msRateToolStripMenuItem.Text = "Start Strobe (50ms rate)"
        '
        'StopStrobeToolStripMenuItem
        '
        Me.StopStrobeToolStripMenuItem.Name = "StopStrobeToolStripMenuItem"
        Me.StopStrobeToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.StopStrobeToolStripMenuItem.Text = "Stop Strobe"
        '
        'XaxisAsPixelsToolStripMenuItem
        '
        Me.XaxisAsPixelsToolStripMenuItem.Name = "XaxisAsPixelsToolStripMenuItem"
        Me.XaxisAsPixelsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.XaxisAsPixelsToolStripMenuItem.Text = "X-axis as pixels"
        '
        'JoinSelectedPlotToCurrentSpectrumToolStripMenuItem
        '
        Me.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem.Name = "JoinSelectedPlotToCurrentSpectrumToolStripMenuItem"
        Me.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem.Text = "Join selected plot to Current spectrum"
        '
        'BkgCorrectionToolStripMenuItem
        '
        Me.BkgCorrectionToolStripMenuItem.Name = "BkgCorrectionToolStripMenuItem"
        Me.BkgCorrectionToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.BkgCorrectionToolStripMenuItem.Text = "BkgCorrection"
        '
        'DiamondCapeTestToolStripMenuItem
        '
        Me.DiamondCapeTestToolStripMenuItem.Name = "DiamondCapeTestToolStripMenuItem"
        Me.DiamondCapeTestToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.DiamondCapeTestToolStripMenuItem.Text = "Diamond Cape test"
        '
        'Minus10nmToolStripMenuItem
        '
        Me.Minus10nmToolStripMenuItem.Name = "Minus10nmToolStripMenuItem"
        Me.Minus10nmToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.Minus10nmToolStripMenuItem.Text = "Minus10nm"
        '
        'SumSampleRefToolStripMenuItem
        '
        Me.SumSampleRefToolStripMenuItem.Name = "SumSampleRefToolStripMenuItem"
        Me.SumSampleRefToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.SumSampleRefToolStripMenuItem.Text = "Sum Sample && Ref"
        '
        'NatDiamondPLToolStripMenuItem
        '
        Me.NatDiamondPLToolStripMenuItem.Name = "NatDiamondPLToolStripMenuItem"
        Me.NatDiamondPLToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.NatDiamondPLToolStripMenuItem.Text = "Nat Diamond PL"
        '
        'MakeImageForWebsiteToolStripMenuItem
        '
        Me.MakeImageForWebsiteToolStripMenuItem.Name = "MakeImageForWebsiteToolStripMenuItem"
        Me.MakeImageForWebsiteToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MakeImageForWebsiteToolStripMenuItem.Text = "Make Image for website"
        Me.MakeImageForWebsiteToolStripMenuItem.Visible = False
        '
        'SpecialApplicationsToolStripMenuItem
        '
        Me.SpecialApplicationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiamondColorGradingToolStripMenuItem, Me.RemovePeakToolStripMenuItem, Me.USBEnumerationToolStripMenuItem, Me.AnnRightToolStripMenuItem, Me.SigmoidSquashToolStripMenuItem, Me.SquareRootSquashingToolStripMenuItem})
        Me.SpecialApplicationsToolStripMenuItem.Name = "SpecialApplicationsToolStripMenuItem"
        Me.SpecialApplicationsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SpecialApplicationsToolStripMenuItem.Text = "Special Applications"
        '
        'DiamondColorGradingToolStripMenuItem
        '
        Me.DiamondColorGradingToolStripMenuItem.Name = "DiamondColorGradingToolStripMenuItem"
        Me.DiamondColorGradingToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DiamondColorGradingToolStripMenuItem.Text = "Diamond Color Grading"
        '
        'RemovePeakToolStripMenuItem
        '
        Me.RemovePeakToolStripMenuItem.Name = "RemovePeakToolStripMenuItem"
        Me.RemovePeakToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.RemovePeakToolStripMenuItem.Text = "Remove peak"
        '
        'USBEnumerationToolStripMenuItem
        '
        Me.USBEnumerationToolStripMenuItem.Name = "USBEnumerationToolStripMenuItem"
        Me.USBEnumerationToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.USBEnumerationToolStripMenuItem.Text = "USBEnumeration"
        '
        'AnnRightToolStripMenuItem
        '
        Me.AnnRightToolStripMenuItem.Name = "AnnRightToolStripMenuItem"
        Me.AnnRightToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AnnRightToolStripMenuItem.Text = "Ann right"
        '
        'SigmoidSquashToolStripMenuItem
        '
        Me.SigmoidSquashToolStripMenuItem.Name = "SigmoidSquashToolStripMenuItem"
        Me.SigmoidSquashToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SigmoidSquashToolStripMenuItem.Text = "SigmoidSquash"
        '
        'SquareRootSquashingToolStripMenuItem
        '
        Me.SquareRootSquashingToolStripMenuItem.Name = "SquareRootSquashingToolStripMenuItem"
        Me.SquareRootSquashingToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SquareRootSquashingToolStripMenuItem.Text = "Square Root Squashing"
        '
        'DiamondFTIRAnalysisToolStripMenuItem
        '
        Me.DiamondFTIRAnalysisToolStripMenuItem.Name = "DiamondFTIRAnalysisToolStripMenuItem"
        Me.DiamondFTIRAnalysisToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.DiamondFTIRAnalysisToolStripMenuItem.Text = "Diamond FTIR Analysis"
        '
        'NormalizedFirstDerivativeToolStripMenuItem
        '
        Me.NormalizedFirstDerivativeToolStripMenuItem.Name = "NormalizedFirstDerivativeToolStripMenuItem"
        Me.NormalizedFirstDerivativeToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.NormalizedFirstDerivativeToolStripMenuItem.Text = "Normalized First Derivative"
        '
        'PhosToolStripMenuItem
        '
        Me.PhosToolStripMenuItem.Name = "PhosToolStripMenuItem"
        Me.PhosToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PhosToolStripMenuItem.Text = "Phos"
        '
        'SampleXReferenceToolStripMenuItem
        '
        Me.SampleXReferenceToolStripMenuItem.Name = "SampleXReferenceToolStripMenuItem"
        Me.SampleXReferenceToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SampleXReferenceToolStripMenuItem.Text = "Sample x Reference"
        '
        'EEPromToolStripMenuItem
        '
        Me.EEPromToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Usb2k19ToolStripMenuItem})
        Me.EEPromToolStripMenuItem.Name = "EEPromToolStripMenuItem"
        Me.EEPromToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.EEPromToolStripMenuItem.Text = "EEProm"
        Me.EEPromToolStripMenuItem.Visible = False
        '
        'Usb2k19ToolStripMenuItem
        '
        Me.Usb2k19ToolStripMenuItem.Name = "Usb2k19ToolStripMenuItem"
        Me.Usb2k19ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.Usb2k19ToolStripMenuItem.Text = "usb2k+ (15)"
        '
        'SpamColorToolStripMenuItem
        '
        Me.SpamColorToolStripMenuItem.Name = "SpamColorToolStripMenuItem"
        Me.SpamColorToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SpamColorToolStripMenuItem.Text = "Spam Color"
        '
        'SpamPeakToolStripMenuItem
        '
        Me.SpamPeakToolStripMenuItem.Name = "SpamPeakToolStripMenuItem"
        Me.SpamPeakToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SpamPeakToolStripMenuItem.Text = "Spam peak analysis"
        '
        'PixelSpectrumToolStripMenuItem
        '
        Me.PixelSpectrumToolStripMenuItem.Name = "PixelSpectrumToolStripMenuItem"
        Me.PixelSpectrumToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PixelSpectrumToolStripMenuItem.Text = "Pixel Spectrum"
        '
        'USBProgrammerToolStripMenuItem
        '
        Me.USBProgrammerToolStripMenuItem.Name = "USBProgrammerToolStripMenuItem"
        Me.USBProgrammerToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.USBProgrammerToolStripMenuItem.Text = "USB Programmer"
        '
        'ShutterCycleTestToolStripMenuItem
        '
        Me.ShutterCycleTestToolStripMenuItem.Name = "ShutterCycleTestToolStripMenuItem"
        Me.ShutterCycleTestToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ShutterCycleTestToolStripMenuItem.Text = "Shutter Cycle Test"
        '
        'MD5CalculatorToolStripMenuItem
        '
        Me.MD5CalculatorToolStripMenuItem.Name = "MD5CalculatorToolStripMenuItem"
        Me.MD5CalculatorToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MD5CalculatorToolStripMenuItem.Text = "MD5 Calculator"
        '
        'SearchTimesToolStripMenuItem
        '
        Me.SearchTimesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LatestRamanSearchToolStripMenuItem, Me.LatestPLSearchToolStripMenuItem})
        Me.SearchTimesToolStripMenuItem.Name = "SearchTimesToolStripMenuItem"
        Me.SearchTimesToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.SearchTimesToolStripMenuItem.Text = "Search times"
        '
        'LatestRamanSearchToolStripMenuItem
        '
        Me.LatestRamanSearchToolStripMenuItem.Name = "LatestRamanSearchToolStripMenuItem"
        Me.LatestRamanSearchToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.LatestRamanSearchToolStripMenuItem.Text = "Latest Raman Search"
        '
        'LatestPLSearchToolStripMenuItem
        '
        Me.LatestPLSearchToolStripMenuItem.Name = "LatestPLSearchToolStripMenuItem"
        Me.LatestPLSearchToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.LatestPLSearchToolStripMenuItem.Text = "Latest PL Search"
        '
        'JadepeaksToolStripMenuItem
        '
        Me.JadepeaksToolStripMenuItem.Name = "JadepeaksToolStripMenuItem"
        Me.JadepeaksToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.JadepeaksToolStripMenuItem.Text = "Jadepeaks"
        '
        'FTIRToolStripMenuItem
        '
        Me.FTIRToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitToolStripMenuItem, Me.WaterToolStripMenuItem, Me.RunAveragedToolStripMenuItem, Me.CutYaxisToolStripMenuItem, Me.KillNoiseToolStripMenuItem, Me.AlexToolStripMenuItem, Me.AdjustSignalToolStripMenuItem, Me.SearchDiaToolStripMenuItem, Me.PeakLocationsToolStripMenuItem, Me.FTIRWizardToolStripMenuItem, Me.KubelkaMunkToolStripMenuItem, Me.CreateShortcutToolStripMenuItem})
        Me.FTIRToolStripMenuItem.Name = "FTIRToolStripMenuItem"
        Me.FTIRToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.FTIRToolStripMenuItem.Text = "FTIR"
        '
        'InitToolStripMenuItem
        '
        Me.InitToolStripMenuItem.Name = "InitToolStripMenuItem"
        Me.InitToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.InitToolStripMenuItem.Text = "Search device"
        '
        'WaterToolStripMenuItem
        '
        Me.WaterToolStripMenuItem.Name = "WaterToolStripMenuItem"
        Me.WaterToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.WaterToolStripMenuItem.Text = "Water"
        '
        'RunAveragedToolStripMenuItem
        '
        Me.RunAveragedToolStripMenuItem.Name = "RunAveragedToolStripMenuItem"
        Me.RunAveragedToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RunAveragedToolStripMenuItem.Text = "RunAveraged"
        '
        'CutYaxisToolStripMenuItem
        '
        Me.CutYaxisToolStripMenuItem.Name = "CutYaxisToolStripMenuItem"
        Me.CutYaxisToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CutYaxisToolStripMenuItem.Text = "Cut Y-axis"
        '
    End Sub

End Class
