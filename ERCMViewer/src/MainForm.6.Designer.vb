Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuSafeStartupTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaintainInterstage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaxMinFixedPSPD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitRunnability As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLSSafety As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnitOpRobust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLSCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPulsationEffects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptimumLS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAxisScaling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdjustMinMaxRanges As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResetY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRescaleY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muModelInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMiscUnitInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowGasAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMiscOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplaySafetyCushion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManualStageData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurveOpts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurveThickness As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThinCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNormalCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThickCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetMinTorque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurveSmear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNoClipCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGenOpts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCaptureViewerWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetStartupView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlUnitDiag As System.Windows.Forms.Panel
    Friend WithEvents mnuAutomationRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gbMonitoringData As System.Windows.Forms.GroupBox
    Friend WithEvents lblOPCLoadInfoCurrLS As System.Windows.Forms.Label
    Friend WithEvents lblOPCDataLS As System.Windows.Forms.Label
    Friend WithEvents lblOPCDataFlow As System.Windows.Forms.Label
    Friend WithEvents ucLoadInfo1 As UnitConversion.UnitConvert
End Class
