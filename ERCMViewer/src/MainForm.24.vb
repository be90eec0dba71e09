' Works out, from user input, which load step lets the unit start safely, and shows the answer. It
' also saves the load-step definition list as a report file and opens it. The safe-startup handler
' reads speed, pressures and stage suction temperatures from the form and passes them to
' SafeStartupStep. SafeStartupStep drives the kernel through pressure ramps and single-point
' calculations for each load step. The two save handlers set OutputFilePath before calling a
' report generator, which writes to that path.
Option Strict Off
Option Explicit On

Imports eRCM_Kernel.eRCM_KernelControl
Imports UnitConversion
Imports SFAStreamCalculator
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
#Region "Vars"
	''' <summary>
	''' Set by the save handlers just before a report generator runs; GenerateReport2 writes its
	''' output to this path.
	''' </summary>
	Public OutputFilePath As String

#End Region

	Private Sub FindSafeStartupStep(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSafeStartup2.Click
		Dim S As String
		Dim Speed As Single
		Dim Temps(6) As Single
		Dim MsgBox As New ACI_Message_Box.ACIMsgBox
		Dim StageIndex As Integer
		Dim ArgStep, StartingPressure, Pd As Single
		Dim SResult As String
		Dim SafeLoadStep As Integer
		Dim InputBox As New ACI_Message_Box.ACIInputBox
		Dim OptCond As UnitConversion.UnitConvert

		' Answering No ends the handler before any kernel state is read or changed.
		If MsgBox.Display(LocalizedText.GetString("sSafeStartup"), vbYesNo, "erCM Viewer", LocalizedText.GetString("sYes"), LocalizedText.GetString("sNo"), "", Nothing, Nothing) = vbNo Then Exit Sub

		With Kernel
			' The speed prompt is prefilled from RangeInfo(1, 5), and RangeInfo(1, 6) is the upper
			' speed limit checked below.
			S = CStr(.RangeInfo(1, 5))
			S = InputBox.Display(LocalizedText.GetString("sEnterDriverSpeed"), "eRCM Viewer", LocalizedText.GetString("sOk"), S, Nothing, Nothing, False)

			If S = "" Then Exit Sub

			' A value that parses to zero or less, or that exceeds RangeInfo(1, 6), is rejected
			' with a message.
			Speed = ParseFloatOrZero(S)

			'error check
			If Speed <= 0 Or Speed > .RangeInfo(1, 6) Then
				Dim ErrorBox As New ACI_Message_Box.ACIMsgBox
				ErrorBox.Display(LocalizedText.GetString("sSpeedNotPractical"), vbOKOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
				Exit Sub
			End If

			StartingPressure = ucOptCond0.ReturnValue
			Pd = ucOptCond1.ReturnValue
			' Temps(0) is never filled; stage 1 reads ucOptCond3, and stages 2 to 6 read controls
			' looked up by name in Panel8, offset by two (stage 2 reads ucOptCond4, stage 6 reads
			' ucOptCond8).
			Temps(1) = ucOptCond3.ReturnValue
			For StageIndex = 2 To 6
				OptCond = CType(FindControlByName(Panel8, "ucOptCond" & CStr(StageIndex + 2)), UnitConversion.UnitConvert)
				Temps(StageIndex) = OptCond.ReturnValue
			Next

			' Pressures are passed in psiG, as SafeStartupStep expects, and are converted for
			' display only afterwards.
			SafeLoadStep = SafeStartupStep(Speed, StartingPressure, Pd, Temps)

			'display result
			If SafeLoadStep = -1 Then
				S = "NO SAFE LOAD STEP FOUND!" & vbCrLf
				S = S & "Starting unit with Ps = " & CStr(ucOptCond0.DisplayValue) & " " & ucOptCond0.DisplayUnit & " at RPM = " & CStr(Speed) & ", as Pd increases from " & CStr(ucOptCond0.DisplayValue) & " " & ucOptCond0.DisplayUnit & " to "
				S = S & CStr(ucOptCond1.DisplayValue) & " " & ucOptCond1.DisplayUnit & ", this unit experiences unsafe conditions at ALL load steps."
			Else
				S = StepNames(SafeLoadStep)
				' Only the step numbered NumberOfLoadSteps counts as the normal unloaded step;
				' with 5 steps, a result of 3 gets the warning.
				If SafeLoadStep < .NumberOfLoadSteps Then
					S = S & ", Which is NOT the fully unloaded load step!"
				Else
					S = S & ", Which is the normal full unload load step."
				End If
			End If
			StartingPressure = CSng(ucFlow.Convert(StartingPressure, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PressureUnit))
			Pd = CSng(ucFlow.Convert(Pd, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PressureUnit))
			' ArgStep is reused here to hold the stage-1 temperature from StageInfo(1, 21),
			' converted from deg F to the display unit.
			ArgStep = CSng(ucFlow.Convert(CSng(.StageInfo(1, 21)), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", TemperatureLabel))

			'Message Box
			SResult = "To prevent safety concerns during Startup, unit needs to be started in Load Step # " & S & vbCrLf & vbCrLf
			SResult = SResult & "Inlet Ps(" & PressureUnit & "): " & Format(StartingPressure, "####0.0") & vbCrLf
			SResult = SResult & "Inlet Ts(" & TemperatureLabel & "): " & Format(ArgStep, "##0.0") & vbCrLf
			SResult = SResult & "Header Pd(" & PressureUnit & "): " & Format(Pd, "####0.0") & vbCrLf
			SResult = SResult & "Idle Speed(rpm): " & Format(Speed, "####0") & vbCrLf & vbCrLf
			SResult = SResult & "eRCM Express returned Load Step Index: " & Format(SafeLoadStep, "####0")
			Dim ResultBox As New ACI_Message_Box.ACIMsgBox
			ResultBox.Display(SResult, vbOKOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)

			' Runs after the search, which leaves the kernel at the speed and conditions it last
			' evaluated; only the discharge range is put back.
			MarkVisibleOperatingConditions()
		End With
	End Sub

	''' <summary>
	''' The load step to start the unit in at Speed: from the last step down, the first that runs
	''' while Pd is ramped up from Ps to the header Pd (errors outside the start-up mask end the
	''' ramp) and then at the header Pd under the allowed load; -1 when none. Pressures are psiG,
	''' Temps(1..6) the stages' suction temperatures. The Safe Start-Up table calls it per cell.
	''' </summary>
	Public Function SafeStartupStep(ByVal Speed As Single, ByVal StartingPressure As Single, ByVal Pd As Single, ByVal Temps() As Single) As Integer
		Dim StageIndex, i As Integer
		Dim ArgStep, NewValue As Single
		Dim SafeLoadStep As Integer
		Dim OriginalPd As Single
		Dim StartLoadStep As Integer
		Dim MaxBHP As Single

		With Kernel
			'Need to find a LS able to be run at max Pd (find the safe LS)
			StartLoadStep = 4587570
			' The speed is changed first so that ACI_CurrentRPM reflects it when the BHP limit
			' (allowed BHP times SafetyFactor) is computed.
			Call .ACI_ChangeSpeed(Speed)
			MaxBHP = CSng(.ACI_FindMaxAllowedBHP(.ACI_CurrentRPM()) * SafetyFactor)

			OriginalPd = CSng(.RangeInfo(1, 3))
			' Stays at -1 unless some active step passes both the ramp and the final check.
			SafeLoadStep = -1

			' The ramp has about 100 steps of at least 1. For example, Ps 50 and Pd 650 give a
			' step of 6 (trials at 56, 62 … 650); Ps 50 and Pd 120 give 0.7, raised to 1.
			ArgStep = (Pd - StartingPressure) / 100
			If ArgStep < 1 Then
				ArgStep = 1
			End If

			' Steps are tried from the highest index down, and the first one that passes is
			' returned, so higher-numbered steps are preferred.
			For i = .NumberOfLoadSteps To 1 Step -1
				If .ACI_LoadStepActive(i) Then
					For NewValue = StartingPressure + ArgStep To Pd Step ArgStep
						' The stage-1 discharge range is set 1 below the trial pressure;
						' OriginalPd, saved above, is restored after the search.
						.ACI_SetRangesDischPressG(1, NewValue - 1)
						' Clearing the error flags before each setup means the flags read later
						' belong to this trial point only.
						.ACI_SetErrorsFound(0)
						.ACI_ImplementLoadStepClrs(i)
						.ACI_ChangeOperatingConditionsTs1Ps1PdN(Temps(1), StartingPressure, NewValue)
						.ACI_ImplementLoadStepPressures(i)
						For StageIndex = 2 To .NumberOfStages
							Call .ACI_ChangeSuctTempF(Temps(StageIndex), StageIndex, True)
						Next
						'just needs to be done once to correct kernel controls - but has to be done after all other property changes are completed
						If .NumberOfStages > 1 Then
							.ACI_SetErrorsFound(0)
						End If
						' When GetGasInfo(0) returns 7, wet compound amounts and relative humidity
						' are applied again at stage-1 Ts and Ps after every condition change.
						If Kernel.GetGasInfo(0) = 7 Then
							Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
							If Kernel.ProSim_GetDetailedMode() Then
								Kernel.ProSim_SetRelativeHumidity(0, Temps(1), StartingPressure, _relativeHumidity)
							Else
								Kernel.ProSim_ACI_SetRelativeHumidity(0, Temps(1), StartingPressure, _relativeHumidity)
							End If
						End If

						' Calculates the point whose flags decide whether the ramp continues.
						.ACI_CalcSinglePoint(i, False, True)
						If (.ACI_ErrorsFound() And 8192UL) = 8192UL Then
							' The 8192 flag is ignored while absolute Pd/Ps stays under 1.5 per
							' stage. With 2 stages, Ps 50 and atmospheric 14.7, the limit is 64.7
							' × 2.25 ≈ 145.6 absolute, so trial pressures below about 130.9 psiG
							' clear it.
							If (NewValue + .AtmPress) / (StartingPressure + .AtmPress) < Math.Pow(1.5, .NumberOfStages) Then
								'DIFFPRESS should not be exceeded
								.ACI_SetErrorsFound(.ACI_ErrorsFound() - 8192L)
							End If
						End If
						' An error bit outside the mask stops the ramp and stays set, so the check
						' after the ramp rejects this step.
						If (.ACI_ErrorsFound() And Not StartLoadStep) <> CLng(0) Then
							Exit For
						End If
					Next NewValue
					' A step reaches the final check only if the ramp ended clean and the last
					' point's unit BHP is under MaxBHP. It is then set up and calculated once more
					' at the full header Pd.
					If (.ACI_ErrorsFound() = 0 Or (.ACI_ErrorsFound() And Not StartLoadStep) = CLng(0)) AndAlso .ACI_SinglePointUnitBHP() < MaxBHP Then
						.ACI_SetRangesDischPressG(1, Pd)
						.ACI_SetErrorsFound(0)
						.ACI_ImplementLoadStepClrs(i)
						.ACI_ChangeOperatingConditionsTs1Ps1PdN(Temps(1), StartingPressure, Pd)
						.ACI_ImplementLoadStepPressures(i)
						For StageIndex = 2 To .NumberOfStages
							Call .ACI_ChangeSuctTempF(Temps(StageIndex), StageIndex, True)
						Next
						'just needs to be done once to correct kernel controls - but has to be done after all other property changes are completed
						If .NumberOfStages > 1 Then
							.ACI_SetErrorsFound(0)
						End If
						If Kernel.GetGasInfo(0) = 7 Then
							Kernel.ProSim_SetWetCompoundAmounts(0, _wetCompoundAmounts)
							If Kernel.ProSim_GetDetailedMode() Then
								Kernel.ProSim_SetRelativeHumidity(0, Temps(1), StartingPressure, _relativeHumidity)
							Else
								Kernel.ProSim_ACI_SetRelativeHumidity(0, Temps(1), StartingPressure, _relativeHumidity)
							End If
						End If

						.ACI_CalcSinglePoint(i, False, True)

						'no errors occurred
						If (.ACI_ErrorsFound() And Not StartLoadStep) = CLng(0) Then
							SafeLoadStep = i
							Exit For
						End If
					End If
				End If
			Next
			' The range saved before the search is restored, whether a step was found or not.
			.ACI_SetRangesDischPressG(1, OriginalPd)
		End With
		Return SafeLoadStep
	End Function


	Private Sub SaveLoadStepDefinitions(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintLoadStepDef.Click
		' Static, so only the first save from this menu starts in My Documents; later ones leave
		' InitialDirectory empty and the dialog chooses its own starting folder.
		Static Init As Boolean = True
		With SaveFileDialog1
			.FileName = "eRCM_Viewer_LS_Definitions"
			.Filter = "PDF File (*.pdf)|*.pdf"
			If Init = True Then
				Init = False
				.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
			Else
				.InitialDirectory = ""
			End If
		End With
		If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
			OutputFilePath = SaveFileDialog1.FileName
			GenerateReport2()
			System.Windows.Forms.Application.DoEvents()
			System.Threading.Thread.Sleep(100)
			' The file is opened only if it exists after report generation.
			If System.IO.File.Exists(OutputFilePath) Then ShellOpen(OutputFilePath)
		End If
	End Sub

	Private Sub GenerateReport2()
		Dim MsgBox As New ACI_Message_Box.ACIMsgBox
		Dim rpData As String
		Dim sHtml As String
		Dim lstRow As Integer

		' A blank template skips the whole report, so nothing is written and no message is shown.
		If Trim(CStr(ReportTemplates(0))) <> "" Then
			Me.Cursor = Cursors.WaitCursor
			sHtml = CStr(ReportTemplates(0))
			' The file name shown in the report is cut to its first 24 characters.
			sHtml = sHtml.Replace("[VIEWERFILE]", Strings.Left(System.IO.Path.GetFileName(CurrentFileName), 24))
			sHtml = sHtml.Replace("[DATE]", DateTime.Now.ToString("yyyy-MMM-dd"))
			sHtml = sHtml.Replace("[TIME]", DateTime.Now.ToString("h:mm tt"))
			Dim lstLoadSteps_items As String = ""
			For lstRow = 0 To lstLoadSteps.Items.Count - 1
				' Each list entry is followed by the "\line " token, so the [LSDEF] placeholder
				' receives all load-step definitions as separate lines.
				lstLoadSteps_items = lstLoadSteps_items & lstLoadSteps.Items(lstRow).ToString & "\line "
			Next
			sHtml = sHtml.Replace("[LSDEF]", lstLoadSteps_items)
			sHtml = sHtml.Replace("[ACILOGO]", ReportLogo)

			Try
				' The filled template is converted and written to OutputFilePath; the cursor is
				' reset whether this succeeds or fails.
				rpData = RpnEngine.RpsConvertBuffer(sHtml)
				RpnEngine.RpsWriteToFile(OutputFilePath, rpData)
				Me.Cursor = Cursors.Default
			Catch Ex As Exception
				Dim ErrorBox As New ACI_Message_Box.ACIMsgBox
				ErrorBox.Display(LocalizedText.GetString("sRptGenFail") & vbCrLf & Ex.Message, vbOKOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
				Me.Cursor = Cursors.Default
			End Try
		End If
	End Sub


	Private Sub SaveReport(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPointReport.Click
		' This handler has its own Static flag, so its first use also starts in My Documents even
		' though both handlers share SaveFileDialog1.
		Static Init As Boolean = True

		With SaveFileDialog1
			.FileName = "eRCM_Viewer_Report"
			.Filter = "PDF File (*.pdf)|*.pdf"
			If Init = True Then
				Init = False
				.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
			Else
				.InitialDirectory = ""
			End If
		End With
		If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
			OutputFilePath = SaveFileDialog1.FileName
			GenerateReport(False)
			System.Windows.Forms.Application.DoEvents()
			System.Threading.Thread.Sleep(100)
			If System.IO.File.Exists(OutputFilePath) Then ShellOpen(OutputFilePath)
		End If
	End Sub
End Class
