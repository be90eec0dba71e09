Partial Public Class MainForm

    Private iOpcItemCount As Integer

    Private Sub ShowToolDialog(dlg As Form)
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OpenPrintPreview(sender As Object, e As EventArgs) Handles mnuPrintGraph.Click
        ' The preview copies the curve tab's graph and axis labels, which exist once that tab is drawn.
        tabPointPerf.SelectedIndex = 1
        Dim frm As New CurvePrintForm()
        frm.ShowDialog(Me)
    End Sub

    Private Sub OpenMultipointReport(sender As Object, e As EventArgs) Handles mnuGenerateMPRep.Click
        ' While checked, a bad point's report line carries the full error text (MainForm.10.vb).
        mnuGenerateMPRep.Checked = True
        ShowToolDialog(New MultiPointReportForm())
        mnuGenerateMPRep.Checked = False
    End Sub

    Private Sub OpenMultipointLoadStepReport(sender As Object, e As EventArgs) Handles mnuGenerateMPRepDefLS.Click
        ShowToolDialog(New MultipointLoadStepForm())
    End Sub

    Private Sub OpenFullMapCoverage(sender As Object, e As EventArgs) Handles mnuFullMapCoverage.Click
        Dim dlg As New FlowMapForm()
        ' Runs after the form's own Load, which selects plot type 0.
        AddHandler dlg.Load, Sub() dlg.cmbPlotType.SelectedIndex = 1
        ShowToolDialog(dlg)
    End Sub

    Private Sub OpenLimitErrorsOptions(sender As Object, e As EventArgs) Handles mnuGenOpts.Click
        Dim dlg As New LimitErrorsForm()
        dlg.cmdContinue.DialogResult = DialogResult.OK
        ShowToolDialog(dlg)
    End Sub

    Private Sub ShowAutomationPanel(sender As Object, e As EventArgs) Handles mnuAutomation.Click
        If PlotHelpers.AutomationPanel.IsDisposed Then PlotHelpers.AutomationPanel = New AutomationControlForm()
        ' Label3 is the designer's note that the panel is also on the main screen.
        PlotHelpers.AutomationPanel.Label3.Visible = False
        PlotHelpers.AutomationPanelOpen = True
        PlotHelpers.AutomationPanel.Show(Me)
        PlotHelpers.AutomationPanel.Activate()
    End Sub

    Private Sub CheckForUpdate(sender As Object, e As EventArgs) Handles mnuUpdate.Click
        AutomaticUpdater1.ForceCheckForUpdate()
    End Sub

    Private Sub ToggleProSimTableFile(sender As Object, e As EventArgs) Handles mnuUseProSimTableFile.Click
        chkUseThermoTableFile.Checked = Not chkUseThermoTableFile.Checked
        mnuUseProSimTableFile.Checked = chkUseThermoTableFile.Checked
    End Sub

End Class
