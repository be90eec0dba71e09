Partial Class MainForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.mnuRLPinRevPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnimatePlots = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOPCSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutomation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSoftwareLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPointPerf = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ucMaxAllowedLoad = New UnitConversion.UnitConvert()
        Me.ucMaxDriverLoad = New UnitConversion.UnitConvert()
        Me.ucRatedLoad = New UnitConversion.UnitConvert()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ucIsenEff = New UnitConversion.UnitConvert()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ucFuelRate = New UnitConversion.UnitConvert()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucTorque = New UnitConversion.UnitConvert()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ucFlow = New UnitConversion.UnitConvert()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ucLoad = New UnitConversion.UnitConvert()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.gridThrows = New System.Windows.Forms.DataGridView()
        Me.lblStageUnits = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pbCurves = New System.Windows.Forms.PictureBox()
        Me.txtErrorsFound = New System.Windows.Forms.TextBox()
        Me.AutomaticUpdater1 = New wyDay.Controls.AutomaticUpdater()
        Me.NorletecPictureBox = New System.Windows.Forms.PictureBox()
        Me.lblNotForSale = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me._components)
        Me.lblCurveWarning = New System.Windows.Forms.Label()
        Me.lblVerifiedCurves = New System.Windows.Forms.Label()
        Me.mnuVVPOptions = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnuAutoSetVVPs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVVPHints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSyncOpts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDontSyncVVPs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSyncStageVVPs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSyncAllVVPs = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSafetyCushion0 = New System.Windows.Forms.Label()
        Me.lblSafetyCushion1 = New System.Windows.Forms.Label()
        Me.txtOPCItemValue = New System.Windows.Forms.TextBox()
        Me.cmbRelHumid = New System.Windows.Forms.ComboBox()
        Me.lblRelHumid = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.mnuOPCServerScan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupMonitoring = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuActivateMonitoring = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstLoadSteps = New System.Windows.Forms.CheckedListBox()
        Me.timerDemo = New System.Windows.Forms.Timer(Me._components)
        Me.OLDtimerAds = New System.Windows.Forms.Timer(Me._components)
        Me.lblOffline = New System.Windows.Forms.Label()
        Me.AdsPictureBox = New System.Windows.Forms.PictureBox()
        Me.txtUnitInfo = New System.Windows.Forms.TextBox()
        Me.cmdLSOptions = New System.Windows.Forms.Button()
        Me.mnuLSOptions = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnuLSToggle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetUnitsOfMeasure = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblStatusBar5 = New System.Windows.Forms.Label()
        Me.lblStatusBar4 = New System.Windows.Forms.Label()
        Me.lblStatusBar3 = New System.Windows.Forms.Label()
        Me.lblStatusBar2 = New System.Windows.Forms.Label()
        Me.lblStatusBar1 = New System.Windows.Forms.Label()
        Me.lblStatusBar0 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lblUnsafeOpPoint = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.gridCylinders = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtUnitNotes = New System.Windows.Forms.TextBox()
        Me.pbUnitDiagram = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pbStatus = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblCylinderUnits = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tabCurves = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.lblXAxis5 = New System.Windows.Forms.Label()
        Me.lblXAxis4 = New System.Windows.Forms.Label()
        Me.lblXAxis3 = New System.Windows.Forms.Label()
        Me.lblXAxis2 = New System.Windows.Forms.Label()
        Me.lblXAxis1 = New System.Windows.Forms.Label()
        Me.lblXAxis0 = New System.Windows.Forms.Label()
        Me.lblYAxis2 = New System.Windows.Forms.Label()
        Me.lblYAxis3 = New System.Windows.Forms.Label()
        Me.lblYAxis4 = New System.Windows.Forms.Label()
        Me.lblYAxis5 = New System.Windows.Forms.Label()
        Me.lblYAxis1 = New System.Windows.Forms.Label()
        Me.lblYAxis0 = New System.Windows.Forms.Label()
        Me.lblOPCDataLoad = New System.Windows.Forms.Label()
        Me.ucLoadInfo0 = New UnitConversion.UnitConvert()
        Me.ucTorque2 = New UnitConversion.UnitConvert()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ucFlow2 = New UnitConversion.UnitConvert()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ucLoad2 = New UnitConversion.UnitConvert()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblOtherIssues = New System.Windows.Forms.Label()
        Me.lblPinRev = New System.Windows.Forms.Label()
        Me.lblRodLoads = New System.Windows.Forms.Label()
        Me.lblHighPressRatio = New System.Windows.Forms.Label()
        Me.lblLowPressRatio = New System.Windows.Forms.Label()
        Me.lblLowVE = New System.Windows.Forms.Label()
        Me.lblHighTd = New System.Windows.Forms.Label()
        Me.lblHighPd = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmbMaxLoadChng = New System.Windows.Forms.ComboBox()
        Me.lblMaxLoadChng = New System.Windows.Forms.Label()
        Me.cmbIncrements = New System.Windows.Forms.ComboBox()
        Me.lblMinLoadFlowInc = New System.Windows.Forms.Label()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.lblY2Axis2 = New System.Windows.Forms.Label()
        Me.lblY2Axis3 = New System.Windows.Forms.Label()
        Me.lblY2Axis4 = New System.Windows.Forms.Label()
        Me.lblY2Axis5 = New System.Windows.Forms.Label()
        Me.lblY2Axis1 = New System.Windows.Forms.Label()
        Me.lblY2Axis0 = New System.Windows.Forms.Label()
        Me.cmbNxtLSBasedOn = New System.Windows.Forms.ComboBox()
        Me.lblNextLSBasis = New System.Windows.Forms.Label()
        Me.lblVVCPHeightAdjust = New System.Windows.Forms.Label()
        Me.pnlAutomationControl = New System.Windows.Forms.Panel()
        Me.mnueRCMExpressMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ucAutoDriverMaxLoad = New UnitConversion.UnitConvert()
        Me.lblAutoMaxDriverLoad = New System.Windows.Forms.Label()
        Me.lstLSDisplay = New System.Windows.Forms.ListBox()
        Me.mnuSimpleLSList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadFlowAdjMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkDisableStartUpErrors = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.mnuResizeWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowSize0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowSize1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadViewerFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.timerOPC = New System.Windows.Forms.Timer(Me._components)
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblDriverDerateInUse = New System.Windows.Forms.Label()
        Me.ucOptCond9 = New UnitConversion.UnitConvert()
        Me.lblAmbientTemp = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.ucOptCond3 = New UnitConversion.UnitConvert()
        Me.ucOptCond10 = New UnitConversion.UnitConvert()
        Me.lblTorque = New System.Windows.Forms.Label()
        Me.ucOptCond8 = New UnitConversion.UnitConvert()
        Me.lblOptTs2 = New System.Windows.Forms.Label()
        Me.lblOptTs6 = New System.Windows.Forms.Label()
        Me.ucOptCond4 = New UnitConversion.UnitConvert()
        Me.lblOptTs3 = New System.Windows.Forms.Label()
        Me.lblOptTs1 = New System.Windows.Forms.Label()
        Me.ucOptCond2 = New UnitConversion.UnitConvert()
        Me.ucOptCond5 = New UnitConversion.UnitConvert()
        Me.lblOptSpeed = New System.Windows.Forms.Label()
        Me.lblOptTs4 = New System.Windows.Forms.Label()
        Me.ucOptCond1 = New UnitConversion.UnitConvert()
        Me.lblOptPs = New System.Windows.Forms.Label()
        Me.ucOptCond6 = New UnitConversion.UnitConvert()
        Me.lblOptPd = New System.Windows.Forms.Label()
        Me.ucOptCond7 = New UnitConversion.UnitConvert()
        Me.lblOptTs5 = New System.Windows.Forms.Label()
        Me.ucOptCond0 = New UnitConversion.UnitConvert()
        Me.lblNoAutoVVPsFound = New System.Windows.Forms.Label()
        Me.mnuPointReportCases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVersionNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.timerAds = New System.Windows.Forms.Timer(Me._components)
        Me.pnlAdButtons = New System.Windows.Forms.Panel()
        Me.cmdNextAd = New System.Windows.Forms.Button()
        Me.cmdPrevAd = New System.Windows.Forms.Button()
        Me.timerAdsPaused = New System.Windows.Forms.Timer(Me._components)
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.mnuPointsperCurve = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurvePointsAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurvePoints100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurvePoints50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurvePoints25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerateProSimThermoFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUseProSimTableFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkUseThermoTableFile = New System.Windows.Forms.CheckBox()
        Me.gridStages = New System.Windows.Forms.DataGridView()
        Me.txtFileInfo = New System.Windows.Forms.TextBox()
        Me.mnuStagingAndTds = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneralizedHeatContent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTuningCoeffEffectMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowNextStepUpDownSequence = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPerfDevices = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.ucPerfVarDevice1 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice3 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice6 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice7 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice4 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice10 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice9 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice8 = New UnitConversion.UnitConvert()
        Me.ValueLabel4 = New System.Windows.Forms.Label()
        Me.ValueLabel11 = New System.Windows.Forms.Label()
        Me.ValueLabel3 = New System.Windows.Forms.Label()
        Me.ValueLabel5 = New System.Windows.Forms.Label()
        Me.ValueLabel10 = New System.Windows.Forms.Label()
        Me.ValueLabel2 = New System.Windows.Forms.Label()
        Me.ValueLabel6 = New System.Windows.Forms.Label()
        Me.ValueLabel9 = New System.Windows.Forms.Label()
        Me.ValueLabel1 = New System.Windows.Forms.Label()
        Me.ValueLabel7 = New System.Windows.Forms.Label()
        Me.ValueLabel0 = New System.Windows.Forms.Label()
        Me.ValueLabel8 = New System.Windows.Forms.Label()
        Me.mnuSendViewerFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.pbVVPOptions = New System.Windows.Forms.PictureBox()
        Me.mnuLSAllActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSAllInactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSCurrOnlyActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.mnuPerfLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerfFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerfMisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerfStress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerfLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerfFixedPrs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullMapCoverage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompLoads = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadDist = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadPerUnitOfFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadTorque = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDesiredFlowRatesMaps = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindBestFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFlowRates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFuelRates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompressionRatios = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLowVE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIsentropicEff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRodLoads = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPinReversals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSizeOfLSChanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIdealLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mnuSafeStartup2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPowerperThrowMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSensitivityChk = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickCommonItems = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.mnuQuickeRCMExpressMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickLoadMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickFlowMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickSafeStartUpMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickLSSafetyMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickMaxUtilMap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickAllowSmearCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaxLSNumChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFlowRates2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaxTorqueRatedSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ucFieldPs = New UnitConversion.UnitConvert()
        Me.lblFieldPs = New System.Windows.Forms.Label()
        Me.cmbShutDownAvoidOpt = New System.Windows.Forms.ComboBox()
        Me.lblShutDownAvoidOpt = New System.Windows.Forms.Label()
        Me.ucLSvsRPMBlockSize = New UnitConversion.UnitConvert()
        Me.cmbLSvsRPMMode = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.mnuLivePressures = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSafeStartupTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintainInterstage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaxMinFixedPSPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnitRunnability = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSSafety = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnitOpRobust = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPulsationEffects = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptimumLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAxisScaling = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdjustMinMaxRanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResetY = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRescaleY = New System.Windows.Forms.ToolStripMenuItem()
        Me.muModelInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMiscUnitInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowGasAnalysis = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMiscOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplaySafetyCushion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManualStageData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurveOpts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurveThickness = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThinCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNormalCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThickCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetMinTorque = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurveSmear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoClipCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenOpts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaptureViewerWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetStartupView = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlUnitDiag = New System.Windows.Forms.Panel()
        Me.mnuAutomationRpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuickHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbMonitoringData = New System.Windows.Forms.GroupBox()
        Me.lblOPCLoadInfoCurrLS = New System.Windows.Forms.Label()
        Me.lblOPCDataLS = New System.Windows.Forms.Label()
        Me.lblOPCDataFlow = New System.Windows.Forms.Label()
        Me.ucLoadInfo1 = New UnitConversion.UnitConvert()
        Me.mnuWindowSize2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowSize3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindowSize4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXMLFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXMLWindrock = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl2StgSpecialMode = New System.Windows.Forms.Panel()
        Me.uc2StgSpecialMode = New UnitConversion.UnitConvert()
        Me.lbl2StgSpecialMode = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.lblLubedServiceEst = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ucMaxFlowAC = New UnitConversion.UnitConvert()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ucMaxStgFlow56 = New UnitConversion.UnitConvert()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ucMaxStgFlow45 = New UnitConversion.UnitConvert()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ucMaxStgFlow34 = New UnitConversion.UnitConvert()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ucMaxStgFlow23 = New UnitConversion.UnitConvert()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ucMaxStgFlow12 = New UnitConversion.UnitConvert()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblLSRestrictions = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ucMaxLoadPerThrow = New UnitConversion.UnitConvert()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ucMaxCompRatio = New UnitConversion.UnitConvert()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ucMinCompRatio = New UnitConversion.UnitConvert()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ucMaxStgDeltaPress = New UnitConversion.UnitConvert()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ucMinAllowOppForce = New UnitConversion.UnitConvert()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ucMinDegPinRev = New UnitConversion.UnitConvert()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ucMaxTd = New UnitConversion.UnitConvert()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ucMinDischVE = New UnitConversion.UnitConvert()
        Me.ucMinSuctVE = New UnitConversion.UnitConvert()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblMaxStgDeltaPress = New System.Windows.Forms.Label()
        Me.mnuAutoUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbFileEndDate = New System.Windows.Forms.PictureBox()
        Me.mnuGenerateMPRepDefLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSSequence = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPotentialCylEndDeactChngs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOfflineSafeRectangles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomerFeedback = New System.Windows.Forms.ToolStripMenuItem()
        Me.ucPerfVarDevice2 = New UnitConversion.UnitConvert()
        Me.ucPerfVarDevice5 = New UnitConversion.UnitConvert()
        Me.chkLockPerfVarDevice6 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice3 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice10 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice8 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice5 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice1 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice2 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice4 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice7 = New System.Windows.Forms.CheckBox()
        Me.chkLockPerfVarDevice9 = New System.Windows.Forms.CheckBox()
        Me.lblPerfVarDeviceDescCyl8 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl4 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl10 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl9 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl7 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl6 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl5 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl3 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl2 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceDescCyl1 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl3 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl7 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl6 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl4 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl9 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl1 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl10 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl8 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl5 = New System.Windows.Forms.Label()
        Me.lblPerfVarDeviceCyl2 = New System.Windows.Forms.Label()
        Me.cmbPerfLS_Devices = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbLSSelection = New System.Windows.Forms.ToolStripComboBox()
        Me.gridPerfErrors = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbAboutProSIm = New System.Windows.Forms.PictureBox()
        Me.mnuLSSelectionManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSSelectionBestLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSSelectionBestFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLSSelectionBestLoadperFlow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintPointReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintLoadStepDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGenerateMPRep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGeneratePerfDataFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerateSynerGEE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentFile9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlaces = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecentPlace9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMapsTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlots = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompRes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPVPTPlots = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPointPerf.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.mnuVVPOptions.SuspendLayout()
        Me.mnuLSOptions.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.tabCurves.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlAutomationControl.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pnlAdButtons.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.tabPerfDevices.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.mnuQuickCommonItems.SuspendLayout()
        Me.pnlUnitDiag.SuspendLayout()
        Me.gbMonitoringData.SuspendLayout()
        Me.pnl2StgSpecialMode.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.gridThrows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NorletecPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdsPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCylinders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUnitDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridStages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVVPOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFileEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPerfErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAboutProSIm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuMapsTables, Me.mnuPlots, Me.mnuOptions, Me.muModelInfo, Me.mnuOPCSetup, Me.mnuHelp, Me.mnuResizeWindow})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1292, 24)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadViewerFile, Me.mnuSendViewerFile, Me.ToolStripSeparator18, Me.mnuPrintPointReport, Me.mnuPointReportCases, Me.mnuPrintLoadStepDef, Me.mnuPrintGraph, Me.mnuAutomationRpt, Me.ToolStripSeparator1, Me.mnuGenerateMPRep, Me.mnuGenerateMPRepDefLS, Me.mnuGeneratePerfDataFile, Me.mnuGenerateSynerGEE, Me.ToolStripSeparator19, Me.mnuXMLFile, Me.mnuGenerateProSimThermoFile, Me.mnuUseProSimTableFile, Me.ToolStripSeparator2, Me.mnuRecentFiles, Me.mnuRecentPlaces, Me.ToolStripSeparator3, Me.mnuCaptureViewerWindow, Me.ToolStripSeparator4, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "File"
        '
        'mnuLoadViewerFile
        '
        Me.mnuLoadViewerFile.Name = "mnuLoadViewerFile"
        Me.mnuLoadViewerFile.Text = "Load Viewer File..."
        '
        'mnuSendViewerFile
        '
        Me.mnuSendViewerFile.Name = "mnuSendViewerFile"
        Me.mnuSendViewerFile.Text = "Send Viewer File..."
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        '
        'mnuPrintPointReport
        '
        Me.mnuPrintPointReport.Name = "mnuPrintPointReport"
        Me.mnuPrintPointReport.Text = "Print Point Report"
        '
        'mnuPointReportCases
        '
        Me.mnuPointReportCases.Name = "mnuPointReportCases"
        Me.mnuPointReportCases.Text = "Print Point Report Cases..."
        Me.mnuPointReportCases.Visible = False
        '
        'mnuPrintLoadStepDef
        '
        Me.mnuPrintLoadStepDef.Enabled = False
        Me.mnuPrintLoadStepDef.Name = "mnuPrintLoadStepDef"
        Me.mnuPrintLoadStepDef.Text = "Print Load Step Definitions"
        '
        'mnuPrintGraph
        '
        Me.mnuPrintGraph.Name = "mnuPrintGraph"
        Me.mnuPrintGraph.Text = "Print Graph..."
        '
        'mnuAutomationRpt
        '
        Me.mnuAutomationRpt.Name = "mnuAutomationRpt"
        Me.mnuAutomationRpt.Text = "Print Automation Report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'mnuGenerateMPRep
        '
        Me.mnuGenerateMPRep.Name = "mnuGenerateMPRep"
        Me.mnuGenerateMPRep.Text = "Generate Multipoint Report..."
        '
        'mnuGenerateMPRepDefLS
        '
        Me.mnuGenerateMPRepDefLS.Name = "mnuGenerateMPRepDefLS"
        Me.mnuGenerateMPRepDefLS.Text = "Generate Multipoint Report at Defined Load Steps..."
        '
        'mnuGeneratePerfDataFile
        '
        Me.mnuGeneratePerfDataFile.Name = "mnuGeneratePerfDataFile"
        Me.mnuGeneratePerfDataFile.Text = "Generate Raw Performance Data File..."
        '
        'mnuGenerateSynerGEE
        '
        Me.mnuGenerateSynerGEE.Name = "mnuGenerateSynerGEE"
        Me.mnuGenerateSynerGEE.Text = "Generate SynerGEE Data..."
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'mnuXMLFile
        '
        Me.mnuXMLFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuXMLWindrock})
        Me.mnuXMLFile.Name = "mnuXMLFile"
        Me.mnuXMLFile.Text = "XML File"
        '
        'mnuXMLWindrock
        '
        Me.mnuXMLWindrock.Name = "mnuXMLWindrock"
        Me.mnuXMLWindrock.Text = "Windrock..."
        '
        'mnuGenerateProSimThermoFile
        '
        Me.mnuGenerateProSimThermoFile.Name = "mnuGenerateProSimThermoFile"
        Me.mnuGenerateProSimThermoFile.Text = "Generate ProSim Thermo Table File..."
        '
        'mnuUseProSimTableFile
        '
        Me.mnuUseProSimTableFile.Name = "mnuUseProSimTableFile"
        Me.mnuUseProSimTableFile.Text = "Use ProSim Table File"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRecentFile1, Me.mnuRecentFile2, Me.mnuRecentFile3, Me.mnuRecentFile4, Me.mnuRecentFile5, Me.mnuRecentFile6, Me.mnuRecentFile7, Me.mnuRecentFile8, Me.mnuRecentFile9})
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Text = "Recent Files"
        '
        'mnuRecentFile1
        '
        Me.mnuRecentFile1.Name = "mnuRecentFile1"
        Me.mnuRecentFile1.Text = ""
        Me.mnuRecentFile1.Visible = False
        '
        'mnuRecentFile2
        '
        Me.mnuRecentFile2.Name = "mnuRecentFile2"
        Me.mnuRecentFile2.Text = ""
        Me.mnuRecentFile2.Visible = False
        '
        'mnuRecentFile3
        '
        Me.mnuRecentFile3.Name = "mnuRecentFile3"
        Me.mnuRecentFile3.Text = ""
        Me.mnuRecentFile3.Visible = False
        '
        'mnuRecentFile4
        '
        Me.mnuRecentFile4.Name = "mnuRecentFile4"
        Me.mnuRecentFile4.Text = ""
        Me.mnuRecentFile4.Visible = False
        '
        'mnuRecentFile5
        '
        Me.mnuRecentFile5.Name = "mnuRecentFile5"
        Me.mnuRecentFile5.Text = ""
        Me.mnuRecentFile5.Visible = False
        '
        'mnuRecentFile6
        '
        Me.mnuRecentFile6.Name = "mnuRecentFile6"
        Me.mnuRecentFile6.Text = ""
        Me.mnuRecentFile6.Visible = False
        '
        'mnuRecentFile7
        '
        Me.mnuRecentFile7.Name = "mnuRecentFile7"
        Me.mnuRecentFile7.Text = ""
        Me.mnuRecentFile7.Visible = False
        '
        'mnuRecentFile8
        '
        Me.mnuRecentFile8.Name = "mnuRecentFile8"
        Me.mnuRecentFile8.Text = ""
        Me.mnuRecentFile8.Visible = False
        '
        'mnuRecentFile9
        '
        Me.mnuRecentFile9.Name = "mnuRecentFile9"
        Me.mnuRecentFile9.Text = ""
        Me.mnuRecentFile9.Visible = False
        '
        'mnuRecentPlaces
        '
        Me.mnuRecentPlaces.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRecentPlace1, Me.mnuRecentPlace2, Me.mnuRecentPlace3, Me.mnuRecentPlace4, Me.mnuRecentPlace5, Me.mnuRecentPlace6, Me.mnuRecentPlace7, Me.mnuRecentPlace8, Me.mnuRecentPlace9})
        Me.mnuRecentPlaces.Name = "mnuRecentPlaces"
        Me.mnuRecentPlaces.Text = "Recent Places"
        '
        'mnuRecentPlace1
        '
        Me.mnuRecentPlace1.Name = "mnuRecentPlace1"
        Me.mnuRecentPlace1.Text = ""
        Me.mnuRecentPlace1.Visible = False
        '
        'mnuRecentPlace2
        '
        Me.mnuRecentPlace2.Name = "mnuRecentPlace2"
        Me.mnuRecentPlace2.Text = ""
        Me.mnuRecentPlace2.Visible = False
        '
        'mnuRecentPlace3
        '
        Me.mnuRecentPlace3.Name = "mnuRecentPlace3"
        Me.mnuRecentPlace3.Text = ""
        Me.mnuRecentPlace3.Visible = False
        '
        'mnuRecentPlace4
        '
        Me.mnuRecentPlace4.Name = "mnuRecentPlace4"
        Me.mnuRecentPlace4.Text = ""
        Me.mnuRecentPlace4.Visible = False
        '
        'mnuRecentPlace5
        '
        Me.mnuRecentPlace5.Name = "mnuRecentPlace5"
        Me.mnuRecentPlace5.Text = ""
        Me.mnuRecentPlace5.Visible = False
        '
        'mnuRecentPlace6
        '
        Me.mnuRecentPlace6.Name = "mnuRecentPlace6"
        Me.mnuRecentPlace6.Text = ""
        Me.mnuRecentPlace6.Visible = False
        '
        'mnuRecentPlace7
        '
        Me.mnuRecentPlace7.Name = "mnuRecentPlace7"
        Me.mnuRecentPlace7.Text = ""
        Me.mnuRecentPlace7.Visible = False
        '
        'mnuRecentPlace8
        '
        Me.mnuRecentPlace8.Name = "mnuRecentPlace8"
        Me.mnuRecentPlace8.Text = ""
        Me.mnuRecentPlace8.Visible = False
        '
        'mnuRecentPlace9
        '
        Me.mnuRecentPlace9.Name = "mnuRecentPlace9"
        Me.mnuRecentPlace9.Text = ""
        Me.mnuRecentPlace9.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'mnuCaptureViewerWindow
        '
        Me.mnuCaptureViewerWindow.Name = "mnuCaptureViewerWindow"
        Me.mnuCaptureViewerWindow.Text = "Capture Viewer Window"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'mnuMapsTables
        '
        Me.mnuMapsTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPerfLoad, Me.mnuPerfFlow, Me.mnuPerfMisc, Me.mnuPerfStress, Me.mnuPerfLS, Me.mnuPerfFixedPrs})
        Me.mnuMapsTables.Name = "mnuMapsTables"
        Me.mnuMapsTables.Text = "Maps && Tables"
        '
        'mnuPerfLoad
        '
        Me.mnuPerfLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadTorque, Me.mnuCompLoads, Me.mnuLoadDist, Me.mnuLoadPerUnitOfFlow, Me.mnuPowerperThrowMap, Me.mnuMaxTorqueRatedSpeed, Me.mnuFullMapCoverage})
        Me.mnuPerfLoad.Name = "mnuPerfLoad"
        Me.mnuPerfLoad.Text = "Load"
        '
        'mnuLoadTorque
        '
        Me.mnuLoadTorque.Name = "mnuLoadTorque"
        Me.mnuLoadTorque.Text = "Load vs Torque"
        '
        'mnuCompLoads
        '
        Me.mnuCompLoads.Name = "mnuCompLoads"
        Me.mnuCompLoads.Text = "Compressor Loads"
        '
        'mnuLoadDist
        '
        Me.mnuLoadDist.Name = "mnuLoadDist"
        Me.mnuLoadDist.Text = "Load Distribution"
        '
        'mnuLoadPerUnitOfFlow
        '
        Me.mnuLoadPerUnitOfFlow.Name = "mnuLoadPerUnitOfFlow"
        Me.mnuLoadPerUnitOfFlow.Text = "Load per Unit of Flow"
        '
        'mnuPowerperThrowMap
        '
        Me.mnuPowerperThrowMap.Name = "mnuPowerperThrowMap"
        Me.mnuPowerperThrowMap.Text = "Power per Throw"
        '
        'mnuMaxTorqueRatedSpeed
        '
        Me.mnuMaxTorqueRatedSpeed.Name = "mnuMaxTorqueRatedSpeed"
        Me.mnuMaxTorqueRatedSpeed.Text = "Max Potential Utilization"
        '
        'mnuFullMapCoverage
        '
        Me.mnuFullMapCoverage.Name = "mnuFullMapCoverage"
        Me.mnuFullMapCoverage.Text = "Full Map Coverage"
        '
        'mnuPerfFlow
        '
        Me.mnuPerfFlow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFlowRates, Me.mnuFlowRates2, Me.mnuDesiredFlowRatesMaps, Me.mnuFindBestFlow, Me.mnuLoadFlowAdjMap})
        Me.mnuPerfFlow.Name = "mnuPerfFlow"
        Me.mnuPerfFlow.Text = "Flow"
        '
        'mnuFlowRates
        '
        Me.mnuFlowRates.Name = "mnuFlowRates"
        Me.mnuFlowRates.Text = "Flow Rates"
        '
        'mnuFlowRates2
        '
        Me.mnuFlowRates2.Name = "mnuFlowRates2"
        Me.mnuFlowRates2.Text = "Flow Rates (2)"
        '
        'mnuDesiredFlowRatesMaps
        '
        Me.mnuDesiredFlowRatesMaps.Name = "mnuDesiredFlowRatesMaps"
        Me.mnuDesiredFlowRatesMaps.Text = "Desired Flow Rates"
        '
        'mnuFindBestFlow
        '
        Me.mnuFindBestFlow.Enabled = False
        Me.mnuFindBestFlow.Name = "mnuFindBestFlow"
        Me.mnuFindBestFlow.Text = "Find Best Flow"
        '
        'mnuLoadFlowAdjMap
        '
        Me.mnuLoadFlowAdjMap.Name = "mnuLoadFlowAdjMap"
        Me.mnuLoadFlowAdjMap.Text = "Load/Flow Adjustment"
        '
        'mnuPerfMisc
        '
        Me.mnuPerfMisc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPd, Me.mnuTd, Me.mnuLowVE, Me.mnuCompressionRatios, Me.mnuIsentropicEff, Me.mnuFuelRates, Me.mnuGeneralizedHeatContent, Me.mnuStagingAndTds, Me.mnuTuningCoeffEffectMap})
        Me.mnuPerfMisc.Name = "mnuPerfMisc"
        Me.mnuPerfMisc.Text = "Miscellaneous"
        '
        'mnuPd
        '
        Me.mnuPd.Name = "mnuPd"
        Me.mnuPd.Text = "Discharge Pressures"
        '
        'mnuTd
        '
        Me.mnuTd.Name = "mnuTd"
        Me.mnuTd.Text = "Discharge Temperatures"
        '
        'mnuLowVE
        '
        Me.mnuLowVE.Name = "mnuLowVE"
        Me.mnuLowVE.Text = "Low Volumetric Efficiencies"
        '
        'mnuCompressionRatios
        '
        Me.mnuCompressionRatios.Name = "mnuCompressionRatios"
        Me.mnuCompressionRatios.Text = "Compression Ratios"
        '
        'mnuIsentropicEff
        '
        Me.mnuIsentropicEff.Name = "mnuIsentropicEff"
        Me.mnuIsentropicEff.Text = "Isentropic Efficiencies"
        '
        'mnuFuelRates
        '
        Me.mnuFuelRates.Name = "mnuFuelRates"
        Me.mnuFuelRates.Text = "Fuel Rates"
        '
        'mnuGeneralizedHeatContent
        '
        Me.mnuGeneralizedHeatContent.Name = "mnuGeneralizedHeatContent"
        Me.mnuGeneralizedHeatContent.Text = "Generalized Heat Content"
        '
        'mnuStagingAndTds
        '
        Me.mnuStagingAndTds.Name = "mnuStagingAndTds"
        Me.mnuStagingAndTds.Text = "Staging and Tds"
        '
        'mnuTuningCoeffEffectMap
        '
        Me.mnuTuningCoeffEffectMap.Name = "mnuTuningCoeffEffectMap"
        Me.mnuTuningCoeffEffectMap.Text = "Tuning Coefficient Effect"
        '
        'mnuPerfStress
        '
        Me.mnuPerfStress.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRodLoads, Me.mnuPinReversals})
        Me.mnuPerfStress.Name = "mnuPerfStress"
        Me.mnuPerfStress.Text = "Stress"
        '
        'mnuRodLoads
        '
        Me.mnuRodLoads.Name = "mnuRodLoads"
        Me.mnuRodLoads.Text = "Rod Loads"
        '
        'mnuPinReversals
        '
        Me.mnuPinReversals.Name = "mnuPinReversals"
        Me.mnuPinReversals.Text = "Pin Reversals"
        '
        'mnuPerfLS
        '
        Me.mnuPerfLS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSizeOfLSChanges, Me.mnuIdealLS, Me.mnuOptimumLS, Me.mnuLSSafety, Me.mnuLSCurves, Me.mnuMaxLSNumChange, Me.mnuPotentialCylEndDeactChngs, Me.mnuSafeStartupTable, Me.mnuSafeStartup2, Me.mnuUnitRunnability, Me.mnuUnitOpRobust, Me.mnuPulsationEffects})
        Me.mnuPerfLS.Name = "mnuPerfLS"
        Me.mnuPerfLS.Text = "Load Steps"
        '
        'mnuSizeOfLSChanges
        '
        Me.mnuSizeOfLSChanges.Name = "mnuSizeOfLSChanges"
        Me.mnuSizeOfLSChanges.Text = "Size of Load Step Changes"
        '
        'mnuIdealLS
        '
        Me.mnuIdealLS.Name = "mnuIdealLS"
        Me.mnuIdealLS.Text = "Ideal Load Step"
        '
        'mnuOptimumLS
        '
        Me.mnuOptimumLS.Name = "mnuOptimumLS"
        Me.mnuOptimumLS.Text = "Optimum Load Step"
        '
        'mnuLSSafety
        '
        Me.mnuLSSafety.Name = "mnuLSSafety"
        Me.mnuLSSafety.Text = "Load Step Safety"
        '
        'mnuLSCurves
        '
        Me.mnuLSCurves.Name = "mnuLSCurves"
        Me.mnuLSCurves.Text = "Load Step Curves"
        '
        'mnuMaxLSNumChange
        '
        Me.mnuMaxLSNumChange.Name = "mnuMaxLSNumChange"
        Me.mnuMaxLSNumChange.Text = "Max Load Step Number Change"
        '
        'mnuPotentialCylEndDeactChngs
        '
        Me.mnuPotentialCylEndDeactChngs.Name = "mnuPotentialCylEndDeactChngs"
        Me.mnuPotentialCylEndDeactChngs.Text = "Potential Cylinder End Deactivation Changes"
        '
        'mnuSafeStartupTable
        '
        Me.mnuSafeStartupTable.Name = "mnuSafeStartupTable"
        Me.mnuSafeStartupTable.Text = "Safe Start-Up Table"
        '
        'mnuSafeStartup2
        '
        Me.mnuSafeStartup2.Name = "mnuSafeStartup2"
        Me.mnuSafeStartup2.Text = "Safe Start-Up Load Step"
        '
        'mnuUnitRunnability
        '
        Me.mnuUnitRunnability.Name = "mnuUnitRunnability"
        Me.mnuUnitRunnability.Text = "Unit Runnability"
        '
        'mnuUnitOpRobust
        '
        Me.mnuUnitOpRobust.Name = "mnuUnitOpRobust"
        Me.mnuUnitOpRobust.Text = "Unit Operating Robustness"
        '
        'mnuPulsationEffects
        '
        Me.mnuPulsationEffects.Name = "mnuPulsationEffects"
        Me.mnuPulsationEffects.Text = "Pulsation Effects"
        '
        'mnuPerfFixedPrs
        '
        Me.mnuPerfFixedPrs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMaxMinFixedPSPD, Me.mnuMaintainInterstage})
        Me.mnuPerfFixedPrs.Name = "mnuPerfFixedPrs"
        Me.mnuPerfFixedPrs.Text = "Fixed Pressures"
        '
        'mnuMaxMinFixedPSPD
        '
        Me.mnuMaxMinFixedPSPD.Name = "mnuMaxMinFixedPSPD"
        Me.mnuMaxMinFixedPSPD.Text = "Max/Min Load and Flow at Fixed Ps or Pd"
        '
        'mnuMaintainInterstage
        '
        Me.mnuMaintainInterstage.Name = "mnuMaintainInterstage"
        Me.mnuMaintainInterstage.Text = "Maintain Interstage Pressure"
        '
        'mnuPlots
        '
        Me.mnuPlots.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPVPTPlots, Me.mnuRLPinRevPlot, Me.mnuAnimatePlots, Me.mnuSensitivityChk, Me.mnuManualStageData})
        Me.mnuPlots.Name = "mnuPlots"
        Me.mnuPlots.Text = "Plots"
        '
        'mnuPVPTPlots
        '
        Me.mnuPVPTPlots.Name = "mnuPVPTPlots"
        Me.mnuPVPTPlots.Text = "PV/PT Plots"
        '
        'mnuRLPinRevPlot
        '
        Me.mnuRLPinRevPlot.Name = "mnuRLPinRevPlot"
        Me.mnuRLPinRevPlot.Text = "Rod Load/Pin Reversal Plot"
        '
        'mnuAnimatePlots
        '
        Me.mnuAnimatePlots.Name = "mnuAnimatePlots"
        Me.mnuAnimatePlots.Text = "Animate Plots"
        '
        'mnuSensitivityChk
        '
        Me.mnuSensitivityChk.Name = "mnuSensitivityChk"
        Me.mnuSensitivityChk.Text = "Sensitivity Check"
        '
        'mnuManualStageData
        '
        Me.mnuManualStageData.Name = "mnuManualStageData"
        Me.mnuManualStageData.Text = "Manually Enter Stage Data"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.mnuSimpleLSList, Me.mnueRCMExpressMode, Me.mnuLSSequence, Me.mnuShowNextStepUpDownSequence, Me.mnuOfflineSafeRectangles, Me.mnuLivePressures, Me.mnuAutomation, Me.mnuAxisScaling, Me.mnuCurveOpts, Me.mnuMiscOptions, Me.mnuGenOpts, Me.mnuChangeLanguage, Me.mnuSetStartupView, Me.mnuAutoUpdate})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "Options"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetUnitsOfMeasure})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Units"
        '
        'mnuSetUnitsOfMeasure
        '
        Me.mnuSetUnitsOfMeasure.Name = "mnuSetUnitsOfMeasure"
        Me.mnuSetUnitsOfMeasure.Text = "Units of Measure..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLSSelectionManual, Me.mnuLSSelectionBestLoad, Me.mnuLSSelectionBestFlow, Me.mnuLSSelectionBestLoadperFlow, Me.ToolStripSeparator5, Me.cmbLSSelection})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Load Step Selection"
        '
        'mnuLSSelectionManual
        '
        Me.mnuLSSelectionManual.CheckOnClick = True
        Me.mnuLSSelectionManual.Name = "mnuLSSelectionManual"
        Me.mnuLSSelectionManual.Text = "Manual"
        '
        'mnuLSSelectionBestLoad
        '
        Me.mnuLSSelectionBestLoad.CheckOnClick = True
        Me.mnuLSSelectionBestLoad.Name = "mnuLSSelectionBestLoad"
        Me.mnuLSSelectionBestLoad.Text = "Best Load"
        '
        'mnuLSSelectionBestFlow
        '
        Me.mnuLSSelectionBestFlow.CheckOnClick = True
        Me.mnuLSSelectionBestFlow.Name = "mnuLSSelectionBestFlow"
        Me.mnuLSSelectionBestFlow.Text = "Best Flow"
        '
        'mnuLSSelectionBestLoadperFlow
        '
        Me.mnuLSSelectionBestLoadperFlow.CheckOnClick = True
        Me.mnuLSSelectionBestLoadperFlow.Name = "mnuLSSelectionBestLoadperFlow"
        Me.mnuLSSelectionBestLoadperFlow.Text = "Best Load per Flow"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'cmbLSSelection
        '
        Me.cmbLSSelection.Name = "cmbLSSelection"
        '
        'mnuSimpleLSList
        '
        Me.mnuSimpleLSList.CheckOnClick = True
        Me.mnuSimpleLSList.Name = "mnuSimpleLSList"
        Me.mnuSimpleLSList.Text = "Simple Load Step List"
        '
        'mnueRCMExpressMode
        '
        Me.mnueRCMExpressMode.CheckOnClick = True
        Me.mnueRCMExpressMode.Name = "mnueRCMExpressMode"
        Me.mnueRCMExpressMode.Text = "eRCM Express Mode"
        '
        'mnuLSSequence
        '
        Me.mnuLSSequence.Name = "mnuLSSequence"
        Me.mnuLSSequence.Text = "Load Step Sequence"
        '
        'mnuShowNextStepUpDownSequence
        '
        Me.mnuShowNextStepUpDownSequence.Name = "mnuShowNextStepUpDownSequence"
        Me.mnuShowNextStepUpDownSequence.Text = "Show Next Step Up/Down Sequence"
        '
        'mnuOfflineSafeRectangles
        '
        Me.mnuOfflineSafeRectangles.Name = "mnuOfflineSafeRectangles"
        Me.mnuOfflineSafeRectangles.Text = "Offline Safe Pressure Ranges"
        '
        'mnuLivePressures
        '
        Me.mnuLivePressures.Name = "mnuLivePressures"
        Me.mnuLivePressures.Text = "Live Interstage Pressures"
        '
        'mnuAutomation
        '
        Me.mnuAutomation.Name = "mnuAutomation"
        Me.mnuAutomation.Text = "Automation"
        '
        'mnuAxisScaling
        '
        Me.mnuAxisScaling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdjustMinMaxRanges, Me.mnuResetY, Me.mnuRescaleY})
        Me.mnuAxisScaling.Name = "mnuAxisScaling"
        Me.mnuAxisScaling.Text = "Axis Scaling"
        '
        'mnuAdjustMinMaxRanges
        '
        Me.mnuAdjustMinMaxRanges.Name = "mnuAdjustMinMaxRanges"
        Me.mnuAdjustMinMaxRanges.Text = "Adjust Min/Max Ranges..."
        '
        'mnuResetY
        '
        Me.mnuResetY.Name = "mnuResetY"
        Me.mnuResetY.Text = "Reset Y Axis"
        '
        'mnuRescaleY
        '
        Me.mnuRescaleY.Name = "mnuRescaleY"
        Me.mnuRescaleY.Text = "Rescale Y Axis..."
        '
        'mnuCurveOpts
        '
        Me.mnuCurveOpts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurveThickness, Me.mnuPointsperCurve, Me.mnuSetMinTorque, Me.mnuCurveSmear, Me.mnuNoClipCurves, Me.ToolStripMenuItem2})
        Me.mnuCurveOpts.Name = "mnuCurveOpts"
        Me.mnuCurveOpts.Text = "Curve Options"
        '
        'mnuCurveThickness
        '
        Me.mnuCurveThickness.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuThinCurves, Me.mnuNormalCurves, Me.mnuThickCurves})
        Me.mnuCurveThickness.Name = "mnuCurveThickness"
        Me.mnuCurveThickness.Text = "Curve Thickness"
        '
        'mnuThinCurves
        '
        Me.mnuThinCurves.Name = "mnuThinCurves"
        Me.mnuThinCurves.Text = "Thin"
        '
        'mnuNormalCurves
        '
        Me.mnuNormalCurves.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuNormalCurves.Checked = True
        Me.mnuNormalCurves.Name = "mnuNormalCurves"
        Me.mnuNormalCurves.Text = "Normal"
        '
        'mnuThickCurves
        '
        Me.mnuThickCurves.Name = "mnuThickCurves"
        Me.mnuThickCurves.Text = "Thick"
        '
        'mnuPointsperCurve
        '
        Me.mnuPointsperCurve.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurvePointsAuto, Me.mnuCurvePoints100, Me.mnuCurvePoints50, Me.mnuCurvePoints25})
        Me.mnuPointsperCurve.Name = "mnuPointsperCurve"
        Me.mnuPointsperCurve.Text = "Points per Curve"
        '
        'mnuCurvePointsAuto
        '
        Me.mnuCurvePointsAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuCurvePointsAuto.Checked = True
        Me.mnuCurvePointsAuto.Name = "mnuCurvePointsAuto"
        Me.mnuCurvePointsAuto.Text = "Auto"
        '
        'mnuCurvePoints100
        '
        Me.mnuCurvePoints100.Name = "mnuCurvePoints100"
        Me.mnuCurvePoints100.Text = "100"
        '
        'mnuCurvePoints50
        '
        Me.mnuCurvePoints50.Name = "mnuCurvePoints50"
        Me.mnuCurvePoints50.Text = "50"
        '
        'mnuCurvePoints25
        '
        Me.mnuCurvePoints25.Name = "mnuCurvePoints25"
        Me.mnuCurvePoints25.Text = "25"
        '
        'mnuSetMinTorque
        '
        Me.mnuSetMinTorque.Name = "mnuSetMinTorque"
        Me.mnuSetMinTorque.Text = "Set Min Torque..."
        '
        'mnuCurveSmear
        '
        Me.mnuCurveSmear.CheckOnClick = True
        Me.mnuCurveSmear.Name = "mnuCurveSmear"
        Me.mnuCurveSmear.Text = "Curve Smear"
        '
        'mnuNoClipCurves
        '
        Me.mnuNoClipCurves.CheckOnClick = True
        Me.mnuNoClipCurves.Name = "mnuNoClipCurves"
        Me.mnuNoClipCurves.Text = "No Clip Curves"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Saw-Tooth Curves"
        '
        'mnuMiscOptions
        '
        Me.mnuMiscOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplaySafetyCushion})
        Me.mnuMiscOptions.Name = "mnuMiscOptions"
        Me.mnuMiscOptions.Text = "Miscellaneous"
        '
        'mnuDisplaySafetyCushion
        '
        Me.mnuDisplaySafetyCushion.CheckOnClick = True
        Me.mnuDisplaySafetyCushion.Name = "mnuDisplaySafetyCushion"
        Me.mnuDisplaySafetyCushion.Text = "Display Safety Cushion"
        '
        'mnuGenOpts
        '
        Me.mnuGenOpts.Name = "mnuGenOpts"
        Me.mnuGenOpts.Text = "General Options..."
        '
        'mnuChangeLanguage
        '
        Me.mnuChangeLanguage.Name = "mnuChangeLanguage"
        Me.mnuChangeLanguage.Text = "Change Language"
        '
        'mnuSetStartupView
        '
        Me.mnuSetStartupView.Name = "mnuSetStartupView"
        Me.mnuSetStartupView.Text = "Set Start-Up View"
        '
        'mnuAutoUpdate
        '
        Me.mnuAutoUpdate.CheckOnClick = True
        Me.mnuAutoUpdate.Name = "mnuAutoUpdate"
        Me.mnuAutoUpdate.Text = "Auto Update"
        '
        'muModelInfo
        '
        Me.muModelInfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMiscUnitInfo, Me.mnuShowGasAnalysis, Me.mnuFileInfo})
        Me.muModelInfo.Name = "muModelInfo"
        Me.muModelInfo.Text = "Model Info"
        '
        'mnuMiscUnitInfo
        '
        Me.mnuMiscUnitInfo.Name = "mnuMiscUnitInfo"
        Me.mnuMiscUnitInfo.Text = "Miscellaneous Unit Info"
        '
        'mnuShowGasAnalysis
        '
        Me.mnuShowGasAnalysis.Name = "mnuShowGasAnalysis"
        Me.mnuShowGasAnalysis.Text = "Gas Analysis"
        '
        'mnuFileInfo
        '
        Me.mnuFileInfo.Name = "mnuFileInfo"
        Me.mnuFileInfo.Text = "File Info"
        '
        'mnuOPCSetup
        '
        Me.mnuOPCSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOPCServerScan, Me.mnuSetupMonitoring, Me.mnuActivateMonitoring})
        Me.mnuOPCSetup.Name = "mnuOPCSetup"
        Me.mnuOPCSetup.Text = "OPC"
        '
        'mnuOPCServerScan
        '
        Me.mnuOPCServerScan.Name = "mnuOPCServerScan"
        Me.mnuOPCServerScan.Text = "Find OPC Servers..."
        '
        'mnuSetupMonitoring
        '
        Me.mnuSetupMonitoring.Name = "mnuSetupMonitoring"
        Me.mnuSetupMonitoring.Text = "Set Up Monitoring..."
        '
        'mnuActivateMonitoring
        '
        Me.mnuActivateMonitoring.CheckOnClick = True
        Me.mnuActivateMonitoring.Name = "mnuActivateMonitoring"
        Me.mnuActivateMonitoring.Text = "Activate Monitoring"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuickHelp, Me.mnuManual, Me.mnuVersionNotes, Me.mnuCustomerFeedback, Me.mnuCompRes, Me.ToolStripSeparator16, Me.mnuUpdate, Me.mnuSoftwareLicense, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "Help"
        '
        'mnuQuickHelp
        '
        Me.mnuQuickHelp.Name = "mnuQuickHelp"
        Me.mnuQuickHelp.Text = "Quick Help"
        '
        'mnuManual
        '
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.Text = "Manual"
        '
        'mnuVersionNotes
        '
        Me.mnuVersionNotes.Name = "mnuVersionNotes"
        Me.mnuVersionNotes.Text = "Version Notes"
        '
        'mnuCustomerFeedback
        '
        Me.mnuCustomerFeedback.Name = "mnuCustomerFeedback"
        Me.mnuCustomerFeedback.Text = "Customer Feedback..."
        '
        'mnuCompRes
        '
        Me.mnuCompRes.Name = "mnuCompRes"
        Me.mnuCompRes.Text = "Compressor Resources"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Text = "Check for Update"
        '
        'mnuSoftwareLicense
        '
        Me.mnuSoftwareLicense.Name = "mnuSoftwareLicense"
        Me.mnuSoftwareLicense.Text = "Software License"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Text = "About"
        '
        'mnuResizeWindow
        '
        Me.mnuResizeWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowSize0, Me.mnuWindowSize1, Me.mnuWindowSize2, Me.mnuWindowSize3, Me.mnuWindowSize4})
        Me.mnuResizeWindow.Name = "mnuResizeWindow"
        Me.mnuResizeWindow.Text = "Window Size"
        Me.mnuResizeWindow.Visible = False
        '
        'mnuWindowSize0
        '
        Me.mnuWindowSize0.Name = "mnuWindowSize0"
        Me.mnuWindowSize0.Text = "75%"
        '
        'mnuWindowSize1
        '
        Me.mnuWindowSize1.Name = "mnuWindowSize1"
        Me.mnuWindowSize1.Text = "88%"
        '
        'mnuWindowSize2
        '
        Me.mnuWindowSize2.Name = "mnuWindowSize2"
        Me.mnuWindowSize2.Text = "100%"
        '
        'mnuWindowSize3
        '
        Me.mnuWindowSize3.Name = "mnuWindowSize3"
        Me.mnuWindowSize3.Text = "125%"
        '
        'mnuWindowSize4
        '
        Me.mnuWindowSize4.Name = "mnuWindowSize4"
        Me.mnuWindowSize4.Text = "150%"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.lblOptPs)
        Me.Panel11.Controls.Add(Me.ucOptCond0)
        Me.Panel11.Controls.Add(Me.lblOptPd)
        Me.Panel11.Controls.Add(Me.ucOptCond1)
        Me.Panel11.Controls.Add(Me.lblOptSpeed)
        Me.Panel11.Controls.Add(Me.ucOptCond2)
        Me.Panel11.Controls.Add(Me.lblSafetyCushion0)
        Me.Panel11.Controls.Add(Me.lblSafetyCushion1)
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(4, 28)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(300, 124)
        '
        'lblOptPs
        '
        Me.lblOptPs.Location = New System.Drawing.Point(4, 6)
        Me.lblOptPs.Name = "lblOptPs"
        Me.lblOptPs.Size = New System.Drawing.Size(104, 20)
        Me.lblOptPs.Text = "Suction Press."
        '
        'ucOptCond0
        '
        Me.ucOptCond0.DisplayUnit = "psiG"
        Me.ucOptCond0.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucOptCond0.HideSlider = False
        Me.ucOptCond0.Location = New System.Drawing.Point(110, 4)
        Me.ucOptCond0.Name = "ucOptCond0"
        Me.ucOptCond0.ReturnUnit = "psiG"
        Me.ucOptCond0.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptPd
        '
        Me.lblOptPd.Location = New System.Drawing.Point(4, 46)
        Me.lblOptPd.Name = "lblOptPd"
        Me.lblOptPd.Size = New System.Drawing.Size(104, 20)
        Me.lblOptPd.Text = "Discharge Press."
        '
        'ucOptCond1
        '
        Me.ucOptCond1.DisplayUnit = "psiG"
        Me.ucOptCond1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucOptCond1.HideSlider = False
        Me.ucOptCond1.Location = New System.Drawing.Point(110, 44)
        Me.ucOptCond1.Name = "ucOptCond1"
        Me.ucOptCond1.ReturnUnit = "psiG"
        Me.ucOptCond1.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptSpeed
        '
        Me.lblOptSpeed.Location = New System.Drawing.Point(4, 86)
        Me.lblOptSpeed.Name = "lblOptSpeed"
        Me.lblOptSpeed.Size = New System.Drawing.Size(104, 20)
        Me.lblOptSpeed.Text = "Speed"
        '
        'ucOptCond2
        '
        Me.ucOptCond2.DisplayUnit = "rpm"
        Me.ucOptCond2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucOptCond2.HideSlider = False
        Me.ucOptCond2.Location = New System.Drawing.Point(110, 84)
        Me.ucOptCond2.Name = "ucOptCond2"
        Me.ucOptCond2.ReturnUnit = "rpm"
        Me.ucOptCond2.Size = New System.Drawing.Size(150, 38)
        '
        'lblSafetyCushion0
        '
        Me.lblSafetyCushion0.Location = New System.Drawing.Point(264, 6)
        Me.lblSafetyCushion0.Name = "lblSafetyCushion0"
        Me.lblSafetyCushion0.Size = New System.Drawing.Size(32, 20)
        Me.lblSafetyCushion0.Text = ""
        Me.lblSafetyCushion0.Visible = False
        '
        'lblSafetyCushion1
        '
        Me.lblSafetyCushion1.Location = New System.Drawing.Point(264, 46)
        Me.lblSafetyCushion1.Name = "lblSafetyCushion1"
        Me.lblSafetyCushion1.Size = New System.Drawing.Size(32, 20)
        Me.lblSafetyCushion1.Text = ""
        Me.lblSafetyCushion1.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lblOptTs1)
        Me.Panel8.Controls.Add(Me.ucOptCond3)
        Me.Panel8.Controls.Add(Me.lblOptTs2)
        Me.Panel8.Controls.Add(Me.ucOptCond4)
        Me.Panel8.Controls.Add(Me.lblOptTs3)
        Me.Panel8.Controls.Add(Me.ucOptCond5)
        Me.Panel8.Controls.Add(Me.lblOptTs4)
        Me.Panel8.Controls.Add(Me.ucOptCond6)
        Me.Panel8.Controls.Add(Me.lblOptTs5)
        Me.Panel8.Controls.Add(Me.ucOptCond7)
        Me.Panel8.Controls.Add(Me.lblOptTs6)
        Me.Panel8.Controls.Add(Me.ucOptCond8)
        Me.Panel8.Controls.Add(Me.lblTorque)
        Me.Panel8.Controls.Add(Me.ucOptCond9)
        Me.Panel8.Controls.Add(Me.lblAmbientTemp)
        Me.Panel8.Controls.Add(Me.ucOptCond10)
        Me.Panel8.Controls.Add(Me.lblRelHumid)
        Me.Panel8.Controls.Add(Me.cmbRelHumid)
        Me.Panel8.Controls.Add(Me.lblDriverDerateInUse)
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(4, 156)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(300, 392)
        '
        'lblOptTs1
        '
        Me.lblOptTs1.Location = New System.Drawing.Point(4, 6)
        Me.lblOptTs1.Name = "lblOptTs1"
        Me.lblOptTs1.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs1.Text = "Stage 1 Ts"
        '
        'ucOptCond3
        '
        Me.ucOptCond3.DisplayUnit = "° F"
        Me.ucOptCond3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond3.HideSlider = False
        Me.ucOptCond3.Location = New System.Drawing.Point(110, 4)
        Me.ucOptCond3.Name = "ucOptCond3"
        Me.ucOptCond3.ReturnUnit = "° F"
        Me.ucOptCond3.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptTs2
        '
        Me.lblOptTs2.Location = New System.Drawing.Point(4, 46)
        Me.lblOptTs2.Name = "lblOptTs2"
        Me.lblOptTs2.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs2.Text = "Stage 2 Ts"
        '
        'ucOptCond4
        '
        Me.ucOptCond4.DisplayUnit = "° F"
        Me.ucOptCond4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond4.HideSlider = False
        Me.ucOptCond4.Location = New System.Drawing.Point(110, 44)
        Me.ucOptCond4.Name = "ucOptCond4"
        Me.ucOptCond4.ReturnUnit = "° F"
        Me.ucOptCond4.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptTs3
        '
        Me.lblOptTs3.Location = New System.Drawing.Point(4, 86)
        Me.lblOptTs3.Name = "lblOptTs3"
        Me.lblOptTs3.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs3.Text = "Stage 3 Ts"
        '
        'ucOptCond5
        '
        Me.ucOptCond5.DisplayUnit = "° F"
        Me.ucOptCond5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond5.HideSlider = False
        Me.ucOptCond5.Location = New System.Drawing.Point(110, 84)
        Me.ucOptCond5.Name = "ucOptCond5"
        Me.ucOptCond5.ReturnUnit = "° F"
        Me.ucOptCond5.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptTs4
        '
        Me.lblOptTs4.Location = New System.Drawing.Point(4, 126)
        Me.lblOptTs4.Name = "lblOptTs4"
        Me.lblOptTs4.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs4.Text = "Stage 4 Ts"
        '
        'ucOptCond6
        '
        Me.ucOptCond6.DisplayUnit = "° F"
        Me.ucOptCond6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond6.HideSlider = False
        Me.ucOptCond6.Location = New System.Drawing.Point(110, 124)
        Me.ucOptCond6.Name = "ucOptCond6"
        Me.ucOptCond6.ReturnUnit = "° F"
        Me.ucOptCond6.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptTs5
        '
        Me.lblOptTs5.Location = New System.Drawing.Point(4, 166)
        Me.lblOptTs5.Name = "lblOptTs5"
        Me.lblOptTs5.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs5.Text = "Stage 5 Ts"
        '
        'ucOptCond7
        '
        Me.ucOptCond7.DisplayUnit = "° F"
        Me.ucOptCond7.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond7.HideSlider = False
        Me.ucOptCond7.Location = New System.Drawing.Point(110, 164)
        Me.ucOptCond7.Name = "ucOptCond7"
        Me.ucOptCond7.ReturnUnit = "° F"
        Me.ucOptCond7.Size = New System.Drawing.Size(150, 38)
        '
        'lblOptTs6
        '
        Me.lblOptTs6.Location = New System.Drawing.Point(4, 206)
        Me.lblOptTs6.Name = "lblOptTs6"
        Me.lblOptTs6.Size = New System.Drawing.Size(104, 20)
        Me.lblOptTs6.Text = "Stage 6 Ts"
        '
        'ucOptCond8
        '
        Me.ucOptCond8.DisplayUnit = "° F"
        Me.ucOptCond8.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond8.HideSlider = False
        Me.ucOptCond8.Location = New System.Drawing.Point(110, 204)
        Me.ucOptCond8.Name = "ucOptCond8"
        Me.ucOptCond8.ReturnUnit = "° F"
        Me.ucOptCond8.Size = New System.Drawing.Size(150, 38)
        '
        'lblTorque
        '
        Me.lblTorque.Location = New System.Drawing.Point(4, 246)
        Me.lblTorque.Name = "lblTorque"
        Me.lblTorque.Size = New System.Drawing.Size(104, 20)
        Me.lblTorque.Text = "Rated Torque"
        '
        'ucOptCond9
        '
        Me.ucOptCond9.DisplayUnit = "%"
        Me.ucOptCond9.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucOptCond9.HideSlider = False
        Me.ucOptCond9.Location = New System.Drawing.Point(110, 244)
        Me.ucOptCond9.Name = "ucOptCond9"
        Me.ucOptCond9.ReturnUnit = "%"
        Me.ucOptCond9.Size = New System.Drawing.Size(150, 38)
        '
        'lblAmbientTemp
        '
        Me.lblAmbientTemp.Location = New System.Drawing.Point(4, 286)
        Me.lblAmbientTemp.Name = "lblAmbientTemp"
        Me.lblAmbientTemp.Size = New System.Drawing.Size(104, 20)
        Me.lblAmbientTemp.Text = "Ambient Temp."
        '
        'ucOptCond10
        '
        Me.ucOptCond10.DisplayUnit = "° F"
        Me.ucOptCond10.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucOptCond10.HideSlider = False
        Me.ucOptCond10.Location = New System.Drawing.Point(110, 284)
        Me.ucOptCond10.Name = "ucOptCond10"
        Me.ucOptCond10.ReturnUnit = "° F"
        Me.ucOptCond10.Size = New System.Drawing.Size(150, 38)
        '
        'lblRelHumid
        '
        Me.lblRelHumid.Location = New System.Drawing.Point(4, 326)
        Me.lblRelHumid.Name = "lblRelHumid"
        Me.lblRelHumid.Size = New System.Drawing.Size(104, 20)
        Me.lblRelHumid.Text = "Rel. Humidity"
        '
        'cmbRelHumid
        '
        Me.cmbRelHumid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRelHumid.Location = New System.Drawing.Point(110, 324)
        Me.cmbRelHumid.Name = "cmbRelHumid"
        Me.cmbRelHumid.Size = New System.Drawing.Size(150, 21)
        '
        'lblDriverDerateInUse
        '
        Me.lblDriverDerateInUse.Location = New System.Drawing.Point(4, 348)
        Me.lblDriverDerateInUse.Name = "lblDriverDerateInUse"
        Me.lblDriverDerateInUse.Size = New System.Drawing.Size(290, 18)
        Me.lblDriverDerateInUse.Text = ""
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(4, 368)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(290, 18)
        Me.Label85.Text = "Operating Conditions"
        '
        'AdsPictureBox
        '
        Me.AdsPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.AdsPictureBox.Location = New System.Drawing.Point(4, 552)
        Me.AdsPictureBox.Name = "AdsPictureBox"
        Me.AdsPictureBox.Size = New System.Drawing.Size(300, 90)
        '
        'pnlAdButtons
        '
        Me.pnlAdButtons.Controls.Add(Me.cmdPrevAd)
        Me.pnlAdButtons.Controls.Add(Me.cmdNextAd)
        Me.pnlAdButtons.Location = New System.Drawing.Point(4, 622)
        Me.pnlAdButtons.Name = "pnlAdButtons"
        Me.pnlAdButtons.Size = New System.Drawing.Size(52, 20)
        '
        'cmdPrevAd
        '
        Me.cmdPrevAd.Location = New System.Drawing.Point(0, 0)
        Me.cmdPrevAd.Name = "cmdPrevAd"
        Me.cmdPrevAd.Size = New System.Drawing.Size(24, 20)
        Me.cmdPrevAd.Text = "<"
        '
        'cmdNextAd
        '
        Me.cmdNextAd.Location = New System.Drawing.Point(26, 0)
        Me.cmdNextAd.Name = "cmdNextAd"
        Me.cmdNextAd.Size = New System.Drawing.Size(24, 20)
        Me.cmdNextAd.Text = ">"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.NorletecPictureBox)
        Me.Panel3.Controls.Add(Me.pbAboutProSIm)
        Me.Panel3.Controls.Add(Me.pbFileEndDate)
        Me.Panel3.Controls.Add(Me.lblVerifiedCurves)
        Me.Panel3.Controls.Add(Me.lblCurveWarning)
        Me.Panel3.Controls.Add(Me.lblNotForSale)
        Me.Panel3.Controls.Add(Me.lblOffline)
        Me.Panel3.Controls.Add(Me.AutomaticUpdater1)
        Me.Panel3.Location = New System.Drawing.Point(4, 646)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(300, 170)
        '
        'NorletecPictureBox
        '
        Me.NorletecPictureBox.Location = New System.Drawing.Point(2, 2)
        Me.NorletecPictureBox.Name = "NorletecPictureBox"
        Me.NorletecPictureBox.Size = New System.Drawing.Size(120, 60)
        Me.NorletecPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'pbAboutProSIm
        '
        Me.pbAboutProSIm.Location = New System.Drawing.Point(126, 2)
        Me.pbAboutProSIm.Name = "pbAboutProSIm"
        Me.pbAboutProSIm.Size = New System.Drawing.Size(60, 60)
        Me.pbAboutProSIm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'pbFileEndDate
        '
        Me.pbFileEndDate.Location = New System.Drawing.Point(190, 2)
        Me.pbFileEndDate.Name = "pbFileEndDate"
        Me.pbFileEndDate.Size = New System.Drawing.Size(60, 60)
        Me.pbFileEndDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblVerifiedCurves
        '
        Me.lblVerifiedCurves.Location = New System.Drawing.Point(2, 66)
        Me.lblVerifiedCurves.Name = "lblVerifiedCurves"
        Me.lblVerifiedCurves.Size = New System.Drawing.Size(296, 18)
        Me.lblVerifiedCurves.Text = "Verified Curves"
        Me.lblVerifiedCurves.Visible = False
        '
        'lblCurveWarning
        '
        Me.lblCurveWarning.Location = New System.Drawing.Point(2, 86)
        Me.lblCurveWarning.Name = "lblCurveWarning"
        Me.lblCurveWarning.Size = New System.Drawing.Size(296, 18)
        Me.lblCurveWarning.Text = ""
        '
        'lblNotForSale
        '
        Me.lblNotForSale.Location = New System.Drawing.Point(2, 106)
        Me.lblNotForSale.Name = "lblNotForSale"
        Me.lblNotForSale.Size = New System.Drawing.Size(296, 18)
        Me.lblNotForSale.Text = ""
        '
        'lblOffline
        '
        Me.lblOffline.ForeColor = System.Drawing.Color.Red
        Me.lblOffline.Location = New System.Drawing.Point(2, 126)
        Me.lblOffline.Name = "lblOffline"
        Me.lblOffline.Size = New System.Drawing.Size(140, 18)
        Me.lblOffline.Text = "OFFLINE"
        Me.lblOffline.Visible = False
        '
        'AutomaticUpdater1
        '
        Me.AutomaticUpdater1.Location = New System.Drawing.Point(150, 126)
        Me.AutomaticUpdater1.Name = "AutomaticUpdater1"
        Me.AutomaticUpdater1.Size = New System.Drawing.Size(140, 20)
        '
        'tabPerfDevices
        '
        Me.tabPerfDevices.Controls.Add(Me.TabPage8)
        Me.tabPerfDevices.Controls.Add(Me.TabPage9)
        Me.tabPerfDevices.Location = New System.Drawing.Point(308, 28)
        Me.tabPerfDevices.Name = "tabPerfDevices"
        Me.tabPerfDevices.Size = New System.Drawing.Size(300, 520)
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lstLoadSteps)
        Me.TabPage8.Controls.Add(Me.lstLSDisplay)
        Me.TabPage8.Controls.Add(Me.cmdLSOptions)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(292, 494)
        Me.TabPage8.Text = "Load Steps"
        '
        'lstLoadSteps
        '
        Me.lstLoadSteps.Location = New System.Drawing.Point(3, 3)
        Me.lstLoadSteps.Name = "lstLoadSteps"
        Me.lstLoadSteps.Size = New System.Drawing.Size(286, 450)
        '
        'lstLSDisplay
        '
        Me.lstLSDisplay.Location = New System.Drawing.Point(3, 3)
        Me.lstLSDisplay.Name = "lstLSDisplay"
        Me.lstLSDisplay.Size = New System.Drawing.Size(286, 450)
        '
        'cmdLSOptions
        '
        Me.cmdLSOptions.Location = New System.Drawing.Point(3, 458)
        Me.cmdLSOptions.Name = "cmdLSOptions"
        Me.cmdLSOptions.Size = New System.Drawing.Size(100, 24)
        Me.cmdLSOptions.Text = "LS Options"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label39)
        Me.TabPage9.Controls.Add(Me.cmbPerfLS_Devices)
        Me.TabPage9.Controls.Add(Me.pbVVPOptions)
        Me.TabPage9.Controls.Add(Me.Label43)
        Me.TabPage9.Controls.Add(Me.Label44)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl1)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice1)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice1)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl1)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl2)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice2)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice2)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl2)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl3)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice3)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice3)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl3)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl4)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice4)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice4)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl4)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl5)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice5)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice5)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl5)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl6)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice6)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice6)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl6)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl7)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice7)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice7)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl7)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl8)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice8)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice8)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl8)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl9)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice9)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice9)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl9)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceCyl10)
        Me.TabPage9.Controls.Add(Me.ucPerfVarDevice10)
        Me.TabPage9.Controls.Add(Me.chkLockPerfVarDevice10)
        Me.TabPage9.Controls.Add(Me.lblPerfVarDeviceDescCyl10)
        Me.TabPage9.Controls.Add(Me.lblNoAutoVVPsFound)
        Me.TabPage9.Controls.Add(Me.lblVVCPHeightAdjust)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(292, 494)
        Me.TabPage9.Text = "Devices"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(3, 6)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 20)
        Me.Label39.Text = "Load Step:"
        '
        'cmbPerfLS_Devices
        '
        Me.cmbPerfLS_Devices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPerfLS_Devices.Location = New System.Drawing.Point(76, 3)
        Me.cmbPerfLS_Devices.Name = "cmbPerfLS_Devices"
        Me.cmbPerfLS_Devices.Size = New System.Drawing.Size(180, 21)
        '
        'pbVVPOptions
        '
        Me.pbVVPOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbVVPOptions.Location = New System.Drawing.Point(262, 3)
        Me.pbVVPOptions.Name = "pbVVPOptions"
        Me.pbVVPOptions.Size = New System.Drawing.Size(24, 24)
        Me.ToolTip1.SetToolTip(Me.pbVVPOptions, "VVP Options")
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(40, 30)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(150, 18)
        Me.Label43.Text = "Device Setting"
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(190, 30)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 18)
        Me.Label44.Text = "Lock"
        '
        'lblPerfVarDeviceCyl1
        '
        Me.lblPerfVarDeviceCyl1.Location = New System.Drawing.Point(3, 52)
        Me.lblPerfVarDeviceCyl1.Name = "lblPerfVarDeviceCyl1"
        Me.lblPerfVarDeviceCyl1.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl1.Text = "#1"
        '
        'ucPerfVarDevice1
        '
        Me.ucPerfVarDevice1.DisplayUnit = "%"
        Me.ucPerfVarDevice1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice1.HideSlider = False
        Me.ucPerfVarDevice1.Location = New System.Drawing.Point(40, 50)
        Me.ucPerfVarDevice1.Name = "ucPerfVarDevice1"
        Me.ucPerfVarDevice1.ReturnUnit = "%"
        Me.ucPerfVarDevice1.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice1
        '
        Me.chkLockPerfVarDevice1.Location = New System.Drawing.Point(194, 52)
        Me.chkLockPerfVarDevice1.Name = "chkLockPerfVarDevice1"
        Me.chkLockPerfVarDevice1.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl1
        '
        Me.lblPerfVarDeviceDescCyl1.Location = New System.Drawing.Point(212, 52)
        Me.lblPerfVarDeviceDescCyl1.Name = "lblPerfVarDeviceDescCyl1"
        Me.lblPerfVarDeviceDescCyl1.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl1.Text = ""
        '
        'lblPerfVarDeviceCyl2
        '
        Me.lblPerfVarDeviceCyl2.Location = New System.Drawing.Point(3, 92)
        Me.lblPerfVarDeviceCyl2.Name = "lblPerfVarDeviceCyl2"
        Me.lblPerfVarDeviceCyl2.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl2.Text = "#2"
        '
        'ucPerfVarDevice2
        '
        Me.ucPerfVarDevice2.DisplayUnit = "%"
        Me.ucPerfVarDevice2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice2.HideSlider = False
        Me.ucPerfVarDevice2.Location = New System.Drawing.Point(40, 90)
        Me.ucPerfVarDevice2.Name = "ucPerfVarDevice2"
        Me.ucPerfVarDevice2.ReturnUnit = "%"
        Me.ucPerfVarDevice2.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice2
        '
        Me.chkLockPerfVarDevice2.Location = New System.Drawing.Point(194, 92)
        Me.chkLockPerfVarDevice2.Name = "chkLockPerfVarDevice2"
        Me.chkLockPerfVarDevice2.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl2
        '
        Me.lblPerfVarDeviceDescCyl2.Location = New System.Drawing.Point(212, 92)
        Me.lblPerfVarDeviceDescCyl2.Name = "lblPerfVarDeviceDescCyl2"
        Me.lblPerfVarDeviceDescCyl2.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl2.Text = ""
        '
        'lblPerfVarDeviceCyl3
        '
        Me.lblPerfVarDeviceCyl3.Location = New System.Drawing.Point(3, 132)
        Me.lblPerfVarDeviceCyl3.Name = "lblPerfVarDeviceCyl3"
        Me.lblPerfVarDeviceCyl3.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl3.Text = "#3"
        '
        'ucPerfVarDevice3
        '
        Me.ucPerfVarDevice3.DisplayUnit = "%"
        Me.ucPerfVarDevice3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice3.HideSlider = False
        Me.ucPerfVarDevice3.Location = New System.Drawing.Point(40, 130)
        Me.ucPerfVarDevice3.Name = "ucPerfVarDevice3"
        Me.ucPerfVarDevice3.ReturnUnit = "%"
        Me.ucPerfVarDevice3.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice3
        '
        Me.chkLockPerfVarDevice3.Location = New System.Drawing.Point(194, 132)
        Me.chkLockPerfVarDevice3.Name = "chkLockPerfVarDevice3"
        Me.chkLockPerfVarDevice3.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl3
        '
        Me.lblPerfVarDeviceDescCyl3.Location = New System.Drawing.Point(212, 132)
        Me.lblPerfVarDeviceDescCyl3.Name = "lblPerfVarDeviceDescCyl3"
        Me.lblPerfVarDeviceDescCyl3.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl3.Text = ""
        '
        'lblPerfVarDeviceCyl4
        '
        Me.lblPerfVarDeviceCyl4.Location = New System.Drawing.Point(3, 172)
        Me.lblPerfVarDeviceCyl4.Name = "lblPerfVarDeviceCyl4"
        Me.lblPerfVarDeviceCyl4.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl4.Text = "#4"
        '
        'ucPerfVarDevice4
        '
        Me.ucPerfVarDevice4.DisplayUnit = "%"
        Me.ucPerfVarDevice4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice4.HideSlider = False
        Me.ucPerfVarDevice4.Location = New System.Drawing.Point(40, 170)
        Me.ucPerfVarDevice4.Name = "ucPerfVarDevice4"
        Me.ucPerfVarDevice4.ReturnUnit = "%"
        Me.ucPerfVarDevice4.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice4
        '
        Me.chkLockPerfVarDevice4.Location = New System.Drawing.Point(194, 172)
        Me.chkLockPerfVarDevice4.Name = "chkLockPerfVarDevice4"
        Me.chkLockPerfVarDevice4.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl4
        '
        Me.lblPerfVarDeviceDescCyl4.Location = New System.Drawing.Point(212, 172)
        Me.lblPerfVarDeviceDescCyl4.Name = "lblPerfVarDeviceDescCyl4"
        Me.lblPerfVarDeviceDescCyl4.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl4.Text = ""
        '
        'lblPerfVarDeviceCyl5
        '
        Me.lblPerfVarDeviceCyl5.Location = New System.Drawing.Point(3, 212)
        Me.lblPerfVarDeviceCyl5.Name = "lblPerfVarDeviceCyl5"
        Me.lblPerfVarDeviceCyl5.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl5.Text = "#5"
        '
        'ucPerfVarDevice5
        '
        Me.ucPerfVarDevice5.DisplayUnit = "%"
        Me.ucPerfVarDevice5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice5.HideSlider = False
        Me.ucPerfVarDevice5.Location = New System.Drawing.Point(40, 210)
        Me.ucPerfVarDevice5.Name = "ucPerfVarDevice5"
        Me.ucPerfVarDevice5.ReturnUnit = "%"
        Me.ucPerfVarDevice5.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice5
        '
        Me.chkLockPerfVarDevice5.Location = New System.Drawing.Point(194, 212)
        Me.chkLockPerfVarDevice5.Name = "chkLockPerfVarDevice5"
        Me.chkLockPerfVarDevice5.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl5
        '
        Me.lblPerfVarDeviceDescCyl5.Location = New System.Drawing.Point(212, 212)
        Me.lblPerfVarDeviceDescCyl5.Name = "lblPerfVarDeviceDescCyl5"
        Me.lblPerfVarDeviceDescCyl5.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl5.Text = ""
        '
        'lblPerfVarDeviceCyl6
        '
        Me.lblPerfVarDeviceCyl6.Location = New System.Drawing.Point(3, 252)
        Me.lblPerfVarDeviceCyl6.Name = "lblPerfVarDeviceCyl6"
        Me.lblPerfVarDeviceCyl6.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl6.Text = "#6"
        '
        'ucPerfVarDevice6
        '
        Me.ucPerfVarDevice6.DisplayUnit = "%"
        Me.ucPerfVarDevice6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice6.HideSlider = False
        Me.ucPerfVarDevice6.Location = New System.Drawing.Point(40, 250)
        Me.ucPerfVarDevice6.Name = "ucPerfVarDevice6"
        Me.ucPerfVarDevice6.ReturnUnit = "%"
        Me.ucPerfVarDevice6.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice6
        '
        Me.chkLockPerfVarDevice6.Location = New System.Drawing.Point(194, 252)
        Me.chkLockPerfVarDevice6.Name = "chkLockPerfVarDevice6"
        Me.chkLockPerfVarDevice6.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl6
        '
        Me.lblPerfVarDeviceDescCyl6.Location = New System.Drawing.Point(212, 252)
        Me.lblPerfVarDeviceDescCyl6.Name = "lblPerfVarDeviceDescCyl6"
        Me.lblPerfVarDeviceDescCyl6.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl6.Text = ""
        '
        'lblPerfVarDeviceCyl7
        '
        Me.lblPerfVarDeviceCyl7.Location = New System.Drawing.Point(3, 292)
        Me.lblPerfVarDeviceCyl7.Name = "lblPerfVarDeviceCyl7"
        Me.lblPerfVarDeviceCyl7.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl7.Text = "#7"
        '
        'ucPerfVarDevice7
        '
        Me.ucPerfVarDevice7.DisplayUnit = "%"
        Me.ucPerfVarDevice7.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice7.HideSlider = False
        Me.ucPerfVarDevice7.Location = New System.Drawing.Point(40, 290)
        Me.ucPerfVarDevice7.Name = "ucPerfVarDevice7"
        Me.ucPerfVarDevice7.ReturnUnit = "%"
        Me.ucPerfVarDevice7.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice7
        '
        Me.chkLockPerfVarDevice7.Location = New System.Drawing.Point(194, 292)
        Me.chkLockPerfVarDevice7.Name = "chkLockPerfVarDevice7"
        Me.chkLockPerfVarDevice7.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl7
        '
        Me.lblPerfVarDeviceDescCyl7.Location = New System.Drawing.Point(212, 292)
        Me.lblPerfVarDeviceDescCyl7.Name = "lblPerfVarDeviceDescCyl7"
        Me.lblPerfVarDeviceDescCyl7.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl7.Text = ""
        '
        'lblPerfVarDeviceCyl8
        '
        Me.lblPerfVarDeviceCyl8.Location = New System.Drawing.Point(3, 332)
        Me.lblPerfVarDeviceCyl8.Name = "lblPerfVarDeviceCyl8"
        Me.lblPerfVarDeviceCyl8.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl8.Text = "#8"
        '
        'ucPerfVarDevice8
        '
        Me.ucPerfVarDevice8.DisplayUnit = "%"
        Me.ucPerfVarDevice8.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice8.HideSlider = False
        Me.ucPerfVarDevice8.Location = New System.Drawing.Point(40, 330)
        Me.ucPerfVarDevice8.Name = "ucPerfVarDevice8"
        Me.ucPerfVarDevice8.ReturnUnit = "%"
        Me.ucPerfVarDevice8.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice8
        '
        Me.chkLockPerfVarDevice8.Location = New System.Drawing.Point(194, 332)
        Me.chkLockPerfVarDevice8.Name = "chkLockPerfVarDevice8"
        Me.chkLockPerfVarDevice8.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl8
        '
        Me.lblPerfVarDeviceDescCyl8.Location = New System.Drawing.Point(212, 332)
        Me.lblPerfVarDeviceDescCyl8.Name = "lblPerfVarDeviceDescCyl8"
        Me.lblPerfVarDeviceDescCyl8.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl8.Text = ""
        '
        'lblPerfVarDeviceCyl9
        '
        Me.lblPerfVarDeviceCyl9.Location = New System.Drawing.Point(3, 372)
        Me.lblPerfVarDeviceCyl9.Name = "lblPerfVarDeviceCyl9"
        Me.lblPerfVarDeviceCyl9.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl9.Text = "#9"
        '
        'ucPerfVarDevice9
        '
        Me.ucPerfVarDevice9.DisplayUnit = "%"
        Me.ucPerfVarDevice9.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice9.HideSlider = False
        Me.ucPerfVarDevice9.Location = New System.Drawing.Point(40, 370)
        Me.ucPerfVarDevice9.Name = "ucPerfVarDevice9"
        Me.ucPerfVarDevice9.ReturnUnit = "%"
        Me.ucPerfVarDevice9.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice9
        '
        Me.chkLockPerfVarDevice9.Location = New System.Drawing.Point(194, 372)
        Me.chkLockPerfVarDevice9.Name = "chkLockPerfVarDevice9"
        Me.chkLockPerfVarDevice9.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl9
        '
        Me.lblPerfVarDeviceDescCyl9.Location = New System.Drawing.Point(212, 372)
        Me.lblPerfVarDeviceDescCyl9.Name = "lblPerfVarDeviceDescCyl9"
        Me.lblPerfVarDeviceDescCyl9.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl9.Text = ""
        '
        'lblPerfVarDeviceCyl10
        '
        Me.lblPerfVarDeviceCyl10.Location = New System.Drawing.Point(3, 412)
        Me.lblPerfVarDeviceCyl10.Name = "lblPerfVarDeviceCyl10"
        Me.lblPerfVarDeviceCyl10.Size = New System.Drawing.Size(36, 20)
        Me.lblPerfVarDeviceCyl10.Text = "#10"
        '
        'ucPerfVarDevice10
        '
        Me.ucPerfVarDevice10.DisplayUnit = "%"
        Me.ucPerfVarDevice10.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucPerfVarDevice10.HideSlider = False
        Me.ucPerfVarDevice10.Location = New System.Drawing.Point(40, 410)
        Me.ucPerfVarDevice10.Name = "ucPerfVarDevice10"
        Me.ucPerfVarDevice10.ReturnUnit = "%"
        Me.ucPerfVarDevice10.Size = New System.Drawing.Size(150, 38)
        '
        'chkLockPerfVarDevice10
        '
        Me.chkLockPerfVarDevice10.Location = New System.Drawing.Point(194, 412)
        Me.chkLockPerfVarDevice10.Name = "chkLockPerfVarDevice10"
        Me.chkLockPerfVarDevice10.Size = New System.Drawing.Size(16, 20)
        '
        'lblPerfVarDeviceDescCyl10
        '
        Me.lblPerfVarDeviceDescCyl10.Location = New System.Drawing.Point(212, 412)
        Me.lblPerfVarDeviceDescCyl10.Name = "lblPerfVarDeviceDescCyl10"
        Me.lblPerfVarDeviceDescCyl10.Size = New System.Drawing.Size(76, 34)
        Me.lblPerfVarDeviceDescCyl10.Text = ""
        '
        'lblNoAutoVVPsFound
        '
        Me.lblNoAutoVVPsFound.Location = New System.Drawing.Point(3, 452)
        Me.lblNoAutoVVPsFound.Name = "lblNoAutoVVPsFound"
        Me.lblNoAutoVVPsFound.Size = New System.Drawing.Size(286, 18)
        Me.lblNoAutoVVPsFound.Text = "No automatic VVP settings found"
        Me.lblNoAutoVVPsFound.Visible = False
        '
        'lblVVCPHeightAdjust
        '
        Me.lblVVCPHeightAdjust.Location = New System.Drawing.Point(3, 472)
        Me.lblVVCPHeightAdjust.Name = "lblVVCPHeightAdjust"
        Me.lblVVCPHeightAdjust.Size = New System.Drawing.Size(286, 18)
        Me.lblVVCPHeightAdjust.Text = ""
        '
        'txtErrorsFound
        '
        Me.txtErrorsFound.Location = New System.Drawing.Point(308, 552)
        Me.txtErrorsFound.Multiline = True
        Me.txtErrorsFound.Name = "txtErrorsFound"
        Me.txtErrorsFound.ReadOnly = True
        Me.txtErrorsFound.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrorsFound.Size = New System.Drawing.Size(300, 264)
        '
        'tabPointPerf
        '
        Me.tabPointPerf.Controls.Add(Me.TabPage1)
        Me.tabPointPerf.Controls.Add(Me.TabPage16)
        Me.tabPointPerf.Controls.Add(Me.TabPage2)
        Me.tabPointPerf.Controls.Add(Me.TabPage3)
        Me.tabPointPerf.Controls.Add(Me.TabPage4)
        Me.tabPointPerf.Controls.Add(Me.TabPage5)
        Me.tabPointPerf.Controls.Add(Me.TabPage6)
        Me.tabPointPerf.Controls.Add(Me.TabPage15)
        Me.tabPointPerf.Controls.Add(Me.TabPage7)
        Me.tabPointPerf.Location = New System.Drawing.Point(612, 28)
        Me.tabPointPerf.Name = "tabPointPerf"
        Me.tabPointPerf.Size = New System.Drawing.Size(676, 560)
        '
        'gridPerfErrors
        '
        Me.gridPerfErrors.AllowUserToAddRows = False
        Me.gridPerfErrors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.gridPerfErrors.ColumnHeadersVisible = False
        Me.gridPerfErrors.Location = New System.Drawing.Point(612, 592)
        Me.gridPerfErrors.Name = "gridPerfErrors"
        Me.gridPerfErrors.Size = New System.Drawing.Size(676, 224)
        Me.gridPerfErrors.RowHeadersVisible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.gbMonitoringData)
        Me.TabPage1.Controls.Add(Me.pnl2StgSpecialMode)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(668, 534)
        Me.TabPage1.Text = "Point Performance"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ucLoad)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ucFlow)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ucTorque)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ucFuelRate)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ucIsenEff)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ucRatedLoad)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ucMaxDriverLoad)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.ucMaxAllowedLoad)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(330, 262)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(320, 18)
        Me.Label10.Text = "Point Performance"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Load"
        '
        'ucLoad
        '
        Me.ucLoad.DisplayUnit = "HP"
        Me.ucLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucLoad.Location = New System.Drawing.Point(160, 26)
        Me.ucLoad.LockText = True
        Me.ucLoad.Name = "ucLoad"
        Me.ucLoad.ReturnUnit = "HP"
        Me.ucLoad.Size = New System.Drawing.Size(160, 22)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Text = "Flow"
        '
        'ucFlow
        '
        Me.ucFlow.DisplayUnit = "MMscfd"
        Me.ucFlow.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucFlow.Location = New System.Drawing.Point(160, 52)
        Me.ucFlow.LockText = True
        Me.ucFlow.Name = "ucFlow"
        Me.ucFlow.ReturnUnit = "MMscfd"
        Me.ucFlow.Size = New System.Drawing.Size(160, 22)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Text = "Torque"
        '
        'ucTorque
        '
        Me.ucTorque.DisplayUnit = "%"
        Me.ucTorque.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucTorque.Location = New System.Drawing.Point(160, 78)
        Me.ucTorque.LockText = True
        Me.ucTorque.Name = "ucTorque"
        Me.ucTorque.ReturnUnit = "%"
        Me.ucTorque.Size = New System.Drawing.Size(160, 22)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Text = "Fuel Rate"
        '
        'ucFuelRate
        '
        Me.ucFuelRate.DisplayUnit = "scf/hr"
        Me.ucFuelRate.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFuelRate
        Me.ucFuelRate.Location = New System.Drawing.Point(160, 104)
        Me.ucFuelRate.LockText = True
        Me.ucFuelRate.Name = "ucFuelRate"
        Me.ucFuelRate.ReturnUnit = "scf/hr"
        Me.ucFuelRate.Size = New System.Drawing.Size(160, 22)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Text = "Isentropic Eff."
        '
        'ucIsenEff
        '
        Me.ucIsenEff.DisplayUnit = "%"
        Me.ucIsenEff.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucIsenEff.Location = New System.Drawing.Point(160, 130)
        Me.ucIsenEff.LockText = True
        Me.ucIsenEff.Name = "ucIsenEff"
        Me.ucIsenEff.ReturnUnit = "%"
        Me.ucIsenEff.Size = New System.Drawing.Size(160, 22)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(4, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(320, 18)
        Me.Label9.Text = "Load Limits"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "Rated Load"
        '
        'ucRatedLoad
        '
        Me.ucRatedLoad.DisplayUnit = "HP"
        Me.ucRatedLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucRatedLoad.Location = New System.Drawing.Point(160, 180)
        Me.ucRatedLoad.LockText = True
        Me.ucRatedLoad.Name = "ucRatedLoad"
        Me.ucRatedLoad.ReturnUnit = "HP"
        Me.ucRatedLoad.Size = New System.Drawing.Size(160, 22)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Text = "Max Driver Load"
        '
        'ucMaxDriverLoad
        '
        Me.ucMaxDriverLoad.DisplayUnit = "HP"
        Me.ucMaxDriverLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucMaxDriverLoad.Location = New System.Drawing.Point(160, 206)
        Me.ucMaxDriverLoad.LockText = True
        Me.ucMaxDriverLoad.Name = "ucMaxDriverLoad"
        Me.ucMaxDriverLoad.ReturnUnit = "HP"
        Me.ucMaxDriverLoad.Size = New System.Drawing.Size(160, 22)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 234)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "Max Allowed Load"
        '
        'ucMaxAllowedLoad
        '
        Me.ucMaxAllowedLoad.DisplayUnit = "HP"
        Me.ucMaxAllowedLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucMaxAllowedLoad.Location = New System.Drawing.Point(160, 232)
        Me.ucMaxAllowedLoad.LockText = True
        Me.ucMaxAllowedLoad.Name = "ucMaxAllowedLoad"
        Me.ucMaxAllowedLoad.ReturnUnit = "HP"
        Me.ucMaxAllowedLoad.Size = New System.Drawing.Size(160, 22)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblHighPd)
        Me.Panel2.Controls.Add(Me.lblHighTd)
        Me.Panel2.Controls.Add(Me.lblLowVE)
        Me.Panel2.Controls.Add(Me.lblLowPressRatio)
        Me.Panel2.Controls.Add(Me.lblHighPressRatio)
        Me.Panel2.Controls.Add(Me.lblRodLoads)
        Me.Panel2.Controls.Add(Me.lblPinRev)
        Me.Panel2.Controls.Add(Me.lblOtherIssues)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(342, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 118)
        '
        'lblHighPd
        '
        Me.lblHighPd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHighPd.Location = New System.Drawing.Point(4, 4)
        Me.lblHighPd.Name = "lblHighPd"
        Me.lblHighPd.Size = New System.Drawing.Size(150, 24)
        Me.lblHighPd.Text = "High Pd"
        Me.lblHighPd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHighTd
        '
        Me.lblHighTd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHighTd.Location = New System.Drawing.Point(160, 4)
        Me.lblHighTd.Name = "lblHighTd"
        Me.lblHighTd.Size = New System.Drawing.Size(150, 24)
        Me.lblHighTd.Text = "High Td"
        Me.lblHighTd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLowVE
        '
        Me.lblLowVE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLowVE.Location = New System.Drawing.Point(4, 32)
        Me.lblLowVE.Name = "lblLowVE"
        Me.lblLowVE.Size = New System.Drawing.Size(150, 24)
        Me.lblLowVE.Text = "Low VE"
        Me.lblLowVE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLowPressRatio
        '
        Me.lblLowPressRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLowPressRatio.Location = New System.Drawing.Point(160, 32)
        Me.lblLowPressRatio.Name = "lblLowPressRatio"
        Me.lblLowPressRatio.Size = New System.Drawing.Size(150, 24)
        Me.lblLowPressRatio.Text = "Low PR"
        Me.lblLowPressRatio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHighPressRatio
        '
        Me.lblHighPressRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHighPressRatio.Location = New System.Drawing.Point(4, 60)
        Me.lblHighPressRatio.Name = "lblHighPressRatio"
        Me.lblHighPressRatio.Size = New System.Drawing.Size(150, 24)
        Me.lblHighPressRatio.Text = "High PR"
        Me.lblHighPressRatio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRodLoads
        '
        Me.lblRodLoads.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRodLoads.Location = New System.Drawing.Point(160, 60)
        Me.lblRodLoads.Name = "lblRodLoads"
        Me.lblRodLoads.Size = New System.Drawing.Size(150, 24)
        Me.lblRodLoads.Text = "Rod Loads"
        Me.lblRodLoads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPinRev
        '
        Me.lblPinRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPinRev.Location = New System.Drawing.Point(4, 88)
        Me.lblPinRev.Name = "lblPinRev"
        Me.lblPinRev.Size = New System.Drawing.Size(150, 24)
        Me.lblPinRev.Text = "Pin Reversal"
        Me.lblPinRev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOtherIssues
        '
        Me.lblOtherIssues.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOtherIssues.Location = New System.Drawing.Point(160, 88)
        Me.lblOtherIssues.Name = "lblOtherIssues"
        Me.lblOtherIssues.Size = New System.Drawing.Size(150, 24)
        Me.lblOtherIssues.Text = "Other"
        Me.lblOtherIssues.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbMonitoringData
        '
        Me.gbMonitoringData.Controls.Add(Me.lblOPCDataLoad)
        Me.gbMonitoringData.Controls.Add(Me.ucLoadInfo0)
        Me.gbMonitoringData.Controls.Add(Me.lblOPCDataFlow)
        Me.gbMonitoringData.Controls.Add(Me.ucLoadInfo1)
        Me.gbMonitoringData.Controls.Add(Me.lblOPCDataLS)
        Me.gbMonitoringData.Controls.Add(Me.lblOPCLoadInfoCurrLS)
        Me.gbMonitoringData.Controls.Add(Me.txtOPCItemValue)
        Me.gbMonitoringData.Location = New System.Drawing.Point(342, 130)
        Me.gbMonitoringData.Name = "gbMonitoringData"
        Me.gbMonitoringData.Size = New System.Drawing.Size(320, 270)
        Me.gbMonitoringData.Text = "Monitoring Data"
        '
        'lblOPCDataLoad
        '
        Me.lblOPCDataLoad.Location = New System.Drawing.Point(8, 22)
        Me.lblOPCDataLoad.Name = "lblOPCDataLoad"
        Me.lblOPCDataLoad.Size = New System.Drawing.Size(100, 20)
        Me.lblOPCDataLoad.Text = "Load"
        '
        'ucLoadInfo0
        '
        Me.ucLoadInfo0.DisplayUnit = "HP"
        Me.ucLoadInfo0.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucLoadInfo0.Location = New System.Drawing.Point(110, 20)
        Me.ucLoadInfo0.LockText = True
        Me.ucLoadInfo0.Name = "ucLoadInfo0"
        Me.ucLoadInfo0.ReturnUnit = "HP"
        Me.ucLoadInfo0.Size = New System.Drawing.Size(160, 22)
        '
        'lblOPCDataFlow
        '
        Me.lblOPCDataFlow.Location = New System.Drawing.Point(8, 48)
        Me.lblOPCDataFlow.Name = "lblOPCDataFlow"
        Me.lblOPCDataFlow.Size = New System.Drawing.Size(100, 20)
        Me.lblOPCDataFlow.Text = "Flow"
        '
        'ucLoadInfo1
        '
        Me.ucLoadInfo1.DisplayUnit = "MMscfd"
        Me.ucLoadInfo1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucLoadInfo1.Location = New System.Drawing.Point(110, 46)
        Me.ucLoadInfo1.LockText = True
        Me.ucLoadInfo1.Name = "ucLoadInfo1"
        Me.ucLoadInfo1.ReturnUnit = "MMscfd"
        Me.ucLoadInfo1.Size = New System.Drawing.Size(160, 22)
        '
        'lblOPCDataLS
        '
        Me.lblOPCDataLS.Location = New System.Drawing.Point(8, 74)
        Me.lblOPCDataLS.Name = "lblOPCDataLS"
        Me.lblOPCDataLS.Size = New System.Drawing.Size(100, 20)
        Me.lblOPCDataLS.Text = "Load Step"
        '
        'lblOPCLoadInfoCurrLS
        '
        Me.lblOPCLoadInfoCurrLS.Location = New System.Drawing.Point(110, 74)
        Me.lblOPCLoadInfoCurrLS.Name = "lblOPCLoadInfoCurrLS"
        Me.lblOPCLoadInfoCurrLS.Size = New System.Drawing.Size(200, 20)
        Me.lblOPCLoadInfoCurrLS.Text = ""
        '
        'txtOPCItemValue
        '
        Me.txtOPCItemValue.Location = New System.Drawing.Point(8, 100)
        Me.txtOPCItemValue.Multiline = True
        Me.txtOPCItemValue.Name = "txtOPCItemValue"
        Me.txtOPCItemValue.Size = New System.Drawing.Size(300, 162)
        Me.txtOPCItemValue.Visible = False
        '
        'pnl2StgSpecialMode
        '
        Me.pnl2StgSpecialMode.Controls.Add(Me.lbl2StgSpecialMode)
        Me.pnl2StgSpecialMode.Controls.Add(Me.uc2StgSpecialMode)
        Me.pnl2StgSpecialMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2StgSpecialMode.Location = New System.Drawing.Point(6, 274)
        Me.pnl2StgSpecialMode.Name = "pnl2StgSpecialMode"
        Me.pnl2StgSpecialMode.Size = New System.Drawing.Size(330, 44)
        '
        'lbl2StgSpecialMode
        '
        Me.lbl2StgSpecialMode.Location = New System.Drawing.Point(4, 4)
        Me.lbl2StgSpecialMode.Name = "lbl2StgSpecialMode"
        Me.lbl2StgSpecialMode.Size = New System.Drawing.Size(150, 34)
        Me.lbl2StgSpecialMode.Text = "Fixed Interstage Pressure"
        '
        'uc2StgSpecialMode
        '
        Me.uc2StgSpecialMode.DisplayUnit = "psiG"
        Me.uc2StgSpecialMode.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.uc2StgSpecialMode.HideSlider = False
        Me.uc2StgSpecialMode.Location = New System.Drawing.Point(160, 2)
        Me.uc2StgSpecialMode.Name = "uc2StgSpecialMode"
        Me.uc2StgSpecialMode.ReturnUnit = "psiG"
        Me.uc2StgSpecialMode.Size = New System.Drawing.Size(160, 38)
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.tabCurves)
        Me.TabPage16.Controls.Add(Me.lblYAxis0)
        Me.TabPage16.Controls.Add(Me.lblYAxis1)
        Me.TabPage16.Controls.Add(Me.lblYAxis2)
        Me.TabPage16.Controls.Add(Me.lblYAxis3)
        Me.TabPage16.Controls.Add(Me.lblYAxis4)
        Me.TabPage16.Controls.Add(Me.lblYAxis5)
        Me.TabPage16.Controls.Add(Me.pbCurves)
        Me.TabPage16.Controls.Add(Me.lblY2Axis0)
        Me.TabPage16.Controls.Add(Me.lblY2Axis1)
        Me.TabPage16.Controls.Add(Me.lblY2Axis2)
        Me.TabPage16.Controls.Add(Me.lblY2Axis3)
        Me.TabPage16.Controls.Add(Me.lblY2Axis4)
        Me.TabPage16.Controls.Add(Me.lblY2Axis5)
        Me.TabPage16.Controls.Add(Me.lblXAxis0)
        Me.TabPage16.Controls.Add(Me.lblXAxis1)
        Me.TabPage16.Controls.Add(Me.lblXAxis2)
        Me.TabPage16.Controls.Add(Me.lblXAxis3)
        Me.TabPage16.Controls.Add(Me.lblXAxis4)
        Me.TabPage16.Controls.Add(Me.lblXAxis5)
        Me.TabPage16.Controls.Add(Me.Label47)
        Me.TabPage16.Controls.Add(Me.ucLoad2)
        Me.TabPage16.Controls.Add(Me.Label45)
        Me.TabPage16.Controls.Add(Me.ucFlow2)
        Me.TabPage16.Controls.Add(Me.Label12)
        Me.TabPage16.Controls.Add(Me.ucTorque2)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(668, 534)
        Me.TabPage16.Text = "Performance Curves"
        '
        'tabCurves
        '
        Me.tabCurves.Controls.Add(Me.TabPage10)
        Me.tabCurves.Controls.Add(Me.TabPage11)
        Me.tabCurves.Controls.Add(Me.TabPage12)
        Me.tabCurves.Controls.Add(Me.TabPage13)
        Me.tabCurves.Controls.Add(Me.TabPage14)
        Me.tabCurves.Location = New System.Drawing.Point(4, 2)
        Me.tabCurves.Name = "tabCurves"
        Me.tabCurves.Size = New System.Drawing.Size(660, 24)
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(652, 0)
        Me.TabPage10.Text = "Load vs Ps"
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(652, 0)
        Me.TabPage11.Text = "Flow vs Ps"
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(652, 0)
        Me.TabPage12.Text = "Load vs Pd"
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(652, 0)
        Me.TabPage13.Text = "Flow vs Pd"
        '
        'TabPage14
        '
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(652, 0)
        Me.TabPage14.Text = "Ps vs Pd"
        '
        'lblYAxis0
        '
        Me.lblYAxis0.Location = New System.Drawing.Point(2, 38)
        Me.lblYAxis0.Name = "lblYAxis0"
        Me.lblYAxis0.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis0.Text = "-"
        Me.lblYAxis0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYAxis1
        '
        Me.lblYAxis1.Location = New System.Drawing.Point(2, 110)
        Me.lblYAxis1.Name = "lblYAxis1"
        Me.lblYAxis1.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis1.Text = "-"
        Me.lblYAxis1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYAxis2
        '
        Me.lblYAxis2.Location = New System.Drawing.Point(2, 182)
        Me.lblYAxis2.Name = "lblYAxis2"
        Me.lblYAxis2.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis2.Text = "-"
        Me.lblYAxis2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYAxis3
        '
        Me.lblYAxis3.Location = New System.Drawing.Point(2, 254)
        Me.lblYAxis3.Name = "lblYAxis3"
        Me.lblYAxis3.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis3.Text = "-"
        Me.lblYAxis3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYAxis4
        '
        Me.lblYAxis4.Location = New System.Drawing.Point(2, 326)
        Me.lblYAxis4.Name = "lblYAxis4"
        Me.lblYAxis4.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis4.Text = "-"
        Me.lblYAxis4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYAxis5
        '
        Me.lblYAxis5.Location = New System.Drawing.Point(2, 398)
        Me.lblYAxis5.Name = "lblYAxis5"
        Me.lblYAxis5.Size = New System.Drawing.Size(54, 16)
        Me.lblYAxis5.Text = "-"
        Me.lblYAxis5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbCurves
        '
        Me.pbCurves.BackColor = System.Drawing.Color.White
        Me.pbCurves.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCurves.Location = New System.Drawing.Point(60, 46)
        Me.pbCurves.Name = "pbCurves"
        Me.pbCurves.Size = New System.Drawing.Size(540, 360)
        '
        'lblY2Axis0
        '
        Me.lblY2Axis0.Location = New System.Drawing.Point(604, 38)
        Me.lblY2Axis0.Name = "lblY2Axis0"
        Me.lblY2Axis0.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis0.Text = "-"
        '
        'lblY2Axis1
        '
        Me.lblY2Axis1.Location = New System.Drawing.Point(604, 110)
        Me.lblY2Axis1.Name = "lblY2Axis1"
        Me.lblY2Axis1.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis1.Text = "-"
        '
        'lblY2Axis2
        '
        Me.lblY2Axis2.Location = New System.Drawing.Point(604, 182)
        Me.lblY2Axis2.Name = "lblY2Axis2"
        Me.lblY2Axis2.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis2.Text = "-"
        '
        'lblY2Axis3
        '
        Me.lblY2Axis3.Location = New System.Drawing.Point(604, 254)
        Me.lblY2Axis3.Name = "lblY2Axis3"
        Me.lblY2Axis3.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis3.Text = "-"
        '
        'lblY2Axis4
        '
        Me.lblY2Axis4.Location = New System.Drawing.Point(604, 326)
        Me.lblY2Axis4.Name = "lblY2Axis4"
        Me.lblY2Axis4.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis4.Text = "-"
        '
        'lblY2Axis5
        '
        Me.lblY2Axis5.Location = New System.Drawing.Point(604, 398)
        Me.lblY2Axis5.Name = "lblY2Axis5"
        Me.lblY2Axis5.Size = New System.Drawing.Size(58, 16)
        Me.lblY2Axis5.Text = "-"
        '
        'lblXAxis0
        '
        Me.lblXAxis0.Location = New System.Drawing.Point(33, 410)
        Me.lblXAxis0.Name = "lblXAxis0"
        Me.lblXAxis0.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis0.Text = "-"
        Me.lblXAxis0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXAxis1
        '
        Me.lblXAxis1.Location = New System.Drawing.Point(141, 410)
        Me.lblXAxis1.Name = "lblXAxis1"
        Me.lblXAxis1.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis1.Text = "-"
        Me.lblXAxis1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXAxis2
        '
        Me.lblXAxis2.Location = New System.Drawing.Point(249, 410)
        Me.lblXAxis2.Name = "lblXAxis2"
        Me.lblXAxis2.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis2.Text = "-"
        Me.lblXAxis2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXAxis3
        '
        Me.lblXAxis3.Location = New System.Drawing.Point(357, 410)
        Me.lblXAxis3.Name = "lblXAxis3"
        Me.lblXAxis3.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis3.Text = "-"
        Me.lblXAxis3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXAxis4
        '
        Me.lblXAxis4.Location = New System.Drawing.Point(465, 410)
        Me.lblXAxis4.Name = "lblXAxis4"
        Me.lblXAxis4.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis4.Text = "-"
        Me.lblXAxis4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXAxis5
        '
        Me.lblXAxis5.Location = New System.Drawing.Point(573, 410)
        Me.lblXAxis5.Name = "lblXAxis5"
        Me.lblXAxis5.Size = New System.Drawing.Size(54, 16)
        Me.lblXAxis5.Text = "-"
        Me.lblXAxis5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(4, 440)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 20)
        Me.Label47.Text = "Load"
        '
        'ucLoad2
        '
        Me.ucLoad2.DisplayUnit = "HP"
        Me.ucLoad2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucLoad2.Location = New System.Drawing.Point(56, 438)
        Me.ucLoad2.LockText = True
        Me.ucLoad2.Name = "ucLoad2"
        Me.ucLoad2.ReturnUnit = "HP"
        Me.ucLoad2.Size = New System.Drawing.Size(160, 22)
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(224, 440)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 20)
        Me.Label45.Text = "Flow"
        '
        'ucFlow2
        '
        Me.ucFlow2.DisplayUnit = "MMscfd"
        Me.ucFlow2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucFlow2.Location = New System.Drawing.Point(276, 438)
        Me.ucFlow2.LockText = True
        Me.ucFlow2.Name = "ucFlow2"
        Me.ucFlow2.ReturnUnit = "MMscfd"
        Me.ucFlow2.Size = New System.Drawing.Size(160, 22)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(444, 440)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 20)
        Me.Label12.Text = "Torque"
        '
        'ucTorque2
        '
        Me.ucTorque2.DisplayUnit = "%"
        Me.ucTorque2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucTorque2.Location = New System.Drawing.Point(496, 438)
        Me.ucTorque2.LockText = True
        Me.ucTorque2.Name = "ucTorque2"
        Me.ucTorque2.ReturnUnit = "%"
        Me.ucTorque2.Size = New System.Drawing.Size(160, 22)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.lblStageUnits)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(668, 534)
        Me.TabPage2.Text = "Throws"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(4, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 20)
        Me.Label13.Text = "Throw Loads"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(300, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 20)
        Me.Label14.Text = "Units:"
        '
        'lblStageUnits
        '
        Me.lblStageUnits.Location = New System.Drawing.Point(352, 6)
        Me.lblStageUnits.Name = "lblStageUnits"
        Me.lblStageUnits.Size = New System.Drawing.Size(310, 20)
        Me.lblStageUnits.Text = ""
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.gridThrows)
        Me.Panel6.Location = New System.Drawing.Point(4, 28)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(660, 262)
        '
        'gridThrows
        '
        Me.gridThrows.AllowUserToAddRows = False
        Me.gridThrows.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column8, Me.Column9, Me.Column16})
        Me.gridThrows.Location = New System.Drawing.Point(0, 0)
        Me.gridThrows.Name = "gridThrows"
        Me.gridThrows.Size = New System.Drawing.Size(660, 262)
        Me.gridThrows.RowHeadersVisible = False
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(4, 296)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(660, 40)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.lblCylinderUnits)
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(668, 534)
        Me.TabPage3.Text = "Cylinders"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 20)
        Me.Label17.Text = "Cylinder Data"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(300, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 20)
        Me.Label18.Text = "Units:"
        '
        'lblCylinderUnits
        '
        Me.lblCylinderUnits.Location = New System.Drawing.Point(352, 6)
        Me.lblCylinderUnits.Name = "lblCylinderUnits"
        Me.lblCylinderUnits.Size = New System.Drawing.Size(310, 20)
        Me.lblCylinderUnits.Text = ""
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.gridCylinders)
        Me.Panel7.Location = New System.Drawing.Point(4, 28)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(660, 470)
        '
        'gridCylinders
        '
        Me.gridCylinders.AllowUserToAddRows = False
        Me.gridCylinders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15})
        Me.gridCylinders.Location = New System.Drawing.Point(0, 0)
        Me.gridCylinders.Name = "gridCylinders"
        Me.gridCylinders.Size = New System.Drawing.Size(660, 470)
        Me.gridCylinders.RowHeadersVisible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(4, 504)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(400, 18)
        Me.Label19.Text = "Double-click the grid to show or hide columns."
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(410, 504)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(250, 18)
        Me.Label33.Text = "HE = head end, CE = crank end"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Controls.Add(Me.chkUseThermoTableFile)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(668, 534)
        Me.TabPage4.Text = "Stages"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(4, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(300, 20)
        Me.Label15.Text = "Stage Data"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.gridStages)
        Me.Panel5.Location = New System.Drawing.Point(4, 28)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(660, 340)
        '
        'gridStages
        '
        Me.gridStages.AllowUserToAddRows = False
        Me.gridStages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.gridStages.Location = New System.Drawing.Point(0, 0)
        Me.gridStages.Name = "gridStages"
        Me.gridStages.Size = New System.Drawing.Size(660, 340)
        Me.gridStages.RowHeadersVisible = False
        '
        'chkUseThermoTableFile
        '
        Me.chkUseThermoTableFile.Location = New System.Drawing.Point(4, 374)
        Me.chkUseThermoTableFile.Name = "chkUseThermoTableFile"
        Me.chkUseThermoTableFile.Size = New System.Drawing.Size(300, 20)
        Me.chkUseThermoTableFile.Text = "Use ProSim Thermo Table File"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.pnlAutomationControl)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(668, 534)
        Me.TabPage5.Text = "Automation"
        '
        'pnlAutomationControl
        '
        Me.pnlAutomationControl.Controls.Add(Me.lblNextLSBasis)
        Me.pnlAutomationControl.Controls.Add(Me.cmbNxtLSBasedOn)
        Me.pnlAutomationControl.Controls.Add(Me.lblMinLoadFlowInc)
        Me.pnlAutomationControl.Controls.Add(Me.cmbIncrements)
        Me.pnlAutomationControl.Controls.Add(Me.lblMaxLoadChng)
        Me.pnlAutomationControl.Controls.Add(Me.cmbMaxLoadChng)
        Me.pnlAutomationControl.Controls.Add(Me.lblShutDownAvoidOpt)
        Me.pnlAutomationControl.Controls.Add(Me.cmbShutDownAvoidOpt)
        Me.pnlAutomationControl.Controls.Add(Me.lblFieldPs)
        Me.pnlAutomationControl.Controls.Add(Me.ucFieldPs)
        Me.pnlAutomationControl.Controls.Add(Me.Label50)
        Me.pnlAutomationControl.Controls.Add(Me.cmbLSvsRPMMode)
        Me.pnlAutomationControl.Controls.Add(Me.Label46)
        Me.pnlAutomationControl.Controls.Add(Me.ucLSvsRPMBlockSize)
        Me.pnlAutomationControl.Controls.Add(Me.lblAutoMaxDriverLoad)
        Me.pnlAutomationControl.Controls.Add(Me.ucAutoDriverMaxLoad)
        Me.pnlAutomationControl.Controls.Add(Me.chkDisableStartUpErrors)
        Me.pnlAutomationControl.Controls.Add(Me.Button1)
        Me.pnlAutomationControl.Controls.Add(Me.Button2)
        Me.pnlAutomationControl.Controls.Add(Me.Grid1)
        Me.pnlAutomationControl.Location = New System.Drawing.Point(4, 4)
        Me.pnlAutomationControl.Name = "pnlAutomationControl"
        Me.pnlAutomationControl.Size = New System.Drawing.Size(660, 524)
        '
        'lblNextLSBasis
        '
        Me.lblNextLSBasis.Location = New System.Drawing.Point(4, 6)
        Me.lblNextLSBasis.Name = "lblNextLSBasis"
        Me.lblNextLSBasis.Size = New System.Drawing.Size(170, 20)
        Me.lblNextLSBasis.Text = "Next LS Based On"
        '
        'cmbNxtLSBasedOn
        '
        Me.cmbNxtLSBasedOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNxtLSBasedOn.Items.AddRange(New Object() {"Flow w/ Optimizations", "Flow w/o Optimizations", "Flow via Sequence", "Load w/ Optimizations", "Load w/o Optimizations", "Load via Sequence", "Sequence Only", "Special VVCP - All", "Special VVCP - 1", "Special 2 Stg - Fixed Interstage - Balanced Flow/Torque", "Special 2 Stg - Fixed Interstage - Favor Torque"})
        Me.cmbNxtLSBasedOn.Location = New System.Drawing.Point(180, 4)
        Me.cmbNxtLSBasedOn.Name = "cmbNxtLSBasedOn"
        Me.cmbNxtLSBasedOn.Size = New System.Drawing.Size(320, 21)
        '
        'lblMinLoadFlowInc
        '
        Me.lblMinLoadFlowInc.Location = New System.Drawing.Point(4, 34)
        Me.lblMinLoadFlowInc.Name = "lblMinLoadFlowInc"
        Me.lblMinLoadFlowInc.Size = New System.Drawing.Size(170, 20)
        Me.lblMinLoadFlowInc.Text = "Min Load/Flow Increment %"
        '
        'cmbIncrements
        '
        Me.cmbIncrements.Items.AddRange(New Object() {"2", "3", "4", "5"})
        Me.cmbIncrements.Location = New System.Drawing.Point(180, 32)
        Me.cmbIncrements.Name = "cmbIncrements"
        Me.cmbIncrements.Size = New System.Drawing.Size(80, 21)
        '
        'lblMaxLoadChng
        '
        Me.lblMaxLoadChng.Location = New System.Drawing.Point(4, 62)
        Me.lblMaxLoadChng.Name = "lblMaxLoadChng"
        Me.lblMaxLoadChng.Size = New System.Drawing.Size(170, 20)
        Me.lblMaxLoadChng.Text = "Max Load Change %"
        '
        'cmbMaxLoadChng
        '
        Me.cmbMaxLoadChng.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "50", "100"})
        Me.cmbMaxLoadChng.Location = New System.Drawing.Point(180, 60)
        Me.cmbMaxLoadChng.Name = "cmbMaxLoadChng"
        Me.cmbMaxLoadChng.Size = New System.Drawing.Size(80, 21)
        '
        'lblShutDownAvoidOpt
        '
        Me.lblShutDownAvoidOpt.Location = New System.Drawing.Point(4, 90)
        Me.lblShutDownAvoidOpt.Name = "lblShutDownAvoidOpt"
        Me.lblShutDownAvoidOpt.Size = New System.Drawing.Size(170, 20)
        Me.lblShutDownAvoidOpt.Text = "Shutdown Avoidance"
        '
        'cmbShutDownAvoidOpt
        '
        Me.cmbShutDownAvoidOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShutDownAvoidOpt.Items.AddRange(New Object() {"0 (Do not determine any options)", "1 (Consider Changes to Load Step)", "2 (Consider Changes to Speed)", "3 (Load Step and Speed)", "4 (Consider Changes to Suction Pressure)", "5 (Only Consider Changes to Load Step and Suction Pressure)", "6 (Only Consider Changes to Speed and Suction Pressure)", "7 (Load Step, Speed, Suction Pressure)"})
        Me.cmbShutDownAvoidOpt.Location = New System.Drawing.Point(180, 88)
        Me.cmbShutDownAvoidOpt.Name = "cmbShutDownAvoidOpt"
        Me.cmbShutDownAvoidOpt.Size = New System.Drawing.Size(320, 21)
        '
        'lblFieldPs
        '
        Me.lblFieldPs.Location = New System.Drawing.Point(4, 118)
        Me.lblFieldPs.Name = "lblFieldPs"
        Me.lblFieldPs.Size = New System.Drawing.Size(170, 20)
        Me.lblFieldPs.Text = "Field Ps"
        '
        'ucFieldPs
        '
        Me.ucFieldPs.DisplayUnit = "psiG"
        Me.ucFieldPs.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucFieldPs.Location = New System.Drawing.Point(180, 116)
        Me.ucFieldPs.Name = "ucFieldPs"
        Me.ucFieldPs.ReturnUnit = "psiG"
        Me.ucFieldPs.Size = New System.Drawing.Size(160, 22)
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(4, 146)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(170, 20)
        Me.Label50.Text = "LS vs RPM Mode"
        '
        'cmbLSvsRPMMode
        '
        Me.cmbLSvsRPMMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLSvsRPMMode.Items.AddRange(New Object() {"0 = Do not calculate", "1 = Increasing Power", "2 = Decreasing Power", "3 = Increasing Flow", "4 = Decreasing Flow"})
        Me.cmbLSvsRPMMode.Location = New System.Drawing.Point(180, 144)
        Me.cmbLSvsRPMMode.Name = "cmbLSvsRPMMode"
        Me.cmbLSvsRPMMode.Size = New System.Drawing.Size(320, 21)
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(4, 174)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(170, 20)
        Me.Label46.Text = "LS vs RPM Block Size"
        '
        'ucLSvsRPMBlockSize
        '
        Me.ucLSvsRPMBlockSize.DisplayUnit = "rpm"
        Me.ucLSvsRPMBlockSize.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucLSvsRPMBlockSize.Location = New System.Drawing.Point(180, 172)
        Me.ucLSvsRPMBlockSize.Name = "ucLSvsRPMBlockSize"
        Me.ucLSvsRPMBlockSize.ReturnUnit = "rpm"
        Me.ucLSvsRPMBlockSize.Size = New System.Drawing.Size(160, 22)
        '
        'lblAutoMaxDriverLoad
        '
        Me.lblAutoMaxDriverLoad.Location = New System.Drawing.Point(4, 202)
        Me.lblAutoMaxDriverLoad.Name = "lblAutoMaxDriverLoad"
        Me.lblAutoMaxDriverLoad.Size = New System.Drawing.Size(170, 20)
        Me.lblAutoMaxDriverLoad.Text = "Driver Max Load"
        '
        'ucAutoDriverMaxLoad
        '
        Me.ucAutoDriverMaxLoad.DisplayUnit = "HP"
        Me.ucAutoDriverMaxLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucAutoDriverMaxLoad.Location = New System.Drawing.Point(180, 200)
        Me.ucAutoDriverMaxLoad.Name = "ucAutoDriverMaxLoad"
        Me.ucAutoDriverMaxLoad.ReturnUnit = "HP"
        Me.ucAutoDriverMaxLoad.Size = New System.Drawing.Size(160, 22)
        '
        'chkDisableStartUpErrors
        '
        Me.chkDisableStartUpErrors.Location = New System.Drawing.Point(4, 230)
        Me.chkDisableStartUpErrors.Name = "chkDisableStartUpErrors"
        Me.chkDisableStartUpErrors.Size = New System.Drawing.Size(250, 20)
        Me.chkDisableStartUpErrors.Text = "Disable Start-Up Errors"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(260, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 24)
        Me.Button1.Text = "Export LS Sequence Test"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(446, 228)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 24)
        Me.Button2.Text = "Help"
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20})
        Me.Grid1.Location = New System.Drawing.Point(4, 258)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(650, 262)
        Me.Grid1.RowHeadersVisible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.pnlUnitDiag)
        Me.TabPage6.Controls.Add(Me.Label27)
        Me.TabPage6.Controls.Add(Me.txtUnitNotes)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Controls.Add(Me.txtFileInfo)
        Me.TabPage6.Controls.Add(Me.Label29)
        Me.TabPage6.Controls.Add(Me.txtUnitInfo)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(668, 534)
        Me.TabPage6.Text = "Unit"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(200, 18)
        Me.Label26.Text = "Unit Diagram"
        '
        'pnlUnitDiag
        '
        Me.pnlUnitDiag.Controls.Add(Me.pbUnitDiagram)
        Me.pnlUnitDiag.AutoScroll = True
        Me.pnlUnitDiag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUnitDiag.Location = New System.Drawing.Point(4, 24)
        Me.pnlUnitDiag.Name = "pnlUnitDiag"
        Me.pnlUnitDiag.Size = New System.Drawing.Size(430, 400)
        '
        'pbUnitDiagram
        '
        Me.pbUnitDiagram.Location = New System.Drawing.Point(0, 0)
        Me.pbUnitDiagram.Name = "pbUnitDiagram"
        Me.pbUnitDiagram.Size = New System.Drawing.Size(426, 396)
        Me.pbUnitDiagram.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(440, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(220, 18)
        Me.Label27.Text = "Unit Notes"
        '
        'txtUnitNotes
        '
        Me.txtUnitNotes.Location = New System.Drawing.Point(440, 24)
        Me.txtUnitNotes.Multiline = True
        Me.txtUnitNotes.Name = "txtUnitNotes"
        Me.txtUnitNotes.ReadOnly = True
        Me.txtUnitNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUnitNotes.Size = New System.Drawing.Size(220, 190)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(440, 218)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(220, 18)
        Me.Label28.Text = "File Info"
        '
        'txtFileInfo
        '
        Me.txtFileInfo.Location = New System.Drawing.Point(440, 238)
        Me.txtFileInfo.Multiline = True
        Me.txtFileInfo.Name = "txtFileInfo"
        Me.txtFileInfo.ReadOnly = True
        Me.txtFileInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFileInfo.Size = New System.Drawing.Size(220, 186)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 430)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(656, 18)
        Me.Label29.Text = "Double-click the diagram to open it, or the notes to edit them."
        '
        'txtUnitInfo
        '
        Me.txtUnitInfo.Location = New System.Drawing.Point(4, 452)
        Me.txtUnitInfo.Multiline = True
        Me.txtUnitInfo.Name = "txtUnitInfo"
        Me.txtUnitInfo.ReadOnly = True
        Me.txtUnitInfo.Size = New System.Drawing.Size(656, 76)
        Me.txtUnitInfo.Visible = False
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Label11)
        Me.TabPage15.Controls.Add(Me.Label36)
        Me.TabPage15.Controls.Add(Me.ucMinSuctVE)
        Me.TabPage15.Controls.Add(Me.Label37)
        Me.TabPage15.Controls.Add(Me.ucMinDischVE)
        Me.TabPage15.Controls.Add(Me.Label34)
        Me.TabPage15.Controls.Add(Me.ucMaxTd)
        Me.TabPage15.Controls.Add(Me.Label35)
        Me.TabPage15.Controls.Add(Me.ucMinDegPinRev)
        Me.TabPage15.Controls.Add(Me.Label38)
        Me.TabPage15.Controls.Add(Me.ucMinAllowOppForce)
        Me.TabPage15.Controls.Add(Me.Label40)
        Me.TabPage15.Controls.Add(Me.ucMaxStgDeltaPress)
        Me.TabPage15.Controls.Add(Me.Label41)
        Me.TabPage15.Controls.Add(Me.ucMinCompRatio)
        Me.TabPage15.Controls.Add(Me.Label42)
        Me.TabPage15.Controls.Add(Me.ucMaxCompRatio)
        Me.TabPage15.Controls.Add(Me.Label48)
        Me.TabPage15.Controls.Add(Me.ucMaxLoadPerThrow)
        Me.TabPage15.Controls.Add(Me.lblMaxStgDeltaPress)
        Me.TabPage15.Controls.Add(Me.Label32)
        Me.TabPage15.Controls.Add(Me.Label16)
        Me.TabPage15.Controls.Add(Me.Label49)
        Me.TabPage15.Controls.Add(Me.lblLSRestrictions)
        Me.TabPage15.Controls.Add(Me.Label51)
        Me.TabPage15.Controls.Add(Me.ucMaxStgFlow12)
        Me.TabPage15.Controls.Add(Me.Label52)
        Me.TabPage15.Controls.Add(Me.ucMaxStgFlow23)
        Me.TabPage15.Controls.Add(Me.Label53)
        Me.TabPage15.Controls.Add(Me.ucMaxStgFlow34)
        Me.TabPage15.Controls.Add(Me.Label54)
        Me.TabPage15.Controls.Add(Me.ucMaxStgFlow45)
        Me.TabPage15.Controls.Add(Me.Label55)
        Me.TabPage15.Controls.Add(Me.ucMaxStgFlow56)
        Me.TabPage15.Controls.Add(Me.Label56)
        Me.TabPage15.Controls.Add(Me.ucMaxFlowAC)
        Me.TabPage15.Controls.Add(Me.Label57)
        Me.TabPage15.Controls.Add(Me.lblLubedServiceEst)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(668, 534)
        Me.TabPage15.Text = "Limits"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(320, 18)
        Me.Label11.Text = "Unit Limits"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(4, 28)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(170, 20)
        Me.Label36.Text = "Min Suction VE"
        '
        'ucMinSuctVE
        '
        Me.ucMinSuctVE.DisplayUnit = "%"
        Me.ucMinSuctVE.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinSuctVE.Location = New System.Drawing.Point(176, 26)
        Me.ucMinSuctVE.LockText = True
        Me.ucMinSuctVE.Name = "ucMinSuctVE"
        Me.ucMinSuctVE.ReturnUnit = "%"
        Me.ucMinSuctVE.Size = New System.Drawing.Size(150, 22)
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(4, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(170, 20)
        Me.Label37.Text = "Min Discharge VE"
        '
        'ucMinDischVE
        '
        Me.ucMinDischVE.DisplayUnit = "%"
        Me.ucMinDischVE.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinDischVE.Location = New System.Drawing.Point(176, 54)
        Me.ucMinDischVE.LockText = True
        Me.ucMinDischVE.Name = "ucMinDischVE"
        Me.ucMinDischVE.ReturnUnit = "%"
        Me.ucMinDischVE.Size = New System.Drawing.Size(150, 22)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(4, 84)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(170, 20)
        Me.Label34.Text = "Max Td"
        '
        'ucMaxTd
        '
        Me.ucMaxTd.DisplayUnit = "° F"
        Me.ucMaxTd.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucMaxTd.Location = New System.Drawing.Point(176, 82)
        Me.ucMaxTd.LockText = True
        Me.ucMaxTd.Name = "ucMaxTd"
        Me.ucMaxTd.ReturnUnit = "° F"
        Me.ucMaxTd.Size = New System.Drawing.Size(150, 22)
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(4, 112)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(170, 20)
        Me.Label35.Text = "Min Degrees of Pin Reversal"
        '
        'ucMinDegPinRev
        '
        Me.ucMinDegPinRev.DisplayUnit = "%"
        Me.ucMinDegPinRev.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinDegPinRev.HideRightSide = True
        Me.ucMinDegPinRev.Location = New System.Drawing.Point(176, 110)
        Me.ucMinDegPinRev.LockText = True
        Me.ucMinDegPinRev.Name = "ucMinDegPinRev"
        Me.ucMinDegPinRev.ReturnUnit = "%"
        Me.ucMinDegPinRev.Size = New System.Drawing.Size(150, 22)
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(4, 140)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(170, 20)
        Me.Label38.Text = "Min Allowable Opposite Force"
        '
        'ucMinAllowOppForce
        '
        Me.ucMinAllowOppForce.DisplayUnit = "%"
        Me.ucMinAllowOppForce.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinAllowOppForce.Location = New System.Drawing.Point(176, 138)
        Me.ucMinAllowOppForce.LockText = True
        Me.ucMinAllowOppForce.Name = "ucMinAllowOppForce"
        Me.ucMinAllowOppForce.ReturnUnit = "%"
        Me.ucMinAllowOppForce.Size = New System.Drawing.Size(150, 22)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(4, 168)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(170, 20)
        Me.Label40.Text = "Max Stage Delta Pressure"
        '
        'ucMaxStgDeltaPress
        '
        Me.ucMaxStgDeltaPress.DisplayUnit = "psiA"
        Me.ucMaxStgDeltaPress.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeAbsPressure
        Me.ucMaxStgDeltaPress.Location = New System.Drawing.Point(176, 166)
        Me.ucMaxStgDeltaPress.LockText = True
        Me.ucMaxStgDeltaPress.Name = "ucMaxStgDeltaPress"
        Me.ucMaxStgDeltaPress.ReturnUnit = "psiA"
        Me.ucMaxStgDeltaPress.Size = New System.Drawing.Size(150, 22)
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(4, 196)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(170, 20)
        Me.Label41.Text = "Min Compression Ratio"
        '
        'ucMinCompRatio
        '
        Me.ucMinCompRatio.DisplayUnit = "%"
        Me.ucMinCompRatio.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinCompRatio.HideRightSide = True
        Me.ucMinCompRatio.Location = New System.Drawing.Point(176, 194)
        Me.ucMinCompRatio.LockText = True
        Me.ucMinCompRatio.Name = "ucMinCompRatio"
        Me.ucMinCompRatio.ReturnUnit = "%"
        Me.ucMinCompRatio.Size = New System.Drawing.Size(150, 22)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(4, 224)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(170, 20)
        Me.Label42.Text = "Max Compression Ratio"
        '
        'ucMaxCompRatio
        '
        Me.ucMaxCompRatio.DisplayUnit = "%"
        Me.ucMaxCompRatio.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMaxCompRatio.HideRightSide = True
        Me.ucMaxCompRatio.Location = New System.Drawing.Point(176, 222)
        Me.ucMaxCompRatio.LockText = True
        Me.ucMaxCompRatio.Name = "ucMaxCompRatio"
        Me.ucMaxCompRatio.ReturnUnit = "%"
        Me.ucMaxCompRatio.Size = New System.Drawing.Size(150, 22)
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(4, 252)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(170, 20)
        Me.Label48.Text = "Max Load per Throw"
        '
        'ucMaxLoadPerThrow
        '
        Me.ucMaxLoadPerThrow.DisplayUnit = "HP"
        Me.ucMaxLoadPerThrow.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucMaxLoadPerThrow.Location = New System.Drawing.Point(176, 250)
        Me.ucMaxLoadPerThrow.LockText = True
        Me.ucMaxLoadPerThrow.Name = "ucMaxLoadPerThrow"
        Me.ucMaxLoadPerThrow.ReturnUnit = "HP"
        Me.ucMaxLoadPerThrow.Size = New System.Drawing.Size(150, 22)
        '
        'lblMaxStgDeltaPress
        '
        Me.lblMaxStgDeltaPress.Location = New System.Drawing.Point(176, 278)
        Me.lblMaxStgDeltaPress.Name = "lblMaxStgDeltaPress"
        Me.lblMaxStgDeltaPress.Size = New System.Drawing.Size(150, 18)
        Me.lblMaxStgDeltaPress.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(4, 280)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(170, 18)
        Me.Label32.Text = "Delta Pressure Units"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(340, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(320, 18)
        Me.Label16.Text = "Load Step Limits"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(340, 28)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(140, 20)
        Me.Label49.Text = "LS Restrictions"
        '
        'lblLSRestrictions
        '
        Me.lblLSRestrictions.Location = New System.Drawing.Point(484, 28)
        Me.lblLSRestrictions.Name = "lblLSRestrictions"
        Me.lblLSRestrictions.Size = New System.Drawing.Size(178, 48)
        Me.lblLSRestrictions.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(340, 84)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(140, 20)
        Me.Label51.Text = "Max Flow Stg 1-2"
        '
        'ucMaxStgFlow12
        '
        Me.ucMaxStgFlow12.DisplayUnit = "MMscfd"
        Me.ucMaxStgFlow12.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxStgFlow12.Location = New System.Drawing.Point(484, 82)
        Me.ucMaxStgFlow12.LockText = True
        Me.ucMaxStgFlow12.Name = "ucMaxStgFlow12"
        Me.ucMaxStgFlow12.ReturnUnit = "MMscfd"
        Me.ucMaxStgFlow12.Size = New System.Drawing.Size(170, 22)
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(340, 112)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(140, 20)
        Me.Label52.Text = "Max Flow Stg 2-3"
        '
        'ucMaxStgFlow23
        '
        Me.ucMaxStgFlow23.DisplayUnit = "MMscfd"
        Me.ucMaxStgFlow23.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxStgFlow23.Location = New System.Drawing.Point(484, 110)
        Me.ucMaxStgFlow23.LockText = True
        Me.ucMaxStgFlow23.Name = "ucMaxStgFlow23"
        Me.ucMaxStgFlow23.ReturnUnit = "MMscfd"
        Me.ucMaxStgFlow23.Size = New System.Drawing.Size(170, 22)
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(340, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(140, 20)
        Me.Label53.Text = "Max Flow Stg 3-4"
        '
        'ucMaxStgFlow34
        '
        Me.ucMaxStgFlow34.DisplayUnit = "MMscfd"
        Me.ucMaxStgFlow34.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxStgFlow34.Location = New System.Drawing.Point(484, 138)
        Me.ucMaxStgFlow34.LockText = True
        Me.ucMaxStgFlow34.Name = "ucMaxStgFlow34"
        Me.ucMaxStgFlow34.ReturnUnit = "MMscfd"
        Me.ucMaxStgFlow34.Size = New System.Drawing.Size(170, 22)
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(340, 168)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(140, 20)
        Me.Label54.Text = "Max Flow Stg 4-5"
        '
        'ucMaxStgFlow45
        '
        Me.ucMaxStgFlow45.DisplayUnit = "MMscfd"
        Me.ucMaxStgFlow45.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxStgFlow45.Location = New System.Drawing.Point(484, 166)
        Me.ucMaxStgFlow45.LockText = True
        Me.ucMaxStgFlow45.Name = "ucMaxStgFlow45"
        Me.ucMaxStgFlow45.ReturnUnit = "MMscfd"
        Me.ucMaxStgFlow45.Size = New System.Drawing.Size(170, 22)
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(340, 196)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(140, 20)
        Me.Label55.Text = "Max Flow Stg 5-6"
        '
        'ucMaxStgFlow56
        '
        Me.ucMaxStgFlow56.DisplayUnit = "MMscfd"
        Me.ucMaxStgFlow56.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxStgFlow56.Location = New System.Drawing.Point(484, 194)
        Me.ucMaxStgFlow56.LockText = True
        Me.ucMaxStgFlow56.Name = "ucMaxStgFlow56"
        Me.ucMaxStgFlow56.ReturnUnit = "MMscfd"
        Me.ucMaxStgFlow56.Size = New System.Drawing.Size(170, 22)
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(340, 224)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(140, 20)
        Me.Label56.Text = "Max Flow (AC)"
        '
        'ucMaxFlowAC
        '
        Me.ucMaxFlowAC.DisplayUnit = "MMscfd"
        Me.ucMaxFlowAC.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxFlowAC.Location = New System.Drawing.Point(484, 222)
        Me.ucMaxFlowAC.LockText = True
        Me.ucMaxFlowAC.Name = "ucMaxFlowAC"
        Me.ucMaxFlowAC.ReturnUnit = "MMscfd"
        Me.ucMaxFlowAC.Size = New System.Drawing.Size(170, 22)
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(340, 254)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(140, 20)
        Me.Label57.Text = "Lubed Service Est."
        '
        'lblLubedServiceEst
        '
        Me.lblLubedServiceEst.Location = New System.Drawing.Point(484, 254)
        Me.lblLubedServiceEst.Name = "lblLubedServiceEst"
        Me.lblLubedServiceEst.Size = New System.Drawing.Size(178, 20)
        Me.lblLubedServiceEst.Text = ""
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel10)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(668, 534)
        Me.TabPage7.Text = "Status"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label30)
        Me.Panel10.Controls.Add(Me.Label20)
        Me.Panel10.Controls.Add(Me.lblStatusBar0)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.lblStatusBar1)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Controls.Add(Me.lblStatusBar2)
        Me.Panel10.Controls.Add(Me.Label23)
        Me.Panel10.Controls.Add(Me.lblStatusBar3)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Controls.Add(Me.lblStatusBar4)
        Me.Panel10.Controls.Add(Me.Label25)
        Me.Panel10.Controls.Add(Me.lblStatusBar5)
        Me.Panel10.Controls.Add(Me.pbStatus)
        Me.Panel10.Controls.Add(Me.ValueLabel0)
        Me.Panel10.Controls.Add(Me.ValueLabel6)
        Me.Panel10.Controls.Add(Me.ValueLabel1)
        Me.Panel10.Controls.Add(Me.ValueLabel7)
        Me.Panel10.Controls.Add(Me.ValueLabel2)
        Me.Panel10.Controls.Add(Me.ValueLabel8)
        Me.Panel10.Controls.Add(Me.ValueLabel3)
        Me.Panel10.Controls.Add(Me.ValueLabel9)
        Me.Panel10.Controls.Add(Me.ValueLabel4)
        Me.Panel10.Controls.Add(Me.ValueLabel10)
        Me.Panel10.Controls.Add(Me.ValueLabel5)
        Me.Panel10.Controls.Add(Me.ValueLabel11)
        Me.Panel10.Controls.Add(Me.lblUnsafeOpPoint)
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Location = New System.Drawing.Point(4, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(660, 524)
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(4, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(400, 18)
        Me.Label30.Text = "Operating Status"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(4, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 20)
        Me.Label20.Text = "Torque"
        '
        'lblStatusBar0
        '
        Me.lblStatusBar0.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar0.Location = New System.Drawing.Point(130, 40)
        Me.lblStatusBar0.Name = "lblStatusBar0"
        Me.lblStatusBar0.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar0.Text = "v"
        Me.lblStatusBar0.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(4, 90)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 20)
        Me.Label21.Text = "Load"
        '
        'lblStatusBar1
        '
        Me.lblStatusBar1.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar1.Location = New System.Drawing.Point(130, 90)
        Me.lblStatusBar1.Name = "lblStatusBar1"
        Me.lblStatusBar1.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar1.Text = "v"
        Me.lblStatusBar1.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(4, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 20)
        Me.Label22.Text = "Speed"
        '
        'lblStatusBar2
        '
        Me.lblStatusBar2.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar2.Location = New System.Drawing.Point(130, 140)
        Me.lblStatusBar2.Name = "lblStatusBar2"
        Me.lblStatusBar2.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar2.Text = "v"
        Me.lblStatusBar2.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(4, 190)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 20)
        Me.Label23.Text = "Isentropic Eff."
        '
        'lblStatusBar3
        '
        Me.lblStatusBar3.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar3.Location = New System.Drawing.Point(130, 190)
        Me.lblStatusBar3.Name = "lblStatusBar3"
        Me.lblStatusBar3.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar3.Text = "v"
        Me.lblStatusBar3.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(4, 240)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 20)
        Me.Label24.Text = "Power"
        '
        'lblStatusBar4
        '
        Me.lblStatusBar4.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar4.Location = New System.Drawing.Point(130, 240)
        Me.lblStatusBar4.Name = "lblStatusBar4"
        Me.lblStatusBar4.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar4.Text = "v"
        Me.lblStatusBar4.Visible = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 290)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 20)
        Me.Label25.Text = "Flow"
        '
        'lblStatusBar5
        '
        Me.lblStatusBar5.BackColor = System.Drawing.Color.Red
        Me.lblStatusBar5.Location = New System.Drawing.Point(130, 290)
        Me.lblStatusBar5.Name = "lblStatusBar5"
        Me.lblStatusBar5.Size = New System.Drawing.Size(16, 16)
        Me.lblStatusBar5.Text = "v"
        Me.lblStatusBar5.Visible = False
        '
        'pbStatus
        '
        Me.pbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbStatus.Location = New System.Drawing.Point(130, 24)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(400, 300)
        '
        'ValueLabel0
        '
        Me.ValueLabel0.Location = New System.Drawing.Point(548, 40)
        Me.ValueLabel0.Name = "ValueLabel0"
        Me.ValueLabel0.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel0.Text = "0%"
        '
        'ValueLabel6
        '
        Me.ValueLabel6.Location = New System.Drawing.Point(592, 40)
        Me.ValueLabel6.Name = "ValueLabel6"
        Me.ValueLabel6.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel6.Text = "100%"
        '
        'ValueLabel1
        '
        Me.ValueLabel1.Location = New System.Drawing.Point(548, 90)
        Me.ValueLabel1.Name = "ValueLabel1"
        Me.ValueLabel1.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel1.Text = "0%"
        '
        'ValueLabel7
        '
        Me.ValueLabel7.Location = New System.Drawing.Point(592, 90)
        Me.ValueLabel7.Name = "ValueLabel7"
        Me.ValueLabel7.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel7.Text = "100%"
        '
        'ValueLabel2
        '
        Me.ValueLabel2.Location = New System.Drawing.Point(548, 140)
        Me.ValueLabel2.Name = "ValueLabel2"
        Me.ValueLabel2.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel2.Text = "0%"
        '
        'ValueLabel8
        '
        Me.ValueLabel8.Location = New System.Drawing.Point(592, 140)
        Me.ValueLabel8.Name = "ValueLabel8"
        Me.ValueLabel8.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel8.Text = "100%"
        '
        'ValueLabel3
        '
        Me.ValueLabel3.Location = New System.Drawing.Point(548, 190)
        Me.ValueLabel3.Name = "ValueLabel3"
        Me.ValueLabel3.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel3.Text = "0%"
        '
        'ValueLabel9
        '
        Me.ValueLabel9.Location = New System.Drawing.Point(592, 190)
        Me.ValueLabel9.Name = "ValueLabel9"
        Me.ValueLabel9.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel9.Text = "100%"
        '
        'ValueLabel4
        '
        Me.ValueLabel4.Location = New System.Drawing.Point(548, 240)
        Me.ValueLabel4.Name = "ValueLabel4"
        Me.ValueLabel4.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel4.Text = "0%"
        '
        'ValueLabel10
        '
        Me.ValueLabel10.Location = New System.Drawing.Point(592, 240)
        Me.ValueLabel10.Name = "ValueLabel10"
        Me.ValueLabel10.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel10.Text = "100%"
        '
        'ValueLabel5
        '
        Me.ValueLabel5.Location = New System.Drawing.Point(548, 290)
        Me.ValueLabel5.Name = "ValueLabel5"
        Me.ValueLabel5.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel5.Text = "0%"
        '
        'ValueLabel11
        '
        Me.ValueLabel11.Location = New System.Drawing.Point(592, 290)
        Me.ValueLabel11.Name = "ValueLabel11"
        Me.ValueLabel11.Size = New System.Drawing.Size(40, 16)
        Me.ValueLabel11.Text = "100%"
        '
        'lblUnsafeOpPoint
        '
        Me.lblUnsafeOpPoint.ForeColor = System.Drawing.Color.Red
        Me.lblUnsafeOpPoint.Location = New System.Drawing.Point(130, 332)
        Me.lblUnsafeOpPoint.Name = "lblUnsafeOpPoint"
        Me.lblUnsafeOpPoint.Size = New System.Drawing.Size(400, 20)
        Me.lblUnsafeOpPoint.Text = "Unsafe Operating Point!"
        Me.lblUnsafeOpPoint.Visible = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(4, 356)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(640, 18)
        Me.Label31.Text = "Markers show where the current point sits on each scale."
        '
        'mnuVVPOptions
        '
        Me.mnuVVPOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAutoSetVVPs, Me.mnuVVPHints, Me.mnuSyncOpts})
        Me.mnuVVPOptions.Name = "mnuVVPOptions"
        '
        'mnuAutoSetVVPs
        '
        Me.mnuAutoSetVVPs.CheckOnClick = True
        Me.mnuAutoSetVVPs.Name = "mnuAutoSetVVPs"
        Me.mnuAutoSetVVPs.Text = "Auto-Set VVPs"
        '
        'mnuVVPHints
        '
        Me.mnuVVPHints.Name = "mnuVVPHints"
        Me.mnuVVPHints.Text = "VVP Hints"
        '
        'mnuSyncOpts
        '
        Me.mnuSyncOpts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDontSyncVVPs, Me.mnuSyncStageVVPs, Me.mnuSyncAllVVPs})
        Me.mnuSyncOpts.Name = "mnuSyncOpts"
        Me.mnuSyncOpts.Text = "Sync Options"
        '
        'mnuDontSyncVVPs
        '
        Me.mnuDontSyncVVPs.CheckOnClick = True
        Me.mnuDontSyncVVPs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuDontSyncVVPs.Checked = True
        Me.mnuDontSyncVVPs.Name = "mnuDontSyncVVPs"
        Me.mnuDontSyncVVPs.Text = "Don't Sync"
        '
        'mnuSyncStageVVPs
        '
        Me.mnuSyncStageVVPs.CheckOnClick = True
        Me.mnuSyncStageVVPs.Name = "mnuSyncStageVVPs"
        Me.mnuSyncStageVVPs.Text = "Sync Stage"
        '
        'mnuSyncAllVVPs
        '
        Me.mnuSyncAllVVPs.CheckOnClick = True
        Me.mnuSyncAllVVPs.Name = "mnuSyncAllVVPs"
        Me.mnuSyncAllVVPs.Text = "Sync All"
        '
        'mnuLSOptions
        '
        Me.mnuLSOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLSAllActive, Me.mnuLSAllInactive, Me.mnuLSCurrOnlyActive, Me.mnuLSToggle})
        Me.mnuLSOptions.Name = "mnuLSOptions"
        '
        'mnuLSAllActive
        '
        Me.mnuLSAllActive.Name = "mnuLSAllActive"
        Me.mnuLSAllActive.Text = "All Active"
        '
        'mnuLSAllInactive
        '
        Me.mnuLSAllInactive.Name = "mnuLSAllInactive"
        Me.mnuLSAllInactive.Text = "All Inactive"
        '
        'mnuLSCurrOnlyActive
        '
        Me.mnuLSCurrOnlyActive.Name = "mnuLSCurrOnlyActive"
        Me.mnuLSCurrOnlyActive.Text = "Only Current Active"
        '
        'mnuLSToggle
        '
        Me.mnuLSToggle.Name = "mnuLSToggle"
        Me.mnuLSToggle.Text = "Toggle"
        '
        'mnuQuickCommonItems
        '
        Me.mnuQuickCommonItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuickeRCMExpressMode, Me.mnuQuickLoadMap, Me.mnuQuickFlowMap, Me.mnuQuickSafeStartUpMap, Me.mnuQuickLSSafetyMap, Me.mnuQuickMaxUtilMap, Me.mnuQuickAllowSmearCurves})
        Me.mnuQuickCommonItems.Name = "mnuQuickCommonItems"
        '
        'mnuQuickeRCMExpressMode
        '
        Me.mnuQuickeRCMExpressMode.Name = "mnuQuickeRCMExpressMode"
        Me.mnuQuickeRCMExpressMode.Text = "eRCM Express Mode"
        '
        'mnuQuickLoadMap
        '
        Me.mnuQuickLoadMap.Name = "mnuQuickLoadMap"
        Me.mnuQuickLoadMap.Text = "Load Map"
        '
        'mnuQuickFlowMap
        '
        Me.mnuQuickFlowMap.Name = "mnuQuickFlowMap"
        Me.mnuQuickFlowMap.Text = "Flow Map"
        '
        'mnuQuickSafeStartUpMap
        '
        Me.mnuQuickSafeStartUpMap.Name = "mnuQuickSafeStartUpMap"
        Me.mnuQuickSafeStartUpMap.Text = "Safe Start-Up Map"
        '
        'mnuQuickLSSafetyMap
        '
        Me.mnuQuickLSSafetyMap.Name = "mnuQuickLSSafetyMap"
        Me.mnuQuickLSSafetyMap.Text = "Load Step Safety Map"
        '
        'mnuQuickMaxUtilMap
        '
        Me.mnuQuickMaxUtilMap.Name = "mnuQuickMaxUtilMap"
        Me.mnuQuickMaxUtilMap.Text = "Max Utilization Map"
        '
        'mnuQuickAllowSmearCurves
        '
        Me.mnuQuickAllowSmearCurves.Name = "mnuQuickAllowSmearCurves"
        Me.mnuQuickAllowSmearCurves.Text = "Allow Smear Curves"
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Stage 1"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Stage 2"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Stage 3"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Stage 4"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Stage 5"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Stage 6"
        Me.Column7.Name = "Column7"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Throw"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "NRL Comp."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "NRL Tens."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Gas Load Comp."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Gas Load Tens."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Comb. Load Comp."
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Comb. Load Tens."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Reversal"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Pin"
        Me.Column9.Name = "Column9"
        '
        'Column16
        '
        Me.Column16.HeaderText = "Power"
        Me.Column16.Name = "Column16"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Cyl-End"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Ps"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Pd"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Ts"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Td"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Zs"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Zd"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Suct. VE %"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Disch. VE %"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Clearance %"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Added Clr. %"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Deact."
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Power"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Valve Loss"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Gas Power"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "Total Power"
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        Me.Column15.HeaderText = "Flow"
        Me.Column15.Name = "Column15"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Item"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Error"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'timerAds
        '
        Me.timerAds.Interval = 10000
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(1292, 820)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.AdsPictureBox)
        Me.Controls.Add(Me.pnlAdButtons)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.tabPerfDevices)
        Me.Controls.Add(Me.txtErrorsFound)
        Me.Controls.Add(Me.tabPointPerf)
        Me.Controls.Add(Me.gridPerfErrors)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "eRCM Viewer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.pnl2StgSpecialMode.ResumeLayout(False)
        Me.gbMonitoringData.ResumeLayout(False)
        Me.pnlUnitDiag.ResumeLayout(False)
        Me.mnuQuickCommonItems.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.tabPerfDevices.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.pnlAdButtons.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.pnlAutomationControl.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.tabCurves.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.mnuLSOptions.ResumeLayout(False)
        Me.mnuVVPOptions.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tabPointPerf.ResumeLayout(False)
        CType(Me.pbAboutProSIm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPerfErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFileEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVVPOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridStages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUnitDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCylinders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdsPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NorletecPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridThrows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
