' The Maps/Tables dialogs: each is the plain MapDialog with the metric its menu item names.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("ViewerTests")>

Public Class OperatingConditionsDialog
    Inherits MapDialog
    Public Sub New()
        ' Torque at the point's load as a percent, judged against the frame's rated torque on the
        ' same scale.
        AddMap("Load vs Torque (% of rated torque)", Std(Function() Kernel.ACI_TorquePoint(BHP) * 100), Function() Kernel.ACI_FrameRatedTorque * 100)
    End Sub
End Class

Public Class ConfigurationDialog
    Inherits MapDialog
    Public Sub New()
        ' Unit load in HP against the frame's allowed load, shown in the chosen power unit.
        AddMap("Compressor Load", Std(AddressOf BHP), Function() Kernel.ACI_FrameMaxAllowedBHP, Power, "HP")
    End Sub
End Class

Public Class ResultsDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Load Distribution (largest stage share of load)", Std(AddressOf StageShare))
    End Sub

    Private Function StageShare() As Single
        ' Indexed by stage number with slot 0 unused; each cylinder's load is added to its own
        ' stage.
        Dim load(Kernel.NumberOfStages) As Single, total As Single
        For c As Integer = 1 To Kernel.NumberOfCylinders
            load(Kernel.ACI_CylinderStage(c)) += Kernel.ACI_BHPPerCylinder(c)
            total += Kernel.ACI_BHPPerCylinder(c)
        Next
        ' Largest stage share as a percent. Stages at 600 and 400 HP give 600 / 1000 * 100 = 60,
        ' and no load at all gives MissingValue.
        Return If(total > 0, load.Max() / total * 100, MissingValue)
    End Function
End Class

Public Class OptionsDialog
    Inherits MapDialog
    Public Sub New()
        ' There is no limit here; the flow guard keeps zero flow out of the division.
        AddMap("Load per Unit of Flow", Std(Function() If(UnitFlow() > 0, BHP() / UnitFlow(), MissingValue)), Nothing, NoUnit, "HP/MMscfd", "####0.00")
    End Sub
End Class

Public Class ExportDialog
    Inherits MapDialog
    Public Sub New()
        ' The highest ThrowInfo column 141 over non-blank throws. A per-throw limit that is not
        ' positive becomes NaN, leaving only the kernel flags.
        AddMap("Power per Throw (highest throw)", Std(Function() Throws(Function(t) Kernel.ThrowInfo(t, 141), False)),
               Function() If(Kernel.ACI_FrameBHPLimitPerThrow > 0, Kernel.ACI_FrameBHPLimitPerThrow, Single.NaN), Power, "HP")
    End Sub
End Class

