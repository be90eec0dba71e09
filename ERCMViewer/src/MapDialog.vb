''' <summary>
''' One metric of a map: its value at (Ps, Pd in psiG) after the kernel calls it makes, the limit it is
''' judged against (NaN = only the kernel's limit flags) and its unit. UnitType TypePercent means the
''' value is shown in BaseUnit without conversion.
''' </summary>
Public Class MapMetric
    Public Title As String
    ''' <summary>
    ''' Called by Generate with (Ps, Pd) in psiG for each cell where Ps is below Pd. It returns
    ''' MissingValue when there is no solution, and the grid shows that as N/A.
    ''' </summary>
    Public Value As Func(Of Single, Single, Single)
    ''' <summary>
    ''' ShowLimit evaluates this when the metric is shown, on Generate and on unit changes. Nothing,
    ''' or a NaN result, leaves only the kernel's limit flags to colour cells.
    ''' </summary>
    Public Limit As Func(Of Single)
    ''' <summary>
    ''' True flips Beyond, so values under the limit are the bad ones.
    ''' </summary>
    Public LowIsBad As Boolean
    Public UnitType As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypePercent
    Public BaseUnit As String = "%"
    Public Fmt As String = "#####0.0"
    ''' <summary>The value is a load step number; below 1 shows UNSAFE.</summary>
    Public IsStep As Boolean
    ''' <summary>Rows are the load steps (at the current Pd) instead of Pd values.</summary>
    Public StepRows As Boolean
    ''' <summary>What Generate computes, where that is not the current speed and load step ({0}: the selection mode's step).</summary>
    Public Readout As String
End Class

''' <summary>
''' The plain Ps x Pd map/table behind the Maps/Tables menu, on the pattern of FlowMapForm: axes from
''' RangeInfo, a resolution choice, Generate computes every cell through the kernel at the current
''' speed and suction temperatures, cells are coloured against the metric's limit, the read-out
''' follows the mouse, and Copy goes through TablesCopyForm (last row = Ps headers, column 0 = Pd).
''' The named dialogs are subclasses that add their metrics with AddMap.
''' </summary>
Public Class MapDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fixed count of Ps columns. The grid has one more column, column 0, which holds the Pd or
    ''' load-step headers.
    ''' </summary>
    Protected Const Cols As Integer = 21
    Protected maps As New List(Of MapMetric)
    Protected WithEvents grid As New DataGridView
    Friend WithEvents cmbMap As New ComboBox
    Protected WithEvents cmbResolution As New ComboBox
    Protected WithEvents ucUnits As New UnitConversion.UnitConvert
    Protected WithEvents cmdGenerate As New Button, cmdCopy As New Button, cmdClose As New Button
    Protected lblLimit As New Label, lblReadout As New Label
    Protected pnlBottom As New FlowLayoutPanel
    Protected progress As New ProgressBar

    ''' <summary>
    ''' Per-cell results indexed (column, row) and sized by Generate. values stays Nothing until the
    ''' first Generate, and the handlers use that as their no-map test. steps and speeds hold the
    ''' curLS and curRpm each cell left behind; flags holds the kernel limit flags.
    ''' </summary>
    Public values(,) As Single, steps(,) As Integer, speeds(,) As Single, flags(,) As Boolean
    Public nRows As Integer
    ''' <summary>
    ''' The axis ranges in psiG are re-read on each Generate. rpm0, maxLoad0 and pd0 are captured
    ''' once in the constructor, so RestoreState and the step-row maps can return to the kernel
    ''' state the dialog started from.
    ''' </summary>
    Protected psMin, psMax, pdMin, pdMax, rpm0, maxLoad0, pd0, limitValue As Single
    ''' <summary>
    ''' Suction temperature per stage at indices 1 to 6 (index 0 unused), filled in the constructor
    ''' and pushed back into the kernel before each calculation.
    ''' </summary>
    Protected ts(6) As Single
    ''' <summary>
    ''' lsMode is the selection mode fixed at the start of Generate. rowStep is nonzero only while a
    ''' step-row map runs, and it forces that step. curLS is written by the metric functions and
    ''' copied into steps.
    ''' </summary>
    Protected lsMode, rowStep, curLS As Integer
    Protected curRpm As Single
    ''' <summary>
    ''' stopGenerate is set by Escape and checked after each row. quiet silences
    ''' ucUnits_UnitsChanged while ShowMetric reprograms the unit control.
    ''' </summary>
    Private stopGenerate, quiet As Boolean
    Private ReadOnly okColor As Color = Color.FromArgb(148, 220, 148), flagColor As Color = Color.FromArgb(220, 220, 148), badColor As Color = Color.FromArgb(220, 148, 148)

    Public Sub New()
        Size = New Size(1000, 720)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        MinimizeBox = False
        grid.Dock = DockStyle.Fill
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.AllowUserToResizeRows = False
        grid.ReadOnly = True
        grid.RowHeadersVisible = False
        grid.ColumnHeadersHeight = 20
        grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        grid.RowTemplate.Height = 18
        grid.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim top As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        cmbMap.DropDownStyle = ComboBoxStyle.DropDownList
        cmbMap.Width = 260
        cmbResolution.DropDownStyle = ComboBoxStyle.DropDownList
        cmbResolution.Items.AddRange(New Object() {"21 x 11", "21 x 21", "21 x 41"})
        cmbResolution.SelectedIndex = 1
        lblLimit.AutoSize = True
        top.Controls.AddRange(New Control() {cmbMap, New Label With {.Text = "Resolution (Ps x Pd):", .AutoSize = True}, cmbResolution, lblLimit, ucUnits})
        pnlBottom.Dock = DockStyle.Bottom
        pnlBottom.Height = 90
        AddLegend(okColor, "Within limit")
        AddLegend(flagColor, "Within limit, kernel limit flags set")
        AddLegend(badColor, "Beyond limit / unsafe")
        AddLegend(Color.White, "N/A: no solution")
        pnlBottom.SetFlowBreak(pnlBottom.Controls(pnlBottom.Controls.Count - 1), True)
        lblReadout.Width = 960
        progress.Maximum = 1000
        cmdGenerate.Text = "Generate"
        cmdCopy.Text = "Copy"
        cmdCopy.Enabled = False
        cmdClose.Text = "Close"
        pnlBottom.Controls.AddRange(New Control() {lblReadout, progress, cmdGenerate, cmdCopy, cmdClose})
        pnlBottom.SetFlowBreak(lblReadout, True)
        Controls.Add(grid)
        Controls.Add(top)
        Controls.Add(pnlBottom)
        ' The unit control is given the gas and base conditions it converts with. They are read
        ' once here, so the dialog keeps them for its lifetime.
        ucUnits.BasePressurePSIA = BasePressurePsia
        ucUnits.BaseTemperatureR = BaseTemperatureR
        ucUnits.BaseZ = GasBaseZ
        ucUnits.SpecificGravity = GasSpecificGravity
        ucUnits.MoleWeight = GasMoleWeight
        ucUnits.AtmPressure = CSng(Kernel.AtmPress)
        ' Snapshot of the kernel's speed, allowed frame load and last-stage discharge pressure,
        ' taken before any map changes them.
        rpm0 = Kernel.ACI_CurrentRPM
        maxLoad0 = Kernel.ACI_FrameMaxAllowedBHP
        pd0 = Kernel.StageInfo(Kernel.NumberOfStages, 2)
        ' Math.Min keeps the loop inside ts, which has slots for stages 1 to 6 only.
        For s As Integer = 1 To Math.Min(Kernel.NumberOfStages, 6)
            ts(s) = Kernel.StageInfo(s, 21)
        Next
    End Sub

    Private Sub AddLegend(back As Color, text As String)
        pnlBottom.Controls.Add(New Label With {.BackColor = back, .BorderStyle = BorderStyle.FixedSingle, .Width = 24, .Height = 16})
        pnlBottom.Controls.Add(New Label With {.Text = text, .AutoSize = True})
    End Sub

    Protected Shared ReadOnly Power As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypePower
    Protected Shared ReadOnly Flow As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypeFlowRate
    Protected Shared ReadOnly Temperature As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypeTemperature
    Protected Shared ReadOnly NoUnit As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypePercent

    ''' <summary>
    ''' Convenience overload whose defaults match the MapMetric field defaults, so a metric given no
    ''' unit is shown raw with a % label.
    ''' </summary>
    Protected Sub AddMap(title As String, value As Func(Of Single, Single, Single), Optional limit As Func(Of Single) = Nothing,
                         Optional unitType As UnitConversion.UnitTypeEnum = UnitConversion.UnitTypeEnum.TypePercent, Optional baseUnit As String = "%",
                         Optional fmt As String = "#####0.0", Optional lowIsBad As Boolean = False, Optional isStep As Boolean = False, Optional readout As String = Nothing)
        AddMap(New MapMetric With {.Title = title, .Value = value, .Limit = limit, .UnitType = unitType, .BaseUnit = baseUnit, .Fmt = fmt, .LowIsBad = lowIsBad, .IsStep = isStep, .Readout = readout})
    End Sub

    Protected Sub AddMap(m As MapMetric)
        maps.Add(m)
        cmbMap.Items.Add(m.Title)
        ' The first metric added becomes the selection. cmbMap_SelectedIndexChanged ignores this
        ' change because the handle does not exist yet, and Load shows the metric instead.
        If cmbMap.SelectedIndex < 0 Then cmbMap.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Extra buttons go after Close in the bottom panel's flow.
    ''' </summary>
    Protected Sub AddButton(text As String, handler As EventHandler)
        Dim b As New Button With {.Text = text, .AutoSize = True}
        AddHandler b.Click, handler
        pnlBottom.Controls.Add(b)
    End Sub

    Protected ReadOnly Property Metric As MapMetric
        Get
            ' Math.Max falls back to the first metric when nothing is selected. At least one
            ' AddMap must have run, or the list indexer throws.
            Return maps(Math.Max(cmbMap.SelectedIndex, 0))
        End Get
    End Property

    Protected ReadOnly Property Host As MainForm
        Get
            ' Nothing when the dialog was shown without a MainForm owner. CurrentMode then falls
            ' back to mode 0, and ConditionsDialog's pick and animation skip the host.
            Return TryCast(Owner, MainForm)
        End Get
    End Property

