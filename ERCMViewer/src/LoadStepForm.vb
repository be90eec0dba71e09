' Runs the load-step automation window. It copies the main window's automation settings, passes
' them into the shared PlotHelpers.Kernel, and asks the kernel for the best, next-up and next-down
' load steps. It also gets speed and pressure ranges and shutdown advice, and shows all results in
' labels and a per-step grid. On load, the form sets atmospheric pressure and double buffering,
' ConfigureGridColumns builds the grid once, and RecalculateLoadSteps runs the kernel sequence and
' ends with RefreshGridRows and UpdateOfflineSafePressures. Grid row j always stands for load step
' j + 1, and changing the next-step method reruns the whole calculation.
Imports UnitConversion

Partial Public Class LoadStepForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance. RefreshGridRows resets column 0 to this font on each row, so a row
    ''' that stops being the current step loses its bold text.
    ''' </summary>
    Private Shared ReadOnly _gridRegularFont As New Font("Tahoma", 9, FontStyle.Regular)
    Private Shared ReadOnly _gridBoldFont As New Font("Tahoma", 9, FontStyle.Bold)

    Private Sub ConfigureGridColumns()
        With DataGridView1
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The vbCrLf splits the header over two lines. CopyTableToClipboard later turns these
            ' line breaks into spaces.
            .Columns(2).HeaderText = "Load" & vbCrLf & "(" & _powerUnit & ")"
            .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).HeaderText = "Flow" & vbCrLf & "(" & _flowUnit & ")"
            .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The six widths add up to 75% of the grid width, and the result is converted to whole
            ' pixels. For an 800-pixel grid the widths are 64, 64, 104, 104, 64 and 200.
            .Columns(0).Width = .Width * 0.08
            .Columns(1).Width = .Width * 0.08
            .Columns(2).Width = .Width * 0.13
            .Columns(3).Width = .Width * 0.13
            .Columns(4).Width = .Width * 0.08
            .Columns(5).Width = .Width * 0.25
            'the following line adds the appropriate number of rows to the grid
            'based on the number of load steps
            If Me.DataGridView1.Rows.Count <= 0 Then .Rows.Add(MainForm.lstLoadSteps.Items.Count)
            For j As Integer = 0 To .Rows.Count - 1
                ' Row j is load step j + 1, so row 0 shows "[1]:" followed by StepNames(1). The
                ' tooltip takes the full text of list item j from the main window.
                .Item(1, j).Value = "[" & (j + 1) & "]:" & PlotHelpers.StepNames(j + 1)
                .Item(1, j).ToolTipText = MainForm.lstLoadSteps.Items(j).ToString
            Next
        End With
        'finally, this part of startup accomplishes some
        'tab page mirroring
        Me.cmbIncrements.Text = MainForm.cmbIncrements.Text
        Me.cmbLSvsRPMMode.SelectedIndex = MainForm.cmbLSvsRPMMode.SelectedIndex
        Me.cmbMaxLoadChng.Text = MainForm.cmbMaxLoadChng.Text
        Me.cmbNxtLSBasedOn.SelectedIndex = MainForm.cmbNxtLSBasedOn.SelectedIndex
        Me.cmbShutDownAvoidOpt.SelectedIndex = MainForm.cmbShutDownAvoidOpt.SelectedIndex
        Me.ucLSvsRPMBlockSize.ReturnValue = MainForm.ucLSvsRPMBlockSize.ReturnValue
        ' The safe-neighborhood choice is not copied from the main window; it always starts at its
        ' first entry.
        Me.cmbNextStepSafeNeighborhood.SelectedIndex = 0
        'logic to turn on/off stage pressure fields depending on number of stages
        Me.lblStgPd2.Visible = (PlotHelpers.Kernel.NumberOfStages >= 2)
        Me.lblStgPd3.Visible = (PlotHelpers.Kernel.NumberOfStages >= 3)
        Me.lblStgPd4.Visible = (PlotHelpers.Kernel.NumberOfStages >= 4)
        Me.lblStgPd5.Visible = (PlotHelpers.Kernel.NumberOfStages >= 5)
        Me.lblStgPd6.Visible = (PlotHelpers.Kernel.NumberOfStages >= 6)
        ' Only the field for the last stage is locked and greyed. RecalculateLoadSteps finds that
        ' field by the name "ucStgPd" & NumberOfStages and fills it from the main window.
        If PlotHelpers.Kernel.NumberOfStages = 1 Then
            Me.ucStgPd1.LockText = True
            Me.ucStgPd1.TextBackColor = Color.Silver
        End If
        Me.ucStgPd2.Visible = (PlotHelpers.Kernel.NumberOfStages >= 2)
        If PlotHelpers.Kernel.NumberOfStages = 2 Then
            Me.ucStgPd2.LockText = True
            Me.ucStgPd2.TextBackColor = Color.Silver
        End If
        Me.ucStgPd3.Visible = (PlotHelpers.Kernel.NumberOfStages >= 3)
        If PlotHelpers.Kernel.NumberOfStages = 3 Then
            Me.ucStgPd3.LockText = True
            Me.ucStgPd3.TextBackColor = Color.Silver
        End If
        Me.ucStgPd4.Visible = (PlotHelpers.Kernel.NumberOfStages >= 4)
        If PlotHelpers.Kernel.NumberOfStages = 4 Then
            Me.ucStgPd4.LockText = True
            Me.ucStgPd4.TextBackColor = Color.Silver
        End If
        Me.ucStgPd5.Visible = (PlotHelpers.Kernel.NumberOfStages >= 5)
        If PlotHelpers.Kernel.NumberOfStages = 5 Then
            Me.ucStgPd5.LockText = True
            Me.ucStgPd5.TextBackColor = Color.Silver
        End If
        Me.ucStgPd6.Visible = (PlotHelpers.Kernel.NumberOfStages >= 6)
        If PlotHelpers.Kernel.NumberOfStages = 6 Then
            Me.ucStgPd6.LockText = True
            Me.ucStgPd6.TextBackColor = Color.Silver
        End If
        'logic to update all pressure fields to match the pressure units
        Me.StageSuctionPressure1.DisplayUnit = _pressureUnit
        Me.ucStgPd1.DisplayUnit = _pressureUnit
        Me.ucStgPd2.DisplayUnit = _pressureUnit
        Me.ucStgPd3.DisplayUnit = _pressureUnit
        Me.ucStgPd4.DisplayUnit = _pressureUnit
        Me.ucStgPd5.DisplayUnit = _pressureUnit
        Me.ucStgPd6.DisplayUnit = _pressureUnit
        Me.ucFieldPs.DisplayUnit = _pressureUnit
        Me.ucAutoDriverMaxLoad.DisplayUnit = _powerUnit
        'main grid setting for pressure fields
        Me.ucMinPs1.DisplayUnit = _pressureUnit
        Me.ucMaxPs1.DisplayUnit = _pressureUnit
        Me.ucMinPd1.DisplayUnit = _pressureUnit
        Me.ucMaxPd1.DisplayUnit = _pressureUnit
        Me.ucMinPs2.DisplayUnit = _pressureUnit
        Me.ucMaxPs2.DisplayUnit = _pressureUnit
        Me.ucMinPd2.DisplayUnit = _pressureUnit
        Me.ucMaxPd2.DisplayUnit = _pressureUnit
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Atmospheric pressure is set before anything converts pressures. Gauge-based values
        ' depend on it, so this must stay ahead of ConfigureGridColumns and RecalculateLoadSteps.
        PlotHelpers.SetAtmPressureRecursive(Me, PlotHelpers.Kernel.AtmPress)
        PlotHelpers.SetDoubleBuffered(DataGridView1, True)
        ' The grid rows must exist before RecalculateLoadSteps, because RefreshGridRows only walks
        ' rows that are already there.
        ConfigureGridColumns()
        RecalculateLoadSteps()
        ' Set only after the first full recalculation has finished.
        _isInitialized = True
    End Sub

    Public Sub RefreshGridRows()
        With DataGridView1
            Dim j, loadStep As Integer
            For j = 0 To .Rows.Count - 1
                loadStep = j + 1
                .Item(0, j).Style.Font = _gridRegularFont
                ' When one step matches more than one role, the first test wins in this order:
                ' NSD, then NSU, then the current step. A current step that is also the next step
                ' down shows "NSD" and gets no bold text.
                If loadStep = PlotHelpers.Kernel.NextLoadStepDown Then
                    'nsd
                    .Item(0, j).Value = "NSD"
                    .Rows(j).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf loadStep = PlotHelpers.Kernel.NextLoadStepUp Then
                    'nsu
                    .Item(0, j).Value = "NSU"
                    .Rows(j).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf loadStep = PlotHelpers.Kernel.CurrentLoadStep Then
                    'current load step
                    .Item(0, j).Value = "CurrLS"
                    .Item(0, j).Style.Font = _gridBoldFont
                    .Rows(j).DefaultCellStyle.BackColor = Color.PaleGreen
                Else
                    .Item(0, j).Value = ""
                    .Rows(j).DefaultCellStyle.BackColor = Color.White
                End If

                ' Kernel loads are in HP and flows in MMscfd. They are converted to the form's
                ' display units through the main window's ucFlow control.
                .Item(2, j).Value = Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.LoadArray(loadStep), UnitTypeEnum.TypePower, "HP", _powerUnit), "#######0.0")
                .Item(3, j).Value = Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.FlowArray(loadStep), UnitTypeEnum.TypeFlowRate, "MMscfd", _flowUnit), "########0.000")
                ' The mark allows 0.5% above the limit. With MaxAllowedLoad 1000, a load of 1004
                ' shows nothing and 1005 shows "O".
                If (PlotHelpers.Kernel.LoadArray(loadStep) >= PlotHelpers.Kernel.MaxAllowedLoad * 1.005) Then
                    .Item(4, j).Value = "O"
                Else
                    .Item(4, j).Value = ""
                End If

                .Item(5, j).Value = PlotHelpers.Kernel.ShortEnglishErrors(PlotHelpers.Kernel.ErrorArray64(loadStep))
                ' Rows with an error code above zero are greyed out, except the current step,
                ' which is drawn in firebrick. Every other row is set back to black, so colors
                ' from an earlier refresh do not stay.
                If PlotHelpers.Kernel.ErrorArray64(loadStep) > 0 Then
                    For k As Integer = 0 To .ColumnCount - 1
                        If loadStep = PlotHelpers.Kernel.CurrentLoadStep Then
                            .Item(k, j).Style.ForeColor = Color.Firebrick
                        Else
                            .Item(k, j).Style.ForeColor = Color.LightGray
                        End If
                    Next
                Else
                    For k As Integer = 0 To .ColumnCount - 1
                        .Item(k, j).Style.ForeColor = Color.Black
                    Next
                End If
            Next
        End With
    End Sub

    Private Sub ClearGridSelection(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Clearing the selection each time it changes stops selection highlighting from hiding the
        ' row colors set by RefreshGridRows.
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Although the name says mouse down, this handles MouseClick. The menu opens at the screen
    ''' cursor position, not at a grid cell.
    ''' </summary>
    Private Sub HandleGridMouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(Cursor.Position)
        End If
    End Sub

    Private Sub CopyTableToClipboard(sender As Object, e As EventArgs) Handles mnuCopy.Click
        Dim ACI_Message As New ACI_Message_Box.ACIMsgBox
        Dim selStr As String = ""
        Dim col, row As Integer
        'copy all data in table to Windows clipboard,
        'formatted so datagridview can paste with no  possible issues
        With Me.DataGridView1
            For col = 0 To .ColumnCount - 1
                selStr += .Columns(col).HeaderText & ControlChars.Tab
                'IList.Item does not like newline characters
                'when it returns the column name
                selStr = selStr.Replace(ControlChars.NewLine, " ")
            Next
            'Paste in text editor / notepad to see tabular format
            selStr += vbCrLf
            For row = 0 To .RowCount - 1
                For col = 0 To .ColumnCount - 1
                    ' Every cell, including the last one in a row, is followed by a tab, so each
                    ' line ends with a trailing tab. Concatenating with & turns an empty cell
                    ' value into an empty string.
                    selStr = selStr & .Item(col, row).Value & ControlChars.Tab
                Next
                selStr += ControlChars.NewLine
            Next
        End With
        System.Windows.Forms.Clipboard.SetText(selStr)
        ACI_Message.Display("Table copied to Windows clipboard.", MsgBoxStyle.OkOnly, "Northwind")
    End Sub

    Private Sub HandleNextStepMethodChanged(sender As Object, e As EventArgs) Handles cmbNxtLSBasedOn.SelectedIndexChanged
        Dim intApplication As Integer = PlotHelpers.Kernel.LSSelectionOnFlow
        ' The switch is refused if the kernel already uses code 31, 41, 45 or 46, or if the new
        ' entry is index 7 to 10, which maps to those same codes. In either case the list goes
        ' back to its first entry and no recalculation runs.
        If intApplication = 31 Or intApplication = 41 _
            Or intApplication = 45 Or intApplication = 46 _
                Or (cmbNxtLSBasedOn.SelectedIndex = 7 Or cmbNxtLSBasedOn.SelectedIndex = 8 _
                        Or cmbNxtLSBasedOn.SelectedIndex = 9 Or cmbNxtLSBasedOn.SelectedIndex = 10) Then
            Dim ACI_Message As New ACI_Message_Box.ACIMsgBox
            ACI_Message.Display("Unable to change out of or into selected next step up/down methodology.", _
                    , "eRCM Viewer")
            ' If this really changes the index, SelectedIndexChanged fires again and this handler
            ' runs once more.
            cmbNxtLSBasedOn.SelectedIndex = 0
            Exit Sub
        End If
        RecalculateLoadSteps()
    End Sub

    ''' <summary>
    ''' The kernel's next-step basis code for an entry of the "Next LS Based On" list, which the
    ''' main window's Automation tab shares. An index outside 0 to 10, such as -1 when nothing is
    ''' selected, gives 0, and that 0 is what gets passed to the kernel.
    ''' </summary>
    Public Shared Function NextLSBasisCode(index As Integer) As Integer
        Select Case index
            Case Is = 0
                NextLSBasisCode = 1
            Case Is = 1
                NextLSBasisCode = 2
            Case Is = 2
                NextLSBasisCode = 3
            Case Is = 3
                NextLSBasisCode = 11
            Case Is = 4
                NextLSBasisCode = 12
            Case Is = 5
                NextLSBasisCode = 13
            Case Is = 6
                NextLSBasisCode = 21
            ' Indices 7 to 10 are the entries that HandleNextStepMethodChanged will not allow.
            Case Is = 7
                NextLSBasisCode = 31
            Case Is = 8
                NextLSBasisCode = 41
            Case Is = 9
                NextLSBasisCode = 45
            Case Is = 10
                NextLSBasisCode = 46
        End Select
    End Function

    ''' <summary>
    ''' The numeric code is always shown. Codes 2 and 6 give the same text, and a code not
    ''' listed here shows only the number. The main window's Automation tab shares it.
    ''' </summary>
    Public Shared Function ShutDownActionText(code As Integer) As String
        ' For example, 100 gives "100: Overloaded." and 9 gives just "9: ".
        ShutDownActionText = code & ": "
        Select Case code
            Case 0
                ShutDownActionText &= "No action, all is good."
            Case 1
                ShutDownActionText &= "Reduce Speed."
            Case 2
                ShutDownActionText &= "Change Suction Pressure."
            Case 3
                ShutDownActionText &= "Go to next Load Step."
            Case 4
                ShutDownActionText &= "Change Speed."
            Case 5
                ShutDownActionText &= "Go to transitory Load Step."
            Case 6
                ShutDownActionText &= "Change Suction Pressure."
            Case 7
                ShutDownActionText &= "Engage recycle."
            Case 100
                ShutDownActionText &= "Overloaded."
            Case 1000
                ShutDownActionText &= "Shutdown."
        End Select
    End Function

    Public Sub RecalculateLoadSteps()
        'this subroutine will change performance envelope parameters

        Dim fUnitConversion As New UnitConversion.UnitConvert
        Dim ACI_Message As New ACI_Message_Box.ACIMsgBox
        Dim C_LSInit As Integer
        Dim mNextLSBasedOn As Integer
        'these are necessary for a call to set unit values
        Dim mRPM, mS1MaxDh, mS2MaxDh As Single
        Dim mfltIncrements As Single
        Dim mfltMaxLoadChng As Single

        fUnitConversion.AtmPressure = PlotHelpers.Kernel.AtmPress
        ' The step chosen elsewhere is read once and used both as the kernel's current step and as
        ' the base for the next-up and next-down search.
        C_LSInit = PlotHelpers.SelectedLoadStep

        With PlotHelpers.Kernel

            mRPM = .ACI_CurrentRPM
            .SetApplyeRCMExpressStartupErrorMask(chkDisableStartUpErrors.Checked)
            mS1MaxDh = .StageInfo(1, 1) 'METRIC S1 MAX Dh
            mS2MaxDh = .StageInfo(.NumberOfStages, 2) 'METRIC S2MAX.Dh
            'need to check text is not empty
            'In early startups, these are empty since setup portion of the program for units
            'have not finished.
            mfltIncrements = CSng(Val(cmbIncrements.Text))
            ' --- Need to check garden variety entry errors!
            If mfltIncrements <= 0 Then
                cmbIncrements.Text = CStr(1)
                mfltIncrements = 1
            End If
            mfltMaxLoadChng = CSng(Val(cmbMaxLoadChng.Text))
            If mfltMaxLoadChng <= 0 Then
                cmbMaxLoadChng.Text = CStr(1)
                mfltMaxLoadChng = 1
            End If
            ' --- Begin assembling information for Automation calculations
            .CurrentLoadStep = C_LSInit
            ' Basis indices 2, 5 and 6 (codes 3, 13 and 21) hide the increment controls.
            lblMinLoadFlowInc.Visible = (cmbNxtLSBasedOn.SelectedIndex <> 2 And cmbNxtLSBasedOn.SelectedIndex <> 5 And cmbNxtLSBasedOn.SelectedIndex <> 6)
            cmbIncrements.Visible = (cmbNxtLSBasedOn.SelectedIndex <> 2 And cmbNxtLSBasedOn.SelectedIndex <> 5 And cmbNxtLSBasedOn.SelectedIndex <> 6)
            Label11.Visible = (cmbNxtLSBasedOn.SelectedIndex <> 2 And cmbNxtLSBasedOn.SelectedIndex <> 5 And cmbNxtLSBasedOn.SelectedIndex <> 6)
            mNextLSBasedOn = NextLSBasisCode(cmbNxtLSBasedOn.SelectedIndex)
            ' Percentages are passed as fractions, so an entry of 5 is sent as 0.05. These
            ' settings are handed over before the optimal-step and next-step searches below.
            .ACI_SetAutomationVariables(mNextLSBasedOn, CDbl(mfltIncrements / 100),
                                        CDbl(mfltMaxLoadChng / 100),
                                        CDbl(MainForm.ucOptCond0.ReturnValue),
                                        CDbl(MainForm.ucOptCond1.ReturnValue),
                                        CDbl(MainForm.ucOptCond2.ReturnValue))
            'The following just sets a value that will be checked by the kernel after
            'next step up/down is calculated.
            .SetEnableNextStepSafeNeighborhood(cmbNextStepSafeNeighborhood.SelectedIndex)
            ' The best step found here is shown at once in lblIdealLS, before the next steps are
            ' worked out for the current step.
            .BestLoadStep = .FindOptimalLoadStep(1, 0, -1)
            lblIdealLS.Text = MainForm.GetStepDisplayText(.BestLoadStep)
            .NSUandNSD(C_LSInit)
            ' Find speed range
            .ACI_FindSpeedRange()
            .ACI_FindPsRange()
            .ACI_FindPdRange()
            .FieldPs_psiG(ucFieldPs.ReturnValue)
            'Perform shutdown checks / suggestions
            .ShutDownAvoidanceOptions(Val(cmbShutDownAvoidOpt.Text))
            .ShutDownAvoidanceCalcs()
            ' The kernel's suggestion code is turned into text here, for example "3: Go to next
            ' Load Step."
            lblShutdownAvoidAction.Text = ShutDownActionText(.ShutDownActionSuggestion)
            lblShutDownAvoidValue.Text = .ShutDownActionValue

            'this tests if parameters has errors/warnings with the following:
            'and updates the vline text with this code added.
            .ACI_SetOneVLineYErrors(.CurrentLoadStep, MainForm.gridPerfErrors.Tag)
            .SetLoadUnloadModeforLSvsRPM(cmbLSvsRPMMode.SelectedIndex)
            .SetRPMBlockSizeforLSvsRPM(ucLSvsRPMBlockSize.ReturnValue)
            .FindLSVsSpeedSuggestion()
            lblMinRPM.Text = CStr(.MinSpeedCurrentLS) & " RPM"
            MaxRpmLabel.Text = CStr(.MaxSpeedCurrentLS) & " RPM"
            ' A kernel value equal to -2000000000 is shown as that bare number, with no conversion
            ' or unit. Any other value is converted from psiG to the display unit with two
            ' decimals.
            If .MinSuctPressureCurrentLS <> -2000000000 Then
                lblMinPs.Text = Format(fUnitConversion.Convert(CSng(.MinSuctPressureCurrentLS), UnitTypeEnum.TypePressure, "psiG", _
                                                           (_pressureUnit)), "######0.00") & " " & _pressureUnit
            Else
                lblMinPs.Text = CStr(-2000000000)
            End If
            If .MaxSuctPressureCurrentLS <> -2000000000 Then
                lblMaxPs.Text = Format(fUnitConversion.Convert(CSng(.MaxSuctPressureCurrentLS), UnitTypeEnum.TypePressure, "psiG", _
                                                           (_pressureUnit)), "######0.00") & " " & _pressureUnit
            Else
                lblMaxPs.Text = CStr(-2000000000)
            End If
            If .MinDischPressureCurrentLS <> -2000000000 Then
                lblMinPd.Text = Format(fUnitConversion.Convert(CSng(.MinDischPressureCurrentLS), UnitTypeEnum.TypePressure, "psiG", _
                                                           (_pressureUnit)), "######0.00") & " " & _pressureUnit
            Else
                lblMinPd.Text = CStr(-2000000000)
            End If
            If .MaxDischPressureCurrentLS <> -2000000000 Then
                lblMaxPd.Text = Format(fUnitConversion.Convert(CSng(.MaxDischPressureCurrentLS), UnitTypeEnum.TypePressure, "psiG", _
                                                           (_pressureUnit)), "######0.00") & " " & _pressureUnit
            Else
                lblMaxPd.Text = CStr(-2000000000)
            End If
            ' Codes other than 0 to 4 leave the label as it was.
            Select Case .GetLSVsSpeedSuggestion
                Case Is = 0
                    lblLSvsSpeedAction.Text = "0: No action"
                Case Is = 1
                    lblLSvsSpeedAction.Text = "1: Use NSU"
                Case Is = 2
                    lblLSvsSpeedAction.Text = "2: Use NSD"
                Case Is = 3
                    lblLSvsSpeedAction.Text = "3: Increase RPM"
                Case Is = 4
                    lblLSvsSpeedAction.Text = "4: Decrease RPM"
            End Select
            '<>*<>***<>*<>***<>*<>***<>*<>***<>*<>***<>*<>***<>*<>***<>*<>***<>*<>*
            ' --- Results/Suggestions for 'Good' and 'Better' load steps
            [lblCurrLS].Text = MainForm.GetStepDisplayText(.CurrentLoadStep)
            lblNSD.Text = MainForm.GetStepDisplayText(.NextLoadStepDown)
            lblNSDPercChange.Text = Format(.NextLSDownPercentChange, "####0.0")
            lblNSU.Text = MainForm.GetStepDisplayText(.NextLoadStepUp)
            lblNSUPercChange.Text = Format(.NextLSUpPercentChange, "####0.0")
            ' --- Update Data grid
            Me.RefreshGridRows()
            Me.UpdateOfflineSafePressures()

            ' --- Update Auto-Driver section ''
            Me.StageSuctionPressure1.ReturnValue = MainForm.ucOptCond0.ReturnValue
            ' The variable is reused to hold the last stage's locked pressure field, found by name
            ' on TabPage4. That field then receives the main window's ucOptCond1 value.
            fUnitConversion = DirectCast(PlotHelpers.FindControlByName(TabPage4, "ucStgPd" & .NumberOfStages), UnitConversion.UnitConvert)
            fUnitConversion.ReturnValue = MainForm.ucOptCond1.ReturnValue
            ' Handles pending window messages so the updated labels and grid repaint before
            ' control goes back to the caller.
            Application.DoEvents()
        End With
    End Sub

End Class
