' Holds the main window's controls, menus, file dialogs and timers as fields of a Windows Forms
' form. Each field is declared WithEvents, so any method in this class with a Handles clause
' naming it is connected to its events whenever the field is assigned, and disconnected when it is
' reassigned. Friend access lets other code in the same assembly reach these fields directly.
' Every field holds Nothing until it is assigned.
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbCurves As System.Windows.Forms.PictureBox
    Friend WithEvents txtErrorsFound As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The control type comes from the wyDay.Controls library rather than System.Windows.Forms, so
    ''' this form needs that library referenced.
    ''' </summary>
    Friend WithEvents AutomaticUpdater1 As wyDay.Controls.AutomaticUpdater
    Friend WithEvents NorletecPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblNotForSale As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblCurveWarning As System.Windows.Forms.Label
    Friend WithEvents lblVerifiedCurves As System.Windows.Forms.Label
    ''' <summary>
    ''' A ContextMenuStrip only shows when it is attached to a control or shown in code, and the
    ''' ToolStripMenuItem fields below are plain fields until they are placed on a menu.
    ''' </summary>
    Friend WithEvents mnuVVPOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAutoSetVVPs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVVPHints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSyncOpts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDontSyncVVPs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSyncStageVVPs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSyncAllVVPs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSafetyCushion0 As System.Windows.Forms.Label
    Friend WithEvents lblSafetyCushion1 As System.Windows.Forms.Label
    Friend WithEvents txtOPCItemValue As System.Windows.Forms.TextBox
    Friend WithEvents cmbRelHumid As System.Windows.Forms.ComboBox
    Friend WithEvents lblRelHumid As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuOPCServerScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetupMonitoring As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivateMonitoring As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A CheckedListBox keeps a checked state for each item alongside its selection, so code must
    ''' read the checked items separately from the selected item.
    ''' </summary>
    Friend WithEvents lstLoadSteps As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so Tick handlers can update controls
    ''' directly, but a long handler stalls the window.
    ''' </summary>
    Friend WithEvents timerDemo As System.Windows.Forms.Timer
    Friend WithEvents OLDtimerAds As System.Windows.Forms.Timer
    Friend WithEvents lblOffline As System.Windows.Forms.Label
    Friend WithEvents AdsPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents txtUnitInfo As System.Windows.Forms.TextBox
    Friend WithEvents cmdLSOptions As System.Windows.Forms.Button
    Friend WithEvents mnuLSOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuLSToggle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetUnitsOfMeasure As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The status bar labels are declared from 5 down to 0, but field order has no effect on
    ''' layout.
    ''' </summary>
    Friend WithEvents lblStatusBar5 As System.Windows.Forms.Label
    Friend WithEvents lblStatusBar4 As System.Windows.Forms.Label
    Friend WithEvents lblStatusBar3 As System.Windows.Forms.Label
    Friend WithEvents lblStatusBar2 As System.Windows.Forms.Label
    Friend WithEvents lblStatusBar1 As System.Windows.Forms.Label
    Friend WithEvents lblStatusBar0 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lblUnsafeOpPoint As System.Windows.Forms.Label

End Class
