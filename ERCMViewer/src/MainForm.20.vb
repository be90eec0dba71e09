' Draws the performance curve chart for the selected curve tab and overlays a crosshair marker on
' it. RenderCurves picks a resolution, can push suction temperatures and pressures from the option
' controls into the shared kernel, and runs a map calculation. It then writes the axis labels from
' the kernel's range and map bounds, and has PlotHelpers draw the grid and curves onto
' _curveGraphics. Before DrawCrosshair runs it stores a copy of N90CurvePic in imgThumbnail, and
' DrawCrosshair(True) repaints from that copy. The two methods share _curveGraphics and _axisPen,
' so each one resets the transform or pen state that the other may have changed.
Imports System.Drawing.Imaging
Imports eRCM_Kernel
Imports UnitConversion

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub RenderCurves(Optional ByVal bForceReCalc As Boolean = True, Optional ByVal bPrintCurve As Boolean = False)
        ' Only index 1 of tabPointPerf shows the curve chart; on any other page the method does
        ' nothing, so no kernel calculation runs for a hidden chart.
        If tabPointPerf.SelectedIndex <> 1 Then Exit Sub

        If PlotHelpers.CurrentFileName.Trim <> "" Then
            pbCurves.Tag = ""
            Dim iStage As Integer
            Dim nScaleInc As Single
            Dim nVal As Single
            Dim ucItem As UnitConvert
            Dim nXScaleMin As Single
            Dim nXScaleMax As Single
            Dim nYScaleMin As Single
            Dim nYScaleMax As Single
            Dim nPressMin As Single
            Dim nPressMax As Single
            Dim nLoadMin As Single
            Dim nLoadMax As Single
            Dim nFlowMin As Single
            Dim nFlowMax As Single
            Dim SFA As eRCM_KernelControl
            SFA = PlotHelpers.Kernel
            ' The resolution is set on every call, before any calculation, so the later map
            ' calculation uses it. In automatic mode the kernel's gas info chooses between 25 and
            ' 100.
            If mnuCurvePointsAuto.Checked Then
                If (SFA.GetGasInfo(0) = 7) Then
                    SFA.ACI_SetMaxResolution(25)
                Else
                    SFA.ACI_SetMaxResolution(100)
                End If
            ElseIf mnuCurvePoints100.Checked Then
                SFA.ACI_SetMaxResolution(100)
            ElseIf mnuCurvePoints50.Checked Then
                SFA.ACI_SetMaxResolution(50)
            ElseIf mnuCurvePoints25.Checked Then
                SFA.ACI_SetMaxResolution(25)
            Else 'default 50
                SFA.ACI_SetMaxResolution(50)
            End If

            ' These bounds are read before any recalculation. If no recalculation happens below,
            ' they are never used again.
            nXScaleMin = SFA.RangeInfo(1, 1)
            nXScaleMax = SFA.RangeInfo(1, 2)
            nYScaleMin = SFA.RangeInfo(1, 3)
            nYScaleMax = SFA.RangeInfo(1, 4)

            nPressMax = SFA.ACI_FullMap(3, 0)
            nPressMin = SFA.ACI_FullMap(2, 0)
            nLoadMax = SFA.ACI_FullMap(5, 0)
            nLoadMin = SFA.ACI_FullMap(4, 0)
            nFlowMin = SFA.ACI_FullMap(6, 0)
            nFlowMax = SFA.ACI_FullMap(7, 0)
            ' The flow-pressure tabs (index 4 and above) always recalculate, whatever the caller
            ' passes. On other tabs with bForceReCalc False, the labels are left alone and the
            ' curves are drawn again from the map already in the kernel.
            If bForceReCalc Or tabCurves.SelectedIndex >= 4 Then

                ' Stage 1 takes its suction temperature from ucOptCond3, and stage n takes it from
                ' ucOptCond(n+2); for example stage 2 reads ucOptCond4. With a single stage the
                ' loop body does not run.
                SFA.ACI_ChangeSuctTempF(ucOptCond3.ReturnValue, 1, True)
                For iStage = 2 To SFA.NumberOfStages
                    ucItem = CType(PlotHelpers.FindControlByName(Me.Panel8, "ucOptCond" & CType((iStage + 2), String)), UnitConvert)
                    SFA.ACI_ChangeSuctTempF(ucItem.ReturnValue, iStage, True)
                Next
                If tabCurves.SelectedIndex < 2 Then  'specified cases
                    SFA.ACI_SetACECoolerPressureDrop(SFA.NumberOfStages, 0)
                    SFA.ACI_ChangeSuctPressG(SFA.RangeInfo(1, 1), 1, True)
                    ' The last argument is True only when there is more than one stage.
                    SFA.ACI_ChangeDischPressG(ucOptCond1.ReturnValue, SFA.NumberOfStages, (SFA.NumberOfStages > 1))
                    SFA.ACI_CalcWholeMap(True)
                ElseIf tabCurves.SelectedIndex < 4 Then 'speed-torque
                    SFA.ACI_ChangeSuctPressG(ucOptCond0.ReturnValue, 1, False)
                    SFA.ACI_ChangeDischPressG(SFA.RangeInfo(1, 4), SFA.NumberOfStages, False)
                    SFA.ACI_CalcWholeMap(False)
                Else 'flow-pressure
                    Me.Cursor = Cursors.WaitCursor
                    SFA.ACI_SetACECoolerPressureDrop(SFA.NumberOfStages, 0)
                    SFA.ACI_ChangeSuctPressG(SFA.RangeInfo(1, 1), 1, True)
                    SFA.ACI_ChangeDischPressG(ucOptCond1.ReturnValue, SFA.NumberOfStages, (SFA.NumberOfStages > 1))

                    ' The list index is turned into a 1-based load step. With no selection,
                    ' SelectedIndex is -1, so 0 is passed.
                    SFA.ACI_CalcThumbNails(lstLoadSteps.SelectedIndex + 1)

                    ' The range is read again after the thumbnail calculation, so the labels show
                    ' the values as they stand after it, not the ones read earlier.
                    nXScaleMin = SFA.RangeInfo(1, 1)
                    nXScaleMax = SFA.RangeInfo(1, 2)
                    nYScaleMin = SFA.RangeInfo(1, 3)
                    nYScaleMax = SFA.RangeInfo(1, 4)
                    ' Each axis is split into five equal steps, which gives six labels. For
                    ' example, a range of 100 to 600 gives a step of 100 and labels 100, 200, 300,
                    ' 400, 500 and 600 in kernel psiG, each converted to the display pressure
                    ' unit.
                    nScaleInc = (nXScaleMax - nXScaleMin) / 5
                    lblXAxis0.Text = Format(ucOptCond0.Convert(nXScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblXAxis1.Text = Format(ucOptCond0.Convert(nScaleInc + nXScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblXAxis2.Text = Format(ucOptCond0.Convert(nScaleInc * 2 + nXScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblXAxis3.Text = Format(ucOptCond0.Convert(nScaleInc * 3 + nXScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblXAxis4.Text = Format(ucOptCond0.Convert(nScaleInc * 4 + nXScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblXAxis5.Text = Format(ucOptCond0.Convert(nXScaleMax, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")

                    nScaleInc = (nYScaleMax - nYScaleMin) / 5
                    ' Label 5 holds the minimum and label 0 holds the maximum, so the Y labels run
                    ' in reverse index order.
                    lblYAxis5.Text = Format(ucOptCond0.Convert(nYScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblYAxis4.Text = Format(ucOptCond0.Convert(nScaleInc + nYScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblYAxis3.Text = Format(ucOptCond0.Convert(nScaleInc * 2 + nYScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblYAxis2.Text = Format(ucOptCond0.Convert(nScaleInc * 3 + nYScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblYAxis1.Text = Format(ucOptCond0.Convert(nScaleInc * 4 + nYScaleMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    lblYAxis0.Text = Format(ucOptCond0.Convert(nYScaleMax, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                    ' The second Y axis copies the first, and its tooltips are cleared because the
                    ' load view may have left "% Torque" tooltips on them.
                    lblY2Axis5.Text = lblYAxis5.Text
                    ToolTip1.SetToolTip(lblY2Axis5, "")
                    lblY2Axis4.Text = lblYAxis4.Text
                    ToolTip1.SetToolTip(lblY2Axis4, "")
                    lblY2Axis3.Text = lblYAxis3.Text
                    ToolTip1.SetToolTip(lblY2Axis3, "")
                    lblY2Axis2.Text = lblYAxis2.Text
                    ToolTip1.SetToolTip(lblY2Axis2, "")
                    lblY2Axis1.Text = lblYAxis1.Text
                    ToolTip1.SetToolTip(lblY2Axis1, "")
                    lblY2Axis0.Text = lblYAxis0.Text
                    ToolTip1.SetToolTip(lblY2Axis0, "")

                    _curveGraphics.Clear(Color.White)
                    PlotHelpers.DrawPerformanceChart(_curveGraphics, Me.pbCurves, _gridPen, _axisPen, 1, True, 0.1F, False)
                    pbCurves.Refresh()
                    Me.Cursor = Cursors.Default

                    ' This clears Tag on ucOptCond0 up to ucOptCond(ColumnPadding). Indices 0 to 2
                    ' are looked up in Panel11 and the rest in Panel8. The same loop runs at the
                    ' end of the normal path.
                    For iStage = 0 To ColumnPadding
                        If iStage <= 2 Then
                            ucItem = CType(PlotHelpers.FindControlByName(Me.Panel11, "ucOptCond" & CType((iStage), String)), UnitConvert)
                        Else
                            ucItem = CType(PlotHelpers.FindControlByName(Me.Panel8, "ucOptCond" & CType((iStage), String)), UnitConvert)
                        End If
                        ucItem.Tag = ""
                    Next
                    ' The copy is taken before DrawCrosshair runs, so a later DrawCrosshair(True)
                    ' can repaint this image without older crosshair lines on it.
                    imgThumbnail = CType(N90CurvePic.Clone, System.Drawing.Bitmap)
                    DrawCrosshair(False)
                    ' The flow-pressure view returns here and skips the grid, curve and rated-load
                    ' drawing below.
                    Exit Sub
                End If

                nXScaleMin = SFA.RangeInfo(1, 1)
                nXScaleMax = SFA.RangeInfo(1, 2)
                nYScaleMin = SFA.RangeInfo(1, 3)
                nYScaleMax = SFA.RangeInfo(1, 4)
                nPressMax = SFA.ACI_FullMap(3, 0)
                nPressMin = SFA.ACI_FullMap(2, 0)
                nLoadMax = SFA.ACI_FullMap(5, 0)
                nLoadMin = SFA.ACI_FullMap(4, 0)
                nFlowMin = SFA.ACI_FullMap(6, 0)
                nFlowMax = SFA.ACI_FullMap(7, 0)
                ' When _fullMapActive is set, the flow bounds in slots 7 and 6 are replaced by
                ' sngYAxisMax and sngYAxisMin before use. The same values are written into the
                ' load bounds further down.
                If _fullMapActive Then
                    SFA.ACI_SetFullMap(7, 0, sngYAxisMax)
                    SFA.ACI_SetFullMap(6, 0, sngYAxisMin)
                    nFlowMax = SFA.ACI_FullMap(7, 0)
                    nFlowMin = SFA.ACI_FullMap(6, 0)
                End If

                ' The X axis always shows the map's pressure range on these tabs. Bounds are kept
                ' in psiG and converted only for display.
                nScaleInc = (nPressMax - nPressMin) / 5
                lblXAxis0.Text = Format(ucOptCond0.Convert(nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                lblXAxis1.Text = Format(ucOptCond0.Convert(nScaleInc + nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                lblXAxis2.Text = Format(ucOptCond0.Convert(nScaleInc * 2 + nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                lblXAxis3.Text = Format(ucOptCond0.Convert(nScaleInc * 3 + nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                lblXAxis4.Text = Format(ucOptCond0.Convert(nScaleInc * 4 + nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
                lblXAxis5.Text = Format(ucOptCond0.Convert(nPressMax, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")

                If _fullMapActive Then
                    SFA.ACI_SetFullMap(5, 0, sngYAxisMax)
                    SFA.ACI_SetFullMap(4, 0, sngYAxisMin)
                    nLoadMax = SFA.ACI_FullMap(5, 0)
                    nLoadMin = SFA.ACI_FullMap(4, 0)
                End If

                ' Tabs 0 and 2 put load on the Y axis. Tabs 1 and 3 put flow on it.
                If tabCurves.SelectedIndex = 0 Or tabCurves.SelectedIndex = 2 Then
                    nScaleInc = (nLoadMax - nLoadMin) / 5
                    lblYAxis5.Text = Format(ucLoad.Convert(nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    lblYAxis4.Text = Format(ucLoad.Convert(nScaleInc + nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    lblYAxis3.Text = Format(ucLoad.Convert(nScaleInc * 2 + nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    lblYAxis2.Text = Format(ucLoad.Convert(nScaleInc * 3 + nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    lblYAxis1.Text = Format(ucLoad.Convert(nScaleInc * 4 + nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    lblYAxis0.Text = Format(ucLoad.Convert(nLoadMax, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
                    ' ACI_TorquePoint gets the raw HP tick value, not the converted one, and its
                    ' result is scaled by 100 for display. For example, a result of 0.85 shows as
                    ' "85.0 %".
                    lblY2Axis5.Text = Format(SFA.ACI_TorquePoint(nLoadMin) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis5, "% Torque")
                    lblY2Axis4.Text = Format(SFA.ACI_TorquePoint(nScaleInc + nLoadMin) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis4, "% Torque")
                    lblY2Axis3.Text = Format(SFA.ACI_TorquePoint(nScaleInc * 2 + nLoadMin) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis3, "% Torque")
                    lblY2Axis2.Text = Format(SFA.ACI_TorquePoint(nScaleInc * 3 + nLoadMin) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis2, "% Torque")
                    lblY2Axis1.Text = Format(SFA.ACI_TorquePoint(nScaleInc * 4 + nLoadMin) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis1, "% Torque")
                    lblY2Axis0.Text = Format(SFA.ACI_TorquePoint(nLoadMax) * 100, "#####0.0") & " %"
                    ToolTip1.SetToolTip(lblY2Axis0, "% Torque")

                ElseIf tabCurves.SelectedIndex = 1 Or tabCurves.SelectedIndex = 3 Then
                    nScaleInc = (nFlowMax - nFlowMin) / 5
                    ' Without smearing, flow labels are rebuilt from the map bounds. With
                    ' smearing, the opposite happens: the labels already on screen are parsed back
                    ' into MMscfd and written into map slots 6 and 7. This keeps the new curves on
                    ' the previous axis scale so they can overlay the earlier ones.
                    If Not _curveSmearEnabled Then
                        lblYAxis5.Text = Format(ucFlow.Convert(nFlowMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblYAxis4.Text = Format(ucFlow.Convert(nScaleInc + nFlowMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblYAxis3.Text = Format(ucFlow.Convert(nScaleInc * 2 + nFlowMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblYAxis2.Text = Format(ucFlow.Convert(nScaleInc * 3 + nFlowMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblYAxis1.Text = Format(ucFlow.Convert(nScaleInc * 4 + nFlowMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblYAxis0.Text = Format(ucFlow.Convert(nFlowMax, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#####0.00")
                        lblY2Axis5.Text = lblYAxis5.Text
                        ToolTip1.SetToolTip(lblY2Axis5, "")
                        lblY2Axis4.Text = lblYAxis4.Text
                        ToolTip1.SetToolTip(lblY2Axis4, "")
                        lblY2Axis3.Text = lblYAxis3.Text
                        ToolTip1.SetToolTip(lblY2Axis3, "")
                        lblY2Axis2.Text = lblYAxis2.Text
                        ToolTip1.SetToolTip(lblY2Axis2, "")
                        lblY2Axis1.Text = lblYAxis1.Text
                        ToolTip1.SetToolTip(lblY2Axis1, "")
                        lblY2Axis0.Text = lblYAxis0.Text
                        ToolTip1.SetToolTip(lblY2Axis0, "")
                    Else
                        nVal = CSng(ucFlow.Convert(CSng(lblYAxis5.Text), UnitConversion.UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                        SFA.ACI_SetFullMap(6, 0, nVal)
                        nVal = CSng(ucFlow.Convert(CSng(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                        SFA.ACI_SetFullMap(7, 0, nVal)
                        nFlowMin = SFA.ACI_FullMap(6, 0)
                        nFlowMax = SFA.ACI_FullMap(7, 0)
                    End If

                End If
            End If
            ' Lets pending window messages, such as label repaints, run before the long drawing
            ' step.
            System.Windows.Forms.Application.DoEvents()
            ' In smear mode the canvas is not cleared, so new curves are drawn over old ones.
            ' Printing always starts from a blank grid.
            If Not _curveSmearEnabled Or bPrintCurve Then
                _curveGraphics.Clear(Color.White)
                PlotHelpers.DrawScaledGrid(Me.pbCurves, _curveGraphics, _gridPen, 5, 5, 25, 25)
            End If

            ' In VB, CInt of True is -1 and CInt of False is 0. So the curve type argument is -1
            ' on the flow tabs (1 and 3) and 0 on the load tabs (0 and 2).
            PlotHelpers.DrawCurves(_curveGraphics, _axisPen, pbCurves, CInt(tabCurves.SelectedIndex = 1 Or tabCurves.SelectedIndex = 3), PlotHelpers.SelectedLoadStep, MinimumTorque, PlotHelpers.LoadStepCount)

            ' Bounds are read again after DrawCurves so the rated-load line uses the map as it now
            ' stands.
            nPressMax = SFA.ACI_FullMap(3, 0)
            nPressMin = SFA.ACI_FullMap(2, 0)
            nLoadMax = SFA.ACI_FullMap(5, 0)
            nLoadMin = SFA.ACI_FullMap(4, 0)
            If tabCurves.SelectedIndex = 0 Or tabCurves.SelectedIndex = 2 Then
                ' A flat pressure or load range would give a zero-width scale. Leaving here also
                ' skips the Tag reset, the thumbnail copy and the refresh below.
                If nPressMin = nPressMax Or nLoadMin = nLoadMax Then Exit Sub
                ' Bounds are converted to display units so they match ucRatedLoad.DisplayValue in
                ' the scaled coordinate space.
                nPressMax = CSng(ucOptCond0.Convert(nPressMax, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
                nPressMin = CSng(ucOptCond0.Convert(nPressMin, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit))
                nLoadMax = CSng(ucLoad.Convert(nLoadMax, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                nLoadMin = CSng(ucLoad.Convert(nLoadMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                _axisPen.Color = Color.Red

                ' The load bounds are passed max first, then min. After this call _curveGraphics
                ' draws in pressure and load units rather than pixels.
                PlotHelpers.ApplyPlotScale(pbCurves.Width, pbCurves.Height, nPressMin, nPressMax, nLoadMax, nLoadMin, _curveGraphics, _axisPen)

                ' Draws a horizontal red line at the rated load across the full pressure range.
                _curveGraphics.DrawLine(_axisPen, nPressMin, ucRatedLoad.DisplayValue, nPressMax, ucRatedLoad.DisplayValue)
            End If
            ' This only drops the local reference; the kernel is still held by PlotHelpers.Kernel.
            SFA = Nothing
            For iStage = 0 To ColumnPadding
                If iStage <= 2 Then
                    ucItem = CType(PlotHelpers.FindControlByName(Me.Panel11, "ucOptCond" & CType((iStage), String)), UnitConvert)
                Else
                    ucItem = CType(PlotHelpers.FindControlByName(Me.Panel8, "ucOptCond" & CType((iStage), String)), UnitConvert)
                End If
                ucItem.Tag = ""
            Next
            imgThumbnail = CType(N90CurvePic.Clone, System.Drawing.Bitmap)
            ' In smear mode no crosshair is drawn, so the overlaid curves are not covered by
            ' marker lines.
            If Not _curveSmearEnabled Then DrawCrosshair(False)
            pbCurves.Refresh()
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Draws a dashed red crosshair and a circle marker in picture-box pixel coordinates. When
    ''' bReload is True, it first repaints the canvas from imgThumbnail so earlier crosshairs
    ''' disappear.
    ''' </summary>
    Private Sub DrawCrosshair(Optional ByVal bReload As Boolean = False)
        ' RenderCurves may leave a plot-scale transform on both objects. Resetting them makes the
        ' coordinates below plain pixels.
        _curveGraphics.ResetTransform()
        _axisPen.ResetTransform()
        If bReload Then
            _curveGraphics.Clear(Color.White)
            _curveGraphics.DrawImage(imgThumbnail, 0, 0)
        End If
        ' The pen is shared with RenderCurves, which can leave it with a different width, style or
        ' color, so its full state is set here.
        _axisPen.Width = 1
        _axisPen.DashStyle = Drawing2D.DashStyle.Dash
        ' The pattern is 5 units drawn, then 5 units left blank.
        _axisPen.DashPattern = New Single() {5.0F, 5.0F}
        _axisPen.Color = Color.Red
        Dim wPoint As Point    'working point
        ' The stored points are relative to the form, so subtracting the picture box's location
        ' turns them into picture-box pixels.
        With _curveMarkerPoint
            wPoint.X = .X - pbCurves.Location.X
            wPoint.Y = .Y - pbCurves.Location.Y
        End With

        ' The vertical line runs from the marker point down to the bottom edge at the marker's X.
        _curveGraphics.DrawLine(_axisPen, wPoint.X, wPoint.Y, wPoint.X, pbCurves.Height)
        With _lastMousePoint
            wPoint.X = .X - pbCurves.Location.X
            wPoint.Y = .Y - pbCurves.Location.Y
        End With
        ' The horizontal line runs from the last mouse position to the right edge at the mouse's
        ' Y.
        _curveGraphics.DrawLine(_axisPen, wPoint.X, wPoint.Y, pbCurves.Width, wPoint.Y)

        ' The pen is returned to solid so the circle, and any later use of the shared pen, is not
        ' dashed. Its color stays red and its width stays 1.
        _axisPen.DashStyle = Drawing2D.DashStyle.Solid
        With _curveMarkerPoint
            wPoint.X = .X - pbCurves.Location.X - 8 'this is to position circle at center
            ' The circle is centered where the marker's X meets the last mouse Y. The 8-pixel
            ' offset is half the 16-pixel box drawn next.
            wPoint.Y = _lastMousePoint.Y - pbCurves.Location.Y - 8
        End With
        _curveGraphics.DrawEllipse(_axisPen, wPoint.X, wPoint.Y, 16, 16)
        pbCurves.Refresh()
    End Sub
End Class
