' Fills the design-point performance page from the shared kernel and drives the curve marker from
' mouse input. The refresh first sends gas, base-condition and resolution settings to the kernel.
' It then shows or hides the per-cylinder variable-device inputs, grid rows, stage columns and
' stage temperature inputs to match the loaded unit. Each operating-condition input gets its
' limits from RangeInfo and a matching tooltip, then a starting value, before torque and maximum
' allowed load go back to the kernel and its unit setup reruns. The mouse handler turns stored
' points into picture-box coordinates for UpdateCurvePoint, whose result in _dragStep decides
' whether more updates follow.
Imports UnitConversion

Partial Public Class MainForm
    Inherits Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Design Point Page Code "
    ''' <summary>
    ''' Set by UpdateCurvePoint; when it is negative, OnCurveMouseMove stops after its first update
    ''' pass.
    ''' </summary>
    Private _dragStep As Integer
    ''' <summary>
    ''' Becomes True once any cylinder shows a VVCP stroke input, and while True the refresh selects
    ''' tab 0 of tabPerfDevices.
    ''' </summary>
    Private _autoSetAllowed As Boolean
    ''' <summary>
    ''' Both points are in form coordinates: the marker supplies X and the last mouse position
    ''' supplies Y, each offset by pbCurves.Location.
    ''' </summary>
    Private _curveMarkerPoint As Point
    Private _lastMousePoint As Point

    ''' <summary>
    ''' Every step reads from and writes to PlotHelpers.Kernel, so values set here, such as rated
    ''' torque, feed the max-allowed-BHP lookup and ACI_SetupUnit at the end.
    ''' </summary>
    Private Sub RefreshPerformanceView()
        Dim i As Integer
        Dim NumStages As Integer
        Dim NumThrows As Integer
        Dim NumCylinders As Integer
        Dim PerfReportHasVVCP As Boolean
        Dim objEng As eRCM_Kernel.eRCM_KernelControl
        Dim lowFlow As Single
        Dim highFlow As Single
        Dim strText As String
        Dim lblVDesc As Label
        Dim ucV As UnitConvert
        Dim CYLC As Integer

        objEng = PlotHelpers.Kernel

        ' When gas info 0 equals 2, stages 1 to NumberOfStages each get an AGA8 setup from that
        ' stage's own gas analysis.
        If objEng.GetGasInfo(0) = 2 Then
            NumStages = objEng.NumberOfStages
            For i = 1 To NumStages
                objEng.ACI_SetupAGA8(objEng.ACI_GasDataGasAnalysis(i), i)
            Next i
        End If

        ' Flow base conditions are reset to the frame's absolute base pressure and base
        ' temperature before any limits or loads are read.
        objEng.ACI_ChangeBaseConditions(objEng.ACI_FrameBasePressAbsForFlow, objEng.ACI_FrameBaseTempRForFlow)
        ucRatedLoad.ReturnValue = objEng.ACI_FrameRatedBHP

        ' A driver max BHP of zero falls back to the frame rated load just assigned.
        If objEng.DriverMaxBHP = 0 Then
            ucMaxDriverLoad.ReturnValue = ucRatedLoad.ReturnValue
        Else
            ucMaxDriverLoad.ReturnValue = objEng.DriverMaxBHP
        End If

        Dim ChkV As CheckBox

        ' All ten device slots are hidden and cleared first, so slots past NumberOfCylinders, or
        ' for cylinders without a device, stay hidden. The Tag then records the device kind: 1 gas
        ' balance, 0 VVCP, 2 timed valve.
        For i = 1 To 10
            lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & i), Label)
            lblVDesc.Visible = False
            lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceDescCyl" & i), Label)
            lblVDesc.Visible = False
            lblVDesc.Text = ""
            ucV = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i), UnitConvert)
            ucV.Visible = False
            ucV.Tag = ""
            ChkV = CType(PlotHelpers.FindControlByName(TabPage9, "chkLockPerfVarDevice" & i), CheckBox)
            ChkV.Visible = False
            If i <= PlotHelpers.Kernel.NumberOfCylinders Then
                ' Branches are tested in order. HE code 1 with VVP gives a percent input from 0 to
                ' 100; code 0 with VVP gives a stroke input capped at HECylinderInfo column 38 in
                ' inches; code 2 on either end gives a percent input from 0 to 90 without checking
                ' VVPpresent. Throw 2 with column 17 equal to 1 is labelled "T2/S1".
                If objEng.HECylinderInfo(i, 157) = 1 And objEng.VVPpresent(i) Then
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & i), Label)
                    lblVDesc.Text = "T" & objEng.ACI_CylindersThrowNum(i) & "/S" & objEng.HECylinderInfo(i, 17)
                    lblVDesc.Visible = True
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceDescCyl" & i), Label)
                    lblVDesc.Text = "GAS Bal."
                    lblVDesc.Visible = True
                    ucV = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i), UnitConvert)
                    ucV.Tag = 1
                    ucV.DisplayUnitType = UnitTypeEnum.TypePercent
                    ucV.DisplayUnit = "%"
                    ucV.ReturnUnit = "%"
                    ucV.Min = 0
                    ucV.Max = 100
                    ucV.Visible = True
                    ' Only the gas-balance and timed-valve branches set PerfReportHasVVCP; the
                    ' VVCP stroke branch sets _autoSetAllowed instead.
                    PerfReportHasVVCP = True
                ElseIf objEng.HECylinderInfo(i, 157) = 0 And objEng.VVPpresent(i) Then
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & i), Label)
                    lblVDesc.Text = "T" & objEng.ACI_CylindersThrowNum(i) & "/S" & objEng.HECylinderInfo(i, 17)
                    lblVDesc.Visible = True
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceDescCyl" & i), Label)
                    lblVDesc.Text = "VVCP"
                    lblVDesc.Visible = True
                    ucV = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i), UnitConvert)
                    ucV.Tag = 0
                    ucV.DisplayUnitType = UnitTypeEnum.TypeStroke
                    ucV.DisplayUnit = PlotHelpers.StrokeUnit
                    ucV.ReturnUnit = "in"
                    ucV.Min = 0
                    ucV.Max = PlotHelpers.Kernel.HECylinderInfo(i, 38)
                    ucV.Visible = True
                    _autoSetAllowed = True
                ElseIf objEng.HECylinderInfo(i, 157) = 2 Or objEng.CECylinderInfo(i, 157) = 2 Then
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & i), Label)
                    lblVDesc.Text = "T" & objEng.ACI_CylindersThrowNum(i) & "/S" & objEng.HECylinderInfo(i, 17)
                    lblVDesc.Visible = True
                    lblVDesc = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceDescCyl" & i), Label)
                    lblVDesc.Text = "Time Vlv"
                    lblVDesc.Visible = True
                    ucV = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i), UnitConvert)
                    ucV.Tag = 2
                    ucV.DisplayUnitType = UnitTypeEnum.TypePercent
                    ucV.DisplayUnit = "%"
                    ucV.ReturnUnit = "%"
                    ucV.Min = 0
                    ucV.Max = 90
                    ucV.Visible = True
                    PerfReportHasVVCP = True
                End If
            End If
        Next i

        ' Degree 5 is the default. With a gas-balance or timed device, NRL resolution and pin
        ' degree drop to 1 and every throw is flagged to rebuild its inertia arrays.
        PlotHelpers.Kernel.ACI_SetPinRevUserDegree(5)

        If PerfReportHasVVCP = True Then
            PlotHelpers.Kernel.ACI_SetNRL_Resolution(1)
            PlotHelpers.Kernel.ACI_SetPinRevUserDegree(1)
            PlotHelpers.Kernel.ACI_SetNeedToRedoArrays(True)
            NumThrows = objEng.NumberOfThrows
            For i = 1 To NumThrows
                PlotHelpers.Kernel.ACI_SetThrowsRedoInertiaArrays(i, True)
            Next i
        End If

        ' Each cylinder has two rows: cylinder i uses rows 2i-2 and 2i-1, so cylinder 3 uses rows
        ' 4 and 5. Cylinder 1's rows 0 and 1 are never touched.
        NumCylinders = objEng.MaxNumberOfCylinders
        For i = 2 To NumCylinders
            If i <= objEng.NumberOfCylinders Then
                gridCylinders.Rows(2 * i - 1).Visible = True
                gridCylinders.Rows(2 * i - 2).Visible = True
            Else
                gridCylinders.Rows(2 * i - 1).Visible = False
                gridCylinders.Rows(2 * i - 2).Visible = False
            End If
        Next i

        ' Throws take one row each (throw i is row i-1), and row 0 always stays as it is.
        NumThrows = objEng.MaxNumberOfThrows
        For i = 2 To NumThrows
            If i <= objEng.NumberOfThrows Then
                gridThrows.Rows(i - 1).Visible = True
            Else
                gridThrows.Rows(i - 1).Visible = False
            End If
        Next i

        '   Pre - Alert that Var Devices will be locked down to show User What Is happening

        lblVVCPHeightAdjust.Text = ""
        lblVVCPHeightAdjust.ForeColor = Color.Black
        Dim StepNotShownAndRaise As Boolean

        ' Under load-step approach 2, StepNotShownAndRaise stays True only if no load step moves a
        ' device off design. For VVP ends with code 0, effective clearance times 100 must equal
        ' CylinderInfo column 9; for other codes, opened volume must be 0. The first deviation
        ' ends both loops. With zero load steps the flag stays True and tab 1 is enabled.
        If PlotHelpers.Kernel.ViewerLSApproach = 2 Then
            StepNotShownAndRaise = True
            For i = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                For CYLC = 1 To PlotHelpers.Kernel.NumberOfCylinders
                    If objEng.CECylinderInfo(CYLC, 157) = 0 And objEng.VVPpresent(CYLC) Then
                        If PlotHelpers.Kernel.ACI_LoadStepCylinderCEEffClr(i, CYLC) * 100 = PlotHelpers.Kernel.CECylinderInfo(CYLC, 9) Then
                            'With Only adjusted Devices at Design Point, this load step is useless for design point perf, and should not be raised.
                        Else
                            StepNotShownAndRaise = False
                            Exit For
                        End If
                    ElseIf objEng.CECylinderInfo(CYLC, 157) <> 0 Then
                        If PlotHelpers.Kernel.ACI_LoadStepCylinderCEVolumeOpened(i, CYLC) > 0 Then
                            StepNotShownAndRaise = False
                            Exit For
                        End If
                    End If

                    If objEng.HECylinderInfo(CYLC, 157) = 0 And objEng.VVPpresent(CYLC) Then
                        If PlotHelpers.Kernel.ACI_LoadStepCylinderHEEffClr(i, CYLC) * 100 = PlotHelpers.Kernel.HECylinderInfo(CYLC, 9) Then
                            'With Only adjusted Devices at Design Point, this load step is useless for design point perf, and should not be raised.
                        Else
                            StepNotShownAndRaise = False
                            Exit For
                        End If
                    ElseIf objEng.HECylinderInfo(CYLC, 157) <> 0 Then
                        If PlotHelpers.Kernel.ACI_LoadStepCylinderHEVolumeOpened(i, CYLC) > 0 Then
                            StepNotShownAndRaise = False
                            Exit For
                        End If
                    End If
                Next CYLC
                ' The inner Exit For leaves only the cylinder loop, so this check is needed to
                ' stop scanning further load steps.
                If StepNotShownAndRaise = False Then Exit For
            Next i
            tabPerfDevices.TabPages(1).Enabled = StepNotShownAndRaise
        Else
            ' Under any other approach tab 1 is always enabled. Only the version-string match
            ' together with a gas-balance or timed device triggers the name scan, which
            ' upper-cases names so matching ignores case, and the first hit suffices.
            tabPerfDevices.TabPages(1).Enabled = True
            If PlotHelpers.Kernel.GeteRCMVersion = "Created by eRCM Pro." And PerfReportHasVVCP Then
                For i = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                    strText = PlotHelpers.Kernel.LoadStepName(i)
                    strText = strText.ToUpper
                    If strText.Contains("VCP") Or strText.Contains("VVP") Or strText.Contains("VAR") Then
                        lblVVCPHeightAdjust.Text = "Only Adjust Devices if not used in Load Step"
                        lblVVCPHeightAdjust.ForeColor = Color.Red
                        Exit For
                    End If
                Next i
            End If
        End If

        ' Priority order: a VVCP input forces tab 0; otherwise tab 1 is chosen when it is enabled
        ' and either a gas-balance or timed device exists or there is exactly one load step.
        If _autoSetAllowed Then
            tabPerfDevices.SelectedIndex = 0
        ElseIf PerfReportHasVVCP And tabPerfDevices.TabPages(1).Enabled Then
            tabPerfDevices.SelectedIndex = 1
        ElseIf PlotHelpers.Kernel.NumberOfLoadSteps = 1 And tabPerfDevices.TabPages(1).Enabled Then
            tabPerfDevices.SelectedIndex = 1
        Else
            tabPerfDevices.SelectedIndex = 0
        End If

        ' Stage i's temperature input is ucOptCond(i+2), so stage 2 is ucOptCond4; stage 1 uses
        ' ucOptCond3 and is never hidden here.
        For i = 2 To objEng.MaxNumberOfStages
            lblVDesc = CType(PlotHelpers.FindControlByName(Panel8, "lblOptTs" & i), Label)
            lblVDesc.Visible = False
            ucV = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConvert)
            ucV.Visible = False
            gridStages.Columns(i).Visible = False
        Next i

        ' The grid column appears for every stage from 2 up. Its input appears only when the
        ' previous stage's cooled temperature is not 99999 and RangeInfo columns 11 and 12 are not
        ' both zero.
        For i = 2 To objEng.NumberOfStages
            If objEng.ACI_StageDataGasCooledTempF(i - 1) <> 99999 Then
                If objEng.RangeInfo(i, 11) = objEng.RangeInfo(i, 12) And objEng.RangeInfo(i, 11) = 0 Then
                    'do nothing. This stage should not be shown in NEXT table.
                Else
                    lblVDesc = CType(PlotHelpers.FindControlByName(Panel8, "lblOptTs" & i), Label)
                    lblVDesc.Visible = True
                    ucV = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConvert)
                    ucV.Visible = True
                End If
            End If
            gridStages.Columns(i).Visible = True
        Next i

        ' Limits are assigned as the kernel returns them and converted from psiG to the display
        ' pressure unit only for the tooltip text. lowFlow and highFlow are reused as scratch for
        ' every quantity, not just flow.
        ucOptCond0.Min = objEng.RangeInfo(1, 1)
        ucOptCond0.Max = objEng.RangeInfo(1, 2)

        lowFlow = ucFlow.Convert(ucOptCond0.Min, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
        highFlow = ucFlow.Convert(ucOptCond0.Max, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
        ToolTip1.SetToolTip(lblOptPs, "Min = " & lowFlow & ", Max = " & highFlow & " " & PlotHelpers.PressureUnit)

        ucOptCond1.Min = objEng.RangeInfo(1, 3)
        ucOptCond1.Max = objEng.RangeInfo(1, 4)

        lowFlow = ucFlow.Convert(ucOptCond1.Min, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
        highFlow = ucFlow.Convert(ucOptCond1.Max, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
        ToolTip1.SetToolTip(lblOptPd, "Min = " & lowFlow & ", Max = " & highFlow & " " & PlotHelpers.PressureUnit)

        ucOptCond2.Min = objEng.RangeInfo(1, 5)
        ucOptCond2.Max = objEng.RangeInfo(1, 6)
        lowFlow = ucOptCond2.Min
        highFlow = ucOptCond2.Max
        ' Speed limits are shown in rpm without conversion.
        ToolTip1.SetToolTip(lblOptSpeed, "Min = " & lowFlow & ", Max = " & highFlow & " rpm")

        ucOptCond3.Min = objEng.RangeInfo(1, 11)
        ucOptCond3.Max = objEng.RangeInfo(1, 12)

        lowFlow = ucFlow.Convert(ucOptCond3.Min, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
        highFlow = ucFlow.Convert(ucOptCond3.Max, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
        ToolTip1.SetToolTip(lblOptTs1, "Min = " & lowFlow & ", Max = " & highFlow & " " & PlotHelpers.TemperatureLabel)

        ' Limits and tooltips are set for every stage from 2 up, including stages whose inputs
        ' stayed hidden.
        For i = 2 To objEng.NumberOfStages
            ucV = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConvert)
            lblVDesc = CType(PlotHelpers.FindControlByName(Panel8, "lblOptTs" & i), Label)
            ucV.Min = objEng.RangeInfo(i, 11)
            ucV.Max = objEng.RangeInfo(i, 12)

            lowFlow = ucFlow.Convert(ucV.Min, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
            highFlow = ucFlow.Convert(ucV.Max, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
            ToolTip1.SetToolTip(lblVDesc, "Min = " & lowFlow & ", Max = " & highFlow & " " & PlotHelpers.TemperatureLabel)
        Next i

        ' Torque limits come as fractions and are shown as percent, so 0.85 becomes 85.
        ucOptCond9.Min = objEng.RangeInfo(1, 7) * 100
        ucOptCond9.Max = objEng.RangeInfo(1, 8) * 100
        ToolTip1.SetToolTip(lblTorque, "Min = " & ucOptCond9.Min & " ,Max = " & ucOptCond9.Max & " %")

        ucOptCond10.Min = objEng.RangeInfo(1, 9)
        ucOptCond10.Max = objEng.RangeInfo(1, 10)

        lowFlow = ucFlow.Convert(ucOptCond10.Min, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
        highFlow = ucFlow.Convert(ucOptCond10.Max, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
        ToolTip1.SetToolTip(lblAmbientTemp, "Min = " & lowFlow & ", Max = " & highFlow & " " & PlotHelpers.TemperatureLabel)

        ' Starting values are range midpoints (a range of 50 to 150 gives 100). Speed takes the
        ' lower of the frame rated speed and the range maximum, and torque starts at its maximum.
        ucOptCond0.ReturnValue = (objEng.RangeInfo(1, 1) + objEng.RangeInfo(1, 2)) / 2
        ucOptCond1.ReturnValue = (objEng.RangeInfo(1, 3) + objEng.RangeInfo(1, 4)) / 2
        If PlotHelpers.Kernel.ACI_FrameRatedSpeed() < objEng.RangeInfo(1, 6) Then
            ucOptCond2.ReturnValue = PlotHelpers.Kernel.ACI_FrameRatedSpeed()
        Else
            ucOptCond2.ReturnValue = objEng.RangeInfo(1, 6)
        End If
        ucOptCond3.ReturnValue = (objEng.RangeInfo(1, 11) + objEng.RangeInfo(1, 12)) / 2
        ucOptCond9.ReturnValue = objEng.RangeInfo(1, 8) * 100
        ucOptCond10.ReturnValue = (objEng.RangeInfo(1, 9) + objEng.RangeInfo(1, 10)) / 2

        ' This loop always covers stages 2 to 6, writing midpoints into ucOptCond4 through
        ' ucOptCond8 whatever NumberOfStages is.
        For i = 2 To 6
            ucV = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConvert)
            ucV.ReturnValue = (objEng.RangeInfo(i, 11) + objEng.RangeInfo(i, 12)) / 2
        Next i

        ' Percent is scaled back to a fraction (85 becomes 0.85) and stored before the maximum
        ' allowed BHP is found at the current RPM and read back through MaxAllowedLoad.
        objEng.ACI_SetFrameRatedTorque(ucOptCond9.ReturnValue * 0.01)

        objEng.ACI_SetFrameMaxAllowedBHP(objEng.ACI_FindMaxAllowedBHP(objEng.ACI_CurrentRPM()))

        ucMaxAllowedLoad.ReturnValue = objEng.MaxAllowedLoad

        ' Unit setup runs after every range, starting value and limit above has been written to
        ' the kernel.
        PlotHelpers.Kernel.ACI_SetupUnit()

        ' Curves are redrawn only when the curve tab is showing.
        If tabPointPerf.SelectedIndex = 1 Then
            RenderCurves(True, False)
        End If

        objEng = Nothing
    End Sub

    ''' <summary>
    ''' Away from the curve tab, the handler only reapplies the selected load step.
    ''' </summary>
    Public Sub OnCurveMouseMove()
        If tabPointPerf.SelectedIndex <> 1 Then
            ApplyLoadStep(PlotHelpers.SelectedLoadStep)
            Exit Sub
        End If
        Dim dragX, TempDragToPerfYPoint As Single

        dragX = _curveMarkerPoint.X - pbCurves.Location.X
        TempDragToPerfYPoint = _lastMousePoint.Y - pbCurves.Location.Y

        ' On the torque curve tab, coordinates outside the picture box snap to its centre, so a
        ' width of 400 and dragX of -10 gives 200; other tabs pass coordinates unclamped.
        If tabCurves.SelectedIndex = 4 Then '   Torque curve
            If dragX < 0 Or dragX > pbCurves.Width Then dragX = pbCurves.Width / 2
            If TempDragToPerfYPoint < 0 Or TempDragToPerfYPoint > pbCurves.Height Then TempDragToPerfYPoint = pbCurves.Height / 2
            UpdateCurvePoint(dragX, TempDragToPerfYPoint)
        Else '       place to recalc the _dragStep Number.
            UpdateCurvePoint(dragX, TempDragToPerfYPoint)
        End If

        ' With a valid step, the first two condition inputs are tagged "*". UpdateCurvePoint then
        ' runs one pixel lower and again at the pointer's own Y, so the last call is at the real
        ' position.
        If _dragStep < 0 Then Exit Sub
        ucOptCond0.Tag = "*"
        ucOptCond1.Tag = "*"
        UpdateCurvePoint(dragX, TempDragToPerfYPoint + 1)
        UpdateCurvePoint(dragX, TempDragToPerfYPoint)
    End Sub
#End Region

End Class
