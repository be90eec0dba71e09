Partial Class CrankAnalysisForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents scrollCrankOffset As System.Windows.Forms.HScrollBar
    Friend WithEvents lblCrankAngle As System.Windows.Forms.Label
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents radioPTCard As System.Windows.Forms.RadioButton
    Friend WithEvents radioPVCard As System.Windows.Forms.RadioButton
    Friend WithEvents chkCE As System.Windows.Forms.CheckBox
    Friend WithEvents chkHE As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ucYCrossHair As UnitConversion.UnitConvert
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ucXCrossHair As UnitConversion.UnitConvert
    Friend WithEvents cmdPlotOptions As System.Windows.Forms.Button
    Friend WithEvents scrollCylNum As System.Windows.Forms.HScrollBar
    Friend WithEvents lblCylNum As System.Windows.Forms.Label
    Friend WithEvents lblYAxisTitle As System.Windows.Forms.Label
    Friend WithEvents pbCurves As System.Windows.Forms.PictureBox
    Friend WithEvents lblYAxis3 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis2 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis1 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis0 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis4 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis4 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis3 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis2 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis1 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis0 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPrintGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRawData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblXAxisTitle As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblInvalidOptCond As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblBlankThrow As System.Windows.Forms.Label
    Friend WithEvents gbDynamicAnalysis As System.Windows.Forms.GroupBox
    Friend WithEvents ucDynAnalysis11 As UnitConversion.UnitConvert
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ucDynAnalysis10 As UnitConversion.UnitConvert
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ucDynAnalysis9 As UnitConversion.UnitConvert
    Friend WithEvents Label20 As System.Windows.Forms.Label

End Class
