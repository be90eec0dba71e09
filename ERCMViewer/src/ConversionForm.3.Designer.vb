Partial Class ConversionForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SeriesConverter21 As UnitConversion.UnitConvert
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SeriesConverter3 As UnitConversion.UnitConvert
    Friend WithEvents SeriesConverter4 As UnitConversion.UnitConvert
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SeriesConverter5 As UnitConversion.UnitConvert
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SeriesConverter6 As UnitConversion.UnitConvert
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ucMinTorque As UnitConversion.UnitConvert
    Friend WithEvents Label23 As System.Windows.Forms.Label

    Friend WithEvents ucMaxTorque As UnitConversion.UnitConvert
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ucTorqueInc As UnitConversion.UnitConvert
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lstItems As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkErrorNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutomationItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkBetaFormat As System.Windows.Forms.CheckBox
    Friend WithEvents chkSuppressNOGs As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSetFileName As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdListOptions As System.Windows.Forms.Button
    Friend WithEvents mnuLstOpts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuChkAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUnchkAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDefaults As System.Windows.Forms.ToolStripMenuItem
End Class
