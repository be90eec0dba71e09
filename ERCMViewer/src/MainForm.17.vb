' Turns mouse positions on the performance-curve picture box into operating-point values, runs the
' kernel's single-point calculation, and shows load, flow and torque in two matching sets of
' result controls. UpdateCurvePoint maps pixels to axis values using the axis labels at positions
' 0 and 5, writes them into the ucOptCond controls, and on curve tab 4 pushes the conditions into
' PlotHelpers.Kernel in the same order that ApplyOperatingConditions uses. The unit-change
' handlers store the chosen display unit in shared PlotHelpers fields and then call
' ApplyUnitSettings, but only while _isReportEnabled is True. AutoSetVvps scans VVP openings
' through ApplyOperatingConditions and ACI_CalcSinglePoint. OnPointPerfTabChanged raises
' _isSyncingSelection so that curve updates during a tab switch keep the condition values.
Imports System.Math
Imports SFAStreamCalculator
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient

Imports Nevron
Imports Nevron.Chart
Imports Nevron.Chart.Windows
Imports Nevron.Presentation.Windows

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raw pixel Y of the last point passed to UpdateCurvePoint, before any axis conversion.
    ''' </summary>
    Private _lastPointY As Single
    ''' <summary>
    ''' True only while AutoSetVvps writes values into the ucPerfVarDevice controls; it is set back
    ''' to False right after each of those loops.
    ''' </summary>
    Private _suppressDeviceUpdate As Boolean
    ''' <summary>
    ''' When True, UpdateCurvePoint skips its closing DrawCrosshair call.
    ''' </summary>
    Private _curveSmearEnabled As Boolean
    Private _isReportEnabled As Boolean
    ''' <summary>
    ''' Re-entrancy guard for UpdateCurvePoint: a call that arrives while one is running is dropped,
    ''' not queued, and the flag is cleared only at the end of that method.
    ''' </summary>
    Private _isCalculating2 As Boolean

