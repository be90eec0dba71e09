' Holds designer-declared controls for the main form and the handler that runs when the form
' closes. Closing resets the form and closes the SQLite connection. If _saveOnClose is set, it
' also disconnects the live monitor. It then closes the other open forms and deletes temporary
' files whose names start with "ecu".
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports rpn.calc2
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuSafeStartup2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPowerperThrowMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSensitivityChk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickCommonItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuQuickeRCMExpressMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickLoadMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickFlowMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickSafeStartUpMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickLSSafetyMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickMaxUtilMap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickAllowSmearCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaxLSNumChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFlowRates2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaxTorqueRatedSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ucFieldPs As UnitConversion.UnitConvert
    Friend WithEvents lblFieldPs As System.Windows.Forms.Label
    Friend WithEvents cmbShutDownAvoidOpt As System.Windows.Forms.ComboBox
    Friend WithEvents lblShutDownAvoidOpt As System.Windows.Forms.Label
    Friend WithEvents ucLSvsRPMBlockSize As UnitConversion.UnitConvert
    Friend WithEvents cmbLSvsRPMMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents mnuLivePressures As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' When True, closing the form also disconnects the live monitor.
    ''' </summary>
    Private _saveOnClose As Boolean
    ''' <summary>
    ''' SQLite connection that the closing handler shuts.
    ''' </summary>
    Dim _database As SQLiteConnection

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' ResetForm runs while the connection is still open, before the Close call below.
        ResetForm()
        _database.Close()
        If _saveOnClose = True Then
            PlotHelpers.LiveMonitor.Disconnect()
        End If
        'close any forms open on the panel
        Dim formnum As Integer
        ' The loop counts down because closing a form removes it from OpenForms and shifts the
        ' later indices. With 3 open forms it closes index 2, then index 1. It stops at 1, so
        ' index 0, typically this main form, is left to finish its own close.
        For formnum = Application.OpenForms.Count - 1 To 1 Step -1
            Application.OpenForms.Item(formnum).Close()
        Next
        ' Any exception, such as a locked file, is swallowed so that closing still completes.
        Try
            Dim delFiles() As String
            ' Matches every file in the temp folder whose name begins with "ecu".
            delFiles = IO.Directory.GetFiles(IO.Path.GetTempPath, "ecu*")
            Dim i As Integer
            ' An empty array has an upper bound of -1, so the loop body never runs.
            For i = 0 To delFiles.GetUpperBound(0)
                ' An exception here ends the loop, so files after the failing one are not deleted.
                IO.File.Delete(delFiles(i))
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
