''' <summary>
''' Lets the user enter live suction and per-stage discharge pressures and shows the load step the
''' kernel derives from them. On load, the form shows only the discharge fields that the kernel's
''' stage count needs and sets every pressure field's atmospheric pressure and display unit. Leaving
''' any pressure field, or toggling the live-pressure checkbox, runs CalcLiveLoadSteps. That method
''' first recalculates the main form's load step, then passes the flag and all pressures to the
''' kernel. It runs the kernel's processing and finally reads back whether live pressures were used
''' and the apparent load step.
''' </summary>
Public Class LivePressureForm
    Inherits System.Windows.Forms.Form

    '==========================================================================
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '==========================================================================

        Icon = MainForm.Icon

        ' Stage 1 fields are never hidden; the higher ones follow the stage count, so with 3
        ' stages fields 2 and 3 show and 4 to 6 stay hidden.
        lblStgPd2.Visible = PlotHelpers.Kernel.NumberOfStages >= 2
        lblStgPd3.Visible = PlotHelpers.Kernel.NumberOfStages >= 3
        lblStgPd4.Visible = PlotHelpers.Kernel.NumberOfStages >= 4
        lblStgPd5.Visible = PlotHelpers.Kernel.NumberOfStages >= 5
        lblStgPd6.Visible = PlotHelpers.Kernel.NumberOfStages >= 6

        ucStgPd2.Visible = PlotHelpers.Kernel.NumberOfStages >= 2
        ucStgPd3.Visible = PlotHelpers.Kernel.NumberOfStages >= 3
        ucStgPd4.Visible = PlotHelpers.Kernel.NumberOfStages >= 4
        ucStgPd5.Visible = PlotHelpers.Kernel.NumberOfStages >= 5
        ucStgPd6.Visible = PlotHelpers.Kernel.NumberOfStages >= 6

        ' Pushes the kernel's atmospheric pressure into the form's controls.
        PlotHelpers.SetAtmPressureRecursive(Me, PlotHelpers.Kernel.AtmPress)

        ucStgPs1.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd1.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd2.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd3.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd4.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd5.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert
        ucStgPd6.DisplayUnit = PlotHelpers.PressureUnit               ' sets up and runs Units Convert


    End Sub

    '============================================================
    Private Sub CalcLiveLoadSteps()
        '============================================================

        Dim oKernel As eRCM_Kernel.eRCM_KernelControl = PlotHelpers.Kernel
        ' Refreshes the main form's load step for operating condition ucOptCond0 before the live
        ' values are handed to the kernel.
        MainForm.RecalculateLoadStep(MainForm.ucOptCond0)

        ' The checkbox becomes the kernel's integer flag: checked gives 1, unchecked gives 0.
        If chkUseLivePressures.Checked = True Then
            oKernel.SetForceLivePressures(1)
        Else
            oKernel.SetForceLivePressures(0)
        End If

        ' Only stage 1 receives a suction pressure; the other stages get discharge pressures only.
        oKernel.SetLiveStageSuctPress(1, ucStgPs1.ReturnValue)
        For Stage As Integer = 1 To oKernel.NumberOfStages
            ' The control name is built from the stage number, so stage 3 reads the field named
            ' ucStgPd3.
            Dim PressDischName As String = "ucStgPd" & CStr(Stage)                                                       ' construct name of individual pressure value 
            Dim oUnitConvert As UnitConversion.UnitConvert = PlotHelpers.FindControlByName(Me, PressDischName)
            oKernel.SetLiveStageDischPress(Stage, oUnitConvert.ReturnValue)
        Next

        ' Runs after the flag and every pressure are set, so the results read below reflect these
        ' inputs.
        oKernel.ProcessLivePressures()

        ' Any value other than 0 or 1 leaves the label text as it was.
        Select Case oKernel.GetLivePressuresBeingUsed
            Case 0                      'No'
                lblLivePressUsed.Text = "0-No"
            Case 1                      'Yes'
                lblLivePressUsed.Text = "1-Yes"
        End Select


        lblLoadStep.Text = oKernel.GetLivePressuresApparentLS            '2022-11-13 all ls's set to zero'


        oKernel = Nothing

    End Sub
    '===========================================================================================================================================
    Private Sub Enter_keyPressed(ByVal tb As Object) Handles ucStgPd5.EnterKeyPressed, ucStgPd4.EnterKeyPressed, ucStgPd3.EnterKeyPressed, ucStgPd2.EnterKeyPressed, ucStgPd1.EnterKeyPressed, ucStgPs1.EnterKeyPressed, ucStgPd6.EnterKeyPressed
        '===========================================================================================================================================
        Me.SelectNextControl(tb, True, True, True, True)
    End Sub
    '==========================================================================
    Private Sub ucStgPs1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucStgPs1.Leave, ucStgPd6.Leave, ucStgPd5.Leave, ucStgPd4.Leave, ucStgPd3.Leave, ucStgPd2.Leave, ucStgPd1.Leave
        '==========================================================================
        CalcLiveLoadSteps()

    End Sub
    '========================================================================
    Private Sub chkUseLivePressures_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseLivePressures.CheckedChanged
        '========================================================================
        CalcLiveLoadSteps()
    End Sub
End Class