Public Class ReportDialog
    Inherits MapDialog
    Public Sub New()
        ' This metric does not go through Std, so it ignores the selection mode and always runs at
        ' rated speed on the best-load step.
        AddMap("Maximum Potential Utilization (% of rated torque at rated speed)", AddressOf RatedUtilization, Function() Kernel.ACI_FrameRatedTorque * 100,
               readout:="Generate computes every cell at the rated speed, " & Format(Kernel.ACI_FrameRatedSpeed, "#####0") & " rpm; load step: best load.")
        AddButton("Plot Data Points...", AddressOf PlotPoints)
    End Sub

    ''' <summary>
    ''' Changes the kernel's speed and allowed load for every cell; Generate's RestoreState returns
    ''' both to the values captured when the dialog was built.
    ''' </summary>
    Private Function RatedUtilization(ps As Single, pd As Single) As Single
        curRpm = Kernel.ACI_FrameRatedSpeed
        Kernel.ACI_ChangeSpeed(curRpm)
        ' The allowed load is set for rated speed before PickStep, so the best-load search works
        ' against that allowance.
        Kernel.ACI_SetFrameMaxAllowedBHP(Kernel.ACI_FindMaxAllowedBHP(curRpm))
        Dim ls As Integer = PickStep(ps, pd, 1)
        If ls < 1 OrElse Not CalcAt(ps, pd, ls) Then Return MissingValue
        Return Kernel.ACI_TorquePoint(BHP) * 100
    End Function

    ''' <summary>Marks the cells nearest the pasted "Ps Pd" lines (in the axes' unit).</summary>
    Private Sub PlotPoints(sender As Object, e As EventArgs)
        ' The pasted text is read from ExportFileName after PasteMapPointsForm closes.
        Dim f As New PasteMapPointsForm
        f.ShowDialog(Me)
        ' Without a generated map the axes are not set, so nothing is marked.
        If values Is Nothing OrElse String.IsNullOrEmpty(ExportFileName) Then Return
        For Each line As String In ExportFileName.Split(New String() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' Fields are split on tab, comma, semicolon or space. Lines with fewer than two fields
            ' are skipped, and fields past the second are ignored.
            Dim p() As String = line.Split(New String() {vbTab, ",", ";", " "}, StringSplitOptions.RemoveEmptyEntries)
            If p.Length < 2 Then Continue For
            ' Nearest column by rounding. With psMin 100 and psMax 300, Ps = 212 psiG gives (112 /
            ' 200) * 20 = 11.2, so column 11.
            Dim c As Integer = CInt((ToPsig(ParseFloatOrZero(p(0))) - psMin) / (psMax - psMin) * (Cols - 1))
            ' Rows count down from pdMax as in PdAt; points outside the grid fail the test below
            ' and are dropped.
            Dim r As Integer = CInt((pdMax - ToPsig(ParseFloatOrZero(p(1)))) / (pdMax - pdMin) * (nRows - 1))
            If c >= 0 AndAlso c < Cols AndAlso r >= 0 AndAlso r < nRows Then
                ' Marked with blue bold text, so the cell keeps its limit colour.
                grid(c + 1, r).Style.ForeColor = Color.Blue
                grid(c + 1, r).Style.Font = New Font(grid.Font, FontStyle.Bold)
            End If
        Next
    End Sub
End Class

Public Class AboutDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Flow Rate", Std(AddressOf UnitFlow), Nothing, Flow, "MMscfd", "####0.000")
    End Sub
End Class

Public Class CurveEditorDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Flow Rate (best-flow load step)", AddressOf BestFlowStep, Nothing, Flow, "MMscfd", "####0.000", readout:=AtCurrentSpeed() & "load step: best flow.")
    End Sub

    Private Function BestFlowStep(ps As Single, pd As Single) As Single
        ' Always uses the best-flow step, whatever selection mode the main window has.
        Dim ls As Integer = PickStep(ps, pd, 2)
        Return If(ls >= 1 AndAlso CalcAt(ps, pd, ls), UnitFlow(), MissingValue)
    End Function
End Class

Public Class FuelModelingDialog
    Inherits MapDialog
    Public Sub New()
        ' The kernel fuel rate after the single point, shown in the chosen fuel-rate unit.
        AddMap("Fuel Rate", Std(Function() Kernel.EngineDataFuelRate), Nothing, UnitConversion.UnitTypeEnum.TypeFuelRate, "scf/hr", "#######0")
    End Sub
End Class

Public Class CalibrationDialog
    Inherits MapDialog
    Public Sub New()
        ' Flow is turned from MMscfd into scf per hour (times 1,000,000 / 24), and load times
        ' 2544.43 is divided by it to give the BTU/scf shown. Zero flow gives MissingValue.
        AddMap("Generalized Heat Content (heat of compression per scf)", Std(Function() If(UnitFlow() > 0, BHP() * 2544.43 / (UnitFlow() * 1000000 / 24), MissingValue)), Nothing, NoUnit, "BTU/scf", "##0.000")
    End Sub
End Class

Public Class ReportDialog2
    Inherits MapDialog
    Public Sub New()
        ' For each active end, column 2 over column 24 as a percent, skipping ends whose column 24
        ' is not positive. The highest is judged against 100.
        AddMap("Discharge Pressure (% of cylinder MAWP, highest end)", Std(Function() Ends(Function(c, e) If(Info(c, e, 24) > 0, Info(c, e, 2) / Info(c, e, 24) * 100, MissingValue), False)), Function() 100)
    End Sub
End Class

Public Class SettingsDialog
    Inherits MapDialog
    Public Sub New()
        ' Column 137 minus 459.67 gives deg F; the limit is TdLimit's lowest end limit.
        AddMap("Discharge Temperature (hottest cylinder end)", Std(Function() Ends(Function(c, e) Info(c, e, 137) - 459.67, False)), AddressOf TdLimit, Temperature, "deg F")
        AddMap("Potential Cylinder-End Deactivation Changes (ends changed by the best-load step)", AddressOf DeactivationChanges, Nothing, NoUnit, "ends", "0",
               readout:=AtCurrentSpeed() & "load step: {0}, compared with best load.")
    End Sub

    Private Function DeactivationChanges(ps As Single, pd As Single) As Single
        ' PickStep reconfigures the kernel, so it runs before Calc. Calc then leaves the point on
        ' the mode's step for the first EndStates.
        Dim best As Integer = PickStep(ps, pd, 1), n As Integer
        If best < 1 OrElse Not Calc(ps, pd) Then Return MissingValue
        Dim cur As String = EndStates()
        ' Applying the best step's clearances changes the end states that EndStates reads next.
        Kernel.ACI_ImplementLoadStepClrs(best)
        Dim other As String = EndStates()
        For i As Integer = 0 To cur.Length - 1
            ' Example: "1011" against "1111" differs in one character, so one end changed.
            If cur(i) <> other(i) Then n += 1
        Next
        Return n
    End Function

    Private Function EndStates() As String
        Dim s As String = ""
        For c As Integer = 1 To Kernel.NumberOfCylinders
            ' Two characters per cylinder, head end then crank end, each 1 when column 20 is
            ' nonzero.
            s &= If(Info(c, 0, 20) <> 0, "1", "0") & If(Info(c, 1, 20) <> 0, "1", "0")
        Next
        Return s
    End Function
End Class

Public Class SettingsDialog2
    Inherits MapDialog
    Public Sub New()
        ' Val parses the kernel's ratio limit; a value that is not positive gives NaN and no
        ' limit.
        AddMap("Compression Ratios (highest stage)", Std(Function() Stages(Function(s) Kernel.StageInfo(s, 8))),
               Function() If(Val(Kernel.ACI_AbsMaxRatio) > 0, Val(Kernel.ACI_AbsMaxRatio), Single.NaN), NoUnit, "", "#0.000")
        AddMap("Staging and Td's (hottest stage discharge)", Std(Function() Stages(Function(s) Kernel.StageInfo(s, 142) - 459.67)), AddressOf TdLimit, Temperature, "deg F")
    End Sub
End Class

Public Class SettingsDialog3
    Inherits MapDialog
    Public Sub New()
        ' Lowest VE as a percent; lowIsBad colours cells under the frame minimum red.
        AddMap("Low Volumetric Efficiency (lowest suction VE)", Std(Function() Ends(Function(c, e) Info(c, e, 136) * 100, True)), Function() Kernel.ACI_FrameMinVE * 100, lowIsBad:=True)
    End Sub
End Class

Public Class LoadStepDialog
    Inherits MapDialog
    Public Sub New()
        ' Zero load gives MissingValue instead of an efficiency.
        AddMap("Isentropic Efficiency", Std(Function() If(BHP() > 0, MainForm.UnitIsentropicEfficiency(), MissingValue)))
    End Sub
End Class

Public Class CompressorDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Rod Loads (% of allowable, highest throw)", Std(Function() Throws(AddressOf RodLoad, False)), Function() 100)
    End Sub

    Private Function RodLoad(t As Integer) As Single
        With Kernel
            ' The worst of four load-to-allowance ratios, as a percent. Ratio gives 0 for an
            ' allowance that is not positive, so that term never wins. Example: a load of -24000
            ' against 30000 gives 80.
            Return 100 * {Ratio(.ThrowInfo(t, 24), .ThrowInfo(t, 11)), Ratio(.ThrowInfo(t, 27), .ThrowInfo(t, 12)),
                Ratio(.ThrowInfo(t, 25), .ACI_ThrowsMaxNRLCompression(t)), Ratio(.ThrowInfo(t, 26), .ACI_ThrowsMaxNRLTension(t))}.Max()
        End With
    End Function

    Private Shared Function Ratio(load As Single, allowed As Single) As Single
        Return If(allowed > 0, Math.Abs(load) / allowed, 0)
    End Function
End Class

Public Class ValveDialog
    Inherits MapDialog
    Public Sub New()
        ' Only throws with column 23 above 0.01 count, each giving the smaller of columns 108 and
        ' 109. The map keeps the smallest, judged as a minimum against the frame's reversal limit.
        AddMap("Pin Reversals (smallest reversal angle)", Std(Function() Throws(Function(t) If(Kernel.ThrowInfo(t, 23) > 0.01, Math.Min(Kernel.ThrowInfo(t, 108), Kernel.ThrowInfo(t, 109)), MissingValue), True)),
               Function() Kernel.ACI_FrameMinDegreesOfReversal, NoUnit, "deg", "##0", True)
    End Sub
End Class

Public Class CylinderDialog
    Inherits MapDialog
    Public Sub New()
        ' CylSum weights each cylinder's column 132 by its stage's column 125; the total is scaled
        ' by the HP adjustment and taken as a percent of unit load.
        AddMap("Pulsation Effects (valve-loss share of load)", Std(Function() If(BHP() > 0, CylSum(132, 125) * Kernel.ACI_FrameHPAdjustment / BHP() * 100, MissingValue)))
    End Sub
End Class

Public Class PistonDialog
    Inherits MapDialog
    Public Sub New()
        ' curLS is the step that Calc just ran; a negative result is clamped to 0 before the
        ' percent.
        AddMap("Load/Flow Adjustment (VVCP opening for the allowed load)", Std(Function() Math.Max(Kernel.ACI_FindCOPACClr(curLS, Kernel.ACI_FrameMaxAllowedBHP), 0) * 100), Function() 100)
    End Sub
End Class

Public Class ConfigDialog
    Inherits MapDialog
    Public Sub New()
        ' Load minus load without the adjustment: 1000 HP with an adjustment of 1.05 gives 1000 -
        ' 952.4 = 47.6 HP.
        AddMap("Tuning-Coefficient Effect on Load", Std(Function() If(Kernel.ACI_FrameHPAdjustment > 0, BHP() - BHP() / Kernel.ACI_FrameHPAdjustment, MissingValue)), Nothing, Power, "HP")
    End Sub
End Class

Public Class StagesDialog
    Inherits MapDialog
    Public Sub New()
        ' Stage 1 discharge in psiG, converted through the pressure unit.
        AddMap("Maintain Interstage Pressure (stage 1 discharge)", Std(Function() Kernel.StageInfo(1, 2)), Nothing, UnitConversion.UnitTypeEnum.TypePressure, "psiG")
    End Sub
End Class

Public Class VariablePerformanceDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Size of Load-Step Changes (largest jump, % of allowed load)", AddressOf LargestJump, readout:=AtCurrentSpeed() & "load steps: every runnable one.")
    End Sub

    Private Function LargestJump(ps As Single, pd As Single) As Single
        ' Collects the loads of every runnable step at the current speed.
        Dim maxBhp As Single = VLine(ps, pd, rpm0), loads As New List(Of Single), jump As Single
        For ls As Integer = 1 To Kernel.NumberOfLoadSteps
            If Runs(ls, maxBhp) Then loads.Add(Kernel.ACI_OneVLineYBHP(ls))
        Next
        ' Fewer than two runnable steps have no gap to measure.
        If loads.Count < 2 Then Return MissingValue
        ' Sorting puts each gap between neighbouring loads. Loads of 400, 550 and 900 HP with 1000
        ' HP allowed give gaps of 150 and 350, so 35%.
        loads.Sort()
        For i As Integer = 1 To loads.Count - 1
            jump = Math.Max(jump, loads(i) - loads(i - 1))
        Next
        Return jump / maxBhp * 100
    End Function
End Class

Public Class TolerancesDialog
    Inherits MapDialog
    Public Sub New()
        ' StepOf records the picked step so ReadOut names it; results below 1 show UNSAFE.
        AddMap("Ideal Load Step (best load)", Function(ps, pd) StepOf(PickStep(ps, pd, 1)), fmt:="0", isStep:=True, readout:=AtCurrentSpeed() & "load step: best load.")
    End Sub
End Class

Public Class ConversionDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Optimum Load Step (best load per flow)", Function(ps, pd) StepOf(PickStep(ps, pd, 3)), fmt:="0", isStep:=True, readout:=AtCurrentSpeed() & "load step: best load per flow.")
    End Sub
End Class

Public Class UnitsDialog
    Inherits MapDialog
    Public Sub New()
        AddMap(New MapMetric With {.Title = "Safe Start-Up Load Step (Pd ramped up from Ps at minimum speed)", .Value = AddressOf SafeStartup, .Fmt = "0", .IsStep = True,
               .Readout = "Generate computes every cell at the minimum speed, " & Format(SampleSpeed(0), "#####0") & " rpm; load step: the start-up finder's, with Pd ramped up from Ps."})
    End Sub

    ''' <summary>The step that the Safe Start-Up Load Step finder gives at the cell, at the minimum speed.</summary>
    Private Function SafeStartup(ps As Single, pd As Single) As Single
        curRpm = SampleSpeed(0)
        ' The host's start-up finder receives the minimum speed, the cell's pressures and this
        ' dialog's suction temperatures.
        Return StepOf(Host.SafeStartupStep(curRpm, ps, pd, ts))
    End Function
