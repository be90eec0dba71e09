' Drives the main window's status-bar markers and its menu commands. UpdateStatusBarLabels hides
' all six markers, works out each map's fraction of full scale from unit-convert controls or
' kernel values, and passes each fraction to PositionStatusLabel, which moves and shows only the
' markers whose fraction is in range. Most menu handlers open a modal dialog, then either reapply
' unit settings and clear PlotHelpers.HasData, or re-mark the visible operating conditions through
' MarkVisibleOperatingConditions. The load-step selection and valve device handlers push changes
' into PlotHelpers.Kernel and redraw the curves. The form flags _isLoading, _isReportEnabled and
' _suppressDeviceUpdate decide whether that work runs.
Option Strict Off
Option Explicit On

Imports UnitConversion

Partial Public Class MainForm
    Inherits Form

#Region "Status bar"

    ''' <summary>
    ''' All six markers are hidden first because PositionStatusLabel only ever sets Visible to True.
    ''' Any map whose fraction falls outside (0,1] therefore stays hidden after this pass.
    ''' </summary>
    Private Sub UpdateStatusBarLabels()
        lblStatusBar0.Visible = False
        lblStatusBar1.Visible = False
        lblStatusBar2.Visible = False
        lblStatusBar3.Visible = False
        lblStatusBar4.Visible = False
        lblStatusBar5.Visible = False

        Dim PerFull As Single

        'Torque map
        PerFull = CSng(ucTorque.ReturnValue * 0.01)
        ' ucTorque.ReturnValue is treated as a percentage, so a value of 75 becomes 0.75 of the
        ' bar width.
        PositionStatusLabel(0, PerFull)

        ' lblUnsafeOpPoint is displayed with red warning triangle when BHP > max allowed load or when an error occurs
        PerFull = ucMaxAllowedLoad.ReturnValue
        ' From here PerFull holds the maximum allowed load. It is used for the warning test and
        ' then as the denominator of the load fraction.
        Dim BHP As Single = CType(PlotHelpers.Kernel.ACI_SinglePointUnitBHP(), Single)
        ' Any nonzero error count from ACI_ErrorsFound turns the warning on. Or evaluates both
        ' sides, so BHP is still compared when errors are present.
        lblUnsafeOpPoint.Visible = CDec(PlotHelpers.Kernel.ACI_ErrorsFound()) <> 0 Or BHP > PerFull

        'Load map
        If PerFull <= 0 Then
            ' A zero or negative maximum gives a fraction of 0, which PositionStatusLabel rejects.
            ' The load marker stays hidden and no division by zero happens.
            PerFull = 0
        Else
            ' Example: a load of 900 against a maximum of 1200 gives 0.75.
            PerFull = ucLoad.ReturnValue / PerFull
        End If
        PositionStatusLabel(1, PerFull)

        'Speed map
        PerFull = CSng(PlotHelpers.Kernel.RatedSpeed)
        ' Current RPM is divided by rated speed, so 900 rpm at a rated 1200 gives 0.75. A rated
        ' speed of zero or less leaves the marker hidden.
        If PerFull <= 0 Then
            PerFull = 0
        Else
            PerFull = CSng(PlotHelpers.Kernel.ACI_CurrentRPM() / PerFull)
        End If
        PositionStatusLabel(2, PerFull)

        'Isentropic Efficiency map
        PerFull = CSng(ucIsenEff.ReturnValue * 0.01)
        ' Isentropic efficiency is read as a percentage and scaled to a fraction in the same way
        ' as torque.
        PositionStatusLabel(3, PerFull)

        'Single point map
        PerFull = CSng(PlotHelpers.TotalPower / 180)
        ' TotalPower is divided by the fixed divisor 180, so a total of 90 places the marker at
        ' 0.5.
        PositionStatusLabel(4, PerFull)

        'Volumetric Eff map
        PerFull = CSng(PlotHelpers.TotalFlow * 0.01)
        ' TotalFlow is read as a percentage, so 40 gives 0.4.
        PositionStatusLabel(5, PerFull)

    End Sub

    ''' <summary>
    ''' MapIndex selects one of the six markers from 0 to 5. Any other index changes nothing.
    ''' </summary>
    Private Sub PositionStatusLabel(ByVal MapIndex As Integer, ByVal Map_PI As Single)
        Dim Offset As Integer
        Dim Position As Single

        ' Fractions above 1, or at or below 0, return without touching the marker, so it keeps the
        ' hidden state set by the caller.
        If Map_PI > 1.0F Or Map_PI <= 0.0F Then Exit Sub

        ' The marker is drawn 8 pixels left of the computed point. Below 0.03 it is not shifted,
        ' so a marker near the start of the bar is not pushed left of the bar.
        If Map_PI >= 0.03 Then
            Offset = 8
        Else
            Offset = 0
        End If

        ' Position is in pixels from the bar's left edge. Example: a 200-pixel bar at 0.75 gives
        ' 150, and the marker's X becomes the bar's X plus 142.
        Position = pbStatus.Width * Map_PI
        Select Case MapIndex
            Case 0
                lblStatusBar0.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar0.Location.Y)
                lblStatusBar0.Visible = True
            Case 1
                lblStatusBar1.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar1.Location.Y)
                lblStatusBar1.Visible = True
            Case 2
                lblStatusBar2.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar2.Location.Y)
                lblStatusBar2.Visible = True
            Case 3
                lblStatusBar3.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar3.Location.Y)
                lblStatusBar3.Visible = True
            Case 4
                lblStatusBar4.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar4.Location.Y)
                lblStatusBar4.Visible = True
            Case 5
                lblStatusBar5.Location = New Point(CInt(pbStatus.Location.X + Position - Offset), lblStatusBar5.Location.Y)
                lblStatusBar5.Visible = True
        End Select

    End Sub

#End Region

#Region "Menus and devices"

    ''' <summary>
    ''' Every dialog handler in this region follows the same pattern: show the dialog modally, then
    ''' refresh the form according to PlotHelpers.HasData.
    ''' </summary>
    Private Sub OnOperatingConditionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoadTorque.Click
        Dim dlg As New OperatingConditionsDialog()
        dlg.ShowDialog(Me)
        ' When HasData is true after the dialog closes, ApplyUnitSettings runs and the flag is
        ' cleared, so the next dialog starts from false. Otherwise only the visible operating
        ' conditions are re-marked.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while CurrentFileName is empty, that is, when no viewer file has been opened.
    ''' </summary>
    Public Sub MarkVisibleOperatingConditions()
        If PlotHelpers.CurrentFileName <> "" Then
            Dim i As Integer
            Dim uc As UnitConvert
            Dim selectedTab As Integer = tabPointPerf.SelectedIndex

            ' When gas info 0 equals 7, the first tab is selected for the duration of the update.
            ' The tab that was selected before is restored afterwards.
            If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
                tabPointPerf.SelectedIndex = 0
            End If

            _isTagUpdating = False
            ' _isSyncingSelection stays True for the whole recalculation loop and is cleared right
            ' after it.
            _isSyncingSelection = True
            ' The loop counts down from ColumnPadding to 0. Indices 0 to 2 are looked up in
            ' Panel11 and the rest in Panel8. Do...Loop While runs the body at least once.
            i = ColumnPadding
            Do
                If i <= 2 Then
                    uc = CType(PlotHelpers.FindControlByName(Panel11, "ucOptCond" & i), UnitConvert)
                Else
                    uc = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i), UnitConvert)
                End If
                ' Only visible condition controls are tagged "*" and sent through
                ' RecalculateLoadStep. Hidden ones keep their existing tag.
                If uc.Visible Then
                    uc.Tag = "*"
                    RecalculateLoadStep(uc)
                End If
                i -= 1
            Loop While i >= 0
            _isSyncingSelection = False

            If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
                tabPointPerf.SelectedIndex = selectedTab
            End If
        End If
    End Sub

    Private Sub OnOpenFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoadViewerFile.Click
        OpenFileDialog1.Filter = "eRCM Viewer Files (*.rvf2)(*.rvf)|*.rvf2;*.rvf"
        ' The chosen path is stored in CurrentFileName before OpenViewerFile is called, so it is
        ' in place when the file is opened. Cancel leaves the current file unchanged.
        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            PlotHelpers.CurrentFileName = OpenFileDialog1.FileName
            OpenViewerFile()
        End If
    End Sub

    Private Sub OnConfigurationClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCompLoads.Click
        Dim dlg As New ConfigurationDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnResultsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoadDist.Click
        Dim dlg As New ResultsDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnOptionsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoadPerUnitOfFlow.Click
        Dim dlg As New OptionsDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnLoadStepClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIsentropicEff.Click
        Dim dlg As New LoadStepDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnVariablePerformanceClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSizeOfLSChanges.Click
        Dim dlg As New VariablePerformanceDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnAboutClick2(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFlowRates.Click
        Dim dlg As New AboutDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnReportClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDesiredFlowRatesMaps.Click
        Dim dlg As New FlowMapForm()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnConversionClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptimumLS.Click
        Dim dlg As New ConversionDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnFuelModelingClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFuelRates.Click
        ' When all three engine coefficients are zero, a localized message is shown and the
        ' handler exits. In that case the dialog never opens and HasData is not checked.
        If PlotHelpers.Kernel.ACI_EngineDataa0() = 0 And PlotHelpers.Kernel.ACI_EngineDataA1() = 0 And PlotHelpers.Kernel.ACI_EngineDataa2() = 0 Then
            Dim msgBox As New ACI_Message_Box.ACIMsgBox()
            msgBox.Display(PlotHelpers.LocalizedText.GetString("sInvalidFuelModeling"), MsgBoxStyle.OkOnly, "Contoso's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Exit Sub
        End If

        Dim dlg As New FuelModelingDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    ''' <summary>
    ''' Makes the four selection items behave as a radio group. The static isChanging flag blocks
    ''' re-entry, because setting Checked below raises CheckedChanged into this same handler again.
    ''' </summary>
    Private Sub OnLoadSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLSSelectionManual.CheckedChanged, mnuLSSelectionBestLoad.CheckedChanged, mnuLSSelectionBestFlow.CheckedChanged, mnuLSSelectionBestLoadperFlow.CheckedChanged
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Static isChanging As Boolean = False

        If Not isChanging Then
            isChanging = True
            ' The sender's state is captured before all four items are cleared, because clearing
            ' them changes item.Checked.
            Dim isChecked As Boolean = item.Checked

            mnuLSSelectionManual.Checked = False
            mnuLSSelectionBestFlow.Checked = False
            mnuLSSelectionBestLoad.Checked = False
            mnuLSSelectionBestLoadperFlow.Checked = False

            ' Unchecking the current choice falls back to Manual, so exactly one item ends up
            ' checked.
            If Not isChecked Then
                mnuLSSelectionManual.Checked = True
            Else
                item.Checked = True
            End If

            ' Each early exit resets isChanging; otherwise every later change would be ignored.
            If _isLoading Then
                isChanging = False
                Exit Sub
            End If

            If Not _isReportEnabled Then
                isChanging = False
                Exit Sub
            End If

            ' Manual mode re-enables the load-step lists and the device combo. The device control
            ' named by _dragStep is changed only when _dragStep is 0 or more.
            If mnuLSSelectionManual.Checked Then
                lstLoadSteps.Enabled = True
                lstLSDisplay.Enabled = True
                cmbPerfLS_Devices.Enabled = True
                If _dragStep >= 0 Then
                    CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & _dragStep), UnitConvert).Enabled = True
                End If
                ' The bulk active and inactive commands are re-enabled only when the simple list
                ' is off, but they are disabled in every automatic mode.
                If Not mnuSimpleLSList.Checked Then
                    mnuLSAllActive.Enabled = True
                    mnuLSAllInactive.Enabled = True
                    mnuLSCurrOnlyActive.Enabled = True
                    mnuLSToggle.Enabled = True
                End If
            Else
                lstLoadSteps.Enabled = False
                lstLSDisplay.Enabled = False
                cmbPerfLS_Devices.Enabled = False
                If _dragStep >= 0 Then
                    CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & _dragStep), UnitConvert).Enabled = False
                End If
                mnuLSAllActive.Enabled = False
                mnuLSAllInactive.Enabled = False
                mnuLSCurrOnlyActive.Enabled = False
                mnuLSToggle.Enabled = False
                OnCurveMouseMove()
            End If

            ' Mode numbers passed to the kernel: 0 Manual, 1 best load, 2 best flow, 3 best load
            ' per flow.
            If mnuLSSelectionManual.Checked Then
                _loadSearchMode = 0
            ElseIf mnuLSSelectionBestLoad.Checked Then
                _loadSearchMode = 1
            ElseIf mnuLSSelectionBestFlow.Checked Then
                _loadSearchMode = 2
            Else
                _loadSearchMode = 3
            End If

            ' In an automatic mode, clearances, operating conditions (from ucOptCond3, ucOptCond0
            ' and ucOptCond1) and pressures are pushed to the kernel before FindOptimalLoadStep
            ' runs. The step it returns becomes SelectedLoadStep before the curves are redrawn.
            If _loadSearchMode > 0 Then
                PlotHelpers.Kernel.ACI_ImplementLoadStepClrs(1)
                PlotHelpers.Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)
                PlotHelpers.Kernel.ACI_ImplementLoadStepPressures(1)
                PlotHelpers.SelectedLoadStep = PlotHelpers.Kernel.FindOptimalLoadStep(_loadSearchMode, 0, -1)
                RenderCurves(True, False)
                OnCurveMouseMove()
            End If

            isChanging = False
        End If
    End Sub

    Private Sub OnUnitsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSafeStartupTable.Click
        Dim dlg As New UnitsDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub UpdateDeviceValue(ByVal uc As UnitConvert)
        If Not _isLoading Then
            Dim deviceNumber As Integer
            ' The device number comes from the control name. "ucPerfVarDevice10" gives 10 from its
            ' last two characters. "ucPerfVarDevice7" ends in "e7", which parses to 0, so the last
            ' character 7 is used instead.
            Dim index As Integer = CInt(PlotHelpers.ParseFloatOrZero(Strings.Right(uc.Name, 2)))
            If index = 0 Then
                index = CInt(PlotHelpers.ParseFloatOrZero(Strings.Right(uc.Name, 1)))
            End If

            Dim stage As Integer, otherStage As Integer, pos As Integer
            Dim labelText As String
            Dim percent As Single
            Dim lbl As Label = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & index), Label)

            If mnuSyncAllVVPs.Checked Or mnuSyncStageVVPs.Checked Then
                labelText = lbl.Text
                ' The stage is the single digit after the first "S" in the device label, so a
                ' label containing "S2" gives stage 2. A label with no "S" exits before any kernel
                ' update or redraw.
                pos = InStr(labelText, "S")
                If pos = 0 Then Exit Sub
                stage = CInt(Mid(labelText, pos + 1, 1))

                ' index is reused as the loop counter over devices 1 to 10. The source device is
                ' included when it is visible.
                For index = 0 To 9
                    Dim other As UnitConvert = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & (index + 1)), UnitConvert)
                    If other.Visible Then
                        lbl = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & (index + 1)), Label)
                        labelText = lbl.Text
                        pos = InStr(labelText, "S")
                        otherStage = CInt(Mid(labelText, pos + 1, 1))
                        ' And binds tighter than Or, so a device is copied when it is in the same
                        ' stage under stage sync, or under sync-all. In both cases its lock box
                        ' must be unchecked.
                        If (stage = otherStage And mnuSyncStageVVPs.Checked Or mnuSyncAllVVPs.Checked) AndAlso Not CType(PlotHelpers.FindControlByName(TabPage9, "chkLockPerfVarDevice" & (index + 1)), CheckBox).Checked Then
                            other.DisplayValue = uc.DisplayValue
                            pos = CInt(PlotHelpers.ParseFloatOrZero(Strings.Right(other.Name, 2)))
                            If pos = 0 Then
                                pos = CInt(PlotHelpers.ParseFloatOrZero(Strings.Right(other.Name, 1)))
                            End If
                            deviceNumber = pos
                            ' Synced devices convert ReturnValue from "in", while the
                            ' single-device branch converts DisplayValue from
                            ' PlotHelpers.StrokeUnit. The kernel takes a fraction, so 50 percent
                            ' is sent as 0.5.
                            percent = CSng(other.Convert(other.ReturnValue, UnitTypeEnum.TypeStroke, "in", "%"))
                            PlotHelpers.Kernel.ACI_SetVVPPercentOpen(deviceNumber, percent / 100)
                        End If
                    End If
                Next
            Else
                deviceNumber = index
                percent = CSng(uc.Convert(uc.DisplayValue, UnitTypeEnum.TypeStroke, PlotHelpers.StrokeUnit, "%"))
                PlotHelpers.Kernel.ACI_SetVVPPercentOpen(deviceNumber, percent / 100)
            End If

            ' A wait cursor is shown only around RenderCurves. When _suppressDeviceUpdate is set,
            ' the kernel is still updated but nothing is redrawn.
            If Not _suppressDeviceUpdate Then
                Me.Cursor = Cursors.WaitCursor
                RenderCurves(True, False)
                Me.Cursor = Cursors.Default
                pbCurves.Refresh()
                OnCurveMouseMove()
            End If

            ' Reached only when not loading and when no early exit happened, so the label is
            ' hidden after every applied device change.
            lblNoAutoVVPsFound.Visible = False
        End If
    End Sub

    Private Sub OnTolerancesClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIdealLS.Click
        Dim dlg As New TolerancesDialog()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnStrokeClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMaxMinFixedPSPD.Click
        Dim dlg As New FixedPsPdForm()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnDontSyncClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDontSyncVVPs.Click
        ' The three sync items stay mutually exclusive. If a click leaves this item unchecked, it
        ' is checked again so one option always remains selected.
        If mnuDontSyncVVPs.Checked Then
            mnuSyncAllVVPs.Checked = False
            mnuSyncStageVVPs.Checked = False
        Else
            mnuDontSyncVVPs.Checked = True
        End If
    End Sub

    Private Sub OnSyncAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSyncAllVVPs.Click
        ' Same exclusive-choice rule as the other sync items, with sync-all as the chosen item.
        If mnuSyncAllVVPs.Checked Then
            mnuDontSyncVVPs.Checked = False
            mnuSyncStageVVPs.Checked = False
        Else
            mnuSyncAllVVPs.Checked = True
        End If
    End Sub

    Private Sub OnSyncStageClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSyncStageVVPs.Click
        ' Same exclusive-choice rule, with sync-by-stage as the chosen item.
        If mnuSyncStageVVPs.Checked Then
            mnuDontSyncVVPs.Checked = False
            mnuSyncAllVVPs.Checked = False
        Else
            mnuSyncStageVVPs.Checked = True
        End If
    End Sub

    Private Sub OnDeviceLockCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLockPerfVarDevice6.CheckedChanged, chkLockPerfVarDevice3.CheckedChanged, chkLockPerfVarDevice10.CheckedChanged, chkLockPerfVarDevice8.CheckedChanged, chkLockPerfVarDevice5.CheckedChanged, chkLockPerfVarDevice1.CheckedChanged, chkLockPerfVarDevice2.CheckedChanged, chkLockPerfVarDevice4.CheckedChanged, chkLockPerfVarDevice7.CheckedChanged, chkLockPerfVarDevice9.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        ' The suffix after the checkbox name maps to the matching device control. For example,
        ' chkLockPerfVarDevice10 locks ucPerfVarDevice10 by disabling it while checked.
        Dim suffix As String = Replace(chk.Name, "chkLockPerfVarDevice", "")
        CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & suffix), UnitConvert).Enabled = Not chk.Checked
    End Sub

    Private Sub OnSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLowVE.Click
        Dim dlg As New SettingsDialog3()
        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

#End Region

End Class
