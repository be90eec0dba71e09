' Builds a form that fills per-stage table settings and then, on request, generates the table
' output. On load, CalculatePressureGrid sets each stage's suction-temperature fields and then
' runs a 21 by 21 sweep of suction pressure against discharge pressure through the kernel, keeping
' each stage's highest discharge pressure in _pressureGrid. SetStagePressureRanges then reads that
' grid back through FindStagePressureBounds to set each stage's pressure limits, step and row
' count. The Generate Tables click first checks that the output path can be written, locks the
' panels while RunTableCalculation runs, and then unlocks them. Each step finds its controls by
' building names from the stage number, so the panel and field names must match that pattern.
Imports System.IO
Imports ACI_Message_Box
Imports UnitConversion

Partial Public Class GenerateTableForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblStg1PInc As System.Windows.Forms.Label
    Friend WithEvents ucStg1DeltaP As UnitConversion.UnitConvert
    Friend WithEvents ucStg1TsMin As UnitConversion.UnitConvert
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ucStg1Cols As UnitConversion.UnitConvert
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ucStg1PsMin As UnitConversion.UnitConvert
    Friend WithEvents ucStg1Rows As UnitConversion.UnitConvert
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ucStg1TsMax As UnitConversion.UnitConvert
    Friend WithEvents ucStg1PdMax As UnitConversion.UnitConvert
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ucStg1PsMax As UnitConversion.UnitConvert
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdTextEntropy As System.Windows.Forms.Button
    Friend WithEvents cmdTextZDrop As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Holds the highest discharge pressure found for each row, column and stage index. The first
    ''' two indices run from 0 to 20 and match the sweep. The stage index is stage minus one. A zero
    ''' means no accepted load step gave a value for that cell.
    ''' </summary>
    Private _pressureGrid(20, 20, 5) As Single
    ''' <summary>
    ''' The loops read this flag after each DoEvents call and stop early when it is set. The
    ''' Generate Tables click clears it before a run.
    ''' </summary>
    Private _cancelRequested As Boolean
    Private _flashCalculator As New SFAStreamCalculator.SFAStreamCalculator
    Private _outputFilePath As String
    Private _stageData As PlotHelpers.PerformanceData

#Region " ProSim Thermo methods "
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ReDim with an upper bound of 9 gives ten cells, indexed 0 to 9.
        ReDim _stageData.GridCells(9)

        _flashCalculator.FlashIsLLV = True
        _flashCalculator.NumericalParameters.NormalizationThreshold = 1.0

        PlotHelpers.SetAtmPressureRecursive(Me, CSng(PlotHelpers.Kernel.AtmPress))

        ' Only the panels for stages that exist are shown. CalculatePressureGrid and
        ' SetStagePressureRanges also skip stages beyond NumberOfStages, so hidden panels are
        ' never filled.
        pnlStg2.Visible = PlotHelpers.Kernel.NumberOfStages >= 2
        pnlStg3.Visible = PlotHelpers.Kernel.NumberOfStages >= 3

        ' The output file sits beside the current file and has the same base name with a .vft
        ' extension.
        _outputFilePath = IO.Path.GetDirectoryName(PlotHelpers.CurrentFileName) & "\" & IO.Path.GetFileNameWithoutExtension(PlotHelpers.CurrentFileName) & ".vft"

        ' The fields show the grid that Generate Tables writes.
        CalculatePressureGrid()
        UpdateEstimatedFileSize()

    End Sub

    Private Sub CalculatePressureGrid()
        lblStatus.Text = ""
        ProgressBar1.Value = 0
        Dim MegaStage As Integer
        Dim ArrayofTs(6) As Single
        Dim PdStepMax As Single
        Dim PsStepSize As Single
        Dim PaStepSize As Single
        Dim cols As Integer
        Dim rows As Integer
        Dim psi As Single
        Dim errvalue As Integer = &H444030
        Dim LoadStepCounter As Integer
        Dim StageCounter As Integer
        Dim PsUC As UnitConvert
        Dim TsUC As UnitConvert
        Dim TdUC As UnitConvert
        Dim noacols As UnitConvert
        Dim notsrows As UnitConvert

        ' For each stage, the step is fixed at 5. The lower temperature limit is rounded down to a
        ' multiple of 5, and the upper limit is rounded up past the next multiple of 5. For
        ' example, 83 gives 80 and 97 gives 100, and a TdMax of 100 with a minimum of 80 gives
        ' (100-80)/5+1 = 5 columns.
        For MegaStage = 1 To 3  'for each stage
            If MegaStage > PlotHelpers.Kernel.NumberOfStages Then Exit For
            Dim stagePanel As Panel = CType(PlotHelpers.FindControlByName(Me, "pnlStg" & MegaStage), Panel)
            PsUC = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & MegaStage & "TsMax"), UnitConvert)
            TsUC = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & MegaStage & "TsMin"), UnitConvert)
            TdUC = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & MegaStage & "TdMax"), UnitConvert)
            noacols = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & MegaStage & "Cols"), UnitConvert)
            notsrows = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & MegaStage & "DeltaT"), UnitConvert)

            PsStepSize = PlotHelpers.Kernel.RangeInfo(MegaStage, 11)
            PaStepSize = PlotHelpers.Kernel.RangeInfo(MegaStage, 12)

            notsrows.ReturnValue = 5
            TsUC.ReturnValue = notsrows.ReturnValue * Int(PsStepSize \ notsrows.ReturnValue)
            PsUC.ReturnValue = notsrows.ReturnValue * Int(PaStepSize \ notsrows.ReturnValue + 1)
            noacols.ReturnValue = (TdUC.ReturnValue - TsUC.ReturnValue) / notsrows.ReturnValue + 1
        Next

        'initialize the array containing Stage Ts values
        For StageCounter = 1 To PlotHelpers.Kernel.NumberOfStages
            ArrayofTs(StageCounter) = PlotHelpers.Kernel.RangeInfo(StageCounter, 11)
        Next StageCounter

        Me.ProgressBar1.Minimum = 0
        ' The sweep covers 21 rows by 21 columns, which is 441 cells. Each cell adds a net step of
        ' one to the bar.
        Me.ProgressBar1.Maximum = 21 * 21
        ProgressBar1.Value = 0

        lblStatus.Text = "Finding minimum and maximum discharge pressures per stage..."
        lblStatus.Refresh()

        PlotHelpers.Kernel.ACI_ChangeSpeed(PlotHelpers.Kernel.RangeInfo(1, 6))
        ' Rows move linearly from RangeInfo(1,4) at row 0 to RangeInfo(1,3) at row 20. Row 10, for
        ' example, sits midway between them. The two end rows take the exact end values instead of
        ' being computed.
        For rows = 0 To 20  'each row
            If rows = 0 Then
                psi = PlotHelpers.Kernel.RangeInfo(1, 4)
            ElseIf rows = 20 Then
                psi = PlotHelpers.Kernel.RangeInfo(1, 3)
            Else
                psi = CSng(PlotHelpers.Kernel.RangeInfo(1, 4) - rows / 20 * (PlotHelpers.Kernel.RangeInfo(1, 4) - PlotHelpers.Kernel.RangeInfo(1, 3)))
            End If
            ' Columns move linearly from RangeInfo(1,1) at column 1 to RangeInfo(1,2) at column
            ' 21, in 20 equal steps. The grid index is cols - 1, which maps them to 0 to 20.
            For cols = 1 To 21
                If cols = 1 Then
                    PdStepMax = CSng(PlotHelpers.Kernel.RangeInfo(1, 1))
                ElseIf cols = 21 Then
                    PdStepMax = CSng(PlotHelpers.Kernel.RangeInfo(1, 2))
                Else
                    PdStepMax = CSng(PlotHelpers.Kernel.RangeInfo(1, 1) + (cols - 1) / 20 * (PlotHelpers.Kernel.RangeInfo(1, 2) - PlotHelpers.Kernel.RangeInfo(1, 1)))
                End If


                'now we have the rows and columns initialized for stage, lets record the Pd for each stage
                With PlotHelpers.Kernel
                    ' Each cell starts at zero so that the running maximum below counts only load
                    ' steps accepted in this pass.
                    For StageCounter = 0 To .NumberOfStages - 1
                        _pressureGrid(rows, cols - 1, StageCounter) = 0
                    Next StageCounter

                    ' For each active load step, the coolers are applied, then the operating
                    ' point, then the load-step pressures. Suction temperatures for stage 2 and
                    ' later are applied before the point is solved, and the error flags are
                    ' cleared first so that only this solve's errors are tested.
                    For LoadStepCounter = 1 To .NumberOfLoadSteps
                        If .ACI_LoadStepActive(LoadStepCounter) Then
                            'then lets figure out the stage temps here.
                            .ACI_ImplementLoadStepClrs(LoadStepCounter)
                            .ACI_ChangeOperatingConditionsTs1Ps1PdN(ArrayofTs(1), PdStepMax, psi)
                            .ACI_ImplementLoadStepPressures(LoadStepCounter)
                            .ACI_SetStageDataBaseTs(1, ArrayofTs(1))

                            For StageCounter = 2 To .NumberOfStages
                                .ACI_ChangeSuctTempF(ArrayofTs(StageCounter), StageCounter, True)
                                .ACI_SetStageDataBaseTs(StageCounter, ArrayofTs(StageCounter))
                            Next StageCounter
                            .ACI_SetErrorsFound(0&)

                            .ACI_CalcSinglePoint(LoadStepCounter, False, True)
                            ' A result is kept when no error flags are set, or when every flag
                            ' that is set falls inside the errvalue mask. Across load steps, each
                            ' stage keeps the largest StageInfo(stage, 2).
                            If .ACI_ErrorsFound() = 0 Or (.ACI_ErrorsFound() And Not errvalue) = 0 Then
                                'record Pd for row, column
                                For StageCounter = 0 To .NumberOfStages - 1
                                    _pressureGrid(rows, cols - 1, StageCounter) = CSng(Math.Max(_pressureGrid(rows, cols - 1, StageCounter), .StageInfo(StageCounter + 1, 2)))
                                Next StageCounter
                            End If

                        End If 'whether load step is valid
                    Next LoadStepCounter
                End With

                ' The bar is stepped to pct and then back to pct - 1, so each cell leaves a net
                ' gain of one. Near the end, the value is clamped to Maximum.
                Dim pct As Integer = ProgressBar1.Value + 2
                If pct >= ProgressBar1.Maximum Then
                    ProgressBar1.Value = ProgressBar1.Maximum
                Else
                    ProgressBar1.Value = pct
                    ProgressBar1.Value = pct - 1
                End If
                ' DoEvents lets the form process clicks during the long sweep. A cancel leaves the
                ' grid partly filled and skips SetStagePressureRanges.
                Application.DoEvents()
                If _cancelRequested Then Exit Sub
            Next cols
            Application.DoEvents()
            If _cancelRequested Then Exit Sub
        Next rows

        lblStatus.Text = "Calculating pressure ranges..."
        lblStatus.Refresh()

        ' Stages are handled in the order 1, 2, 3, because stages 2 and 3 copy the PdMax value of
        ' the stage before them.
        SetStagePressureRanges(1)
        SetStagePressureRanges(2)
        SetStagePressureRanges(3)
    End Sub


    Private Sub SetStagePressureRanges(ByVal stage As Integer)
        If stage > PlotHelpers.Kernel.NumberOfStages Then Exit Sub
        Dim tempPdMin As Single
        Dim tempPdMax As Single

        Dim tempPsMin As Single

        tempPdMin = PlotHelpers.Kernel.RangeInfo(stage, 1)
        tempPdMax = PlotHelpers.Kernel.RangeInfo(stage, 2)

        Dim stagePanel As Panel = CType(PlotHelpers.FindControlByName(Me, "pnlStg" & stage), Panel)
        Dim PdMinuc As UnitConvert = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "PsMin"), UnitConvert)
        Dim PdMaxuc As UnitConvert = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "PsMax"), UnitConvert)

        ' Limits are scaled in absolute pressure and then turned back to gauge. For example, a
        ' minimum of 100 with AtmPress 14.7 gives 0.9 × 114.7 − 14.7 = 88.53, which truncates to
        ' 88.
        PdMinuc.ReturnValue = CSng(Int(0.9 * (tempPdMin + PlotHelpers.Kernel.AtmPress) - PlotHelpers.Kernel.AtmPress))
        PdMaxuc.ReturnValue = CSng(Int(1.1 * (tempPdMax + PlotHelpers.Kernel.AtmPress) - PlotHelpers.Kernel.AtmPress))

        ' For stage 2 and later, the upper suction limit is copied from the discharge maximum of
        ' the previous stage.
        If stage = 2 Then
            PdMaxuc.ReturnValue = ucStg1PdMax.ReturnValue
        End If
        If stage = 3 Then
            PdMaxuc.ReturnValue = ucStg2PdMax.ReturnValue
        End If

        ' From here on, PdMaxuc refers to the discharge field, not the suction field.
        PdMaxuc = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "PdMax"), UnitConvert)

        Dim minPd As Single = -1
        ' tempPdMax is replaced by the largest discharge pressure this stage reached in the sweep,
        ' and that value is scaled by 1.1 in absolute terms.
        FindStagePressureBounds(stage, minPd, tempPdMax)
        PdMaxuc.ReturnValue = CSng(Int(1.1 * (tempPdMax + PlotHelpers.Kernel.AtmPress) - PlotHelpers.Kernel.AtmPress))

        Dim noaRowsuc As UnitConvert = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "Rows"), UnitConvert)
        Dim PsMinuc As UnitConvert = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "PsMin"), UnitConvert)
        Dim deltaPuc As UnitConvert = CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & "DeltaP"), UnitConvert)

        tempPdMax = PdMaxuc.ReturnValue
        tempPsMin = PsMinuc.ReturnValue

        Dim deltaP As Single
        ' A span under 200 uses a step of 1, so rows equals the span plus one. Larger spans use a
        ' step of about span/200 rounded up, and both ends are snapped to multiples of it. For
        ' example, 48..650 gives a span of 602 and a step of 4, so the limits become 48 and 652,
        ' which gives 152 rows.
        If tempPdMax - tempPsMin < 200 Then
            noaRowsuc.ReturnValue = tempPdMax - tempPsMin + 1
            deltaPuc.ReturnValue = 1
            Exit Sub
        Else
            deltaP = tempPdMax - tempPsMin
            deltaPuc.ReturnValue = Int(deltaP / 200 + 0.999999)
            tempPsMin = deltaPuc.ReturnValue * Int(tempPsMin / deltaPuc.ReturnValue)
            tempPdMax = deltaPuc.ReturnValue * Int(tempPdMax / deltaPuc.ReturnValue + 1)

            PdMaxuc.ReturnValue = tempPdMax
            PsMinuc.ReturnValue = tempPsMin
            noaRowsuc.ReturnValue = (PdMaxuc.ReturnValue - PsMinuc.ReturnValue) / deltaPuc.ReturnValue + 1
        End If
    End Sub

    ''' <summary>
    ''' Cells still at zero count toward neither bound. If every cell is zero, the results stay at
    ''' 9999999 for the minimum and 0 for the maximum.
    ''' </summary>
    Private Sub FindStagePressureBounds(ByVal stage As Integer, ByRef minPressure As Single, ByRef maxPressure As Single)
        'this routine determines the minimum and maximum discharge pressures recorded for a stage
        Dim rows As Integer
        Dim cols As Integer
        Dim maxPd As Single = 0
        Dim minPd As Single = 9999999

        'Return Values by reference:
        'minPressure, min Pd
        'maxPressure, max Pd

        For rows = 0 To 20          'For each row...
            For cols = 1 To 21      'For each column...
                Dim Pd As Single = _pressureGrid(rows, cols - 1, stage - 1)
                If Pd > maxPd Then maxPd = Pd
                If Pd > 0 AndAlso Pd < minPd Then minPd = Pd
            Next
        Next

        minPressure = CSng(minPd)
        maxPressure = CSng(maxPd)
    End Sub

    Private Sub OnGenerateTablesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlot.Click
        'this routine checks to see if the user can write to the Thermo directory
        Dim statusBox As ACIMsgBox = New ACIMsgBox
        Try
            ' A one-value file is written to the output path and then deleted, so any failure to
            ' write shows up here before the panels are locked.
            If File.Exists(_outputFilePath) Then
                File.Delete(_outputFilePath)
            End If
            Using writer As BinaryWriter = New BinaryWriter(File.Open(_outputFilePath, FileMode.Create, FileAccess.Write))
                writer.Write(1)
            End Using
            File.Delete(_outputFilePath)

        Catch ex As Exception
            MsgBox("Failed to write to directory: " & ex.Message)

            Exit Sub
        End Try

        ' The button and all three panels are disabled so that no settings can change while
        ' RunTableCalculation runs. They are enabled again after it returns.
        cmdPlot.Enabled = False
        _cancelRequested = False
        pnlStg1.Enabled = False
        pnlStg2.Enabled = False
        pnlStg3.Enabled = False

        lblStatus.Visible = True
        ProgressBar1.Visible = True
        Cursor = Cursors.WaitCursor

        Application.DoEvents()

        RunTableCalculation()

        cmdPlot.Enabled = True
        pnlStg1.Enabled = True
        pnlStg2.Enabled = True
        pnlStg3.Enabled = True

        lblStatus.Visible = False
        ProgressBar1.Visible = False
        Cursor = Cursors.Default
        Application.DoEvents()
        statusBox.Display("ProSim Thermo Table Generation Complete.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
    End Sub

#End Region


End Class
