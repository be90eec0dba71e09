' Turns a semicolon-separated file of operating points into an annotated copy. Each row's values
' are loaded into the main form's operating-condition controls, and the row is written back with
' load, flow, load step, per-stage discharge temperatures and an error/note column added. The
' input is read twice: once to count lines for progress, then again to process them. Abort is
' shared by the Escape key, the Close button and the row loop, and Application.DoEvents lets those
' handlers run while the loop is busy. MakeRptFile sets the report path, which View Report opens
' later.
Imports eRCM_Kernel
Imports UnitConversion

Public Class MultiPointReportForm
    ''' <summary>
    ''' Set true to stop the row loop after the current row, and left true once a run ends.
    ''' </summary>
    Private Abort As Boolean
    Private FnameIn As String
    ''' <summary>
    ''' Empty until the first report is made, so View Report's existence check fails before then.
    ''' </summary>
    Private FnameOut As String
    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If OpenFileDialog1.ShowDialog <> DialogResult.Cancel Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Abort = True
        Application.DoEvents()
        Me.Close()
    End Sub

    Private Sub MakeRptFile()
        FnameIn = Trim(TextBox1.Text)
        ' Inserts "X" before the last four characters, so "C:\data\pts.txt" becomes
        ' "C:\data\ptsX.txt". This assumes a four-character extension such as ".txt".
        FnameOut = Strings.Left(FnameIn, Len(FnameIn) - 4) & "X" & Strings.Right(FnameIn, 4)

        Dim IN_LineREAD As String
        Dim iLine As Integer
        Dim IN_Line() As String
        Dim NumLinesRead As Integer = 0
        Dim Ok As Boolean
        Dim V As Single

        Abort = False

        Dim iStage As Integer

        Try
            ' The first pass counts every line, header included, so NumLinesRead - 1 is the number
            ' of data rows shown in the progress text.
            Using sr As New System.IO.StreamReader(System.IO.File.Open(FnameIn, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read))
                While sr.Peek <> -1
                    IN_LineREAD = sr.ReadLine
                    NumLinesRead += 1
                End While
            End Using

            'Now process the file
            iLine = 0
            Using sr2 As New System.IO.StreamReader(System.IO.File.Open(FnameIn, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read))
                Using sw As New System.IO.StreamWriter(System.IO.File.Open(FnameOut, IO.FileMode.Create, IO.FileAccess.Write))
                    'Write new header info
                    IN_LineREAD = sr2.ReadLine

                    ' The input header is copied and the new column titles are appended. The line
                    ' is only ended after the per-stage titles and "Errors/Notes".
                    sw.Write(IN_LineREAD & ";Load (" & PlotHelpers.PowerUnit & ");" & "Flow(" & PlotHelpers.FlowRateUnit & ")" & _
                            ";Load Step;")
                    With PlotHelpers.Kernel
                        For iStage = 1 To .NumberOfStages
                            sw.Write("Td-" & iStage & "(" & Strings.Right(PlotHelpers.TemperatureLabel, 1) & ");")
                        Next iStage
                        sw.WriteLine("Errors/Notes")


