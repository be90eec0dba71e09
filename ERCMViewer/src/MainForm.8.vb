' Loads operating conditions and pressure-drop tables from text files into the shared
' PlotHelpers.Kernel and into the form's unit-conversion controls. LoadSupportFile reads one
' fixed-width line that starts with "eRCM:". It puts each field into a control and checks it
' against the kernel's RangeInfo limits, then shows a single warning, deletes the file and
' refreshes the visible conditions. LoadPressureDropData reads a companion "cd" file line by line
' and sets the speed, clearance, pressure and eight pressure-drop entries for each stage in the
' kernel. GetSingleCylinderThrow gives a zero-based throw index for a lone first-stage COPAC
' cylinder, or -1.
Imports System.IO

Imports ACI_Message_Box
Imports eRCM_Kernel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of ucPerfVarDevice controls read from the support line, named ucPerfVarDevice1 to
    ''' ucPerfVarDevice10, each taking a 4-character field.
    ''' </summary>
    Private Const ColumnPadding As Integer = 10

    ''' <summary>
    ''' Only a file whose first line starts with "eRCM:" is applied and deleted. Any other file is
    ''' left untouched and nothing changes.
    ''' </summary>
    Private Sub LoadSupportFile(supportFileName As String)

        Dim strInputFile As String
        Dim Problem As Boolean
        Dim val As Single

        Try
            ' Only the first line is read, and the reader is closed before parsing so that the
            ' file can be deleted at the end.
            Using Reader As New StreamReader(File.Open(supportFileName, FileMode.Open, FileAccess.Read, FileShare.Read))
                strInputFile = Reader.ReadLine
            End Using

            If Strings.Left(strInputFile, 5) = "eRCM:" Then
                Dim ErcmLimits As eRCM_KernelControl = PlotHelpers.Kernel
                ' Once the prefix is removed, field positions are 1-based within the payload:
                ' 7-character fields start at 1, 8, 15, 22 and 29.
                strInputFile = Mid(strInputFile, 6)

                val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 1, 7))
                ' Columns 1 and 2 of RangeInfo row 1 are the low and high bounds for this field.
                ' Problem is combined with Or, so one out-of-range field is enough to trigger the
                ' warning.
                Problem = (val < ErcmLimits.RangeInfo(1, 1) Or val > ErcmLimits.RangeInfo(1, 2))
                ucOptCond0.ReturnValue = val

                val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 8, 7))
                Problem = Problem Or (val < ErcmLimits.RangeInfo(1, 3) Or val > ErcmLimits.RangeInfo(1, 4))
                ucOptCond1.ReturnValue = val

                ' File order is not control order: the third field goes to ucOptCond3 and is
                ' checked against columns 11 and 12, and the fourth goes to ucOptCond2.
                val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 15, 7))
                Problem = Problem Or (val < ErcmLimits.RangeInfo(1, 11) Or val > ErcmLimits.RangeInfo(1, 12))
                ucOptCond3.ReturnValue = val

                val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 22, 7))
                Problem = Problem Or (val < ErcmLimits.RangeInfo(1, 5) Or val > ErcmLimits.RangeInfo(1, 6))
                ucOptCond2.ReturnValue = val

                val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 29, 7))
                ' The value is always assigned. It is only range-checked when the kernel has at
                ' least two stages, and each later stage uses its own RangeInfo row.
                Problem = Problem Or ((val < ErcmLimits.RangeInfo(2, 11) Or val > ErcmLimits.RangeInfo(2, 12)) And PlotHelpers.Kernel.NumberOfStages >= 2)
                ucOptCond4.ReturnValue = val

                ' Lines longer than 36 characters also carry stages 3 to 6, the station pressure,
                ' the load step and the performance fields.
                If Len(strInputFile) > 36 Then
                    val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 36, 7))
                    Problem = Problem Or ((val < ErcmLimits.RangeInfo(3, 11) Or val > ErcmLimits.RangeInfo(3, 12)) And PlotHelpers.Kernel.NumberOfStages >= 3)
                    ucOptCond5.ReturnValue = val

                    val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 43, 7))
                    Problem = Problem Or ((val < ErcmLimits.RangeInfo(4, 11) Or val > ErcmLimits.RangeInfo(4, 12)) And PlotHelpers.Kernel.NumberOfStages >= 4)
                    ucOptCond6.ReturnValue = val

                    val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 50, 7))
                    Problem = Problem Or ((val < ErcmLimits.RangeInfo(5, 11) Or val > ErcmLimits.RangeInfo(5, 12)) And PlotHelpers.Kernel.NumberOfStages >= 5)
                    ucOptCond7.ReturnValue = val

                    val = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 57, 7))
                    ' The last stage is checked only when there are exactly six stages.
                    Problem = Problem Or ((val < ErcmLimits.RangeInfo(6, 11) Or val > ErcmLimits.RangeInfo(6, 12)) And PlotHelpers.Kernel.NumberOfStages = 6)
                    ucOptCond8.ReturnValue = val

                    ' Station pressure comes from positions 64 to 70. The load step at 72 to 74
                    ' becomes a zero-based list index clamped at 0, so "003" selects index 2.
                    PlotHelpers.Kernel.ACI_SetStationATMPressure(PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 64, 7)))

                    ''LoadPoint and Units were added for later versions of the eRCM support file
                    lstLoadSteps.SelectedIndex = CInt(Math.Max(CDbl(Mid(strInputFile, 72, 3)) - 1, 0))
                    Dim units As Integer = CInt(PlotHelpers.ParseFloatOrZero(Mid(strInputFile, 71, 1)))

                    ' Performance fields start at position 75, each 4 characters wide and divided
                    ' by 10, so "0125" becomes 12.5. Only controls whose Tag is "0" are
                    ' overwritten.
                    If Len(strInputFile) > 75 Then
                        Dim SF As Single = 75
                        For i As Integer = 1 To ColumnPadding
                            Dim ucPerfVarDevice As UnitConversion.UnitConvert = CType(PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & i), UnitConversion.UnitConvert)
                            If ucPerfVarDevice.Tag.ToString = "0" Then ucPerfVarDevice.ReturnValue = PlotHelpers.ParseFloatOrZero(Mid(strInputFile, SF, 4)) / 10
                            SF += 4
                        Next
                    End If
                End If

                ' Shown once, after every field has been applied, so values outside the limits are
                ' still kept.
                If Problem Then
                    Call New ACIMsgBox().Display("Warning: At least one of the operating conditions (pressures, temperatures, speed, etc.) passed were not within the specified operating limits of this eRCM Viewer model. Please review and change model range if appropriate.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                End If

                ' This clears only the local reference; the kernel itself stays in
                ' PlotHelpers.Kernel.
                ErcmLimits = Nothing
                ' Reached only after parsing succeeds. An exception skips the delete and leaves
                ' the file on disk.
                File.Delete(supportFileName)
                MarkVisibleOperatingConditions()

            End If

        Catch ex As Exception
            ' Any read or conversion error stops parsing at that field. Fields already set keep
            ' their new values.
            Call New ACIMsgBox().Display("Failed to load in support file: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 unless the kernel has at most two stages, exactly one COPAC is found, and that
    ''' COPAC's cylinder is in stage 1. Otherwise it returns the throw number minus 1, so throw 3
    ''' gives 2.
    ''' </summary>
    Private Function GetSingleCylinderThrow() As Integer
        Dim [Throw] As Integer = -1

        Dim eRCM As eRCM_KernelControl = PlotHelpers.Kernel

        If eRCM.NumberOfStages <= 2 Then
            ' Called before ACI_MaxCOPACs and ACI_QuickCOPACList are read.
            eRCM.ACI_FindCylindersWithCOPAC()
            ''Defaulting to cylinder, default to first COPAC
            If eRCM.ACI_MaxCOPACs = 1 Then
                If eRCM.ACI_CylinderStage(eRCM.ACI_QuickCOPACList(1)) = 1 Then
                    [Throw] = CInt(eRCM.ACI_CylindersThrowNum(eRCM.ACI_QuickCOPACList(1)) - 1)
                End If
            End If
        End If

        eRCM = Nothing

        Return [Throw]
    End Function

    Private Sub LoadPressureDropData()
        ''Load in cd file (compressor data).txt
        Dim strSupportFile As String = PlotHelpers.Kernel.ACI_SafeDir(Strings.Left(PlotHelpers.CurrentFileName, Len(PlotHelpers.CurrentFileName) - 2) & "cd", 0)

        ' An empty path from ACI_SafeDir means there is no usable file, and the method returns
        ' without a message. The name is the current file name with its last two characters
        ' replaced by "cd", so "model.xyz" becomes "model.xcd".
        If strSupportFile = "" Then Exit Sub

        Try
            Dim ercmK As eRCM_KernelControl = PlotHelpers.Kernel

            Dim tline, i, si As Long
            Dim ValueString As String
            Dim Value As Double
            Dim SpeedMin As Double
            Dim SpeedMax As Double
            Dim PDrop As Double
            Dim PDropMax As Double
            Dim ClrMin As Double
            Dim ClrMax As Double
            ' Indices 1 to 8 hold one stage's drops so they can be written a second time after all
            ' eight are read.
            Dim PDropValues(8) As Double

            Using Reader As New StreamReader(File.Open(strSupportFile, FileMode.Open, FileAccess.Read, FileShare.Read))

                ' The first three lines are headers and are skipped. Every later line must convert
                ' to a number, or the catch reports the failure.
                ValueString = Reader.ReadLine 'Compressor:
                ValueString = Reader.ReadLine 'Pressure Drops and Relief Valve Pressures V4
                ValueString = Reader.ReadLine 'Unit Name
                ValueString = Reader.ReadLine 'Normal Speed
                ercmK.ACI_SetKnownPressureDropsSpeedMin(1, 1, Convert.ToDouble(ValueString))
                SpeedMin = Convert.ToDouble(ValueString)
                ValueString = Reader.ReadLine 'Max Speed
                ercmK.ACI_SetKnownPressureDropsSpeedMax(1, 1, Convert.ToDouble(ValueString))
                SpeedMax = Convert.ToDouble(ValueString)

                ''Problem with the eRCM maintainancing these values, so just having to set them again.
                ercmK.ACI_SetKnownPressureDropsSpeedMin(1, 1, SpeedMin)
                ercmK.ACI_SetKnownPressureDropsSpeedMax(1, 1, SpeedMax)

                ' The speed range from the single header pair is copied to every other stage.
                For tline = 2 To ercmK.NumberOfStages
                    ercmK.ACI_SetKnownPressureDropsSpeedMin(1, tline, SpeedMin)
                    ercmK.ACI_SetKnownPressureDropsSpeedMax(1, tline, SpeedMax)
                    ercmK.ACI_SetKnownPressureDropsSpeedMin(1, tline, SpeedMin)
                    ercmK.ACI_SetKnownPressureDropsSpeedMax(1, tline, SpeedMax)
                Next

                ' Each stage takes twelve lines in order: clearance min, clearance max, pressure
                ' min, pressure max, then eight drops.
                For tline = 1 To ercmK.NumberOfStages

                    ValueString = Reader.ReadLine   'Clearance Valve Design Min: 0
                    ' Clearance is stored in the file as a percentage, so 100 becomes 1.0.
                    ClrMin = Convert.ToDouble(ValueString) / 100
                    ercmK.ACI_SetKnownPressureDropsClrMin(1, tline, ClrMin)
                    ValueString = Reader.ReadLine   'Clearance Valve Design Max: 100
                    ClrMax = Convert.ToDouble(ValueString) / 100
                    ercmK.ACI_SetKnownPressureDropsClrMax(1, tline, ClrMax)
                    ercmK.ACI_SetKnownPressureDropsClrMin(1, tline, ClrMin)
                    ercmK.ACI_SetKnownPressureDropsClrMax(1, tline, ClrMax)

                    ValueString = Reader.ReadLine    'Min Pressure: 0
                    PDrop = Convert.ToDouble(ValueString)
                    ercmK.ACI_SetKnownPressureDropsPressureMin(1, tline, PDrop)
                    ValueString = Reader.ReadLine   'Max Pressure: 50000
                    PDropMax = Convert.ToDouble(ValueString)
                    ercmK.ACI_SetKnownPressureDropsPressureMax(1, tline, PDropMax)

                    si = 1

                    For i = 1 To 8
                        ValueString = Reader.ReadLine  ':  27.50    28.00    29.75    34.50    37.50    44.25    44.25    44.00
                        Value = Convert.ToDouble(ValueString)
                        PDropValues(CInt(i)) = Value
                        ' The kernel receives the square root of the absolute value, so 27.50 is
                        ' stored as about 5.244 and a negative value is treated as positive.
                        ercmK.ACI_SetKnownPressureDropsPDrops(1, tline, si, Math.Sqrt(Math.Abs(Value)))
                        si = si + 1
                    Next

                    ' Second pass: the pressure range and all eight drops are written again from
                    ' the buffered values.
                    ercmK.ACI_SetKnownPressureDropsPressureMin(1, tline, PDrop)
                    ercmK.ACI_SetKnownPressureDropsPressureMax(1, tline, PDropMax)

                    si = 1

                    For i = 1 To 8
                        ercmK.ACI_SetKnownPressureDropsPDrops(1, tline, si, Math.Sqrt(Math.Abs(PDropValues(CInt(i)))))
                        si = si + 1
                    Next

                Next

            End Using
            ercmK = Nothing

        Catch ex As Exception
            ' The message includes the path so the user can find the file that failed.
            Call New ACIMsgBox().Display("Failed to load support data file: " & strSupportFile & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Contoso's eRCM Viewer", "", "Ok", "", Nothing, Nothing)
        End Try

    End Sub

End Class
