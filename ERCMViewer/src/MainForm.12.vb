' Keeps MainForm's error display, load-step picking and file handling in step with the calculation
' kernel held by PlotHelpers.Kernel. RefreshErrorHighlights reads the kernel's error bitmask and
' colours a grid, a row of limit labels and a text box from it. FindBestLoadStep pushes the
' current suction and discharge pressures into the kernel, recalculates every load step and picks
' the checked step nearest the last mouse position on the curve chart. ResetForm saves the
' load-step check states, then returns the kernel and all controls to an empty state. The
' recent-file and recent-place menu handlers both end in LoadSettingsFile.
Imports System.Math
Imports System.IO
Imports UnitConversion
Imports ACI_Message_Box


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes two passes over the kernel's error bitmask. The first colours rows 0 to 7 of
    ''' gridPerfErrors and writes their counts. The second colours the limit labels and fills
    ''' txtErrorsFound. In each pass, each bit that has its own row or label is cleared once it is
    ''' shown, so only leftover bits reach FullEnglishErrors and no error is described twice.
    ''' </summary>
    Private Sub RefreshErrorHighlights()
        'Purpose: Updates the current status of the errors being detected by the kernel
        Dim ErrorVal As ULong
        ErrorVal = PlotHelpers.Kernel.ACI_ErrorsFound()

        ' Keeps the untouched mask, because ErrorVal is stripped bit by bit below.
        gridPerfErrors.Tag = ErrorVal   'Store a long copy for use elsewhere

        ' Bit 1 maps to row 0. Xor clears it only because the bit is known to be set here; for
        ' example, a mask of 19 (1+2+16) becomes 18.
        If (ErrorVal And 1UL) <> 0 Then
            gridPerfErrors.Item(0, 0).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 0).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 0).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 0).Style.ForeColor = Color.Black
            ' The count is written only when the bit is set. The Else branch restores default
            ' colours but leaves whatever text column 1 already holds.
            gridPerfErrors.Item(1, 0).Value = _cylPressureErrors
            ErrorVal = ErrorVal Xor 1UL
        Else
            gridPerfErrors.Item(0, 0).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 0).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 0).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 0).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        If (ErrorVal And 2UL) <> 0 Then
            gridPerfErrors.Item(0, 1).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 1).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 1).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 1).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 1).Value = _cylTempErrors
            ErrorVal = ErrorVal Xor 2UL
        Else
            gridPerfErrors.Item(0, 1).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 1).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 1).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 1).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        ' Rows do not follow rising bit order. They run 1, 2, 16, 262144, 524288, then 4 or 8,
        ' then 2048, so bits 4 and 8 share row 5 further down.
        If (ErrorVal And 16UL) <> 0 Then
            gridPerfErrors.Item(0, 2).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 2).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 2).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 2).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 2).Value = _cylVolEffErrors
            ErrorVal = ErrorVal Xor 16UL
        Else
            gridPerfErrors.Item(0, 2).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 2).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 2).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 2).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        If (ErrorVal And 262144UL) <> 0 Then
            gridPerfErrors.Item(0, 3).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 3).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 3).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 3).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 3).Value = _stageRatioLowErrors
            ErrorVal = ErrorVal Xor 262144UL
        Else
            gridPerfErrors.Item(0, 3).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 3).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 3).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 3).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        If (ErrorVal And 524288UL) <> 0 Then
            gridPerfErrors.Item(0, 4).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 4).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 4).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 4).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 4).Value = _stageRatioHighErrors
            ErrorVal = ErrorVal Xor 524288UL
        Else
            gridPerfErrors.Item(0, 4).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 4).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 4).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 4).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        ' Either bit 4 or bit 8 lights row 5. Each one is cleared only if it is set, since Xor on
        ' a clear bit would set it and push a false error into the leftover text.
        If (ErrorVal And 4UL) <> 0 Or (ErrorVal And 8UL) <> 0 Then
            gridPerfErrors.Item(0, 5).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 5).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 5).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 5).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 5).Value = _throwOverloadErrors
            If (ErrorVal And 4UL) <> 0 Then
                ErrorVal = ErrorVal Xor 4UL
            End If

            If (ErrorVal And 8UL) <> 0 Then
                ErrorVal = ErrorVal Xor 8UL
            End If
        Else
            gridPerfErrors.Item(0, 5).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 5).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 5).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 5).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        If (ErrorVal And 2048UL) <> 0 Then
            gridPerfErrors.Item(0, 6).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 6).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 6).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 6).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 6).Value = _throwReversalErrors
            ErrorVal = ErrorVal Xor 2048UL
        Else
            gridPerfErrors.Item(0, 6).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 6).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 6).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 6).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If
        'Add the rest if we have them to check
        gridPerfErrors.Item(1, 7).Value = gridPerfErrors.Item(1, 7).Value & PlotHelpers.Kernel.FullEnglishErrors(ErrorVal, 0)
        ' Row 7 gathers the leftover bits: their text is appended to the cell's current value. The
        ' row is lit only when the result is non-empty; a Nothing or empty value keeps the default
        ' colours.
        If gridPerfErrors.Item(1, 7).Value Is Nothing Then
            gridPerfErrors.Item(0, 7).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 7).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 7).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 7).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        ElseIf gridPerfErrors.Item(1, 7).Value.ToString() <> "" Then
            gridPerfErrors.Item(0, 7).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(0, 7).Style.ForeColor = Color.Black
            gridPerfErrors.Item(1, 7).Style.BackColor = Color.Yellow
            gridPerfErrors.Item(1, 7).Style.ForeColor = Color.Black
        Else
            gridPerfErrors.Item(0, 7).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(0, 7).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
            gridPerfErrors.Item(1, 7).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
            gridPerfErrors.Item(1, 7).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
        End If

        'Remove any trailing commas
        For i As Integer = 0 To gridPerfErrors.Rows.Count - 1
            ' Only one trailing comma is removed per cell; for example, "3,4," becomes "3,4". This
            ' covers every row, including the count rows filled above.
            If Microsoft.VisualBasic.Strings.Right(gridPerfErrors.Item(1, i).Value, 1) = "," Then
                gridPerfErrors.Item(1, i).Value = gridPerfErrors.Item(1, i).Value.ToString().Substring(0, gridPerfErrors.Item(1, i).Value.ToString().Length - 1)
            End If
        Next

        ' Repaints now so the grid shows the new colours before the label pass runs.
        gridPerfErrors.Refresh()

        ''''''''''''''''''Now do the limit errors.
        ErrorVal = PlotHelpers.Kernel.ACI_ErrorsFound()
        ' The mask is read again because the first pass cleared bits. The labels use the same
        ' bit-to-control order, but the states are Yellow on Red versus a greyed Gainsboro and
        ' Silver.
        If (ErrorVal And 1UL) <> 0 Then
            lblHighPd.BackColor = Color.Yellow
            lblHighPd.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 1UL
        Else
            lblHighPd.BackColor = Color.Gainsboro
            lblHighPd.ForeColor = Color.Silver
        End If
        lblHighPd.Refresh()
        If (ErrorVal And 2UL) <> 0 Then
            lblHighTd.BackColor = Color.Yellow
            lblHighTd.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 2UL
        Else
            lblHighTd.BackColor = Color.Gainsboro
            lblHighTd.ForeColor = Color.Silver
        End If
        lblHighTd.Refresh()
        If (ErrorVal And 16UL) <> 0 Then
            lblLowVE.BackColor = Color.Yellow
            lblLowVE.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 16UL
        Else
            lblLowVE.BackColor = Color.Gainsboro
            lblLowVE.ForeColor = Color.Silver
        End If
        lblLowVE.Refresh()
        If (ErrorVal And 262144UL) <> 0 Then
            lblLowPressRatio.BackColor = Color.Yellow
            lblLowPressRatio.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 262144UL
        Else
            lblLowPressRatio.BackColor = Color.Gainsboro
            lblLowPressRatio.ForeColor = Color.Silver
        End If
        lblLowPressRatio.Refresh()
        If (ErrorVal And 524288UL) <> 0 Then
            lblHighPressRatio.BackColor = Color.Yellow
            lblHighPressRatio.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 524288UL
        Else
            lblHighPressRatio.BackColor = Color.Gainsboro
            lblHighPressRatio.ForeColor = Color.Silver
        End If
        lblHighPressRatio.Refresh()
        ' As in the grid, bits 4 and 8 share one label, and each is cleared only when set.
        If (ErrorVal And 4UL) <> 0 Or (ErrorVal And 8UL) <> 0 Then
            lblRodLoads.BackColor = Color.Yellow
            lblRodLoads.ForeColor = Color.Red

            If (ErrorVal And 4UL) <> 0 Then
                ErrorVal = ErrorVal Xor 4UL
            End If

            If (ErrorVal And 8UL) <> 0 Then
                ErrorVal = ErrorVal Xor 8UL
            End If
        Else
            lblRodLoads.BackColor = Color.Gainsboro
            lblRodLoads.ForeColor = Color.Silver
        End If
        lblRodLoads.Refresh()
        If (ErrorVal And 2048UL) <> 0 Then
            lblPinRev.BackColor = Color.Yellow
            lblPinRev.ForeColor = Color.Red
            ErrorVal = ErrorVal Xor 2048UL
        Else
            lblPinRev.BackColor = Color.Gainsboro
            lblPinRev.ForeColor = Color.Silver
        End If
        lblPinRev.Refresh()
        'Add the rest if we have them to check
        txtErrorsFound.Text = ""
        ' LoadWarning is searched by substring. Each phrase is added at most once, in this fixed
        ' order and one per line, ahead of the kernel's text for the leftover bits.
        If LoadWarning.Contains("Over Allowed Load!") Then txtErrorsFound.Text = txtErrorsFound.Text & "Over Allowed Load!" & vbNewLine
        If LoadWarning.Contains("Over Rated Load!") Then txtErrorsFound.Text = txtErrorsFound.Text & "Over Rated Load!" & vbNewLine
        If LoadWarning.Contains("Over Rated Load (Bonus Load)") Then txtErrorsFound.Text = txtErrorsFound.Text & "Over Rated Load (Bonus Load)" & vbNewLine
        If LoadWarning.Contains("Invalid Operating Point!") Then txtErrorsFound.Text = txtErrorsFound.Text & "Invalid Operating Point!" & vbNewLine
        txtErrorsFound.Text = txtErrorsFound.Text & PlotHelpers.Kernel.FullEnglishErrors(ErrorVal, 0)
        ' Any text at all, whether a load warning or a kernel error, lights the box.
        If txtErrorsFound.Text <> "" Then
            txtErrorsFound.BackColor = Color.Yellow
            txtErrorsFound.ForeColor = Color.Red
        Else
            txtErrorsFound.BackColor = Color.Gainsboro
            txtErrorsFound.ForeColor = Color.Silver
        End If
        ' lblOtherIssues copies the box's colours, so both change together.
        lblOtherIssues.BackColor = txtErrorsFound.BackColor
        lblOtherIssues.ForeColor = txtErrorsFound.ForeColor
        lblOtherIssues.Refresh()

        ' Only "Over Allowed Load!" flags the load and torque boxes. The other load warnings
        ' appear only in txtErrorsFound.
        If LoadWarning.Contains("Over Allowed Load!") Then
            ucLoad.TextBackColor = Color.Yellow
            ucLoad.TextForeColor = Color.Red
            ucTorque.TextBackColor = Color.Yellow
            ucTorque.TextForeColor = Color.Red
        Else
            ucLoad.TextBackColor = Color.Gainsboro
            ucLoad.TextForeColor = Color.Black
            ucTorque.TextBackColor = Color.Gainsboro
            ucTorque.TextForeColor = Color.Black
        End If
        ' The second load and torque controls mirror the first pair, so they must be set after it.
        ucLoad2.TextBackColor = ucLoad.TextBackColor
        ucLoad2.TextForeColor = ucLoad.TextForeColor
        ucTorque2.TextBackColor = ucTorque.TextBackColor
        ucTorque2.TextForeColor = ucTorque.TextForeColor
        txtErrorsFound.Refresh()
    End Sub

    ''' <summary>
    ''' Works in three steps: convert the last mouse Y to a chart value, put the kernel on the shown
    ''' pressures and recalculate, then scan the checked load steps for the smallest distance. The
    ''' kernel keeps the changed pressures after this returns.
    ''' </summary>
    Private Function FindBestLoadStep() As Integer
        'Purpose: Given the point that the mouse is at, 
        '         look up the load step points and figure out
        '         which one is closest.  Return that LS#.
        Dim ChartValue As Single
        Dim SuctPress As Single, DischPress As Single
        ' -1 means no load step qualified.
        Dim ClosestLS As Integer = -1
        Dim i As Long
        ' BestDistance starts at 999999, so a step is chosen only if its distance is smaller than
        ' that.
        Dim ChartY As Single, BestDistance As Single = 999999, TempDistance As Single

        'Based on flow or bhp, figure out what values we are using
        Dim IsBHPChart As Boolean
        With PlotHelpers.Kernel
            ' Sets a limit 0.5% above the product of rated torque and rated BHP; for example, a
            ' product of 1000 gives 1005.
            Dim rll As Single = CSng(CSng(.ACI_FrameRatedTorque() * .ACI_FrameRatedBHP()) * 1.005)

            SuctPress = ucOptCond0.ReturnValue
            DischPress = ucOptCond1.ReturnValue
            ' Maps the pixel linearly between the axis labels: Y = 0 gives the lblYAxis0 value and
            ' Y = Height gives the lblYAxis5 value. For example, lblYAxis5 = 100, lblYAxis0 = 0,
            ' Height = 200 and Y = 50 give 100 - 0.75 * 100 = 25.
            ChartY = PlotHelpers.ParseFloatOrZero(lblYAxis5.Text) - (1 - _lastPointY / pbCurves.Height) * (PlotHelpers.ParseFloatOrZero(lblYAxis5.Text) - PlotHelpers.ParseFloatOrZero(lblYAxis0.Text))

            ' Tabs 0 and 1 always set suction and set discharge only when it differs; tabs 2 and 3
            ' do the reverse. Any other index changes no pressure and leaves ChartValue at 0.
            Select Case Me.tabCurves.SelectedIndex
                Case 0, 1
                    .ACI_ChangeSuctPressG(SuctPress, 1, False)
                    ' The last stage's cooler pressure drop is zeroed before its discharge
                    ' pressure is set.
                    If .StageInfo(.NumberOfStages, 2) <> DischPress Then
                        .ACI_SetACECoolerPressureDrop(.NumberOfStages, 0)
                        .ACI_ChangeDischPressG(DischPress, .NumberOfStages, False)
                    End If
                    ChartValue = ChartY
                Case 2, 3
                    If .StageInfo(.NumberOfStages, 1) <> SuctPress Then
                        .ACI_ChangeSuctPressG(SuctPress, 1, False)
                    End If
                    .ACI_SetACECoolerPressureDrop(.NumberOfStages, 0)
                    .ACI_ChangeDischPressG(DischPress, .NumberOfStages, False)
                    ChartValue = ChartY
            End Select
            ' Recalculates after the pressure changes, because the per-step BHP and flow values
            ' read in the loop depend on them.
            .ACI_CalcAllLoadSteps()

            ' Even tab indexes are BHP charts and odd ones are flow charts.
            IsBHPChart = tabCurves.SelectedIndex Mod 2 = 0
            If IsBHPChart Then
                ' Converts the chart value from the display unit to HP or MMscfd before comparing
                ' it with the kernel's per-step values.
                ChartValue = CSng(ucFlow.Convert(ChartValue, UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
            Else
                ChartValue = CSng(ucFlow.Convert(ChartValue, UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
            End If

            'Look at all load steps
            For i = 1 To .NumberOfLoadSteps
                ' Load steps are numbered from 1, but the checked-list index starts at 0.
                If lstLoadSteps.GetItemChecked(i - 1) Then
                    ' Steps with zero or negative BHP, or negative flow, are never candidates.
                    If .ACI_OneVLineYBHP(i) > 0 And .ACI_OneVLineYFlow(i) >= 0 Then
                        If IsBHPChart Then
                            TempDistance = Abs(ChartValue - .ACI_OneVLineYBHP(i))
                        Else
                            'If a bhp is within the rated hp then look at the y,
                            'If bhp goes over the rated hp then ignore the point.
                            If .ACI_OneVLineYBHP(i) <= rll Then
                                TempDistance = Abs(ChartValue - .ACI_OneVLineYFlow(i))
                            Else
                                ' 2000000000 is larger than the starting BestDistance of 999999,
                                ' so a step over the limit can never be chosen on a flow chart.
                                TempDistance = 2000000000.0
                            End If
                        End If
                        ' The strict < keeps the lower-numbered step when two distances tie.
                        If TempDistance < BestDistance Then
                            BestDistance = TempDistance
                            ClosestLS = i
                        End If
                    End If
                End If
            Next
        End With

        'Is the Y axis zoomed all the way in? If so reset the ClosestLS to -1 since the mouse click is invalid.
        If PlotHelpers.ParseFloatOrZero(lblYAxis5.Text) - PlotHelpers.ParseFloatOrZero(lblYAxis0.Text) = 0 Then
            ' A zero span between the axis labels makes the Y mapping meaningless, so any match is
            ' discarded.
            ClosestLS = -1
        End If

        FindBestLoadStep = ClosestLS

    End Function

    ''' <summary>
    ''' When _appendErrors is False, any nonzero status collapses to one fixed message; for example,
    ''' status 6 gives "INVALID OPERATING POINT!". Status 0, or append mode, returns the kernel's
    ''' own text.
    ''' </summary>
    Private Function DescribeErrors(ByVal PointStatus As Long) As String
        If PointStatus <> 0 And Not _appendErrors Then
            DescribeErrors = "INVALID OPERATING POINT!"
        Else
            DescribeErrors = PlotHelpers.Kernel.FullEnglishErrors(PointStatus, 0)
        End If
    End Function


    ''' <summary>
    ''' Order matters here. The load-step check states are written out before lstLoadSteps is
    ''' cleared, and the kernel is reset before the step names and controls that mirror it.
    ''' </summary>
    Private Sub ResetForm()

        ' Sets the kernel's limit-error filter to the none setting from LimitErrorsNoneRef.
        PlotHelpers.Kernel.ACI_SetLimitsErrorFilter(PlotHelpers.Kernel.LimitErrorsNoneRef)
        mnuAutoSetVVPs.Checked = False
        _isSuppressed = False
        MinimumTorque = -1
        mnuMapsTables.Enabled = True
        mnuPrintLoadStepDef.Enabled = True
        mnuFindBestFlow.Enabled = True
        mnuActivateMonitoring.Checked = False
        mnuNoClipCurves.Checked = False

        PlotHelpers.Kernel.ACI_SetAllowUnrunables(False)

        'Save LSList and LSSettings status
        Dim iFileNumToSave As Integer
        ' LoadStepSettingsFile holds the path of the LSSettings file here. It writes one Boolean per load
        ' step, in list order. This has to happen before lstLoadSteps is cleared and before
        ' LoadStepSettingsFile is emptied further down.
        If PlotHelpers.LoadStepSettingsFile <> "" Then
            ' The path goes through ACI_SafeDir before opening. FileMode.Create replaces any
            ' existing file, and BinaryWriter stores each Boolean as one byte, so N load steps
            ' give an N-byte file.
            PlotHelpers.LoadStepSettingsFile = PlotHelpers.Kernel.ACI_SafeDir(PlotHelpers.LoadStepSettingsFile, 0)
            Try
                Using binWriter As New System.IO.BinaryWriter(File.Open(PlotHelpers.LoadStepSettingsFile, FileMode.Create, FileAccess.Write))
                    For iFileNumToSave = 0 To lstLoadSteps.Items.Count - 1
                        binWriter.Write(lstLoadSteps.GetItemChecked(iFileNumToSave))
                    Next
                End Using
            Catch ex As Exception
                ' On failure only a message is shown, and the reset carries on.
                MsgBox("Ann error occurred creating the LSSettings file. Error was: " & ex.Message)
            End Try
        End If

        'Clear Stage Grid Values
        For j As Integer = 1 To gridStages.ColumnCount - 1
            ' The column loops start at 1, so column 0 of each grid keeps its contents while every
            ' other cell becomes "".
            For i As Integer = 0 To gridStages.RowCount - 1
                gridStages(j, i).Value = ""
            Next
        Next
        'Clear Throw Grid Values
        For j As Integer = 1 To gridThrows.ColumnCount - 1
            For i As Integer = 0 To gridThrows.RowCount - 1
                gridThrows(j, i).Value = ""
            Next
        Next
        'Clear Cylinder Grid Values
        For j As Integer = 1 To gridCylinders.ColumnCount - 1
            For i As Integer = 0 To gridCylinders.RowCount - 1
                gridCylinders(j, i).Value = ""
            Next
        Next

        ToolTip1.SetToolTip(lstLoadSteps, PlotHelpers.LocalizedText.GetString("sLoadStepToolTip"))

        lblOffline.Visible = False
        ' _isLoading is left True when this method returns.
        _isLoading = True
        _autoSetAllowed = False
        lblNoAutoVVPsFound.Visible = False
        _suppressDeviceUpdate = False
        _dragStep = -1

        ' The file name and settings path are emptied only after the settings file has been
        ' written.
        PlotHelpers.CurrentFileName = ""
        PlotHelpers.LoadStepSettingsFile = ""
        _fullMapActive = False
        mnuPrintGraph.Enabled = False
        mnuPrintPointReport.Enabled = False
        mnuAutomationRpt.Enabled = False
        Me.Text = _defaultCaption

        _percentForce = True

        ucFlow.ReturnValue = 0
        ucFlow2.ReturnValue = 0
        ucLoad.ReturnValue = 0
        ucLoad2.ReturnValue = 0

        ucFuelRate.ReturnValue = 0
        ucIsenEff.ReturnValue = 0

        'Reset the kernel
        PlotHelpers.Kernel.Reset()

        'Reset the step names
        Dim iStep As Integer, iCtrl As Integer
        ' Clears indexes 0 to MaxNumberOfLoadSteps + 1 inclusive, so StepNames needs at least
        ' MaxNumberOfLoadSteps + 2 slots; a maximum of 10 clears indexes 0 to 11.
        For iStep = 0 To PlotHelpers.Kernel.MaxNumberOfLoadSteps + 1
            PlotHelpers.StepNames(iStep) = ""
        Next

        PlotHelpers.AutomationItemsOn = False

        ' All the change flags are cleared so nothing counts as edited after the reset.
        VarChanged = False
        TabPage11grdChanged = False
        TabPage11grdMaxSensitivityChanged = False
        TabPage11grdMinSensitivityChanged = False
        cmbValName1Changed = False
        cmbValName2Changed = False
        TabPage11grdSensitivityChanged = False
        rdoSens_RL_Changed = False
        Dim TempLbl As Label, TempChk As CheckBox, TempUC As UnitConvert

        Me.lblVerifiedCurves.Visible = False
        ShowingPeakVVP = False
        ' The controls are found by name with suffixes 1 to ColumnPadding. The result of each
        ' lookup is used directly, so every name must exist on TabPage9 with the expected control
        ' type.
        For iCtrl = 1 To ColumnPadding
            TempLbl = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceCyl" & CStr(iCtrl)), Label)
            TempLbl.Visible = False
            TempLbl = CType(PlotHelpers.FindControlByName(TabPage9, "lblPerfVarDeviceDescCyl" & CStr(iCtrl)), Label)
            TempLbl.Visible = False
            TempLbl.Text = ""
            TempUC = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & CStr(iCtrl)), UnitConvert)
            TempUC.Visible = False
            TempUC.Tag = ""
            TempChk = CType(PlotHelpers.FindControlByName(TabPage9, "chkLockPerfVarDevice" & CStr(iCtrl)), CheckBox)
            TempChk.Visible = False
        Next
        Me.lblXAxis0.Text = "-"

        'Clean up the screen
        tabCurves.SelectedIndex = 0
        ' Both tab controls return to their first page.
        tabPointPerf.SelectedIndex = 0

        'Clear appropriate lists
        lstLoadSteps.Items.Clear()
        ' Clears the display list and the device combo alongside lstLoadSteps, since all three
        ' list items from the loaded file.
        lstLSDisplay.Items.Clear()
        cmbPerfLS_Devices.Items.Clear()

        'Delete the pic in tabUnit
        pbUnitDiagram.Image = Nothing

        _diagramPath = ""
        ' With _appendErrors True, DescribeErrors returns the kernel's full error text instead of
        ' the fixed message.
        _appendErrors = True

        Dim iTabPage As Integer
        ' Re-enables every point-performance tab page.
        For iTabPage = 0 To tabPointPerf.TabCount - 1
            tabPointPerf.TabPages(iTabPage).Enabled = True
        Next

        ' The plot window is closed only if it is showing.
        If _plotForm.Visible Then _plotForm.Close()

    End Sub

    ''' <summary>
    ''' The menu item's Text is used as the full file path. A missing file gets a localized message
    ''' and nothing is loaded.
    ''' </summary>
    Private Sub RecentFileClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mnuRecentFile1.Click, _
    mnuRecentFile2.Click, _
    mnuRecentFile3.Click, _
    mnuRecentFile4.Click, _
    mnuRecentFile5.Click, _
    mnuRecentFile6.Click, _
    mnuRecentFile7.Click, _
    mnuRecentFile8.Click, _
    mnuRecentFile9.Click

        Dim DestinationFileMenuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim NewFileStatus As New ACIMsgBox

        Dim EntireFileName As String = DestinationFileMenuItem.Text

        If Not (System.IO.File.Exists(EntireFileName)) Then
            'Tell the user the file does not exist
            Call (New ACIMsgBox).Display(PlotHelpers.LocalizedText.GetString("sFileFindError"), MsgBoxStyle.OkOnly, "Contoso's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Exit Sub
        End If

        LoadSettingsFile(EntireFileName)
    End Sub

    ''' <summary>
    ''' The menu item's Text is used only as the starting folder; the file the user picks there goes
    ''' to LoadSettingsFile.
    ''' </summary>
    Private Sub OpenFileClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mnuRecentPlace1.Click, _
    mnuRecentPlace2.Click, _
    mnuRecentPlace3.Click, _
    mnuRecentPlace4.Click, _
    mnuRecentPlace5.Click, _
    mnuRecentPlace6.Click, _
    mnuRecentPlace7.Click, _
    mnuRecentPlace8.Click, _
    mnuRecentPlace9.Click

        Dim DestinationPlacesMenuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim NewFileStatus As New ACIMsgBox
        ' One filter entry lists both extensions, so .rvf2 and .rvf files show together.
        OpenFileDialog1.Filter = "eRCM Viewer Files (*.rvf2)(*.rvf)|*.rvf2;*.rvf"
        ' Clearing FileName stops an earlier choice from being offered again.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = DestinationPlacesMenuItem.Text
        ' Only Cancel stops here; any other result loads the chosen file.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        LoadSettingsFile(OpenFileDialog1.FileName)

    End Sub

End Class