#Region "  UpdateCurvePoint"
    ''' <summary>
    ''' Maps pixel (x, y) in pbCurves to axis values, copies them into ucOptCond0 and/or ucOptCond1,
    ''' then fills the load, flow and torque controls either from a full kernel calculation (tab 4)
    ''' or straight from the curve's Y value (tabs 0 to 3).
    ''' </summary>
    Private Sub UpdateCurvePoint(ByVal x As Integer, ByVal y As Integer)

        Dim thisPt As PointF
        thisPt = Nothing

        ' While loading, nothing happens, and _isCalculating2 is not touched.
        If _isLoading Then Exit Sub

        If Not _isCalculating2 Then

            _isCalculating2 = True

            _lastPointY = y
            Dim c, c2 As Single
            Dim ypt0, ypt5 As Single

            ' The curve tab picks the Y quantity and its base unit: tabs 0 and 2 are power in HP,
            ' tabs 1 and 3 are flow in MMscfd, and tab 4 is pressure in psiG. Any other index
            ' leaves ypt0 and ypt5 at zero.
            Select Case tabCurves.SelectedIndex
                Case 0, 2
                    ypt0 = CSng(ucLoad.Convert(ParseFloatOrZero(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
                    ypt5 = CSng(ucLoad.Convert(ParseFloatOrZero(lblYAxis5.Text), UnitConversion.UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
                Case 1, 3
                    ypt0 = CSng(ucFlow.Convert(ParseFloatOrZero(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                    ypt5 = CSng(ucFlow.Convert(ParseFloatOrZero(lblYAxis5.Text), UnitConversion.UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                Case 4
                    ypt0 = CSng(ucFlow.Convert(ParseFloatOrZero(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
                    ypt5 = CSng(ucFlow.Convert(ParseFloatOrZero(lblYAxis5.Text), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
            End Select

            ' The X axis is always a pressure, converted with PlotHelpers.PressureUnit to psiG. c2
            ' is the value at label 0 and c the value at label 5.
            c2 = CSng(ucOptCond0.Convert(ParseFloatOrZero(lblXAxis0.Text), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
            c = CSng(ucOptCond0.Convert(ParseFloatOrZero(lblXAxis5.Text), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))


            ' The X limits go in as label 0 then label 5, while the Y limits go in as label 5 then
            ' label 0, the reverse order.
            thisPt = ToClientCoordinates(New Point(x, y), pbCurves, c2, c, ypt5, ypt0)

            ' Tabs 0 and 1 write X into ucOptCond0, tabs 2 and 3 write X into ucOptCond1, and tab
            ' 4 writes X into ucOptCond0 and Y into ucOptCond1. While _isSyncingSelection is set,
            ' the values are kept but the "*" tag and ApplyUnitTag are still applied.
            If tabCurves.SelectedIndex < 2 Then
                ucOptCond0.Tag = "*"
                If Not _isSyncingSelection Then ucOptCond0.ReturnValue = thisPt.X
                Call ApplyUnitTag(ucOptCond0)
            ElseIf tabCurves.SelectedIndex < 4 Then
                ucOptCond1.Tag = "*"
                If Not _isSyncingSelection Then ucOptCond1.ReturnValue = thisPt.X
                Call ApplyUnitTag(ucOptCond1)
            Else
                If Not _isSyncingSelection Then ucOptCond0.ReturnValue = thisPt.X
                Call ApplyUnitTag(ucOptCond0)
                If Not _isSyncingSelection Then ucOptCond1.ReturnValue = thisPt.Y
                Call ApplyUnitTag(ucOptCond1)
                ucOptCond0.Tag = "*"
                ucOptCond1.Tag = "*"
            End If

            With PlotHelpers.Kernel

                ' Only tab 4 runs the kernel. On the other tabs the Y value read off the curve is
                ' itself the result.
                If tabCurves.SelectedIndex >= 4 Then

                    'Hold onto this (X,Y) point...
                    _curveMarkerPoint.X = x + pbCurves.Location.X
                    _curveMarkerPoint.Y = _curveMarkerPoint.Y
                    _lastMousePoint.X = _lastMousePoint.X
                    ' Adding pbCurves.Location moves the marker X and the mouse Y from picture-box
                    ' coordinates to form coordinates. The other coordinate of each point is kept.
                    _lastMousePoint.Y = y + pbCurves.Location.Y

                    ' Errors are reset before the calculation, so ACI_ErrorsFound afterwards
                    ' reflects only this point.
                    .ACI_SetErrorsFound(0)
                    .ACI_ImplementLoadStepClrs(PlotHelpers.SelectedLoadStep)
                    ' ucOptCond3, ucOptCond0 and ucOptCond1 are passed in this fixed order, the
                    ' same order used in ApplyOperatingConditions.
                    .ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)

                    ' Stage n, from 2 to 6, takes its suction temperature from ucOptCond(n+2).
                    ' With 3 stages, for example, ucOptCond4 feeds stage 2 and ucOptCond5 feeds
                    ' stage 3, and higher stages are skipped.
                    If .NumberOfStages > 1 Then .ACI_ChangeSuctTempF(ucOptCond4.ReturnValue, 2, True)
                    If .NumberOfStages > 2 Then .ACI_ChangeSuctTempF(ucOptCond5.ReturnValue, 3, True)
                    If .NumberOfStages > 3 Then .ACI_ChangeSuctTempF(ucOptCond6.ReturnValue, 4, True)
                    If .NumberOfStages > 4 Then .ACI_ChangeSuctTempF(ucOptCond7.ReturnValue, 5, True)
                    If .NumberOfStages > 5 Then .ACI_ChangeSuctTempF(ucOptCond8.ReturnValue, 6, True)

                    .ACI_ImplementLoadStepPressures(PlotHelpers.SelectedLoadStep)

                    ' Wet-compound amounts and relative humidity are set only when GetGasInfo(0)
                    ' returns 7. ProSim_GetDetailedMode chooses which humidity call is made, and
                    ' both take the same arguments.
                    If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
                        PlotHelpers.Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
                        If PlotHelpers.Kernel.ProSim_GetDetailedMode Then
                            PlotHelpers.Kernel.ProSim_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                        Else
                            PlotHelpers.Kernel.ProSim_ACI_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                        End If
                    End If

                    .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)
                    LoadWarning = ""

                    ' Warning tiers, with allowed 1000 and rated 900: a BHP of 950 exceeds only
                    ' the rated load and gives "Over Rated Load (Bonus Load)", while 1050 exceeds
                    ' both and gives both lines. If allowed is 800 and rated is 900, a BHP of 850
                    ' gives only "Over Allowed Load!".
                    If .ACI_SinglePointUnitBHP > .ACI_FrameMaxAllowedBHP Then
                        LoadWarning = "Over Allowed Load!" & vbNewLine
                        If .ACI_SinglePointUnitBHP > .ACI_FrameRatedBHP Then
                            LoadWarning &= "Over Rated Load!" & vbNewLine
                        End If
                    ElseIf .ACI_SinglePointUnitBHP > .ACI_FrameRatedBHP Then
                        LoadWarning = "Over Rated Load (Bonus Load)" & vbNewLine
                    End If

                    ' RefreshResults runs before the result controls below are filled.
                    Call RefreshResults(False)

                    ' Zero and the single code 4194304 both count as success. Any other code shows
                    ' N/A in all three controls and replaces LoadWarning with the DescribeErrors
                    ' text, so the load-tier lines are lost.
                    If .ACI_ErrorsFound = 0 Or .ACI_ErrorsFound = 4194304 Then
                        '-------------------------------------------------------------------------------
                        ' --- Write the Single Point data set to the results display ---
                        '-------------------------------------------------------------------------------
                        ucLoad.ReturnValue = .ACI_SinglePointUnitBHP
                        ucFlow.ReturnValue = .ACI_SinglePointUnitFlow
                        ' The torque control shows the kernel value times 100: 0.85 from
                        ' ACI_TorquePoint becomes 85.
                        ucTorque.ReturnValue = .ACI_TorquePoint(.ACI_SinglePointUnitBHP) * 100
                    Else
                        ucLoad.ReturnValue = 0
                        ucLoad.ActualText = "N/A"
                        ucFlow.ReturnValue = 0
                        ucFlow.ActualText = "N/A"
                        ucTorque.ReturnValue = 0
                        ucTorque.ActualText = "N/A"
                        LoadWarning = DescribeErrors(.ACI_ErrorsFound)
                    End If
                Else


                    ' Even tabs (0, 2) are power curves: Y is the load and torque is derived from
                    ' it. Odd tabs (1, 3) are flow curves. The quantity that does not apply is
                    ' zeroed and its text is blanked.
                    If tabCurves.SelectedIndex Mod 2 = 0 Then
                        ucLoad.ReturnValue = thisPt.Y
                        ucFlow.ReturnValue = 0
                        ucFlow.ActualText = ""
                        ucTorque.ReturnValue = CSng(.ACI_TorquePoint(thisPt.Y) * 100)
                    Else
                        ucLoad.ReturnValue = 0
                        ucLoad.ActualText = ""
                        ucTorque.ReturnValue = 0
                        ucTorque.ActualText = ""
                        ucFlow.ReturnValue = thisPt.Y
                    End If


                End If


            End With

            ' The second set of controls mirrors the first, copying ActualText as well so that
            ' "N/A" or blank text carries over.
            ucLoad2.ReturnValue = ucLoad.ReturnValue : ucLoad2.ActualText = ucLoad.ActualText
            ucFlow2.ReturnValue = ucFlow.ReturnValue : ucFlow2.ActualText = ucFlow.ActualText
            ucTorque2.ReturnValue = ucTorque.ReturnValue : ucTorque2.ActualText = ucTorque.ActualText

            ' The load step is reapplied on every tab except 4, unless _skipLoadStepRefresh is
            ' set.
            If Not tabCurves.SelectedIndex = 4 Then
                If Not _skipLoadStepRefresh Then Call ApplyLoadStep(PlotHelpers.SelectedLoadStep)
            End If

            If Not _curveSmearEnabled Then Call DrawCrosshair(True)
            _isCalculating2 = False

        End If

    End Sub
#End Region

#Region "   OnPressureUnitChanged"
    ''' <summary>
    ''' Any of these controls changes the shared pressure unit. PlotHelpers.PressureUnit is what
    ''' UpdateCurvePoint uses for every pressure conversion.
    ''' </summary>
    Private Sub OnPressureUnitChanged(ByVal sender As Object) Handles ucOptCond1.UnitsChanged, ucOptCond0.UnitsChanged, ucFieldPs.UnitsChanged
        Dim ucTemp As UnitConversion.UnitConvert
        ucTemp = CType(sender, UnitConversion.UnitConvert)
        ' While reporting is disabled, the unit change is ignored and the shared unit is left as
        ' it was.
        If Not _isReportEnabled Then Exit Sub
        ' Whichever of the three controls raised the event sets the shared unit, so the most
        ' recent change wins.
        PlotHelpers.PressureUnit = ucTemp.DisplayUnit

        ApplyUnitSettings()

    End Sub
#End Region

#Region "   OnPowerUnitChanged"
    ''' <summary>
    ''' PowerUnit is the unit UpdateCurvePoint uses to convert the Y labels of tabs 0 and 2 into HP.
    ''' </summary>
    Private Sub OnPowerUnitChanged(ByVal sender As Object) _
       Handles ucMaxAllowedLoad.UnitsChanged, ucMaxDriverLoad.UnitsChanged, _
       ucRatedLoad.UnitsChanged, ucLoad.UnitsChanged, ucLoad2.UnitsChanged

        If Not _isReportEnabled Then Exit Sub

        PlotHelpers.PowerUnit = CType(sender, UnitConversion.UnitConvert).DisplayUnit

        ApplyUnitSettings()

    End Sub
