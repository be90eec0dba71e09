' Sets up a form for choosing ranges of speed, pressure, temperature and torque, plus two load
' steps, for a sweep of operating points. On load it passes atmospheric pressure and gas base
' properties to the unit-converting inputs, fills the ranges from the kernel's RangeInfo table,
' and copies the main form's load-step list into two combo boxes. Each group of pressure inputs
' and of temperature inputs shares one display unit. The unit-change handlers keep each group in
' step, guarded by two reentrancy flags, and write the unit back to PlotHelpers. Any text edit
' recounts the points. A saved text file can overwrite every input line by line, and the kernel
' resolution captured at load is put back when the form closes.
Imports System.IO
Imports ACI_Message_Box
Imports UnitConversion
Imports eRCM_Kernel

Partial Public Class ConversionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kernel resolution read at load, so OnFormClosed can restore it after OpenViewerFile has set
    ''' it to 1.
    ''' </summary>
    Private _savedResolution As Integer
    ''' <summary>
    ''' True while OnPressureUnitChanged is copying a unit to the six pressure inputs, so that
    ''' nested UnitsChanged events do nothing.
    ''' </summary>
    Private _pressureUnitsSyncing As Boolean
    ''' <summary>
    ''' Same guard as the pressure flag, for the ten temperature inputs.
    ''' </summary>
    Private _temperatureUnitsSyncing As Boolean

    Private Sub FormKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape only raises the cancel flag; it does not close the form.
        If e.KeyCode = Keys.Escape Then _cancelRequested = True
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg As New ACIMsgBox

        ' Atmospheric pressure goes to every nested control before any value is assigned below.
        PlotHelpers.SetAtmPressureRecursive(Me, CType(PlotHelpers.Kernel.AtmPress, Single))

        _savedResolution = PlotHelpers.Kernel.ACI_NRL_Resolution

        ' Only ucSpeed1 receives the gas base properties.
        ucSpeed1.BaseZ = PlotHelpers.GasBaseZ
        ucSpeed1.BasePressurePSIA = PlotHelpers.BasePressurePsia
        ucSpeed1.BaseTemperatureR = PlotHelpers.BaseTemperatureR
        ucSpeed1.SpecificGravity = PlotHelpers.GasSpecificGravity
        ucSpeed1.MoleWeight = PlotHelpers.GasMoleWeight

        MainForm.tabPointPerf.SelectedIndex = 0

        ' With no load steps there is nothing to seed from, so the Else branch warns and closes
        ' the form.
        If MainForm.lstLoadSteps.Items.Count > 0 Then

            With PlotHelpers.Kernel

                ucSpeed1.ReturnValue = CType(.RangeInfo(1, 5), Single)
                ucSpeed2.ReturnValue = CType(.RangeInfo(1, 6), Single)
                ' The speed step is half the span, never below 1: 900 to 1200 gives 150, while
                ' 1000 to 1001 gives 0.5, which is raised to 1.
                ucSpeed3.ReturnValue = Math.Max((ucSpeed2.ReturnValue - ucSpeed1.ReturnValue) / 2, 1)

                DischargePressureMin.ReturnValue = CType(.RangeInfo(1, 3), Single)
                DischargePressureMax.ReturnValue = CType(.RangeInfo(1, 4), Single)
                ' Discharge pressure is split into tenths of its span, e.g. 100 to 600 gives a
                ' step of 50, with a floor of 1.
                DischargePressureStep.ReturnValue = Math.Max((DischargePressureMax.ReturnValue - DischargePressureMin.ReturnValue) / 10, 1)

                SuctionPressureMin.ReturnValue = CType(.RangeInfo(1, 1), Single)
                SuctionPressureMax.ReturnValue = CType(.RangeInfo(1, 2), Single)
                ' Suction pressure uses twentieths of its span, e.g. 20 to 120 gives 5;
                ' temperature below uses fifths.
                SuctionPressureStep.ReturnValue = Math.Max((SuctionPressureMax.ReturnValue - SuctionPressureMin.ReturnValue) / 20, 1)

                Stage1TempMin.ReturnValue = CType(.RangeInfo(1, 11), Single)
                Stage1TempMax.ReturnValue = CType(.RangeInfo(1, 12), Single)
                Stage1TempStep.ReturnValue = Math.Max((Stage1TempMax.ReturnValue - Stage1TempMin.ReturnValue) / 5, 1)

                ' With a single stage, only the stage-2 step is set, to 1; its min and max keep
                ' their designer values.
                If .NumberOfStages > 1 Then
                    SeriesConverter21.ReturnValue = CType(.RangeInfo(2, 11), Single)
                    ucTs2_2.ReturnValue = CType(.RangeInfo(2, 12), Single)
                    ucTs2_3.ReturnValue = Math.Max((ucTs2_2.ReturnValue - SeriesConverter21.ReturnValue) / 5, 1)
                Else
                    ucTs2_3.ReturnValue = 1
                End If

                Dim ucTsNum As UnitConvert
                ' Stages 3 to 6 are looked up by a built name; a stage above NumberOfStages, or a
                ' name with no matching control, is skipped. Only half the RangeInfo span is
                ' written, e.g. columns 11 and 12 of 80 and 140 give 30.
                For getStage As Integer = 3 To 6
                    If .NumberOfStages >= getStage Then
                        ucTsNum = CType(PlotHelpers.FindControlByName(Me, "ucTs" & getStage), UnitConvert)
                        If ucTsNum IsNot Nothing Then
                            ucTsNum.ReturnValue = Math.Max(((.RangeInfo(getStage, 12) - .RangeInfo(getStage, 11)) / 2), 1)
                        End If
                    End If
                Next

                ' Row 2 columns 7 and 8 are scaled by 100, so 0.6 shows as 60; the increment is
                ' fixed at 5.
                ucMinTorque.ReturnValue = CType(.RangeInfo(2, 7) * 100, Single)
                ucMaxTorque.ReturnValue = CType(.RangeInfo(2, 8) * 100, Single)
                ucTorqueInc.ReturnValue = 5

                ' Both combo boxes get the same entries in the main form's order.
                For getStep As Integer = 0 To MainForm.lstLoadSteps.Items.Count - 1
                    cmbLoadStep1.Items.Add(MainForm.lstLoadSteps.Items.Item(getStep).ToString)
                    cmbLoadStep2.Items.Add(MainForm.lstLoadSteps.Items.Item(getStep).ToString)
                Next

                ' The defaults span the whole list: first step in one box, last in the other.
                cmbLoadStep1.SelectedIndex = 0
                cmbLoadStep2.SelectedIndex = cmbLoadStep2.Items.Count - 1

                ' This is only a notice; loading continues after it.
                If .VVPpresent(1) Then
                    msg.Display(PlotHelpers.LocalizedText.GetString("sVVCPsPresent"), MsgBoxStyle.OkOnly, "Northfield's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                End If

                ' The first nine items are checked by default, so lstItems must hold at least nine
                ' entries.
                For setCheck As Integer = 0 To 8
                    lstItems.SetItemChecked(setCheck, True)
                Next

                ' Display units are applied after the values are set.
                DischargePressureMin.DisplayUnit = PlotHelpers.PressureUnit
                DischargePressureMax.DisplayUnit = PlotHelpers.PressureUnit
                DischargePressureStep.DisplayUnit = PlotHelpers.PressureUnit
                SuctionPressureMin.DisplayUnit = PlotHelpers.PressureUnit
                SuctionPressureMax.DisplayUnit = PlotHelpers.PressureUnit
                SuctionPressureStep.DisplayUnit = PlotHelpers.PressureUnit

                Stage1TempMin.DisplayUnit = PlotHelpers.TemperatureLabel
                Stage1TempMax.DisplayUnit = PlotHelpers.TemperatureLabel
                Stage1TempStep.DisplayUnit = PlotHelpers.TemperatureLabel
                SeriesConverter21.DisplayUnit = PlotHelpers.TemperatureLabel
                ucTs2_2.DisplayUnit = PlotHelpers.TemperatureLabel
                ucTs2_3.DisplayUnit = PlotHelpers.TemperatureLabel
                SeriesConverter3.DisplayUnit = PlotHelpers.TemperatureLabel
                SeriesConverter4.DisplayUnit = PlotHelpers.TemperatureLabel
                SeriesConverter5.DisplayUnit = PlotHelpers.TemperatureLabel
                SeriesConverter6.DisplayUnit = PlotHelpers.TemperatureLabel

            End With
        Else
            ' Closing here skips all seeding, so the inputs keep their designer values.
            msg.Display("Load a Viewer file first!", MsgBoxStyle.OkOnly, "Northfield's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Me.Close()
        End If

    End Sub

#Region " External Events "
    ''' <summary>
    ''' Wired to the checkbox but takes no action.
    ''' </summary>
    Private Sub HandleEmptyEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBetaFormat.CheckedChanged
    End Sub

    Private Sub ShowOptionsMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListOptions.Click
        ' The menu opens at the mouse pointer, not at the button.
        mnuLstOpts.Show(System.Windows.Forms.Cursor.Position)
    End Sub

    Private Sub CheckAllItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChkAll.Click
        For setCheck As Integer = 0 To lstItems.Items.Count - 1
            lstItems.SetItemChecked(setCheck, True)
        Next
    End Sub

    Private Sub UncheckAllItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnchkAll.Click
        For setCheck As Integer = 0 To lstItems.Items.Count - 1
            lstItems.SetItemChecked(setCheck, False)
        Next
    End Sub

    ''' <summary>
    ''' Clears every item and then checks the first nine, matching the default set at load.
    ''' </summary>
    Private Sub ResetItemChecks(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefaults.Click
        For setCheck As Integer = 0 To lstItems.Items.Count - 1
            lstItems.SetItemChecked(setCheck, False)
        Next

        For setCheck As Integer = 0 To 8
            lstItems.SetItemChecked(setCheck, True)
        Next
    End Sub

    Private Sub CloseOptionsMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancel.Click
        mnuLstOpts.Close()
    End Sub

    Private Sub ExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#Region " ChangeMatchUnits "
    ''' <summary>
    ''' One handler serves all six pressure inputs; whichever control changed supplies the unit for
    ''' the rest.
    ''' </summary>
    Private Sub OnPressureUnitChanged(ByVal sender As Object) Handles SuctionPressureMin.UnitsChanged, SuctionPressureMax.UnitsChanged, SuctionPressureStep.UnitsChanged, DischargePressureMin.UnitsChanged, DischargePressureMax.UnitsChanged, DischargePressureStep.UnitsChanged
        Dim ucTx As UnitConvert = CType(sender, UnitConvert)

        If _pressureUnitsSyncing = False Then
            _pressureUnitsSyncing = True

            ' The unit is stored in PlotHelpers and HasData is set, so the choice outlives this
            ' form.
            PlotHelpers.PressureUnit = ucTx.DisplayUnit
            PlotHelpers.HasData = True

            DischargePressureMin.DisplayUnit = ucTx.DisplayUnit
            DischargePressureMax.DisplayUnit = ucTx.DisplayUnit
            DischargePressureStep.DisplayUnit = ucTx.DisplayUnit
            SuctionPressureMin.DisplayUnit = ucTx.DisplayUnit
            SuctionPressureMax.DisplayUnit = ucTx.DisplayUnit
            SuctionPressureStep.DisplayUnit = ucTx.DisplayUnit

            _pressureUnitsSyncing = False
        End If
    End Sub

    Private Sub OnTemperatureUnitChanged(ByVal sender As Object) Handles Stage1TempMin.UnitsChanged, Stage1TempMax.UnitsChanged, Stage1TempStep.UnitsChanged, SeriesConverter21.UnitsChanged, ucTs2_2.UnitsChanged, ucTs2_3.UnitsChanged, SeriesConverter3.UnitsChanged, SeriesConverter4.UnitsChanged, SeriesConverter5.UnitsChanged, SeriesConverter6.UnitsChanged
        Dim ucTs As UnitConvert = CType(sender, UnitConvert)

        If _temperatureUnitsSyncing = False Then
            _temperatureUnitsSyncing = True

            ' The unit is stored first, and the ten controls then read it back from PlotHelpers
            ' rather than from the sender.
            PlotHelpers.TemperatureLabel = ucTs.DisplayUnit
            PlotHelpers.HasData = True

            Stage1TempMin.DisplayUnit = PlotHelpers.TemperatureLabel
            Stage1TempMax.DisplayUnit = PlotHelpers.TemperatureLabel
            Stage1TempStep.DisplayUnit = PlotHelpers.TemperatureLabel

            SeriesConverter21.DisplayUnit = PlotHelpers.TemperatureLabel
            ucTs2_2.DisplayUnit = PlotHelpers.TemperatureLabel
            ucTs2_3.DisplayUnit = PlotHelpers.TemperatureLabel

            SeriesConverter3.DisplayUnit = PlotHelpers.TemperatureLabel
            SeriesConverter4.DisplayUnit = PlotHelpers.TemperatureLabel
            SeriesConverter5.DisplayUnit = PlotHelpers.TemperatureLabel
            SeriesConverter6.DisplayUnit = PlotHelpers.TemperatureLabel

            _temperatureUnitsSyncing = False
        End If
    End Sub

    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Raising the cancel flag on close stops work watching it from continuing after the form
        ' is gone.
        _cancelRequested = True
        PlotHelpers.AutomationItemsOn = False

        ' Restores the resolution captured in FormLoad, undoing the value OpenViewerFile sets.
        PlotHelpers.Kernel.ACI_SetNRL_Resolution(_savedResolution)
    End Sub

    Private Sub MoveToNextControl(ByVal sender As Object) Handles ucSpeed1.EnterKeyPressed, ucSpeed2.EnterKeyPressed, ucSpeed3.EnterKeyPressed, _
DischargePressureStep.EnterKeyPressed, DischargePressureMax.EnterKeyPressed, DischargePressureMin.EnterKeyPressed, SuctionPressureStep.EnterKeyPressed, SuctionPressureMax.EnterKeyPressed, SuctionPressureMin.EnterKeyPressed, _
Stage1TempStep.EnterKeyPressed, Stage1TempMax.EnterKeyPressed, Stage1TempMin.EnterKeyPressed, ucTs2_3.EnterKeyPressed, ucTs2_2.EnterKeyPressed, _
SeriesConverter21.EnterKeyPressed, SeriesConverter3.EnterKeyPressed, SeriesConverter4.EnterKeyPressed, SeriesConverter5.EnterKeyPressed, SeriesConverter6.EnterKeyPressed, _
ucMinTorque.EnterKeyPressed, ucMaxTorque.EnterKeyPressed, ucTorqueInc.EnterKeyPressed
        ' Moves forward to the next tab-stop control, searching nested containers and wrapping at
        ' the end.
        Me.SelectNextControl(CType(sender, UnitConvert), True, True, True, True)
    End Sub

    Private Sub RefreshUnitBindings(ByVal sender As Object) Handles ucSpeed1.TextAltered, ucSpeed2.TextAltered, ucSpeed3.TextAltered, DischargePressureStep.TextAltered, _
    DischargePressureMax.TextAltered, DischargePressureMin.TextAltered, SuctionPressureStep.TextAltered, SuctionPressureMax.TextAltered, SuctionPressureMin.TextAltered, Stage1TempStep.TextAltered, Stage1TempMax.TextAltered, Stage1TempMin.TextAltered, _
    ucTs2_3.TextAltered, ucTs2_2.TextAltered, SeriesConverter21.TextAltered, SeriesConverter3.TextAltered, SeriesConverter4.TextAltered, SeriesConverter5.TextAltered, SeriesConverter6.TextAltered, _
    ucMinTorque.TextAltered, ucMaxTorque.TextAltered, ucTorqueInc.TextAltered
        ' Each edit to any range input recomputes the point count at once.
        RecalculatePointCount()
    End Sub
#End Region

#End Region

    Private Sub OpenViewerFile(sender As Object, e As EventArgs) Handles Label28.DoubleClick
        Try
            ' Cancelling the dialog leaves every input unchanged.
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Unlike the load default, all items are checked, not just the first nine.
            For setCheck As Integer = 0 To lstItems.Items.Count - 1
                lstItems.SetItemChecked(setCheck, True)
            Next
            ' The file is opened read-only with read sharing, so another reader can keep it open.
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(System.IO.File.Open(OpenFileDialog1.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read))

                ' The first two lines are 1-based load-step numbers, so "3" selects index 2.
                cmbLoadStep1.SelectedIndex = CInt(CDbl(reader.ReadLine) - 1)
                cmbLoadStep2.SelectedIndex = CInt(CDbl(reader.ReadLine) - 1)

                ' The next 20 lines fill the inputs in this fixed order: speed, discharge,
                ' suction, stage-1, stage-2, then stages 3 to 6 and torque; a file must follow the
                ' same order.
                ucSpeed1.ReturnValue = reader.ReadLine
                ucSpeed2.ReturnValue = reader.ReadLine
                ucSpeed3.ReturnValue = reader.ReadLine

                DischargePressureMin.ReturnValue = reader.ReadLine
                DischargePressureMax.ReturnValue = reader.ReadLine
                DischargePressureStep.ReturnValue = reader.ReadLine

                SuctionPressureMin.ReturnValue = reader.ReadLine
                SuctionPressureMax.ReturnValue = reader.ReadLine
                SuctionPressureStep.ReturnValue = reader.ReadLine

                Stage1TempMin.ReturnValue = reader.ReadLine
                Stage1TempMax.ReturnValue = reader.ReadLine
                Stage1TempStep.ReturnValue = reader.ReadLine

                SeriesConverter21.ReturnValue = reader.ReadLine
                ucTs2_2.ReturnValue = reader.ReadLine
                ucTs2_3.ReturnValue = reader.ReadLine

                SeriesConverter3.ReturnValue = reader.ReadLine
                SeriesConverter4.ReturnValue = reader.ReadLine
                SeriesConverter5.ReturnValue = reader.ReadLine
                SeriesConverter6.ReturnValue = reader.ReadLine

                ucMinTorque.ReturnValue = reader.ReadLine
                ucMaxTorque.ReturnValue = reader.ReadLine
                ucTorqueInc.ReturnValue = reader.ReadLine
            End Using

            ' After a successful load the kernel resolution is set to 1 until the form closes.
            PlotHelpers.Kernel.ACI_SetNRL_Resolution(1)

        Catch ex As Exception
            ' Any failure, such as a non-numeric index line, lands here; values already assigned
            ' before the failure stay in place.
            MsgBox("Failed to open txt file: " & ex.Message)
        End Try
    End Sub

End Class