#Region "Units"
    ''' <summary>
    ''' Maps a unit type to its stored display-unit setting, for both reading and writing. Every
    ''' type not listed, pressure included, uses PressureUnit.
    ''' </summary>
    Private Property UnitOf(t As UnitConversion.UnitTypeEnum) As String
        Get
            Select Case t
                Case UnitConversion.UnitTypeEnum.TypePower : Return PowerUnit
                Case UnitConversion.UnitTypeEnum.TypeFlowRate : Return FlowRateUnit
                Case UnitConversion.UnitTypeEnum.TypeTemperature : Return TemperatureLabel
                Case UnitConversion.UnitTypeEnum.TypeFuelRate : Return FuelRateUnit
                Case Else : Return PressureUnit
            End Select
        End Get
        Set(value As String)
            Select Case t
                Case UnitConversion.UnitTypeEnum.TypePower : PowerUnit = value
                Case UnitConversion.UnitTypeEnum.TypeFlowRate : FlowRateUnit = value
                Case UnitConversion.UnitTypeEnum.TypeTemperature : TemperatureLabel = value
                Case UnitConversion.UnitTypeEnum.TypeFuelRate : FuelRateUnit = value
                Case Else : PressureUnit = value
            End Select
        End Set
    End Property

    ''' <summary>The unit control sets the metric's unit, or the pressure axes' unit for metrics without one.</summary>
    Private ReadOnly Property UnitsType As UnitConversion.UnitTypeEnum
        Get
            ' Percent-type metrics have no unit of their own, so in that case the unit control
            ' drives the pressure axes instead.
            If Metric.UnitType = UnitConversion.UnitTypeEnum.TypePercent Then Return UnitConversion.UnitTypeEnum.TypePressure
            Return Metric.UnitType
        End Get
    End Property

    ''' <summary>
    ''' Converts a metric value from its BaseUnit to the chosen display unit. Percent-type values
    ''' pass through unchanged, so their BaseUnit is only a label.
    ''' </summary>
    Protected Function Display(v As Single) As Single
        If Metric.UnitType = UnitConversion.UnitTypeEnum.TypePercent Then Return v
        Return ucUnits.Convert(v, Metric.UnitType, Metric.BaseUnit, UnitOf(Metric.UnitType))
    End Function

    ''' <summary>
    ''' Axis values are stored in psiG and converted only for display; ToPsig is the inverse.
    ''' </summary>
    Protected Function DisplayP(p As Single) As Single
        Return ucUnits.Convert(p, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PressureUnit)
    End Function

    Private Function UnitText() As String
        If Metric.UnitType = UnitConversion.UnitTypeEnum.TypePercent Then Return Metric.BaseUnit
        Return UnitOf(Metric.UnitType)
    End Function

    Private Sub ucUnits_UnitsChanged(sender As Object) Handles ucUnits.UnitsChanged
        ' Set while ShowMetric calls QuickSet, so that programming the control does not overwrite
        ' the stored unit.
        If quiet Then Return
        UnitOf(UnitsType) = ucUnits.DisplayUnit
        ' HasData is the flag that ShowToolDialog checks after the dialog closes before it applies
        ' unit settings in the main window.
        HasData = True
        ' Only the labels and cells are redrawn. Stored values stay in base units, so nothing is
        ' recomputed.
        ShowLimit()
        ShowAll()
    End Sub
