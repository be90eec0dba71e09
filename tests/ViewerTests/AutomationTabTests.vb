''' <summary>
''' Opens the example unit in a new MainForm and checks that its grid cells and tooltips follow the
''' choices made on the form. The first test turns on the private _isReportEnabled flag by
''' reflection and changes the Max Load Change choice. The second reads limit tooltips and calls the
''' private ApplyUnitSettings after changing shared unit fields in PlotHelpers. Those fields are
''' static, so every change is put back in a Finally block; otherwise the next test would open with
''' other units.
''' </summary>
Public Class AutomationTabTests

    <Fact>
    Public Sub AutomationTabFollowsItsChoicesAndGivesTheReportItsLines()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            Assert.Equal("Stg1 HE pocket open [2]", form.Grid1(1, 2).Value)
            Assert.Equal("-15.6", form.Grid1(1, 8).Value)
            ' Private field set through reflection; Flags comes from the test helpers, as in the
            ' other lookups here.
            GetType(ERCMViewer.MainForm).GetField("_isReportEnabled", Flags).SetValue(form, True)
            form.cmbMaxLoadChng.SelectedIndex = 0
            ' Choosing the first Max Load Change entry rewrites the cell that showed the pocket
            ' step, and the label's tooltip names the choice as 5%.
            Assert.Equal("-1 [-1]", form.Grid1(1, 2).Value)
            Assert.Equal("5%", form.ToolTip1.GetToolTip(form.lblMaxLoadChng))
            form.cmbMaxLoadChng.SelectedIndex = 3
            form.IsExpressMode = True
            form.mnuShowNextStepUpDownSequence.PerformClick()
            Assert.Equal("2", form.Grid1(1, 11).Value)
        End Using
    End Sub

    <Fact>
    Public Sub LimitHeadingsCarryTheLimitsShownUnderThem()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            Assert.Contains("Max Load per Throw: 350.00 HP", form.ToolTip1.GetToolTip(form.Label11))
            Assert.Contains("Max Flow (AC): 8.00 MMscfd", form.ToolTip1.GetToolTip(form.Label16))
            ' Units of Measure applies other units: the headings follow the fields.
            Dim applyUnits = GetType(ERCMViewer.MainForm).GetMethod("ApplyUnitSettings", Flags)
            ERCMViewer.PlotHelpers.FlowRateUnit = "MMscmd"
            Try
                applyUnits.Invoke(form, Nothing)
                ' 8 MMscfd divided by 35.314667 scfd per scmd is about 0.2265 MMscmd, so two
                ' decimals give 0.23.
                Assert.Contains("Max Flow (AC): 0.23 MMscmd", form.ToolTip1.GetToolTip(form.Label16))
                Assert.Contains("Max Flow Stg 2-3: N/A", form.ToolTip1.GetToolTip(form.Label16)) ' a limit of 0 is none
            Finally ' the units are stored for the user
                ERCMViewer.PlotHelpers.FlowRateUnit = "MMscfd"
                applyUnits.Invoke(form, Nothing)
            End Try
            ' Quick Sets > Metric (kPa) gives pressures in kPa.
            Dim names As String() = {"PressureUnit", "TemperatureLabel", "StrokeUnit", "FlowRateUnit", "PowerUnit", "LengthUnit", "ForceUnit", "FuelRateUnit"}
            ' Keeps the eight shared unit fields so the Finally block can write them back after
            ' the Metric (kPa) menu has overwritten them.
            Dim stored As Object() = names.Select(Function(n) GetType(ERCMViewer.PlotHelpers).GetField(n).GetValue(Nothing)).ToArray()
            Try
                Using units As New ERCMViewer.SetUnitsForm()
                    units.mnuMetricKPA.PerformClick()
                End Using
                applyUnits.Invoke(form, Nothing)
                ' 60 psi divided by 0.14503774 psi per kPa is about 413.686 kPa, which is 413.69
                ' at a precision of 2.
                Assert.Equal(413.69, form.ucOptCond0.DisplayValue, 2) ' 60 psig
                Assert.Equal("kg", ERCMViewer.PlotHelpers.ForceUnit)
            Finally
                For i As Integer = 0 To names.Length - 1
                    GetType(ERCMViewer.PlotHelpers).GetField(names(i)).SetValue(Nothing, stored(i))
                Next
                applyUnits.Invoke(form, Nothing)
            End Try
        End Using
    End Sub

End Class
