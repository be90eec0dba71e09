' Draws a curve for each load step onto a Graphics object, either on screen or on a printed page.
' The curve shows BHP when curveType is 0 and flow otherwise. DrawCurves reads each active step's
' values from Kernel and collects the points that pass its filters into a shared buffer. It passes
' each batch to DrawLoadStepSegment, which draws lines and dots and records where the step first
' enters the vertical range. DrawCurves then stores the last drawn point and writes the step
' number at both places. The label arrays are indexed 1 to NumberOfLoadSteps, and a NaN X means no
' label for that step.
Partial Public Class CurvePrintForm
    Inherits Form

    ''' <summary>
    ''' X and Y of the first point of each step that lies between minY and maxY. DrawLoadStepSegment
    ''' writes them and the label loop in DrawCurves reads them. DrawCurves must size the arrays
    ''' before any segment is drawn.
    ''' </summary>
    Private _crossingXs As Single()
    Private _crossingYs As Single()
    ''' <summary>
    ''' Last drawn point of each step's final batch. It is stored only when lastIndex is above 1 and
    ''' load step labels are visible.
    ''' </summary>
    Private _peakXs As Single()
    Private _peakYs As Single()
    ''' <summary>
    ''' Printing area rectangle. While printing, it sets the clip region and is passed to
    ''' ToPlotPointWithOffset as width, height and offsets for every point.
    ''' </summary>
    Private _clipX As Single
    Private _clipY As Single
    Private _clipWidth As Single
    Private _clipHeight As Single

    ''' <summary>
    ''' The caller keeps ownership of pen. This method sets the pen's width and each line's colour,
    ''' but only disposes the two fonts it creates.
    ''' </summary>
    Private Sub DrawCurves(ByVal curveType As Integer,
                    ByVal g As Graphics,
                    ByVal pen As Pen)

        Dim maxY As Single
        Dim minY As Single
        Dim labelShown As Boolean
        Dim maxAllowedBHP As Single = Nothing
        Dim loadStep As Integer
        Dim firstPoint As Boolean
        Dim points(150) As PointF
        Dim lastIndex As Integer = Nothing
        Dim x As Single
        Dim y As Single
        Dim label As String
        Dim pos As Integer
        Dim pointCount As Integer
        Dim labelPoint As PointF
        Dim lineStart As PointF
        Dim lineEnd As PointF
        Dim stepFont As New Font("Times New Roman", Options.SortOrder, FontStyle.Regular)
        Dim loadFont As New Font("Times New Roman", 8, FontStyle.Regular)
        Dim lineWeight As Integer = Options.SeriesId

        ' Options.SeriesId values 0 to 3 give widths 2, 3, 4 and 1. Any other value leaves the
        ' width the caller set.
        Select Case lineWeight
            Case Is = 0
                pen.Width = 2
            Case Is = 1
                pen.Width = 3
            Case Is = 2
                pen.Width = 4
            Case Is = 3
                pen.Width = 1
        End Select
        With Kernel
            maxAllowedBHP = .ACI_FrameMaxAllowedBHP

            ' With markers on, the vertical range comes from Options. Otherwise it comes from
            ' Kernel.ACI_FullMap, using rows 5 and 4 for BHP and rows 7 and 6 for flow.
            If Options.ShowMarkers = True Then
                maxY = Options.LineWidth
                minY = Options.MarkerSize
            Else
                Select Case curveType
                    Case Is = 0
                        maxY = .ACI_FullMap(5, 0)
                        minY = .ACI_FullMap(4, 0)
                    Case Is = 1
                        maxY = .ACI_FullMap(7, 0)
                        minY = .ACI_FullMap(6, 0)
                End Select
            End If
            ' On screen the grid and scale are drawn first. When printing, drawing is limited to
            ' the clip rectangle instead, and every point is mapped by hand.
            If Me._isPrinting = False Then
                DrawScaledGrid(pbCurves, _graphics, _gridPen, 5, 5, 50, 50)
                ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, .ACI_MaxResolution, maxY, minY,
                                                 _graphics, _axisPen)
            Else
                g.Clip = New Region(New Rectangle(Me._clipX, Me._clipY, Me._clipWidth, Me._clipHeight))
            End If

            'Show max allowed & rated bhps
            If curveType = 0 Then
                pen.Color = Color.Blue
                If Me._isPrinting = True Then
                    ' When printing, both ends of the rated BHP line are mapped into page
                    ' coordinates. On screen the line is drawn in data units, and the transform on
                    ' g is reset only after all curves are drawn.
                    lineStart = ToPlotPointWithOffset(0, .ACI_FrameRatedBHP, maxY, minY, 0, .ACI_MaxResolution,
                                                           Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                    lineEnd = ToPlotPointWithOffset(.ACI_MaxResolution, .ACI_FrameRatedBHP, maxY, minY,
                                                           0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                    g.DrawLine(pen, lineStart.X, lineStart.Y, lineEnd.X, lineEnd.Y)
                Else
                    g.DrawLine(pen, 0, .ACI_FrameRatedBHP,
                                                              .ACI_MaxResolution, .ACI_FrameRatedBHP)
                End If

                ' The second blue line is drawn only when the maximum allowed BHP differs from the
                ' rated BHP, so the two lines never overlap.
                If .ACI_FrameRatedBHP <> maxAllowedBHP Then
                    pen.Color = Color.Blue
                    If Me._isPrinting = True Then
                        lineStart = ToPlotPointWithOffset(0, maxAllowedBHP, maxY, minY, 0, .ACI_MaxResolution,
                                                               Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                        lineEnd = ToPlotPointWithOffset(.ACI_MaxResolution, maxAllowedBHP, maxY, minY,
                                                               0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                        g.DrawLine(pen, lineStart.X, lineStart.Y, lineEnd.X, lineEnd.Y)
                    Else
                        g.DrawLine(pen, 0, maxAllowedBHP,
                                                                  .ACI_MaxResolution, maxAllowedBHP)
                    End If
                End If
            End If
            ' ReDim Preserve keeps values from the previous draw. Only active steps are reset to
            ' NaN below, which is why the label loop also checks ACI_LoadStepActive.
            ReDim Preserve _crossingXs(.NumberOfLoadSteps), _crossingYs(.NumberOfLoadSteps), _peakXs(.NumberOfLoadSteps), _peakYs(.NumberOfLoadSteps)
            For loadStep = 1 To .NumberOfLoadSteps
                If .ACI_LoadStepActive(loadStep) = True Then
                    pointCount = 0
                    firstPoint = True
                    lastIndex = 0
                    ' NaN means no label. If no point of this step is drawn in range, its number
                    ' is not written.
                    _crossingXs(loadStep) = Single.NaN
                    _peakXs(loadStep) = Single.NaN
                    'Find min max for each loadstep (don't exceed 150 points)
                    For resolutionIndex = 1 To .ACI_MaxResolution

                        'BHP / Flow 
                        If curveType = 0 Then
                            y = CSng(.ACI_FullMapYBHP(resolutionIndex, loadStep))
                        Else
                            y = .ACI_FullMapYFlow(resolutionIndex, loadStep)
                        End If
                        ' Only positive values are kept. A Threshold of -999999 removes the upper
                        ' limit; any other value is a cap. Skipped indexes are not stored, so the
                        ' points kept on each side of them become neighbours and get joined by one
                        ' line.
                        labelShown = False

                        'Don't include zero values
                        If y > 0 And (y <= Options.Threshold Or
                                       Options.Threshold = -999999) Then

                            '20201022- version 5.10.1.2 - added code which cuts off peaks BHPs - for unrunables - to the max allowed bhp...so that we can see the actual unrunable
                            If curveType = 1 Then
                                ' For flow, an index whose BHP is above the allowed maximum ends
                                ' the current batch when unrunables are not allowed. The points so
                                ' far are drawn, pointCount returns to 0, and this point is
                                ' dropped, so the flow line breaks there.
                                If CSng(.ACI_FullMapYBHP(resolutionIndex, loadStep)) > maxAllowedBHP And Not .ACI_AllowUnrunables Then
                                    'If the user has selected NOT to allow unrunables in graphics and solve setup - auto-draw straight line to edge of chart if =>  max allowed bhp 
                                    If pointCount > 0 Then
                                        DrawLoadStepSegment(g, pen, firstPoint, labelShown,
                                                                          loadStep, pointCount, minY, maxY, points, lastIndex)
                                    End If
                                Else
                                    ' points has slots 0 to 150, so one batch holds at most 151
                                    ' points. X is the resolution index and Y is the value in data
                                    ' units.
                                    points(pointCount).X = resolutionIndex
                                    points(pointCount).Y = y
                                    pointCount += 1
                                End If
                            Else
                                '   pass all BHPs or Flows into array when BHP from one loadstep to the next crosses through chart boundary..so as to enable
                                '   a true line of the BHP / Flow (even though the true line will be outside of the chart range.)
                                points(pointCount).X = resolutionIndex
                                points(pointCount).Y = y
                                pointCount += 1
                            End If
                        End If
                    Next
                    'Draw loadstep graph after each loadstep is done
                    If pointCount > 0 Then
                        ' The last batch is drawn here. After the call pointCount is 0, but points
                        ' still holds that batch, so points(lastIndex) below reads its last drawn
                        ' point.
                        DrawLoadStepSegment(g, pen, firstPoint, labelShown, loadStep, pointCount, minY, maxY, points, lastIndex)
                        ' lastIndex comes back from DrawLoadStepSegment as the index of the last
                        ' point it drew a line or dot to. Requiring more than 1 means at least
                        ' three points were stored in the final batch.
                        If lastIndex > 1 And Options.IsVisible = True Then
                            label = MainForm.lstLoadSteps.Items(loadStep - 1).ToString
                            ' Step name: the text before the first colon of the list entry, or the
                            ' step number if there is no colon.
                            pos = InStr(label, ":", CompareMethod.Binary)
                            If pos > 0 Then
                                label = Strings.Left(label, pos - 1)
                            Else
                                label = loadStep
                            End If
                            x = points(lastIndex).X
                            _peakXs(loadStep) = x
                            y = points(lastIndex).Y
                            _peakYs(loadStep) = y
                        End If
                    End If
                End If
            Next
            ' Screen drawing clears the data-unit transform and printing clears the clip. After
            ' this, labels are placed in plain coordinates through ToPlotPoint or
            ' ToPlotPointWithOffset.
            If _isPrinting = False Then
                g.ResetTransform()
            Else
                g.ResetClip()
            End If


            If curveType = 0 Then
                x = 0
                y = .ACI_FrameRatedBHP
                If Me._isPrinting = True Then
                    labelPoint = ToPlotPointWithOffset(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                Else
                    labelPoint = ToPlotPoint(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, pbCurves)
                End If

                ' The rated BHP is converted from HP into PowerUnit and formatted with one
                ' decimal. For example, 1234.56 becomes "1234.6". The label sits at X 0 on the
                ' line's height.
                g.DrawString("Rated Load = " & Format(MainForm.ucFlow.Convert(.ACI_FrameRatedBHP, UnitConversion.UnitTypeEnum.TypePower, "HP", PowerUnit), "######0.0"), loadFont, Brushes.Black, labelPoint.X, labelPoint.Y)

                If .ACI_FrameRatedBHP <> maxAllowedBHP Then
                    x = 0
                    y = maxAllowedBHP
                    If Me._isPrinting = True Then
                        labelPoint = ToPlotPointWithOffset(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                    Else
                        labelPoint = ToPlotPoint(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, pbCurves)
                    End If

                    g.DrawString("Max Allowed Load = " & Format(MainForm.ucFlow.Convert(maxAllowedBHP, UnitConversion.UnitTypeEnum.TypePower, "HP", PowerUnit), "######0.0"), loadFont, Brushes.Black, labelPoint.X, labelPoint.Y)
                End If
            End If
            If Options.IsVisible = True Then
                'Load step labels
                For pos = 1 To .NumberOfLoadSteps
                    ' Inactive steps are skipped because their stored positions may be left over
                    ' from an earlier draw. The NaN test skips steps that never reached the range.
                    If Not .ACI_LoadStepActive(pos) Or Single.IsNaN(_crossingXs(pos)) Then Continue For
                    x = _crossingXs(pos)
                    y = _crossingYs(pos)
                    If Me._isPrinting = True Then
                        labelPoint = ToPlotPointWithOffset(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                    Else
                        labelPoint = ToPlotPoint(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, pbCurves)
                    End If
                    ' pos is an Integer converted to text. Each step number appears at its first
                    ' in-range point and, when one was stored, at its last drawn point.
                    g.DrawString(pos, stepFont, Brushes.Black, labelPoint.X, labelPoint.Y)
                    If Single.IsNaN(_peakXs(pos)) Then Continue For
                    x = _peakXs(pos)
                    y = _peakYs(pos)
                    If Me._isPrinting = True Then
                        labelPoint = ToPlotPointWithOffset(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                    Else
                        labelPoint = ToPlotPoint(x, y, maxY, minY, 0,
                                                            .ACI_MaxResolution, pbCurves)
                    End If
                    g.DrawString(pos, stepFont, Brushes.Black, labelPoint.X, labelPoint.Y)
                Next
            End If
        End With
        ' Only the fonts created here are disposed. The pen and g belong to the caller.
        stepFont.Dispose()
        loadFont.Dispose()
    End Sub

    ''' <summary>
    ''' Draws one batch of points for a load step and records where the batch first enters the
    ''' range. For example, with minY 0, maxY 100 and Y values 120, 80, 90, 130: 120 draws nothing,
    ''' 80 draws in from 120 and becomes the crossing, 90 continues the line, and 130 draws out to
    ''' 130 and lifts the pen. lastIndex ends at 3 and pointCount at 0.
    ''' </summary>
    Private Sub DrawLoadStepSegment(ByVal g As Graphics,
                                                   ByVal pen As Pen,
                                                   ByRef penUp As Boolean, ByRef labelPlaced As Boolean,
                                                   ByVal loadStep As Integer, ByRef pointCount As Integer,
                                                   ByVal minY As Single, ByVal maxY As Single, ByVal points() As PointF,
                                                   ByRef lastIndex As Integer)

        Dim colorBytes() As Byte
        Dim stepName As String
        Dim colonPos As Integer
        Dim crossX As Single
        Dim crossY As Single
        Dim stepColor As Color
        Dim startPoint As PointF
        Dim endPoint As PointF
        With Kernel
            ' Starting with the pen up means the first point out of range draws nothing. penUp is
            ' ByRef, so the caller's firstPoint follows the last state.
            penUp = True

            ' Each call starts the label search again while labels are visible. A later batch with
            ' an in-range point replaces the crossing stored by an earlier one. When labels are
            ' hidden, no crossing is recorded.
            If Options.IsVisible = True Then
                labelPlaced = False
            Else
                labelPlaced = True
            End If
            ' A LineStyle of -999999, or any step other than LineStyle, uses the step's stored
            ' colour. The low three bytes become red, green and blue on a little-endian machine,
            ' so 255 gives pure red. The step equal to LineStyle is drawn in red.
            If Options.LineStyle = -999999 Or Options.LineStyle <> loadStep Then
                colorBytes = BitConverter.GetBytes(.ACI_LoadStepColor(loadStep))
                stepColor = Color.FromArgb(255, colorBytes(0), colorBytes(1), colorBytes(2))
            Else
                stepColor = Color.Red
            End If
            pen.Color = stepColor
            For i = 0 To pointCount - 1
                If labelPlaced = False Then
                    ' The first point within minY to maxY becomes this step's crossing label
                    ' position.
                    If points(i).Y >= minY And points(i).Y <= maxY Then
                        labelPlaced = True
                        stepName = MainForm.lstLoadSteps.Items(loadStep - 1).ToString
                        colonPos = InStr(stepName, ":", CompareMethod.Binary)
                        If colonPos > 0 Then
                            stepName = Strings.Left(stepName, colonPos - 1)
                        Else
                            stepName = loadStep
                        End If
                        crossX = points(i).X
                        _crossingXs(loadStep) = crossX
                        crossY = points(i).Y
                        _crossingYs(loadStep) = crossY
                    End If
                End If

                ' A point out of range is joined from the previous point only if the pen is down.
                ' The curve runs on toward the edge, then stops until a point is back in range.
                If points(i).Y < minY Or points(i).Y > maxY Then
                    If penUp = False Then
                        If Me._isPrinting = True Then
                            startPoint = ToPlotPointWithOffset(points(i - 1).X, points(i - 1).Y,
                                                                   maxY, minY, 0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)

                            endPoint = ToPlotPointWithOffset(points(i).X, points(i).Y,
                                                                   maxY, minY, 0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                            g.DrawLine(pen, startPoint.X, startPoint.Y, endPoint.X, endPoint.Y)
                        Else
                            g.DrawLine(pen, points(i - 1).X, points(i - 1).Y, points(i).X, points(i).Y)
                        End If
                        lastIndex = i
                    End If
                    penUp = True
                Else
                    ' An in-range first point has no neighbour, so a dot marks it. Printing draws
                    ' a zero-length line at the mapped point; the screen draws an ellipse of
                    ' PointWidth by PointHeight.
                    If i = 0 Then
                        If Me._isPrinting = True Then
                            startPoint = ToPlotPointWithOffset(points(0).X, points(0).Y,
                                                                   maxY, minY, 0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                            g.DrawLine(pen, startPoint.X, startPoint.Y, startPoint.X, startPoint.Y)
                        Else
                            g.DrawEllipse(pen, points(0).X, points(0).Y, PointWidth, PointHeight)
                        End If

                    Else
                        ' Any later in-range point is joined to the previous one, even if that
                        ' point was out of range. The curve therefore enters from outside the
                        ' range.
                        If Me._isPrinting = True Then
                            startPoint = ToPlotPointWithOffset(points(i - 1).X, points(i - 1).Y,
                                                                   maxY, minY, 0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)

                            endPoint = ToPlotPointWithOffset(points(i).X, points(i).Y,
                                                                   maxY, minY, 0, .ACI_MaxResolution, Me._clipWidth, Me._clipHeight, Me._clipY, Me._clipX)
                            g.DrawLine(pen, startPoint.X, startPoint.Y, endPoint.X, endPoint.Y)

                        Else
                            g.DrawLine(pen, points(i - 1).X, points(i - 1).Y, points(i).X, points(i).Y)
                        End If
                    End If
                    lastIndex = i
                    penUp = False
                End If
            Next
            ' Clearing the count makes the caller start a new batch at slot 0. Slots already
            ' filled keep their old values.
            pointCount = 0
        End With
    End Sub

End Class