#End Region

    Private Sub MapDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The metric chooser is hidden in dialogs that have a single metric.
        cmbMap.Visible = maps.Count > 1
        ShowMetric()
    End Sub

    Private Sub cmbMap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMap.SelectedIndexChanged
        ' Skips the selection made by AddMap inside a subclass constructor; Load shows the metric
        ' once the handle exists.
        If IsHandleCreated Then ShowMetric()
    End Sub

    ''' <summary>
    ''' Resets the dialog for the selected metric: title, unit control, empty grid and read-out
    ''' text. Previous results are dropped because they belong to another metric.
    ''' </summary>
    Private Sub ShowMetric()
        Dim m As MapMetric = Metric
        Text = m.Title & BuildSuctionTempText()
        quiet = True
        If UnitsType = UnitConversion.UnitTypeEnum.TypePressure Then
            ucUnits.QuickSet(0.0, UnitsType, PressureUnit, "psiG", "#####0.00", Color.PeachPuff)
        Else
            ucUnits.QuickSet(0.0, UnitsType, UnitOf(UnitsType), m.BaseUnit, "#####0.00", Color.PeachPuff)
        End If
        ucUnits.ShowOnlyUnits = True
        quiet = False
        ' With values cleared, ShowAll, the mouse read-out and double-click leave the grid alone
        ' until the next Generate.
        values = Nothing
        grid.Rows.Clear()
        grid.Columns.Clear()
        cmdCopy.Enabled = False
        ' A metric's own Readout replaces the default text, and its {0} receives ModeText. For
        ' example, with Best Load checked in the main window, {0} becomes "best load".
        lblReadout.Text = If(m.Readout Is Nothing, AtCurrentSpeed() & "load step: " & ModeText() & ".", String.Format(m.Readout, ModeText()))
        ShowLimit()
    End Sub

    Private Function ModeText() As String
        If Metric.StepRows Then Return "each row's"
        ' Modes 1 to 3 are the values that PickStep passes to FindOptimalLoadStep. Mode 0 means
        ' the main window's selected step, shown as at least 1.
        Select Case CurrentMode()
            Case 1 : Return "best load"
            Case 2 : Return "best flow"
            Case 3 : Return "best load per flow"
            Case Else : Return "current (" & Math.Max(SelectedLoadStep, 1) & ")"
        End Select
    End Function

    Private Function CurrentMode() As Integer
        Dim h As MainForm = Host
        ' Manual selection or a missing owner gives mode 0. Otherwise the result is the first
        ' checked of best load and best flow, and best load per flow when neither is checked.
        If h Is Nothing OrElse h.mnuLSSelectionManual.Checked Then Return 0
        If h.mnuLSSelectionBestLoad.Checked Then Return 1
        If h.mnuLSSelectionBestFlow.Checked Then Return 2
        Return 3
    End Function

    Private Sub ShowLimit()
        Dim m As MapMetric = Metric
        ' A Limit function that returns NaN behaves the same as having no limit.
        limitValue = If(m.Limit Is Nothing, Single.NaN, m.Limit())
        If Single.IsNaN(limitValue) Then
            lblLimit.Text = "Limit: kernel limit flags only"
        Else
            ' Example: a limit of 100 with Fmt "#####0.0" and LowIsBad False reads "Limit: 100.0
            ' HP (maximum)" when the power unit is HP.
            lblLimit.Text = "Limit: " & Format(Display(limitValue), m.Fmt) & " " & UnitText() & If(m.LowIsBad, " (minimum)", " (maximum)")
        End If
    End Sub

