' Declares more of the main form's control fields: menu items, timers, buttons, tab pages, a grid,
' a text box, a check box and unit-conversion controls. Each field is WithEvents, so any method in
' the class with a Handles clause naming one of them is attached to whatever control the field
' currently holds; assigning a new instance moves those handlers to it.
Imports System.Math
Imports rpn
Imports System.Data.SQLite
Imports System.Threading


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuPointReportCases As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVersionNotes As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so handlers for this timer and the one
    ''' below may update these controls directly.
    ''' </summary>
    Friend WithEvents timerAds As System.Windows.Forms.Timer
    Friend WithEvents pnlAdButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdNextAd As System.Windows.Forms.Button
    Friend WithEvents cmdPrevAd As System.Windows.Forms.Button
    Friend WithEvents timerAdsPaused As System.Windows.Forms.Timer
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These menu items are independent fields, and nothing in their declarations ties their
    ''' checked states together.
    ''' </summary>
    Friend WithEvents mnuPointsperCurve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurvePointsAuto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurvePoints100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurvePoints50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurvePoints25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGenerateProSimThermoFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUseProSimTableFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkUseThermoTableFile As System.Windows.Forms.CheckBox
    Friend WithEvents gridStages As System.Windows.Forms.DataGridView
    Friend WithEvents txtFileInfo As System.Windows.Forms.TextBox
    Friend WithEvents mnuStagingAndTds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneralizedHeatContent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTuningCoeffEffectMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowNextStepUpDownSequence As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declaring the fields does not parent TabPage8 and TabPage9 to this TabControl; that is set
    ''' wherever the controls are built.
    ''' </summary>
    Friend WithEvents tabPerfDevices As System.Windows.Forms.TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The numeric suffixes here are out of order and skip 2 and 5; each field is used only by its
    ''' own name, so declaration order has no runtime effect.
    ''' </summary>
    Friend WithEvents ucPerfVarDevice1 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice3 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice6 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice7 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice4 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice10 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice9 As UnitConversion.UnitConvert
    Friend WithEvents ucPerfVarDevice8 As UnitConversion.UnitConvert
End Class
