Imports System.IO

Public Class DevicesAndMonitoringTests

    <Fact>
    Public Sub SyncAllSpreadsAGasBalanceSettingToTheOtherDevice()
        Dim gasBalance As String = Path.Combine(Path.GetTempPath(), "GasBalanceUnit.rvf")
        File.WriteAllText(gasBalance, File.ReadAllText(ExampleUnit()).Replace("VVP=0", "VVP=1").Replace("HE.Device=0", "HE.Device=1"))
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, gasBalance)
            form.mnuSyncAllVVPs.Checked = True
            form.ucPerfVarDevice1.ReturnValue = 40
            GetType(ERCMViewer.MainForm).GetMethod("OnUnitConvertChanged", Flags).Invoke(form, {form.ucPerfVarDevice1, EventArgs.Empty})
            Assert.Equal(40.0F, form.ucPerfVarDevice2.ReturnValue)
        End Using
        File.Delete(gasBalance)
    End Sub

End Class