#Region "Kernel sequences"
    Public Function PsAt(c As Integer) As Single
        ' Linear across Cols columns, both ends included. With psMin 100 and psMax 300, column 10
        ' gives 100 + 10 * 200 / 20 = 200 psiG.
        Return psMin + c * (psMax - psMin) / (Cols - 1)
    End Function

    Public Function PdAt(r As Integer) As Single
        ' Step-row maps keep every row at the captured last-stage discharge pressure, so nRows can
        ' be 1 without reaching the division below.
        If Metric.StepRows Then Return pd0
        ' Row 0 is the highest Pd, so Pd falls down the grid. With pdMax 1000, pdMin 600 and nRows
        ' 21, row 5 gives 1000 - 5 * 400 / 20 = 900.
        Return pdMax - r * (pdMax - pdMin) / (nRows - 1)
    End Function

    ''' <summary>The read-out's start for cells computed at the current speed.</summary>
    Protected Function AtCurrentSpeed() As String
        Return "Generate computes every cell at " & Format(rpm0, "#####0") & " rpm; "
    End Function

    ''' <summary>The read-out's start for cells computed at the five sample speeds.</summary>
    Protected Shared Function AtSampleSpeeds() As String
        Return "Generate computes every cell at five speeds from " & Format(SampleSpeed(0), "#####0") & " to " & Format(SampleSpeed(4), "#####0") & " rpm; "
    End Function

    ''' <summary>Speed sample i of 0..4 across the unit's speed range.</summary>
    Public Shared Function SampleSpeed(i As Integer) As Single
        ' Five evenly spaced speeds that include both ends. A range of 900 to 1200 rpm gives 900,
        ' 975, 1050, 1125 and 1200.
        Return Kernel.RangeInfo(1, 5) + i * (Kernel.RangeInfo(1, 6) - Kernel.RangeInfo(1, 5)) / 4
    End Function

    ''' <summary>Load step chosen as the main window's selection mode chooses it (0 = the current step).</summary>
    Protected Function PickStep(ps As Single, pd As Single, mode As Integer) As Integer
        ' Mode 0 does not touch the kernel; it returns the main window's selected step, at least
        ' 1.
        If mode = 0 Then Return Math.Max(SelectedLoadStep, 1)
        With Kernel
            ' Step 1's clearances and pressures put the kernel in a known configuration before
            ' FindOptimalLoadStep searches for the given mode. The result can be below 1, which
            ' callers treat as no solution.
            .ACI_ImplementLoadStepClrs(1)
            .ACI_ChangeOperatingConditionsTs1Ps1PdN(ts(1), ps, pd)
            .ACI_ImplementLoadStepPressures(1)
            Return .FindOptimalLoadStep(mode, 0, -1)
        End With
    End Function

    ''' <summary>Single point at (Ps, Pd) on the row's load step or the one the selection mode chooses.</summary>
    Protected Function Calc(ps As Single, pd As Single) As Boolean
        ' A step-row map forces its row's step; otherwise the mode captured at the start of
        ' Generate picks the step.
        Dim ls As Integer = If(rowStep > 0, rowStep, PickStep(ps, pd, lsMode))
        Return ls >= 1 AndAlso CalcAt(ps, pd, ls)
    End Function

    Protected Function CalcAt(ps As Single, pd As Single, ls As Integer) As Boolean
        ' Recorded before the point runs, so the read-out names the step that was tried even when
        ' it fails.
        curLS = ls
        With Kernel
            ' Clearing the error word keeps earlier points' errors out of the flags Generate reads
            ' for this cell.
            .ACI_SetErrorsFound(0)
            .ACI_ImplementLoadStepClrs(ls)
            .ACI_ChangeOperatingConditionsTs1Ps1PdN(ts(1), ps, pd)
            .ACI_ImplementLoadStepPressures(ls)
            ' Stage 1 gets its suction temperature through the operating conditions above; stages
            ' 2 and up get theirs here, after the step's pressures are in place.
            For s As Integer = 2 To .NumberOfStages
                .ACI_ChangeSuctTempF(ts(s), s, True)
            Next
            .ACI_CalcSinglePoint(ls, False, True)
            ' A MissingValue load from the kernel means the point had no solution.
            Return .ACI_SinglePointUnitBHP <> MissingValue
        End With
    End Function

    ''' <summary>Every load step at (Ps, Pd) and the given speed; returns the allowed load there.</summary>
    Protected Function VLine(ps As Single, pd As Single, speed As Single) As Single
        ' Stored so that Generate records the speed of the last VLine the metric ran.
        curRpm = speed
        With Kernel
            ' The kernel speed stays changed after return. Generate and BearingDialog.CellChosen
            ' call RestoreState to put rpm0 back.
            .ACI_ChangeSpeed(speed)
            .ACI_ImplementLoadStepClrs(1)
            .ACI_ChangeOperatingConditionsTs1Ps1PdN(ts(1), ps, pd)
            .ACI_ImplementLoadStepPressures(1)
            For s As Integer = 2 To .NumberOfStages
                .ACI_ChangeSuctTempF(ts(s), s, True)
            Next
            ' Every step is calculated here; Runs and the ACI_OneVLineY functions then read the
            ' per-step results.
            .ACI_CalcAllLoadSteps()
            ' The allowed load at this speed, scaled by SafetyFactor, is the ceiling that Runs
            ' compares each step's load against.
            Return .ACI_FindMaxAllowedBHP(speed) * SafetyFactor
        End With
    End Function

    ''' <summary>
    ''' A step runs when it is active, has no error bits outside the ignore mask, and has a load
    ''' that exists and does not exceed maxBhp. Example: ignore = 4 clears bit 2 from the error word
    ''' before the zero test.
    ''' </summary>
    Protected Function Runs(ls As Integer, maxBhp As Single, Optional ignore As ULong = 0) As Boolean
        With Kernel
            Return .ACI_LoadStepActive(ls) AndAlso (.ACI_OneVLineYErrors(ls) And Not ignore) = 0 AndAlso
                .ACI_OneVLineYBHP(ls) <> MissingValue AndAlso .ACI_OneVLineYBHP(ls) <= maxBhp
        End With
    End Function

    ''' <summary>The most loaded (lowest numbered) runnable step of the last VLine, 0 when none.</summary>
    Protected Function FirstRun(maxBhp As Single) As Integer
        ' Steps are scanned from 1 upward, so the first that runs is the lowest-numbered runnable
        ' one.
        For ls As Integer = 1 To Kernel.NumberOfLoadSteps
            If Runs(ls, maxBhp) Then Return ls
        Next
        Return 0
    End Function

    ''' <summary>Max (or min) of f over the active cylinder ends (e 0 = head, 1 = crank); MissingValue when none.</summary>
    Protected Function Ends(f As Func(Of Integer, Integer, Single), useMin As Boolean) As Single
        ' The MissingValue seed lets Pick adopt the first real value. Ends failing the column
        ' 18/20 test are skipped, so no qualifying end gives MissingValue.
        Dim acc As Single = MissingValue
        For c As Integer = 1 To Kernel.NumberOfCylinders
            For e As Integer = 0 To 1
                If Info(c, e, 18) > 0 AndAlso Info(c, e, 20) <> 0 Then acc = Pick(acc, f(c, e), useMin)
            Next
        Next
        Return acc
    End Function

    Protected Function Info(c As Integer, e As Integer, col As Integer) As Single
        ' e = 0 reads the head-end table; any other value reads the crank-end table.
        Return If(e = 0, Kernel.HECylinderInfo(c, col), Kernel.CECylinderInfo(c, col))
    End Function

    Protected Function Throws(f As Func(Of Integer, Single), useMin As Boolean) As Single
        Dim acc As Single = MissingValue
        For t As Integer = 1 To Kernel.NumberOfThrows
            ' Throws left blank are skipped.
            If Not Kernel.ACI_ThrowLeftBlank(t) Then acc = Pick(acc, f(t), useMin)
        Next
        Return acc
    End Function

    ''' <summary>
    ''' Always the maximum over stages; MissingValue results from f are ignored.
    ''' </summary>
    Protected Function Stages(f As Func(Of Integer, Single)) As Single
        Dim acc As Single = MissingValue
        For s As Integer = 1 To Kernel.NumberOfStages
            acc = Pick(acc, f(s), False)
        Next
        Return acc
    End Function

    ''' <summary>
    ''' Folds one value into a running max or min while ignoring MissingValue. With useMin, a
    ''' Missing accumulator and 5 gives 5, then 3 gives 3, then a Missing value keeps 3.
    ''' </summary>
    Private Shared Function Pick(acc As Single, v As Single, useMin As Boolean) As Single
        If v = MissingValue Then Return acc
        If acc = MissingValue OrElse (useMin AndAlso v < acc) OrElse (Not useMin AndAlso v > acc) Then Return v
        Return acc
    End Function

    ''' <summary>Sum over cylinders of (HE + CE) column col times the stage factor column.</summary>
    Protected Function CylSum(col As Integer, factorCol As Integer) As Single
        Dim sum As Single
        For c As Integer = 1 To Kernel.NumberOfCylinders
            ' Each cylinder's HE and CE sum is weighted by the factor column of that cylinder's
            ' stage. With no cylinders the result is 0.
            sum += (Kernel.HECylinderInfo(c, col) + Kernel.CECylinderInfo(c, col)) * Kernel.StageInfo(Kernel.ACI_CylinderStage(c), factorCol)
        Next
        Return sum
    End Function

    ''' <summary>A metric read after the single point that Calc runs.</summary>
    Protected Function Std(f As Func(Of Single)) As Func(Of Single, Single, Single)
        ' The wrapped f reads kernel results, so it runs only after Calc succeeds; otherwise the
        ' cell gets MissingValue.
        Return Function(ps As Single, pd As Single) If(Calc(ps, pd), f(), MissingValue)
    End Function

    Protected Function StepOf(ls As Integer) As Single
        ' Records a step result as the cell's step. Negative results clamp to 0, which ShowRow
        ' shows as UNSAFE for step metrics and ReadOut leaves out.
        curLS = Math.Max(ls, 0)
        Return curLS
    End Function

    ''' <summary>The lowest discharge temperature limit (°F) of the active cylinder ends.</summary>
    Protected Function TdLimit() As Single
        ' The lowest positive column-33 value over the active ends. When there is none the result
        ' is NaN, so no cell is judged against a limit.
        Dim v As Single = Ends(Function(c, e) If(Info(c, e, 33) > 0, Info(c, e, 33), MissingValue), True)
        Return If(v = MissingValue, Single.NaN, v)
    End Function

    Protected Function BHP() As Single
        Return Kernel.ACI_SinglePointUnitBHP
    End Function

    Protected Function UnitFlow() As Single
        Return Kernel.ACI_SinglePointUnitFlow
    End Function

    ''' <summary>
    ''' Undoes the speed and allowed-load changes that VLine and RatedUtilization leave in the
    ''' kernel.
    ''' </summary>
    Protected Sub RestoreState()
        Kernel.ACI_ChangeSpeed(rpm0)
        Kernel.ACI_SetFrameMaxAllowedBHP(maxLoad0)
    End Sub
#End Region

#Region "Generate"
    ''' <summary>
    ''' Generate calls DoEvents, so clicks can get through while it runs. Controls that would start
    ''' another run, change the metric or close the form stay disabled until it returns, and Copy is
    ''' enabled only after a run.
    ''' </summary>
    Private Sub cmdGenerate_Click(sender As Object, e As EventArgs) Handles cmdGenerate.Click
        cmdGenerate.Enabled = False
        cmdClose.Enabled = False
        cmbMap.Enabled = False
        Cursor = Cursors.WaitCursor
        Generate()
        Cursor = Cursors.Default
        cmdGenerate.Enabled = True
        cmdClose.Enabled = True
        cmbMap.Enabled = True
        cmdCopy.Enabled = True
    End Sub

    Public Sub Generate()
        Dim m As MapMetric = Metric
        ' The selection mode is fixed for the whole run; changing it in the main window mid-run
        ' has no effect on this map.
        lsMode = CurrentMode()
        psMin = Kernel.RangeInfo(1, 1)
        psMax = Kernel.RangeInfo(1, 2)
        pdMin = Kernel.RangeInfo(1, 3)
        pdMax = Kernel.RangeInfo(1, 4)
        ' Resolution index 0, 1 or 2 gives 10 * 2^i + 1 = 11, 21 or 41 rows, matching the combo
        ' texts. Step-row maps get one row per load step.
        nRows = If(m.StepRows, Kernel.NumberOfLoadSteps, 10 * 2 ^ cmbResolution.SelectedIndex + 1)
        ' All four per-cell arrays share the (column, row) shape that ShowRow and ReadOut index.
        ReDim values(Cols - 1, nRows - 1), steps(Cols - 1, nRows - 1), speeds(Cols - 1, nRows - 1), flags(Cols - 1, nRows - 1)
        ShowLimit()
        grid.Rows.Clear()
        grid.Columns.Clear()
        ' Cols + 1 columns: column 0 holds the row headers, so cell (c, r) sits in grid column c +
        ' 1.
        For c As Integer = 0 To Cols
            grid.Columns.Add("c" & c, "")
            grid.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        grid.Columns(0).DefaultCellStyle.BackColor = SystemColors.Control
        ' One extra row at the bottom holds the Ps headers, giving the layout that the Copy path
        ' hands on.
        grid.Rows.Add(nRows + 1)
        grid.Rows(nRows).DefaultCellStyle.BackColor = SystemColors.Control
        ' Prefilling with MissingValue makes the first ShowAll show N/A, and rows left uncomputed
        ' after an Escape stay N/A.
        For r As Integer = 0 To nRows - 1
            For c As Integer = 0 To Cols - 1
                values(c, r) = MissingValue
            Next
        Next
        ShowAll()
        grid.ClearSelection()
        stopGenerate = False
        For r As Integer = 0 To nRows - 1
            ' Only step-row maps set rowStep, with row r using step r + 1.
            rowStep = If(m.StepRows, r + 1, 0)
            For c As Integer = 0 To Cols - 1
                Dim ps As Single = PsAt(c), pd As Single = PdAt(r)
                ' Per-cell defaults: the row's step (0 = none) and the current speed. Metric
                ' functions may overwrite them, and whatever is left is recorded.
                curLS = rowStep
                curRpm = rpm0
                Kernel.ACI_SetErrorsFound(0)
                ' Cells where Ps is at or above Pd are not computed and show N/A.
                values(c, r) = If(ps >= pd, MissingValue, m.Value(ps, pd))
                ' Only kernel errors inside ACI_LimitsErrorFilter mark a cell. Step metrics are
                ' never flagged because their colour comes from the UNSAFE test.
                flags(c, r) = Not m.IsStep AndAlso (Kernel.ACI_ErrorsFound And Kernel.ACI_LimitsErrorFilter) <> 0
                steps(c, r) = curLS
                speeds(c, r) = curRpm
            Next
            ' Progress runs from 0 to 1000: finishing row index 10 of 21 gives CInt(1000 * 11 /
            ' 21) = 524.
            progress.Value = CInt(1000 * (r + 1) / nRows)
            ShowRow(r)
            ' DoEvents repaints the row and lets KeyDown set stopGenerate on Escape; the run stops
            ' after the current row.
            Application.DoEvents()
            If stopGenerate Then Exit For
        Next
        ' rowStep is cleared so that later Calc calls, such as from a double-click, go back to the
        ' selection mode.
        rowStep = 0
        RestoreState()
    End Sub

    Private Sub ShowAll()
        ' There is nothing to draw before the first Generate, or while the grid does not yet have
        ' nRows + 1 rows.
        If values Is Nothing OrElse grid.RowCount <> nRows + 1 Then Return
        grid(0, nRows).Value = If(Metric.StepRows, "LS \ Ps", "Pd \ Ps")
        For c As Integer = 0 To Cols - 1
            ' The Ps headers are converted from psiG to the display unit on each redraw.
            grid(c + 1, nRows).Value = Format(DisplayP(PsAt(c)), "#####0.0")
        Next
        For r As Integer = 0 To nRows - 1
            ShowRow(r)
        Next
    End Sub

    Private Sub ShowRow(r As Integer)
        Dim m As MapMetric = Metric
        ' Row header: the step number for step-row maps, otherwise Pd in the display unit.
        grid(0, r).Value = If(m.StepRows, CStr(r + 1), Format(DisplayP(PdAt(r)), "#####0.0"))
        For c As Integer = 0 To Cols - 1
            Dim v As Single = values(c, r), cell As DataGridViewCell = grid(c + 1, r)
            ' The order of checks sets precedence: Missing, then UNSAFE for step metrics below 1,
            ' then the limit before the kernel flags, so a value beyond the limit is red even when
            ' flags are set.
            If v = MissingValue Then
                cell.Value = "N/A"
                cell.Style.BackColor = Color.White
            ElseIf m.IsStep AndAlso v < 1 Then
                cell.Value = "UNSAFE"
                cell.Style.BackColor = badColor
            Else
                cell.Value = Format(Display(v), m.Fmt)
                ' The limit is compared in base units, before Display. Example with a maximum of
                ' 100: v = 105 is red, v = 90 with flags set is yellow, and v = 90 without flags
                ' is green.
                cell.Style.BackColor = If(Beyond(v), badColor, If(flags(c, r), flagColor, okColor))
            End If
        Next
    End Sub

    Protected Function Beyond(v As Single) As Boolean
        ' Without a limit, no value is beyond it.
        If Single.IsNaN(limitValue) Then Return False
        Return If(Metric.LowIsBad, v < limitValue, v > limitValue)
    End Function

    Private Sub MapDialog_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview, set in the constructor, lets the form see Escape even while the grid has
        ' focus.
        If e.KeyCode = Keys.Escape Then stopGenerate = True
    End Sub
