' Pushes the unit choices held in PlotHelpers into every unit-converting control on the form, then
' rebuilds the unit-dependent headers, labels and range tooltips. It also replaces an open plot
' window and saves the choices under the current user's registry key. The remaining handlers take
' mouse input on the pbCurves picture box. They move the curve marker and pick a load step from
' lstLoadSteps through FindBestLoadStep. Both the double-click and right-click paths end in
' OnCurveMouseMove, or in RefreshCurves when tab 4 is selected.
Imports Microsoft.Win32
Imports UnitConversion

Partial Public Class MainForm
    Inherits Form

    Private Sub ApplyUnitSettings()

        ' Static flag that persists across calls. It is set at entry and cleared at the end, so a
        ' call made while the method is still running returns at once instead of re-entering.
        Static srcDirty As Boolean
        Dim suff As String = ""
        Dim ctlName As String

        If srcDirty Then Exit Sub
        srcDirty = True

        ucLoad.DisplayUnit = PlotHelpers.PowerUnit
        ucMaxAllowedLoad.DisplayUnit = PlotHelpers.PowerUnit
        ucMaxDriverLoad.DisplayUnit = PlotHelpers.PowerUnit
        ucRatedLoad.DisplayUnit = PlotHelpers.PowerUnit
        ucLoadInfo0.DisplayUnit = PlotHelpers.PowerUnit
        ucLoad2.DisplayUnit = PlotHelpers.PowerUnit
        ucMaxLoadPerThrow.DisplayUnit = PlotHelpers.PowerUnit

        ' Values above 99999 act as a no-limit sentinel and are shown as "N/A" instead of a
        ' converted number.
        If ucMaxLoadPerThrow.ReturnValue > 99999.0F Then ucMaxLoadPerThrow.ActualText = "N/A"

        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypePower, PlotHelpers.PowerUnit)

        ucOptCond0.DisplayUnit = PlotHelpers.PressureUnit
        ucOptCond1.DisplayUnit = PlotHelpers.PressureUnit

        ' Maps the chosen pressure unit, in either its gauge or absolute form and in any letter
        ' case, to an absolute unit. Vacuum-style units map to their Vac form instead. An
        ' unmatched unit leaves suff empty.
        Select Case PlotHelpers.PressureUnit.ToUpper
            Case "PSIG", "PSIA"
                suff = "psiA"

            Case "KPAG", "KPAA"
                suff = "KPaA"

            Case "MPAG", "MPAA"
                suff = "MpaA"

            Case "BARG", "BAR"
                suff = "barA"

            Case "KGF/CM²G", "KGF/CM²A"
                suff = "Kgf/cm²A"

            Case "OZ/IN²G", "OZ/IN²A"
                suff = "oz/in²A"

            Case "INHGG", "INHGVAC"
                suff = "inHgVac"

            Case "INH2OG", "INH2OVAC"
                suff = "inH2OVac"

            Case "MMHGG", "MMHGVAC"
                suff = "mmHgVac"

            Case "CMHGG", "CMHGVAC"
                suff = "cmHgVac"
        End Select

        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit)

        ' The label drops the trailing qualifier: "psiA" becomes "psi" by removing one character,
        ' and "inHgVac" becomes "inHg" by removing three. The second branch applies only when the
        ' selected unit itself ends in "VAC", and an empty suff fails the first test.
        If Microsoft.VisualBasic.Right(suff, 1) = "A" Then
            lblMaxStgDeltaPress.Text = suff.Substring(0, suff.Length - 1)
        ElseIf Microsoft.VisualBasic.Right(PlotHelpers.PressureUnit, 3).ToUpper = "VAC" Then
            lblMaxStgDeltaPress.Text = suff.Substring(0, suff.Length - 3)
        End If

        ' The stage delta-pressure control always gets the absolute or vacuum form from the
        ' mapping above, never the gauge unit the user picked.
        ucMaxStgDeltaPress.DisplayUnit = suff

        ' This check uses exact equality with 99999, unlike the greater-than test used for the
        ' per-throw load.
        If ucMaxStgDeltaPress.ReturnValue = 99999.0F Then ucMaxStgDeltaPress.ActualText = "N/A"

        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypeDistance, PlotHelpers.LengthUnit)
        ' Column 9 of gridThrows holds power, so its header is rewritten to carry the current
        ' power unit.
        gridThrows.Columns(9).HeaderText = "Power (" & PlotHelpers.PowerUnit & ")"

        ucFlow.DisplayUnit = PlotHelpers.FlowRateUnit
        ucLoadInfo1.DisplayUnit = PlotHelpers.FlowRateUnit
        ucFlow2.DisplayUnit = PlotHelpers.FlowRateUnit
        ucMaxStgFlow12.DisplayUnit = PlotHelpers.FlowRateUnit
        ' A zero maximum stage flow is treated as "no value" and shown as "N/A". The same rule
        ' repeats for each stage-pair flow and for ucMaxFlowAC.
        If ucMaxStgFlow12.ReturnValue = 0.0F Then ucMaxStgFlow12.ActualText = "N/A"
        ucMaxStgFlow23.DisplayUnit = PlotHelpers.FlowRateUnit
        If ucMaxStgFlow23.ReturnValue = 0.0F Then ucMaxStgFlow23.ActualText = "N/A"
        ucMaxStgFlow34.DisplayUnit = PlotHelpers.FlowRateUnit
        If ucMaxStgFlow34.ReturnValue = 0.0F Then ucMaxStgFlow34.ActualText = "N/A"
        ucMaxStgFlow45.DisplayUnit = PlotHelpers.FlowRateUnit
        If ucMaxStgFlow45.ReturnValue = 0.0F Then ucMaxStgFlow45.ActualText = "N/A"
        ucMaxStgFlow56.DisplayUnit = PlotHelpers.FlowRateUnit
        If ucMaxStgFlow56.ReturnValue = 0.0F Then ucMaxStgFlow56.ActualText = "N/A"
        ucMaxFlowAC.DisplayUnit = PlotHelpers.FlowRateUnit
        If ucMaxFlowAC.ReturnValue = 0.0F Then ucMaxFlowAC.ActualText = "N/A"
        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit)
        ucFuelRate.DisplayUnit = PlotHelpers.FuelRateUnit
        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypeFuelRate, PlotHelpers.FuelRateUnit)

        ' ucOptCond3 to ucOptCond8 in Panel8 are the stage suction temperature inputs. ucOptCond0
        ' and 1 are pressures, 2 is speed and 9 is torque, so those controls are skipped here.
        For i As Integer = 3 To 8
            Dim ctl As UnitConversion.UnitConvert = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i), UnitConversion.UnitConvert)
            ctl.DisplayUnit = PlotHelpers.TemperatureLabel
        Next

        ucOptCond10.DisplayUnit = PlotHelpers.TemperatureLabel

        ucMaxTd.DisplayUnit = PlotHelpers.TemperatureLabel
        SetLimitHeadingTips()

        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypeTemperature, PlotHelpers.TemperatureLabel)

        ' Names run ucPerfVarDevice1 to ucPerfVarDevice10. Only controls whose Tag is "0" get
        ' StrokeUnit.
        For i As Integer = 0 To 9
            ctlName = "ucPerfVarDevice" & i + 1
            Dim ctl As UnitConversion.UnitConvert = CType(PlotHelpers.FindControlByName(TabPage9, ctlName), UnitConversion.UnitConvert)
            If Not ctl.Tag Is Nothing AndAlso ctl.Tag.ToString() = "0" Then ctl.DisplayUnit = PlotHelpers.StrokeUnit
        Next

        Call PlotHelpers.SetDisplayUnitRecursive(Me, UnitTypeEnum.TypeStroke, PlotHelpers.StrokeUnit)

        lblStageUnits.Text = $"{PlotHelpers.PressureUnit}, {PlotHelpers.TemperatureLabel}, {PlotHelpers.PowerUnit}, {PlotHelpers.FlowRateUnit}"
        ' Both unit summary labels get the same text, ordered as pressure, temperature, power,
        ' flow.
        lblCylinderUnits.Text = $"{PlotHelpers.PressureUnit}, {PlotHelpers.TemperatureLabel}, {PlotHelpers.PowerUnit}, {PlotHelpers.FlowRateUnit}"

        ' The listed units are volumetric flow units, so the liquid dropout row is labelled as a
        ' volume percentage. Any other flow unit, including one missing from this list, makes it a
        ' mass percentage.
        Select Case PlotHelpers.FlowRateUnit
            Case "MMscfd", "Mscfd", "Mscf/hr", "ft³/hr", "ft³/min", "MMscmd", "Mscmd", "Km³/hr", "m³/hr", "m³/min"
                LiqDropoutPerMass = False
            Case Else
                LiqDropoutPerMass = True
        End Select

        If LiqDropoutPerMass Then
            ' The DataGridView indexer takes column then row, so this writes the heading cell in
            ' column 0 of row 12.
            gridStages(0, 12).Value = "Liq. Dropout (Mass %):"
        Else
            gridStages(0, 12).Value = "Liq. Dropout (Vol %):"
        End If

        Dim min As Single
        Dim max As Single

        ' Min and Max on these controls are kept in psiG. They are converted from psiG to the
        ' display unit only for the tooltip text.
        min = CSng(ucFlow.Convert(ucOptCond0.Min, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
        max = CSng(ucFlow.Convert(ucOptCond0.Max, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
        ToolTip1.SetToolTip(lblOptPs, "Min = " & min & ", Max = " & max & " " & PlotHelpers.PressureUnit)

        min = CSng(ucFlow.Convert(ucOptCond1.Min, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
        max = CSng(ucFlow.Convert(ucOptCond1.Max, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
        ToolTip1.SetToolTip(lblOptPd, "Min = " & min & ", Max = " & max & " " & PlotHelpers.PressureUnit)

        ' Speed has no unit choice, so its range is shown as stored, in rpm.
        min = ucOptCond2.Min
        max = ucOptCond2.Max
        ToolTip1.SetToolTip(lblOptSpeed, "Min = " & min & ", Max = " & max & " rpm")

        min = CSng(ucFlow.Convert(ucOptCond3.Min, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
        max = CSng(ucFlow.Convert(ucOptCond3.Max, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
        ToolTip1.SetToolTip(lblOptTs1, "Min = " & min & ", Max = " & max & " " & PlotHelpers.TemperatureLabel)

        ' Stage i uses temperature control ucOptCond(i+2) and label lblOptTs(i). For example,
        ' stage 3 pairs ucOptCond5 with lblOptTs3. Stage 1 is handled above as ucOptCond3 with
        ' lblOptTs1, so the loop starts at 2.
        For i As Integer = 2 To PlotHelpers.Kernel.NumberOfStages
            Dim ctl As UnitConversion.UnitConvert = CType(PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConversion.UnitConvert)
            Dim lbl As Label = CType(PlotHelpers.FindControlByName(Panel8, "lblOptTs" & i), Label)
            min = CSng(ucFlow.Convert(ctl.Min, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
            max = CSng(ucFlow.Convert(ctl.Max, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
            ToolTip1.SetToolTip(lbl, "Min = " & min & ", Max = " & max & " " & PlotHelpers.TemperatureLabel)
        Next

        ' The torque range is a percentage and is shown without conversion.
        ToolTip1.SetToolTip(lblTorque, "Min = " & ucOptCond9.Min & " ,Max = " & ucOptCond9.Max & " %")

        min = CSng(ucFlow.Convert(ucOptCond10.Min, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
        max = CSng(ucFlow.Convert(ucOptCond10.Max, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel))
        ToolTip1.SetToolTip(lblAmbientTemp, "Min = " & min & ", Max = " & max & " " & PlotHelpers.TemperatureLabel)

        ' An open plot window is closed and a new LoadStepForm is shown at the same screen
        ' position. The plot window is replaced only when it is visible.
        If _plotForm.Visible Then
            Dim loc As New Point
            loc = _plotForm.Location()
            _plotForm.Close()
            _plotForm = New LoadStepForm()
            _plotForm.Location = loc
            _plotForm.Show()
        End If

        Call MarkVisibleOperatingConditions()

        ' Value names differ from the PlotHelpers property names, for example "ForceUnits" holds
        ' ForceUnit. The pairing written here is the stored one.
        With (Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True))
            ' OpenSubKey returns Nothing when the key is missing, so these writes rely on the key
            ' already existing. The key is opened writable.
            .SetValue("PressureUnits", PlotHelpers.PressureUnit)
            .SetValue("TempUnits", PlotHelpers.TemperatureLabel)
            .SetValue("PowerUnits", PlotHelpers.PowerUnit)
            .SetValue("StrokeUnits", PlotHelpers.StrokeUnit)
            .SetValue("FlowUnits", PlotHelpers.FlowRateUnit)
            .SetValue("ForceUnits", PlotHelpers.ForceUnit)
            .SetValue("FuelrateUnits", PlotHelpers.FuelRateUnit)
            .SetValue("LengthUnits", PlotHelpers.LengthUnit)
        End With

        ' Clearing the flag lets the next unit change run the method again.
        srcDirty = False

    End Sub

    ''' <summary>
    ''' A double-click on the curve picture behaves like a right-click step selection.
    ''' </summary>
    Private Sub OnAdvanceStepRequested(sender As Object, e As EventArgs) Handles pbCurves.DoubleClick
        AdvanceLoadStep()
    End Sub

    Private Sub AdvanceLoadStep()
        ' Nothing happens unless the list has items and at least one of them is checked.
        If lstLoadSteps.Items.Count > 0 AndAlso lstLoadSteps.CheckedItems.Count > 0 Then
            ' On tab 4 the curves are only redrawn, and the load-step selection is left alone.
            If tabCurves.SelectedIndex = 4 Then
                RefreshCurves()
                Exit Sub
            End If
            ' FindBestLoadStep returns a one-based step number. A value below 1 falls back to
            ' SelectedIndex + 1, which the next line turns back into the current selection. For
            ' example, with SelectedIndex 2 the fallback gives 3, and 3 - 1 reselects item 2.
            Dim stepIndex As Integer = FindBestLoadStep()
            If stepIndex < 1 Then
                stepIndex = lstLoadSteps.SelectedIndex + 1
            End If
            lstLoadSteps.SelectedIndex = stepIndex - 1
            OnCurveMouseMove()
        End If
    End Sub

    Private Sub OnCurvesMouseDown(sender As Object, e As MouseEventArgs) Handles pbCurves.MouseDown
        Dim stepIndex As Integer
        Dim pt As Point
        pt.X = e.X
        pt.Y = e.Y
        ' The bounds test only passes while a mouse button is down and the point lies inside
        ' pbCurves. Edges equal to Width or Height still count as inside.
        If e.Button > 0 And pt.X >= 0 And pt.X <= pbCurves.Width And pt.Y <= pbCurves.Height And pt.Y >= 0 Then
            ' The marker X is stored in form coordinates by adding the picture box offset, while
            ' its Y is kept unchanged.
            _curveMarkerPoint.X = pt.X + pbCurves.Location.X
            _curveMarkerPoint.Y = _curveMarkerPoint.Y
            ' On tab 4 and above, the last mouse point takes only the new Y, in form coordinates,
            ' and keeps its X.
            If tabCurves.SelectedIndex >= 4 Then
                _lastMousePoint.X = _lastMousePoint.X
                _lastMousePoint.Y = pt.Y + pbCurves.Location.Y
            End If
            UpdateCurvePoint(pt.X, pt.Y)
        End If
        ' The right button also picks a load step, following the same rules as AdvanceLoadStep.
        If e.Button = MouseButtons.Right AndAlso lstLoadSteps.Items.Count > 0 AndAlso lstLoadSteps.CheckedItems.Count > 0 Then
            If tabCurves.SelectedIndex = 4 Then
                RefreshCurves()
                Exit Sub
            End If
            ' The one-based result is converted to a list index here. Any result below 1 leaves
            ' the current selection as it is.
            stepIndex = FindBestLoadStep() - 1
            If stepIndex < 0 Then
                lstLoadSteps.SelectedIndex = lstLoadSteps.SelectedIndex
            Else
                lstLoadSteps.SelectedIndex = stepIndex
            End If
            OnCurveMouseMove()
        End If
    End Sub

    Private Sub OnCurvesMouseMove(sender As Object, e As MouseEventArgs) Handles pbCurves.MouseMove
        Dim pt As Point
        pt.X = e.X
        pt.Y = e.Y
        ' The curve point follows the mouse only while a button is held and the pointer stays
        ' inside pbCurves.
        If e.Button > 0 And pt.X >= 0 And pt.X <= pbCurves.Width And pt.Y <= pbCurves.Height And pt.Y >= 0 Then
            UpdateCurvePoint(pt.X, pt.Y)
        End If
    End Sub

End Class
