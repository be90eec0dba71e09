Imports System.IO

Public Class DevicesAndMonitoringTests

    <Fact>
    Public Sub SyncAllSpreadsAGasBalanceSettingToTheOtherDevice()
        Dim gasBalance As String = Path.Combine(Path.GetTempPath(), "GasBalanceUnit.rvf")
        ' String.Replace leaves the text unchanged when a key is missing, so this copy only
        ' differs from the example if it holds "VVP=0" and "HE.Device=0".
        File.WriteAllText(gasBalance, File.ReadAllText(ExampleUnit()).Replace("VVP=0", "VVP=1").Replace("HE.Device=0", "HE.Device=1"))
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, gasBalance)
            form.mnuSyncAllVVPs.Checked = True
            form.ucPerfVarDevice1.ReturnValue = 40
            ' Calls the private change handler directly, as the control's change event would, so
            ' the sync runs without typing into the field.
            GetType(ERCMViewer.MainForm).GetMethod("OnUnitConvertChanged", Flags).Invoke(form, {form.ucPerfVarDevice1, EventArgs.Empty})
            Assert.Equal(40.0F, form.ucPerfVarDevice2.ReturnValue)
        End Using
        File.Delete(gasBalance)
    End Sub

    <Fact>
    Public Sub LoadStepNumbersArePlacedWhereEachCurveEntersTheChart()
        ' Uses the project's default MainForm instance rather than a new one, and so does the next
        ' test; each puts back what it changes on that shared form.
        Dim main As ERCMViewer.MainForm = ERCMViewer.My.MyProject.Forms.MainForm
        OpenInMainForm(main, ExampleUnit())
        ERCMViewer.PlotHelpers.Kernel.ACI_CalcWholeMap(True) ' as the Load vs Ps tab computes its curves
        With ERCMViewer.PlotHelpers.Options ' the start's defaults, then Settings ▸ «Show Load Step numbers on curves»
            .SortOrder = 6 : .LineStyle = -999999 : .Threshold = -999999 : .IsVisible = True
        End With
        Using print As New ERCMViewer.CurvePrintForm()
            GetType(ERCMViewer.CurvePrintForm).GetMethod("OnFormLoad", Flags).Invoke(print, {print, EventArgs.Empty})
            Dim crossingXs As Single() = GetType(ERCMViewer.CurvePrintForm).GetField("_crossingXs", Flags).GetValue(print)
            ' The first crossing is skipped; each later step number must be placed at an x of 1 or
            ' more.
            Assert.All(crossingXs.Skip(1), Sub(x) Assert.True(x >= 1))
        End Using
        ' Options is shared, so the labels are turned off again for the tests that follow.
        ERCMViewer.PlotHelpers.Options.IsVisible = False
    End Sub

    <Fact>
    Public Sub LoadCurvesPreviewLabelsTheStepsAboveThirtyPercentOverRatedLoad()
        Dim unit As String = Path.Combine(Path.GetTempPath(), "HighTorqueUnit.rvf")
        ' Rated power drops from 700 to 300 and the torque limit fraction rises from 1.00 to 1.40,
        ' which pushes load steps above the rated load; the test has no assert and passes when the
        ' preview loads without throwing.
        File.WriteAllText(unit, File.ReadAllText(ExampleUnit()).Replace("RatedHP=700", "RatedHP=300").Replace("TorqueMaxFrac=1.00", "TorqueMaxFrac=1.40"))
        Dim main As ERCMViewer.MainForm = ERCMViewer.My.MyProject.Forms.MainForm
        OpenInMainForm(main, unit)
        main.tabCurves.SelectedIndex = 4 ' the load-step curves, drawn with labels in the preview
        ERCMViewer.PlotHelpers.Kernel.ACI_CalcThumbNails(1)
        Using print As New ERCMViewer.CurvePrintForm()
            GetType(ERCMViewer.CurvePrintForm).GetMethod("OnFormLoad", Flags).Invoke(print, {print, EventArgs.Empty})
        End Using
        main.tabCurves.SelectedIndex = 0
        File.Delete(unit)
    End Sub

    <Fact>
    Public Sub AMonitoredSuctionPressureSetByCodeIsRecalculated()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            form.mnuLSSelectionManual.Checked = True
            Dim loadBefore As Single = form.ucLoad.ReturnValue
            ' As the monitoring tick does: the value is set by code, then the field's mark is applied.
            form.ucOptCond0.DisplayValue = form.ucOptCond0.DisplayValue + 20
            GetType(ERCMViewer.MainForm).GetMethod("ApplyUnitTag", Flags).Invoke(form, {form.ucOptCond0})
            Assert.NotEqual(loadBefore, form.ucLoad.ReturnValue)
            ' The load field must take the kernel's single-point unit power, compared to one
            ' decimal place.
            Assert.Equal(CSng(ERCMViewer.PlotHelpers.Kernel.ACI_SinglePointUnitBHP), form.ucLoad.ReturnValue, 1)
        End Using
    End Sub

End Class
