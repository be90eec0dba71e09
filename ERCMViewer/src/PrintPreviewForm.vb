Imports System.Drawing.Printing
Imports System.IO

Imports ACI_Message_Box
Imports UnitConversion
Imports ERCMViewer.AppForms.ScreenHost

Public Class PrintPreviewForm
	' provide ability to print a graph
	Private graph As Graphics
	Private bmGraph As Bitmap
	Private WithEvents WindowResizer As New FormResizer

	Dim writep As New Pen(Brushes.Black, 2) ' used to draw curves
	Dim eraserp As New Pen(Brushes.Gainsboro, -1) ' used to erase

	'used to track size of window after form load event
	'points are fixed to either ts,pd or discharge,suction max and min pressure curves
	Private FormWidth As Integer
	Private FormHeight As Integer
	''' <summary>
	''' These arrays are indexed by load step number starting at 1, so there can be at most 150 load
	''' steps.
	''' </summary>
	Dim xrSuctDisch(150) As Single
	Dim xrFlow(150) As Single
	Dim yrSuctDisch(150) As Single
	Dim yrFlow(150) As Single

	Private sSavedUserInput As String
	Private vaUserDefineCurves As Object
	'for printing form
	Private bmPrint As Bitmap() 'used for printing form
	Private PrintPageCount As Integer
	Private strRpsFile As String

	Private Sub frmPrintPreview_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		Dim axis As Integer
		' The tab indexes are: 0 suction vs load, 1 suction vs flow, 2 discharge vs load, 3
		' discharge vs flow, and 4 curves for one load step.
		Select Case MainForm.tabCurves.SelectedIndex
			Case 0
				Me.lblYAxisTitle.Text = "Load (" & PowerUnit & ")"
				Me.lblXAxisTitle.Text = "Suction Pressure (" & PressureUnit & ")"
				Me.lblTitle.Text = "Suction vs Load"
				Me.lblOptCond.Text = "Pd=" & CStr(MainForm.ucOptCond1.DisplayValue) & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"

			Case 1
				Me.lblYAxisTitle.Text = "Flow (" & FlowRateUnit & ")"
				Me.lblXAxisTitle.Text = "Suction Pressure (" & PressureUnit & ")"
				Me.lblTitle.Text = "Suction vs Flow"
				Me.lblOptCond.Text = "Pd=" & CStr(MainForm.ucOptCond1.DisplayValue) & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"

			Case 2
				Me.lblYAxisTitle.Text = "Load (" & PowerUnit & ")"
				Me.lblXAxisTitle.Text = "Discharge Pressure (" & PressureUnit & ")"
				Me.lblTitle.Text = "Discharge vs Load"
				Me.lblOptCond.Text = "Ps=" & CStr(MainForm.ucOptCond0.DisplayValue) & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"

			Case 3
				Me.lblYAxisTitle.Text = "Flow (" & FlowRateUnit & ")"
				Me.lblXAxisTitle.Text = "Discharge Pressure (" & PressureUnit & ")"
				Me.lblTitle.Text = "Discharge vs Flow"
				Me.lblOptCond.Text = "Ps=" & CStr(MainForm.ucOptCond0.DisplayValue) & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"

			Case 4
				Me.lblYAxisTitle.Text = "Discharge Pressure (" & PressureUnit & ")"
				Me.lblXAxisTitle.Text = "Suction Pressure (" & PressureUnit & ")"
				Me.lblTitle.Text = "Load Curves for Load Step " & MainForm.lstLoadSteps.SelectedItem.ToString
				Me.lblOptCond.Text = "Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"

		End Select

		' display titles, labels and numbers on axes
		For axis = 0 To 5
			' Both the graph panel tab and this panel must contain labels named lblYAxis0..5 and
			' lblXAxis0..5.
			Dim tempLabel As Label = CType(FindControlByName(MainForm.TabPage16, "lblYAxis" & axis), Label)
			CType(FindControlByName(Me.pnlPrintArea, "lblYAxis" & axis), Label).Text = tempLabel.Text

			tempLabel = CType(FindControlByName(MainForm.TabPage16, "lblXAxis" & axis), Label)
			CType(FindControlByName(Me.pnlPrintArea, "lblXAxis" & axis), Label).Text = tempLabel.Text
		Next

		Me.lblUnclipped.Visible = MainForm.mnuNoClipCurves.Checked

		Me.lblUnitName.Text = Kernel.UnitName
		Me.lblDate.Text = DateTime.Now.ToString("yyyy-MMM-dd")
		Me.lblUserMsg.Text = Options.Subtitle

		WindowResizer.AttachToForm(Me)
		' set up the bitmap we will draw on
		bmGraph = New Bitmap(Me.pbCurves.Width, Me.pbCurves.Height)
		Me.pbCurves.Image = bmGraph
		graph = Graphics.FromImage(bmGraph)
		graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		graph.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
		graph.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		showPicture(1)

		FormWidth = Me.Width
		FormHeight = Me.Height

	End Sub

	Private Sub setup_graph() Handles WindowResizer.ResizeEnded
		'this dimensions and re-draws the plotted graph.
		Me.bmGraph = New Bitmap(Me.pbCurves.Width, Me.pbCurves.Height)
		Me.pbCurves.Image = Me.bmGraph
		Me.graph = Graphics.FromImage(bmGraph)
		Me.graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		Me.graph.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
		Me.graph.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
		showPicture(1)
	End Sub

	Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click
		Me.Close()
	End Sub

	Private Sub showPicture(Optional ByVal iType As Integer = 1)
		' always reset the canvas with each refresh
		graph.ResetTransform()

		'turned on in case no below selection criteria met, that way at least image cleared.
		graph.Clear(Color.White)

		Dim iLoopResolution As Integer
		Select Case MainForm.tabCurves.SelectedIndex
			' 0 draws load curves, 1 draws flow curves, and 2 draws the load step performance
			' chart.
			Case 0, 2
				iLoopResolution = 0
			Case 1, 3
				iLoopResolution = 1
			Case 4
				iLoopResolution = 2
		End Select

		If iLoopResolution < 2 Then
			draw_Suction_Disch(iLoopResolution)
		Else
			drawCurve(iType)
		End If

		Me.pbCurves.Refresh()
		' Lets pending paints finish so a screen capture taken next sees the new curves.
		Application.DoEvents()

	End Sub

	Private Sub draw_Suction_Disch(ByVal iLoopResolution As Integer)
		Dim sngYVal As Single
		Dim sngYValOverride As Single
		Dim bClipping As Boolean
		Dim p As Integer
		Dim i As Integer, loadstep As Integer, index As Integer
		Dim sngCurveVal As Single
		Dim iMaxAllowed As Single
		Dim bRangeCrossed As Boolean
		Dim pts(150) As Drawing.PointF 'curve to draw
		Dim sngXVal As Single
		Dim sngYPos As Single
		Dim stemp As String
		Dim istart As Integer
		Dim pSignal As PointF 'the x,y point for the signal that a load step crossed the min/max

		Dim fnt As New Font("Times New Roman", CSng(Options.SortOrder), FontStyle.Regular)
		Select Case Options.SeriesId
			Case 0
				writep.Width = 2
			Case 1
				writep.Width = 3
			Case 2
				writep.Width = 4
			Case 3
				writep.Width = 1
		End Select

		With Kernel
			'get the overridden maxes or mins if set by user
			iMaxAllowed = CSng(.ACI_FrameMaxAllowedBHP())
			If Options.ShowMarkers Then
				' get the override max and min value
				sngYVal = Options.LineWidth
				sngYValOverride = Options.MarkerSize
			Else
				Select Case iLoopResolution
					Case 0
						sngYVal = CSng(.ACI_FullMap(5, 0))
						sngYValOverride = CSng(.ACI_FullMap(4, 0))
					Case 1
						sngYVal = CSng(.ACI_FullMap(7, 0))
						sngYValOverride = CSng(.ACI_FullMap(6, 0))
				End Select
			End If

			' clear area then setup transform to the area in the picturebox
			DrawScaledGrid(pbCurves, graph, eraserp, 5, 5, 50, 50)
			' After this call, drawing uses data coordinates: X from 0 to ACI_MaxResolution, and Y
			' between sngYValOverride and sngYVal.
			ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, .ACI_MaxResolution(), sngYVal, sngYValOverride, graph, writep)

			' draw rx, border lines if needed
			If iLoopResolution = 0 Then
				' draw the rated bhp and max power lines
				writep.Color = Color.Blue
				graph.DrawLine(writep, 0, CSng(.ACI_FrameRatedBHP()), CSng(.ACI_MaxResolution()), CSng(.ACI_FrameRatedBHP()))
				If .ACI_FrameRatedBHP() <> iMaxAllowed Then
					writep.Color = Color.Blue
					graph.DrawLine(writep, 0, iMaxAllowed, CSng(.ACI_MaxResolution()), iMaxAllowed)
				End If
			End If

			For loadstep = 1 To .NumberOfLoadSteps
				If .ACI_LoadStepActive(loadstep) Then
					index = 0
					bRangeCrossed = True
					For i = 1 To .ACI_MaxResolution()
						If iLoopResolution = 0 Then
							sngCurveVal = CSng(.ACI_FullMapYBHP(i, loadstep))
						Else
							sngCurveVal = CSng(.ACI_FullMapYFlow(i, loadstep))
						End If
						bClipping = False
						' Only positive values are kept. They must also not exceed the Y axis
						' limit, unless the limit is -999999, which means no limit.
						If sngCurveVal > 0 And (sngCurveVal <= Options.Threshold Or Options.Threshold = -999999) Then
							If iLoopResolution = 1 Then
								' In flow mode, points whose load exceeds the max allowed BHP are
								' left out unless unrunnable points are allowed. The segment
								' collected so far is drawn, and the curve restarts after the gap.
								If CSng(.ACI_FullMapYBHP(i, loadstep)) > iMaxAllowed And Not .ACI_AllowUnrunables() Then
									' if already recording a line and number available pts>0, draw the curve, reset so can record another line
									If index > 0 Then
										addCurve(bRangeCrossed, bClipping, loadstep, index, sngYValOverride, sngYVal, pts, p)
									End If

								Else
									' X is the grid index, not a pressure. ApplyPlotScale maps
									' 0..ACI_MaxResolution across the picture box. pts holds 151
									' points, so ACI_MaxResolution must not exceed 151.
									pts(index).X = i
									pts(index).Y = sngCurveVal

									index += 1
								End If
							Else
								pts(index).X = i
								pts(index).Y = sngCurveVal

								index += 1
							End If
						End If

					Next i

					' see if need to draw a curve
					If index > 0 Then
						addCurve(bRangeCrossed, bClipping, loadstep, index, sngYValOverride, sngYVal, pts, p)

						'set the x,y locations for drawing the save signal at
						If p > 1 And Options.IsVisible Then
							stemp = MainForm.lstLoadSteps.Items(loadstep - 1).ToString()
							istart = InStr(stemp, ":")
							If istart > 0 Then
								stemp = Strings.Left(stemp, istart - 1)
							Else
								stemp = loadstep
							End If
							sngXVal = pts(p).X
							xrFlow(loadstep) = sngXVal
							sngYPos = pts(p).Y
							yrFlow(loadstep) = sngYPos
						End If

					End If
				End If
			Next loadstep

			'draw rated labels
			graph.ResetTransform()
			If iLoopResolution = 0 Then
				sngXVal = 0
				sngYPos = CSng(.ACI_FrameRatedBHP())
				pSignal = ToPlotPoint(sngXVal, sngYPos, sngYVal, sngYValOverride, 0, .ACI_MaxResolution(), pbCurves)
				graph.DrawString("Rated Load = " & .ACI_FrameRatedBHP(), fnt, Brushes.Black, pSignal.X, pSignal.Y)

				If .ACI_FrameRatedBHP() <> iMaxAllowed Then
					' draw text for max line
					sngXVal = 0
					sngYPos = iMaxAllowed
					pSignal = ToPlotPoint(sngXVal, sngYPos, sngYVal, sngYValOverride, 0, .ACI_MaxResolution(), pbCurves)
					graph.DrawString("Max Allowed Load = " & iMaxAllowed, fnt, Brushes.Black, pSignal.X, pSignal.Y)
				End If
			End If

			'draw curve label if indicated
			If Options.IsVisible Then
				For p = 1 To .NumberOfLoadSteps
					'the label position arrays are filled when drawing load curves.
					sngXVal = xrSuctDisch(p)
					sngYPos = yrSuctDisch(p)
					pSignal = ToPlotPoint(sngXVal, sngYPos, sngYVal, sngYValOverride, 0, .ACI_MaxResolution(), pbCurves)
					graph.DrawString(CStr(p), fnt, Brushes.Black, pSignal.X, pSignal.Y)

					sngXVal = xrFlow(p)
					sngYPos = yrFlow(p)
					pSignal = ToPlotPoint(sngXVal, sngYPos, sngYVal, sngYValOverride, 0, .ACI_MaxResolution(), pbCurves)
					graph.DrawString(CStr(p), fnt, Brushes.Black, pSignal.X, pSignal.Y)
				Next p
			End If
		End With
	End Sub

	Private Sub addCurve(ByRef bDrawingCurve As Boolean, ByRef bShowSignal As Boolean, ByVal loadstep As Integer, ByRef index As Integer, ByVal sngYValMin As Single, ByVal sngYValMax As Single, ByVal pts() As Drawing.PointF, ByRef nep As Integer)

		Dim bytes() As Byte
		Dim stemp As String
		Dim istart As Integer
		Dim sngXVal As Single
		Dim sngYVal As Single
		Dim iLoadStepColor As Color
		Dim p As Integer

		With Kernel
			bDrawingCurve = True
			If Options.IsVisible Then
				' With curve labels on, this starts False so the first visible point records the
				' label position. With labels off it starts True, and no position is recorded.
				bShowSignal = False
			Else
				bShowSignal = True
			End If

			' -999999 means no curve is highlighted. Otherwise only the selected load step is
			' drawn in red.
			If Options.LineStyle = -999999 Or Not (Options.LineStyle = loadstep) Then
				' The least significant byte is taken as red, which reads the value as 0x00BBGGRR.
				' Alpha is forced to 255.
				bytes = BitConverter.GetBytes(.ACI_LoadStepColor(loadstep))
				iLoadStepColor = Color.FromArgb(255, bytes(0), bytes(1), bytes(2))
			Else
				iLoadStepColor = Color.Red
			End If

			writep.Color = iLoadStepColor
			For p = 0 To index - 1
				'the first visible point of the curve sets the location of its label
				If Not bShowSignal AndAlso (pts(p).Y >= sngYValMin And pts(p).Y <= sngYValMax) Then
					bShowSignal = True

					stemp = MainForm.lstLoadSteps.Items(loadstep - 1).ToString()
					istart = InStr(stemp, ":")
					If istart > 0 Then
						stemp = Strings.Left(stemp, istart - 1)
					Else
						stemp = loadstep
					End If

					'save the x,y location for drawing the place holder. It appears at the place where the curve has a visible point
					sngXVal = pts(p).X
					xrSuctDisch(loadstep) = sngXVal
					sngYVal = pts(p).Y
					yrSuctDisch(loadstep) = sngYVal

				End If

				' A point outside the min/max band ends the visible run. One segment is still
				' drawn to the first outside point so the line runs to the plot edge.
				If pts(p).Y < sngYValMin Or pts(p).Y > sngYValMax Then
					' The curve is not visible between the min and max y axis values.

					' draw line to the last spot it was written before plotting no more.
					If Not bDrawingCurve Then
						graph.DrawLine(writep, pts(p - 1).X, pts(p - 1).Y, pts(p).X, pts(p).Y)
						nep = p
					End If
					bDrawingCurve = True

				Else
					'Curve visible between the min and max y axis values.
					'draw the line from the former point to the current point.
					If p = 0 Then
						' Point 0 has no predecessor, so it is drawn from itself to itself.
						graph.DrawLine(writep, pts(0).X, pts(0).Y, pts(0).X, pts(0).Y)
					Else
						graph.DrawLine(writep, pts(p - 1).X, pts(p - 1).Y, pts(p).X, pts(p).Y)
					End If

					nep = p
					bDrawingCurve = False
				End If

			Next p

			' Index is passed ByRef, so the caller starts a new segment at pts(0) after each call.
			index = 0
		End With
	End Sub

	Private Sub drawCurve(ByVal iType As Integer)

		Me.Cursor = Cursors.WaitCursor

		DrawPerformanceChart(graph, pbCurves, eraserp, writep, iType, Options.IsEnabled, Options.Tension, True)

		Me.Cursor = Cursors.Default

	End Sub

	Private Sub mnuRawData_Click(sender As Object, e As EventArgs) Handles mnuRawData.Click
		Dim i, j As Integer
		' can do this by getting columns of data instead of what graphs plot directly
		' plotted graph data is pressure vs hp or flow
		Dim PressureMin, PressureMax As Single
		Dim Load As Single

		Dim convertU As New UnitConvert
		Dim msgBox As New ACIMsgBox

		' Gauge pressure conversions need the atmospheric pressure, so this is set before any
		' Convert call.
		convertU.AtmPressure = CSng(Kernel.AtmPress)

		msgBox.Display(LocalizedText.GetString("sCreateTextFile"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)

		SaveFileDialog1.Filter = "Text Files (*.txt) | *.txt"
		Dim result As DialogResult = SaveFileDialog1.ShowDialog()
		If (result <> DialogResult.Cancel) Then
			Dim sFileName As String = SaveFileDialog1.FileName
			Dim TabChar As String = Chr(9)
			Dim stemp As String
			Dim stemp2 As String = ""
			Dim stemp3 As String = ""
			Dim p1 As Integer

			'open the file for writing
			Try

				' FileMode.Create truncates an existing file of the same name.
				Using writer As StreamWriter = New StreamWriter(
					File.Open(sFileName, FileMode.Create, FileAccess.Write))

					'output header informaton
					writer.WriteLine("Graph: " & TabChar & MainForm.tabCurves.SelectedTab.Text)
					writer.WriteLine("Date: " & TabChar & DateTime.Now.ToString("yyyy-MMM-dd"))
					writer.WriteLine("Time: " & TabChar & DateTime.Now.ToString("h:mm tt"))
					writer.WriteLine()
					writer.WriteLine("Ts (" & TemperatureLabel & "):" & TabChar & CStr(MainForm.ucOptCond3.DisplayValue))
					writer.WriteLine("Speed (rpm):" & TabChar & CStr(MainForm.ucOptCond2.DisplayValue))

					If (MainForm.tabCurves.SelectedIndex = 4) Then
						writer.WriteLine("Load Step: " & TabChar & MainForm.lstLoadSteps.SelectedItem.ToString)

						'get range values in correct units
						PressureMin = CSng(Kernel.RangeInfo(1, 1))
						PressureMax = CSng(Kernel.RangeInfo(1, 2))
						Dim dDischPressureMin As Single = CSng(Kernel.RangeInfo(1, 3))
						Dim dDischPressureMax As Single = CSng(Kernel.RangeInfo(1, 4))
						' RangeInfo holds pressures in psiG. They are converted to the display
						' unit so they match the axis labels.
						PressureMin = CSng(convertU.Convert(PressureMin, UnitTypeEnum.TypePressure, "psiG", PressureUnit))
						PressureMax = CSng(convertU.Convert(PressureMax, UnitTypeEnum.TypePressure, "psiG", PressureUnit))
						dDischPressureMin = CSng(convertU.Convert(dDischPressureMin, UnitTypeEnum.TypePressure, "psiG", PressureUnit))
						dDischPressureMax = CSng(convertU.Convert(dDischPressureMax, UnitTypeEnum.TypePressure, "psiG", PressureUnit))

						writer.WriteLine()
						writer.WriteLine("Rows = Discharge Pressure (" & PressureUnit & "): Columns = Suction Pressures.")
						writer.WriteLine()

						'build the header line
						stemp = "Pressures"
						' The header steps two grid steps at a time. For example, with
						' ACI_MaxResolution = 100, min 0 and max 200, there are 51 columns at 0,
						' 4, 8 … 200. This matches the ACI_XYTable indexes used below.
						For i = 0 To Kernel.ACI_MaxResolution() \ 2
							stemp &= TabChar & Format(PressureMin + i * 2 * (PressureMax - PressureMin) / Kernel.ACI_MaxResolution(), "####0.0")
						Next

						'write the header with the range pressures
						writer.WriteLine(stemp)

						For j = 0 To Kernel.ACI_MaxResolution() \ 2
							stemp = Format(dDischPressureMin + j * 2 * (dDischPressureMax - dDischPressureMin) / Kernel.ACI_MaxResolution(), "####0.0")

							For i = 0 To Kernel.ACI_MaxResolution() \ 2
								' Table rows are indexed by discharge (j) and columns by suction
								' (i). Loads of zero or less are written as empty cells.
								Load = CSng(Kernel.ACI_XYTable(i, j, 0))
								Load = CSng(convertU.Convert(Load, UnitTypeEnum.TypePower, "HP", PowerUnit))

								If Load > 0 Then
									stemp = stemp & TabChar & Format(Load, "####0.000")
								Else
									stemp = stemp & TabChar & ""
								End If
							Next
							'write the line to the file
							writer.WriteLine(stemp)
						Next

					Else
						'  non loadstep tabcurve data output. These values are displayed as x,y points - in graph space
						' rows = yaxis, columns = xaxis

						'get type
						Select Case MainForm.tabCurves.SelectedIndex
							Case 0, 2
								stemp2 = "Load (" & PowerUnit & ")"

							Case 1, 3
								stemp2 = "Flow (" & FlowRateUnit & ")"
						End Select

						'get the type
						Select Case MainForm.tabCurves.SelectedIndex

							Case 0, 1
								stemp3 = "Suction"
								writer.WriteLine("Pd (" & PressureUnit & ")" & TabChar & CStr(MainForm.ucOptCond1.DisplayValue))
								'determine how big the x axis is - use max/mins and convert
								PressureMin = CSng(Kernel.RangeInfo(1, 1))
								PressureMax = CSng(Kernel.RangeInfo(1, 2))

								PressureMin = CSng(convertU.Convert(PressureMin, UnitTypeEnum.TypePressure, "psiG", PressureUnit))
								PressureMax = CSng(convertU.Convert(PressureMax, UnitTypeEnum.TypePressure, "psiG", PressureUnit))

							Case 2, 3
								stemp3 = "Discharge"

								writer.WriteLine("Ps (" & PressureUnit & ")" & TabChar & CStr(MainForm.ucOptCond0.DisplayValue))
								'determine how big the x axis is - use max/mins and convert
								PressureMin = CSng(Kernel.RangeInfo(1, 3))
								PressureMax = CSng(Kernel.RangeInfo(1, 4))

								PressureMin = CSng(convertU.Convert(PressureMin, UnitTypeEnum.TypePressure, "psiG", PressureUnit))
								PressureMax = CSng(convertU.Convert(PressureMax, UnitTypeEnum.TypePressure, "psiG", PressureUnit))

						End Select

						'write statements describing output
						writer.WriteLine()
						writer.WriteLine("Far left column lists " & stemp3 & " Pressures, " _
				 & "while other columns are " _
				 & stemp2 & " values for various load steps.")
						writer.WriteLine()

						'x axis labels should be same for all curve types, but yaxis labels will differ based on tab type
						stemp = "Pressure"
						For i = 1 To Kernel.NumberOfLoadSteps
							stemp3 = MainForm.lstLoadSteps.Items(i - 1).ToString()
							p1 = InStr(stemp3, ":")

							If p1 = 0 Then
								stemp &= TabChar & "LS-" & i
							Else
								stemp &= TabChar & "LS-" & Strings.Left(stemp3, p1 - 1)
							End If
						Next

						'write the header with the load step values
						writer.WriteLine(stemp)

						' This is a small tolerance above the max allowed BHP. For example, 1000
						' gives 1000.5. A flow value is exported only when its load is positive
						' and below this.
						Dim loadMax As Single = CSng(Kernel.ACI_FrameMaxAllowedBHP() * 1.0005)

						'write a line with the x axis value and then for each load step on that line, output the data point value as
						' a column.
						For i = 0 To Kernel.ACI_MaxResolution() 'Whole range - discharge or suction pressures
							' There are ACI_MaxResolution + 1 rows, from PressureMin to
							' PressureMax inclusive.
							stemp2 = Format(PressureMin + i * (PressureMax - PressureMin) / Kernel.ACI_MaxResolution(), "####0.0")

							For j = 1 To Kernel.NumberOfLoadSteps
								Load = CSng(Kernel.ACI_FullMapYBHP(i, j))
								' Tabs 0 and 2 are load graphs and tabs 1 and 3 are flow graphs,
								' so an even index means load.
								If MainForm.tabCurves.SelectedIndex Mod 2 = 0 Then
									'Load values.
									Load = CSng(convertU.Convert(Load, UnitTypeEnum.TypePower, "HP", PowerUnit))
								ElseIf Load > 0 And Load < loadMax Then
									'Flow rate values. Do not want negative values.
									Load = CSng(Kernel.ACI_FullMapYFlow(i, j))
									MainForm.ucFlow.Convert(Load, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)
								Else
									' This negative value makes the ">= 0" test below write an
									' empty cell for flow points that are zero, negative or over
									' loadMax.
									Load = -2.0E+9F
								End If

								If Load >= 0 Then
									stemp2 = stemp2 & TabChar & Format(Load, "####0.00")
								Else
									stemp2 = stemp2 & TabChar & ""
								End If
							Next
							'write the line to the file
							writer.WriteLine(stemp2)
						Next
					End If
				End Using
				Dim msgBx2 As New ACIMsgBox
				msgBx2.Display(LocalizedText.GetString("sFileCreatedSuccess"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Catch ex As Exception
				Dim msgBx3 As New ACIMsgBox
				msgBx3.Display("Failed to create the raw data file. Reason: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			End Try
		End If
	End Sub

	Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
		Dim F As New PrintPreviewOptionsForm
		F.ShowDialog(Me)
		Me.lblUserMsg.Text = Options.Subtitle
		' An empty custom title leaves the current title as it is.
		If Options.Title <> "" Then
			Me.lblTitle.Text = Options.Title
		End If

		showPicture()
	End Sub

	Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
		Dim SourceSize As Size
		Dim SourceLocation As Point

		'want to print all curves for a given optimal position.
		'Plot graphs for the current tab that is selected.

		Dim bmByTimer As Bitmap 'used for printing form
		Dim msgBox As New ACIMsgBox
		SourceSize = Me.Size
		SourceLocation = Me.Location		'Need to make location 0,0, other wise the 0,0 of the page print is set to the forms upper left corner.
		Me.Location = New Point(0, 0)
		If Trim(sSavedUserInput) <> "" Then
			' Answering No clears the saved series, so only the graph now on screen is printed.
			If msgBox.Display(LocalizedText.GetString("sCreateMulticurves"), MsgBoxStyle.YesNo, "eRCM Viewer", LocalizedText.GetString("sYes"), LocalizedText.GetString("sNo"), "", Nothing, Nothing) = Windows.Forms.DialogResult.No Then
				sSavedUserInput = ""
				vaUserDefineCurves = VariantType.Empty
			End If
		End If

		bmByTimer = New Bitmap(Me.pnlPrintArea.Width, Me.pnlPrintArea.Height)
		Dim gGrab As Graphics = Graphics.FromImage(bmByTimer)
		gGrab.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
		gGrab.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
		gGrab.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

		PrintPageCount = 0

		If Trim(sSavedUserInput) = "" Then
			' Only slot 0 is filled in this case.
			ReDim bmPrint(1)

			gGrab.Clear(Color.White)
			gGrab.CopyFromScreen(Me.PointToScreen(Me.pnlPrintArea.Location), Point.Empty, Me.pnlPrintArea.Size)
			bmPrint(0) = CType(bmByTimer.Clone(), Bitmap)

		Else
			ReDim bmPrint(UBound(vaUserDefineCurves))
			Dim iLoop As Integer
			' The last element from Split is skipped. The input always ends in ";", so that element
			' is empty. For example, "100;200;300;" splits into four items and gives three curves.
			For iLoop = 0 To UBound(vaUserDefineCurves) - 1
				'build the plot information
				Dim value As Single
				If MainForm.tabCurves.SelectedIndex < 2 Then
					'suction pressure curves
					value = CSng(Math.Max(Math.Min(CSng(vaUserDefineCurves(iLoop)), MainForm.ucOptCond1.Convert(Kernel.RangeInfo(1, 4), UnitTypeEnum.TypePressure, "psiG", PressureUnit)), MainForm.ucOptCond1.Convert(Kernel.RangeInfo(1, 3), UnitTypeEnum.TypePressure, "psiG", PressureUnit)))
					lblOptCond.Text = "Pd=" & value & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"
					MainForm.ucOptCond1.DisplayValue = value
					' The kernel and the graph panel keep the last pressure in the list after this
					' loop ends. ACI_CalcWholeMap must run before showPicture, or the capture
					' shows the previous map.
					Kernel.ACI_ChangeDischPressG(MainForm.ucOptCond1.ReturnValue, Kernel.NumberOfStages, False)
				Else
					'pd curves
					value = CSng(Math.Max(Math.Min(CSng(vaUserDefineCurves(iLoop)), MainForm.ucOptCond0.Convert(Kernel.RangeInfo(1, 2), UnitTypeEnum.TypePressure, "psiG", PressureUnit)), MainForm.ucOptCond0.Convert(Kernel.RangeInfo(1, 1), UnitTypeEnum.TypePressure, "psiG", PressureUnit)))
					lblOptCond.Text = "Ps=" & value & " " & PressureUnit & ", Ts=" & CStr(MainForm.ucOptCond3.DisplayValue) & " " & TemperatureLabel & ", " & CStr(MainForm.ucOptCond2.DisplayValue) & " rpm"
					MainForm.ucOptCond0.DisplayValue = value
					Kernel.ACI_ChangeSuctPressG(MainForm.ucOptCond0.ReturnValue, 1, False)
				End If

				Me.Cursor = Cursors.WaitCursor

				Kernel.ACI_CalcWholeMap(True)
				'plot the information
				showPicture()

				'clear the area and copy the screen
				gGrab.Clear(Color.White)
				' CopyFromScreen copies screen pixels, so the panel must be on screen and
				' uncovered when this runs.
				gGrab.CopyFromScreen(Me.PointToScreen(Me.pnlPrintArea.Location), Point.Empty, Me.pnlPrintArea.Size)
				bmPrint(iLoop) = CType(bmByTimer.Clone(), Bitmap)

				Me.Cursor = Cursors.Default
			Next
		End If

		' Restores the size and position changed for the capture.
		Me.Size = SourceSize
		Me.Location = SourceLocation

		' Set before the dialog opens, so the dialog shows landscape as its default.
		PrintDocument1.DefaultPageSettings.Landscape = True
		Dim result As DialogResult = PrintDialog1.ShowDialog()
		If (result <> DialogResult.Cancel) Then
			PrintDocument1.Print()
		End If
	End Sub

	Private Sub PrintDocument1_PrintPage(sender As Object, _
  e As System.Drawing.Printing.PrintPageEventArgs) _
  Handles PrintDocument1.PrintPage

		' Set the smoothing mode to antialias
		e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
		e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
		e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

		' The captured panel is stretched to fill the page margins.
		e.Graphics.DrawImage(bmPrint(Me.PrintPageCount), e.MarginBounds)

		PrintPageCount += 1
		' Pages print while the count stays below the upper bound, so the last slot is never
		' printed. With ReDim bmPrint(1) only index 0 prints. With entries "100","200","300",""
		' the upper bound is 3, and pages 0 to 2 print.
		If Me.PrintPageCount < bmPrint.GetUpperBound(0) Then
			e.HasMorePages = True
		End If
	End Sub

	Private Function GetPixelCount(ByVal dInches As Single) As Integer
		Return CInt(dInches * 96)
	End Function

	Private Sub mnuMultiCurves_Click(sender As Object, e As EventArgs) Handles mnuMultiCurves.Click

		' set options for setting up and plotting multiple curves using both suction and discharge
		Dim msgBox As New ACIMsgBox
		Dim sMessage As String

		Dim msgInput As New ACIInputBox
		Dim convU As New UnitConvert
		Dim sCurve As String
		Dim sDefault As String

		convU.AtmPressure = CSng(Kernel.AtmPress)

		'no sense in allowing this for thumbnail curves
		If MainForm.tabCurves.SelectedIndex = 4 Then
			Call msgBox.Display("This feature is not available for Thumbnail curves.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Exit Sub
		ElseIf MainForm.tabCurves.SelectedIndex < 2 Then
			sCurve = "Discharge"
			sDefault = CStr(MainForm.ucOptCond1.DisplayValue)
		Else
			sCurve = "Suction"
			sDefault = CStr(MainForm.ucOptCond0.DisplayValue)
		End If

		If sSavedUserInput <> "" Then
			sDefault = sSavedUserInput
		End If

		' Leading semicolons are stripped and a trailing one is ensured, so the default always
		' reads like "100;200;".
		While Strings.Left(sDefault, 1) = ";"
			sDefault = Mid(sDefault, 2)
		End While
		If Strings.Right(sDefault, 1) <> ";" Then
			sDefault = sDefault & ";"
		End If
		sMessage = "Enter series of " & sCurve & " pressures (" & PressureUnit & ") for these curves:" & vbCrLf & "(Seperate items by semicolons. Example: 100; 200; 300;)"
		Dim sVal1 As String = msgInput.Display(sMessage, "eRCM Viewer", LocalizedText.GetString("sOk"), sDefault, Nothing, Nothing, False)
		If Trim(sVal1) <> "" Then
			Dim iHot As Integer = Len(sVal1)
			Dim i As Integer
			' Every character other than a digit, ".", "-", ";" or a space becomes a space, and all
			' spaces are then removed, so "-5; 12.5" is kept as "-5;12.5".
			For i = 1 To iHot
				sDefault = Mid(sVal1, i, 1)
				If InStr("0123456789.-; ", sDefault) = 0 Then
					Mid(sVal1, i, 1) = " "
				End If
			Next

			'remove spaces
			Do
				i = InStr(sVal1, " ")
				If i = 0 Then
					Exit Do
				End If
				sVal1 = Strings.Left(sVal1, i - 1) & Mid(sVal1, i + 1)
			Loop
			vaUserDefineCurves = VariantType.Empty
			If Strings.Right(sVal1, 1) <> ";" Then sVal1 = sVal1 & ";"
			'Convert input to array
			vaUserDefineCurves = Split(sVal1, ";", , CompareMethod.Text)

			'tack on semicolon to each entry so the user entered values are kept and shown again when the user sets up multiple curves.
			sCurve = ""
			For i = LBound(vaUserDefineCurves) To UBound(vaUserDefineCurves)
				' Each entry is prefixed with ";". The empty last element adds the trailing ";",
				' so "100;200;300;" is saved as ";100;200;300;". The leading-semicolon loop strips
				' the first ";" when the input box is shown again.
				sCurve = sCurve & ";" & vaUserDefineCurves(i)
			Next
			sSavedUserInput = sCurve
		End If

	End Sub

	Private Sub HelpMenu_Click(sender As Object, e As EventArgs) Handles HelpMenu.Click
		Dim msgBox As New ACIMsgBox
		Dim sMessage As String
		sMessage = "*You may adjust the size of the Print Preview window as you desire." & vbCrLf
		sMessage = sMessage & "*Printing is fixed to Landscape mode. All other printing options are available via the Print Dialog Preferences/Settings." & vbCrLf
		sMessage = sMessage & "*Click Options->Settings for additional graph settings." & vbCrLf
		sMessage = sMessage & "*Click File->Export Raw Data to generate a file with just the raw data used to create the graph." & vbCrLf
		msgBox.Display(sMessage, MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)

	End Sub

	Private Sub mnuPrintLSInfo_Click(sender As Object, e As EventArgs) Handles mnuPrintLSInfo.Click
		' Only the first dialog opens in My Documents. Later dialogs get a blank InitialDirectory,
		' which lets the dialog choose its own folder.
		Static bFirstTimeCreateRps As Boolean = True
		SaveFileDialog1.FileName = "eRCM_Viewer_LS_Definitions"
		SaveFileDialog1.Filter = "PDF File (*.pdf)|*.pdf"
		If bFirstTimeCreateRps Then
			bFirstTimeCreateRps = False
			SaveFileDialog1.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
		Else
			SaveFileDialog1.InitialDirectory = ""
		End If
		Dim ddlgResult = SaveFileDialog1.ShowDialog()
		If (ddlgResult <> DialogResult.Cancel) Then
			strRpsFile = SaveFileDialog1.FileName
			DisplayLSDefs()
			' Wait briefly so the file can be written before it is opened.
			Application.DoEvents()
			Threading.Thread.Sleep(100)
			' The PDF is opened with its associated program only if the conversion produced a
			' file.
			If System.IO.File.Exists(strRpsFile) Then
				ShellOpen(strRpsFile)
			End If

		End If
	End Sub

	Private Sub DisplayLSDefs()
		Dim iLS As Integer
		Dim sLSTemplate As String
		Dim sLSDef As String
		Dim sTmpRtfFile As String
		Dim acimsgBox As New ACIMsgBox

		' The template name is prefixed with the temperature unit and looked up relative to the
		' current directory.
		If Not File.Exists(ProgramFolder & "LSRptTemplate.rtf") Then
			acimsgBox.Display(LocalizedText.GetString("sMissingRptTemplate") & vbCrLf & ProgramFolder & "LSRptTemplate.rtf", MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Exit Sub
		End If

		Me.Cursor = Cursors.WaitCursor

		Try
			Using reader As StreamReader = New StreamReader(
			  File.Open(ProgramFolder & "LSRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
				sLSTemplate = reader.ReadToEnd
			End Using
		Catch ex As Exception
			acimsgBox.Display("Cannot find or open the file " & ProgramFolder & "LSRptTemplate.rtf", MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Me.Cursor = Cursors.Default
			Exit Sub
		End Try
		'Replace fields in the template with the applicable file name and the date
		sLSTemplate = sLSTemplate.Replace("[VIEWERFILE]", Strings.Left(System.IO.Path.GetFileName(CurrentFileName), 24))
		sLSTemplate = sLSTemplate.Replace("[DATE]", DateTime.Now.ToString("yyyy-MMM-dd"))
		sLSTemplate = sLSTemplate.Replace("[TIME]", DateTime.Now.ToString("h:mm tt"))

		'Make a table row of each load step data.
		sLSDef = ""
		For iLS = 0 To MainForm.lstLoadSteps.Items.Count - 1
			' "\line " is an RTF line break. Load step text is inserted into the RTF as is, so
			' backslashes or braces in it are read as RTF markup.
			sLSDef = sLSDef & MainForm.lstLoadSteps.Items(iLS).ToString & "\line "
		Next
		sLSTemplate = sLSTemplate.Replace("[LSDEF]", sLSDef)
		'This is the logo needed for reports
		sLSTemplate = sLSTemplate.Replace("[ACILOGO]", ReportLogo)

		'Make a temp file with the RTF data.
		Try
			' GetTempFileName creates an empty .tmp file. It is deleted and its base name is
			' reused with an .rtf extension in the temp folder.
			sTmpRtfFile = System.IO.Path.GetTempFileName()
			Dim sTmpRpsFile As String = System.IO.Path.GetFileNameWithoutExtension(sTmpRtfFile)
			File.Delete(sTmpRtfFile)
			sTmpRpsFile = sTmpRpsFile & ".rtf"
			sTmpRpsFile = System.IO.Path.GetTempPath & sTmpRpsFile
			Using writer As StreamWriter = New StreamWriter(File.Open(sTmpRpsFile, FileMode.OpenOrCreate, FileAccess.Write))
				writer.WriteLine(sLSTemplate)
			End Using
			'Make a PDF.
			RpnEngine.RpsConvertFile(sTmpRpsFile, strRpsFile)
			' The temporary RTF is removed once the PDF has been written.
			File.Delete(sTmpRpsFile)
			Me.Cursor = Cursors.Default
		Catch ex As Exception
			acimsgBox = New ACIMsgBox
			acimsgBox.Display(LocalizedText.GetString("sRptGenFail") & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub mnuScreenShot_Click(sender As Object, e As EventArgs) Handles mnuScreenShot.Click
		Dim acimsgbox As New ACIMsgBox
		' Lets pending paints finish before the panel is captured to the clipboard.
		System.Windows.Forms.Application.DoEvents()
		System.Windows.Forms.Clipboard.SetImage(CaptureControl(pnlPrintArea))
		Call acimsgbox.Display("Graph copied to Clipboard.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
	End Sub
End Class
