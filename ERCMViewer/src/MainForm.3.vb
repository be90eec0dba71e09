' Part of the MainForm window class: it declares fields for controls and menu items, including
' labels, panels, combo boxes, a grid with two text columns, a list box, a check box, a button,
' menu items and several UnitConversion.UnitConvert controls. Each field is Friend WithEvents, so
' code in the same assembly can reach it. Methods with a Handles clause naming a field get
' connected to its events whenever that field is assigned. Every field is Nothing until some code
' assigns it.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblOPCDataLoad As System.Windows.Forms.Label
    ''' <summary>
    ''' The UnitConversion.UnitConvert fields use the same WithEvents rules as the standard
    ''' controls. Handlers for them attach only while a field holds an instance.
    ''' </summary>
    Friend WithEvents ucLoadInfo0 As UnitConversion.UnitConvert
    Friend WithEvents ucTorque2 As UnitConversion.UnitConvert
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ucFlow2 As UnitConversion.UnitConvert
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ucLoad2 As UnitConversion.UnitConvert
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblOtherIssues As System.Windows.Forms.Label
    Friend WithEvents lblPinRev As System.Windows.Forms.Label
    Friend WithEvents lblRodLoads As System.Windows.Forms.Label
    Friend WithEvents lblHighPressRatio As System.Windows.Forms.Label
    Friend WithEvents lblLowPressRatio As System.Windows.Forms.Label
    Friend WithEvents lblLowVE As System.Windows.Forms.Label
    Friend WithEvents lblHighTd As System.Windows.Forms.Label
    Friend WithEvents lblHighPd As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmbMaxLoadChng As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaxLoadChng As System.Windows.Forms.Label
    Friend WithEvents cmbIncrements As System.Windows.Forms.ComboBox
    Friend WithEvents lblMinLoadFlowInc As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a different grid to Grid1 detaches Handles-based handlers from the old grid and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblY2Axis2 As System.Windows.Forms.Label
    Friend WithEvents lblY2Axis3 As System.Windows.Forms.Label
    Friend WithEvents lblY2Axis4 As System.Windows.Forms.Label
    Friend WithEvents lblY2Axis5 As System.Windows.Forms.Label
    Friend WithEvents lblY2Axis1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The six lblY2Axis labels are numbered 0 to 5 but declared out of order. Field order has no
    ''' effect on behaviour.
    ''' </summary>
    Friend WithEvents lblY2Axis0 As System.Windows.Forms.Label
    Friend WithEvents cmbNxtLSBasedOn As System.Windows.Forms.ComboBox
    Friend WithEvents lblNextLSBasis As System.Windows.Forms.Label
    Friend WithEvents lblVVCPHeightAdjust As System.Windows.Forms.Label
    Friend WithEvents pnlAutomationControl As System.Windows.Forms.Panel
    Friend WithEvents mnueRCMExpressMode As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These fields hold grid column objects, so code can use them directly instead of looking
    ''' columns up by index.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ucAutoDriverMaxLoad As UnitConversion.UnitConvert
    Friend WithEvents lblAutoMaxDriverLoad As System.Windows.Forms.Label
    Friend WithEvents lstLSDisplay As System.Windows.Forms.ListBox
    Friend WithEvents mnuSimpleLSList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadFlowAdjMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkDisableStartUpErrors As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents mnuResizeWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindowSize0 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The short type name here is the same ToolStripMenuItem type as on the line above. It
    ''' resolves through an import of System.Windows.Forms.
    ''' </summary>
    Friend WithEvents mnuWindowSize1 As ToolStripMenuItem
End Class
