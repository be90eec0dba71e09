' Turns the kernel's stage data and the user's column choices into text. WriteStageReport writes a
' fixed block of stage values, one per line, to a writer the caller supplies. BuildSelectionText
' turns the checked entries of lstItems into a tab-separated header row and stores its column
' count in _cellsPerPoint. Both read their stage, throw and cylinder counts from
' PlotHelpers.Kernel, so the kernel must be populated before either is called.
Option Strict Off
Option Explicit On

Imports eRCM_Kernel
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Math
Imports SFAStreamCalculator.clsSFAStreamCalculator


Partial Public Class ConversionForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Always writes 32 lines: 4 pressures, 12 stage differences, 6 base-load values, 5
    ''' displacements and 5 rod-load differences. Absent stages are padded with 0 so each value
    ''' keeps its line position, and stages above 6 (above 5 for the last two blocks) are not
    ''' written. The writer is neither flushed nor closed here.
    ''' </summary>
    Private Sub WriteStageReport(ByRef FileTextWriter As IO.StreamWriter)

        Dim i As Integer

        With PlotHelpers.Kernel

            'Ending Memo Configurations
            FileTextWriter.WriteLine(.StageInfo(1, enumValueIndex.dcp_Ps) - .AtmPress) 'Front Cylinder Stage 1 Suction P (Ps)
            ' The last stage is indexed by NumberOfStages, so there must be at least one stage.
            ' For example, a Pd of 514.7 with AtmPress of 14.7 writes 500.
            FileTextWriter.WriteLine(.StageInfo(.NumberOfStages, enumValueIndex.dcp_Pd) - .AtmPress) 'Last Cylinder Last Stage Discharge P (Pd)
            FileTextWriter.WriteLine(.StageInfo(1, enumValueIndex.dcp_BBV1Pe) - .AtmPress) 'Front Cylinder Stage 1 Vapor Side Pe
            FileTextWriter.WriteLine(.StageInfo(.NumberOfStages, enumValueIndex.dcp_BBV2Pe) - .AtmPress) 'Last Cylinder, Last Stage Liquid Side Pe
            For i = 1 To 6
                If .NumberOfStages >= i Then
                    ' Both lines of the pair are plain subtractions of StageInfo values, with no
                    ' division, and AtmPress is not applied to them.
                    FileTextWriter.WriteLine(.StageInfo(i, enumValueIndex.dcp_BBV1Pe) - .StageInfo(i, enumValueIndex.dcp_Ps)) 'Comp Ratio Vapor Side
                    FileTextWriter.WriteLine(.StageInfo(i, enumValueIndex.dcp_Pd) - .StageInfo(i, enumValueIndex.dcp_BBV2Pe)) 'Comp Ratio Liquid Side
                Else
                    ' For a 3-stage unit, slots 4 to 6 each write two zeros, which keeps this
                    ' block at 12 lines.
                    FileTextWriter.WriteLine(0)
                    FileTextWriter.WriteLine(0)
                End If
            Next i
            For i = 1 To 6
                If .NumberOfStages >= i Then
                    FileTextWriter.WriteLine(.StageInfo(i, enumValueIndex.dcp_BBV1_BaseLoad)) 'Base Load Steps 1 through 6
                Else : FileTextWriter.WriteLine(0) '# of BBVs = # of stages
                End If
            Next

            ' This block has five slots, while the base-load block above has six.
            For i = 1 To 5 'PCR-1045 - Wrong displacement used
                If .NumberOfStages >= i Then
                    FileTextWriter.WriteLine(.StageInfo(i, enumValueIndex.dcp_DisplacementEnd1))
                Else : FileTextWriter.WriteLine(0)
                End If
            Next

            For i = 1 To 5
                If .NumberOfStages >= i Then
                    ' Writes compression minus tension. For example, 30000 and -25000 give 55000.
                    FileTextWriter.WriteLine(.StageInfo(i, enumValueIndex.dcp_RodLoadComp) - .StageInfo(i, enumValueIndex.dcp_RodLoadTens)) 'rod loads Stages 1 through 5
                Else : FileTextWriter.WriteLine(0)
                End If
            Next

        End With

    End Sub


    ''' <summary>
    ''' Reads the checked state by fixed index bands. Items 0 to 8 each give a single column. Items
    ''' 9 to 16 and 35 to 38 give one column per stage, 17 to 20 give two per throw, 21 to 34 give
    ''' two per cylinder, and 39 gives a single column. Seven automation columns follow when
    ''' chkAutomationItems is checked. lstItems must hold at least 40 items.
    ''' </summary>
    Private Function BuildSelectionText() As String

        Dim ColData As String = ""

        Dim ColCount As Single
        Dim CurrentItem As Integer
        ' Starts with one "0" token and gains exactly one token per column added to ColData, so it
        ' ends with ColCount + 1 tokens.
        Dim FirstDelimiter = "0" & ControlChars.Tab
        Dim SecondDelimiter As String

        With lstItems

            For j As Integer = 0 To 8

                If .GetItemChecked(j) Then
                    ColData = ColData & .Items.Item(j).ToString & ControlChars.Tab
                    ColCount += 1

                    If j = 0 Or j = 8 Then 'first column is date
                        FirstDelimiter = FirstDelimiter & "0" & ControlChars.Tab
                    ElseIf j = 1 Then 'second column is time
                        FirstDelimiter = FirstDelimiter & "2" & ControlChars.Tab
                    Else
                        FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab
                    End If
                End If
            Next

            'Check Stages
            For j As Integer = 1 To PlotHelpers.Kernel.NumberOfStages
                For CurrentItem = 9 To 16
                    If .GetItemChecked(CurrentItem) Then
                        ' For example, "Ps per Stage" on stage 2 becomes "Ps_Stg#2". An item
                        ' without that phrase is repeated unchanged for every stage.
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per Stage", _
                                    "_Stg#" & Format(j)) & ControlChars.Tab
                        ColCount += 1
                        ' Items 9, 10, 14 and 15 take 0.75, and the other stage items take 0.001.
                        If CurrentItem = 9 Or CurrentItem = 10 Or CurrentItem = 14 Or CurrentItem = 15 Then
                            FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab
                        Else
                            FirstDelimiter = FirstDelimiter & "0.001" & ControlChars.Tab
                        End If
                    End If
                Next
            Next

            'Check Throws
            For j As Integer = 1 To PlotHelpers.Kernel.NumberOfThrows
                For CurrentItem = 17 To 20
                    If .GetItemChecked(CurrentItem) Then
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per Throw", _
                                    " Comp_Thrw#" & Format(j)) & ControlChars.Tab
                        ' Each checked throw item yields a Comp name followed by a Tens name. With
                        ' 3 throws and item 17 checked, this adds 6 columns.
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per Throw", _
                                    " Tens_Thrw#" & Format(j)) & ControlChars.Tab
                        ColCount += 2
                        If CurrentItem = 20 Then
                            FirstDelimiter = FirstDelimiter & "5" & ControlChars.Tab & "5" & ControlChars.Tab
                        Else
                            FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab & "0.75" & ControlChars.Tab
                        End If
                    End If
                Next
            Next

            'Check Cylinder Ends
            For j As Integer = 1 To PlotHelpers.Kernel.NumberOfCylinders
                ' The stage loop is outermost, so all checked items for cylinder 1 come before any
                ' for cylinder 2, with HE preceding CE in each pair.
                For CurrentItem = 21 To 34
                    If .GetItemChecked(CurrentItem) Then
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per End", _
                                    "_HE#" & Format(j)) & ControlChars.Tab
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per End", _
                                    "_CE#" & Format(j)) & ControlChars.Tab
                        ColCount += 2
                        If CurrentItem = 25 Or CurrentItem = 26 Then
                            FirstDelimiter = FirstDelimiter & "0.001" & ControlChars.Tab & "0.001" & ControlChars.Tab
                        Else
                            FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab & "0.75" & ControlChars.Tab
                        End If
                    End If
                Next
            Next

            'Check BBVs
            For j As Integer = 1 To PlotHelpers.Kernel.NumberOfStages
                For CurrentItem = 35 To 38
                    If .GetItemChecked(CurrentItem) Then
                        ColData = ColData & _
                                    Replace(.Items.Item(CurrentItem).ToString, " per Stage", _
                                    "_Stg#" & Format(j)) & ControlChars.Tab
                        ColCount += 1
                        FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab
                    End If
                Next
            Next

            'Check Internal Leakage
            If .GetItemChecked(39) Then
                ColData = ColData & .Items.Item(39).ToString & ControlChars.Tab
                ColCount += 1
                FirstDelimiter = FirstDelimiter & "0.75" & ControlChars.Tab
            End If

            'Check Automation Items
            If chkAutomationItems.Checked Then
                'Next Load Step Up, Next Load Step Down, min/max speed for current load step
                'min/max Ps at current load step/speed, Ideal load step to use
                ColData = ColData & "Next Load Step Up" & ControlChars.Tab & "Next Load Step Down" & ControlChars.Tab
                ColData = ColData & "Min Speed @ Current LS" & ControlChars.Tab & "Max Speed @ Current LS" & ControlChars.Tab
                ColData = ColData & "Min Ps @ Current LS/RPM" & ControlChars.Tab & "Max Ps @ Current LS/RPM" & ControlChars.Tab
                ColData = ColData & "Ideal Load Step to Use" & ControlChars.Tab
                ColCount += 7
                ' These four tokens cover the first four of the seven automation columns. The last
                ' three tokens are appended below.
                FirstDelimiter = FirstDelimiter & "0" & ControlChars.Tab & "0" & ControlChars.Tab & "2" & ControlChars.Tab & "2" & ControlChars.Tab


                ' Uses one hundredth of the width of the first range row, with a floor of 0.4. A
                ' span of 150 gives "1.5", and a span of 20 gives 0.2, which is raised to "0.4".
                SecondDelimiter = Format(Math.Max(0.4, (PlotHelpers.Kernel.RangeInfo(1, 2) - PlotHelpers.Kernel.RangeInfo(1, 1)) / 100), "##0.0")
                FirstDelimiter = FirstDelimiter & SecondDelimiter & ControlChars.Tab & SecondDelimiter & ControlChars.Tab

                FirstDelimiter = FirstDelimiter & "0" & ControlChars.Tab
            End If


            ' Trim strips spaces but not tabs, so the trailing tab survives and Left removes it.
            ' With nothing checked, ColData is empty and the length is -1, which Strings.Left
            ' rejects with an ArgumentException.
            ColData = Trim(ColData)
            BuildSelectionText = Strings.Left(ColData, Len(ColData) - 1)

            ' Equals the number of tab-separated names in the returned text.
            _cellsPerPoint = ColCount
        End With
    End Function

End Class
