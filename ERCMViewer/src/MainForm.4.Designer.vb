Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuLoadViewerFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents timerOPC As System.Windows.Forms.Timer
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblDriverDerateInUse As System.Windows.Forms.Label
    Friend WithEvents ucOptCond9 As UnitConversion.UnitConvert
    Friend WithEvents lblAmbientTemp As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ucOptCond3 As UnitConversion.UnitConvert
    Friend WithEvents ucOptCond10 As UnitConversion.UnitConvert
    Friend WithEvents lblTorque As System.Windows.Forms.Label
    Friend WithEvents ucOptCond8 As UnitConversion.UnitConvert
    Friend WithEvents lblOptTs2 As System.Windows.Forms.Label
    Friend WithEvents lblOptTs6 As System.Windows.Forms.Label
    Friend WithEvents ucOptCond4 As UnitConversion.UnitConvert
    Friend WithEvents lblOptTs3 As System.Windows.Forms.Label
    Friend WithEvents lblOptTs1 As System.Windows.Forms.Label
    Friend WithEvents ucOptCond2 As UnitConversion.UnitConvert
    Friend WithEvents ucOptCond5 As UnitConversion.UnitConvert
    Friend WithEvents lblOptSpeed As System.Windows.Forms.Label
    Friend WithEvents lblOptTs4 As System.Windows.Forms.Label
    Friend WithEvents ucOptCond1 As UnitConversion.UnitConvert
    Friend WithEvents lblOptPs As System.Windows.Forms.Label
    Friend WithEvents ucOptCond6 As UnitConversion.UnitConvert
    Friend WithEvents lblOptPd As System.Windows.Forms.Label
    Friend WithEvents ucOptCond7 As UnitConversion.UnitConvert
    Friend WithEvents lblOptTs5 As System.Windows.Forms.Label
    Friend WithEvents ucOptCond0 As UnitConversion.UnitConvert
    Friend WithEvents lblNoAutoVVPsFound As System.Windows.Forms.Label
End Class
