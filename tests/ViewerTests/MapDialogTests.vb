Imports System.IO

Public Class MapDialogTests

    <Fact>
    Public Sub CompressorLoadMapCellEqualsSinglePoint()
        ' The test repeats by hand, on the same kernel, the steps for one map cell and then
        ' compares the dialog's stored power with the result.
        Dim k As eRCM_KernelControl = ERCMViewer.PlotHelpers.Kernel
        Assert.Equal("", k.LoadViewerFile(ExampleUnit()))
        ERCMViewer.PlotHelpers.SelectedLoadStep = 1
        Using dlg As New ERCMViewer.ConfigurationDialog()
            dlg.Generate()
            ' Column 10 and the middle row pick an interior cell. c indexes Ps and r indexes Pd.
            Dim c As Integer = 10, r As Integer = dlg.nRows \ 2
            Dim ps As Single = dlg.PsAt(c), pd As Single = dlg.PdAt(r)
            Assert.True(ps < pd)

            ' The order matters: clear errors, apply step 1 clearances, set first-stage Ts, Ps and
            ' Pd, apply step pressures, and set each later stage's suction temperature before the
            ' single-point calculation.
            k.ACI_SetErrorsFound(0)
            k.ACI_ImplementLoadStepClrs(1)
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(k.StageInfo(1, 21), ps, pd)
            k.ACI_ImplementLoadStepPressures(1)
            For s As Integer = 2 To k.NumberOfStages
                k.ACI_ChangeSuctTempF(k.StageInfo(s, 21), s, True)
            Next
            k.ACI_CalcSinglePoint(1, False, True)
            Dim expected As Double = k.ACI_SinglePointUnitBHP
            Assert.True(expected > 0)
            ' The window allows 0.01 % relative error plus 0.01 absolute on each side, so a Single
            ' cell can still match the Double result.
            Assert.InRange(CDbl(dlg.values(c, r)), expected * 0.9999 - 0.01, expected * 1.0001 + 0.01)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOutsNameTheSpeedsAndStepsTheCellsUse()
        Assert.Equal("", ERCMViewer.PlotHelpers.Kernel.LoadViewerFile(ExampleUnit()))
        ERCMViewer.PlotHelpers.SelectedLoadStep = 1
        ' ShowMetric fills the private lblReadout, which is then read back through reflection.
        Dim readOut = Function(dlg As ERCMViewer.MapDialog)
                          GetType(ERCMViewer.MapDialog).GetMethod("ShowMetric", Flags).Invoke(dlg, Nothing)
                          Return CType(GetType(ERCMViewer.MapDialog).GetField("lblReadout", Flags).GetValue(dlg), Label).Text
                      End Function
        Using safety As New ERCMViewer.BearingDialog(), changes As New ERCMViewer.SettingsDialog(), torque As New ERCMViewer.OperatingConditionsDialog()
            Assert.StartsWith("Generate computes every cell at five speeds from ", readOut(safety))
            ' Selecting the second map entry adds the comparison with best load to the readout.
            changes.cmbMap.SelectedIndex = 1
            Assert.EndsWith("; load step: current (1), compared with best load.", readOut(changes))
            Assert.EndsWith(" rpm; load step: current (1).", readOut(torque))
        End Using
    End Sub

End Class
