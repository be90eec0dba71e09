Public Class UnitFileStateTests

    <Fact>
    Public Sub OpcLoadStepOneSelectsTheFirstLoadStep()
        Dim tagFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(tagFile, {"Unit1.LoadStep = 1"})
        OpcServer.TagFile = tagFile
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            form.lstLoadSteps.SelectedIndex = 2
            ERCMViewer.PlotHelpers.Report.Name = OpcServer.ServerName
            ERCMViewer.PlotHelpers.Report.Labels.FormatText = "Unit1.LoadStep"
            ERCMViewer.PlotHelpers.Report.Labels.FooterText = "1000"
            form.mnuActivateMonitoring.PerformClick()
            GetType(Timer).GetMethod("OnTick", Flags).Invoke(form.timerOPC, {EventArgs.Empty})
            Assert.Equal(0, form.lstLoadSteps.SelectedIndex)
            form.mnuActivateMonitoring.PerformClick()
        End Using
        ERCMViewer.PlotHelpers.Report = Nothing
        IO.File.Delete(tagFile)
    End Sub

End Class
