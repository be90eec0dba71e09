' Lets the user hold suction or discharge pressure fixed and finds the range of flow and load that
' the compressor kernel reports while the other pressure, speed and suction temperatures are
' swept. Load sets up display units, the gas properties used for flow conversion and the load-step
' list, then UpdatePressureRange bounds the fixed-pressure input according to the checked radio
' button. cmdProceed_Click runs nested loops over load steps, speeds, swept pressure and
' temperature levels. It calls the shared kernel in PlotHelpers.Kernel to set conditions and
' calculate each point, and keeps the min and max BHP and flow of accepted points. The KeyDown
' handler sets EscapePressed, which the sweep checks between speeds through DoEvents, and the unit
' handlers keep paired boxes on one unit and set PlotHelpers.HasData.
Imports eRCM_Kernel
Imports ACI_Message_Box
Imports UnitConversion
Imports ApplicationHost.Dialogs

Public Class FixedPsPdForm

    ''' <summary>
    ''' Set by the Escape key handler and read in cmdProceed_Click after each speed; reset to False
    ''' at the start of every run.
    ''' </summary>
    Private EscapePressed As Boolean

    ''' <summary>
    ''' Prepares the form; the load-step combo depends on MainForm.lstLoadSteps already holding its
    ''' entries.
    ''' </summary>
    Private Sub frmFixedPsPd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim I As Integer

        'Special 2-stage modes: 1 shows the fixed n-stage pressure, 2 shows the side stream out.
        Select Case PlotHelpers.Kernel.Special2StageMode
            Case 1
                ' StageInfo(1, 139) is held in psiG and converted to the current pressure display
                ' unit, shown with three decimals.
                lblSpecial2StgText.Text = "Based on a fixed n-stg pressure of " & _
                                          Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 139), _
                                                                             UnitTypeEnum.TypePressure, _
                                                                             "psiG", _
                                                                             PlotHelpers.PressureUnit), _
                                                 "#######0.000") & " " & PlotHelpers.PressureUnit
                lblSpecial2StgText.Visible = True
            Case 2
                ' StageInfo(1, 130) is held in MMscfd and converted to the current flow display
                ' unit the same way.
                lblSpecial2StgText.Text = "Based on a Side Stream Out of " & _
                                          Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 130), _
                                                                             UnitTypeEnum.TypeFlowRate, _
                                                                             "MMscfd", _
                                                                             PlotHelpers.FlowRateUnit), _
                                                 "#######0.000") & " " & PlotHelpers.FlowRateUnit
                lblSpecial2StgText.Visible = True
            ' Any other mode leaves the label as it is.
            Case Else

        End Select


        PlotHelpers.SetAtmPressureRecursive(Me, PlotHelpers.Kernel.AtmPress)

        ' PressureUnit holds the pressure display unit here; ucUsePressure_UnitsChanged writes it
        ' back, so the chosen unit carries over.
        ucUsePressure.DisplayUnit = PlotHelpers.PressureUnit
        ucMaxFlow.DisplayUnit = PlotHelpers.FlowRateUnit
        ucMinFlow.DisplayUnit = PlotHelpers.FlowRateUnit
        ucMaxLoad.DisplayUnit = PlotHelpers.PowerUnit
        ucMinLoad.DisplayUnit = PlotHelpers.PowerUnit

        ' Both flow boxes get the base pressure, base temperature, base Z, specific gravity and
        ' mole weight, the values their flow unit conversions draw on.
        ucMaxFlow.BasePressurePSIA = PlotHelpers.BasePressurePsia
        ucMaxFlow.BaseTemperatureR = PlotHelpers.BaseTemperatureR
        ucMaxFlow.BaseZ = PlotHelpers.GasBaseZ
        ucMaxFlow.SpecificGravity = PlotHelpers.GasSpecificGravity
        ucMaxFlow.MoleWeight = PlotHelpers.GasMoleWeight

        ucMinFlow.BasePressurePSIA = PlotHelpers.BasePressurePsia
        ucMinFlow.BaseTemperatureR = PlotHelpers.BaseTemperatureR
        ucMinFlow.BaseZ = PlotHelpers.GasBaseZ
        ucMinFlow.SpecificGravity = PlotHelpers.GasSpecificGravity
        ucMinFlow.MoleWeight = PlotHelpers.GasMoleWeight

        ' Copies the main form's load-step entries in order, so combo index i matches load-step
        ' number i in cmdProceed_Click, where index 0 is treated as all load steps.
        For I = 0 To MainForm.lstLoadSteps.Items.Count - 1
            cmbLSSelection.Items.Add(MainForm.lstLoadSteps.Items(I))
        Next

        ' Preselects the second entry, the first single load step; this needs at least two
        ' entries, or the assignment throws ArgumentOutOfRangeException.
        cmbLSSelection.SelectedIndex = 1

        UpdatePressureRange()

    End Sub

    ''' <summary>
    ''' Bounds the fixed-pressure box to RangeInfo(1,1)-(1,2) when suction is fixed and to
    ''' (1,3)-(1,4) when discharge is fixed; cmdProceed_Click sweeps the opposite pair.
    ''' </summary>
    Private Sub UpdatePressureRange()

        If radioUsePs.Checked Then
            ucUsePressure.Min = PlotHelpers.Kernel.RangeInfo(1, 1)
            ucUsePressure.Max = PlotHelpers.Kernel.RangeInfo(1, 2)
        Else
            ucUsePressure.Min = PlotHelpers.Kernel.RangeInfo(1, 3)
            ucUsePressure.Max = PlotHelpers.Kernel.RangeInfo(1, 4)
        End If

    End Sub


    ''' <summary>
    ''' Controls stay disabled for the whole run so the inputs cannot change mid-sweep, and they are
    ''' re-enabled at the end, also after a cancel.
    ''' </summary>
    Private Sub cmdProceed_Click(sender As Object, e As EventArgs) Handles cmdProceed.Click

        Dim I, J, K, n As Integer
        Dim MaxFlow, MinFlow, MaxLoad, MinLoad, PLoop, PActual, LoadLimit, MaxPress, MinPress,
            StepSizeP, UseOpCond, MaxSpeed, MinSpeed, StepSizeSPD, PBP As Single
        Dim ProgressStep, ProgressCnt, LastLoadStpNbr As Integer
        Dim MyDataArray(6) As Single
        Dim MyUcs As UnitConvert
        Dim MyACIMsg As New ACI_Message_Box.ACIMsgBox
        Dim ATTWorkArray(9, 12) As Single

        Dim ACIcc As eRCM_KernelControl
        ACIcc = PlotHelpers.Kernel

        cmdProceed.Enabled = False
        ucUsePressure.Enabled = False
        cmbLSSelection.Enabled = False
        radioUsePd.Enabled = False
        radioUsePs.Enabled = False

        Cursor = Cursors.WaitCursor

        EscapePressed = False
        lblCalcCanceled.Visible = False
        lblBadPress.Visible = False

        ' PLoop is the fixed pressure; LastLoadStpNbr 0 means all load steps, otherwise it is the
        ' single load step to calculate.
        PLoop = ucUsePressure.ReturnValue
        LastLoadStpNbr = cmbLSSelection.SelectedIndex

        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        ' Clears the result boxes so earlier results are not shown while this run is going.
        ucMaxFlow.ReturnValue = 0
        ucMinFlow.ReturnValue = 0
        ucMaxLoad.ReturnValue = 0
        ucMinLoad.ReturnValue = 0

        ' Points whose BHP falls below this value are ignored.
        LoadLimit = PlotHelpers.Kernel.RangeInfo(1, 7)

        MaxFlow = 0
        MaxLoad = 0
        ' Sentinels that the first accepted point replaces; they are tested again after the sweep
        ' to detect that no point was accepted.
        MinFlow = 999999
        MinLoad = 999999

        MaxSpeed = ACIcc.RangeInfo(1, 6)
        MinSpeed = ACIcc.RangeInfo(1, 5)
        ' Speeds run from max down to min in steps of at least 5, aiming for about 60 intervals.
        ' For example, 1800 to 600 gives Int(1200/60) = 20, so the step is -20 and there are 61
        ' speeds. A range of 1200 to 1000 gives Int(3.33) = 3, which is raised to 5, so there are
        ' 41 speeds.
        StepSizeSPD = -1 * Math.Max(5, Int((MaxSpeed - MinSpeed) / 60))

        ' The swept pressure is the one not fixed: the discharge range when suction is fixed, and
        ' the suction range otherwise.
        If radioUsePs.Checked Then
            MaxPress = ACIcc.RangeInfo(1, 4)
            MinPress = ACIcc.RangeInfo(1, 3)
        Else
            MaxPress = ACIcc.RangeInfo(1, 2)
            MinPress = ACIcc.RangeInfo(1, 1)
        End If

        ' Aims for about 40 intervals but never a step below 1 pressure unit. For example, 100 to
        ' 500 gives a step of 10 and 41 points, while 100 to 120 gives a step of 1 and 21 points.
        StepSizeP = Math.Max((MaxPress - MinPress) / 40, 1)

        'Collect the op condition temperatures from the ucOptCond controls for each stage.
        For K = 1 To ACIcc.NumberOfStages
            MyUcs = CType(PlotHelpers.FindControlByName(MainForm.Panel8, "ucOptCond" & CStr(K + 2)), UnitConvert)
            MyDataArray(K) = MyUcs.ReturnValue
        Next K

        'Build the temperature levels used for each op condition.
        Dim OpCondIncrements As Integer
        ' With a single stage there is one level if the stage 1 temperature limits are equal, and
        ' two levels (the limits) if they differ by under 10. Otherwise there are six evenly
        ' spaced levels; for example, 60 to 110 gives 60, 70, 80, 90, 100, 110.
        If ACIcc.NumberOfStages = 1 Then
            If Math.Abs(ACIcc.RangeInfo(1, 12) - ACIcc.RangeInfo(1, 11)) = 0 Then
                OpCondIncrements = 1
                ATTWorkArray(1, 1) = ACIcc.RangeInfo(1, 12)
            ElseIf Math.Abs(ACIcc.RangeInfo(1, 12) - ACIcc.RangeInfo(1, 11)) < 10 Then
                OpCondIncrements = 2
                ATTWorkArray(1, 1) = ACIcc.RangeInfo(1, 11)
                ATTWorkArray(2, 1) = ACIcc.RangeInfo(1, 12)
            Else
                OpCondIncrements = 6
                For I = 0 To 5
                    ATTWorkArray(1 + I, 1) = ACIcc.RangeInfo(1, 11) + (I / 5.0F) * _
                                             (ACIcc.RangeInfo(1, 12) - ACIcc.RangeInfo(1, 11))
                Next I
            End If
        Else
            ' With two or more stages, rows 1-9 form a 3x3 grid. Stage 1 takes low, mid and high
            ' across each triple, and stage 2 sits at its low for rows 1-3, mid for rows 4-6 and
            ' high for rows 7-9.
            ATTWorkArray(1, 1) = ACIcc.RangeInfo(1, 11)
            ATTWorkArray(3, 1) = ACIcc.RangeInfo(1, 12)
            ATTWorkArray(2, 1) = (ATTWorkArray(1, 1) + ATTWorkArray(3, 1)) / 2

            ATTWorkArray(1, 2) = ACIcc.RangeInfo(2, 11)
            ATTWorkArray(2, 2) = ATTWorkArray(1, 2)
            ATTWorkArray(3, 2) = ATTWorkArray(1, 2)

            ATTWorkArray(7, 1) = ATTWorkArray(1, 1)
            ATTWorkArray(8, 1) = ATTWorkArray(2, 1)
            ATTWorkArray(9, 1) = ATTWorkArray(3, 1)
            ATTWorkArray(7, 2) = ACIcc.RangeInfo(2, 12)
            ATTWorkArray(8, 2) = ATTWorkArray(7, 2)
            ATTWorkArray(9, 2) = ATTWorkArray(7, 2)

            ATTWorkArray(4, 1) = ATTWorkArray(1, 1)
            ATTWorkArray(5, 1) = ATTWorkArray(2, 1)
            ATTWorkArray(6, 1) = ATTWorkArray(3, 1)
            ATTWorkArray(4, 2) = (ATTWorkArray(1, 2) + ATTWorkArray(7, 2)) / 2
            ATTWorkArray(5, 2) = ATTWorkArray(4, 2)
            ATTWorkArray(6, 2) = ATTWorkArray(4, 2)

            OpCondIncrements = 9


            'Stages 3 and up use their mid temperature for every op cond level
            For J = 1 To OpCondIncrements
                For I = 3 To ACIcc.NumberOfStages
                    ATTWorkArray(J, I) = (ACIcc.RangeInfo(I, 11) + ACIcc.RangeInfo(I, 12)) / 2
                Next I
            Next J
        End If

        ' Estimated total points for the progress bar: load steps times speeds times 41 pressure
        ' points times temperature levels. Inactive load steps and shorter pressure sweeps also
        ' count here, so the count can end below the estimate, and the bar is set to Maximum after
        ' the loop.
        If LastLoadStpNbr = 0 Then
            ProgressStep = ACIcc.NumberOfLoadSteps
            ProgressStep = ProgressStep * (Int((MaxSpeed - MinSpeed) / (-1 * StepSizeSPD)) + 1)
            ProgressStep = ProgressStep * 41
            ProgressStep = ProgressStep * OpCondIncrements
        Else
            ProgressStep = 1
            ProgressStep = ProgressStep * (Int((MaxSpeed - MinSpeed) / (-1 * StepSizeSPD)) + 1)
            ProgressStep = ProgressStep * 41
            ProgressStep = ProgressStep * OpCondIncrements
        End If

        For I = 1 To ACIcc.NumberOfLoadSteps

            ' Runs every load step when 0 is selected and only the selected one otherwise;
            ' inactive load steps are skipped.
            If LastLoadStpNbr = 0 OrElse I = LastLoadStpNbr Then

                If ACIcc.ACI_LoadStepActive(I) Then

                    For n = MaxSpeed To MinSpeed Step StepSizeSPD
                        ACIcc.ACI_ChangeSpeed(n)

                        'This code here is to find the rounded Max BHP. The later loop goes 
                        'Thru on an interval and could end up short of the true max.
                        PBP = PlotHelpers.Kernel.ACI_FindMaxAllowedBHP(n) * PlotHelpers.SafetyFactor


                        ' PBP, the maximum allowed BHP at this speed times
                        ' PlotHelpers.SafetyFactor, is the upper bound for accepted points at
                        ' every pressure and temperature below.
                        For PActual = MinPress To MaxPress Step StepSizeP
                            For J = 1 To OpCondIncrements

                                ' Clears the kernel error count so each point's error check sees
                                ' only its own errors.
                                ACIcc.ACI_SetErrorsFound(0)
                                If LastLoadStpNbr = 0 Then

                                    ACIcc.ACI_ImplementLoadStepClrs(1)

                                    If radioUsePs.Checked Then
                                        ' With suction fixed, PLoop is passed as suction and
                                        ' PActual as discharge, and the Else branch swaps them;
                                        ' the first argument is stage 1's temperature for this
                                        ' level.
                                        ACIcc.ACI_ChangeOperatingConditionsTs1Ps1PdN(ATTWorkArray(J, 1), PLoop, PActual)
                                    Else
                                        ACIcc.ACI_ChangeOperatingConditionsTs1Ps1PdN(ATTWorkArray(J, 1), PActual, PLoop)
                                    End If

                                    ACIcc.ACI_ImplementLoadStepPressures(1)

                                    ' Stage 1's database suction temperature is set from
                                    ' StageInfo(1, 3), and after each stage's suction temperature
                                    ' change, stage 2's is set from StageInfo(2, 3).
                                    ACIcc.ACI_SetStageDataBaseTs(1, ACIcc.StageInfo(1, 3))
                                    For K = 1 To ACIcc.NumberOfStages
                                        ACIcc.ACI_ChangeSuctTempF(ATTWorkArray(J, K), K, True)
                                        ACIcc.ACI_SetStageDataBaseTs(2, ACIcc.StageInfo(2, 3))
                                    Next K

                                    ACIcc.ACI_CalcAllLoadSteps()

                                    ' Only error-free points with BHP between LoadLimit and PBP
                                    ' count, and load and flow extremes are updated together from
                                    ' the same point.
                                    If ACIcc.ACI_OneVLineYErrors(I) = 0 Then
                                        UseOpCond = PlotHelpers.Kernel.ACI_OneVLineYBHP(I)
                                        If (UseOpCond <= PBP) And (UseOpCond >= LoadLimit) Then
                                            If UseOpCond > MaxLoad Then MaxLoad = UseOpCond
                                            If UseOpCond < MinLoad Then MinLoad = UseOpCond

                                            UseOpCond = UseOpCond / PBP
                                            UseOpCond = PlotHelpers.Kernel.ACI_OneVLineYFlow(I)

                                            If UseOpCond > MaxFlow Then MaxFlow = UseOpCond
                                            If UseOpCond < MinFlow Then MinFlow = UseOpCond

                                        End If
                                    End If
                                Else
                                    ' Single load step mode applies the same setup to the selected
                                    ' load step, then calculates only that point and reads its
                                    ' errors from ACI_ErrorsFound.
                                    ACIcc.ACI_ImplementLoadStepClrs(LastLoadStpNbr)

                                    If radioUsePs.Checked Then
                                        ACIcc.ACI_ChangeOperatingConditionsTs1Ps1PdN(ATTWorkArray(J, 1), PLoop, PActual)
                                    Else
                                        ACIcc.ACI_ChangeOperatingConditionsTs1Ps1PdN(ATTWorkArray(J, 1), PActual, PLoop)
                                    End If

                                    ACIcc.ACI_ImplementLoadStepPressures(LastLoadStpNbr)

                                    ACIcc.ACI_SetStageDataBaseTs(1, ACIcc.StageInfo(1, 3))

                                    For K = 1 To ACIcc.NumberOfStages
                                        ACIcc.ACI_ChangeSuctTempF(ATTWorkArray(J, K), K, True)
                                        ACIcc.ACI_SetStageDataBaseTs(2, ACIcc.StageInfo(2, 3))
                                    Next K

                                    ACIcc.ACI_CalcSinglePoint(LastLoadStpNbr, False, False)

                                    If ACIcc.ACI_ErrorsFound() = 0 Then
                                        UseOpCond = PlotHelpers.Kernel.ACI_SinglePointUnitBHP()
                                        If UseOpCond <= PBP And UseOpCond >= LoadLimit Then
                                            If UseOpCond > MaxLoad Then MaxLoad = UseOpCond
                                            If UseOpCond < MinLoad Then MinLoad = UseOpCond

                                            UseOpCond = UseOpCond / PBP
                                            UseOpCond = PlotHelpers.Kernel.ACI_SinglePointUnitFlow()

                                            If UseOpCond > MaxFlow Then MaxFlow = UseOpCond
                                            If UseOpCond < MinFlow Then MinFlow = UseOpCond
                                        End If
                                    End If
                                End If
                                ' Counts every attempted point, accepted or not, for the progress
                                ' bar.
                                ProgressCnt = ProgressCnt + 1
                            Next
                        Next
                        ' Lets the UI handle keys and repaint once per speed, so Escape is seen
                        ' only after the full pressure and temperature sweep at that speed. This
                        ' Exit For leaves the speed loop, and the one below leaves the load-step
                        ' loop.
                        Application.DoEvents()
                        If EscapePressed Then Exit For

                        ' Percent of the estimate; for example, 2460 of 9840 points gives 25.
                        ProgressBar1.Value = ProgressCnt / ProgressStep * 100

                    Next
                    If EscapePressed Then Exit For
                End If
            End If
        Next

        ' Drops only the local reference; the kernel stays available through PlotHelpers.Kernel.
        ACIcc = Nothing

        ProgressBar1.Value = ProgressBar1.Maximum

        ' All four values still at their sentinels means no point passed the error and BHP checks,
        ' so the outputs are zeroed and lblBadPress is shown.
        If MaxLoad = 0 And MinLoad = 999999 And MaxFlow = 0 And MinFlow = 999999 Then

            ' All erros are catastrophic 
            MaxFlow = 0
            MinFlow = 0
            MaxLoad = 0
            MinLoad = 0

            lblBadPress.Visible = True
            ProgressBar1.Visible = False

        End If

        ' Results are written even after a cancel and cover only the part of the sweep that ran.
        ucMaxFlow.ReturnValue = MaxFlow
        ucMinFlow.ReturnValue = MinFlow
        ucMaxLoad.ReturnValue = MaxLoad
        ucMinLoad.ReturnValue = MinLoad

        cmdProceed.Enabled = True
        ucUsePressure.Enabled = True
        cmbLSSelection.Enabled = True
        radioUsePd.Enabled = True
        radioUsePs.Enabled = True

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Escape only cancels if the key event reaches the form while the sweep yields through
    ''' DoEvents.
    ''' </summary>
    Private Sub frmFixedPsPd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            EscapePressed = True
            lblCalcCanceled.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Saves the chosen pressure unit in PlotHelpers so the next Load restores it.
    ''' </summary>
    Private Sub ucUsePressure_UnitsChanged(peerObject As Object) Handles ucUsePressure.UnitsChanged

        PlotHelpers.HasData = True
        PlotHelpers.PressureUnit = ucUsePressure.DisplayUnit

    End Sub

    ''' <summary>
    ''' Keeps both load boxes on the same unit, copying from whichever box raised the event.
    ''' </summary>
    Private Sub UcBHP_UnitsChanged(peerObject As Object) Handles ucMaxLoad.UnitsChanged, ucMinLoad.UnitsChanged

        If peerObject Is ucMaxLoad Then
            ucMinLoad.DisplayUnit = ucMaxLoad.DisplayUnit
        Else
            ucMaxLoad.DisplayUnit = ucMinLoad.DisplayUnit
        End If

        PlotHelpers.HasData = True

    End Sub


    ''' <summary>
    ''' Keeps both flow boxes on the same unit, copying from whichever box raised the event.
    ''' </summary>
    Private Sub ucFlow_UnitsChanged(peerObject As Object) Handles ucMaxFlow.UnitsChanged, ucMinFlow.UnitsChanged

        If peerObject Is ucMaxFlow Then
            ucMinFlow.DisplayUnit = ucMaxFlow.DisplayUnit
        Else
            ucMaxFlow.DisplayUnit = ucMinFlow.DisplayUnit
        End If

        PlotHelpers.HasData = True

    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so one switch calls UpdatePressureRange once per changed button,
    ''' and the second call sets the same bounds.
    ''' </summary>
    Private Sub radioUsePs_CheckedChanged(sender As Object, e As EventArgs) Handles radioUsePs.CheckedChanged, radioUsePd.CheckedChanged

        UpdatePressureRange()

    End Sub

End Class
