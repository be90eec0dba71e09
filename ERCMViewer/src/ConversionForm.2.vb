' Sweeps stage 1 suction temperature, each active load step in the chosen range, and discharge and
' suction pressure, and writes one plain text file per pressure pair whose suction pressure is not
' above its discharge pressure. Within each file, a speed sweep at that operating point produces a
' success percentage, followed by per-cylinder values from a final calculation. WriteHeader,
' WriteCylinderData and WriteGasComposition each write a fixed number of lines read from
' PlotHelpers.Kernel, so every file has the same line layout. GetGasFraction picks which gas
' analysis index to read. All calculation goes through the shared kernel, whose clearances,
' pressures, temperatures and speed must be set in a fixed order before each ACI_CalcSinglePoint.
Imports System.IO

Partial Public Class ConversionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level accumulator: it counts passing speeds during a sweep and then holds that count as
    ''' a percentage, so after a run it keeps the value of the last file written.
    ''' </summary>
    Dim _successRate As Single

    ''' <summary>
    ''' Reads the ranges from the form's controls, clamps them to the kernel's limits and runs the
    ''' nested sweeps. It reads _pointCount and _cellsPerPoint, which it does not set, for the
    ''' status text. It resets _cancelRequested at the start and checks it after each speed, file
    ''' and loop level.
    ''' </summary>
    Private Sub GeneratePointFiles()
        Dim LSMin As Integer
        Dim LSMax As Integer

        Dim sPressureTypeFileNameAppend As String
        Dim i As Integer
        Dim k As Integer
        Dim SpeedMin As Single
        Dim SpeedMax As Single
        Dim SpeedInc As Single
        Dim PdMin As Single
        Dim PdMax As Single
        Dim PdInc As Single
        Dim PsMin As Single
        Dim PsMax As Single
        Dim PsInc As Single

        Dim TsMin As Single
        Dim TsMax As Single
        Dim TsInc As Single

        Dim Ts(6) As Single
        Dim f As Single
        Dim ucTemp As UnitConversion.UnitConvert
        Dim Point As Integer
        Dim PointBelowMAWP As Single
        Dim j As Integer
        Dim Speed As Single
        Dim Pd As Single
        Dim Ps As Single
        Dim LoadStepCounter As Integer


        Dim AlreadyUnrunable As Boolean

        Dim ACIMsgBox As New ACI_Message_Box.ACIMsgBox
        Me._cancelRequested = False


        ' Example: if both combos have index 0, only load step 1 is processed.
        LSMin = Me.cmbLoadStep1.SelectedIndex + 1  'in the procedure we start indexing loadsteps @ 1. So C# Combobox index needs to be increased
        LSMax = Me.cmbLoadStep2.SelectedIndex + 1


        With PlotHelpers.Kernel

            ' Each user range is narrowed to the kernel's RangeInfo limits. Example: a user speed
            ' range of 800 to 1400 with limits of 900 to 1200 gives 900 to 1200.
            SpeedMin = Math.Max(Me.ucSpeed1.ReturnValue, .RangeInfo(1, 5))
            SpeedMax = Math.Min(Me.ucSpeed2.ReturnValue, .RangeInfo(1, 6))

            PdMin = Math.Max(Me.DischargePressureMin.ReturnValue, .RangeInfo(1, 3))
            PdMax = Math.Min(Me.DischargePressureMax.ReturnValue, .RangeInfo(1, 4))

            PsMin = Math.Max(Me.SuctionPressureMin.ReturnValue, .RangeInfo(1, 1))
            PsMax = Math.Min(Me.SuctionPressureMax.ReturnValue, .RangeInfo(1, 2))

            TsMin = Math.Max(Me.Stage1TempMin.ReturnValue, .RangeInfo(1, 11))
            TsMax = Math.Min(Me.Stage1TempMax.ReturnValue, .RangeInfo(1, 12))

            ' Files are only written when Ps <= Pd, so a PsMin above PdMax leaves no pair to
            ' calculate. These checks return before the unrunable setting is changed, so there is
            ' nothing to restore. No such check is made for the temperature range: a TsMin above
            ' TsMax simply runs the outer loop zero times.
            If PsMin > PdMax Then
                ACIMsgBox.Display("No operating pressure ranges to consider! Perhaps your Ps and Pd values backwards.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Return
            End If

            If PsMin > PsMax Then
                ACIMsgBox.Display("No valid Suction Pressure range to review!", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Return
            End If

            If PdMin > PdMax Then
                ACIMsgBox.Display("No valid Discharge Pressure range to review!", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                Return
            End If

            AlreadyUnrunable = .ACI_AllowUnrunables()  'this forces the calculation to be performed even if cylinder throws are unrunable! a couple have requested this because we should at least be able to see what is happening!

            ' The earlier value saved in AlreadyUnrunable is put back on both the normal path and
            ' the exception path.
            .ACI_SetAllowUnrunables(True)


            SpeedInc = Me.ucSpeed3.ReturnValue
            PdInc = Me.DischargePressureStep.ReturnValue
            PsInc = Me.SuctionPressureStep.ReturnValue
            TsInc = Me.Stage1TempStep.ReturnValue

            ' A zero or negative step becomes the whole span, so only the two ends are tried.
            ' Example: speeds 900 to 1200 with step 0 use step 300, giving 900 and 1200.
            If SpeedInc <= 0 Then
                SpeedInc = SpeedMax - SpeedMin
            End If
            If PdInc <= 0 Then
                PdInc = PdMax - PdMin
            End If
            If PsInc <= 0 Then
                PsInc = PsMax - PsMin
            End If
            If TsInc <= 0 Then
                TsInc = TsMax - TsMin
            End If

            ' This second fallback covers a span of zero or less. For example, min = max = 1000
            ' gives step 1 and a single iteration; without it the For loop would get a zero step.
            If SpeedInc <= 0 Then
                SpeedInc = 1
            End If
            If PdInc <= 0 Then
                PdInc = 1
            End If
            If PsInc <= 0 Then
                PsInc = 1
            End If
            If TsInc <= 0 Then
                TsInc = 1
            End If


            ' The suction temperatures for stages 2 to 6 come from named controls. Stage 2 uses a
            ' differently named control. Ts(1) is set later by the outer loop.
            For k = 2 To 6
                If k = 2 Then
                    ucTemp = PlotHelpers.FindControlByName(Me, "ucTs2_1")
                Else
                    ucTemp = PlotHelpers.FindControlByName(Me, "ucTs" & CStr(k))
                End If
                Ts(k) = ucTemp.ReturnValue
            Next

            Me.Cursor = Cursors.WaitCursor
            Point = 0
            Me.ProgressBar1.Value = Point
            Me.ProgressBar1.Refresh()
            ' DoEvents repaints the cursor, progress bar and label before the long loop starts.
            Me.lblCount.Text = "Calculating " & Format(_pointCount, "###,###,##0") & " points. (" & Format(_cellsPerPoint * _pointCount, "###,###,##0") & " cells of data)"
            Application.DoEvents()

            'strip the extension


            _outputFilePath = Replace(_outputFilePath, ".txt", "")

            Try

                'Now calculates

                For Ts(1) = TsMin To TsMax Step TsInc
                    ' Indexes Ts by stage number, so NumberOfStages must not exceed 6, the upper
                    ' bound of Ts.
                    For i = 1 To .NumberOfStages
                        .ACI_SetStageDataBaseTs(i, Ts(i))  'actually have to change the setting in the base datain case the data is changed during the software
                    Next


                    '************************************************************************************
                    '* LS LOOP, Calculate for load step LSMin to LSMax  *
                    '************************************************************************************

                    For LoadStepCounter = LSMin To LSMax
                        ' Inactive load steps are skipped without creating a file and without
                        ' moving the progress bar.
                        If .ACI_LoadStepActive(LoadStepCounter) Then

                            For Pd = PdMin To PdMax Step PdInc
                                For Ps = PsMin To PsMax Step PsInc

                                    If Ps <= Pd Then

                                        ' Example: Ts1 = 60, load step 2, Ps = 50, Pd = 1200 gives
                                        ' "_Ts1=060_LS=002_Ps=0050_Pd=01200.txt" appended to the
                                        ' path without ".txt". FileMode.Create overwrites any file
                                        ' of the same name.
                                        sPressureTypeFileNameAppend = "_Ts1=" + Format(Ts(1), "000") + "_LS=" + Format(LoadStepCounter, "000") + "_Ps=" + Format(Ps, "0000") + "_Pd=" + Format(Pd, "00000") + ".txt"

                                        Using sw As New StreamWriter(File.Open(_outputFilePath & sPressureTypeFileNameAppend, FileMode.Create, FileAccess.Write))

                                            '1.  Common ASME PTC 10 Initialize
                                            Call WriteHeader(sw)

                                            'Second is cylinder stuff across all load steps.
                                            Call WriteCylinderData(sw)

                                            ' This is the kernel setup order repeated before every
                                            ' calculation: load step 1 clearances, clear errors,
                                            ' the target load step's clearances, Ts1/Ps/Pd, the
                                            ' load step pressures, then the stage 2+ suction
                                            ' temperatures. This first calculation runs at
                                            ' whatever speed the kernel currently holds. Its
                                            ' results feed the gas composition and stage report
                                            ' blocks.
                                            .ACI_ImplementLoadStepClrs(1)  'these are the ones we setup the cylinders with so lets calc with these clrs
                                            .ACI_SetErrorsFound(0)

                                            .ACI_ImplementLoadStepClrs(LoadStepCounter)
                                            .ACI_ChangeOperatingConditionsTs1Ps1PdN(Ts(1), Ps, Pd)

                                            .ACI_ImplementLoadStepPressures(LoadStepCounter)
                                            For j = 2 To .NumberOfStages
                                                .ACI_ChangeSuctTempF(Ts(j), j, True)
                                            Next j

                                            .ACI_CalcSinglePoint(LoadStepCounter, False, True)

                                            Call WriteGasComposition(sw)
                                            Call WriteStageReport(sw)

                                            ' Both counters restart for each file, so the
                                            ' percentage covers only this file's speeds.
                                            _successRate = 0
                                            PointBelowMAWP = 0
                                            ' The speed sweep steps by SpeedInc. The frame BHP
                                            ' limit depends on speed, so it is reset for every
                                            ' speed.
                                            For Speed = SpeedMin To SpeedMax Step SpeedInc
                                                ' The frame BHP limit is looked up for the new speed
                                                ' before the point is calculated, because the pass
                                                ' test below compares against it.
                                                .ACI_ChangeSpeed(Speed)
                                                .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(Speed))

                                                Dim MaxBHP As Single = .ACI_FrameMaxAllowedBHP * PlotHelpers.SafetyFactor
                                                ' A cancel leaves the speed loop early. The file is
                                                ' still finished with the speeds already counted.
                                                If _cancelRequested Then Exit For
                                                .ACI_ImplementLoadStepClrs(1)  'these are the ones we setup the cylinders with so lets calc with these clrs
                                                .ACI_SetErrorsFound(0)

                                                .ACI_ImplementLoadStepClrs(LoadStepCounter)
                                                .ACI_ChangeOperatingConditionsTs1Ps1PdN(Ts(1), Ps, Pd)

                                                .ACI_ImplementLoadStepPressures(LoadStepCounter)

                                                For j = 2 To .NumberOfStages
                                                    .ACI_ChangeSuctTempF(Ts(j), j, True)
                                                Next j
                                                .ACI_CalcSinglePoint(LoadStepCounter, False, True)

                                                ' A speed passes when the error code is 0 or exactly
                                                ' &H400000, and the unit BHP is below 1.2 times the
                                                ' frame limit for that speed.
                                                If (.ACI_ErrorsFound = 0 Or .ACI_ErrorsFound = &H400000) And .ACI_SinglePointUnitBHP < .ACI_FrameMaxAllowedBHP * 1.2 Then
                                                    _successRate += 1
                                                End If
                                                ' Counts every speed tried, pass or fail; it is the
                                                ' divisor of the percentage.
                                                PointBelowMAWP += 1
                                            Next Speed

                                            If PointBelowMAWP > 0 Then
                                                ' Example: 3 passing speeds out of 4 tried give 75.
                                                _successRate = (_successRate / PointBelowMAWP) * 100

                                            Else
                                                _successRate = 0
                                            End If
                                            ' Adding 0.49 and truncating rounds to a whole number.
                                            ' 66.67 writes 67 and 66.4 writes 66, while exactly
                                            ' 66.5 writes 66.
                                            sw.WriteLine(Int(Me._successRate + 0.49))
                                            sw.WriteLine(LoadStepCounter)


                                            ' After a full speed loop Speed holds the value one
                                            ' step past the last one tried, so it is moved back to
                                            ' the last speed tried. This recalculation makes the
                                            ' cylinder values written below come from that final
                                            ' speed. A cancel is handled once the file is complete.
                                            If Speed > SpeedMax Then
                                                ' Example: 900 to 1150 step 100 tries 900, 1000 and
                                                ' 1100, and leaves Speed at 1200. Subtracting the
                                                ' step brings it back to 1100.
                                                Speed -= SpeedInc
                                            End If
                                            If Speed <> SpeedMax - 5 Then
                                                .ACI_ChangeSpeed(Speed)
                                                .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(Speed))

                                                Dim MaxBHP As Single = .ACI_FrameMaxAllowedBHP * PlotHelpers.SafetyFactor
                                                .ACI_ImplementLoadStepClrs(1)  'these are the ones we setup the cylinders with so lets calc with these clrs
                                                .ACI_SetErrorsFound(0)

                                                .ACI_ImplementLoadStepClrs(LoadStepCounter)
                                                .ACI_ChangeOperatingConditionsTs1Ps1PdN(Ts(1), Ps, Pd)

                                                .ACI_ImplementLoadStepPressures(LoadStepCounter)

                                                For j = 2 To .NumberOfStages
                                                    .ACI_ChangeSuctTempF(Ts(j), j, True)
                                                Next j
                                                .ACI_CalcSinglePoint(LoadStepCounter, False, True)

                                            End If
                                            ' Writes 12 cylinder slots of 4 lines each. Slots past
                                            ' NumberOfCylinders get four zeros, so the file length
                                            ' does not depend on the cylinder count.
                                            For j = 1 To 12
                                                If .NumberOfCylinders < j Then
                                                    sw.WriteLine(0)
                                                    sw.WriteLine(0)
                                                    sw.WriteLine(0)
                                                    sw.WriteLine(0)
                                                Else
                                                    ' A raw value of -1 divides to -0.01 and is written
                                                    ' as 0. Other values are written divided by 100.
                                                    If .HECylinderInfo(j, 10) / 100 = -0.01 Then
                                                        sw.WriteLine(0)
                                                    Else
                                                        sw.WriteLine(.HECylinderInfo(j, 10) / 100)
                                                    End If
                                                    If .CECylinderInfo(j, 10) / 100 = -0.01 Then
                                                        sw.WriteLine(0)
                                                    Else
                                                        sw.WriteLine(.CECylinderInfo(j, 10) / 100)
                                                    End If


                                                    'HE Power
                                                    f = ((.HECylinderInfo(j, 130) + .HECylinderInfo(j, 132)) * .StageInfo(.ACI_CylinderStage(j), 119) * .ACI_FrameHPAdjustment + .HECylinderInfo(j, 131) * .StageInfo(.ACI_CylinderStage(j), 119))
                                                    ' Power for one end: the sum of columns 130 and 132,
                                                    ' times the stage's StageInfo column 119, times
                                                    ' ACI_FrameHPAdjustment, plus column 131 times the
                                                    ' same stage value. Example: 10, 2 and 3 with a
                                                    ' stage value of 1 and an adjustment of 1.05 give 12
                                                    ' * 1.05 + 3 = 15.6.
                                                    sw.WriteLine(f)


                                                    'CE Power
                                                    f = ((.CECylinderInfo(j, 130) + .CECylinderInfo(j, 132)) * .StageInfo(.ACI_CylinderStage(j), 119) * .ACI_FrameHPAdjustment + .CECylinderInfo(j, 131) * .StageInfo(.ACI_CylinderStage(j), 119))

                                                    sw.WriteLine(f)
                                                End If


                                            Next
                                            ' Fifteen zero lines (837 to 851 inclusive) end the
                                            ' file.
                                            For j = 837 To 851
                                                sw.WriteLine(0)
                                            Next j

                                            Point += 1
                                            ' Point can exceed the bar's Maximum, so the value is
                                            ' clamped to avoid an out-of-range assignment.
                                            If Point <= Me.ProgressBar1.Maximum Then
                                                Me.ProgressBar1.Value = Point
                                            Else
                                                Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
                                            End If
                                            ' Queued UI messages are processed once every 20
                                            ' points, so the form stays responsive without pumping
                                            ' messages after each file.
                                            If Point Mod 20 = 0 Then
                                                Application.DoEvents()
                                            End If

                                            ' This exits the Ps loop from inside Using, so the
                                            ' writer is disposed and the file finished first. The
                                            ' checks that follow carry the cancel out through Pd,
                                            ' load step and Ts.
                                            If _cancelRequested Then Exit For
                                        End Using

                                    End If
                                Next Ps
                                If _cancelRequested Then Exit For
                            Next Pd
                            If _cancelRequested Then Exit For
                        End If
                    Next LoadStepCounter

                    If _cancelRequested Then Exit For
                Next

                ' Set to full on both the finished and the cancelled path. The label below tells
                ' the two apart.
                Me.ProgressBar1.Value = Me.ProgressBar1.Maximum

                Me.Cursor = Cursors.Default
                .ACI_SetAllowUnrunables(AlreadyUnrunable)

                If _cancelRequested Then
                    Me.lblCount.Text = "User canceled. " & Format(Point, "###,###,##0") & " out of " & Format(_pointCount, "###,###,##0") & " points reviewed."
                Else
                    Me.lblCount.Text = "All " & Format(_pointCount, "###,###,##0") & " points reviewed" & " and saved."
                End If

            Catch ex As Exception
                ' An exception from any file or kernel call ends the whole run. Files already
                ' written stay on disk, and the label keeps its "Calculating" text.
                Me.Cursor = Cursors.Default
                .ACI_SetAllowUnrunables(AlreadyUnrunable)
                ACIMsgBox.Display("Failed to write to file. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End Try
        End With


    End Sub

    ''' <summary>
    ''' Writes exactly 28 lines: 18 values, then 10 blank lines numbered 19 to 28 by the loop.
    ''' </summary>
    Private Sub WriteHeader(ByRef sw As System.IO.StreamWriter)

        Dim LoadStepCounter As Integer

        With PlotHelpers.Kernel

            sw.WriteLine(.NumberOfStages)
            sw.WriteLine(.ACI_FrameStroke)
            sw.WriteLine(.ACI_FrameConnRodLength)
            ' Only the first cylinder's non-lube factor decides the flag: below 1 writes TRUE.
            If .ACI_CylindersNonLunbeFactor(1) < 1 Then
                sw.WriteLine("TRUE")
            Else
                sw.WriteLine("FALSE")
            End If
            ' The same lower speed limit that GeneratePointFiles clamps against, not the speed
            ' used in the calculation.
            sw.WriteLine(.RangeInfo(1, 5))
            sw.WriteLine(.ACI_FrameRatedSpeed)
            sw.WriteLine(.ACI_FrameRatedBHP)
            sw.WriteLine(.UnitName)
            sw.WriteLine(.ModelFrameName)
            sw.WriteLine(.AtmPress)
            sw.WriteLine(.ACI_FrameMechEff)
            sw.WriteLine(.ACI_FrameFixedAuxLoad + .FrameFriction)

            sw.WriteLine(.ACI_FrameBasePressAbsForFlow)

            ' Converts Rankine to Fahrenheit.
            sw.WriteLine(.ACI_FrameBaseTempRForFlow - 459.67)

            ' Chooses which two throw columns to write plus a code line: OEMID 3 gives columns 15
            ' and 16 with "3". A column 22 value above 1 on throw 1 or throw 2 gives the same
            ' columns with "2". Otherwise columns 11 and 12 are written with "0".
            If (.OEMID = 3) Then
                sw.WriteLine(.ThrowInfo(1, 15))
                sw.WriteLine(.ThrowInfo(1, 16))
                sw.WriteLine("3")
            ElseIf (.ThrowInfo(1, 22) > 1 Or .ThrowInfo(2, 22) > 1) Then
                sw.WriteLine(.ThrowInfo(1, 15))
                sw.WriteLine(.ThrowInfo(1, 16))
                sw.WriteLine("2")
            Else
                sw.WriteLine(.ThrowInfo(1, 11))
                sw.WriteLine(.ThrowInfo(1, 12))
                sw.WriteLine("0")
            End If


            ' Writes Major.Minor.Revision; the Build number is left out.
            sw.WriteLine((My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision))

            For LoadStepCounter = 19 To 28
                sw.WriteLine("")
            Next


        End With

    End Sub

    ''' <summary>
    ''' Writes 10 blocks of 38 lines, one per cylinder slot. Each block is 28 values or 28 zeros,
    ''' then 10 blank lines. Cylinders beyond the tenth are not written.
    ''' </summary>
    Private Sub WriteCylinderData(ByRef sw As System.IO.StreamWriter)
        Dim i As Integer
        Dim j As Integer


        With PlotHelpers.Kernel

            For i = 1 To 10 'cyl number
                If i <= .NumberOfCylinders Then
                    sw.WriteLine(i)
                    sw.WriteLine(.ACI_CylindersThrowNum(i))
                    sw.WriteLine(.HECylinderInfo(i, 18)) 'throw
                    ' A fixed placeholder value keeps the following fields at their positions.
                    sw.WriteLine(-999999)
                    sw.WriteLine(.ACI_CylinderStage(i))
                    sw.WriteLine(.ACI_CylinderStage(i))
                    sw.WriteLine(.CECylinderInfo(i, 19))
                    sw.WriteLine(.HECylinderInfo(i, 19))

                    ' These two columns are divided by 100 here, like column 10 in the per-point
                    ' output; the other columns are written raw.
                    sw.WriteLine(.HECylinderInfo(i, 9) / 100)
                    sw.WriteLine(.CECylinderInfo(i, 9) / 100)

                    sw.WriteLine(.ACI_CylinderMechEffCyl(i))

                    sw.WriteLine(.HECylinderInfo(i, 24))
                    sw.WriteLine(.HECylinderInfo(i, 25))

                    sw.WriteLine(.CECylinderInfo(i, 25))

                    sw.WriteLine(.HECylinderInfo(i, 26))
                    sw.WriteLine(.CECylinderInfo(i, 26))

                    sw.WriteLine(.HECylinderInfo(i, 147))
                    sw.WriteLine(.CECylinderInfo(i, 147))
                    sw.WriteLine(.HECylinderInfo(i, 148))
                    sw.WriteLine(.CECylinderInfo(i, 148))

                    sw.WriteLine(.HECylinderInfo(i, 27))   'both pressures are in bar ... different units than other data
                    sw.WriteLine(.CECylinderInfo(i, 27))   'both pressures are in bar ... different units than other data
                    sw.WriteLine(.HECylinderInfo(i, 28))
                    sw.WriteLine(.CECylinderInfo(i, 28))

                    sw.WriteLine(.HECylinderInfo(i, 139))  'Variable Clearance Flag
                    sw.WriteLine(.CECylinderInfo(i, 139))  'Variable Clearance Flag

                    sw.WriteLine(.HECylinderInfo(i, 141))  'Variable Clearance 1
                    sw.WriteLine(.CECylinderInfo(i, 141))  'Variable Clearance 2

                Else
                    For j = 1 To 28
                        sw.WriteLine(0)
                    Next
                End If
                For j = 57 To 66
                    sw.WriteLine("")
                Next
            Next i


            ' Two more 38-line blank blocks give 12 blocks and 456 lines in all, matching the 12
            ' cylinder slots written after the speed sweep.
            For i = 1 To 2
                For j = 29 To 66
                    sw.WriteLine("")

                Next
            Next i

        End With
    End Sub
    ''' <summary>
    ''' Writes six blocks of 45 lines: 30 component fractions followed by 15 "0" lines. Nothing in a
    ''' block depends on i, so all six blocks are identical.
    ''' </summary>
    Private Sub WriteGasComposition(ByRef sw As System.IO.StreamWriter)
        Dim i As Integer
        Dim j As Integer




        For i = 1 To 6
            sw.WriteLine(GetGasFraction("Methane", 1, 1))
            sw.WriteLine(GetGasFraction("Ethane", 2, 4))
            sw.WriteLine(GetGasFraction("Propane", 3, 5))
            sw.WriteLine(GetGasFraction("iButane", 5, 11))
            sw.WriteLine(GetGasFraction("nButane", 4, 12))
            sw.WriteLine(GetGasFraction("iPentane", 7, 13))
            sw.WriteLine(GetGasFraction("nPentane", 6, 14))
            sw.WriteLine(GetGasFraction("Hexane", 9, 15))
            sw.WriteLine(GetGasFraction("Heptane", 10, 16))
            sw.WriteLine(GetGasFraction("Nitrogen", 26, 2))
            sw.WriteLine(GetGasFraction("HydrogenSulfide", 20, 7))
            sw.WriteLine(GetGasFraction("CarbonDioxide", 19, 3))
            'Needs conversion to mole fraction
            sw.WriteLine(GetGasFraction("Ethene", -1, -1))
            sw.WriteLine(GetGasFraction("Ethyne", -1, -1))
            sw.WriteLine(GetGasFraction("Propene", 13, -1))
            sw.WriteLine(GetGasFraction("iButene", 14, -1))
            sw.WriteLine(GetGasFraction("C2Butene", 15, -1))
            sw.WriteLine(GetGasFraction("T2Butene", -1, -1))
            sw.WriteLine(GetGasFraction("Air", 23, -1))
            sw.WriteLine(GetGasFraction("Oxygen", 25, 10))
            sw.WriteLine(GetGasFraction("Water", 32, 6))
            sw.WriteLine(GetGasFraction("Hydrogen", 24, 8))
            sw.WriteLine(GetGasFraction("Ammonia", 22, -1))
            sw.WriteLine(GetGasFraction("SulferDioxide", 21, -1))
            sw.WriteLine(GetGasFraction("CarbonMonoxide", 18, 9))
            sw.WriteLine(GetGasFraction("Helium", 28, 20))
            sw.WriteLine(GetGasFraction("Argon", 30, 21))
            sw.WriteLine(GetGasFraction("13Butadiene", -1, -1))
            sw.WriteLine(GetGasFraction("Phosgene", -1, -1))  'FSMS Database ID 31
            sw.WriteLine(GetGasFraction("Ethylene", 12, -1))
            For j = 515 To 529
                    sw.WriteLine("0")
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' GetGasInfo(0) selects the index set: 1 uses Database and 2 uses ECM, and any other value
    ''' returns 0. An index of -1 in the chosen set also returns 0. compname only labels the call
    ''' and plays no part in the lookup. Example: Nitrogen reads element 26 of analysis 1 in mode 1
    ''' and element 2 in mode 2.
    ''' </summary>
    Private Function GetGasFraction(ByVal compname As String, ByVal Database As Integer, ByVal ECM As Integer) As Single

        With PlotHelpers.Kernel

            If .GetGasInfo(0) = 1 Then
                If Database = -1 Then
                    GetGasFraction = 0
                Else
                    ' Both modes read from analysis 1; only the element index differs.
                    GetGasFraction = CSng(.ACI_GasDataGasAnalysis(1)(Database))
                End If
            ElseIf .GetGasInfo(0) = 2 Then
                If ECM = -1 Then
                    GetGasFraction = 0
                Else
                    GetGasFraction = CSng(.ACI_GasDataGasAnalysis(1)(ECM))
                End If
            Else
                GetGasFraction = 0

            End If

        End With
    End Function

End Class
