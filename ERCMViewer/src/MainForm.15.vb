' Keeps the load-step list, the load-step display list and the device combo box pointing at the
' same load step, and recalculates performance through PlotHelpers.Kernel when an
' operating-condition control changes. A selection in any of the three controls is passed on to
' the others, then RefreshLoadStep stores it in PlotHelpers.SelectedLoadStep, redraws the curves
' and loads the unit diagram for that step. Editing an operating-condition control marks its Tag
' with "*"; on Leave or a slider move, RecalculateLoadStep sends the value to the kernel, picks an
' optimal load step in automatic mode and re-renders. The flags _isLoading, _isCalculating and
' _isTagUpdating stop handlers from running again while controls raise events on one another, and
' menu handlers cover unrunable curves, monitoring setup, language reset and units of measure.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while ApplyUnitTag runs, so a nested call returns at once instead of recalculating a
    ''' second time.
    ''' </summary>
    Private _isTagUpdating As Boolean
    ''' <summary>
    ''' Base image path for the unit diagram; for load steps above 1, LoadUnitDiagram inserts a step
    ''' suffix before its last four characters.
    ''' </summary>
    Private _diagramPath As String
    ''' <summary>
    ''' Raised around selection syncing and tag applying, and cleared when they finish.
    ''' </summary>
    Private _isSyncingSelection As Boolean
    ''' <summary>
    ''' Re-entry guard for RecalculateLoadStep; work done inside it, such as setting
    ''' uc2StgSpecialMode.ReturnValue, can raise events that call back in, and those calls return at
    ''' once.
    ''' </summary>
    Private _isCalculating As Boolean

    ''' <summary>
    ''' Matches items by text, not by index, because the display list can hold items in a different
    ''' order from lstLoadSteps. The combo box gets the same index as the display list, so those two
    ''' controls must list items in the same order.
    ''' </summary>
    Private Sub SyncLSDisplayToLoadSteps(sender As Object, e As EventArgs) Handles lstLoadSteps.SelectedIndexChanged

        _isSyncingSelection = True

        If lstLSDisplay.Visible = True AndAlso lstLoadSteps.SelectedIndex >= 0 Then
            For i = 0 To lstLSDisplay.Items.Count - 1
                If lstLSDisplay.Items(i).ToString = lstLoadSteps.Items(lstLoadSteps.SelectedIndex).ToString Then
                    lstLSDisplay.SelectedIndex = i
                    cmbPerfLS_Devices.SelectedIndex = i
                    Exit For
                End If
            Next i
        End If

        ' Runs even when the display list is hidden or nothing is selected.
        RefreshLoadStep()

        _isSyncingSelection = False

    End Sub

    ''' <summary>
    ''' Matches by text in the reverse direction. lstLSDisplay must have a selection here, because
    ''' its selected item is read directly.
    ''' </summary>
    Private Sub SyncLoadStepsToDisplay(sender As Object, e As EventArgs) Handles lstLSDisplay.SelectedIndexChanged
        For i = 0 To lstLoadSteps.Items.Count - 1
            If lstLoadSteps.Items(i).ToString = lstLSDisplay.Items(lstLSDisplay.SelectedIndex).ToString Then
                lstLoadSteps.SelectedIndex = i
                Exit For
            End If
        Next i
        cmbPerfLS_Devices.SelectedIndex = lstLSDisplay.SelectedIndex
    End Sub

    ''' <summary>
    ''' Forwarding to lstLSDisplay raises SyncLoadStepsToDisplay, which carries the selection on to
    ''' lstLoadSteps.
    ''' </summary>
    Private Sub ForwardDeviceSelection(sender As Object, e As EventArgs) Handles cmbPerfLS_Devices.SelectedIndexChanged
        lstLSDisplay.SelectedIndex = cmbPerfLS_Devices.SelectedIndex
    End Sub

    ''' <summary>
    ''' Turns the zero-based list index into a one-based load step number. Index 2 gives step 3;
    ''' with no selection the index is -1, so LSNum is 0 and is clamped to 1.
    ''' </summary>
    Private Sub RefreshLoadStep()

        If _isLoading = True Then Exit Sub
        Dim LSNum As Integer = lstLoadSteps.SelectedIndex + 1

        If lstLoadSteps.SelectedIndex >= 0 Then
            ToolTip1.SetToolTip(lstLoadSteps, lstLoadSteps.SelectedItem.ToString)
        End If

        If LSNum < 1 Then LSNum = 1
        PlotHelpers.SelectedLoadStep = LSNum

        ' Tab index 1 of tabPointPerf is the performance page; curves are redrawn only while it is
        ' shown.
        If tabPointPerf.SelectedIndex = 1 Then RenderCurves(False, False)

        LoadUnitDiagram()
        OnCurveMouseMove()

    End Sub

    ''' <summary>
    ''' e.NewValue is a CheckState converted to Boolean: Unchecked gives False, while Checked and
    ''' Indeterminate give True.
    ''' </summary>
    Private Sub OnLoadStepItemChecked(sender As Object, e As ItemCheckEventArgs) Handles lstLoadSteps.ItemCheck

        SetLoadStepActive(e.NewValue)

    End Sub

    ''' <summary>
    ''' Follows the same steps as RefreshLoadStep, but also sends the active state of the selected
    ''' step to the kernel and redraws with True as the first argument to RenderCurves.
    ''' </summary>
    Private Sub SetLoadStepActive(newvalueisochecked As Boolean)

        If _isLoading = True Then Exit Sub
        Dim LSNum As Integer = lstLoadSteps.SelectedIndex + 1

        If lstLoadSteps.SelectedIndex >= 0 Then
            ToolTip1.SetToolTip(lstLoadSteps, lstLoadSteps.SelectedItem)
        End If

        If LSNum < 1 Then LSNum = 1
        PlotHelpers.Kernel.ACI_LoadStepActive(LSNum)
        PlotHelpers.Kernel.ACI_SetLoadStepActive(LSNum, newvalueisochecked)
        PlotHelpers.SelectedLoadStep = LSNum

        If tabPointPerf.SelectedIndex = 1 Then RenderCurves(True, False)

        LoadUnitDiagram()
        OnCurveMouseMove()

    End Sub

    ''' <summary>
    ''' Loads an image only on tab 6 while the text info is hidden. Step 1 uses _diagramPath as it
    ''' is; for step 3, "unit.png" becomes "unit_3.png". If the file is missing, the earlier image
    ''' stays in place.
    ''' </summary>
    Private Sub LoadUnitDiagram()

        If txtUnitInfo.Visible = True OrElse tabPointPerf.SelectedIndex <> 6 Then Exit Sub

        Dim sname As String = _diagramPath

        If PlotHelpers.SelectedLoadStep > 1 Then sname = Strings.Left(sname, Len(sname) - 4) & "_" & PlotHelpers.SelectedLoadStep & Strings.Right(sname, 4)

        If System.IO.File.Exists(sname) Then
            pbUnitDiagram.Load(sname) ' at once, with no background load started as ImageLocation does under Mono
        End If

    End Sub

    ''' <summary>
    ''' Handles Leave for all eleven operating-condition controls; sender is cast to UnitConvert.
    ''' </summary>
    Private Sub OnUnitConvertChanged2(sender As Object, e As System.EventArgs) Handles ucOptCond0.Leave, ucOptCond1.Leave, ucOptCond2.Leave, ucOptCond3.Leave, ucOptCond4.Leave, ucOptCond5.Leave, ucOptCond6.Leave, ucOptCond7.Leave, ucOptCond8.Leave, ucOptCond9.Leave, ucOptCond10.Leave

        Dim ucOptCond As UnitConversion.UnitConvert = sender
        _isSyncingSelection = True
        ApplyUnitTag(ucOptCond)
        _isSyncingSelection = False

    End Sub
    ''' <summary>
    ''' In automatic mode the Tag is forced to "*", so every Leave recalculates; in manual mode only
    ''' a Tag set by MarkTagChanged does. The Tag is cleared first, so leaving again without an edit
    ''' does nothing. Tag is an Object compared as a string, so a Nothing Tag counts as equal to "".
    ''' </summary>
    Private Sub ApplyUnitTag(ucOptCond As UnitConversion.UnitConvert)

        If _isTagUpdating = True Then Exit Sub

        _isTagUpdating = True

        If mnuLSSelectionManual.Checked = False Then ucOptCond.Tag = "*"

        If ucOptCond.Tag <> "" Then

            ucOptCond.Tag = ""
            RecalculateLoadStep(ucOptCond)

        End If

        _isTagUpdating = False

    End Sub

    Private Sub MarkTagChanged(ucOptCond As Object) Handles ucOptCond0.TextAltered, ucOptCond1.TextAltered, ucOptCond2.TextAltered, ucOptCond3.TextAltered, ucOptCond4.TextAltered, ucOptCond5.TextAltered,
                                                            ucOptCond6.TextAltered, ucOptCond7.TextAltered, ucOptCond8.TextAltered, ucOptCond9.TextAltered, ucOptCond10.TextAltered
        CType(ucOptCond, UnitConversion.UnitConvert).Tag = "*"   'Put asterik in it indicate a change from original load step values.
    End Sub

    ''' <summary>
    ''' A slider move recalculates at once and bypasses the Tag check used on Leave.
    ''' </summary>
    Private Sub OnUnitValueChanged(ucOptCond As Object) Handles ucOptCond0.SliderbarAdjusted, ucOptCond1.SliderbarAdjusted,
             ucOptCond2.SliderbarAdjusted, ucOptCond3.SliderbarAdjusted, ucOptCond4.SliderbarAdjusted, ucOptCond5.SliderbarAdjusted, ucOptCond6.SliderbarAdjusted,
                                                                   ucOptCond7.SliderbarAdjusted, ucOptCond8.SliderbarAdjusted, ucOptCond9.SliderbarAdjusted, ucOptCond10.SliderbarAdjusted
        RecalculateLoadStep(ucOptCond)
    End Sub
    ''' <summary>
    ''' Branches on the control's name to push its value into the kernel, then reselects the load
    ''' step in automatic mode, re-renders the curves, optionally sets VVPs and refreshes the mouse
    ''' readout.
    ''' </summary>
    Public Sub RecalculateLoadStep(ucOptCond As UnitConversion.UnitConvert)

        ' Clears the guard during loading, so the first call after loading is not blocked by a
        ' flag left set.
        If _isLoading = True Then
            _isCalculating = False     'This will stop us from flashing 
            Exit Sub
        End If

        If _isCalculating = False Then

            _isCalculating = True

            With PlotHelpers.Kernel

                Select Case ucOptCond.Name

                    Case "ucOptCond0"
                        ' Maps the value linearly across pbCurves, with RangeInfo(1,1) as minimum
                        ' and RangeInfo(1,2) as maximum. For example, range 50..150, value 100 and
                        ' width 400 give 200 px; with Location.X 10 the marker X becomes 210. Only
                        ' X moves.
                        If (tabCurves.SelectedIndex = 0 Or tabCurves.SelectedIndex = 1) And tabPointPerf.SelectedIndex = 1 Then
                            'We are in Perf page.
                            Dim MovingCurve As Double = (ucOptCond.ReturnValue - .RangeInfo(1, 1)) / (.RangeInfo(1, 2) - .RangeInfo(1, 1)) * pbCurves.Width     'The value in pixels on the curve.
                            Dim newpoint = pbCurves.Location
                            Dim x As Single = MovingCurve + newpoint.X
                            _curveMarkerPoint.X = CInt(x)
                            _curveMarkerPoint.Y = _curveMarkerPoint.Y   'Keep the same vertical location.
                        End If
                        'Set the actual curve to reload if changed.
                        If tabPointPerf.SelectedIndex <> 1 And (tabCurves.SelectedIndex = 2 Or tabCurves.SelectedIndex = 3) Then pbCurves.Tag = "*"

                        ' With lbl2StgSpecialMode tagged "*", uc2StgSpecialMode is raised to at
                        ' least this value, while the ucOptCond1 case lowers it to at most that
                        ' value, keeping it between the two.
                        If uc2StgSpecialMode.ReturnValue < ucOptCond.ReturnValue And lbl2StgSpecialMode.Tag = "*" Then
                            uc2StgSpecialMode.ReturnValue = ucOptCond.ReturnValue
                            RefreshCurveOptions()
                        End If

                    Case "ucOptCond1"
                        ' Same pixel mapping as for ucOptCond0, using RangeInfo(1,3) and
                        ' RangeInfo(1,4) on curve tabs 2 and 3.
                        If (tabCurves.SelectedIndex = 2 Or tabCurves.SelectedIndex = 3) And tabPointPerf.SelectedIndex = 1 Then
                            'We are in Perf page.
                            Dim MovingCurve As Double = (ucOptCond.ReturnValue - .RangeInfo(1, 3)) / (.RangeInfo(1, 4) - .RangeInfo(1, 3)) * pbCurves.Width     'The value in pixels on the curve.
                            Dim newpoint = pbCurves.Location
                            Dim x As Single = MovingCurve + newpoint.X
                            _curveMarkerPoint.X = CInt(x)
                            _curveMarkerPoint.Y = _curveMarkerPoint.Y   'Keep the same vertical location.
                        End If
                        ' Flags the curves on the other tab pair to reload when they are next
                        ' shown.
                        If tabPointPerf.SelectedIndex <> 1 And (tabCurves.SelectedIndex = 0 Or tabCurves.SelectedIndex = 1) Then pbCurves.Tag = "*"

                        If uc2StgSpecialMode.ReturnValue > ucOptCond.ReturnValue And lbl2StgSpecialMode.Tag = "*" Then
                            uc2StgSpecialMode.ReturnValue = ucOptCond.ReturnValue
                            RefreshCurveOptions()
                        End If
                        If _isLoading = True Then Exit Sub

                    Case "ucOptCond2"  'Fn_ACI_Change_Speed
                        ' The frame's maximum allowed BHP is recomputed for the new value and
                        ' shown before the speed change is applied.
                        .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(ucOptCond.ReturnValue))
                        Me.ucMaxAllowedLoad.ReturnValue = .ACI_FrameMaxAllowedBHP()
                        If _isLoading = True Then Exit Sub
                        .ACI_ChangeSpeed(ucOptCond.ReturnValue)
                        pbCurves.Tag = "*"
                    Case "ucOptCond3"  'ucSuctionTemp
                        If _isLoading = True Then Exit Sub
                        .ACI_ChangeSuctTempF(ucOptCond.ReturnValue, 1, False)
                        ' ACI_ChangeSuctTempF changes the performance temperature only, so element
                        ' 3 of stage 1's info is copied into the design data here.
                        .ACI_SetStageDataBaseTs(1, .StageInfo(1, 3))    'The third element of the stage info is temperature..
                        pbCurves.Tag = "*"

                    Case "ucOptCond4", "ucOptCond5", "ucOptCond6", "ucOptCond7", "ucOptCond8"
                        ' The stage comes from the last character of the name: ucOptCond4 gives 4
                        ' - 2 = stage 2, and ucOptCond8 gives stage 6. Every name listed ends in a
                        ' single digit.
                        Dim sstage As Long = CInt(Strings.Right(ucOptCond.Name, 1))
                        sstage = sstage - 2  '#2 = stg 1, #3=stg2, etc.
                        If _isLoading = False Then
                            .ACI_ChangeSuctTempF(ucOptCond.ReturnValue, sstage, 1)  'Changes the Perf use Ts and the operating conditions but not the designdata use Ts, so we change it next....
                            .ACI_SetStageDataBaseTs(sstage, .StageInfo(sstage, 3))  'stage info (array1 = stg #, second array is item#, with temperature being #3 of 4
                        End If
                        pbCurves.Tag = "*"

                    Case "ucOptCond9" 'Rated Torque
                        ' The control shows torque in hundreds, so 250 is sent as 2.5.
                        .ACI_SetFrameRatedTorque(ucOptCond.ReturnValue * 0.01)     'Rated torque uom is in 100's
                        ' Maximum allowed BHP is recomputed at the current RPM, because it depends
                        ' on rated torque.
                        .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(.ACI_CurrentRPM))
                        Me.ucMaxAllowedLoad.ReturnValue = .ACI_FrameMaxAllowedBHP()
                        pbCurves.Tag = "*"

                    Case "ucOptCond10" 'Ambient Temperature in sliderbar adjustment.
                        .ACI_SetStationAmbientTempF(ucOptCond.ReturnValue)
                        .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(.ACI_CurrentRPM))
                        Me.ucMaxAllowedLoad.ReturnValue = .ACI_FrameMaxAllowedBHP()
                        pbCurves.Tag = "*"
                End Select

                ' Returning here skips the reset of _isCalculating below; a later call made while
                ' _isLoading is still True clears it at the top.
                If _isLoading = True Then Exit Sub

                ' In automatic mode the load step is chosen again from the values passed as Ts1,
                ' Ps1 and Pd. Criterion 1 is used for best load, 2 for best flow and 3 otherwise.
                If mnuLSSelectionManual.Checked = False Then
                    'We are in automatic mode so we need to fiddle with the selected load step.
                    .ACI_ImplementLoadStepClrs(1)
                    .ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)

                    .ACI_ImplementLoadStepPressures(1)
                    If mnuLSSelectionBestLoad.Checked Then
                        PlotHelpers.SelectedLoadStep = .FindOptimalLoadStep(1, 0, -1)
                    ElseIf mnuLSSelectionBestFlow.Checked Then
                        PlotHelpers.SelectedLoadStep = .FindOptimalLoadStep(2, 0, -1)
                    Else
                        PlotHelpers.SelectedLoadStep = .FindOptimalLoadStep(3, 0, -1)
                    End If

                    ' Writes the COP for the chosen step as a percentage into the matching device
                    ' control. _dragStep 0 targets "ucPerfVarDevice2", and 0.75 becomes 75;
                    ' negative values are clamped to 0. The value is written only when that
                    ' control's Tag is "0".
                    If _dragStep >= 0 Then
                        Dim copval As Single = .ACI_FindCOPACClr(PlotHelpers.SelectedLoadStep, .ACI_FrameMaxAllowedBHP())
                        If copval <= 0 Then copval = 0
                        Dim ctlName As String = "ucPerfVarDevice" & _dragStep + 2
                        Dim uc As UnitConversion.UnitConvert = PlotHelpers.FindControlByName(TabPage9, ctlName)
                        If uc.Tag.ToString = "0" Then
                            uc.DisplayValue = copval * 100.0F
                        End If
                    End If
                End If

            End With

            ' Tab 5 is never re-rendered here. ucOptCond0 re-renders tabs 2, 3 and those above 5;
            ' ucOptCond1 re-renders tabs 0, 1 and those above 5; every other control re-renders on
            ' any tab except 5.
            If tabCurves.SelectedIndex <> 5 Then
                If ucOptCond.Name = "ucOptCond0" Then
                    If tabCurves.SelectedIndex <> 4 And tabCurves.SelectedIndex > 1 Then
                        RenderCurves(True, False)
                    End If
                ElseIf ucOptCond.Name = "ucOptCond1" Then
                    If tabCurves.SelectedIndex <> 4 And (tabCurves.SelectedIndex <= 1 Or tabCurves.SelectedIndex > 4) Then
                        RenderCurves(True, False)
                    End If
                Else
                    RenderCurves(True, False)
                End If
            End If

            lblNoAutoVVPsFound.Visible = False
            If mnuAutoSetVVPs.Checked Then
                AutoSetVvps()
            End If
            ' Cleared before OnCurveMouseMove runs.
            _isCalculating = False

            OnCurveMouseMove()

        End If

    End Sub

    Private Sub OnClipCurvesToggled(sender As Object, e As EventArgs) Handles mnuNoClipCurves.Click
        ApplyClipCurvesSetting()
    End Sub
    Private Sub ApplyClipCurvesSetting()
        'The Show all curves get toggled here..
        Dim msgbox1 As New ACI_Message_Box.ACIMsgBox
        ' The menu's Checked state already shows the new setting here. The warning appears only
        ' when the setting is turned on.
        If mnuNoClipCurves.Checked = True Then  'We just set it checked by clicking on it.

            'Do NOT automatically turn on No Clip Curves if user clicks on it.. They should look at this mnu option
            ' themselves.. 
            msgbox1.Display(PlotHelpers.LocalizedText.GetString("sNoClipCurvesWarning"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "")
            PlotHelpers.Kernel.ACI_SetAllowUnrunables(True)
        Else
            PlotHelpers.Kernel.ACI_SetAllowUnrunables(False)
        End If

        ' Redraws only on the performance page and only while lblYAxis0 does not read "-".
        If tabPointPerf.SelectedIndex = 1 And lblYAxis0.Text <> "-" Then
            Me.Cursor = Cursors.WaitCursor
            RenderCurves(True, False)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub OnMonitoringToggled(sender As Object, e As EventArgs) Handles mnuGeneratePerfDataFile.Click
        ToggleMonitoring()
    End Sub
    ''' <summary>
    ''' Stops with a message if monitoring is already active or if load-step selection is not
    ''' manual. Otherwise it shows ConversionForm modally and afterwards uses PlotHelpers.HasData to
    ''' choose the follow-up.
    ''' </summary>
    Private Sub ToggleMonitoring()
        'Will con the user to hook up/or disconnect from active monitoring
        Dim msgbox As New ACI_Message_Box.ACIMsgBox


        If mnuActivateMonitoring.Checked = True Then
            msgbox.Display(PlotHelpers.LocalizedText.GetString("sDisableOPCConn"), 0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "")
            'Out of this message they should disable and re-enable.  This time they will be asked which tags we are doing
            Exit Sub
        End If

        If Not mnuLSSelectionManual.Checked Then
            msgbox.Display(PlotHelpers.LocalizedText.GetString("sChangeLSSelMode"), 0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "")
            Exit Sub
        End If

        Using GetOPCSevers As New ConversionForm
            GetOPCSevers.ShowDialog(Me)
        End Using

        ' HasData is read once and cleared, so the unit settings are applied only once for each
        ' time the dialog sets the flag.
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If

    End Sub

    ''' <summary>
    ''' Any answer other than No clears the saved Language value under the current user's registry
    ''' and restarts the application.
    ''' </summary>
    Private Sub OnChangeLanguageClicked(sender As Object, e As EventArgs) Handles mnuChangeLanguage.Click

        Dim msgbox As New ACI_Message_Box.ACIMsgBox
        Dim result As Integer = msgbox.Display(PlotHelpers.LocalizedText.GetString("sChangeLangWarning"), MsgBoxStyle.YesNo, "Contoso's eRCM Viewer", PlotHelpers.LocalizedText.GetString("sYes"), PlotHelpers.LocalizedText.GetString("sNo"), "")
        If result <> vbNo Then
            Dim key As Microsoft.Win32.RegistryKey
            key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)
            key.SetValue("Language", "")
            Application.Restart()
        End If
    End Sub

    ''' <summary>
    ''' Switches to tab 0 and lets DoEvents repaint it before the modal dialog opens, then restores
    ''' the tab that was showing before.
    ''' </summary>
    Private Sub OnOpenDialogClicked(sender As Object, e As EventArgs) Handles mnuSetUnitsOfMeasure.Click
        Dim thistab As Integer = tabPointPerf.SelectedIndex
        tabPointPerf.SelectedIndex = 0
        Application.DoEvents()
        SetUnitsForm.ShowDialog(Me)

        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        End If

        tabPointPerf.SelectedIndex = thistab

    End Sub

End Class
