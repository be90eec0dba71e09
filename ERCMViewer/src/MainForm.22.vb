' Handles the viewer's menu, tab and timer events: modal dialogs for operating conditions, ranges,
' interstage inputs and unit info, plus the full-map reset, curve thickness, gas analysis and
' safety cushion display. Dialog handlers show the dialog, dispose it, then re-mark conditions or
' re-render curves from the ranges and maps the kernel now holds. The demo timer nudges each
' visible operating-condition control by a small random factor, clamps it to kernel ranges and, on
' the curves tab, tags controls with "*" and passes them to ApplyUnitTag. Gas analysis text is
' read from the kernel in a form that depends on the gas-info mode.
Option Strict Off
Option Explicit On
Imports eRCM_Kernel
Imports ACI_Message_Box

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Cleared by ResetFullMaps after full-map entries 4 to 7 are reset in the kernel.
	''' </summary>
	Private _fullMapActive As Boolean

	''' <summary>
	''' Zero until the first demo tick; from then on it is either +0.01 or -0.01.
	''' </summary>
	Dim _demoDrift As Single 'used to help provide a slight movement for the slight variation in performance condition in demo mode

	Private Sub ShowOptionsMenu(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLSOptions.Click
		' Pops the options menu at the current screen cursor position.
		mnuLSOptions.Show(Cursor.Position)
	End Sub

	Private Sub OpenConditionsDialog(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAnimatePlots.Click
		' Ignored while _isLoading is set, which OnDemoTick also sets while it rewrites condition
		' values.
		If Me._isLoading Then Exit Sub
		Dim dlg As New ConditionsDialog
		dlg.ShowDialog(Me)
		dlg.Dispose()
		' Re-marks the visible conditions after the dialog closes, so the form reflects whatever
		' the dialog changed.
		Me.MarkVisibleOperatingConditions()
	End Sub

	Private Sub ResetFullMaps(ByVal sender As Object, ByVal e As EventArgs) Handles mnuResetY.Click
		' Acts only on the curves tab (index 1) with a file name set, a Y-axis label other than
		' the "--" placeholder and a curve page other than index 4.
		If (Me.tabPointPerf.SelectedIndex <> 1) OrElse (PlotHelpers.CurrentFileName = "") OrElse ((lblYAxis0.Text = "--") Or (Me.tabCurves.SelectedIndex = 4)) Then Exit Sub
		With PlotHelpers.Kernel
			' Sends the same -999, 0 pair for each of full-map entries 4 to 7.
			.ACI_SetFullMap(4, -999, 0)
			.ACI_SetFullMap(5, -999, 0)
			.ACI_SetFullMap(6, -999, 0)
			.ACI_SetFullMap(7, -999, 0)
		End With
		Me._fullMapActive = False
		Me.RenderCurves(True, False)
	End Sub

	Private Sub EditOperatingRanges(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAdjustMinMaxRanges.Click
		Dim dlg As New AdjustRangesForm

		If Me._isLoading Then Exit Sub
		dlg.ShowDialog(Me)
		dlg.Dispose()

		Dim valueMin, valueMax As Single
		With PlotHelpers.Kernel
			' RangeInfo row 1 holds min/max column pairs: 1-2 bound ucOptCond0, 3-4 ucOptCond1 and
			' 5-6 ucOptCond2; OnDemoTick clamps against the same pairs.
			Me.ucOptCond0.Min = CSng(.RangeInfo(1, 1))
			Me.ucOptCond0.Max = CSng(.RangeInfo(1, 2))
			' Only the tooltip text is converted from psiG to the chosen pressure unit; the
			' control's Min and Max keep the kernel's values.
			valueMin = CSng(Me.ucOptCond0.Convert(ucOptCond0.Min, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
			valueMax = CSng(Me.ucOptCond0.Convert(ucOptCond0.Max, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
			ToolTip1.SetToolTip(lblOptPs, "Min = " & valueMin & ",Max = " & valueMax & " " & PlotHelpers.PressureUnit)

			Me.ucOptCond1.Min = CSng(.RangeInfo(1, 3))
			Me.ucOptCond1.Max = CSng(.RangeInfo(1, 4))
			valueMin = CSng(Me.ucOptCond1.Convert(ucOptCond1.Min, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
			valueMax = CSng(Me.ucOptCond1.Convert(ucOptCond1.Max, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
			ToolTip1.SetToolTip(lblOptPd, "Min = " & valueMin & ",Max = " & valueMax & " " & PlotHelpers.PressureUnit)

			Me.ucOptCond2.Min = CSng(.RangeInfo(1, 5))
			Me.ucOptCond2.Max = CSng(.RangeInfo(1, 6))
			' Speed limits are shown as stored, with no unit conversion.
			ToolTip1.SetToolTip(lblOptSpeed, "Min = " & Me.ucOptCond2.Min & ",Max = " & Me.ucOptCond2.Max & " rpm")
		End With
		' Curves are re-rendered only on the curves tab, but the picture box is refreshed and the
		' mouse-move handler rerun in every case.
		If Me.tabPointPerf.SelectedIndex = 1 Then Me.RenderCurves(True, False)
		pbCurves.Refresh()

		Call Me.OnCurveMouseMove()
	End Sub

	Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub

	Private Sub OnDemoTick(sender As Object, e As EventArgs) Handles timerDemo.Tick
		'vary all the user data fields
		Dim curveIndex As Integer

		' On the curves tab the interval is raised to at least 2000 ms; on any other tab it is
		' forced to exactly 500 ms.
		If Me.tabPointPerf.SelectedIndex = 1 Then
			If Me.timerDemo.Interval < 2000 Then Me.timerDemo.Interval = 2000
		ElseIf Me.timerDemo.Interval <> 500 Then
			Me.timerDemo.Interval = 500
		End If

		If Me._demoDrift = 0 Then
			Me._demoDrift = -0.01
		End If
		' With 85% odds the drift direction is picked again at 50/50; otherwise the previous drift
		' is kept.
		If Rnd(1) < 0.85 Then
			If Rnd(1) < 0.5 Then
				Me._demoDrift = 0.01
			Else
				Me._demoDrift = -0.01
			End If
		End If
		If Me.tabPointPerf.SelectedIndex = 1 Then
			' Set for the duration of the update so handlers that test _isLoading stay idle while
			' values are rewritten.
			Me._isLoading = True
		End If
		Dim valueToChange As Single
		Dim ctl As UnitConversion.UnitConvert

		'Loop for all optional control data
		For curveIndex = 0 To ColumnPadding
			' Controls 0 to 2 live in Panel11, the rest in Panel8.
			If curveIndex <= 2 Then
				ctl = PlotHelpers.FindControlByName(Me.Panel11, "ucOptCond" & CStr(curveIndex))
			Else
				ctl = PlotHelpers.FindControlByName(Me.Panel8, "ucOptCond" & CStr(curveIndex))
			End If
			If ctl.Visible Then
				valueToChange = ctl.ReturnValue
				' Int(Rnd*21)-10 gives -10..10, so the random part is -0.01..0.01 and the factor
				' with drift spans 0.98..1.02. Example: value 100, random 15 gives +0.005, drift
				' -0.01, factor 0.995, result 99.5.
				valueToChange = valueToChange * (1 + ((Int(Rnd(1) * 21) - 10) / 1000) + Me._demoDrift)
				' Example: 99.456 becomes Int(9946.1)/100 = 99.46.
				valueToChange = Int(valueToChange * 100 + 0.5) / 100 'round to 2 digits

				'please make sure to rest within the range of input ranges on certain fields
				With PlotHelpers.Kernel
					' Index 3 uses row 1 columns 11-12, indexes 4 to 8 use row curveIndex+2
					' columns 11-12, and 10 uses row 1 column 9 as minimum and column
					' ColumnPadding as maximum. Indexes with no case, such as 9, are written back
					' unclamped.
					Select Case curveIndex
						Case 0
							If valueToChange > .RangeInfo(1, 2) Then valueToChange = .RangeInfo(1, 2)
							If valueToChange < .RangeInfo(1, 1) Then valueToChange = .RangeInfo(1, 1)
						Case 1
							If valueToChange > .RangeInfo(1, 4) Then valueToChange = .RangeInfo(1, 4)
							If valueToChange < .RangeInfo(1, 3) Then valueToChange = .RangeInfo(1, 3)
						Case 2
							If valueToChange > .RangeInfo(1, 6) Then valueToChange = .RangeInfo(1, 6)
							If valueToChange < .RangeInfo(1, 5) Then valueToChange = .RangeInfo(1, 5)
						Case 3
							If valueToChange > .RangeInfo(1, 12) Then valueToChange = .RangeInfo(1, 12)
							If valueToChange < .RangeInfo(1, 11) Then valueToChange = .RangeInfo(1, 11)
						Case 4, 5, 6, 7, 8
							If valueToChange > .RangeInfo(curveIndex + 2, 12) Then valueToChange = .RangeInfo(curveIndex + 2, 12)
							If valueToChange < .RangeInfo(curveIndex + 2, 11) Then valueToChange = .RangeInfo(curveIndex + 2, 11)
						Case 10
							If valueToChange > .RangeInfo(1, ColumnPadding) Then valueToChange = .RangeInfo(1, ColumnPadding)
							If valueToChange < .RangeInfo(1, 9) Then valueToChange = .RangeInfo(1, 9)
					End Select
				End With

				ctl.ReturnValue = valueToChange
			End If 'increment
			' Off the curves tab every found control, visible or not, goes through ApplyUnitTag
			' right away; on the curves tab this waits until the loop ends.
			If Me.tabPointPerf.SelectedIndex <> 1 Then 'if in performance mode
				Me.ApplyUnitTag(ctl)
			End If
		Next curveIndex

		If Me.tabPointPerf.SelectedIndex = 1 Then
			Me.pbCurves.Tag = "*"
			' Cleared before the tagged controls are applied, so anything checking _isLoading
			' during those calls sees it false.
			Me._isLoading = False
			If Me.tabCurves.SelectedIndex >= 2 Then 'don't increment the 3rd graph data until the first graph data has already been computed
				Me.ucOptCond1.Tag = "*"
				Me.ApplyUnitTag(Me.ucOptCond1)
				Me.ucOptCond0.Tag = "*"
				Me.ApplyUnitTag(Me.ucOptCond0)
			Else 'if displaying the first graph, go ahead and compute the 2nd plot as well
				Me.ucOptCond0.Tag = "*"
				Me.ApplyUnitTag(Me.ucOptCond0)
				Me.ucOptCond1.Tag = "*"
				Me.ApplyUnitTag(Me.ucOptCond1)
			End If
		End If
	End Sub

	Private Sub OnCurveTabSelecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabCurves.Selecting
		' Cancels the switch when the target page is disabled, so the current page stays selected.
		If Me.tabCurves.TabPages(e.TabPageIndex).Enabled = False Then
			e.Cancel = True
		End If
	End Sub

	Private Sub ShowAboutDialog(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMiscUnitInfo.Click

		' Shows the misc unit info form modally and disposes it after it closes.
		Dim frmDlg As New MiscUnitInfoForm
		frmDlg.ShowDialog(Me)
		frmDlg.Dispose()
	End Sub

	Private Sub ShowGasAnalysis(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowGasAnalysis.Click
		Dim dlg As New ACIMsgBox
		Dim sGasAnalysis As String

		sGasAnalysis = Me.BuildGasAnalysisText()
		' Shows the text in a message box that has only a localized OK button.
		dlg.Display(sGasAnalysis, vbOKOnly, "Model's Gas Analysis:", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
	End Sub

	''' <summary>
	''' Returns through sGas and dAmount the name and percent amount of gas iGas. If the amounts sum
	''' above 1.1 they are taken as percent already; otherwise as fractions times 100. Example:
	''' amounts 0.9 and 0.1 sum to 1.0, so 0.9 gives 90.
	''' </summary>
	Private Sub GetGasNameAndAmount(ByVal iGas As Integer, ByRef sGas As String, ByRef dAmount As Single)
		Dim tempValue As Single
		Dim gasString As String = ""
		Dim multiply As Single
		dAmount = 0
		With PlotHelpers.Kernel
			Dim arGasAmounts() As Double 'get the amound of each gas
			' The array comes from ACI_GasDataGasAnalysis, given the gas count from ACI_NumGas.
			arGasAmounts = .ACI_GasDataGasAnalysis(.ACI_NumGas())
			'find out if the sum of all GasAmounts descriptions add up to 1 (it so, then each gas fraction is in volume
			Dim sum As Single = 0
			Dim ic As Integer
			For ic = 0 To arGasAmounts.Length - 1
				sum = CSng(sum + arGasAmounts(ic))
			Next ic
			If sum > 1.1 Then 'then gas amounts is in % volume
				multiply = 1
			Else 'gas amount is in fraction volume (1 = 100% volume)
				multiply = 100
			End If
			' iGas indexes the amount array directly, while the name tables below start at 1.
			tempValue = CSng(arGasAmounts(iGas))
			' Modes 2 and 1 use different name orders for the same numbers; any other mode, or a
			' number outside a table, leaves the name empty.
			If .GetGasInfo(0) = 2 Then '2 mode means X Y quality
				Select Case iGas
					Case 1 : gasString = "Methane"
					Case 2 : gasString = "Nitrogen"
					Case 3 : gasString = "Carbon Dioxide"
					Case 4 : gasString = "Ethane"
					Case 5 : gasString = "Propane"
					Case 6 : gasString = "Water"
					Case 7 : gasString = "Hydrogen Sulfide"
					Case 8 : gasString = "Hydrogen"
					Case 9 : gasString = "Carbon Monoxide"
					Case 10 : gasString = "Oxygen"
					Case 11 : gasString = "i-Butane"
					Case 12 : gasString = "n-Butane"
					Case 13 : gasString = "i-Pentane"
					Case 14 : gasString = "n-Pentane"
					Case 15 : gasString = "n-Hexane"
					Case 16 : gasString = "n-Heptane"
					Case 17 : gasString = "n-Octane"
					Case 18 : gasString = "n-Nonane"
					Case 19 : gasString = "n-Decane"
					Case 20 : gasString = "Helium"
					Case 21 : gasString = "Argon"
				End Select
			ElseIf .GetGasInfo(0) = 1 Then '1 mode means VDI compound
				Select Case iGas
					Case 1 : gasString = "Methane"
					Case 2 : gasString = "Ethane"
					Case 3 : gasString = "Propane"
					Case 4 : gasString = "n-Butane"
					Case 5 : gasString = "i-Butane"
					Case 6 : gasString = "n-Pentane"
					Case 7 : gasString = "i-Pentane"
					Case 8 : gasString = "Neo-Pentane"
					Case 9 : gasString = "n-Hexane"
					Case 10 : gasString = "n-Heptane"
					Case 11 : gasString = "n-Octane"
					Case 12 : gasString = "Ethylene"
					Case 13 : gasString = "Propene"
					Case 14 : gasString = "1-Butene"
					Case 15 : gasString = "i-Butene"
					Case 16 : gasString = "Acetylene"
					Case 17 : gasString = "Benzene"
					Case 18 : gasString = "Carbon Monoxide"
					Case 19 : gasString = "Carbon Dioxide"
					Case 20 : gasString = "Hydrogen Sulfide"
					Case 21 : gasString = "Sulphur Dioxide"
					Case 22 : gasString = "Ammonia"
					Case 23 : gasString = "Air"
					Case 24 : gasString = "Hydrogen"
					Case 25 : gasString = "Oxygen"
					Case 26 : gasString = "Nitrogen"
					Case 27 : gasString = "Chlorine"
					Case 28 : gasString = "Helium"
					Case 29 : gasString = "Hydrogen Chloride"
					Case 30 : gasString = "Argon"
					Case 31 : gasString = "Neon"
					Case 32 : gasString = "Water"
				End Select
			End If 'gas mode
		End With
		sGas = gasString
		dAmount = tempValue * multiply
	End Sub

	Private Function BuildGasAnalysisText() As String
		Dim sGas As String = "" 'name of gas
		Dim sOut As String
		sOut = "Amounts are Mole %" & vbNewLine

		Dim arGases As String() 'gas compound strings
		Dim arTempGases As String()
		Dim ic As Integer
		With PlotHelpers.Kernel
			' In modes 1 to 3 the kernel string is parsed as "name:amount" pairs joined by ";".
			' Example: "Methane:90;Ethane:10" gives lines "Methane: 90.0000" and "Ethane:
			' 10.0000".
			If (.GetGasInfo(0) = 2) Or (.GetGasInfo(0) = 1) Or (.GetGasInfo(0) = 3) Then
				sGas = .GetGasInfoString()
				If sGas <> "" Then
					arGases = sGas.Split(";")
					For ic = 0 To arGases.Count - 1
						arTempGases = arGases(ic).Split(":")
						sOut = sOut & arTempGases(0) & ": " & Format(PlotHelpers.ParseFloatOrZero(arTempGases(1)), "####0.0000") & vbNewLine
					Next ic
				End If
			' Mode 7 takes one line per entry of _wetCompoundAmounts, with names from
			' ProSim_Compound_Name_String(0, ic).
			ElseIf .GetGasInfo(0) = 7 Then
				Dim arGas(Me._wetCompoundAmounts.Count - 1) As String
				For ic = 0 To arGas.Count - 1
					arGas(ic) = .ProSim_Compound_Name_String(0, ic)
					sOut = sOut & arGas(ic) & Space(5) & Format(Me._wetCompoundAmounts(ic), "####0.0000") & vbNewLine
				Next ic
			Else
				' Replaces the whole text, header included.
				sOut = "Gas analysis not available."
			End If
		End With
		Return sOut
	End Function

	Private Sub OpenSettingsDialog2(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManualStageData.Click
		' Shown modally like the conditions dialog, with visible conditions re-marked once it
		' closes.
		Dim dlg As New InterstageInputsForm
		dlg.ShowDialog(Me)
		dlg.Dispose()
		Me.MarkVisibleOperatingConditions()
	End Sub

	''' <summary>
	''' The three items act as a radio group: all are unchecked, then the clicked one is checked.
	''' </summary>
	Private Sub OnCurveStyleClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuThinCurves.Click, mnuNormalCurves.Click, mnuThickCurves.Click
		Dim o As System.Windows.Forms.ToolStripMenuItem
		o = CType(sender, System.Windows.Forms.ToolStripMenuItem)
		With Me
			.mnuThickCurves.Checked = False
			.mnuThinCurves.Checked = False
			.mnuNormalCurves.Checked = False
		End With
		o.Checked = True
		Select Case o.Name
			' Thick, normal and thin map to LoadStepCount 4, 2 and 1, then curves are re-rendered.
			Case "mnuThickCurves" : PlotHelpers.LoadStepCount = 4
			Case "mnuThinCurves" : PlotHelpers.LoadStepCount = 1
			Case "mnuNormalCurves" : PlotHelpers.LoadStepCount = 2
		End Select
		Call Me.RenderCurves(False, False)
	End Sub

	Private Sub OnDisplaySafetyCushionClick(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDisplaySafetyCushion.Click
		Dim dlg As New ACIMsgBox
		' Does nothing unless the current file exists on disk.
		If IO.File.Exists(PlotHelpers.CurrentFileName) Then
			Me.lblSafetyCushion0.Visible = Me.mnuDisplaySafetyCushion.Checked
			Me.lblSafetyCushion1.Visible = Me.mnuDisplaySafetyCushion.Checked
			' Checking shows the localized warning and recalculates curves; unchecking only hides
			' the two labels.
			If Me.mnuDisplaySafetyCushion.Checked Then
				dlg.Display(PlotHelpers.LocalizedText.GetString("sNeighborhoodRisk"), vbOKOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
				Call Me.CalculateCurves()
			End If
		End If
	End Sub

End Class