#End Region

#Region "   OnFlowUnitChanged"
    ''' <summary>
    ''' FlowRateUnit is the unit UpdateCurvePoint uses to convert the Y labels of tabs 1 and 3 into
    ''' MMscfd.
    ''' </summary>
    Private Sub OnFlowUnitChanged(ByVal sender As Object) _
        Handles ucFlow.UnitsChanged, ucFlow2.UnitsChanged

        Dim ucTemp As UnitConversion.UnitConvert
        ucTemp = CType(sender, UnitConversion.UnitConvert)

        If Not _isReportEnabled Then Exit Sub

        PlotHelpers.FlowRateUnit = ucTemp.DisplayUnit

        ApplyUnitSettings()

    End Sub
#End Region

#Region "   OnFuelRateUnitChanged"
    Private Sub OnFuelRateUnitChanged(ByVal sender As Object) _
        Handles ucFuelRate.UnitsChanged

        If Not _isReportEnabled Then Exit Sub
        ' The fuel-rate control's unit is kept in PlotHelpers.FuelRateUnit.
        PlotHelpers.FuelRateUnit = ucFuelRate.DisplayUnit
        ' ApplyUnitSettings runs only after the new unit is stored, as in every other unit handler
        ' here.
        ApplyUnitSettings()

    End Sub
