Imports Microsoft.Win32

Public Class OpenFileTests

    <Fact>
    Public Sub OpeningTheExampleShowsItsLoadStepsAndPerformance()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            Assert.Equal(ExampleUnit(), ERCMViewer.PlotHelpers.CurrentFileName)
            ' The example has three load steps, and the first one is selected after opening.
            Assert.Equal(3, form.lstLoadSteps.Items.Count)
            Assert.Equal(0, form.lstLoadSteps.SelectedIndex)
            ' StepNames and the kernel's LoadStepName agree at index 2, so both use the same step
            ' numbering.
            Assert.Equal(ERCMViewer.PlotHelpers.Kernel.LoadStepName(2), ERCMViewer.PlotHelpers.StepNames(2))
            Assert.True(form.ucLoad.ReturnValue > 0)
            Assert.Equal(CSng(ERCMViewer.PlotHelpers.Kernel.ACI_SinglePointUnitBHP), form.ucLoad.ReturnValue, 1)
            ' MaxSuctionPressure is copied from the kernel's range table entry (1, 2) when the
            ' file is opened.
            Assert.Equal(ERCMViewer.PlotHelpers.Kernel.RangeInfo(1, 2), ERCMViewer.PlotHelpers.MaxSuctionPressure)
            Assert.True(form.mnuPrintPointReport.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AcceptedLicenceIsStoredUnderTheKeyTheStartReads()
        ' The key is created first so the accept handler can write to it. LicenseAccept is then
        ' expected to read back as the string "1".
        Registry.CurrentUser.CreateSubKey("Software\ACI's eRCM Viewer\").Close()
        Using f As New ERCMViewer.LicenseForm()
            GetType(ERCMViewer.LicenseForm).GetMethod("cmdAccept_Click", Flags).Invoke(f, {f, EventArgs.Empty})
        End Using
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\")
            Assert.Equal("1", key.GetValue("LicenseAccept"))
        End Using
    End Sub

End Class