End Class

Public Class BearingDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Load-Step Safety (most loaded step safe at every speed; double-click a cell for details)", AddressOf SafeStep, fmt:="0", isStep:=True,
               readout:=AtSampleSpeeds() & "load step: the most loaded one that runs at all five.")
    End Sub

    Private Function SafeStep(ps As Single, pd As Single) As Single
        ' Slot 0 stays False, so Array.IndexOf returns the lowest step that runs at all five
        ' speeds. When none does it returns -1, which StepOf turns into 0 and the grid shows as
        ' UNSAFE.
        Dim ok(Kernel.NumberOfLoadSteps) As Boolean
        For ls As Integer = 1 To Kernel.NumberOfLoadSteps
            ok(ls) = True
        Next
        For i As Integer = 0 To 4
            Dim maxBhp As Single = VLine(ps, pd, SampleSpeed(i))
            For ls As Integer = 1 To Kernel.NumberOfLoadSteps
                ok(ls) = ok(ls) AndAlso Runs(ls, maxBhp)
            Next
        Next
        Return StepOf(Array.IndexOf(ok, True))
    End Function

    ''' <summary>The most loaded runnable step per speed (rows) and stage 1 suction temperature (5 °F columns).</summary>
    Protected Overrides Sub CellChosen(c As Integer, r As Integer)
        Dim ps As Single = PsAt(c), pd As Single = PdAt(r), ts1 As Single = ts(1), t0 As Single = Kernel.RangeInfo(1, 11), n As Integer = 1
        ' Columns step stage 1 Ts by 5 deg F across the range, at most 21 of them: 40 to 120 gives
        ' Int(80 / 5) + 1 = 17. An empty range gives one column at the current Ts.
        If Kernel.RangeInfo(1, 12) > t0 Then n = Math.Min(21, CInt(Int((Kernel.RangeInfo(1, 12) - t0) / 5)) + 1) Else t0 = ts1
        Dim data As New List(Of String)
        For i As Integer = 0 To 4
            For j As Integer = 0 To n - 1
                ' ts(1) is changed for each VLine and restored once the loops finish.
                ts(1) = t0 + 5 * j
                Dim ls As Integer = FirstRun(VLine(ps, pd, SampleSpeed(i)))
                ' Row-major: five speed rows of n columns each, tab-joined for CellDetailsForm.
                data.Add(If(ls > 0, CStr(ls), "UNSAFE"))
            Next
        Next
        ts(1) = ts1
        ' VLine left the kernel at the last sample speed.
        RestoreState()
        Dim f As New CellDetailsForm With {._cellData = String.Join(vbTab, data), ._columnCount = n, ._rowCount = 5, ._rowStart = 0, ._rowEnd = 4,
            ._startValue = t0, ._stepFactor = 5, ._tsModeText = "Columns: stage 1 Ts (deg F)",
            ._psText = "Ps = " & Format(DisplayP(ps), "####0.0") & " " & PressureUnit, ._pdText = "Pd = " & Format(DisplayP(pd), "####0.0") & " " & PressureUnit}
        f.ShowDialog(Me)
    End Sub
End Class

Public Class FlowDialog
    Inherits MapDialog
    Public Sub New()
        ' Limit 1 with lowIsBad, so a cell where no step runs is red.
        AddMap("Unit Runnability (runnable load steps)", AddressOf RunnableSteps, Function() 1, NoUnit, "steps", "0", True, readout:=AtCurrentSpeed() & "load steps: every one, counting those that run.")
    End Sub

    Private Function RunnableSteps(ps As Single, pd As Single) As Single
        Dim maxBhp As Single = VLine(ps, pd, rpm0), n As Integer
        For ls As Integer = 1 To Kernel.NumberOfLoadSteps
            If Runs(ls, maxBhp) Then n += 1
        Next
        Return n
    End Function
End Class

Public Class PointDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Unit Operating Robustness (% of speed/load-step points runnable)", AddressOf Robustness, readout:=AtSampleSpeeds() & "load steps: every active one, counting those that run.")
    End Sub

    Private Function Robustness(ps As Single, pd As Single) As Single
        Dim n, total As Integer
        For i As Integer = 0 To 4
            Dim maxBhp As Single = VLine(ps, pd, SampleSpeed(i))
            For ls As Integer = 1 To Kernel.NumberOfLoadSteps
                ' At each speed every active step adds to the total and each runnable one adds to
                ' n. Example: 3 active steps over five speeds give 15 points, and 12 runnable
                ' gives 80%.
                If Kernel.ACI_LoadStepActive(ls) Then total += 1
                If Runs(ls, maxBhp) Then n += 1
            Next
        Next
        Return If(total > 0, n / total * 100, MissingValue)
    End Function
End Class

Public Class RodDialog
    Inherits MapDialog
    Public Sub New()
        ' StepRows gives one row per load step at the captured Pd, each row computed on its own
        ' step through Calc.
        AddMap(New MapMetric With {.Title = "Load-Step Curves (load of each step at the current Pd)", .Value = Std(AddressOf BHP),
               .Limit = Function() Kernel.ACI_FrameMaxAllowedBHP, .UnitType = Power, .BaseUnit = "HP", .StepRows = True})
    End Sub
End Class

Public Class PlotOptionsDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Maximum Load-Step-Number Change (minimum to maximum speed)", AddressOf StepChange, Nothing, NoUnit, "steps", "0",
               readout:="Generate computes every cell at the minimum and maximum speeds, " & Format(SampleSpeed(0), "#####0") & " and " & Format(SampleSpeed(4), "#####0") &
                        " rpm; load step: the most loaded runnable one at each.")
    End Sub

    Private Function StepChange(ps As Single, pd As Single) As Single
        ' A step must run at both ends of the speed range; otherwise the cell gets MissingValue.
        Dim a As Integer = FirstRun(VLine(ps, pd, SampleSpeed(0))), b As Integer = FirstRun(VLine(ps, pd, SampleSpeed(4)))
        Return If(a > 0 AndAlso b > 0, Math.Abs(a - b), MissingValue)
    End Function
End Class

Public Class ConditionsDialog
    Inherits MapDialog
    Private WithEvents animation As New System.Windows.Forms.Timer With {.Interval = 500}
    ''' <summary>
    ''' Row-major index of the last animated cell; -1 before the first tick.
    ''' </summary>
    Private cell As Integer = -1

    Public Sub New()
        AddMap("Animate Plots (unit load)", Std(AddressOf BHP), Function() Kernel.ACI_FrameMaxAllowedBHP, Power, "HP")
        ' Starts only after a Generate has filled values; pressing the button again stops it.
        AddButton("Animate / Stop", Sub() animation.Enabled = values IsNot Nothing AndAlso Not animation.Enabled)
    End Sub

    ''' <summary>Steps the main window's operating point (Ps, Pd) across the map's cells.</summary>
    Private Sub animation_Tick(sender As Object, e As EventArgs) Handles animation.Tick
        Dim c, r As Integer, h As MainForm = Host
        ' Advances at most one lap of Cols * nRows cells, stopping at the next cell that has a
        ' value. Cell 25 with 21 columns is column 4, row 1.
        For k As Integer = 1 To Cols * nRows
            cell = (cell + 1) Mod (Cols * nRows)
            c = cell Mod Cols
            r = cell \ Cols
            If values(c, r) <> MissingValue Then Exit For
        Next
        grid.CurrentCell = grid(c + 1, r)
        ReadOut(c, r)
        If h Is Nothing Then Return
        ' Ps is applied and recalculated before Pd, each through the host's RecalculateLoadStep.
        h.ucOptCond0.ReturnValue = PsAt(c)
        h.RecalculateLoadStep(h.ucOptCond0)
        h.ucOptCond1.ReturnValue = PdAt(r)
        h.RecalculateLoadStep(h.ucOptCond1)
    End Sub

    Private Sub ConditionsDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the timer so that no tick reaches the host after the dialog closes.
        animation.Stop()
    End Sub
End Class

Public Class ConditionPickerDialog
    Inherits MapDialog
    Public Sub New()
        AddMap("Find Best Flow (highest runnable flow over the speed range; double-click a cell to use it)", AddressOf BestFlow, Nothing, Flow, "MMscfd", "####0.000",
               readout:=AtSampleSpeeds() & "load step: the runnable one with the highest flow.")
    End Sub

    Private Function BestFlow(ps As Single, pd As Single) As Single
        ' bestRpm defaults to the current speed when no step wins.
        Dim best As Single = MissingValue, bestLS As Integer, bestRpm As Single = rpm0
        For i As Integer = 0 To 4
            Dim maxBhp As Single = VLine(ps, pd, SampleSpeed(i))
            For ls As Integer = 1 To Kernel.NumberOfLoadSteps
                ' The comparison is strictly greater, so on ties the earliest speed and the lowest
                ' step are kept.
                If Runs(ls, maxBhp) AndAlso Kernel.ACI_OneVLineYFlow(ls) > best Then
                    best = Kernel.ACI_OneVLineYFlow(ls)
                    bestLS = ls
                    bestRpm = SampleSpeed(i)
                End If
            Next
        Next
        ' Generate stores these as the cell's step and speed, and CellChosen later passes that
        ' speed back.
        curLS = bestLS
        curRpm = bestRpm
        Return best
    End Function

    ''' <summary>Leaves the chosen Ps, Pd and speed in the main window's operating conditions.</summary>
    Protected Overrides Sub CellChosen(c As Integer, r As Integer)
        Dim h As MainForm = Host
        ' Cells without a value are not applied.
        If h Is Nothing OrElse values(c, r) = MissingValue Then Return
        h.ucOptCond0.ReturnValue = PsAt(c)
        h.ucOptCond1.ReturnValue = PdAt(r)
        h.ucOptCond2.ReturnValue = speeds(c, r)
        Close()
    End Sub
End Class

Partial Public Class MainForm
    ''' <summary>The speed of row index of the load-step safety details (CellDetailsForm).</summary>
    Public Function FormatedRPM(ByVal index As Integer) As String
        ' Index 0 to 4 gives the five sample speeds, which are the rows of BearingDialog's
        ' details.
        Return Format(MapDialog.SampleSpeed(index), "#####0")
    End Function
End Class
