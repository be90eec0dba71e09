Partial Class CrankAnalysisForm
    Inherits System.Windows.Forms.Form

	Friend WithEvents ucDynAnalysis8 As UnitConversion.UnitConvert
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis7 As UnitConversion.UnitConvert
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis6 As UnitConversion.UnitConvert
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis5 As UnitConversion.UnitConvert
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis4 As UnitConversion.UnitConvert
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis3 As UnitConversion.UnitConvert
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis2 As UnitConversion.UnitConvert
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis1 As UnitConversion.UnitConvert
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents ucDynAnalysis0 As UnitConversion.UnitConvert
	Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCrankAngleOffset As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HSDynAnalysis7 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis6 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis5 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis4 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis3 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis2 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis1 As System.Windows.Forms.HScrollBar
    Friend WithEvents HSDynAnalysis0 As System.Windows.Forms.HScrollBar
End Class