#End Region

#Region "  OnTorqueUnitChanged"
    ''' <summary>
    ''' ucOptCond3 through ucOptCond8 are the controls whose values ApplyOperatingConditions passes
    ''' to the kernel as the first condition and as the stage suction temperatures. The raising
    ''' control's unit is stored in PlotHelpers.TemperatureLabel.
    ''' </summary>
    Private Sub OnTorqueUnitChanged(ByVal sender As Object) Handles ucOptCond3.UnitsChanged, ucOptCond10.UnitsChanged, ucOptCond8.UnitsChanged, ucOptCond4.UnitsChanged, ucOptCond5.UnitsChanged, ucOptCond6.UnitsChanged, ucOptCond7.UnitsChanged

        If Not _isReportEnabled Then Exit Sub

        PlotHelpers.TemperatureLabel = CType(sender, UnitConversion.UnitConvert).DisplayUnit

        ApplyUnitSettings()

    End Sub
#End Region

#Region "  OnStrokeUnitChanged"
    ''' <summary>
    ''' sender must be a UnitConversion.UnitConvert, or the CType cast throws.
    ''' </summary>
    Private Sub OnStrokeUnitChanged(ByVal sender As Object)

        If Not _isReportEnabled Then Exit Sub

        ' PlotHelpers.StrokeUnit is the unit that AutoSetVvps converts VVP openings into for
        ' display.
        PlotHelpers.StrokeUnit = CType(sender, UnitConversion.UnitConvert).DisplayUnit

        ApplyUnitSettings()

    End Sub
