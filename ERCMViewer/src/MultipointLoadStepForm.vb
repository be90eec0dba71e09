' Runs a batch of operating points from a semicolon-delimited text file through the main viewer
' and writes one result row per point to a companion report file. MakeReport reads the input
' twice: once to count lines for progress, then row by row. For each row it validates the values
' against the kernel's ranges, pushes them into MainForm's controls, lets MainForm recompute, and
' reads load, flow, stage temperatures and optional torque figures back. pbCancelProcess is shared
' between the loop and the Esc and Close handlers, which only run while the loop yields through
' Application.DoEvents.
Imports System.IO
Imports UnitConversion

Public Class MultipointLoadStepForm

    ''' <summary>
    ''' Set True by Esc or Close, which run during DoEvents inside the report loop; the loop checks
    ''' it after each written row, so a cancel still finishes the current row.
    ''' </summary>
    Private pbCancelProcess As Boolean
    Private psInputFileName As String
    ''' <summary>
    ''' Set only by MakeReport, so View Report finds no file until a report has been started.
    ''' </summary>
    Private psOutputFileName As String

    Private Sub cmdBrowse_Click(sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        pbCancelProcess = True
        Application.DoEvents()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the header from the input's first line plus result columns, then one output line per
    ''' data row. Every branch writes the same number of fields, using -1 placeholders, so the
    ''' columns stay aligned with the header.
    ''' </summary>
    Private Sub MakeReport()
        Dim sIn As String
        Dim lCount As Integer = 0
        Dim iRowCount As Integer
        Dim i As Integer
        Dim rLS As Single
        Dim sArr() As String
        Dim iStage As Integer
        Dim lRowCt As Integer
        Dim bToCont As Boolean
        Dim iOptLS As Integer
        Dim rOptPwr As Single
        Dim rActPwr As Single

        psInputFileName = Trim(TextBox1.Text)
        ' Inserts "X" before the last four characters, so "points.txt" becomes "pointsX.txt" in
        ' the same folder.
        psOutputFileName = Strings.Left(psInputFileName, Len(psInputFileName) - 4) & "X" & Strings.Right(psInputFileName, 4)

        pbCancelProcess = False

        Try
            ' First pass only counts lines; lCount includes the header, so progress shows lCount -
            ' 1 data rows.
            Using sr As StreamReader = New StreamReader(File.Open(psInputFileName, FileMode.Open, FileAccess.Read, FileShare.Read))
                Do While sr.Peek <> -1
                    sIn = sr.ReadLine()
                    lCount = lCount + 1
                Loop
            End Using
            iRowCount = 0
            ' Redraw stays off for the whole run and is turned back on in both the normal path and
            ' the Catch block.
            PlotHelpers.DisableRedraw(MainForm)
            Using sr As StreamReader = New StreamReader(File.Open(psInputFileName, FileMode.Open, FileAccess.Read, FileShare.Read))
                Using sw As New StreamWriter(File.Open(psOutputFileName, FileMode.Create, FileAccess.Write))
                    sIn = sr.ReadLine()
                    sw.Write(sIn & ";Load (" & PlotHelpers.PowerUnit & ");Flow(" & PlotHelpers.FlowRateUnit & ");")
                    For i = 1 To PlotHelpers.Kernel.NumberOfStages
                        ' Only the last character of the temperature label is used as the unit in
                        ' each stage column header.
                        sw.Write("Td-" & i & "(" & Strings.Right(PlotHelpers.TemperatureLabel, 1) & ");")
                    Next i
                    If chkOutputAdditional.Checked Then
                        sw.Write("Torque;")
                        sw.Write("Ideal LS;")
                        sw.Write("Ideal Torque;")
                        sw.Write("Torque Utilization;")
                    End If
                    sw.WriteLine("Errors/Notes")
                    Do
                        iRowCount = iRowCount + 1
                        If sr.Peek = -1 Then
                            Exit Do
                        End If
                        sIn = sr.ReadLine()
                        ' Splits on both Chr(0) and ';', since a Nothing Char is the null
                        ' character.
                        sArr = sIn.Split(New Char() {Nothing, ";"c})
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(0))
                        sw.Write(rLS & ";")
                        bToCont = bValidForImplementation(0, rLS)
                        ' Column 0 is a 1-based load step number; the list index is 0-based, so
                        ' step 3 selects index 2.
                        MainForm.lstLoadSteps.SelectedIndex = rLS - 1
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(1))
                        sw.Write(rLS & ";")
                        bToCont = bToCont And bValidForImplementation(1, rLS)
                        MainForm.ucOptCond0.DisplayValue = rLS
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(2))
                        sw.Write(rLS & ";")
                        bToCont = bToCont And bValidForImplementation(2, rLS)
                        MainForm.ucOptCond1.DisplayValue = rLS
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(3))
                        sw.Write(rLS & ";")
                        bToCont = bToCont And bValidForImplementation(3, rLS)
                        MainForm.ucOptCond2.DisplayValue = rLS
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(4))
                        sw.Write(rLS & ";")
                        ' Column 4 is checked as condition 5 and goes to ucOptCond9, while column
                        ' 5 is checked as condition 4 and goes to ucOptCond3, so the file's column
                        ' order differs from the condition numbers.
                        bToCont = bToCont And bValidForImplementation(5, rLS)
                        MainForm.ucOptCond9.DisplayValue = rLS
                        rLS = PlotHelpers.ParseFloatOrZero(sArr(5))
                        sw.Write(rLS & ";")
                        bToCont = bToCont And bValidForImplementation(4, rLS)
                        MainForm.ucOptCond3.DisplayValue = rLS
                        ' Later stages take columns from 6 on: stage 2 reads column 6 into
                        ' ucOptCond4 and is checked as condition 6, which uses stage 2's RangeInfo
                        ' row.
                        For iStage = 2 To PlotHelpers.Kernel.NumberOfStages
                            Dim ucTmp As UnitConvert = CType(PlotHelpers.FindControlByName(MainForm.Panel8, "ucOptCond" & (iStage + 2)), UnitConvert)
                            rLS = PlotHelpers.ParseFloatOrZero(sArr(iStage + 4))
                            sw.Write(rLS & ";")
                            bToCont = bToCont And bValidForImplementation(4 + iStage, rLS)
                            ucTmp.DisplayValue = rLS
                        Next iStage
                        ' Columns after the last stage column, index NumberOfStages + 4, are
                        ' copied through unchanged; with 3 stages, columns 8 and up are echoed.
                        For lRowCt = (PlotHelpers.Kernel.NumberOfStages + 4 + 1) To (sArr.Length - 1)
                            sw.Write(sArr(lRowCt) & ";")
                        Next
                        ' The results written below are read from MainForm's controls after this
                        ' call, so all inputs must be set before it.
                        MainForm.MarkVisibleOperatingConditions()

                        If PlotHelpers.SelectedLoadStep < 1 Then
                            sw.Write("-1;-1;")
                            For iStage = 1 To PlotHelpers.Kernel.NumberOfStages
                                sw.Write("-1;")
                            Next iStage
                        Else
                            sw.Write(MainForm.ucLoad.DisplayValue & ";" & MainForm.ucFlow.DisplayValue & ";")
                            For iStage = 1 To PlotHelpers.Kernel.NumberOfStages
                                ' Stage temperature StageInfo(stage, 23) is converted from R to
                                ' the display unit and written with one decimal.
                                sw.Write(Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(iStage, 23), UnitTypeEnum.TypeTemperature, "R", PlotHelpers.TemperatureLabel), "####0.0") & ";")
                            Next iStage
                        End If
                        ' An error code of 0 gives "Okay", 8192 gives a fixed message, and any
                        ' other code uses MainForm's warning text joined onto one line.
                        If PlotHelpers.Kernel.ACI_ErrorsFound() = 0 Then
                            sIn = "Okay"
                        ElseIf PlotHelpers.Kernel.ACI_ErrorsFound() = 8192 Then
                            sIn = "Current Operating Point does not lead to safe operation."
                        Else
                            sIn = Trim(FormatErrorMessages(MainForm.LoadWarning))
                        End If
                        If chkOutputAdditional.Checked Then
                            If PlotHelpers.SelectedLoadStep < 1 Then
                                sw.Write("-1;")
                                sw.Write("-1;")
                                sw.Write("-1;")
                                sw.Write("-1;")
                            Else
                                rActPwr = MainForm.ucTorque.ReturnValue
                                ' The torque control's value is scaled by 0.01 for output.
                                sw.Write(Format(rActPwr * 0.01, "#0.000") & ";")

                                ' Selecting the optimal step below changes MainForm's selection;
                                ' the next row restores its own step from column 0.
                                iOptLS = PlotHelpers.Kernel.FindOptimalLoadStep(1, 0.0, -1)
                                sw.Write(iOptLS & ";")

                                If (iOptLS > 0) Then

                                    MainForm.lstLoadSteps.SelectedIndex = iOptLS - 1
                                    MainForm.MarkVisibleOperatingConditions()
                                    rOptPwr = MainForm.ucTorque.ReturnValue
                                    sw.Write(Format(rOptPwr * 0.01, "#0.000") & ";")
                                    ' Utilization is actual torque over optimal torque, both read
                                    ' unscaled; 80 against 100 writes 0.800.
                                    sw.Write(Format(rActPwr / rOptPwr, "#0.000") & ";")
                                Else
                                    sw.Write("-1;")
                                    sw.Write("-1;")
                                End If

                            End If
                        End If
                        ' An out-of-range input replaces any error or Okay text in the notes
                        ' column, though the computed values are still written.
                        If bToCont = False Then
                            sIn = "SUPPLIED DATA OUT OF OPERATING RANGE(S) FOR THIS MODEL."
                        End If
                        sw.WriteLine(sIn)
                        If pbCancelProcess = True Then
                            Exit Do
                        End If
                        ' With more than 100 lines the status updates every 10th row; with fewer
                        ' than 100 it updates on every row. DoEvents here is what lets Esc and
                        ' Close be handled.
                        If ((iRowCount Mod 10) = 0 And lCount > 100) Or lCount < 100 Then
                            lblStatus.Text = "Working...Item " & iRowCount & " of " & (lCount - 1)
                            Application.DoEvents()
                        End If
                    Loop
                    sw.WriteLine("")
                    sw.WriteLine("")
                    ' A footer names the viewer file the results were computed against.
                    sw.WriteLine("Associated eRCM Viewer File: " & PlotHelpers.CurrentFileName)
                End Using
            End Using
            PlotHelpers.EnableRedraw(MainForm, True)
            pbCancelProcess = True
        Catch cException As System.Exception
            Dim oMsgBox As New ACI_Message_Box.ACIMsgBox
            oMsgBox.Display("Failed to create the report. Message: " & cException.Message, vbOKOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            pbCancelProcess = True
            PlotHelpers.EnableRedraw(MainForm, True)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Turns a multi-line warning into one line so it fits in the final semicolon-delimited field.
    ''' </summary>
    Private Function FormatErrorMessages(ByVal sIn As String) As String
        Dim sOut As String
        Dim lInd As Integer

        sOut = sIn
        Do While True
            lInd = InStr(sOut, vbCrLf)
            If lInd = 0 Then
                Exit Do
            Else
                ' The Mid statement overwrites the two-character CRLF in place with ", ", keeping
                ' the length; "A" CRLF "B" CRLF becomes "A, B, ", and the trailing separator is
                ' trimmed below.
                Mid(sOut, lInd, 2) = ", "
            End If
        Loop
        If Strings.Right(sOut, 2) = ", " Then
            sOut = Strings.Left(sOut, Len(sOut) - 2)
        End If
        FormatErrorMessages = sOut
    End Function
    ''' <summary>
    ''' Returns whether rValIn lies within the inclusive range for the given condition: 0 is the
    ''' load step number, 1 to 5 are the kernel's RangeInfo row 1, and 6 to 10 are later stages.
    ''' </summary>
    Private Function bValidForImplementation(ByVal iCond As Integer, ByVal rValIn As Single) As Boolean
        Dim mi As Single
        Dim ma As Single

        With PlotHelpers.Kernel
            Select Case iCond
                Case 0
                    mi = 1
                    ma = .NumberOfLoadSteps
                Case 1
                    mi = .RangeInfo(1, 1)
                    ma = .RangeInfo(1, 2)
                Case 2
                    mi = .RangeInfo(1, 3)
                    ma = .RangeInfo(1, 4)
                Case 3
                    mi = .RangeInfo(1, 5)
                    ma = .RangeInfo(1, 6)
                Case 5
                    ' These bounds are multiplied by 100, so a stored range of 0.5 to 1.0 accepts
                    ' 50 to 100.
                    mi = .RangeInfo(1, 7) * 100
                    ma = .RangeInfo(1, 8) * 100
                Case 4
                    mi = .RangeInfo(1, 11)
                    ma = .RangeInfo(1, 12)
                Case 6 To 10
                    ' Condition 6 maps to RangeInfo row 2 and condition 10 to row 6. A condition
                    ' matched by no case leaves both bounds at 0, so only 0 passes.
                    mi = .RangeInfo(iCond - 4, 11)
                    ma = .RangeInfo(iCond - 4, 12)
            End Select
        End With


        If rValIn < mi Or rValIn > ma Then
            bValidForImplementation = False
        Else
            bValidForImplementation = True
        End If

    End Function


    Private Sub cmdMakeRpt_Click(sender As Object, ByVal e As System.EventArgs) Handles cmdMakeRpt.Click
        Dim ss As String

        ss = Trim(TextBox1.Text)
        ' A blank path or a missing file returns without any message.
        If ss = "" Or File.Exists(ss) = False Then Exit Sub

        ' Controls are disabled before DoEvents so the user cannot start a second run or change
        ' the file while the loop yields.
        cmdMakeRpt.Enabled = False
        cmdBrowse.Enabled = False
        pbCancelProcess = False
        cmdViewRpt.Enabled = False
        Me.lblStatus.Text = "Working...Press [Esc] to cancel..."
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        MakeReport()
        'Update the status text, enable the view report button, and enable the make report button
        cmdMakeRpt.Enabled = True
        cmdBrowse.Enabled = True
        pbCancelProcess = True
        cmdViewRpt.Enabled = True
        Me.lblStatus.Text = "Finished making report. Click View Report to view it or input another text file."
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmMultiPointDefLS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            pbCancelProcess = True
            Application.DoEvents()
        End If
    End Sub

    Private Sub cmdViewRpt_Click(sender As Object, ByVal e As System.EventArgs) Handles cmdViewRpt.Click
        If File.Exists(psOutputFileName) Then
            Try
                ' ShellOpen hands the report to the program associated with its extension.
                ShellOpen(psOutputFileName)
            Catch ex As Exception
                'This exception is thrown if there's a file association problem, or other issue)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds a note about the special two-stage mode so the user knows which fixed value the results
    ''' depend on; other modes leave the label unchanged.
    ''' </summary>
    Private Sub frmMultiPointDefLS_Load(sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Select Case PlotHelpers.Kernel.Special2StageMode
            Case 1
                'Typically this would be 50 psiG, but display unit may be different. 
                lblSpecial2StgText.Text = "Based on a fixed n-stg pressure of " & Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 139), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#######0.000") & " " & PlotHelpers.PressureUnit
                lblSpecial2StgText.Visible = True
            Case 2
                ' StageInfo(1, 130) is held in MMscfd and converted to the current flow rate
                ' display unit.
                lblSpecial2StgText.Text = "Based on a Side Stream Out of " & Format(MainForm.ucFlow.Convert(PlotHelpers.Kernel.StageInfo(1, 130), UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "#######0.000") & " " & PlotHelpers.FlowRateUnit
                lblSpecial2StgText.Visible = True
        End Select
    End Sub
End Class
