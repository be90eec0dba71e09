Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintPointReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintLoadStepDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGenerateMPRep As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGeneratePerfDataFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGenerateSynerGEE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFile9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlaces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentPlace9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMapsTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlots As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents mnuCompRes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPVPTPlots As System.Windows.Forms.ToolStripMenuItem
End Class
