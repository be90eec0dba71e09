' Draws a performance map onto a Graphics surface as contour lines traced over the kernel's grid,
' ACI_XYTable. The code reads layer 0 of that grid for missing corners and power contours, layer 1
' for capacity contours, and layer 2 as a set of flag bits. An optional first pass draws capacity
' contours and labels each one with a converted flow rate. A second pass draws power contours in
' 5% steps of rated BHP, marks flagged grid nodes on its 0% step, and records one label position
' per step; those labels are then boxed and printed, and an optional closed outline is drawn from
' the option point lists. All drawing is clipped to the form's _clip rectangle and mapped through
' PlotHelpers.ToPlotPointWithOffset, and the 0% step writes PlotHelpers.StepRanges, which limits
' the rows every later step scans.
Imports UnitConversion
Imports eRCM_Kernel
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class CurvePrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Contours are traced cell by cell. Each grid cell is split into triangles, the level is
    ''' located on two edges of a triangle, and one short segment joins those two points. colorMode
    ''' 0 turns marks grey, drawCapacity turns on the capacity pass, and capacityStep sets that
    ''' pass's spacing. The chartPen passed in has its width and colour changed throughout and is
    ''' left as the last step set it, so callers reset it before reusing it.
    ''' </summary>
    Private Sub DrawPerformanceChart(ByVal g As Graphics, ByVal chartPen As Pen, ByVal colorMode As Integer, ByVal drawCapacity As Boolean, Optional ByVal capacityStep As Single = 0.1)
        Dim lineColor As Color
        Dim level, fracA, fracB, fracC As Single
        Dim markColor As Color
        Dim ci As New UnitConvert
        Dim x1, x2, y1, y2 As Single
        Dim hits As Integer
        Dim v00, v10, v11, v01 As Single
        Dim pts(10) As PointF
        Dim rowStart, rowEnd As Integer
        Dim p1, p2 As PointF
        Dim curvePts(1200) As PointF
        Dim curveCount, i, j As Integer
        Dim dx, dy, cellX, cellY As Single
        Dim pct As Integer
        Dim labelPt As PointF
        Dim hasMissing As Boolean
        Dim xMin, xMax, yMin, yMax As Single
        Dim labelCount As Integer
        Dim peakX, peakY As Single
        Dim label As String
        Dim capStep As Single
        Dim labels(26) As PlotHelpers.ChartLabel
        Dim pA, pB As PointF
        Dim maxBhp As Single
        ' The font is created here and disposed on the method's last line, so it must not be
        ' handed to anything that outlives this call.
        Dim labelFont As New Font("Times New Roman", 7, FontStyle.Regular)

        ' ci converts power values for the labels, and it gets the kernel's atmospheric pressure
        ' before any conversion is made.
        ci.AtmPressure = PlotHelpers.Kernel.AtmPress
        chartPen.Width = 2
        lineColor = PlotHelpers.Options.LineColor
        With PlotHelpers.Kernel
            ' Row 1 of RangeInfo gives the chart limits: columns 1 and 2 give the X range, and
            ' columns 3 and 4 give the Y range, in the same units as the contour coordinates
            ' below.
            xMin = .RangeInfo(1, 1)
            xMax = .RangeInfo(1, 2)
            yMin = .RangeInfo(1, 3)
            yMax = .RangeInfo(1, 4)
            ' Clipping to the plot rectangle stops segments, marks and labels that map outside the
            ' axes from being drawn over the rest of the page.
            g.Clip = New Region(New Rectangle(_clipX, _clipY, _clipWidth, _clipHeight))
            ' The grid has ACI_MaxResolution \ 2 cells per axis, so one cell spans twice the range
            ' divided by the resolution. For example, X from 0 to 50 with a resolution of 100
            ' gives dx = 50 / 100 * 2 = 1 and cells 0..49, whose right-hand corners read table
            ' columns up to 50.
            dx = (xMax - xMin) / .ACI_MaxResolution() * 2
            dy = (yMax - yMin) / .ACI_MaxResolution() * 2

            If drawCapacity Then
                labelCount = 0
                If capacityStep > 0 Then
                    ' A positive capacityStep is a fraction of the quick maximum capacity, rounded
                    ' down to a multiple of 0.5 with 0.5 as the floor. A maximum of 23 with 0.1
                    ' gives Int(2.3 / 0.5) * 0.5 = 2.0. A maximum of 3 gives Int(0.6) * 0.5 = 0,
                    ' which is raised to 0.5.
                    capStep = Max(Int(.ACI_QuickMaxCAP() * capacityStep / 0.5) * 0.5, 0.5)
                Else
                    ' A negative capacityStep is used directly as the absolute step. A zero value
                    ' gives a zero step, so callers pass a nonzero value.
                    capStep = Abs(capacityStep)
                End If
                ' The loop bound is the maximum rounded to the nearest whole number, so one level
                ' can lie above the true maximum. With a maximum of 22.6 the bound is 23, and the
                ' Exit For below skips tracing level 23, which then gets no label.
                For level = 0 To Int(.ACI_QuickMaxCAP() + 0.5) Step capStep
                    If colorMode = 0 Then
                        fracA = 1
                        markColor = Color.FromArgb(128, 128, 128)
                    End If
                    ' peakY starts at 999999 and is lowered to the smallest Y seen, so a capacity
                    ' label lands at the low end of its curve. A level that draws nothing keeps
                    ' 999999 and gets no label.
                    peakX = 0
                    peakY = 999999
                    chartPen.Color = lineColor
                    ' Columns run from 0 to MaxResolution \ 2 − 1, and each cell also reads the
                    ' corners at i + 1 and j + 1. The table therefore needs MaxResolution \ 2 + 1
                    ' entries along each axis.
                    For i = 0 To .ACI_MaxResolution() \ 2 - 1
                        If level > .ACI_QuickMaxCAP() Then Exit For
                        ' cellX and cellY are the chart coordinates of the cell's v00 corner; the
                        ' other corners lie dx along X and dy along Y from it.
                        cellX = xMin + dx * i
                        For j = 0 To .ACI_MaxResolution() \ 2 - 1
                            cellY = yMin + dy * j
                            ' All three edge fractions are reset to -1 for each cell, and the
                            ' branch tests below treat a negative fraction as an edge the level
                            ' does not cross.
                            fracA = -1.0F : fracB = -1.0F : fracC = -1.0F
                            ' Layer 0 is read first only to find missing corners, which hold
                            ' -2000000000. A valid corner is then replaced by its layer 1 value,
                            ' while a missing corner keeps the marker so that every triangle using
                            ' it is skipped.
                            v00 = .ACI_XYTable(i, j, 0)
                            v10 = .ACI_XYTable(i + 1, j, 0)
                            v11 = .ACI_XYTable(i + 1, j + 1, 0)
                            v01 = .ACI_XYTable(i, j + 1, 0)
                            If v00 <> -2000000000 And v10 <> -2000000000 And v11 <> -2000000000 And v01 <> -2000000000 Then
                                hasMissing = False
                            Else
                                hasMissing = True
                            End If
                            If v00 <> -2000000000 Then v00 = .ACI_XYTable(i, j, 1)
                            If v10 <> -2000000000 Then v10 = .ACI_XYTable(i + 1, j, 1)
                            If v11 <> -2000000000 Then v11 = .ACI_XYTable(i + 1, j + 1, 1)
                            If v01 <> -2000000000 Then v01 = .ACI_XYTable(i, j + 1, 1)

                            ' This triangle has corners v00, v10 and v01, the lower-left half of a
                            ' cell split along the v01–v10 diagonal. fracC runs along that
                            ' diagonal from v01 to v10, fracB along the bottom from v00 to v10,
                            ' and fracA up the left side from v00 to v01. A level crossing a
                            ' triangle crosses two of its edges, so the third edge is tried only
                            ' when fewer than two have hit.
                            If v00 <> -2000000000 And v10 <> -2000000000 And v01 <> -2000000000 Then
                                If PlotHelpers.TryInterpolate(level, v01, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v00, v10, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v01, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                ' With two hits, the pair of crossed edges picks the endpoints:
                                ' left and bottom, bottom and diagonal, or left and diagonal. A
                                ' diagonal fraction f maps to (cellX + f·dx, cellY + (1 − f)·dy),
                                ' because the diagonal runs from v01 to v10. For example, fracA =
                                ' 0.5 and fracB = 0.25 give a segment from (cellX, cellY + 0.5·dy)
                                ' to (cellX + 0.25·dx, cellY). fracB must be strictly positive to
                                ' take the first two branches.
                                If hits = 2 Then
                                    If fracA >= 0 And fracB > 0 Then
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracB * dx
                                        y2 = cellY
                                    ElseIf fracB > 0 And fracC >= 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    Else
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    ' Both endpoints are mapped from chart units to drawing
                                    ' coordinates, using the axis ranges and clip rectangle,
                                    ' before the segment is drawn. pts keeps the chart-unit values
                                    ' for the peak test.
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    ' Only the first endpoint of each segment is compared when
                                    ' choosing the label position.
                                    If pts(0).Y < peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This triangle has corners v10, v11 and v01, the upper-right half on
                            ' the same diagonal. fracC again runs from v01 to v10, fracB along the
                            ' top from v01 to v11 (where Y = cellY + dy), and fracA up the right
                            ' side from v10 to v11 (where X = cellX + dx).
                            If v10 <> -2000000000 And v11 <> -2000000000 And v01 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v01, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v01, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v10, v11, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    ' The branches mirror the lower-left triangle: top and right
                                    ' side, top and diagonal, or right side and diagonal, with
                                    ' diagonal points placed as before.
                                    If fracA >= 0 And fracB > 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + dx
                                        y2 = cellY + fracA * dy
                                    ElseIf fracB > 0 And fracC >= 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    Else
                                        x1 = cellX + dx
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If pts(0).Y < peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This triangle has corners v00, v10 and v11, splitting the cell along
                            ' the other diagonal, from v00 to v11. fracC runs along the bottom,
                            ' fracB up the right side, and fracA along the diagonal, where a
                            ' fraction f is the point (cellX + f·dx, cellY + f·dy). In this pass
                            ' the triangle is tried whenever its three corners are valid, even in
                            ' a complete cell.
                            If v00 <> -2000000000 And v10 <> -2000000000 And v11 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v00, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v10, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v11, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracC >= 0 And fracB > 0 Then
                                        x1 = cellX + fracC * dx
                                        y1 = cellY
                                        x2 = cellX + dx
                                        y2 = cellY + fracB * dy
                                    ElseIf fracB > 0 And fracA >= 0 Then
                                        x1 = cellX + dx
                                        y1 = cellY + fracB * dy
                                        x2 = cellX + fracA * dx
                                        y2 = cellY + fracA * dy
                                    Else
                                        x1 = cellX + fracC * dx
                                        y1 = cellY
                                        x2 = cellX + fracA * dx
                                        y2 = cellY + fracA * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If pts(0).Y < peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This triangle has corners v00, v11 and v01 and completes the v00–v11
                            ' split. fracC runs along that diagonal, fracB along the top from v01
                            ' to v11, and fracA up the left side from v00 to v01.
                            If v00 <> -2000000000 And v11 <> -2000000000 And v01 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v00, v11, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v01, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v01, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracC >= 0 And fracB > 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + fracC * dy
                                    ElseIf fracB > 0 And fracA >= 0 Then
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracB * dx
                                        y2 = cellY + dy
                                    Else
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + fracC * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If pts(0).Y < peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If
                        Next
                    Next
                    ' A level is labelled only when at least one segment was drawn, which moves
                    ' peakY off 999999, and its lowest point is not below zero. The capacity is
                    ' converted from MMscfd to the selected flow unit through MainForm.ucFlow.
                    If peakY >= 0 And peakY <> 999999 Then
                        labelCount = labelCount + 1
                        label = Format(CSng(MainForm.ucFlow.Convert(level, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)), "####0.00")

                        ' Clamping to yMax keeps the label inside the plot when the curve's lowest
                        ' point lies above the axis.
                        If peakY > yMax Then peakY = yMax
                        labelPt = PlotHelpers.ToPlotPointWithOffset(peakX, peakY, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                        g.DrawString(label, labelFont, Brushes.Black, labelPt)
                    End If
                Next
            End If

            curveCount = -1
            ' There is one label slot per 5% step. Max(1, …) keeps at least 21 slots (0..20),
            ' which is what the label loop after this pass reads. A rated torque factor of 1.2,
            ' for example, gives 120 \ 5 = 24, so slots run 0..24 and steps run from 0% to 120%.
            ReDim labels(CInt(100 * Max(1, .ACI_FrameRatedTorque())) \ 5)
            For pct = 0 To 100 * Max(1, .ACI_FrameRatedTorque()) Step 5
                ' Levels above maxBhp, which is the frame's allowed BHP times the safety factor,
                ' are still traced, but in light grey.
                maxBhp = .ACI_FrameMaxAllowedBHP() * PlotHelpers.SafetyFactor
                ' In ReportMode 0 each step is a share of rated BHP; for example, 50% of 400 gives
                ' 200. In any other mode every step uses the same fixed BHP.
                If PlotHelpers.ReportMode = 0 Then
                    level = .ACI_FrameRatedBHP() * (pct / 100)
                Else
                    level = PlotHelpers.FixedBhp
                End If
                ' Levels above the quick maximum BHP are skipped, except the 50% step, which is
                ' always traced. The 0% step also rebuilds StepRanges and draws the node marks.
                ' When that step is skipped, the row limits already held in PlotHelpers.StepRanges
                ' are used unchanged.
                If level <= .ACI_QuickMaxBHP() Or pct = 50 Then
                    ' peakY starts at 0 and keeps the largest Y, so power labels land at the high
                    ' end of each curve. A step that draws nothing keeps 0 and gets no label.
                    peakX = 0
                    peakY = 0
                    For i = 0 To .ACI_MaxResolution() / 2 - 1
                        cellX = xMin + dx * i
                        ' On the 0% step every column starts with the full row range. That step
                        ' therefore scans every row, and the mark logic below can narrow the
                        ' range.
                        If pct = 0 Then
                            rowStart = 0
                            rowEnd = .ACI_MaxResolution() / 2 - 1
                            PlotHelpers.StepRanges(i, 0) = rowStart
                            PlotHelpers.StepRanges(i, 1) = rowEnd
                        End If

                        ' Steps after 0% scan only rows StepRanges(i, 0) through StepRanges(i, 1)
                        ' of column i. The 0% step must therefore run first for these ranges to
                        ' match the current table.
                        For j = PlotHelpers.StepRanges(i, 0) To PlotHelpers.StepRanges(i, 1)
                            cellY = yMin + dy * j
                            ' The pen colour is set per cell but depends only on the level, so
                            ' each curve gets one colour. Curves within the limit are black, or
                            ' red when colorMode is not zero, and curves beyond the limit are
                            ' light grey.
                            If level <= maxBhp Then
                                If colorMode = 0 Then
                                    chartPen.Color = Color.Black
                                Else
                                    chartPen.Color = Color.Red
                                End If
                            Else
                                chartPen.Color = Color.LightGray
                            End If

                            ' The corner reads match the capacity pass, except that here the layer
                            ' 0 values themselves are the contour values.
                            fracA = -1.0F : fracB = -1.0F : fracC = -1.0F
                            v00 = .ACI_XYTable(i, j, 0)
                            v10 = .ACI_XYTable(i + 1, j, 0)
                            v11 = .ACI_XYTable(i + 1, j + 1, 0)
                            v01 = .ACI_XYTable(i, j + 1, 0)
                            ' hasMissing is true when any corner holds -2000000000, and here it
                            ' decides whether the v00–v11 triangles run. A complete cell is split
                            ' only along v01–v10. A cell with a missing corner also tries the
                            ' other split, so its three valid corners can still carry a segment.
                            hasMissing = (v00 = -2000000000 Or v10 = -2000000000 Or v11 = -2000000000 Or v01 = -2000000000)

                            ' This uses the same lower-left triangle and endpoint rules as the
                            ' capacity pass.
                            If v00 <> -2000000000 And v10 <> -2000000000 And v01 <> -2000000000 Then
                                If PlotHelpers.TryInterpolate(level, v01, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v00, v10, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v01, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracA >= 0 And fracB > 0 Then
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracB * dx
                                        y2 = cellY
                                    ElseIf fracB > 0 And fracC >= 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    Else
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    ' Outside ReportMode 0, the segment's two endpoints in chart
                                    ' units are appended to curvePts, two slots per segment, in an
                                    ' array of 1201 points.
                                    If PlotHelpers.ReportMode <> 0 Then
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x1 : curvePts(curveCount).Y = y1
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x2 : curvePts(curveCount).Y = y2
                                    End If
                                    ' In this pass the first endpoint with the largest Y is kept
                                    ' as the label position.
                                    If pts(0).Y > peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This is the upper-right triangle on the v01–v10 split, with the same
                            ' edges and branches as in the capacity pass.
                            If v10 <> -2000000000 And v11 <> -2000000000 And v01 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v01, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v01, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v10, v11, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracA >= 0 And fracB > 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + dx
                                        y2 = cellY + fracA * dy
                                    ElseIf fracB > 0 And fracC >= 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    Else
                                        x1 = cellX + dx
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + (1 - fracC) * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If PlotHelpers.ReportMode <> 0 Then
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x1 : curvePts(curveCount).Y = y1
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x2 : curvePts(curveCount).Y = y2
                                    End If
                                    If pts(0).Y > peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This is the lower-right triangle on the v00–v11 diagonal, tried only
                            ' for cells with a missing corner.
                            If hasMissing And v00 <> -2000000000 And v10 <> -2000000000 And v11 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v00, v10, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v10, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v11, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracC >= 0 And fracB > 0 Then
                                        x1 = cellX + fracC * dx
                                        y1 = cellY
                                        x2 = cellX + dx
                                        y2 = cellY + fracB * dy
                                    ElseIf fracB > 0 And fracA >= 0 Then
                                        x1 = cellX + dx
                                        y1 = cellY + fracB * dy
                                        x2 = cellX + fracA * dx
                                        y2 = cellY + fracA * dy
                                    Else
                                        x1 = cellX + fracC * dx
                                        y1 = cellY
                                        x2 = cellX + fracA * dx
                                        y2 = cellY + fracA * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If PlotHelpers.ReportMode <> 0 Then
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x1 : curvePts(curveCount).Y = y1
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x2 : curvePts(curveCount).Y = y2
                                    End If
                                    If pts(0).Y > peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' This is the upper-left triangle on the v00–v11 diagonal, also tried
                            ' only for cells with a missing corner.
                            If hasMissing And v00 <> -2000000000 And v11 <> -2000000000 And v01 <> -2000000000 Then
                                fracA = -1.0F
                                If PlotHelpers.TryInterpolate(level, v00, v11, fracC) Then
                                    hits = 1
                                Else : hits = 0
                                End If
                                If PlotHelpers.TryInterpolate(level, v01, v11, fracB) Then
                                    hits = hits + 1
                                End If
                                If hits < 2 Then
                                    If PlotHelpers.TryInterpolate(level, v00, v01, fracA) Then
                                        hits = hits + 1
                                    End If
                                End If
                                If hits = 2 Then
                                    If fracC >= 0 And fracB > 0 Then
                                        x1 = cellX + fracB * dx
                                        y1 = cellY + dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + fracC * dy
                                    ElseIf fracB > 0 And fracA >= 0 Then
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracB * dx
                                        y2 = cellY + dy
                                    Else
                                        x1 = cellX
                                        y1 = cellY + fracA * dy
                                        x2 = cellX + fracC * dx
                                        y2 = cellY + fracC * dy
                                    End If
                                    pts(0).X = x1
                                    pts(0).Y = y1
                                    pts(1).X = x2
                                    pts(1).Y = y2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    If PlotHelpers.ReportMode <> 0 Then
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x1 : curvePts(curveCount).Y = y1
                                        curveCount = curveCount + 1 : curvePts(curveCount).X = x2 : curvePts(curveCount).Y = y2
                                    End If
                                    If pts(0).Y > peakY Then
                                        peakY = pts(0).Y
                                        peakX = pts(0).X
                                    End If
                                End If
                            End If

                            ' The 0% step also marks each grid node whose layer 2 flags are not
                            ' zero, or whose X exceeds its Y. The mark is an X drawn with a pen
                            ' width of 1, and the same step narrows the row range for later steps.
                            ' The flags are held in fracA, which is not needed for anything else
                            ' at this point.
                            If pct = 0 Then
                                chartPen.Width = 1
                                fracA = .ACI_XYTable(i, j, 2)
                                ' Unless the filter equals LimitErrorsNoneRef, only the flag bits
                                ' that are also set in ACI_LimitsErrorFilter are kept.
                                If .ACI_LimitsErrorFilter() <> .LimitErrorsNoneRef Then fracA = fracA And .ACI_LimitsErrorFilter()
                                ' The first matching bit in this fixed order picks the colour: 2,
                                ' 8192, 4, 8, 16 or 32, 1024, 1, 2048, 4096, 4194304. A node
                                ' marked only because its X exceeds its Y, or one with none of
                                ' these bits, is drawn yellow. Reordering the tests changes which
                                ' colour wins when several bits are set.
                                If fracA > 0 Or cellX > cellY Then
                                    If (fracA And 2) Then
                                        markColor = Color.FromArgb(0, 128, 0)
                                        fracA = 1.0!
                                    ElseIf (fracA And 8192) Then
                                        markColor = Color.FromArgb(255, 192, 192)
                                        fracA = 1.0!
                                    ElseIf (fracA And 4) Then
                                        markColor = Color.FromArgb(255, 0, 255)
                                        fracA = 1.0!
                                    ElseIf (fracA And 8) Then
                                        markColor = Color.FromArgb(0, 255, 255)
                                        fracA = 1.0!
                                    ElseIf (fracA And 16) Or (fracA And 32) Then
                                        markColor = Color.FromArgb(0, 0, 255)
                                        fracA = 1.0!
                                    ElseIf (fracA And 1024) Then
                                        markColor = Color.FromArgb(0, 96, 96)
                                        fracA = 1.0!
                                    ElseIf (fracA And 1) Then
                                        markColor = Color.FromArgb(0, 0, 0)
                                        fracA = 1.0!
                                    ElseIf (fracA And 2048) Then
                                        markColor = Color.FromArgb(0, 128, 128)
                                        fracA = 1.0!
                                    ElseIf (fracA And 4096) Then
                                        markColor = Color.FromArgb(192, 192, 192)
                                        fracA = 1.0!
                                    ElseIf (fracA And 4194304) Then
                                        markColor = Color.FromArgb(192, 192, 192)
                                        fracA = 1.0!
                                    Else
                                        markColor = Color.FromArgb(255, 255, 0)
                                        fracA = 1.0!
                                    End If

                                    ' rowStart follows a run of marked rows from the bottom of the
                                    ' column: while each marked row is within one of rowStart,
                                    ' rowStart moves up to it. Any other marked row pulls rowEnd
                                    ' down to it if it is lower, and an unmarked row sets rowEnd
                                    ' to itself. With marks at rows 0–2 and 40–49 of 50 rows,
                                    ' rowStart ends at 2 and rowEnd at 39, so later steps scan
                                    ' rows 2 to 39.
                                    If Abs(rowStart - j) <= 1 Then
                                        rowStart = j
                                    Else
                                        If j < rowEnd Then rowEnd = j
                                    End If
                                    ' colorMode 0 draws every mark grey, whatever its flags.
                                    If colorMode = 0 Then fracA = 1 : markColor = Color.FromArgb(128, 128, 128)

                                    chartPen.Color = markColor
                                    ' The mark is the two diagonals of a box one cell wide,
                                    ' centred on the node (cellX, cellY), so it reaches half a
                                    ' cell past the node in each direction.
                                    pts(0).X = cellX - dx / 2
                                    pts(0).Y = cellY - dy / 2
                                    pts(1).X = cellX + dx / 2
                                    pts(1).Y = cellY + dy / 2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                    pts(0).X = cellX - dx / 2
                                    pts(0).Y = cellY + dy / 2
                                    pts(1).X = cellX + dx / 2
                                    pts(1).Y = cellY - dy / 2
                                    pA = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    pB = PlotHelpers.ToPlotPointWithOffset(pts(1).X, pts(1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                                    g.DrawLine(chartPen, pA.X, pA.Y, pB.X, pB.Y)
                                Else
                                    rowEnd = j
                                End If
                                ' The width goes back to 2 so the next cell's contour segments
                                ' keep the thicker line.
                                chartPen.Width = 2
                            End If
                        Next
                        ' The narrowed range for column i is saved only on the 0% step.
                        If pct = 0 Then
                            PlotHelpers.StepRanges(i, 0) = rowStart
                            PlotHelpers.StepRanges(i, 1) = rowEnd
                        End If
                    Next
                    ' The label slot is j = pct \ 5, so 35% fills slot 7. In a stage series the
                    ' text is a letter counting up from "A", so slot 7 gives "H". Otherwise the
                    ' text is the level converted from HP to the selected power unit, followed by
                    ' the percentage, or by "(Rated)" or "(Max Allowed)" at 100%.
                    If peakY > 0 Then
                        j = pct \ 5
                        labels(j).PeakX = peakX
                        labels(j).PeakY = peakY
                        If PlotHelpers.Options.IsStageSeries Then
                            label = Chr(65 + pct \ 5)
                        Else
                            If pct <> 100 Then
                                label = "(" & CStr(pct) & "%)"
                            Else
                                If PlotHelpers.Options.IsRatedMark Then label = "(Rated)" Else label = "(Max Allowed)"
                            End If
                            ' A peak above yMax is pulled down to the top edge and its suffix is
                            ' dropped, which leaves just the value.
                            If peakY > yMax Then peakY = yMax : label = ""
                            label = Format(CSng(ci.Convert(level, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)), "#####0.00") & label
                        End If
                        ' LabelX and LabelY copy the peak, with Y clamped to the top edge where
                        ' needed, and the drawing loop below reads them.
                        labels(j).LabelX = peakX
                        labels(j).LabelY = peakY
                        labels(j).Text = label
                    End If
                End If
                ' ReportMode 2 stops after the first step. Only one curve, at FixedBhp, is drawn,
                ' together with the 0% marks and row ranges.
                If PlotHelpers.ReportMode = 2 Then Exit For
            Next
            ' Label boxes are drawn with a black pen of width 1.
            chartPen.Color = Color.Black
            chartPen.Width = 1
            pct = 0

            ' Slots 0 to 20, the steps from 0% to 100%, are drawn. A slot that was never filled
            ' has empty text and is skipped by the Trim test. In ReportMode 2 the text for each
            ' slot is the selected load step instead.
            Do
                peakX = labels(pct).LabelX
                peakY = labels(pct).LabelY
                If PlotHelpers.ReportMode = 2 Then
                    label = " LS#=" & MainForm.lstLoadSteps.SelectedItem.ToString
                Else
                    label = " " & labels(pct).Text
                End If

                ' A label whose X lies past xMax is moved to 5% of xMax; for example, it moves to
                ' 5 when xMax is 100.
                If peakX > xMax Then peakX = xMax - xMax * 0.95
                If Trim(label) <> "" Then
                    ' The measured width and height are stored in Integers, so the box is drawn at
                    ' whole-pixel size. Its top-left corner is the label point, where the text
                    ' also starts.
                    i = g.MeasureString(label, labelFont).Width
                    j = g.MeasureString(label, labelFont).Height
                    labelPt = PlotHelpers.ToPlotPointWithOffset(peakX, peakY, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                    g.DrawRectangle(chartPen, labelPt.X, labelPt.Y, i, j)
                    g.DrawString(label, labelFont, Brushes.Black, labelPt)
                End If
                pct = pct + 1
            Loop While pct <= 20
            ' The outline gathers, in order, the option points whose X and Y both differ from
            ' -999999. They go into pts, which holds 11 points, so at most 11 valid entries fit.
            ' With three or more points, each edge is drawn in turn, followed by a closing edge
            ' from the last point back to the first.
            If PlotHelpers.Options.ShowOutline = True Then
                chartPen.Color = Color.Black
                chartPen.Width = 4
                hits = -1
                For pct = 0 To PlotHelpers.Options.XValues.GetUpperBound(0)
                    If PlotHelpers.Options.XValues(pct) <> -999999 And PlotHelpers.Options.YValues(pct) <> -999999 Then
                        cellX = PlotHelpers.Options.XValues(pct) : cellY = PlotHelpers.Options.YValues(pct)
                        hits = hits + 1 : pts(hits).X = cellX : pts(hits).Y = cellY
                    End If
                Next
                ' hits is the index of the last gathered point, so hits > 1 means at least three
                ' points.
                If hits > 1 Then
                    For pct = 0 To hits - 1
                        p1 = PlotHelpers.ToPlotPointWithOffset(pts(pct).X, pts(pct).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                        p2 = PlotHelpers.ToPlotPointWithOffset(pts(pct + 1).X, pts(pct + 1).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                        g.DrawLine(chartPen, p1.X, p1.Y, p2.X, p2.Y)
                    Next
                    pts(1).X = pts(pct).X : pts(1).Y = pts(pct).Y
                    ' When the For loop ends, pct equals hits, so this closing edge runs from the
                    ' last gathered point back to pts(0).
                    p1 = PlotHelpers.ToPlotPointWithOffset(pts(pct).X, pts(pct).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                    p2 = PlotHelpers.ToPlotPointWithOffset(pts(0).X, pts(0).Y, yMax, yMin, xMin, xMax, _clipWidth, _clipHeight, _clipY, _clipX)
                    g.DrawLine(chartPen, p1.X, p1.Y, p2.X, p2.Y)
                End If
            End If
        End With
        ' The pen and the Graphics object belong to the caller and are left undisposed.
        labelFont.Dispose()
    End Sub
End Class