#End Region

#Region "  Auto Set VVPs"


    ''' <summary>
    ''' AutoSetVvps runs only if mnuAutoSetVVPs is checked at the moment of the click.
    ''' </summary>
    Private Sub AutoSetVvpsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAutoSetVVPs.Click

        If mnuAutoSetVVPs.Checked = True Then AutoSetVvps()

    End Sub

    ''' <summary>
    ''' Tries VVP openings from 0 upward in steps of 0.01 and keeps the first one where rounded BHP
    ''' is above 0 and below the allowed BHP times SafetyFactor, flow is positive and no errors are
    ''' found. That opening goes to every unlocked device; if no opening qualifies, the saved
    ''' openings are restored and lblNoAutoVVPsFound is shown.
    ''' </summary>
    Private Sub AutoSetVvps()

        ' vvpPercentOpenUnits is indexed by cylinder number starting at 1, so slot 0 is never
        ' used.
        Dim vvpPercentOpen As Single, cylIdx As Integer, thisVVPIdx As Integer, vvpPercentOpenUnits(10) As Single
        Dim maxCyls As Integer
        Dim vvp_Min As Single, vvp_Max As Single, maxBHP As Single
        Dim [throw] As Integer
        Dim lockPerfVarBtn As CheckBox
        Dim perfVarUnit As UnitConversion.UnitConvert

        If _isLoading Then Exit Sub
        If Not _autoSetAllowed Then Exit Sub

        With PlotHelpers.Kernel

            ' get current VVP settings 
            maxCyls = .MaxNumberOfCylinders

            ' STEP 1: Slowly increase the percent open of all VVPs (in all cylinders) until we have satisfactory pressures or until we run out of choices

            For cylIdx = 1 To maxCyls
                ' The openings are saved so a failed search can restore them. Slots past
                ' NumberOfCylinders, up to MaxNumberOfCylinders, hold 0.
                If cylIdx <= .NumberOfCylinders Then
                    vvpPercentOpenUnits(cylIdx) = .ACI_VVPPercentOpen(cylIdx)
                Else
                    vvpPercentOpenUnits(cylIdx) = 0
                End If
            Next cylIdx

            ' -1 marks "not found", since a valid opening lies between 0 and 1.
            vvp_Min = -1
            vvp_Max = -1
            ' Example: an allowed BHP of 1000 with a factor of 0.9 gives a ceiling of 900.
            maxBHP = .ACI_FrameMaxAllowedBHP * PlotHelpers.SafetyFactor

            ' The first trial is 0 and each later one adds 0.01, giving about 101 trials. Because
            ' Single steps accumulate, the last value may not be exactly 1.
            For vvpPercentOpen = 0 To 1 Step 0.01
                ' Set the VVPs, evaluate the results
                For cylIdx = 1 To .NumberOfCylinders
                    ' Each cylinder's throw number picks its device controls on TabPage9 by name
                    ' suffix. Throws outside 1 to NumberOfThrows are skipped, and cylinders
                    ' sharing a throw share one control pair.
                    [throw] = .ACI_CylindersThrowNum(cylIdx)
                    If ([throw] > 0) And ([throw] <= .NumberOfThrows) Then
                        lockPerfVarBtn = CType(FindControlByName(TabPage9, "chkLockPerfVarDevice" & [throw]), CheckBox)
                        perfVarUnit = CType(FindControlByName(TabPage9, "ucPerfVarDevice" & [throw]), UnitConversion.UnitConvert)
                        ' A cylinder changes only when its device control's Tag is "0" and its
                        ' lock box is unchecked. Other cylinders keep their current opening for
                        ' every trial.
                        If (perfVarUnit.Tag.ToString = "0") AndAlso Not lockPerfVarBtn.Checked Then
                            .ACI_SetVVPPercentOpen(cylIdx, vvpPercentOpen)
                        End If
                    End If
                Next cylIdx
                ' Errors are cleared before each trial so an earlier failure cannot reject this
                ' one.
                .ACI_SetErrorsFound(0)
                Call ApplyOperatingConditions()
                .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, False, True)
                ' BHP is rounded to 2 decimals away from zero before both tests: 0.004 becomes 0
                ' and fails "> 0", and 899.996 becomes 900.00 and fails "< 900".
                If (Round(.ACI_SinglePointUnitBHP, 2, MidpointRounding.AwayFromZero) > 0) And _
                    (Round(.ACI_SinglePointUnitBHP, 2, MidpointRounding.AwayFromZero) < maxBHP) And _
                    (.ACI_SinglePointUnitFlow > 0) And _
                    (.ACI_ErrorsFound = 0) Then
                    ' Found satisfactory results
                    vvp_Min = vvpPercentOpen
                    ' Because the scan runs upward, the first passing trial is the smallest
                    ' qualifying opening.
                    Exit For
                End If
            Next vvpPercentOpen

            If vvp_Min = -1 Then ' We didn't find anything that worked

                If vvp_Max = -1 Then ' Restore VVPs to the original values
                    ' Every cylinder gets its saved opening back. Locked cylinders were never
                    ' changed, so for them this restores the same value.
                    For cylIdx = 1 To .NumberOfCylinders
                        .ACI_SetVVPPercentOpen(cylIdx, vvpPercentOpenUnits(cylIdx))
                    Next cylIdx
                    ' The point is recalculated so the kernel results match the restored openings.
                    Call ApplyOperatingConditions()
                    .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, False, True)
                Else
                    For cylIdx = 1 To .NumberOfCylinders
                        [throw] = .ACI_CylindersThrowNum(cylIdx)
                        If ([throw] > 0) And ([throw] <= .NumberOfThrows) Then
                            lockPerfVarBtn = CType(FindControlByName(TabPage9, "chkLockPerfVarDevice" & [throw]), CheckBox)
                            perfVarUnit = CType(FindControlByName(TabPage9, "ucPerfVarDevice" & [throw]), UnitConversion.UnitConvert)
                            If (perfVarUnit.Tag.ToString = "0") AndAlso Not lockPerfVarBtn.Checked Then
                                .ACI_SetVVPPercentOpen(cylIdx, vvp_Max)
                            End If
                        End If
                    Next cylIdx
                    _suppressDeviceUpdate = True
                    For thisVVPIdx = 0 To 9 ' VVPs
                        perfVarUnit = CType(FindControlByName(TabPage9, "ucPerfVarDevice" & (thisVVPIdx + 1)), UnitConversion.UnitConvert)
                        lockPerfVarBtn = CType(FindControlByName(TabPage9, "chkLockPerfVarDevice" & (thisVVPIdx + 1)), CheckBox)
                        If (perfVarUnit.Tag.ToString = "0") AndAlso Not lockPerfVarBtn.Checked Then
                            perfVarUnit.ReturnValue = vvp_Max * 100
                        End If
                    Next thisVVPIdx
                    _suppressDeviceUpdate = False
                    If tabPointPerf.SelectedIndex = 1 Then Call RenderCurves(True, False)
                    .ACI_SetErrorsFound(0)
                    Call ApplyOperatingConditions()
                    .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, False, True)
                    Call OnCurveMouseMove()
                End If

                ' This message is shown whenever no opening qualified.
                lblNoAutoVVPsFound.Visible = True
            Else ' We found an optimum flow (VVP_Min), set percent open units for all VVPs in all cylinders to that open percent
                lblNoAutoVVPsFound.Visible = False ' Hide the message (that no optimum could be found) shown the last time this option was run.
                ' The same throw, Tag and lock filter as the search decides which cylinders
                ' receive vvp_Min.
                For cylIdx = 1 To .NumberOfCylinders
                    [throw] = .ACI_CylindersThrowNum(cylIdx)
                    If ([throw] > 0) And ([throw] <= .NumberOfThrows) Then
                        lockPerfVarBtn = CType(FindControlByName(TabPage9, "chkLockPerfVarDevice" & [throw]), CheckBox)
                        perfVarUnit = CType(FindControlByName(TabPage9, "ucPerfVarDevice" & [throw]), UnitConversion.UnitConvert)
                        If (perfVarUnit.Tag.ToString = "0") AndAlso Not lockPerfVarBtn.Checked Then
                            .ACI_SetVVPPercentOpen(cylIdx, vvp_Min)
                        End If
                    End If
                Next cylIdx
                ' The display loop walks device controls 1 to 10 by index rather than by cylinder
                ' throw, using the same Tag and lock filter.
                _suppressDeviceUpdate = True
                For thisVVPIdx = 0 To 9 ' VVPs
                    perfVarUnit = CType(FindControlByName(TabPage9, "ucPerfVarDevice" & (thisVVPIdx + 1)), UnitConversion.UnitConvert)
                    lockPerfVarBtn = CType(FindControlByName(TabPage9, "chkLockPerfVarDevice" & (thisVVPIdx + 1)), CheckBox)
                    If (perfVarUnit.Tag.ToString = "0") AndAlso Not lockPerfVarBtn.Checked Then
                        ' Example: 0.37 becomes 37 %, which is then converted into
                        ' PlotHelpers.StrokeUnit for display.
                        perfVarUnit.ReturnValue = CSng(perfVarUnit.Convert(vvp_Min * 100, UnitConversion.UnitTypeEnum.TypeStroke, "%", PlotHelpers.StrokeUnit))
                    End If
                Next thisVVPIdx
                _suppressDeviceUpdate = False

                ' Curves are redrawn only when point-performance tab 1 is showing.
                If tabPointPerf.SelectedIndex = 1 Then Call RenderCurves(True, False)
                ' The point is recalculated at the chosen opening with errors cleared, and
                ' OnCurveMouseMove then refreshes the display from those results.
                .ACI_SetErrorsFound(0)
                Call ApplyOperatingConditions()
                .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, False, True)
                Call OnCurveMouseMove()
            End If

        End With

    End Sub

#End Region

#Region "  ApplyOperatingConditions"
    ''' <summary>
    ''' Pushes the current conditions into the kernel in the same order as UpdateCurvePoint's tab 4
    ''' branch, but does not reset errors or calculate. Callers clear ACI_ErrorsFound first and call
    ''' ACI_CalcSinglePoint afterwards.
    ''' </summary>
    Private Sub ApplyOperatingConditions()

        With PlotHelpers.Kernel

            .ACI_ImplementLoadStepClrs(PlotHelpers.SelectedLoadStep)
            .ACI_ChangeOperatingConditionsTs1Ps1PdN(CDbl(ucOptCond3.ReturnValue), CDbl(ucOptCond0.ReturnValue), CDbl(ucOptCond1.ReturnValue))

            If .NumberOfStages > 1 Then .ACI_ChangeSuctTempF(ucOptCond4.ReturnValue, 2, True)
            If .NumberOfStages > 2 Then .ACI_ChangeSuctTempF(ucOptCond5.ReturnValue, 3, True)
            If .NumberOfStages > 3 Then .ACI_ChangeSuctTempF(ucOptCond6.ReturnValue, 4, True)
            If .NumberOfStages > 4 Then .ACI_ChangeSuctTempF(ucOptCond7.ReturnValue, 5, True)
            If .NumberOfStages > 5 Then .ACI_ChangeSuctTempF(ucOptCond8.ReturnValue, 6, True)

            .ACI_ImplementLoadStepPressures(PlotHelpers.SelectedLoadStep)

            If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
                PlotHelpers.Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
                If PlotHelpers.Kernel.ProSim_GetDetailedMode Then
                    PlotHelpers.Kernel.ProSim_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                Else
                    PlotHelpers.Kernel.ProSim_ACI_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                End If

            End If

        End With

    End Sub
