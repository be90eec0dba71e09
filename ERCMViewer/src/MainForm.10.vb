' Applies a load step to the compressor kernel, recalculates one operating point and shows the
' results on the form. ApplyLoadStep clears the kernel's error and warning flags and sends stage
' conditions from the ucOptCond controls. When the step index is below 1, it searches for a step,
' using FindBestLoadStep or the kernel's safest-step search depending on _loadSearchMode. For a
' valid step it calculates the point twice: once before the curve redraw, and again after
' resetting the cooler temperatures. It then builds LoadWarning from the power limits and the
' error flags, updates the load, flow, torque, fuel and cursor displays, and calls RefreshResults.
Imports UnitConversion
Imports ERCMViewer.PlotHelpers

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only while ApplyLoadStep changes the list selection and redraws the curves, then
    ''' set back to False.
    ''' </summary>
    Private _isLoading As Boolean
    ''' <summary>
    ''' A value of 0 searches with FindBestLoadStep; any other value uses the kernel's safest-step
    ''' search.
    ''' </summary>
    Private _loadSearchMode As Integer
    ''' <summary>
    ''' When False, described errors replace the power-limit message in LoadWarning; when True, they
    ''' are appended after it.
    ''' </summary>
    Private _appendErrors As Boolean
    ''' <summary>
    ''' When True, the curve redraw inside ApplyLoadStep is suppressed.
    ''' </summary>
    Private _skipLoadStepRefresh As Boolean
    ''' <summary>
    ''' Sent to the ProSim calls for index 0 only when GetGasInfo(0) returns 7.
    ''' </summary>
    Private _wetCompoundAmounts As Single()
    Private _relativeHumidity As Single
    ''' <summary>
    ''' Result text read after ApplyLoadStep; each path that reaches a result overwrites it.
    ''' </summary>
    Public LoadWarning As String

    '-----------------------------------------------------------------------------
    '   Subroutine for choosing specific load step
    '-----------------------------------------------------------------------------

    Public Sub ApplyLoadStep(ByVal iLS As Integer)

        Dim iStage As Integer
        Dim ucSuctionTemp As UnitConvert

        ' Clearing both flags first means any flags read later come from this call's kernel calls.
        Kernel.ACI_SetErrorsFound(0)
        Kernel.ACI_SetWarningsFound(0)
        Kernel.ACI_ImplementLoadStepClrs(iLS)

        'set conditions for first stage
        Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)

        'set conditions for inter/after cooler outlet temp(s)
        With Kernel
            For iStage = 2 To Kernel.NumberOfStages
                ' Stage n reads control ucOptCond(n+2), so stage 2 maps to ucOptCond4 and stage 6
                ' to ucOptCond8. A hidden control leaves that stage's temperature unchanged.
                ucSuctionTemp = CType(FindControlByName(Panel8, "ucOptCond" & CStr(iStage + 2)), UnitConvert)
                If ucSuctionTemp.Visible = True Then .ACI_ChangeSuctTempF(ucSuctionTemp.ReturnValue, iStage, True)
            Next iStage
            'set inter/after cooler outlet temp(s)
            'for multi-stage with intercoolers, balance interstage flow & nozzle pressures
            If .NumberOfStages > 1 Then .ACI_BalanceInterstageFlowRoutine()

            ' A search runs only when the caller passes no explicit step, i.e. 0 or a negative
            ' value.
            If iLS < 1 Then
                If _loadSearchMode = 0 Then
                    'select a points for max power in each application
                    iLS = FindBestLoadStep()   'check for OK load steps
                    ' After the search, the flags are cleared and the first-stage conditions are
                    ' sent again before the chosen step is applied.
                    Kernel.ACI_SetErrorsFound(0)
                    Kernel.ACI_SetWarningsFound(0)
                    Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)
                Else
                    'select the safest load step (min load/speed on line)
                    iLS = .ACI_FindSafestLoadStep(tabCurves.SelectedIndex, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)  'check for OK load steps
                    ' A result of -1 sets the flag and returns early, so neither the point
                    ' calculation nor RefreshResults runs.
                    If iLS = -1 Then
                        .ACI_SetErrorsFound(&H2000)   'Bad Operating Point
                        ' The localized message is used only when report generation is unchecked
                        ' and point-performance tab 1 is selected; otherwise the flags are
                        ' described.
                        If mnuGenerateMPRep.Checked = False And tabPointPerf.SelectedIndex = 1 Then
                            LoadWarning = LocalizedText.GetString("sBadPointAllLS")
                            Return
                        Else
                            LoadWarning = ""
                            LoadWarning = DescribeErrors(Kernel.ACI_ErrorsFound())
                            Return
                        End If
                    End If
                End If
            End If

            ' Any result below 1 other than the -1 handled above, for example 0 from
            ' FindBestLoadStep, falls to the Else branch.
            If iLS >= 1 Then
                'set the current load step, with its clearances when a search above found it
                SelectedLoadStep = iLS
                .ACI_ImplementLoadStepClrs(iLS)

                'rebalance flows
                If .NumberOfStages > 1 Then
                    For iStage = 2 To .NumberOfStages
                        ucSuctionTemp = CType(FindControlByName(Panel8, "ucOptCond" & CStr(iStage + 2)), UnitConvert)
                        ' This loop passes False as the third argument, unlike the other loops.
                        ' The flags it raises are cleared right after.
                        If ucSuctionTemp.Visible = True Then .ACI_ChangeSuctTempF(ucSuctionTemp.ReturnValue, iStage, False)
                    Next iStage
                    Kernel.ACI_SetErrorsFound(0)
                    Kernel.ACI_SetWarningsFound(0)
                End If

                'set conditions for first stage
                Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)

                'set conditions for inter/after cooler outlet temp(s)
                For iStage = 2 To Kernel.NumberOfStages
                    ucSuctionTemp = CType(FindControlByName(Panel8, "ucOptCond" & CStr(iStage + 2)), UnitConvert)
                    If ucSuctionTemp.Visible = True Then .ACI_ChangeSuctTempF(ucSuctionTemp.ReturnValue, iStage, True)
                Next iStage
                'set inter/after cooler outlet temp(s)

                'for wet gas, set the moisture content
                If Kernel.GetGasInfo(0) = 7 Then
                    Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
                    If Kernel.ProSim_GetDetailedMode Then
                        Kernel.ProSim_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                    Else
                        Kernel.ProSim_ACI_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                    End If
                End If

                ' This first calculation sets the state used for the list selection and the curve
                ' redraw below.
                .ACI_CalcSinglePoint(iLS, True, True)
                _isLoading = True
                ' The list is zero-based and load steps are one-based, so step 3 selects index 2.
                lstLoadSteps.SelectedIndex = iLS - 1
                ' Curves are redrawn only for tabs 0 to 3, only when manual selection is off and
                ' only when the skip flag is False.
                If tabCurves.SelectedIndex < 4 Then
                    If mnuLSSelectionManual.Checked = False And _skipLoadStepRefresh = False Then
                        RenderCurves(False, False)
                    End If
                End If
                _isLoading = False


                'reset the inter/after cooler outlet temp(s)
                .ACI_ChangeOperatingConditionsTs1Ps1PdN(ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, ucOptCond1.ReturnValue)
                ' These resets match the loop's control-to-stage mapping, but they apply the
                ' values whether or not the controls are visible.
                If .NumberOfStages > 1 Then .ACI_ChangeSuctTempF(ucOptCond4.ReturnValue, 2, True)
                If .NumberOfStages > 2 Then .ACI_ChangeSuctTempF(ucOptCond5.ReturnValue, 3, True)
                If .NumberOfStages > 3 Then .ACI_ChangeSuctTempF(ucOptCond6.ReturnValue, 4, True)
                If .NumberOfStages > 4 Then .ACI_ChangeSuctTempF(ucOptCond7.ReturnValue, 5, True)
                If .NumberOfStages > 5 Then .ACI_ChangeSuctTempF(ucOptCond8.ReturnValue, 6, True)
                If .NumberOfStages > 1 Then
                    ' For multi-stage units, only the flag bits in mask &HC0020 are kept; all
                    ' other bits are cleared.
                    .ACI_SetErrorsFound(.ACI_ErrorsFound And &HC0020UL)
                End If

                'for wet gas, set the moisture content
                If Kernel.GetGasInfo(0) = 7 Then
                    Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
                    If Kernel.ProSim_GetDetailedMode Then
                        Kernel.ProSim_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                    Else
                        Kernel.ProSim_ACI_SetRelativeHumidity(0, ucOptCond3.ReturnValue, ucOptCond0.ReturnValue, _relativeHumidity)
                    End If
                End If
                ' The results of this second calculation drive all warnings and displays that
                ' follow.
                .ACI_CalcSinglePoint(iLS, True, True)

                ' The checks run in order, so exceeding the maximum wins over exceeding the
                ' rating. With rated 1000 and maximum 1100, a value of 1050 gives the bonus-load
                ' text.
                If .ACI_SinglePointUnitBHP > .ACI_FrameMaxAllowedBHP Then
                    LoadWarning = "Over Allowed Load!" & vbCrLf
                ElseIf .ACI_SinglePointUnitBHP > .ACI_FrameRatedBHP Then
                    LoadWarning = "Over Rated Load (Bonus Load)" & vbCrLf
                ElseIf .ACI_SinglePointUnitBHP = -2000000000 Then
                    LoadWarning = "Invalid Operating Point!" & vbCrLf
                Else
                    LoadWarning = ""
                End If
                If .ACI_ErrorsFound <> 0 Then
                    If _appendErrors = False Then
                        LoadWarning = DescribeErrors(.ACI_ErrorsFound)
                    Else
                        LoadWarning = LoadWarning & DescribeErrors(.ACI_ErrorsFound)
                    End If
                End If

                Dim Graph1YValue As Single
                ' An even tab index plots power, converted from HP to PowerUnit; an odd index
                ' plots flow, converted from MMscfd to FlowRateUnit.
                If tabCurves.SelectedIndex Mod 2 = 0 Then 'graph one is power
                    Graph1YValue = .ACI_SinglePointUnitBHP
                    Graph1YValue = ucFlow.Convert(Graph1YValue, UnitTypeEnum.TypePower, "HP", PowerUnit)
                Else
                    Graph1YValue = .ACI_SinglePointUnitFlow
                    Graph1YValue = ucFlow.Convert(Graph1YValue, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)
                End If

                'update single point displays
                ucLoad.ReturnValue = .ACI_SinglePointUnitBHP
                ucLoad2.ReturnValue = ucLoad.ReturnValue
                ucFlow.ReturnValue = .ACI_SinglePointUnitFlow
                ucFlow2.ReturnValue = ucFlow.ReturnValue

                ' The kernel's torque value is multiplied by 100, so 0.85 displays as 85.
                ucTorque.ReturnValue = .ACI_TorquePoint(.ACI_SinglePointUnitBHP) * 100
                ucTorque2.ReturnValue = ucTorque.ReturnValue

                '-----------------------------------------------------------------------------
                '   get the graph height from the y axis values
                '-----------------------------------------------------------------------------
                If tabPointPerf.SelectedIndex = 1 Then
                    Dim getGraphHeight As Single
                    ' The value is mapped linearly between the top and bottom axis labels. With a
                    ' top label of 1000, a bottom label of 0, a height of 400, a top offset of 20
                    ' and a value of 250, the result is (1000-250)/1000*400+20 = 320.
                    getGraphHeight = ParseFloatOrZero(lblYAxis0.Text) - ParseFloatOrZero(lblYAxis5.Text)
                    getGraphHeight = ((ParseFloatOrZero(lblYAxis0.Text) - Graph1YValue) / getGraphHeight * pbCurves.Height) + pbCurves.Location.Y

                    ' Only Y moves, and only when the point lies strictly inside the picture box;
                    ' X keeps its previous value.
                    If getGraphHeight > pbCurves.Location.Y + 0 And getGraphHeight < pbCurves.Location.Y + pbCurves.Height Then
                        _lastMousePoint.X = _lastMousePoint.X
                        _lastMousePoint.Y = CInt(getGraphHeight)
                    End If
                End If

                'update fuel usage
                Dim sngFuelRate As Single
                sngFuelRate = .EngineDataFuelRate
                ' A fuel rate of zero or less leaves the previous fuel display unchanged.
                If sngFuelRate > 0 Then ucFuelRate.ReturnValue = sngFuelRate

            Else
                ' Resets the list and returns without calling RefreshResults.
                lstLoadSteps.SelectedIndex = 0
                Return
            End If
        End With
        'refresh and display warnings as necessary
        Call RefreshResults(False)
    End Sub

End Class
