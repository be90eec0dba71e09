''' <summary>
''' Checks figures shown in the main window against the shared kernel. The tests cover picking the
''' least-loaded step when best-load mode is on, comparing map-dialog cells with the main window's
''' efficiency and a start-up step, expecting FileNotFoundException for a missing document, and
''' confirming that a recalculation from a typed field leaves queued messages unprocessed. All tests
''' except the missing-document one first open the example into a fresh MainForm through
''' OpenInMainForm. They then drive private members such as OnUnitConvertChanged2 or
''' _isReportEnabled through reflection, so opening the file must come before any value is changed.
''' </summary>
Public Class MainWindowFiguresTests

    <Fact>
    Public Sub BestLoadShowsTheLeastLoadedStepWhereNoStepRuns()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            GetType(ERCMViewer.MainForm).GetField("_isReportEnabled", Flags).SetValue(form, True)
            form.mnuLSSelectionBestLoad.Checked = True
            Dim leave = GetType(ERCMViewer.MainForm).GetMethod("OnUnitConvertChanged2", Flags)
            form.ucOptCond0.ReturnValue = 40
            leave.Invoke(form, {form.ucOptCond0, EventArgs.Empty})
            form.ucOptCond1.ReturnValue = 800
            leave.Invoke(form, {form.ucOptCond1, EventArgs.Empty})
            ' After Pd 800 is entered, list index 2 (the third step) is selected, and ucLoad
            ' matches the kernel's figure for step 3. The kernel counts steps from 1 while the
            ' list counts from 0.
            Assert.Equal("800.00", form.gridStages(2, 1).Value)
            Assert.Equal(2, form.lstLoadSteps.SelectedIndex)
            Assert.Equal(ERCMViewer.PlotHelpers.Kernel.ACI_OneVLineYBHP(3), form.ucLoad.ReturnValue, 2)
        End Using
    End Sub

    <Fact>
    Public Sub MapsAfterOpeningGiveTheMainWindowsEfficiencyAndTheFindersStartUpStep()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            Dim efficiency As New ERCMViewer.LoadStepDialog(), startUp As New ERCMViewer.UnitsDialog With {.Owner = form}
            efficiency.Generate()
            startUp.Generate()
            ' Cell (10, 10) is Ps 60 / Pd 600 psiG; there the finder's ramp from Ps fails step 3 and passes step 2.
            Assert.Equal(form.ucIsenEff.ReturnValue, efficiency.values(10, 10), 2)
            Assert.Equal(2.0F, startUp.values(10, 10))
        End Using
    End Sub

    <Fact>
    Public Sub AMissingDocumentFailsAsTheManualsMessageExpects()
        Assert.Throws(Of IO.FileNotFoundException)(Sub() ERCMViewer.ShellOpen(AppDomain.CurrentDomain.BaseDirectory & "\eRCM Viewer Manual.pdf"))
    End Sub

    <Fact>
    Public Sub ATypedValuesRecalculationLeavesTheLoadStepClickInTheQueue()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            Dim handle As IntPtr = form.Handle
            Dim clickDispatched As Boolean
            ' The list's click waits in the queue while the typed field's Leave recalculates.
            form.BeginInvoke(New MethodInvoker(Sub() clickDispatched = True))
            form.ucOptCond0.Tag = "*"
            GetType(ERCMViewer.MainForm).GetMethod("OnUnitConvertChanged2", Flags).Invoke(form, {form.ucOptCond0, EventArgs.Empty})
            ' The queued delegate has still not run, so the handler did not process the message
            ' queue while recalculating.
            Assert.False(clickDispatched)
        End Using
    End Sub

End Class