#End Region

#Region "  OnPointPerfTabChanged"
    ''' <summary>
    ''' _isSyncingSelection stays True for most of the handler. While it is set, UpdateCurvePoint
    ''' keeps the ucOptCond0 and ucOptCond1 values and only reapplies their tags.
    ''' </summary>
    Private Sub OnPointPerfTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPointPerf.SelectedIndexChanged

        _isSyncingSelection = True

        ' Leaving tab 1 re-enables the condition inputs, and recalculates the curves when the
        ' safety cushion is displayed.
        If Not tabPointPerf.SelectedIndex = 1 Then
            Call SetConditionsEnabled(True)
            If mnuDisplaySafetyCushion.Checked Then Call CalculateCurves()
        Else
            ' On tab 1 with curve tab 4 the condition inputs are disabled, because
            ' UpdateCurvePoint writes both pressures from the plot.
            If tabCurves.SelectedIndex = 4 Then
                Call SetConditionsEnabled(False)
            End If

            If (tabPointPerf.SelectedIndex = 5) Then tabPointPerf.SelectedIndex = 0

            txtErrorsFound.TextAlign = HorizontalAlignment.Center
            ' The wait cursor covers the redraw and recalculation and is reset at the end of this
            ' branch.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            If tabCurves.SelectedIndex = 4 Then Call RenderCurves(True, False)

            ' See if there is a X value on the opt cond card.
            If lblXAxis0.Text <> "-" Then

                ' When pbCurves.Tag holds any text, tabs 0 and 1 recalculate from ucOptCond1 and
                ' tabs 2 and 3 from ucOptCond0; otherwise the choice is reversed. Tab 4 skips
                ' RecalculateLoadStep and only refreshes through OnCurveMouseMove.
                If tabCurves.SelectedIndex < 2 Then

                    ucOptCond0.Tag = "*" : ApplyUnitTag(ucOptCond0)
                    ucOptCond1.Tag = "*" : ApplyUnitTag(ucOptCond1)

                    If pbCurves.Tag <> "" Then RecalculateLoadStep(ucOptCond1) Else RecalculateLoadStep(ucOptCond0)
                ElseIf tabCurves.SelectedIndex < 4 Then

                    ucOptCond1.Tag = "*" : ApplyUnitTag(ucOptCond1)
                    ucOptCond0.Tag = "*" : ApplyUnitTag(ucOptCond0)
                    If pbCurves.Tag <> "" Then RecalculateLoadStep(ucOptCond0) Else RecalculateLoadStep(ucOptCond1)
                End If

                Call OnCurveMouseMove()

            Else
                ' With no X label, the load step is always recalculated from ucOptCond1.
                RecalculateLoadStep(ucOptCond1)
                Call OnCurveMouseMove()
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

        ' The flag is cleared before the status bar and unit diagram update. LoadUnitDiagram runs
        ' on every tab change, and the status bar labels update only on tab 8.
        _isSyncingSelection = False
        If tabPointPerf.SelectedIndex = 8 Then Call UpdateStatusBarLabels()
        LoadUnitDiagram()
    End Sub

#End Region

End Class
