' Sweeps operating-condition ranges (torque, stage suction temperatures, load step, speed,
' discharge and suction pressure) through PlotHelpers.Kernel and writes one CSV row per evaluated
' combination, or hands the run to GeneratePointFiles when the beta format is checked.
' RecalculatePointCount multiplies the per-range step counts into _pointCount, and that count plus
' _outputFilePath decide whether Proceed is enabled. OnProceedClicked sizes the progress bar from
' _pointCount before it starts a writer. The two check-box handlers coordinate through shared
' PlotHelpers flags: automation items need the automation panel open, and the beta format needs it
' closed. WritePointFile clamps inputs to the kernel's ranges, turns off unrunables for the run,
' checks _cancelRequested after each point, and restores the unrunables flag on both success and
' failure.
Imports System.Math
Imports System.IO
Imports System.Text
Imports ACI_Message_Box

Partial Public Class ConversionForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblSpecial2StgText As System.Windows.Forms.Label
    ''' <summary>
    ''' Set from the save dialog. While it is Nothing or empty, the "&lt;&gt; """ test in
    ''' RecalculatePointCount keeps Proceed disabled.
    ''' </summary>
    Private _outputFilePath As String
    ''' <summary>
    ''' Product of the step counts from RecalculatePointCount, or 0 when that product is above 100
    ''' million. It also serves as the progress bar maximum.
    ''' </summary>
    Private _pointCount As Integer
    ''' <summary>
    ''' Cleared at the start of WritePointFile and checked after every evaluated point. When it is
    ''' True, each nested loop exits in turn.
    ''' </summary>
    Private _cancelRequested As Boolean
    ''' <summary>
    ''' Used only as a multiplier for the cell estimate shown in lblCount during a run.
    ''' </summary>
    Private _cellsPerPoint As Single

    Private Sub OnAutomationItemsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutomationItems.Click

        'only true when item was checked and user indicates continue
        Dim loUserMsg As New ACIMsgBox
        ' Checking the box needs AutomationPanelOpen to be True and a Yes from the user. In every other
        ' case it ends up unchecked with AutomationItemsOn False.
        If chkAutomationItems.Checked = True Then
            ' With the panel closed, the user is only told to open it, and the tick is undone so
            ' the box and AutomationItemsOn stay in agreement.
            If PlotHelpers.AutomationPanelOpen = False Then
                loUserMsg.Display(PlotHelpers.LocalizedText.GetString("sTurnOnAutomationWatch"),
                                  0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                chkAutomationItems.Checked = False
                PlotHelpers.AutomationItemsOn = False
            Else
                Dim loRetMsg As MsgBoxResult

                ' Style 4 shows a Yes/No prompt about longer calculation time. Only an answer
                ' other than No turns the automation items on.
                loRetMsg = loUserMsg.Display(PlotHelpers.LocalizedText.GetString("sIncreasedCalcTime"),
                                             4, "eRCM Viewer", PlotHelpers.LocalizedText.GetString("sYes"), PlotHelpers.LocalizedText.GetString("sNo"), "", Nothing, Nothing)
                If loRetMsg = MsgBoxResult.No Then
                    chkAutomationItems.Checked = False
                    PlotHelpers.AutomationItemsOn = False
                Else
                    PlotHelpers.AutomationItemsOn = True
                End If
            End If
        Else
            ' Unticking needs no confirmation.
            PlotHelpers.AutomationItemsOn = False
        End If
    End Sub

    Private Sub OnBetaFormatChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBetaFormat.Click
        Dim loInputBox As New ACIInputBox
        Dim loUserMsg As New ACIMsgBox

        Dim lsPassword As String
        Dim lnCapitalA As Integer

        lnCapitalA = 65 'capital A
        If chkBetaFormat.Checked = True Then
            'request proper password:
            lsPassword = "BET" & Chr(lnCapitalA) & Chr(2 * lnCapitalA - 65) & "CISPM"
            ' The box stays ticked only if the entered text exactly matches the string built
            ' above. On a mismatch the tick is undone and the speed inputs are unlocked again.
            If loInputBox.Display("Enter ACI/Beta/SPM Access Password", "eRCM Viewer", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing, False) <> lsPassword Then
                chkBetaFormat.Checked = False
                ucSpeed1.Enabled = True
                ucSpeed2.Enabled = True
                ucSpeed3.Enabled = True
                Exit Sub
            End If

            'can't use automation panel when using beta format at same time.
            If PlotHelpers.AutomationPanelOpen = True Then
                ' The panel check comes after the entry check, so a rejected beta tick leaves the
                ' speed inputs as they were.
                loUserMsg.Display("Automation Panel needs to be disabled prior to using this feature.",
                                  0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                chkBetaFormat.Checked = False
                Exit Sub
            End If


            'if create new format is checked then set disable the speed input boxes...
            chkErrorNumbers.Checked = True

            ' In beta mode the speed range is taken from the kernel's RangeInfo columns 5 and 6
            ' with a step of 5, and the inputs are locked. RecalculatePointCount counts speed as a
            ' single value in this mode.
            ucSpeed1.ReturnValue = PlotHelpers.Kernel.RangeInfo(1, 5)
            ucSpeed1.Enabled = False
            ucSpeed2.ReturnValue = PlotHelpers.Kernel.RangeInfo(1, 6)
            ucSpeed2.Enabled = False

            ucSpeed3.ReturnValue = 5
            ucSpeed3.Enabled = False

            ' lsPassword is reused here to hold the notes text shown to the user.
            lsPassword = "Notes:" + vbCrLf
            lsPassword = lsPassword + "1) Create a folder that will be dedicated to holding all of these files." + vbCrLf + vbCrLf
            lsPassword = lsPassword + "2) Use a short filename as LS, Ps, Pd, Ts will be appended to filename!" + vbCrLf + vbCrLf
            lsPassword = lsPassword + "3) All data will be in American units (psiG, HP, etc...)"
            loUserMsg.Display(lsPassword, 0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        Else
            ' Unticking the box returns speed control to the user.
            ucSpeed1.Enabled = True
            ucSpeed2.Enabled = True
            ucSpeed3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the load-step combos are wired to the recount here. Changing any other range leaves the
    ''' label and Proceed as they were until a recount runs.
    ''' </summary>
    Private Sub OnLoadStepChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoadStep1.SelectedIndexChanged, cmbLoadStep2.SelectedIndexChanged

        RecalculatePointCount() 'updates _pointCount
    End Sub

    ''' <summary>
    ''' Every range counts Int((max - min) / Max(0.1, step) + 1) points, and the counts are
    ''' multiplied together. For example, load-step indexes 0 to 1 give 2, speed 900 to 1200 step
    ''' 100 gives 4, Pd 100 to 200 step 25 gives 5, Ps 10 to 30 step 10 gives 3, and single-valued
    ''' temperature and torque ranges give 1 each, for 2*4*5*3 = 120 points.
    ''' </summary>
    Private Sub RecalculatePointCount()
        Dim lsTemp As Single
        Dim lnCalcs As Single
        Dim lsSpd As Single

        'loadstep calculation count
        lnCalcs = cmbLoadStep2.SelectedIndex - cmbLoadStep1.SelectedIndex + 1

        'speed calculation count
        If chkBetaFormat.Checked = True Then
            ' Beta mode counts speed as one value, because beta runs use the kernel's fixed speed
            ' range.
            lsSpd = 1
        Else
            ' The 0.1 floor prevents division by zero when a step is zero or blank. Such a range
            ' then counts (max - min) * 10 + 1 points, for example 1001 points for 100 to 200.
            lsSpd = (PlotHelpers.ParseFloatOrZero(ucSpeed2.ActualText) - PlotHelpers.ParseFloatOrZero(ucSpeed1.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(ucSpeed3.ActualText)) + 1
        End If

        'adjust total calcs
        lnCalcs = Int(lsSpd) * lnCalcs

        'Pd calculation count:
        lsTemp = (PlotHelpers.ParseFloatOrZero(DischargePressureMax.ActualText) - PlotHelpers.ParseFloatOrZero(DischargePressureMin.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(DischargePressureStep.ActualText)) + 1
        ' Each factor is truncated with Int before it is multiplied, so a fractional final step
        ' adds no point.
        lnCalcs = Int(lsTemp) * lnCalcs

        'Ps calculation count:
        lsTemp = (PlotHelpers.ParseFloatOrZero(SuctionPressureMax.ActualText) - PlotHelpers.ParseFloatOrZero(SuctionPressureMin.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(SuctionPressureStep.ActualText)) + 1
        lnCalcs = Int(lsTemp) * lnCalcs

        'Ts 1 calculation count:
        lsTemp = (PlotHelpers.ParseFloatOrZero(Stage1TempMax.ActualText) - PlotHelpers.ParseFloatOrZero(Stage1TempMin.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(Stage1TempStep.ActualText)) + 1
        lnCalcs = Int(lsTemp) * lnCalcs

        'Ts 2 calculation count:
        lsTemp = (PlotHelpers.ParseFloatOrZero(ucTs2_2.ActualText) - PlotHelpers.ParseFloatOrZero(SeriesConverter21.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(ucTs2_3.ActualText)) + 1
        ' The second-stage temperature range uses SeriesConverter21 as its minimum, which are the
        ' same controls WritePointFile reads for that range.
        lnCalcs = Int(lsTemp) * lnCalcs

        'Now do horsepower...
        lsTemp = (PlotHelpers.ParseFloatOrZero(ucMaxTorque.ActualText) - PlotHelpers.ParseFloatOrZero(ucMinTorque.ActualText)) / Math.Max(0.1, PlotHelpers.ParseFloatOrZero(ucTorqueInc.ActualText)) + 1
        ' Torque is counted from the raw inputs. WritePointFile later clamps them to the kernel's
        ' range, so the two counts can differ.
        lnCalcs = Int(lsTemp) * lnCalcs

        'if less than 100 million then continue
        If lnCalcs <= 100000000 Then
            ' Above 100 million the count is forced to 0. This disables Proceed and shows 0 in the
            ' label.
            _pointCount = CInt(lnCalcs)
        Else
            'fail and disable Proceed button
            _pointCount = 0
        End If

        ' Proceed needs both a positive count and a chosen output path, so a product of zero or
        ' less also blocks it.
        cmdProceed.Enabled = (_pointCount > 0) And (_outputFilePath <> "")

        If chkBetaFormat.Checked Then
            ' Beta mode reports the result as a number of files, not as points.
            lblCount.Text = "Total Number of Files Created: " & Format(_pointCount, "###,###,##0")
        Else
            lblCount.Text = "Total of " & Format(_pointCount, "###,###,##0") & " points to calculate."
        End If
    End Sub

    Private Sub OnBrowseOutputClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetFileName.Click

        ' The dialog result is ignored. A cancelled dialog leaves FileName at its previous value,
        ' which is empty until a file has been chosen.
        SaveFileDialog1.ShowDialog()

        _outputFilePath = SaveFileDialog1.FileName

        ' The recount also re-evaluates Proceed, now that a path may exist.
        RecalculatePointCount()

    End Sub

    Private Sub OnProceedClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        'limit the number of points being calculated (filesize in excel)
        If _pointCount <= 100000000 Then

            ' The bar is sized to the estimated count. WritePointFile clamps its updates in case
            ' the real number of evaluated points runs past this estimate.
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = _pointCount
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True

            ' Each writer runs synchronously. The bar is hidden again here whether the writer
            ' finishes, exits early on a range error, or catches an exception.
            If chkBetaFormat.Checked = False Then
                Call WritePointFile()

            Else
                Call GeneratePointFiles()
            End If
            ProgressBar1.Visible = False
        Else
            Dim loUserMsg As New ACIMsgBox
            loUserMsg.Display(PlotHelpers.LocalizedText.GetString("sMaxPntsExceeded"),
                              0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        End If
    End Sub

    Private Sub WritePointFile()
        Dim lnLdStp1 As Integer, lnLdStp2 As Integer
        Dim lnLoopTs2 As Single
        Dim lnSpd1 As Single, lnSpd2 As Single, lnSpd3 As Single
        Dim lnPd1 As Single, lnPd2 As Single, lnPd3 As Single
        Dim lnPs1 As Single, lnPs2 As Single, lnPs3 As Single
        Dim lnTs1_1 As Single, lnTs1_2 As Single, lnTs1_3 As Single
        Dim lnTs2_1 As Single, lnTs2_2 As Single, lnTs2_3 As Single
        Dim lnTrq1 As Single, lnTrq2 As Single, lnTrq3 As Single
        Dim lnCtrl As UnitConversion.UnitConvert
        Dim lnCurrTs(6) As Single
        Dim lbAllowUnrunables As Boolean
        Dim lnLoopTrq As Single
        Dim lnLoop As Integer
        Dim lnPointsCalculated As Integer
        Dim lnPointsSaved As Integer
        Dim nLdStepNum As Integer
        Dim lnLoopSpeed As Single, lnLoopPd As Single, lnLoopPs As Single
        Dim lnLoop3 As Integer
        Dim lnMaxAllowedBHP As Single, lnMaxAllowedTrq As Single
        Dim loUserMsg As New ACIMsgBox

        'before starting let's kill the flag.
        _cancelRequested = False

        'Filename has already been collected prior to clicking Proceed

        lnLdStp1 = cmbLoadStep1.SelectedIndex + 1
        ' Combo indexes are zero-based, while load-step numbers passed to the kernel start at 1.
        lnLdStp2 = cmbLoadStep2.SelectedIndex + 1

        'Set up units and ranges(Make sure data is only
        'goes from min to max allowed for operation); i.e. 13 to 85%
        'at first...
        With PlotHelpers.Kernel
            ' Each lower bound is raised and each upper bound lowered to the kernel's RangeInfo
            ' limits, so points are only evaluated inside the allowed operating range.
            lnSpd1 = Max(ucSpeed1.ReturnValue, .RangeInfo(1, 5))
            lnSpd2 = Min(ucSpeed2.ReturnValue, .RangeInfo(1, 6))
            lnPd1 = Max(DischargePressureMin.ReturnValue, .RangeInfo(1, 3))
            lnPd2 = Min(DischargePressureMax.ReturnValue, .RangeInfo(1, 4))
            lnPs1 = Max(SuctionPressureMin.ReturnValue, .RangeInfo(1, 1))
            lnPs2 = Min(SuctionPressureMax.ReturnValue, .RangeInfo(1, 2))
            lnTs1_1 = Max(Stage1TempMin.ReturnValue, .RangeInfo(1, 11))
            lnTs1_2 = Min(Stage1TempMax.ReturnValue, .RangeInfo(1, 12))
            ' A single-stage machine gets a 0 to 0 second-stage range, so its loop runs exactly
            ' once.
            If .NumberOfStages > 1 Then
                lnTs2_1 = Max(SeriesConverter21.ReturnValue, .RangeInfo(2, 11))
                lnTs2_2 = Min(ucTs2_2.ReturnValue, .RangeInfo(2, 12))
            Else
                lnTs2_1 = 0
                lnTs2_2 = 0
            End If
            ' The torque limits are multiplied by 100 to match the scale of the torque inputs. The
            ' loop divides by 100 again before setting the frame torque.
            lnTrq1 = Max(ucMinTorque.ReturnValue, .RangeInfo(2, 7) * 100)
            lnTrq2 = Min(ucMaxTorque.ReturnValue, .RangeInfo(2, 8) * 100)


            ' These checks run in order. Suction minimum above discharge maximum is reported
            ' first, because in that case no Ps <= Pd pair can exist at all.
            If lnPs1 > lnPd2 Then
                'can't build a file...
                loUserMsg.Display("No operating pressure ranges to consider! Perhaps your Ps and Pd values backwards.",
                                  0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Exit Sub
            ElseIf (lnPs1 > lnPs2) Then
                loUserMsg.Display("No valid Suction Pressure range to review!",
                              0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Exit Sub
            ElseIf (lnPd1 > lnPd2) Then
                loUserMsg.Display("No valid Discharge Pressure range to review!",
                              0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Exit Sub
            End If
            ' The current setting is saved so that both the success path and the Catch block can
            ' restore it after the run forces it off.
            lbAllowUnrunables = .ACI_AllowUnrunables()

            .ACI_SetAllowUnrunables(False) 'no unrunables for parents.

            lnSpd3 = ucSpeed3.ReturnValue
            lnPd3 = DischargePressureStep.ReturnValue
            lnPs3 = SuctionPressureStep.ReturnValue
            lnTs1_3 = Stage1TempStep.ReturnValue
            lnTs2_3 = ucTs2_3.ReturnValue
            lnTrq3 = ucTorqueInc.ReturnValue

            ' A step of zero or less is replaced by the full span, so the loop visits only the
            ' minimum and the maximum. For example, Pd 100 to 200 with step 0 evaluates 100 and
            ' 200.
            If lnSpd3 <= 0 Then lnSpd3 = lnSpd2 - lnSpd1
            If lnPd3 <= 0 Then lnPd3 = lnPd2 - lnPd1
            If lnPs3 <= 0 Then lnPs3 = lnPs2 - lnPs1
            If lnTs1_3 <= 0 Then lnTs1_3 = lnTs1_2 - lnTs1_1
            If lnTs2_3 <= 0 Then lnTs2_3 = lnTs2_2 - lnTs2_1
            If lnTrq3 <= 0 Then lnTrq3 = lnTrq2 - lnTrq1

            ' When the span is also zero (min equals max), the step becomes 1 so that the For loop
            ' runs exactly once. A Step of 0 would keep the loop variable from ever passing its
            ' end.
            If lnSpd3 <= 0 Then lnSpd3 = 1
            If lnPd3 <= 0 Then lnPd3 = 1
            If lnPs3 <= 0 Then lnPs3 = 1
            If lnTs1_3 <= 0 Then lnTs1_3 = 1
            If lnTs2_3 <= 0 Then lnTs2_3 = 1
            If lnTrq3 <= 0 Then lnTrq3 = 1

            'now build a data array for all conditions being read:
            For lnLoop = 3 To 6
                ' Stages 3 to 6 take fixed temperatures from the controls named ucTs3 to ucTs6.
                ' Elements 1 and 2 of lnCurrTs are driven by the loops below, and element 0 is not
                ' used.
                lnCtrl = CType(PlotHelpers.FindControlByName(Me, "ucTs" & lnLoop), UnitConversion.UnitConvert)
                lnCurrTs(lnLoop) = lnCtrl.ReturnValue
            Next

            Me.Cursor = Cursors.WaitCursor
            lnPointsCalculated = 0
            ProgressBar1.Value = lnPointsCalculated

            ' DoEvents lets the wait cursor and the progress bar reset paint before the long loop
            ' starts.
            System.Windows.Forms.Application.DoEvents()

            Try

                ' The old file is deleted first because FileMode.OpenOrCreate does not truncate.
                ' Without the delete, a shorter new output would leave the old file's trailing
                ' bytes in place.
                If File.Exists(_outputFilePath) Then
                    File.Delete(_outputFilePath)
                End If

                Using swCSVFile2 As StreamWriter = New StreamWriter(File.Open(_outputFilePath, FileMode.OpenOrCreate, FileAccess.Write))

                    ' The selection summary is written as the first line of the CSV, ahead of any
                    ' data rows.
                    swCSVFile2.WriteLine(BuildSelectionText())
                    lblCount.Text = "Calculating " + Format(_pointCount, "###,###,##0") + " points. (" + Format(_cellsPerPoint * _pointCount, "###,###,##0") + " cells of data)"
                    System.Windows.Forms.Application.DoEvents()

                    'now lets begin the loops
                    '
                    For lnLoopTrq = lnTrq1 To lnTrq2 Step lnTrq3
                        ' The frame torque is set once for each torque value, outside all inner
                        ' loops, so every inner combination is evaluated at that torque.
                        .ACI_SetFrameRatedTorque(lnLoopTrq / 100)

                        'Now need to do the Tcd (or maybe Tc1) loops
                        '
                        For lnLoopTs2 = lnTs2_1 To lnTs2_2 Step lnTs2_3
                            ' lnCurrTs(2) is also what the per-point loop below applies to stage
                            ' 2.
                            lnCurrTs(2) = lnLoopTs2

                            'now need to do the Tsuction loops
                            '
                            For lnCurrTs(1) = lnTs1_1 To lnTs1_2 Step lnTs1_3
                                ' Each stage's suction temperature is written to the database
                                ' before any load step is evaluated at this temperature
                                ' combination.
                                For lnLoop3 = 1 To .NumberOfStages

                                    .ACI_SetStageDataBaseTs(lnLoop3, lnCurrTs(lnLoop3))

                                Next

                                'Load step loop
                                For nLdStepNum = lnLdStp1 To lnLdStp2

                                    ' Inactive load steps are skipped entirely and add nothing to
                                    ' lnPointsCalculated.
                                    If .ACI_LoadStepActive(nLdStepNum) Then
                                        'Speed Loop
                                        For lnLoopSpeed = lnSpd1 To lnSpd2 Step lnSpd3
                                            ' Changing speed resets the frame's maximum allowed
                                            ' BHP for that speed before any pressure is evaluated.
                                            .ACI_ChangeSpeed(lnLoopSpeed)
                                            Call .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(lnLoopSpeed))
                                            lnMaxAllowedBHP = (.ACI_FrameMaxAllowedBHP() * PlotHelpers.SafetyFactor)
                                            lnMaxAllowedTrq = (.ACI_FrameMaxAllowedBHP()) * .RangeInfo(1, 7) / (.TorqueLimit * 0.01)

                                            'Discharge Pressure Loop
                                            For lnLoopPd = lnPd1 To lnPd2 Step lnPd3
                                                'Suction Pressure Loop
                                                For lnLoopPs = lnPs1 To lnPs2 Step lnPs3
                                                    ' Only pairs with Ps <= Pd are evaluated and
                                                    ' counted. The real number of points can therefore
                                                    ' fall below _pointCount, which multiplied the full
                                                    ' Pd and Ps ranges.
                                                    If lnLoopPs <= lnLoopPd Then

                                                        ' In automation mode, the Ps and Pd values are
                                                        ' pushed into MainForm and MainForm.ApplyLoadStep
                                                        ' performs the evaluation instead of the direct
                                                        ' kernel calls below.
                                                        If chkAutomationItems.Checked Then
                                                            'Load the Auto Items Screen with Ps and Pd values
                                                            MainForm.ucOptCond0.ReturnValue = lnLoopPs
                                                            MainForm.ucOptCond1.ReturnValue = lnLoopPd

                                                            Call MainForm.ApplyLoadStep(nLdStepNum)

                                                        Else
                                                            'no error codes.
                                                            .ACI_SetErrorsFound(0)
                                                            ' The order matters here: clearances are applied for
                                                            ' the load step, then the stage-1 temperature and
                                                            ' pressures are set, then the load step's pressures
                                                            ' are applied, and after that the remaining stages
                                                            ' are set.
                                                            .ACI_ImplementLoadStepClrs(nLdStepNum)

                                                            .ACI_ChangeOperatingConditionsTs1Ps1PdN(lnCurrTs(1), lnLoopPs, lnLoopPd)

                                                            .ACI_ImplementLoadStepPressures(nLdStepNum)

                                                            'Loop for all remaining stages Ts 2-n
                                                            '
                                                            .ACI_SetStageDataBaseTs(1, lnCurrTs(1))
                                                            ' Stages 2 to n get their suction temperature
                                                            ' through ACI_ChangeSuctTempF and then have it
                                                            ' stored in the database, which keeps both in step.
                                                            For lnLoop3 = 2 To .NumberOfStages

                                                                .ACI_ChangeSuctTempF(lnCurrTs(lnLoop3), lnLoop3, True)
                                                                .ACI_SetStageDataBaseTs(lnLoop3, lnCurrTs(lnLoop3))

                                                            Next

                                                            'get back to the proper speed for calculations
                                                            .ACI_ChangeSpeed(lnLoopSpeed)
                                                            ' Speed and the BHP limit are set again after the
                                                            ' condition changes, before the single-point
                                                            ' calculation runs.
                                                            Call .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(lnLoopSpeed))
                                                            lnMaxAllowedBHP = (.ACI_FrameMaxAllowedBHP() * PlotHelpers.SafetyFactor)
                                                            lnMaxAllowedTrq = (.ACI_FrameMaxAllowedBHP()) * .RangeInfo(1, 7) / (.TorqueLimit * 0.01)

                                                            'Now calculate and write data:
                                                            .ACI_CalcSinglePoint(nLdStepNum, False, True)

                                                        End If

                                                        ' A row is dropped only when suppression is ticked
                                                        ' and the 8192 bit is set in ACI_ErrorsFound.
                                                        ' Otherwise every evaluated point is written.
                                                        If (Not (chkSuppressNOGs.Checked)) Or (.ACI_ErrorsFound() And 8192UL) = 0 Then
                                                            swCSVFile2.WriteLine(BuildExportLine(nLdStepNum))
                                                            lnPointsSaved = lnPointsSaved + 1
                                                        End If

                                                        ' Every evaluated point is counted here, whether or
                                                        ' not its row was saved.
                                                        lnPointsCalculated = lnPointsCalculated + 1
                                                        ' The UI refreshes every 100 points. The DoEvents
                                                        ' call is what lets a pending user action, such as a
                                                        ' cancel, be handled during the run.
                                                        If (lnPointsCalculated Mod 100) = 0 Then
                                                            ' The bar value is capped at Maximum, because
                                                            ' evaluated points can exceed the estimate, which
                                                            ' was built from unclamped inputs and a different
                                                            ' step substitution.
                                                            If lnPointsCalculated <= ProgressBar1.Maximum Then
                                                                ProgressBar1.Value = lnPointsCalculated
                                                            Else
                                                                ProgressBar1.Value = ProgressBar1.Maximum
                                                            End If
                                                            ProgressBar1.Refresh()
                                                            System.Windows.Forms.Application.DoEvents()

                                                        End If

                                                        ' The cancel check runs after each point. The
                                                        ' matching checks after each enclosing Next then
                                                        ' unwind the loops one level at a time.
                                                        If _cancelRequested Then
                                                            Exit For
                                                        End If

                                                    End If

                                                Next lnLoopPs

                                                If _cancelRequested Then
                                                    Exit For
                                                End If

                                            Next lnLoopPd

                                            If _cancelRequested Then
                                                Exit For
                                            End If

                                        Next lnLoopSpeed
                                    End If

                                    If _cancelRequested Then
                                        Exit For
                                    End If

                                Next

                                If _cancelRequested Then
                                    Exit For
                                End If

                            Next lnCurrTs(1)

                            If _cancelRequested Then
                                Exit For
                            End If

                        Next lnLoopTs2

                        If _cancelRequested Then
                            Exit For
                        End If
                    Next lnLoopTrq

                End Using
                ' Reached after the Using block has closed the file, whether the run finished or
                ' was cancelled.
                ProgressBar1.Value = ProgressBar1.Maximum

                Me.Cursor = Cursors.Default

                'restore unrunables flag:
                Call .ACI_SetAllowUnrunables(lbAllowUnrunables)

                ' A cancelled run reports how far it got. A finished run reports the estimated
                ' total alongside the number of rows actually saved.
                If _cancelRequested Then
                    lblCount.Text = "User halted calculations. " + Format(lnPointsCalculated, "###,###,##0") + " out of " + Format(_pointCount, "###,###,##0") + " points reviewed."
                Else
                    lblCount.Text = Format(_pointCount, "###,###,##0") + " points reviewed, " + Format(lnPointsSaved, "###,###,##0") + " valid points saved."
                End If
                ProgressBar1.Visible = False
            Catch exp As Exception
                Me.Cursor = Cursors.Default

                'restore unrunables flag:
                Call .ACI_SetAllowUnrunables(lbAllowUnrunables)

                loUserMsg.Display("Failed to write to file. Message: " + exp.Message,
                                  0, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End Try
        End With
    End Sub
End Class
