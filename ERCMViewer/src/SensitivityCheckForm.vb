Imports UnitConversion

Partial Public Class SensitivityCheckForm

    Private Sub SensitivityCheckForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only modes 1 and 2 show the note; any other value leaves it hidden.
        Select Case Kernel.Special2StageMode
            Case 1
                lblSpecial2StgText.Text = "Based on a fixed n-stg pressure of " & Format(MainForm.ucFlow.Convert(Kernel.StageInfo(1, 139), UnitTypeEnum.TypePressure, "psiG", PressureUnit), "#######0.000") & " " & PressureUnit
                lblSpecial2StgText.Visible = True
            Case 2
                lblSpecial2StgText.Text = "Based on a Side Stream Out of " & Format(MainForm.ucFlow.Convert(Kernel.StageInfo(1, 130), UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit), "#######0.000") & " " & FlowRateUnit
                lblSpecial2StgText.Visible = True
        End Select

        SetDoubleBuffered(Grid1, True)
        SetDoubleBuffered(Grid2, True)
        SetDoubleBuffered(Grid3, True)

        ' Initialize First Grid
        Grid1.Rows.Add(9)
        Grid1.Columns(0).Width = Grid1.Width * 0.12
        Grid1.Columns(1).Width = Grid1.Width * 0.25
        Grid1.Columns(2).Width = Grid1.Width * 0.25
        Grid1.Columns(3).Width = Grid1.Width * 0.15

        Grid1(0, 0).Value = "Ps:"
        Grid1(0, 1).Value = "Pd:"
        Grid1(0, 2).Value = "Speed:"
        Grid1(0, 3).Value = "Ts1:"
        Grid1(0, 4).Value = "Ts2:"
        Grid1(0, 5).Value = "Ts3:"
        Grid1(0, 6).Value = "Ts4:"
        Grid1(0, 7).Value = "Ts5:"
        Grid1(0, 8).Value = "Ts6:"

        Grid1(3, 0).Value = PressureUnit
        Grid1(3, 1).Value = PressureUnit
        Grid1(3, 2).Value = "rpm"
        ' There are six fixed temperature rows (Ts1 to Ts6), and Ts_Min/Ts_Max hold six entries,
        ' so at most six stages fit.
        For RowIndex As Integer = 3 To Grid1.Rows.Count - 1
            Grid1(3, RowIndex).Value = TemperatureLabel
        Next

        Grid1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopCenter

        ' Initialize Second Grid
        Grid2.Rows.Add(4)
        Grid2.Columns(0).Width = Grid2.Width * 0.49
        Grid2.Columns(1).Width = Grid2.Width * 0.25
        Grid2.Columns(2).Width = Grid2.Width * 0.25
        Grid2.Columns(0).HeaderText = PowerUnit & "/" & FlowRateUnit

        Grid2(0, 0).Value = "Maximum:"
        Grid2(0, 1).Value = "Mean:"
        Grid2(0, 2).Value = "Minimum:"
        Grid2(0, 3).Value = "Standard Deviation:"

        ' Initialize Third Grid
        Grid3.Rows.Add(2)
        Grid3.Columns(0).Width = Grid3.Width * 0.35
        Grid3(0, 0).Value = "Load:"
        Grid3(0, 1).Value = "Flow:"

        ' Initialize the combo box.
        cmbLS.Items.Clear()
        For i As Integer = 0 To MainForm.lstLoadSteps.Items.Count - 1
            cmbLS.Items.Add(MainForm.lstLoadSteps.Items(i))
        Next i
        ' lstLoadSteps must hold at least one item, or setting index 0 throws.
        cmbLS.SelectedIndex = 0
    End Sub
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' First assure that all information is present.
        If Not AllInputsPresent() Then Exit Sub

        ' Else...
        RunSensitivityCheck()

    End Sub
    Private Function AllInputsPresent() As Boolean
        ' First we assure that all fields are full.  We do this by using the counter from the single
        ' point table, and assuring that every thing we need is present in that table.
        Dim TempMinVal1 As String
        Dim TempMaxVal1 As String
        ' The rows checked are Ps, Pd and speed, then one Ts row per stage. Rows beyond
        ' NumberOfStages are ignored. A blank cell returns False with no message, so Proceed does
        ' nothing.
        For TestCounter As Integer = 0 To 2 + Kernel.NumberOfStages
            TempMinVal1 = Grid1(1, TestCounter).Value
            TempMaxVal1 = Grid1(2, TestCounter).Value
            If TempMinVal1 = "" Or TempMaxVal1 = "" Then
                Return False
            End If ' if either of the two values is blank.
            ' Else we can get the mean value and the variance.
            Dim vrnce As Single = (ParseFloatOrZero(TempMaxVal1) - ParseFloatOrZero(TempMinVal1)) / 2
            ' Find the mean value with the same units as selected by the user.
            Dim MeanVal As Single
            Select Case TestCounter
                Case 0, 1 ' Mean Value of Ps or Pd
                    ' Add the atmospheric pressure unless absolute pressures are used.
                    If Strings.Right(PressureUnit, 1) <> "A" Then
                        MeanVal = (ParseFloatOrZero(TempMaxVal1) + ParseFloatOrZero(TempMinVal1)) / 2 + Kernel.AtmPress
                    Else
                        MeanVal = (ParseFloatOrZero(TempMaxVal1) + ParseFloatOrZero(TempMinVal1)) / 2
                    End If
                Case 2 ' speed
                    ' For speed, the frame rated speed is the reference rather than the mean of
                    ' the entered values.
                    MeanVal = Kernel.ACI_FrameRatedSpeed()
                Case Else ' suction conditions
                    ' Labels not ending in R or K get 459.67 added, which is the Fahrenheit to
                    ' Rankine offset.
                    If Strings.Right(TemperatureLabel, 1) <> "R" And Strings.Right(TemperatureLabel, 1) <> "K" Then 'add the absolute offset to the average
                        MeanVal = (ParseFloatOrZero(TempMaxVal1) + ParseFloatOrZero(TempMinVal1)) / 2 + 459.67
                    Else
                        MeanVal = (ParseFloatOrZero(TempMaxVal1) + ParseFloatOrZero(TempMinVal1)) / 2
                    End If
            End Select

            ' A zero mean shows 0% instead of dividing by zero.
            If MeanVal = 0 Then
                vrnce = 0
            Else
                vrnce /= MeanVal
            End If
            ' The Variances column is filled while the inputs are checked, before any calculation
            ' runs.
            Grid1(4, TestCounter).Value = "+/- " & Format(vrnce, "#0.00%")


        Next

        ' if we have made it all the way through, then all values have been entered and everything checks OK.
        Return True

    End Function
    Private Sub RunSensitivityCheck()
        Dim j, p As Integer
        Dim k, m, v As Single

        Dim TstPs(5) As Single

        Dim OldPs, NewPs, OldPs_Min, OldPs_Max As Single
        Dim OldPd, NewPd, OldPd_Min, OldPd_Max As Single
        Dim OldSpd, NewSpd, OldSpd_Min, OldSpd_Max As Single
        Dim Ts_Min(5) As Single
        Dim Ts_Max(5) As Single

        Dim Mx_Load, Mx_Load2 As Single ' maximum and minimum load observed
        Dim Sm_Load As Single ' sum of the loads (we should use this to obtain the average load)
        Dim Sm2_Load As Single
        Dim Mx_Flow, Mx_Flow2 As Single
        Dim Sm_Flow As Single
        Dim Sm2_Flow As Single
        Dim Total As Single
        Dim TestLoad As Single

        With Kernel ' To reduce overhead loads and speed up evaluation.

            ' First we need to obtain the values in terms of the default units of this page.
            OldPs_Min = ParseFloatOrZero(Grid1(1, 0).Value)
            OldPs_Max = ParseFloatOrZero(Grid1(2, 0).Value)
            OldPd_Min = ParseFloatOrZero(Grid1(1, 1).Value)
            OldPd_Max = ParseFloatOrZero(Grid1(2, 1).Value)
            OldSpd_Min = ParseFloatOrZero(Grid1(1, 2).Value)
            OldSpd_Max = ParseFloatOrZero(Grid1(2, 2).Value)
            For j = 0 To .NumberOfStages - 1
                Ts_Min(j) = ParseFloatOrZero(Grid1(1, j + 3).Value)
                Ts_Max(j) = ParseFloatOrZero(Grid1(2, j + 3).Value)
            Next

            ' initialize
            OldPs = -2000000000

            ' The maximum starts very low and the minimum (Mx_Load2) starts very high, so the
            ' first accepted point sets both.
            Mx_Load = -2000000000   ' maximum load observed
            Mx_Load2 = Math.Abs(-2000000000)
            Sm_Load = 0  ' sum of the loads
            Sm2_Load = 0
            Mx_Flow = -2000000000
            Mx_Flow2 = Math.Abs(-2000000000)
            Sm_Flow = 0
            Sm2_Flow = 0
            Total = 0

            ' Set up the load step to be used.
            Dim LoadStep As Integer
            ' Load steps are numbered from 1, while combo indexes start at 0.
            LoadStep = cmbLS.SelectedIndex + 1

            ' Error bits outside this mask are cleared after each calculation. Only the bits it
            ' keeps can reject a point and leave it out of the statistics.
            Dim AllRmvBits As Integer = &HFFB2FFED

            ' This count is only an estimate shown during the run; it is replaced with the number
            ' of accepted points once the loops finish.
            lblNumPoints.Text = Format(625 * 2 ^ Kernel.NumberOfStages, "#####0")

            Me.Cursor = Cursors.WaitCursor
            ' The form is disabled so the inputs cannot change while the loops run.
            Me.Enabled = False


            For k = 0 To 4
                ' The range is split into five evenly spaced steps. For example, 100 to 200 gives
                ' 100, 125, 150, 175 and 200.
                NewPs = OldPs_Min + k / 4 * (OldPs_Max - OldPs_Min)
                ' A value equal to the previous one is skipped, so min = max runs that input only
                ' once. OldPs starts at -2000000000, which makes the first value always run.
                If NewPs <> OldPs Then    ' only in the case that the next input pressure is different than the last one.
                    OldPd = -2000000000
                    For m = 0 To 4
                        NewPd = OldPd_Min + m / 4 * (OldPd_Max - OldPd_Min)
                        If NewPd <> OldPd Then
                            OldSpd = -2000000000
                            For v = 0 To 4 ' cycle through speed variations.
                                ' Speed is rounded to whole rpm. For example, 900 to 1000 gives
                                ' 900, 925, 950, 975 and 1000. Steps that round to the same rpm as
                                ' the previous one are skipped.
                                NewSpd = Int(OldSpd_Min + v * (OldSpd_Max - OldSpd_Min) / 4 + 0.5)
                                If NewSpd <> OldSpd Then ' only in the case that the next speed is different than the last one.
                                    ' we change the stage temperatures with every pass through the inner loop.

                                    ' Now we get to run the test at various suction conditions.

                                    For p = 0 To 2 ^ Kernel.NumberOfStages - 1
                                        ' run the sequence with each suction temperature at its minimum or maximum
                                        ' as specified in "Grid1".
                                        For j = 0 To Kernel.NumberOfStages - 1
                                            Dim Bit As Integer = (2 ^ j)
                                            ' When bit j of p is set, stage j+1 takes its minimum
                                            ' temperature, otherwise its maximum. With two stages,
                                            ' p = 0 puts both at maximum and p = 1 puts stage 1 at
                                            ' minimum and stage 2 at maximum, so all 2^N corners
                                            ' are covered.
                                            If (p And Bit) = Bit Then
                                                TstPs(j) = Ts_Min(j)
                                            Else
                                                TstPs(j) = Ts_Max(j)
                                            End If
                                        Next j

                                        ' scale the Speed

                                        .ACI_ChangeSpeed(NewSpd)

                                        ' Find the maximum allowed BHP at the test speed.

                                        Dim MaxAllowedBHP As Single = .ACI_FindMaxAllowedBHP(NewSpd) * SafetyFactor

                                        ' Errors are cleared before every point, so a failure at
                                        ' one combination does not reject the ones that follow.
                                        .ACI_SetErrorsFound(0)

                                        .ACI_ImplementLoadStepClrs(LoadStep)

                                        ' Stage 1 temperature goes in with Ps and Pd, so the loop
                                        ' below starts at stage 2. The steps run in this order:
                                        ' clearances, operating conditions, load step pressures,
                                        ' the other stage temperatures, then the calculation.
                                        .ACI_ChangeOperatingConditionsTs1Ps1PdN(TstPs(0), NewPs, NewPd)
                                        .ACI_ImplementLoadStepPressures(LoadStep)

                                        For j = 2 To Kernel.NumberOfStages
                                            ' TstPs is zero-based while the stage numbers are
                                            ' one-based, hence j - 1.
                                            .ACI_ChangeSuctTempF(TstPs(j - 1), j, True)
                                        Next
                                        .ACI_CalcSinglePoint(LoadStep, False, False)

                                        .ACI_SetErrorsFound(.ACI_ErrorsFound() And AllRmvBits)

                                        ' Only points with no remaining error bits count toward
                                        ' Total. If none pass, Total stays 0 and the mean and
                                        ' deviation cells below are divided by zero.
                                        If .ACI_ErrorsFound() = 0 Then

                                            Total += 1

                                            ' increment the mean and variances for BHP
                                            TestLoad = .ACI_SinglePointUnitBHP()
                                            If TestLoad > Mx_Load Then Mx_Load = TestLoad
                                            If TestLoad < Mx_Load2 Then Mx_Load2 = TestLoad
                                            Sm_Load += TestLoad
                                            Sm2_Load += TestLoad * TestLoad

                                            ' increment the mean and variance for flow
                                            TestLoad = .ACI_SinglePointUnitFlow()
                                            If TestLoad > Mx_Flow Then Mx_Flow = TestLoad
                                            If TestLoad < Mx_Flow2 Then Mx_Flow2 = TestLoad
                                            Sm_Flow += TestLoad
                                            Sm2_Flow += TestLoad * TestLoad

                                        End If


                                    Next p

                                End If
                                OldSpd = NewSpd
                            Next v   ' speed
                        End If  ' loop over old PD check
                        OldPd = NewPd
                    Next m ' PD
                End If
                OldPs = NewPs
            Next k  ' PS


            ' the code the follows was used to view the results and to output the results to a grid
            ' it can be left out or precede to the output grid or forms depending upon the direction that
            ' you wish to go.

            ' convert the BHP values from HP to the selected power units.
            Mx_Load = MainForm.ucFlow.Convert(Mx_Load, UnitTypeEnum.TypePower, "HP", PowerUnit)
            ' The kernel results are taken as HP and MMscfd here and converted to the display
            ' units.
            Sm_Load = MainForm.ucFlow.Convert(Sm_Load, UnitTypeEnum.TypePower, "HP", PowerUnit)
            Sm2_Load = MainForm.ucFlow.Convert(Sm2_Load, UnitTypeEnum.TypePower, "HP", PowerUnit)
            Mx_Load2 = MainForm.ucFlow.Convert(Mx_Load2, UnitTypeEnum.TypePower, "HP", PowerUnit)

            ' convert the Flow values from MMscfd to the selected flow units.
            Mx_Flow = MainForm.ucFlow.Convert(Mx_Flow, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)
            Sm_Flow = MainForm.ucFlow.Convert(Sm_Flow, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)
            Sm2_Flow = MainForm.ucFlow.Convert(Sm2_Flow, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)
            Mx_Flow2 = MainForm.ucFlow.Convert(Mx_Flow2, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)


            ' Put the information in the table.
            Grid2(1, 0).Value = Format(Mx_Load, "####0.0")
            Grid2(2, 0).Value = Format(Mx_Flow, "####0.0000")
            Grid2(1, 1).Value = Format(Sm_Load / Total, "####0.0")
            Grid2(2, 1).Value = Format(Sm_Flow / Total, "####0.0000")
            Grid2(1, 2).Value = Format(Mx_Load2, "####0.0")
            Grid2(2, 2).Value = Format(Mx_Flow2, "####0.0000")
            ' Population standard deviation from the running sums is sqrt(N*Σx² - (Σx)²)/N. For
            ' loads 10 and 20 this is sqrt(2*500 - 900)/2 = 5.
            TestLoad = Math.Sqrt(Total * Sm2_Load - Sm_Load ^ 2) / Total
            Grid2(1, 3).Value = Format(TestLoad, "####0.000")

            TestLoad = Math.Sqrt(Total * Sm2_Flow - Sm_Flow ^ 2) / Total
            Grid2(2, 3).Value = Format(TestLoad, "####0.000")
            ' This replaces the estimate with the number of error-free points actually used.
            lblNumPoints.Text = Format(Total, "#####0")

            ' Display the variances as percentages both for load and flow:
            ShowLoadFlowVariance()

            Me.Enabled = True
            Me.Cursor = Cursors.Default
            Grid1.Cursor = Me.Cursor
        End With
    End Sub
    Private Sub ShowLoadFlowVariance()

        Dim ITem As Integer
        Dim MeanVal As String
        Dim CompVal As String
        Dim TempVal As Single
        Dim MeanV As Single

        ' Put the information in the table.
        For ITem = 1 To 2
            ' MeanVal holds the maximum (row 0) and CompVal the minimum (row 2). (max - min)/(max
            ' + min) is the half range over the midpoint, for example 110 and 90 give 20/200 =
            ' 10%. The rounded grid text is used, not the raw sums.
            MeanVal = Trim(Grid2(ITem, 0).Value)
            CompVal = Trim(Grid2(ITem, 2).Value)
            ' Perform the calculations.
            TempVal = ParseFloatOrZero(MeanVal) - ParseFloatOrZero(CompVal)
            MeanV = ParseFloatOrZero(MeanVal) + ParseFloatOrZero(CompVal)
            If MeanV = 0 Then
                TempVal = 0
            Else
                TempVal /= MeanV
            End If
            ' Update the tables.
            Grid3(1, ITem - 1).Value = "+/- " & Format(TempVal, "#0.00%")
        Next
    End Sub
    ''' <summary>
    ''' The editing TextBox is reused between cells. Removing the handler first keeps it from being
    ''' attached more than once.
    ''' </summary>
    Private Sub Grid1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid1.EditingControlShowing
        ' Remove the KeyPress event handler.
        RemoveHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf Grid1Cell_KeyPress

        ' Attach the KeyPress event.
        If TypeOf e.Control Is TextBox Then
            AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf Grid1Cell_KeyPress
        End If
    End Sub
    Private Sub Grid1Cell_KeyPress(ByVal TxtBox As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim txtEdit As DataGridViewTextBoxEditingControl = CType(TxtBox, DataGridViewTextBoxEditingControl)
        Dim iLength As Int16

        ' Backspace and Escape always pass through.
        If Not (e.KeyChar = Chr(8)) AndAlso Not e.KeyChar = Chr(&H1B) Then
            iLength = Len(Grid1.EditingControl.Text)
            Select Case e.KeyChar
                Case "0"C To "9"C         'Only accept numeric values
                ' Only the first character of the current culture's decimal separator is matched.
                Case CChar(System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    ' When the whole text is selected it is cleared first, so the separator
                    ' replaces it.
                    If txtEdit.SelectionLength >= Len(txtEdit.Text) Then
                        txtEdit.Text = ""
                    End If
                    ' A second separator is refused whether or not part of the text is selected.
                    If Not txtEdit.SelectionLength > 0 Then
                        If InStr(txtEdit.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
                            e.KeyChar = Chr(Nothing)
                        End If
                    ElseIf InStr(txtEdit.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
                        e.KeyChar = Chr(Nothing)
                    End If
                Case Else
                    ' Every other key, including a minus sign, is swallowed, so negative values
                    ' cannot be typed.
                    e.KeyChar = Chr(Nothing)
            End Select
        End If
    End Sub
End Class