' The GoTo loop handles one data row per pass until end of file or Abort.
next_pt:                iLine += 1

                        If sr2.Peek = -1 Then GoTo all_done
                        IN_LineREAD = sr2.ReadLine

                        ' A row needs at least NumberOfStages + 4 fields, or the indexing below
                        ' throws and the Catch ends the whole report.
                        IN_Line = IN_LineREAD.Split(";" & Chr(0))

                        ' Columns 0 to 4 are checked with range indices 0, 1, 2, 4 and 3 in that
                        ' order. Column 3 is shown in ucOptCond9 and column 4 in ucOptCond3.
                        V = PlotHelpers.ParseFloatOrZero(IN_Line(0))
                        sw.Write(V & ";")
                        Ok = CheckBC(0, V)
                        MainForm.ucOptCond0.DisplayValue = V

                        V = PlotHelpers.ParseFloatOrZero(IN_Line(1))
                        sw.Write(V & ";")
                        Ok = Ok And CheckBC(1, V)
                        MainForm.ucOptCond1.DisplayValue = V

                        V = PlotHelpers.ParseFloatOrZero(IN_Line(2))
                        sw.Write(V & ";")
                        Ok = Ok And CheckBC(2, V)
                        MainForm.ucOptCond2.DisplayValue = V

                        V = PlotHelpers.ParseFloatOrZero(IN_Line(3))
                        sw.Write(V & ";")
                        Ok = Ok And CheckBC(4, V)
                        MainForm.ucOptCond9.DisplayValue = V

                        V = PlotHelpers.ParseFloatOrZero(IN_Line(4))
                        sw.Write(V & ";")
                        Ok = Ok And CheckBC(3, V)
                        MainForm.ucOptCond3.DisplayValue = V


                        ' For each stage above the first, the value is read from column iStage +
                        ' 3, shown in control ucOptCond(iStage + 2) and checked with index 4 +
                        ' iStage. Stage 2 uses column 5, ucOptCond4 and CheckBC(6).
                        For iStage = 2 To .NumberOfStages
                            Dim ucOptCondtry As UnitConversion.UnitConvert = PlotHelpers.FindControlByName(MainForm.Panel8, "ucOptCond" & iStage + 2)
                            V = PlotHelpers.ParseFloatOrZero(IN_Line(iStage + 3))
                            sw.Write(V & ";")
                            Ok = Ok And CheckBC(4 + iStage, V)
                            ucOptCondtry.DisplayValue = V
                        Next iStage

                        ' Any columns after the last stage column are copied through unchanged as
                        ' text.
                        For iStage = .NumberOfStages + 3 + 1 To IN_Line.Length - 1
                            sw.Write(IN_Line(iStage) & ";")
                        Next iStage
                        MainForm.MarkVisibleOperatingConditions()

                        ' With no load step or any value out of range, -1 is written for load,
                        ' flow, step and each stage, which keeps the columns aligned with the
                        ' header.
                        If PlotHelpers.SelectedLoadStep < 1 Or Not Ok Then
                            sw.Write("-1;" & "-1;" & "-1;")
                            For iStage = 1 To .NumberOfStages
                                sw.Write("-1;")
                            Next iStage
                        Else
                            sw.Write(MainForm.ucLoad.DisplayValue & ";" & MainForm.ucFlow.DisplayValue & ";" & PlotHelpers.StepNames(PlotHelpers.SelectedLoadStep) & ";")

                            For iStage = 1 To .NumberOfStages
                                ' StageInfo(iStage, 23) is converted from "R" to the user's
                                ' temperature unit. The header shows only the last character of
                                ' that label.
                                sw.Write(Format(MainForm.ucFlow.Convert(.StageInfo(iStage, 23), _
                                                                                 UnitTypeEnum.TypeTemperature, "R", PlotHelpers.TemperatureLabel), "####0.0") & ";")
                            Next iStage

                        End If

                        ' An error count of 0 gives "Okay", 8192 gives a fixed message, and any
                        ' other value uses the main form's warning text flattened to one line.
                        If .ACI_ErrorsFound = 0 Then
                            IN_LineREAD = "Okay"
                        ElseIf .ACI_ErrorsFound = 8192 Then
                            IN_LineREAD = "Current Operating Point does not lead to safe operation."
                        Else
                            IN_LineREAD = Trim(ck_For_Errors_too(MainForm.LoadWarning))
                        End If

                        ' An out-of-range input overrides whatever the kernel reported.
                        If Not Ok Then IN_LineREAD = "SUPPLIED DATA OUT OF OPERATING RANGE(S) FOR THIS MODEL."

                        sw.WriteLine(IN_LineREAD)

                        ' Abort is checked only after the row is fully written, so a cancelled
                        ' report still ends with whole rows and the footer.
                        If Abort = True Then GoTo all_done

                        ' Progress shows on every row up to 100 lines and on every 10th row above
                        ' 100.
                        If (((iLine Mod 10) = 0) And (NumLinesRead > 100)) Or NumLinesRead <= 100 Then
                            lblStatus.Text = "Working...Item " & iLine & " of " & NumLinesRead - 1
                            Application.DoEvents()
                        End If

                        GoTo next_pt

