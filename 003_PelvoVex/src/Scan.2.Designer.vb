Partial Class Scan
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scan))
        Me.NumericUpDownIntTime = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownAverages = New System.Windows.Forms.NumericUpDown
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToCrystalSleuthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GLRamanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoSpectrumModificationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllSpectraToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllSnapshotsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllExceptSnapShotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearPeakLocationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyDataToClipboardforExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyGraphImageToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpectrometerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectFTIRspectrometerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindSpectrometerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseSpectrometerConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcquireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.AutoScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoScanUVVisNirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.PreScanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PreScanuvvisnirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DarkSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FullScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DarkFullToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhotoBleachingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorlessDiamondScreeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiaGuardTypeIIDiamondScreeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanSampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRScanBackgroundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRScanSampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimFingerprintZoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimCustomRangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimLeftOfCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimRightOfCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveBackgroundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRNormalizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchAgainstFingerprintLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchAgainstBroadScanLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SavitzkyGolayFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalSmoothingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModestSmoothingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrongSmoothingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VeryStrongSmoothingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtraStrongToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SplineSmoothingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.PoissonNoiseFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.KubelkaMunkTransformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.LUCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmeraldPhotolumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArithmeticCalculationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SampleReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindPeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculatePeakLocationsInNanometersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyXAxisToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FromWavenumbercm1ToWavelengthnmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Calculate1stDiffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Calculate2ndDiffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Show4thDerivativeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResolutionEnhancementPeakSharpening2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PeakSharpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ASHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorAnalysisToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DiamondColorGradingToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdministratorToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoftwareModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RamanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UVVisNIRToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpectraDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MagagLibRamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsyncUpdateCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GPIOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShutterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShutterTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Open12VOutWithShutterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeDBIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UVVISNIRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartStrobe16msRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartStrobe50msRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopStrobeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XaxisAsPixelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BkgCorrectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiamondCapeTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Minus10nmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SumSampleRefToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NatDiamondPLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MakeImageForWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecialApplicationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiamondColorGradingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemovePeakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.USBEnumerationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SigmoidSquashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SquareRootSquashingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiamondFTIRAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalizedFirstDerivativeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SampleXReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EEPromToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Usb2k19ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpamColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpamPeakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PixelSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.USBProgrammerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShutterCycleTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MD5CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchTimesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LatestRamanSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LatestPLSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JadepeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WaterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RunAveragedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutYaxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KillNoiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdjustSignalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchDiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PeakLocationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmeraldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRWizardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KubelkaMunkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateShortcutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TempTool1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MAGIDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageCurrentDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateNewDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomXAndYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomYToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Zoom2xAroundPointToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetZoomPanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveSpectraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.XYCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XYCursorFloatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowCaptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowAnnotationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowGridlinesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowWavelengthnmScaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ReverseXaxisToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LogarithmicYaxisToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoScaleReferenceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoPileReferenceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThermoelectricCoolingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdvancedSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoftwareModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RamanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FTIRToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.UVVisNIRToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.UnitResponseCalibrationModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SystemEngineerMaintenanceModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForLibraryUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForSoftwareUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutPelvoVexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LibraryUpdateAvailableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFTIRBackground = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonFTIRAdjust = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripbuttonScanSample = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ScatterGraph1 = New NationalInstruments.UI.WindowsForms.ScatterGraph
        Me.XyPointAnnotation1 = New NationalInstruments.UI.XYPointAnnotation
        Me.XAxis1 = New NationalInstruments.UI.XAxis
        Me.YAxis1 = New NationalInstruments.UI.YAxis
        Me.Sample = New NationalInstruments.UI.XYPointAnnotation
        Me.Reference = New NationalInstruments.UI.XYPointAnnotation
        Me.FTIRPointAnnotation1 = New NationalInstruments.UI.XYPointAnnotation
        Me.FTIRPointAnnotation2 = New NationalInstruments.UI.XYPointAnnotation
        Me.FTIRPointAnnotation3 = New NationalInstruments.UI.XYPointAnnotation
        Me.FTIRPointAnnotation4 = New NationalInstruments.UI.XYPointAnnotation
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomXToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Zoom2xAroundPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveSpectraToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XYCursorFloatingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllSpectraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllSnapshotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllExceptSnapshotsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearPeakLocationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddLabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimLeftOfCursorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimRightOfCursorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot
        Me.Analyzer = New NationalInstruments.UI.XYCursor
        Me.CursorDiamonRaman = New NationalInstruments.UI.XYCursor
        Me.LabelCursor = New NationalInstruments.UI.XYCursor
        Me.LocationCursor = New NationalInstruments.UI.XYCursor
        Me.Slot1 = New NationalInstruments.UI.ScatterPlot
        Me.Slot1Original = New NationalInstruments.UI.ScatterPlot
        Me.ScatterPlot1_nm = New NationalInstruments.UI.ScatterPlot
        Me.ScatterPlot1Chost = New NationalInstruments.UI.ScatterPlot
        Me.FirstDiff = New NationalInstruments.UI.ScatterPlot
        Me.saturationdigit = New NationalInstruments.UI.ScatterPlot
        Me.saturationvalue = New NationalInstruments.UI.ScatterPlot
        Me.saturationdigitChost = New NationalInstruments.UI.ScatterPlot
        Me.XAxis2 = New NationalInstruments.UI.XAxis
        Me.XAxisSpectrum = New NationalInstruments.UI.XAxis
        Me.Led1 = New NationalInstruments.UI.WindowsForms.Led
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowAnnotationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowGridlinesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowNmScaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ReverseXaxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogarithmicYaxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoScaleReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoPileReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YaxisUnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountsPerSecondCPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabelSpectrometer = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusDark = New System.Windows.Forms.ToolStripStatusLabel
        Me.Celsiuslabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.LabelCalibration = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusIntensityCalibrationFileLoaded = New System.Windows.Forms.ToolStripStatusLabel
        Me.CursorLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnFindPeaks = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ButtonFilterRaman = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Open = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Expr1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Spectra2File = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenAsNewSampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenAsSnapshotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateNewFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.List1BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QuavaLiaDataSet = New PelvoVex.QuavaLiaDataSet
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ButtonFilter2 = New System.Windows.Forms.Button
        Me.Label85 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.ButtonFTIRApplication = New System.Windows.Forms.Button
        Me.ComboBoxFTIRApplication = New System.Windows.Forms.ComboBox
        Me.ComboBoxPLDB = New System.Windows.Forms.ComboBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.ComboBoxDRIFT = New System.Windows.Forms.ComboBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.IdDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MBSDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Expr1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Expr2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Spectra1FileDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PublishedDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.RefDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DBIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.List2BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QuavaLiaDataSet2 = New PelvoVex.QuavaLiaDataSet2
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.LabelRescue = New System.Windows.Forms.Label
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TakeSnapshotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenAsNewMeasurementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBoxCPS = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBoxPile = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxAutoScale = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.NumericUpDownBoxCar = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LabelID = New System.Windows.Forms.Label
        Me.RRUFF1 = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelN = New System.Windows.Forms.Label
        Me.rruffeditbox = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.RRUFF3 = New System.Windows.Forms.LinkLabel
        Me.RRUFF2 = New System.Windows.Forms.LinkLabel
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.NumericUpDownLaserPower = New System.Windows.Forms.NumericUpDown
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelN2 = New System.Windows.Forms.Label
        Me.LabelFTRes = New System.Windows.Forms.Label
        Me.LabelPost = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.LabelSavGol = New System.Windows.Forms.Label
        Me.LabelWavelength = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.LabelIntensityCorrected = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label88 = New System.Windows.Forms.Label
        Me.LabelOperator = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.LabelOwner = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.LabelCut = New System.Windows.Forms.Label
        Me.LabelFTIRGain = New System.Windows.Forms.Label
        Me.LabelFTIRRes = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelSize = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.LabelSTag = New System.Windows.Forms.Label
        Me.LabelSWver = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.LabelSN = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.LabelHW = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBoxPost = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBoxFTIR = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.NumericUpDownStrobe = New System.Windows.Forms.NumericUpDown
        Me.UnitResponseWarning = New System.Windows.Forms.Label
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgrouCorrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrimCustomRangeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditAnnotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToCrystalSleuthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineThicknessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuperimposeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindPeakscm1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindPeaksnmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.List1TableAdapter = New PelvoVex.QuavaLiaDataSetTableAdapters.List1TableAdapter
        Me.Label76 = New System.Windows.Forms.Label
        Me.btnXenon = New System.Windows.Forms.RadioButton
        Me.btnHalogen = New System.Windows.Forms.RadioButton
        Me.LightsourcePanel = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDownFTIRAverages = New System.Windows.Forms.NumericUpDown
        Me.ComboBoxFTIRResolution = New System.Windows.Forms.ComboBox
        Me.ComboBoxFTIRResult = New System.Windows.Forms.ComboBox
        Me.LabelFTIRResult = New System.Windows.Forms.Label
        Me.ComboBoxFTIRGain = New System.Windows.Forms.ComboBox
        Me.List2TableAdapter = New PelvoVex.QuavaLiaDataSet2TableAdapters.List2TableAdapter
        Me.List2FTIRBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button13 = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        CType(Me.NumericUpDownIntTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAverages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.ScatterGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Analyzer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CursorDiamonRaman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocationCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.QuavaLiaDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuavaLiaDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownBoxCar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDownLaserPower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxFTIR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStrobe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.LightsourcePanel.SuspendLayout()
        CType(Me.NumericUpDownFTIRAverages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.List2FTIRBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NumericUpDownIntTime
        '
        Me.NumericUpDownIntTime.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownIntTime.Location = New System.Drawing.Point(278, 88)
        Me.NumericUpDownIntTime.Maximum = New Decimal(New Integer() {65000, 0, 0, 0})
        Me.NumericUpDownIntTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownIntTime.Name = "NumericUpDownIntTime"
        Me.NumericUpDownIntTime.Size = New System.Drawing.Size(62, 20)
        Me.NumericUpDownIntTime.TabIndex = 0
        Me.NumericUpDownIntTime.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'NumericUpDownAverages
        '
        Me.NumericUpDownAverages.Location = New System.Drawing.Point(415, 88)
        Me.NumericUpDownAverages.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownAverages.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAverages.Name = "NumericUpDownAverages"
        Me.NumericUpDownAverages.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDownAverages.TabIndex = 3
        Me.NumericUpDownAverages.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.SpectrometerToolStripMenuItem, Me.AcquireToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AdministratorToolsToolStripMenuItem, Me.DatabaseToolStripMenuItem, Me.ViewToolStripMenuItem, Me.OptionsToolStripMenuItem1, Me.LibraryUpdateAvailableToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1383, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.toolStripSeparator, Me.SaveSpectrumToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ImportToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        Me.OpenToolStripMenuItem.ToolTipText = "Open File"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(149, 6)
        '
        'SaveSpectrumToolStripMenuItem
        '
        Me.SaveSpectrumToolStripMenuItem.Enabled = False
        Me.SaveSpectrumToolStripMenuItem.Image = CType(resources.GetObject("SaveSpectrumToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveSpectrumToolStripMenuItem.Name = "SaveSpectrumToolStripMenuItem"
        Me.SaveSpectrumToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveSpectrumToolStripMenuItem.Text = "&Save..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToCrystalSleuthToolStripMenuItem1, Me.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1})
        Me.ExportToolStripMenuItem.Image = CType(resources.GetObject("ExportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportToolStripMenuItem.Text = "&Export"
        '
        'ExportToCrystalSleuthToolStripMenuItem1
        '
        Me.ExportToCrystalSleuthToolStripMenuItem1.Name = "ExportToCrystalSleuthToolStripMenuItem1"
        Me.ExportToCrystalSleuthToolStripMenuItem1.Size = New System.Drawing.Size(361, 22)
        Me.ExportToCrystalSleuthToolStripMenuItem1.Text = "Export Spectrum to CrystalSleuth"
        '
        'Export2ndDerivativeToCrystalSleuthToolStripMenuItem1
        '
        Me.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1.Name = "Export2ndDerivativeToCrystalSleuthToolStripMenuItem1"
        Me.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1.Size = New System.Drawing.Size(361, 22)
        Me.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1.Text = "Export Resolution Enhanced Spectrum to CrystalSleuth"
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GLRamanToolStripMenuItem})
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ImportToolStripMenuItem1.Text = "Import"
        Me.ImportToolStripMenuItem1.Visible = False
        '
        'GLRamanToolStripMenuItem
        '
        Me.GLRamanToolStripMenuItem.Name = "GLRamanToolStripMenuItem"
        Me.GLRamanToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.GLRamanToolStripMenuItem.Text = "GL Raman"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.PrintToolStripMenuItem.Visible = False
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        Me.PrintPreviewToolStripMenuItem.Visible = False
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.UndoSpectrumModificationsToolStripMenuItem, Me.ClearToolStripMenuItem, Me.CopyToolStripMenuItem, Me.CopyDataToClipboardforExcelToolStripMenuItem, Me.CopyGraphImageToClipboardToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Enabled = False
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'UndoSpectrumModificationsToolStripMenuItem
        '
        Me.UndoSpectrumModificationsToolStripMenuItem.Enabled = False
        Me.UndoSpectrumModificationsToolStripMenuItem.Image = CType(resources.GetObject("UndoSpectrumModificationsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoSpectrumModificationsToolStripMenuItem.Name = "UndoSpectrumModificationsToolStripMenuItem"
        Me.UndoSpectrumModificationsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.UndoSpectrumModificationsToolStripMenuItem.Text = "&Undo spectrum modifications"
        Me.UndoSpectrumModificationsToolStripMenuItem.Visible = False
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearAllSpectraToolStripMenuItem1, Me.ClearAllSnapshotsToolStripMenuItem1, Me.ClearAllExceptSnapShotsToolStripMenuItem, Me.ClearPeakLocationsToolStripMenuItem, Me.SelectToolStripMenuItem, Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem})
        Me.ClearToolStripMenuItem.Image = CType(resources.GetObject("ClearToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ClearToolStripMenuItem.Text = "Clea&r"
        '
        'ClearAllSpectraToolStripMenuItem1
        '
        Me.ClearAllSpectraToolStripMenuItem1.Name = "ClearAllSpectraToolStripMenuItem1"
        Me.ClearAllSpectraToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllSpectraToolStripMenuItem1.Text = "&All Spectra"
        '
        'ClearAllSnapshotsToolStripMenuItem1
        '
        Me.ClearAllSnapshotsToolStripMenuItem1.Name = "ClearAllSnapshotsToolStripMenuItem1"
        Me.ClearAllSnapshotsToolStripMenuItem1.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllSnapshotsToolStripMenuItem1.Text = "All &Snapshots"
        '
        'ClearAllExceptSnapShotsToolStripMenuItem
        '
        Me.ClearAllExceptSnapShotsToolStripMenuItem.Name = "ClearAllExceptSnapShotsToolStripMenuItem"
        Me.ClearAllExceptSnapShotsToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ClearAllExceptSnapShotsToolStripMenuItem.Text = "All &Except Snapshots"
        '
        'ClearPeakLocationsToolStripMenuItem
        '
        Me.ClearPeakLocationsToolStripMenuItem.Name = "ClearPeakLocationsToolStripMenuItem"
        Me.ClearPeakLocationsToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ClearPeakLocationsToolStripMenuItem.Text = "&Peak Locations && Labels"
        '
        'SelectToolStripMenuItem
        '
        Me.SelectToolStripMenuItem.Name = "SelectToolStripMenuItem"
        Me.SelectToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SelectToolStripMenuItem.Text = "Select..."
        Me.SelectToolStripMenuItem.Visible = False
        '
        'AllSnapshotsPeakLocationsLabelsToolStripMenuItem
        '
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem.Name = "AllSnapshotsPeakLocationsLabelsToolStripMenuItem"
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.AllSnapshotsPeakLocationsLabelsToolStripMenuItem.Text = "All Snapshots, Peak Locations && Labels"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy Data to Clipboard"
        '
        'CopyDataToClipboardforExcelToolStripMenuItem
        '
        Me.CopyDataToClipboardforExcelToolStripMenuItem.Image = CType(resources.GetObject("CopyDataToClipboardforExcelToolStripMenuItem.Image"), System.Drawing.Image)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
