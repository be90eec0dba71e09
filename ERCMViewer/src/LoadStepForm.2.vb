' Connects the load-step form's controls to the shared calculation kernel in PlotHelpers.Kernel.
' Live pressures from the main form are copied into the stage controls and sent to the kernel,
' with forced live-pressure mode switched on only while they are processed. The resulting load,
' flow and torque are then written back to the main form. Offline safe-pressure limits are
' computed under a similar enable/disable bracket. Most input handlers simply rerun
' RecalculateLoadSteps.
Imports UnitConversion

Partial Public Class LoadStepForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These unit names hold either the viewer's current units or the fixed psiG, MMscfd and HP
    ''' defaults, as set by OnUseViewerUnitsChanged.
    ''' </summary>
    Private _pressureUnit As String

    Private _flowUnit As String

    Private _powerUnit As String

    ''' <summary>
    ''' While False, toggling the units checkbox only stores the unit names, without rebuilding the
    ''' grid columns or recalculating.
    ''' </summary>
    Private _isInitialized As Boolean

    ''' <summary>
    ''' Stage 1 suction comes from ucOptCond0. The last stage's discharge control, named ucStgPd
    ''' plus NumberOfStages (for example ucStgPd2 on a two-stage unit), is overwritten with
    ''' ucOptCond1. Every stage's discharge control is then read into the kernel, so intermediate
    ''' stages keep their entered values.
    ''' </summary>
    Private Sub PushLivePressuresToEngine()
        With PlotHelpers.Kernel
            StageSuctionPressure1.ReturnValue = MainForm.ucOptCond0.ReturnValue
            Dim stageControl As UnitConvert = PlotHelpers.FindControlByName(TabPage4, "ucStgPd" & .NumberOfStages)
            stageControl.ReturnValue = MainForm.ucOptCond1.ReturnValue
            ' Forced live pressures stay on only around ProcessLivePressures and are turned off
            ' again before the single-point results are read.
            .SetForceLivePressures(1)
            .SetLiveStageSuctPress(1, CDbl(StageSuctionPressure1.ReturnValue))
            For i As Integer = 1 To .NumberOfStages
                stageControl = PlotHelpers.FindControlByName(TabPage4, "ucStgPd" & i)
                .SetLiveStageDischPress(i, CDbl(stageControl.ReturnValue))
            Next
            .ProcessLivePressures()
            ' Only 0 and 1 are handled; any other result leaves the label's previous text.
            Select Case .GetLivePressuresBeingUsed()
                Case 0
                    lblLivePressUsed.Text = "0-No"
                Case 1
                    lblLivePressUsed.Text = "1-Yes"
            End Select

            lblLoadStep.Text = .GetLivePressuresApparentLS()
            .SetForceLivePressures(0)
            MainForm.ucLoad.ReturnValue = CSng(.ACI_SinglePointUnitBHP())
            ' Each result is copied to its paired second control so both displays show the same
            ' figure.
            MainForm.ucLoad2.ReturnValue = MainForm.ucLoad.ReturnValue
            MainForm.ucFlow.ReturnValue = CSng(.ACI_SinglePointUnitFlow())
            MainForm.ucFlow2.ReturnValue = MainForm.ucFlow.ReturnValue
            MainForm.ucTorque.ReturnValue = CSng(.ACI_TorquePoint(.ACI_SinglePointUnitBHP()) * 100)
            MainForm.ucTorque2.ReturnValue = MainForm.ucTorque.ReturnValue
            MainForm.RefreshResults(True)
        End With
    End Sub

    Private Sub UpdateOfflineSafePressures()
        ' When the box is unchecked, all eight limits show zero and the kernel is not called.
        If Not chkShowOfflinePressureRanges.Checked Then
            ucMinPs1.ReturnValue = 0.0F
            ucMaxPs1.ReturnValue = 0.0F
            ucMinPd1.ReturnValue = 0.0F
            ucMaxPd1.ReturnValue = 0.0F
            ucMinPs2.ReturnValue = 0.0F
            ucMaxPs2.ReturnValue = 0.0F
            ucMinPd2.ReturnValue = 0.0F
            ucMaxPd2.ReturnValue = 0.0F
        Else
            ' Offline safety calculations are enabled only while the limits are found and read,
            ' then switched off.
            PlotHelpers.Kernel.SetAllowOfflineSafetyCalcs(1)
            PlotHelpers.Kernel.FindOfflineSafePressureLimits()
            ucMinPs1.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMinSafePs1())
            ucMaxPs1.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMaxSafePs1())
            ucMinPd1.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMinSafePd1())
            ucMaxPd1.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMaxSafePd1())
            ucMinPs2.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMinSafePs2())
            ucMaxPs2.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMaxSafePs2())
            ucMinPd2.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMinSafePd2())
            ucMaxPd2.ReturnValue = CSng(PlotHelpers.Kernel.OfflineMaxSafePd2())
            PlotHelpers.Kernel.SetAllowOfflineSafetyCalcs(0)
        End If
    End Sub

    Private Sub OnOfflineRangesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowOfflinePressureRanges.Click
        UpdateOfflineSafePressures()
    End Sub

    Private Sub OnShutDownAvoidOptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbShutDownAvoidOpt.SelectedIndexChanged
        ' Val reads the leading number of the combo text, so an entry beginning with 4 or higher
        ' shows the field suction pressure input. Text with no leading number gives 0 and hides
        ' it.
        lblFieldPs.Visible = (Val(cmbShutDownAvoidOpt.Text) >= 4.0#)
        ucFieldPs.Visible = (Val(cmbShutDownAvoidOpt.Text) >= 4.0#)
        RecalculateLoadSteps()
    End Sub

    Private Sub OnPressureInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ucFieldPs.Leave
        RecalculateLoadSteps()
    End Sub

    Private Sub OnSpeedInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbLSvsRPMMode.SelectedIndexChanged
        RecalculateLoadSteps()
    End Sub

    Private Sub OnRatingInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ucLSvsRPMBlockSize.Leave
        RecalculateLoadSteps()
    End Sub

    Private Sub OnStageInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbIncrements.SelectedIndexChanged
        RecalculateLoadSteps()
    End Sub

    Private Sub OnLimitInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMaxLoadChng.SelectedIndexChanged
        RecalculateLoadSteps()
    End Sub

    Private Sub OnAutoDriverMaxLoadChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ucAutoDriverMaxLoad.Leave
        ' A zero or negative entry is rejected by restoring MainForm.temp_DriverMaxLoad, and the
        ' kernel is left unchanged.
        If ucAutoDriverMaxLoad.ReturnValue <= 0.0F Then
            ucAutoDriverMaxLoad.ReturnValue = MainForm.temp_DriverMaxLoad
        Else
            MainForm.ucMaxDriverLoad.ReturnValue = ucAutoDriverMaxLoad.ReturnValue
            PlotHelpers.Kernel.ACI_SetEngineDataDriverBHP(CDbl(ucAutoDriverMaxLoad.ReturnValue))
            ' The frame rated torque from ucOptCond9 is scaled by 0.01. The maximum allowed BHP is
            ' then recomputed at the current RPM, after the driver BHP and torque have been set.
            PlotHelpers.Kernel.ACI_SetFrameRatedTorque(MainForm.ucOptCond9.ReturnValue * 0.01)
            PlotHelpers.Kernel.ACI_SetFrameMaxAllowedBHP(PlotHelpers.Kernel.ACI_FindMaxAllowedBHP(PlotHelpers.Kernel.ACI_CurrentRPM()))
            MainForm.ucMaxAllowedLoad.ReturnValue = CSng(PlotHelpers.Kernel.ACI_FrameMaxAllowedBHP())
            MainForm.OnCurveMouseMove()
        End If
    End Sub

    Private Sub OnPointPerformanceClick(ByVal sender As Object, ByVal e As EventArgs) Handles cmdProcessLiveIntPress.Click
        ' One-stage units only get a message and nothing is pushed.
        If PlotHelpers.Kernel.NumberOfStages = 1 Then
            Dim msgBox As New ACI_Message_Box.ACIMsgBox()
            msgBox.Display("This feature is not available for 1-stage units.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
        Else
            ' The main form's point-performance tab is switched to index 2 before the results are
            ' written to it.
            MainForm.tabPointPerf.SelectedIndex = 2
            PushLivePressuresToEngine()
        End If
    End Sub

    Private Sub OnUseViewerUnitsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUseViewerUnits.CheckedChanged
        If chkUseViewerUnits.Checked Then
            _pressureUnit = PlotHelpers.PressureUnit
            _flowUnit = PlotHelpers.FlowRateUnit
            _powerUnit = PlotHelpers.PowerUnit
        Else
            _pressureUnit = "psiG"
            _flowUnit = "MMscfd"
            _powerUnit = "HP"
        End If
        ' Before initialization, only the unit names are stored.
        If _isInitialized Then
            ConfigureGridColumns()
            RecalculateLoadSteps()
        End If
    End Sub

    Private Sub OnExpressModeFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form clears the express-mode menu check on the main form.
        MainForm.mnueRCMExpressMode.Checked = False
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on a change of the next-step safe-neighborhood
    ''' selection.
    ''' </summary>
    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs) Handles cmbNextStepSafeNeighborhood.SelectedIndexChanged
        RecalculateLoadSteps()
    End Sub

End Class
