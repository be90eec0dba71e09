Partial Class CurvePrintForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents mnuPrintLSInfo As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuClose As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuSettings As ToolStripMenuItem
    Friend WithEvents mnuScreenShot As ToolStripMenuItem
    Friend WithEvents HelpMenuItem As ToolStripMenuItem
    Friend WithEvents pnlPrintArea As Panel
    Friend WithEvents lblUnclipped As Label
    Friend WithEvents lblUserMsg As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pbCurves As PictureBox
    Friend WithEvents lblXAxis4 As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblYAxis2 As Label
    Friend WithEvents lblOptCond As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblUnitName As Label
    Friend WithEvents lblYAxisTitle As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblYAxis0 As Label
    Friend WithEvents lblXAxisTitle As Label
    Friend WithEvents lblYAxis1 As Label
    Friend WithEvents lblXAxis1 As Label
    Friend WithEvents lblYAxis3 As Label
    Friend WithEvents lblXAxis3 As Label
    Friend WithEvents lblYAxis5 As Label
    Friend WithEvents lblXAxis2 As Label
    Friend WithEvents lblYAxis4 As Label
    Friend WithEvents lblXAxis5 As Label
    Friend WithEvents lblXAxis0 As Label
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Private WithEvents WindowResizer As New FormResizer2
End Class