' Reached both at end of input and on Abort.
all_done:               sw.WriteLine("")
                        sw.WriteLine("")
                        sw.WriteLine("Associated eRCM Viewer File: " & PlotHelpers.CurrentFileName)
                    End With

                End Using

            End Using
            Abort = True

        Catch axn As Exception
            ' Any failure (opening, a short row, writing) lands here. The output file may then
            ' hold only the rows written so far.
            Dim ErrBox As New ACI_Message_Box.ACIMsgBox
            ErrBox.Display("Failed to create the report. Message: " & axn.Message, MsgBoxStyle.OkOnly, _
                            "eRCM Viewer", "", _
                            PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Abort = True
        End Try
    End Sub

    ''' <summary>
    ''' Replaces every CRLF with ", " and drops one trailing ", ". For example, "A" CRLF "B" CRLF
    ''' becomes "A, B". The Mid$ assignment swaps two characters for two, so the length stays the
    ''' same and the loop ends once no CRLF remains.
    ''' </summary>
    Private Function ck_For_Errors_too(ByVal all_errs As String) As String
        Dim tmpa As String = all_errs
        Dim holding As Integer
        While True
            holding = InStr(tmpa, vbCrLf)
            If holding = 0 Then Exit While
            Mid$(tmpa, holding, 2) = ", "
        End While
        If Strings.Right(tmpa, 2) = ", " Then
            ck_For_Errors_too = Strings.Left(tmpa, Len(tmpa) - 2)
        Else
            ck_For_Errors_too = tmpa
        End If
    End Function

    ''' <summary>
    ''' Returns true when the value lies within the inclusive minimum and maximum for the given
    ''' index. An index that matches no case leaves both bounds at zero, so only 0 passes.
    ''' </summary>
    Private Function CheckBC(ByVal iBC As Integer, ByVal cpVALUE As Single) As Boolean
        'Ck Boundary Condition
        Dim MinV As Single
        Dim MaxV As Single

        With PlotHelpers.Kernel

            Select Case iBC
                Case 0
                    MinV = .RangeInfo(1, 1)
                    MaxV = .RangeInfo(1, 2)
                Case 1
                    MinV = .RangeInfo(1, 3)
                    MaxV = .RangeInfo(1, 4)
                Case 2
                    MinV = .RangeInfo(1, 5)
                    MaxV = .RangeInfo(1, 6)
                Case 4
                    ' Index 4 uses the stored range scaled by 100.
                    MinV = .RangeInfo(1, 7) * 100
                    MaxV = .RangeInfo(1, 8) * 100
                Case 3
                    MinV = .RangeInfo(1, 11)
                    MaxV = .RangeInfo(1, 12)
                Case 6 To 10
                    ' Indices 6 to 10 read RangeInfo rows 2 to 6, columns 11 and 12, which are the
                    ' same columns that index 3 reads for row 1.
                    MinV = .RangeInfo(iBC - 4, 11)
                    MaxV = .RangeInfo(iBC - 4, 12)
            End Select
        End With

        If cpVALUE < MinV Or cpVALUE > MaxV Then
            CheckBC = False
        Else
            CheckBC = True
        End If
    End Function

    Private Sub cmdMakeRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMakeRpt.Click
        Dim tmp As String
        tmp = Trim(TextBox1.Text)
        ' A blank or nonexistent path does nothing.
        If tmp = "" Or Not System.IO.File.Exists(tmp) Then Exit Sub
        ' These buttons stay disabled while MakeRptFile runs on the UI thread, so a second report
        ' cannot start during DoEvents.
        cmdMakeRpt.Enabled = False
        cmdBrowse.Enabled = False

        'Clear Abort
        Abort = False
        cmdViewRpt.Enabled = False
        lblStatus.Text = "Working...Press [Esc] to cancel..."
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        'And of course perform the routine
        Call MakeRptFile()

        cmdMakeRpt.Enabled = True
        cmdBrowse.Enabled = True
        ' This stops a later Escape or Close from affecting anything, because the next run clears
        ' Abort first.
        Abort = True
        cmdViewRpt.Enabled = True
        lblStatus.Text = "Finished making report. Click View Report to view it or input another text file."
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmMultiPoint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Abort = True
            Application.DoEvents()
        End If
    End Sub

    Private Sub cmdViewRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdViewRpt.Click
        ' Errors from opening the report are ignored.
        If IO.File.Exists(FnameOut) Then
            Try
                ShellOpen(FnameOut)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub frmMultiPoint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mode 1 shows the fixed pressure StageInfo(1, 139) converted from psiG, and mode 2 shows
        ' the side stream StageInfo(1, 130) converted from MMscfd. Any other mode leaves the label
        ' unchanged.
        Select Case PlotHelpers.Kernel.Special2StageMode
            Case 1
                lblSpecial2StgText.Text = "Based on a fixed n-stg pressure of " & _
                             Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 139), _
                                                         UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#######0.000") & _
                             " " & PlotHelpers.PressureUnit
                lblSpecial2StgText.Visible = True
            Case 2
                lblSpecial2StgText.Text = "Based on a Side Stream Out of " & _
                             Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 130), _
                                                         UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#######0.000") & _
                             " " & PlotHelpers.FlowRateUnit
                lblSpecial2StgText.Visible = True
        End Select

    End Sub
End Class