#End Region

#Region "Read-out, copy, close"
    Protected Function ToPsig(p As Single) As Single
        Return ucUnits.Convert(p, UnitConversion.UnitTypeEnum.TypePressure, PressureUnit, "psiG")
    End Function

    Private Sub grid_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellMouseEnter
        ' Skips the row-header column, the Ps header row, and any event before the grid matches
        ' the stored results.
        If values Is Nothing OrElse e.ColumnIndex < 1 OrElse e.RowIndex < 0 OrElse e.RowIndex >= nRows OrElse grid.RowCount <> nRows + 1 Then Return
        ReadOut(e.ColumnIndex - 1, e.RowIndex)
    End Sub

    Protected Sub ReadOut(c As Integer, r As Integer)
        ' Uses the cell's displayed text, so the value matches the grid's format and unit. The
        ' step is added only when one was recorded.
        lblReadout.Text = "Ps=" & Format(DisplayP(PsAt(c)), "####0.0") & " " & PressureUnit & ", Pd=" & Format(DisplayP(PdAt(r)), "####0.0") & " " & PressureUnit &
            ", " & Metric.Title & "=" & grid(c + 1, r).Value & If(Metric.IsStep, "", " " & UnitText()) &
            If(steps(c, r) > 0, ", LS " & StepNames(steps(c, r)), "") & ", " & Format(speeds(c, r), "####0") & " rpm"
    End Sub

    Private Sub grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellDoubleClick
        If values IsNot Nothing AndAlso e.ColumnIndex >= 1 AndAlso e.RowIndex >= 0 AndAlso e.RowIndex < nRows Then CellChosen(e.ColumnIndex - 1, e.RowIndex)
    End Sub

    ''' <summary>A double-clicked cell; the dialogs with a cell window or a pick override it.</summary>
    Protected Overridable Sub CellChosen(c As Integer, r As Integer)
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        Dim f As New TablesCopyForm
        ' Copy hands over the live grid and this form as the image source; the label carries the
        ' metric's unit text.
        f.DataGrid = grid
        f.ImageSource = Me
        f.ReportLabel = Metric.Title & " (" & UnitText() & ")"
        f.ShowDialog(Me)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
#End Region
End Class
