''' <summary>
''' Shows, in a two-column grid, where the shared compressor kernel could go from its present load
''' step: the steps above, at and below it, the speed and suction-pressure ranges at that step, and
''' an ideal step. Loading the form labels the rows and picks default choices. Any change to the
''' increment, maximum-change or control-flow choice reruns the calculation. The work sits in a
''' shared method that the main window also calls for its own grid. That method captures the
''' kernel's speed, stage-1 suction pressure and load step, queries the kernel, and restores the
''' captured point after each query.
''' </summary>
Public Class AutomationControlForm

    Private Sub AutomationControlForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Eight rows give indexes 0 to 7, which match the labels below and the idealRow of 7 that
        ' RunLoadStepCalculation passes.
        Grid1.Rows.Add(8)

        Grid1.Item(0, 0).Value = "Next Load Step Up:"
        Grid1.Item(0, 1).Value = "Current Load Step:"
        Grid1.Item(0, 2).Value = "Next Load Step Down:"
        Grid1.Item(0, 3).Value = "Min Speed @ Current LS:"
        Grid1.Item(0, 4).Value = "Max Speed @ Current LS:"
        Grid1.Item(0, 5).Value = "Min Ps @ Current LS/RPM:"
        Grid1.Item(0, 6).Value = "Max Ps @ Current LS/RPM:"
        Grid1.Item(0, 7).Value = "Ideal Load Step:"

        ' The two columns take 60% and 35% of the grid width, which leaves 5% unassigned.
        Grid1.Columns(0).Width = CInt(Grid1.Width * 0.6)
        Grid1.Columns(1).Width = CInt(Grid1.Width * 0.35)

        ' Setting SelectedIndex raises SelectedIndexChanged when the index actually changes, and
        ' that runs RunLoadStepCalculation, so the grid is filled as the form opens.
        cmbIncrements.SelectedIndex = 0
        cmbMaxLoadChng.SelectedIndex = 3

    End Sub

    ''' <summary>
    ''' Fills this form's grid from its own choices.
    ''' </summary>
    Public Sub RunLoadStepCalculation()
        ' Only the first character of the increment text is parsed, so each increment must be a
        ' single digit; for example, a text starting "5" gives 5.
        Dim incrementPercent As Single = PlotHelpers.ParseFloatOrZero(Strings.Left(cmbIncrements.Text, 1))
        Dim maxLoadChng As Single

        ' How many leading characters hold the number depends on the item's position: one for the
        ' first item, two for the middle items, and three for the last. For example, a middle item
        ' whose text starts "25" gives 25.
        If cmbMaxLoadChng.SelectedIndex = 0 Then
            maxLoadChng = PlotHelpers.ParseFloatOrZero(Strings.Left(cmbMaxLoadChng.Text, 1))
        ElseIf cmbMaxLoadChng.SelectedIndex > 0 And cmbMaxLoadChng.SelectedIndex < cmbMaxLoadChng.Items.Count - 1 Then
            maxLoadChng = PlotHelpers.ParseFloatOrZero(Strings.Left(cmbMaxLoadChng.Text, 2))
        Else
            maxLoadChng = PlotHelpers.ParseFloatOrZero(Strings.Left(cmbMaxLoadChng.Text, 3))
        End If

        ' Checked passes CInt(Not True) = 0. Unchecked passes CInt(True) = -1.
        FillLoadStepGrid(MainForm, Grid1, CInt(Not chkControlFlow.Checked), incrementPercent, maxLoadChng, 7)
    End Sub

    ''' <summary>
    ''' Fills column 1 of rows 0 to 6 of grid, and of idealRow with the ideal load step, for the
    ''' next-step basis, increment and maximum load change (percent) at host's operating point.
    ''' The main window's Automation tab fills its own grid with it. RPM, stage-1 suction
    ''' pressure and the load step are captured first, and the kernel is set back to them before
    ''' each calculation and once more at the end.
    ''' </summary>
    Public Shared Sub FillLoadStepGrid(host As MainForm, grid As DataGridView, basis As Integer, incrementPercent As Single, maxLoadChng As Single, idealRow As Integer)
        Dim tempMinSpeed As Single
        Dim tempMaxSpeed As Single
        Dim tempLoadStep As Integer
        Dim UnitConvert As UnitConversion.UnitConvert
        Dim kernelControl As eRCM_Kernel.eRCM_KernelControl

        UnitConvert = New UnitConversion.UnitConvert
        UnitConvert.AtmPressure = PlotHelpers.Kernel.AtmPress

        kernelControl = PlotHelpers.Kernel

        ' The selected load step, the RPM and the stage-1 suction pressure are read before any
        ' kernel call, because the queries below move the kernel off this point.
        tempLoadStep = PlotHelpers.SelectedLoadStep

        Dim tempRPM As Single = kernelControl.ACI_CurrentRPM
        Dim tempPs1 As Single = kernelControl.StageInfo(1, CompressorStages.Ps_)

        ' Percentages become fractions, e.g. 20 gives 0.2.
        kernelControl.ACI_SetAutomationVariables(basis, incrementPercent / 100, maxLoadChng / 100, host.ucOptCond0.ReturnValue, host.ucOptCond1.ReturnValue, host.ucOptCond2.ReturnValue)

        ' The current step is set to the captured one so that NextLoadStepUp and NextLoadStepDown
        ' are measured from it.
        kernelControl.CurrentLoadStep = tempLoadStep

        Dim nextLoadStep As Integer
        nextLoadStep = kernelControl.NextLoadStepUp
        grid.Item(1, 0).Value = host.GetStepName(nextLoadStep) & " [" & nextLoadStep & "]"

        nextLoadStep = tempLoadStep
        ' The text is "name [index]", e.g. a step at index 3 shows its name followed by " [3]".
        grid.Item(1, 1).Value = host.GetStepName(nextLoadStep) & " [" & tempLoadStep & "]"

        nextLoadStep = kernelControl.NextLoadStepDown
        grid.Item(1, 2).Value = host.GetStepName(nextLoadStep) & " [" & nextLoadStep & "]"

        ' This block restores the captured point. It clears the errors, sets the speed and the
        ' frame BHP limit for that speed, applies the step's clearances, sets the first-stage
        ' temperature and pressure and the last-stage discharge pressure, and applies the step
        ' pressures. It then sets the suction temperature of stages 2 and up and computes the
        ' point before asking for the speed range.
        kernelControl.ACI_SetErrorsFound(0)
        kernelControl.ACI_ChangeSpeed(tempRPM)
        kernelControl.ACI_SetFrameMaxAllowedBHP(kernelControl.ACI_FindMaxAllowedBHP(tempRPM))
        kernelControl.ACI_ImplementLoadStepClrs(tempLoadStep)
        kernelControl.ACI_ChangeOperatingConditionsTs1Ps1PdN(kernelControl.StageInfo(1, CompressorStages.Ts1), tempPs1, kernelControl.StageInfo(kernelControl.NumberOfStages, CompressorStages.Pd_))
        kernelControl.ACI_ImplementLoadStepPressures(tempLoadStep)
        For i = 2 To kernelControl.NumberOfStages
            kernelControl.ACI_ChangeSuctTempF(kernelControl.StageInfo(i, CompressorStages.Ts1), i, True)
        Next i
        kernelControl.ACI_CalcSinglePoint(tempLoadStep, True, True)
        kernelControl.ACI_FindSpeedRange()

        ' The range is copied out before the point is restored again, because the restore and
        ' recalculation below run FindSpeedRange once more.
        tempMinSpeed = kernelControl.MinSpeedCurrentLS
        tempMaxSpeed = kernelControl.MaxSpeedCurrentLS
        kernelControl.ACI_SetErrorsFound(0)
        kernelControl.ACI_ChangeSpeed(tempRPM)
        kernelControl.ACI_SetFrameMaxAllowedBHP(kernelControl.ACI_FindMaxAllowedBHP(tempRPM))
        kernelControl.ACI_ImplementLoadStepClrs(tempLoadStep)
        kernelControl.ACI_ChangeOperatingConditionsTs1Ps1PdN(kernelControl.StageInfo(1, CompressorStages.Ts1), tempPs1, kernelControl.StageInfo(kernelControl.NumberOfStages, CompressorStages.Pd_))
        kernelControl.ACI_ImplementLoadStepPressures(tempLoadStep)
        For i = 2 To kernelControl.NumberOfStages
            kernelControl.ACI_ChangeSuctTempF(kernelControl.StageInfo(i, CompressorStages.Ts1), i, True)
        Next i
        kernelControl.ACI_CalcSinglePoint(tempLoadStep, True, True)
        kernelControl.ACI_FindSpeedRange()

        ' "####0" rounds to a whole number with no grouping, e.g. 1234.6 shows as "1235".
        grid.Item(1, 3).Value = Format(tempMinSpeed, "####0")
        grid.Item(1, 4).Value = Format(tempMaxSpeed, "####0")

        ' The pressure range is found from the point just restored, not from wherever the speed
        ' search left the kernel.
        kernelControl.ACI_FindPsRange()

        ' The speed variables are reused to hold the suction pressures, converted from psiG to
        ' PlotHelpers.PressureUnit.
        tempMinSpeed = kernelControl.MinSuctPressureCurrentLS
        ' The kernel gives suction pressure in psiG, and UnitConvert needs the kernel's
        ' atmospheric pressure, which was set at the top of the method, to change gauge values
        ' into the display unit.
        tempMinSpeed = UnitConvert.Convert(tempMinSpeed, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
        tempMaxSpeed = kernelControl.MaxSuctPressureCurrentLS
        tempMaxSpeed = UnitConvert.Convert(tempMaxSpeed, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)

        grid.Item(1, 5).Value = Format(tempMinSpeed, "####0")
        grid.Item(1, 6).Value = Format(tempMaxSpeed, "####0")

        ' The captured point is restored and recalculated so that FindOptimalLoadStep starts from
        ' the current operating point.
        kernelControl.ACI_SetErrorsFound(0)
        kernelControl.ACI_ChangeSpeed(tempRPM)
        kernelControl.ACI_SetFrameMaxAllowedBHP(kernelControl.ACI_FindMaxAllowedBHP(tempRPM))
        kernelControl.ACI_ImplementLoadStepClrs(tempLoadStep)
        kernelControl.ACI_ChangeOperatingConditionsTs1Ps1PdN(kernelControl.StageInfo(1, CompressorStages.Ts1), tempPs1, kernelControl.StageInfo(kernelControl.NumberOfStages, CompressorStages.Pd_))
        kernelControl.ACI_ImplementLoadStepPressures(tempLoadStep)
        For i = 2 To kernelControl.NumberOfStages
            kernelControl.ACI_ChangeSuctTempF(kernelControl.StageInfo(i, CompressorStages.Ts1), i, True)
        Next i
        kernelControl.ACI_CalcSinglePoint(tempLoadStep, True, True)

        nextLoadStep = kernelControl.FindOptimalLoadStep(1, 0, -1)
        grid.Item(1, idealRow).Value = host.GetStepName(nextLoadStep) & " [" & nextLoadStep & "]"

        ' The last restore leaves the kernel at the captured point once the grid is filled.
        kernelControl.ACI_SetErrorsFound(0)
        kernelControl.ACI_ChangeSpeed(tempRPM)
        kernelControl.ACI_SetFrameMaxAllowedBHP(kernelControl.ACI_FindMaxAllowedBHP(tempRPM))
        kernelControl.ACI_ImplementLoadStepClrs(tempLoadStep)
        kernelControl.ACI_ChangeOperatingConditionsTs1Ps1PdN(kernelControl.StageInfo(1, CompressorStages.Ts1), tempPs1, kernelControl.StageInfo(kernelControl.NumberOfStages, CompressorStages.Pd_))
        kernelControl.ACI_ImplementLoadStepPressures(tempLoadStep)
        For i = 2 To kernelControl.NumberOfStages
            kernelControl.ACI_ChangeSuctTempF(kernelControl.StageInfo(i, CompressorStages.Ts1), i, True)
        Next i
        ' For multistage units, only the error bits in this mask are kept. The other bits stay
        ' cleared from the reset above, and a single-stage unit keeps none.
        If kernelControl.NumberOfStages > 1 Then kernelControl.ACI_SetErrorsFound(kernelControl.ACI_ErrorsFound() And 786464UL)


        kernelControl.ACI_CalcSinglePoint(tempLoadStep, True, True)

        ' Only this local reference is released; the kernel itself stays held by
        ' PlotHelpers.Kernel.
        kernelControl = Nothing
    End Sub

    ''' <summary>
    ''' One handler serves both combo boxes, so changing either one recomputes the whole grid.
    ''' </summary>
    Private Sub cmbIncrements_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbIncrements.SelectedIndexChanged, cmbMaxLoadChng.SelectedIndexChanged
        RunLoadStepCalculation()
    End Sub

    Private Sub chkControlFlow_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chkControlFlow.Click
        RunLoadStepCalculation()
    End Sub

    Private Sub AutomationControlForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This clears the shared flag so other code can see that the panel is no longer open.
        PlotHelpers.AutomationPanelOpen = False
    End Sub

    Private Sub cmdNdxHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNdxHelp.Click
        ' The help text explains that the grid's bracketed indexes count load steps from 1 at
        ' maximum load, whatever names the user gave them.
        Dim tACIMsgBox As New ACI_Message_Box.ACIMsgBox
        Dim tMsg As String = ""
        tMsg = "Index values are the actual numeric values returned from Examplecorp’s eRCM Express co-processing unit to the calling PLC." & vbCrLf & vbCrLf
        tMsg = tMsg + "Within eRCM Express, the first (maximum load) Load Step is assigned the index value of one (1), regardless of how the load steps are numbered/named by the user." & vbCrLf & vbCrLf
        tMsg = tMsg + "As the unit is unloaded via load steps, subsequent load steps have increasing index values. The index of the last Load Step always equals the number of load steps defined by the unloading sequence."
        ' Only the OK button is shown, and its caption comes from the localized text resources.
        tACIMsgBox.Display(tMsg, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub
End Class
