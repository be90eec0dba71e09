''' <summary>
''' Displays offline safe pressure limits from the kernel in eight controls, a minimum and a maximum
''' for each of Ps1, Ps2, Pd1 and Pd2. On load, every control first receives the kernel's
''' atmospheric pressure, and then RefreshSafePressureLimits fills in the values. That refresh
''' switches offline safety calculations on, runs the limit search, copies the eight results and
''' switches the calculations off again.
''' </summary>
Public Class OfflineSafePressureForm
    Private Sub OfflineSafePressureForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ucMaxPd1.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMaxPd2.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMaxPs1.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMaxPs2.AtmPressure = PlotHelpers.Kernel.AtmPress

        ucMinPd1.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMinPd2.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMinPs1.AtmPressure = PlotHelpers.Kernel.AtmPress
        ucMinPs2.AtmPressure = PlotHelpers.Kernel.AtmPress

        ' This call comes after the AtmPressure assignments, so each control already holds that
        ' pressure when its ReturnValue is set.
        Call RefreshSafePressureLimits()

    End Sub
    Public Sub RefreshSafePressureLimits()
        PlotHelpers.Kernel.SetAllowOfflineSafetyCalcs(1) 'HACK to fetch values
        PlotHelpers.Kernel.FindOfflineSafePressureLimits()
        ucMinPs1.ReturnValue = PlotHelpers.Kernel.OfflineMinSafePs1()
        ucMaxPs1.ReturnValue = PlotHelpers.Kernel.OfflineMaxSafePs1()
        ucMinPd1.ReturnValue = PlotHelpers.Kernel.OfflineMinSafePd1()
        ucMaxPd1.ReturnValue = PlotHelpers.Kernel.OfflineMaxSafePd1()

        ucMinPs2.ReturnValue = PlotHelpers.Kernel.OfflineMinSafePs2()
        ucMaxPs2.ReturnValue = PlotHelpers.Kernel.OfflineMaxSafePs2()
        ucMinPd2.ReturnValue = PlotHelpers.Kernel.OfflineMinSafePd2()
        ucMaxPd2.ReturnValue = PlotHelpers.Kernel.OfflineMaxSafePd2()
        ' Setting the flag back to 0 keeps offline calculations enabled only for the length of one
        ' refresh.
        PlotHelpers.Kernel.SetAllowOfflineSafetyCalcs(0)
    End Sub


End Class
