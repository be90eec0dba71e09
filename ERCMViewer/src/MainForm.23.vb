Imports ACI_Message_Box
Imports System.Math
Imports UnitConversion
Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1 means no minimum, so curves plot normally. Otherwise it is a fraction, such as 0.3 for
    ''' 30%, kept within RangeInfo(1,7)..(1,8).
    ''' </summary>
    Public MinimumTorque As Single
    Private _startsOnStatusTab As Boolean
    ' The start-up view, written by ToggleStartupTab and read when a file is opened.
    Private ReadOnly _startupViewFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\UnitOrStatus.dat"
    Public IsExpressMode As Boolean

    Private Sub CalculateCurves()
		' Re-entry guard rather than a run-once flag. Every exit path sets it back to False, so a
		' call that arrives while the sweep is running, for example from ACI_ChangeSpeed or
		' MarkVisibleOperatingConditions, returns without doing anything.
		Static _hasCalculated As Boolean = False

		If Not _hasCalculated Then
			_hasCalculated = True
			' Slot 0 is stage 1 suction, slots 1 to NumberOfStages hold stage values, slot 7 is
			' last-stage discharge and slot 8 is the starting speed. NumberOfStages must stay at 6
			' or less, or the stage loop overwrites slots 7 and 8 or runs past the array.
			Dim spds() As Single = New Single(8) {}
			Dim BadSafetyCushion As Single = 1

			With PlotHelpers.Kernel
				'Check first if any flow issues occur if we are currently at overpressure discharge and suction temp
				'Declare local variables to store single point results for flow rate and check and see if we are already experiencing a high flow rate
				Dim tmpHigh As Single = CSng(.ACI_FrameMaxAllowedBHP * PlotHelpers.SafetyFactor)


				' Nothing has been changed yet, so this exit does not need to restore the speed.
				If .ACI_ErrorsFound <> 0 Or .ACI_SinglePointUnitBHP > tmpHigh Then
					'A high flow condition has been found so set the flow label as such and then exit this procedure
					lblSafetyCushion1.BackColor = Color.Firebrick
					lblSafetyCushion1.ForeColor = Color.White
					lblSafetyCushion1.Text = "HIGH"
					_hasCalculated = False
					Exit Sub
				End If

				Dim ttl As Long = -19
				'Wasn't doing a high flow condition so adjust the pressure ratio, suction temp., sp and continue on
				'Now start pushing the pressures first out to their limits while keeping the pressure ratio the same as the current one
				spds(0) = CSng(.StageInfo(1, 1))
				For i = 1 To .NumberOfStages
					spds(i) = .StageInfo(i, 3)
				Next
				spds(7) = .StageInfo(.NumberOfStages, 2)
				spds(8) = .ACI_CurrentRPM

				Dim percRPM As Single = .ACI_CurrentRPM
				Dim ACI_LoadSet As Integer = PlotHelpers.SelectedLoadStep

				Dim rpmOffset As Single = -2 ' to start with
				Do
					'Change the speed radio if it is within the bounds of the unit
					percRPM = spds(8) * (1 + (rpmOffset / 100))
					If percRPM < .RangeInfo(1, 5) Then
						percRPM = .RangeInfo(1, 5)
					End If
					If percRPM > .RangeInfo(1, 6) Then
						percRPM = .RangeInfo(1, 6)
					End If
					.ACI_ChangeSpeed(CInt(percRPM + 0.5))

					'Set the local variables to the speeds ratio, suction temp., suction pressure and discharge pressure
					'Now start working through increasing the suction pressure first
					'decrease the pressure ratio and try again
					Dim tSp As Single = -2
					Do
						Dim percPsN As Single = spds(1) * (1 + (tSp / 100))
						If percPsN < .RangeInfo(1, 11) Then
							percPsN = .RangeInfo(1, 11)
						End If
						If percPsN > .RangeInfo(1, 12) Then
							percPsN = .RangeInfo(1, 12)
						End If

						Dim sRat As Single = -2
						Do
							Dim percPs1 As Single = spds(0) * (1 + (sRat / 100))
							If percPs1 < .RangeInfo(1, 1) Then
								percPs1 = .RangeInfo(1, 1)
							End If
							If percPs1 > .RangeInfo(1, 2) Then
								percPs1 = .RangeInfo(1, 2)
							End If

							Dim sTemp As Single = -2
							Do
								'Sp is the last of the 4 components of the pressure ratio equation so start varying it first
								'keep increasing it and running the single point until we achieve a tot. pr. ratio at or above the users
								'optimization limit which we are shooting for
								Dim percSp As Single = spds(7) * (1 + (sTemp / 100))
								If percSp < .RangeInfo(1, 3) Then
									percSp = .RangeInfo(1, 3)
								End If
								If percSp > .RangeInfo(1, 4) Then
									percSp = .RangeInfo(1, 4)
								End If

								'Check to see if if any of the no-change offset percentages are zero
								If rpmOffset <> 0 And tSp <> 0 And sRat <> 0 And sTemp <> 0 Then
									'OK, do single point analysis. First clear out any old errors that may still be lurking out there
									.ACI_SetErrorsFound(0)

									'Clear out any current pressures so that single point analysis will recalculated everything
									.ACI_ImplementLoadStepClrs(ACI_LoadSet)

									'Change the current operating conditions
									.ACI_ChangeOperatingConditionsTs1Ps1PdN(percPsN, percPs1, percSp)

									'Make sure the individual pressures for each stage are changed since we just changed one of them with the above procedure
									.ACI_ImplementLoadStepPressures(ACI_LoadSet)

									'and change all the current stage 2 to N discharge temperature
									For i = 2 To .NumberOfStages
										.ACI_ChangeSuctTempF(spds(i), i, True)
									Next

									If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
										PlotHelpers.Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
										If PlotHelpers.Kernel.ProSim_GetDetailedMode Then
											PlotHelpers.Kernel.ProSim_SetRelativeHumidity(0, percPsN, percPs1, _relativeHumidity)
										Else
											PlotHelpers.Kernel.ProSim_ACI_SetRelativeHumidity(0, percPsN, percPs1, _relativeHumidity)
										End If
									End If

									'OK, finally ready to calculate everything
									.ACI_CalcSinglePoint(ACI_LoadSet, False, True)

									'Check for high flow rate or some other error occurring while doing single point analysis
									If .ACI_SinglePointUnitBHP > tmpHigh Then
										'A high flow condition has been found so set the flow label as such and then exit this procedure
										lblSafetyCushion1.BackColor = Color.Firebrick
										lblSafetyCushion1.ForeColor = Color.White
										lblSafetyCushion1.Text = "HIGH"
										' Only the starting speed is put back before leaving;
										' nothing else from the original conditions is restored
										' here.
										PlotHelpers.Kernel.ACI_ChangeSpeed(spds(8))
										MarkVisibleOperatingConditions()
										_hasCalculated = False
										Exit Sub
									End If

									If .ACI_ErrorsFound <> 0 Then
										' -19 has every bit set except 2 and 16, so this test is
										' zero only when the error flags hold nothing but those
										' two bits; those count as MED, and any other bit is
										' reported as HIGH.
										If (CLng(.ACI_ErrorsFound) And ttl) = 0 Then ' Not flow rate error
											BadSafetyCushion = 0 'ERROR
										Else
											'Error is flow rate error
											'A high flow condition or other error has been found so set the flow label as such and then exit this procedure
											lblSafetyCushion1.BackColor = Color.Firebrick
											lblSafetyCushion1.ForeColor = Color.White
											lblSafetyCushion1.Text = "HIGH"
											PlotHelpers.Kernel.ACI_ChangeSpeed(spds(8))
											MarkVisibleOperatingConditions()
											_hasCalculated = False
											Exit Sub
										End If
									End If
								End If
								sTemp = sTemp + 2
							Loop Until sTemp > 2

							sRat = sRat + 2
						Loop Until sRat > 2

						tSp = tSp + 2
					Loop Until tSp > 2

					rpmOffset = rpmOffset + 2
				Loop Until rpmOffset > 2
			End With

			'OK, now get out of here
			If BadSafetyCushion = 1 Then
				'Set the label such that you have a low flow condition since none of the pressure ratios kicked up to HIGH flow rate
				lblSafetyCushion1.BackColor = Color.Green
				lblSafetyCushion1.ForeColor = Color.White
				lblSafetyCushion1.Text = "LOW"
			Else
				'Set the label such that you have medium flow condition because flow rate went to HIGH flow rate at some point in the loop above
				lblSafetyCushion1.BackColor = Color.Khaki
				lblSafetyCushion1.ForeColor = Color.Black
				lblSafetyCushion1.Text = "MED"
			End If

			PlotHelpers.Kernel.ACI_ChangeSpeed(spds(8))
			MarkVisibleOperatingConditions()
			_hasCalculated = False
		End If
	End Sub

	Private Sub SetMinimumTorque(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetMinTorque.Click
		Dim sTmp As String
		Dim myMsgBox As New ACIInputBox
		Dim newTorque As String
		Dim minTorque As Single = PlotHelpers.Kernel.RangeInfo(1, 7)
		Dim maxTorque As Single = PlotHelpers.Kernel.RangeInfo(1, 8)

		' Check if first time here. Can't get model's min allowed torque until unit is opened
		If MinimumTorque = -1 Then MinimumTorque = minTorque

		sTmp = "Unit's allowed torque range is from " & Format(minTorque, "##0.0%") & " to " & Format(maxTorque, "##0.0%")
		sTmp = sTmp & vbNewLine & vbNewLine & "Leave entry blank to reset curves to normal."
		sTmp = sTmp & vbNewLine & vbNewLine & "Enter Minimum Torque Percent for Plotting Curves:"
		newTorque = Trim(myMsgBox.Display(sTmp, "Enter Minimum Torque for Curves:", PlotHelpers.LocalizedText.GetString("sOk"), Format(MinimumTorque, "##0.0%"), Nothing, Nothing, False))

		If newTorque <> "" Then
			' The entry is in percent. With a range of 30% to 110%, "25" becomes 0.25 and is
			' raised to 0.3, and "150" is cut to 1.1. The "%" format multiplies by 100 when shown.
			MinimumTorque = Min(Max(PlotHelpers.ParseFloatOrZero(newTorque) / 100, minTorque), maxTorque)
		Else
			MinimumTorque = -1
		End If

		MarkVisibleOperatingConditions()
	End Sub

	Private Sub ToggleCurveSmear(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurveSmear.Click
		Dim myMsgBox = New ACIMsgBox

		_curveSmearEnabled = Not _curveSmearEnabled
		If mnuCurveSmear.Checked Then
			myMsgBox.Display(PlotHelpers.LocalizedText.GetString("sCurveSmear"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Call RenderCurves(True, True)
		Else
			Call RenderCurves(True, False)
		End If
	End Sub

	Private Sub OpenSettingsDialog4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSensitivityChk.Click
		Dim myMsgBox = New ACIMsgBox
		Dim SensitivityChkForm As SensitivityCheckForm

		' Redirects to Sensitivity Check form
		If PlotHelpers.CurrentFileName <> "" Then
			If System.IO.File.Exists(PlotHelpers.CurrentFileName) Then
				' Simply display it
				SensitivityChkForm = New SensitivityCheckForm
				SensitivityChkForm.ShowDialog(Me)
				Call MarkVisibleOperatingConditions()
			End If
		End If
	End Sub

	Private Sub ApplyConditions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindBestFlow.Click
		Dim i As Integer
		Dim myMsgBox As ACIMsgBox
		Dim conditionPicker As New ConditionPickerDialog

		If PlotHelpers.CurrentFileName <> "" Then
			' The condition picker is only offered for one- and two-stage models.
			If PlotHelpers.Kernel.NumberOfStages > 2 Then
				myMsgBox = New ACIMsgBox
				myMsgBox.Display(PlotHelpers.LocalizedText.GetString("sOnly1or2StgModels"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Else
				conditionPicker.ShowDialog(Me)

				' Covers ucOptCond0..ucOptCond10. The first three live in Panel11 and the rest in
				' Panel8, and every one must exist or setting Tag fails.
				For i = 0 To ColumnPadding
					Dim ucOptCond As UnitConvert
					If i <= 2 Then
						ucOptCond = PlotHelpers.FindControlByName(Panel11, "ucOptCond" & i)
					Else
						ucOptCond = PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i)
					End If
					ucOptCond.Tag = "*"
				Next

				For i = 0 To 9
					Dim icvpd As UnitConvert = PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i + 1)
					' Only devices whose Tag is "0" are pushed to the model. The kernel takes a
					' fraction, so 40% is sent as 0.4.
					If icvpd.Tag.ToString = "0" Then
						' The valve number comes from the last two characters of the name, so
						' "ucPerfVarDevice10" gives 10. For names ending in one digit, such as
						' "...e3", that text parses to 0 and the last character alone is used.
						Dim VVPValveN As Integer = CInt(PlotHelpers.ParseFloatOrZero(Strings.Right(icvpd.Name, 2)))
						If VVPValveN = 0 Then
							VVPValveN = CInt(Strings.Right(icvpd.Name, 1))
						End If
						Dim stk As Single = icvpd.Convert(icvpd.DisplayValue, UnitTypeEnum.TypeStroke, PlotHelpers.StrokeUnit, "%")
						If VVPValveN > 0 Then
							PlotHelpers.Kernel.ACI_SetVVPPercentOpen(VVPValveN, CDbl(stk / 100))
						End If
					End If
				Next

				'Add this code so that any changes to the speed will reflect on the performance curves with a "*"
				If tabPointPerf.SelectedIndex = 1 Then 'tabpointperf.tabpages(1) is the performance curve tab
					pbCurves.Tag = "*"
				End If

				'Add this code check for changes with regard to the current operating conditions control
				ucOptCond0.Tag = "*"
				Call RefreshTaggedConditions()
				' Re-tagged after the first pass so the second pass still handles ucOptCond2,
				' whatever the first pass left in its Tag.
				ucOptCond2.Tag = "*"
				Call RefreshTaggedConditions()

				If PlotHelpers.HasData Then
					ApplyUnitSettings()
					' HasData is consumed once; it is cleared so unit settings are applied only
					' after new data arrives.
					PlotHelpers.HasData = False
				End If

				OnCurveMouseMove()
			End If
		End If
	End Sub

	Public Sub RefreshTaggedConditions()
		Dim i As Integer
		For i = 0 To ColumnPadding
			Dim ucOptCond As UnitConvert
			If i <= 2 Then
				ucOptCond = PlotHelpers.FindControlByName(Panel11, "ucOptCond" & i)
			Else
				ucOptCond = PlotHelpers.FindControlByName(Panel8, "ucOptCond" & i)
			End If
			If ucOptCond.Tag = "*" Then
				ApplyUnitTag(ucOptCond)
			End If
		Next
	End Sub

	''' <summary>
	''' Toggles whether the Unit tab or the Status tab is the initial tab to show when a new file is loaded.
	''' Writes T or F to the file UnitOrStatus.dat.
	''' </summary>
    Private Sub ToggleStartupTab(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetStartupView.Click
		Dim tmpText As String
		Dim tmpFile As String

		Dim myMsgBox = New ACIMsgBox
		_startsOnStatusTab = False
		' Setup file for UnitOrStatus setting: T (True) = Status Tab; F (False) = Unit Tab.
		tmpFile = _startupViewFile

		Try
			If File.Exists(tmpFile) = False Then
				Using sw As StreamWriter = New StreamWriter(File.Open(tmpFile, FileMode.Create, FileAccess.Write))
					sw.WriteLine("F")
				End Using
			Else
				Using sr As StreamReader = New StreamReader(File.Open(tmpFile, FileMode.Open, FileAccess.Read, FileShare.Read))
					tmpText = sr.ReadLine
				End Using
				' Only an exact "T" selects the Status tab. An empty file, a lower-case "t" or any
				' other text selects the Unit tab.
				_startsOnStatusTab = (tmpText = "T")
			End If

			If _startsOnStatusTab = True Then
				tmpText = "Status Tab"
			Else
				tmpText = "Unit Tab"
			End If
			tmpText = tmpText & " is set to be the initial tab to show when new file is loaded." + vbNewLine + vbNewLine + "Keep this (Yes) setting or toggle it Unit <--> Status?"
			' Answering Yes leaves the file untouched. Only a toggle rewrites it, and
			' FileMode.Create replaces the old content.
			If myMsgBox.Display(tmpText, MsgBoxStyle.YesNo, "eRCM Viewer", PlotHelpers.LocalizedText.GetString("sYes"), PlotHelpers.LocalizedText.GetString("sNo"), "", Nothing, Nothing) = DialogResult.Yes Then
				Exit Sub
			End If	  'User chooses to keep the existing InitialViewToShow setting, so do nothing.

			_startsOnStatusTab = Not _startsOnStatusTab

			If _startsOnStatusTab = True Then
				tmpText = "T"
			Else
				tmpText = "F"
			End If

			Using sw As StreamWriter = New StreamWriter(File.Open(tmpFile, FileMode.Create, FileAccess.Write))
				sw.WriteLine(tmpText)
			End Using
		Catch ex As Exception
			myMsgBox = New ACIMsgBox
			myMsgBox.Display("An error occurred trying to save Startup View file. The error was: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
		End Try
	End Sub

	Private Sub CopyScreenToClipboard(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCaptureViewerWindow.Click
		Dim myMsgBox = New ACIMsgBox
		Application.DoEvents()		 'Let it repaint before capture
		System.Windows.Forms.Clipboard.SetImage(PlotHelpers.CaptureControl(Me))
		myMsgBox.Display(PlotHelpers.LocalizedText.GetString("sViewerScreenCaptured"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
	End Sub

	Public Function GetStepName(ByVal index As Integer) As String
		Dim rtn As String

		' Indexes are 1-based and match the list position plus one. Out-of-range values return the
		' string "-1" rather than failing.
		If index <= 0 Then
			rtn = "-1"
		ElseIf index > lstLoadSteps.Items.Count Then
			rtn = "-1"
		ElseIf IsExpressMode Then
			' Express mode has no step names, so the number is shown instead, e.g. 3 gives "[3]".
			rtn = "[" & index.ToString & "]"
		Else
			rtn = PlotHelpers.StepNames(index)
		End If
		Return rtn
	End Function

	Public Function GetStepDisplayText(ByVal index As Integer) As String
		Dim rtn As String
		' Out of range gives "N/A" in normal mode but "-1" in express mode. In express mode index
		' 2 gives "[2] " followed by the text of list item 1.
		If IsExpressMode = False Then
			If index <= 0 Then
				rtn = "N/A"
			ElseIf index > lstLoadSteps.Items.Count Then
				rtn = "N/A"
			Else
				rtn = lstLoadSteps.Items(index - 1).ToString
			End If
		Else

			If index <= 0 Then
				rtn = "-1"
			ElseIf index > lstLoadSteps.Items.Count Then
				rtn = "-1"
			Else
				rtn = "[" & index.ToString & "] " & lstLoadSteps.Items(index - 1).ToString
			End If
		End If
		Return rtn
	End Function
End Class
