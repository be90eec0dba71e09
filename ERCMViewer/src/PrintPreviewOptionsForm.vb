' Edits the print-preview settings held in PlotHelpers.Options and keeps them in step with the
' form's controls. On load the stored values are copied into the controls, with Y-axis values
' changed from HP or MMscfd and polygon points changed from psiG into the user's display units.
' cmdOk_Click reverses that conversion and writes everything back. An empty text box stands for
' the sentinel -999999 in both directions. Save and Load write and read the controls as a text
' file with one value per line in a fixed order. Other handlers suggest a Y-axis scale from the
' kernel's map data and write a load-ID table to a PDF from a report template.
Imports System.IO
Imports UnitConversion
Imports ACI_Message_Box

Public Class PrintPreviewOptionsForm

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub frmPrintPreviewOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim dTemp As Single

        ' The three columns take 20%, 38% and 38% of the grid width. The 4% left over is room for
        ' the row header or the scrollbar.
        Grid1.Columns(0).Width = CInt(Grid1.Width * 0.2)
        Grid1.Columns(1).Width = CInt(Grid1.Width * 0.38)
        Grid1.Columns(2).Width = CInt(Grid1.Width * 0.38)
        ' Adds the ten polygon rows. Later loops index Options.XValues and YValues by grid row, so
        ' both arrays must hold at least RowCount entries.
        Grid1.Rows.Add(10)

        'put flow in desired units for displaying.
        Select Case MainForm.tabCurves.SelectedIndex
            Case 0, 2
                lblYUnits1.Text = PlotHelpers.PowerUnit
                lblYUnits2.Text = PlotHelpers.PowerUnit
                lblYUnits3.Text = PlotHelpers.PowerUnit
            Case 1, 3
                lblYUnits1.Text = PlotHelpers.FlowRateUnit
                lblYUnits2.Text = PlotHelpers.FlowRateUnit
                lblYUnits3.Text = PlotHelpers.FlowRateUnit
        End Select
        lblPressUnits.Text = PlotHelpers.PressureUnit

        'load current settings
        With PlotHelpers.Options
            txtUserTitle.Text = .Title
            txtUserMsg.Text = .Subtitle
            cmbThickness.SelectedIndex = .SeriesId
            chkShowLSLbls.Checked = .IsVisible
            ' Selects the font-size item whose numeric text equals the stored SortOrder. If no
            ' item matches, the selection is left as it was.
            For i = 0 To cmbLSLblFont.Items.Count - 1
                dTemp = PlotHelpers.ParseFloatOrZero(cmbLSLblFont.Items(i).ToString)
                If .SortOrder = dTemp Then
                    cmbLSLblFont.SelectedIndex = i
                    Exit For
                End If
            Next i
            ' -999999 marks a value the user left blank, and it is shown as an empty box.
            If .LineStyle = -999999 Then
                txtHighlightLS.Text = ""
            Else
                txtHighlightLS.Text = CStr(.LineStyle)
            End If

            ' The Y-axis maximum is stored in Options.LineWidth and the minimum in
            ' Options.MarkerSize. cmdOk_Click writes them back to the same fields.
            If .LineWidth = -999999 Then
                txtUserYMax.Text = ""
            Else
                txtUserYMax.Text = CStr(.LineWidth)
            End If
            If .MarkerSize = -999999 Then
                txtUserYMin.Text = ""
            Else
                txtUserYMin.Text = CStr(.MarkerSize)
            End If
            If .Threshold = -999999 Then
                txtUserMaxVal.Text = ""
            Else
                txtUserMaxVal.Text = CStr(.Threshold)
            End If

            'put flow in desired units for displaying.  Doing here in case user wants them different.
            '  The conversion to eRCM standard units are done later in the cmdOk_click sub
            Select Case MainForm.tabCurves.SelectedIndex
                ' Tabs 0 and 2 show power and tabs 1 and 3 show flow. Stored values are always in
                ' HP or MMscfd and are converted only when the box is not blank, so the sentinel
                ' is never converted.
                Case 0, 2
                    If Not txtUserYMax.Text = "" Then txtUserYMax.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserYMax.Text), UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                    If Not txtUserYMin.Text = "" Then txtUserYMin.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserYMin.Text), UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                    If Not txtUserMaxVal.Text = "" Then txtUserMaxVal.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserMaxVal.Text), UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                Case 1, 3
                    If Not txtUserYMax.Text = "" Then txtUserYMax.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserYMax.Text), UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
                    If Not txtUserYMin.Text = "" Then txtUserYMin.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserYMin.Text), UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
                    If Not txtUserMaxVal.Text = "" Then txtUserMaxVal.Text = CStr(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(txtUserMaxVal.Text), UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
            End Select

            ' Refreshes the axis preview labels from the values that have just been converted.
            Call UpdateYValues()

            chkShowFlowCurves.Checked = .IsEnabled
            For i = 0 To cmbFlowInc.Items.Count - 1
                ' The combo items are percentages and Tension is stored as a fraction. For
                ' example, the item "10" gives 0.1.
                dTemp = PlotHelpers.ParseFloatOrZero(cmbFlowInc.Items(i).ToString) / 100
                If .Tension = dTemp Then 'both are singles
                    cmbFlowInc.SelectedIndex = i
                    Exit For
                End If
            Next i
            If cmbFlowInc.SelectedIndex < 0 Then
                cmbFlowInc.SelectedIndex = 9                    ' which is 10%
            End If
            cmdFlowCurvesColor.BackColor = .LineColor
            chkUseShortIDs.Checked = .IsStageSeries
            chkUseRatedLoad.Checked = .IsRatedMark
            chkDrawTriangle.Checked = .ShowOutline
            ' Puts the point numbers 1 to 10 in the first column.
            For i = 0 To Grid1.RowCount - 1
                Grid1.Item(0, i).Value = i + 1
            Next i

            'Fill Grid
            If chkDrawTriangle.Checked Then
                ' Cells are filled only while the outline box is checked. If it is unchecked at
                ' load, the cells stay empty and cmdOk_Click will store -999999 for every point.
                For i = 0 To Grid1.RowCount - 1
                    If .XValues(i) = -999999 Then
                        Grid1.Item(1, i).Value = ""
                    Else
                        ' Polygon points are stored in psiG and shown in PressureUnit. cmdOk_Click
                        ' converts them back.
                        Grid1.Item(1, i).Value = MainForm.ucFlow.Convert(.XValues(i), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                    End If
                    If .YValues(i) = -999999 Then
                        Grid1.Item(2, i).Value = ""
                    Else
                        Grid1.Item(2, i).Value = MainForm.ucFlow.Convert(.YValues(i), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                    End If
                Next i
            Else
                Grid1.Enabled = False
            End If
        End With

    End Sub


    ''' <summary>
    ''' Shows six evenly spaced tick labels from the Y max box down to the Y min box. If either box
    ''' is empty, all six labels are cleared.
    ''' </summary>
    Private Sub UpdateYValues()
        Dim dInc, dTop, dBot As Single
        'figure out yAxis values, if they exist
        If txtUserYMax.Text <> "" And txtUserYMin.Text <> "" Then
            dTop = PlotHelpers.ParseFloatOrZero(txtUserYMax.Text)
            dBot = PlotHelpers.ParseFloatOrZero(txtUserYMin.Text)
            ' Stops a zero or negative span. For example, max 5 and min 5 becomes top 6, which
            ' gives labels 6.00, 5.80, 5.60, 5.40, 5.20 and 5.00.
            If dTop <= dBot Then dTop = dBot + 1.0!
            ' The step is one fifth of the span. For example, top 100 and bottom 0 give a step of
            ' 20 and labels 100, 80, 60, 40, 20 and 0.
            dInc = CSng(0.2 * (dTop - dBot))
            lblY0.Text = Format(dTop, "###0.00")
            lblY1.Text = Format(dBot + 4.0! * dInc, "###0.00")
            lblY2.Text = Format(dBot + 3.0! * dInc, "###0.00")
            lblY3.Text = Format(dBot + 2.0! * dInc, "###0.00")
            lblY4.Text = Format(dBot + 1.0! * dInc, "###0.00")
            lblY5.Text = Format(dBot, "###0.00")
        Else
            lblY0.Text = ""
            lblY1.Text = ""
            lblY2.Text = ""
            lblY3.Text = ""
            lblY4.Text = ""
            lblY5.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the preview labels live while either axis limit is typed in.
    ''' </summary>
    Private Sub txtUserY_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserYMax.TextChanged, txtUserYMin.TextChanged

        Call UpdateYValues()

    End Sub

    ''' <summary>
    ''' Filters typing in the numeric boxes so that only digits, backspace, one decimal separator
    ''' and one leading minus sign get through. Setting KeyChar to Chr(0) discards the key.
    ''' </summary>
    Private Sub txtFloat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserYMax.KeyPress, txtUserMaxVal.KeyPress, _
                                                                                txtUserYMin.KeyPress, txtHighlightLS.KeyPress

        Dim txtCurrent As TextBox = CType(sender, TextBox)
        Dim chrKey As Char
        Const cConsiderMinus = "-"

        chrKey = e.KeyChar

        ' The separator comes from the current culture, so a comma is accepted where the locale
        ' uses one.
        If chrKey = CType(System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator, Char) Then
            ' If the whole text is selected, the box is cleared first so the separator starts a
            ' new value.
            If txtCurrent.SelectionLength >= Len(txtCurrent.Text) Then
                txtCurrent.Text = ""
            End If
            ' When only part of the text is selected, a second separator is still refused if the
            ' text already holds one.
            If txtCurrent.SelectionLength > 0 Then
                If InStr(txtCurrent.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) <> 0 Then
                    ' Only permit 1 decimal point.
                    e.KeyChar = Chr(0)
                End If
                Exit Sub
            End If
            If InStr(txtCurrent.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) <> 0 Then
                ' Only permit 1 decimal point.
                e.KeyChar = Chr(0)
            End If
            Exit Sub

        End If

        Select Case chrKey
            ' Return moves focus to the next control in the same way as Tab.
            Case Chr(13) 'tabchar    Return key/tab key
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                Exit Sub
            Case Chr(45) 'negsign
                ' A minus typed over a full selection clears the box and is kept as the first
                ' character.
                If txtCurrent.SelectionLength >= Len(txtCurrent.Text) Then
                    txtCurrent.Text = ""
                    Exit Sub
                End If
                If InStr(txtCurrent.Text, cConsiderMinus) <> 0 Then
                    ' Only permit 1 negative sign.
                    e.KeyChar = Chr(0)
                ElseIf txtCurrent.SelectionStart <> 0 Then
                    ' Only permit at beginning.
                    e.KeyChar = Chr(0)
                End If
                Exit Sub
            Case Chr(8) 'backspace
                Exit Sub
            Case "0"c To "9"c 'numericals are OK.
                Exit Sub
        End Select

        ' Discard all other input.
        e.KeyChar = Chr(0)

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control. SuppressKeyPress also stops the KeyPress event for
    ''' that key.
    ''' </summary>
    Private Sub txtFloat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserYMax.KeyDown, txtUserMaxVal.KeyDown, _
                                                                                            txtUserYMin.KeyDown, txtHighlightLS.KeyDown
        'ENTER pressed
        If e.KeyCode = Keys.Enter Then
            'Effectively suppress the Pling sound when Enter is pressed.
            e.SuppressKeyPress = True
            'do the "Tab" keyboard Event from the Keyboard
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Suggests Y-axis limits that cover every non-negative point of the active load steps. The
    ''' scale is 50 steps of a rounded step size, and the result is written into the max and min
    ''' boxes in display units.
    ''' </summary>
    Private Sub cmdSuggestScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuggestScale.Click
        Dim ySuct, yMin, yMax, BigStep, dTemp, yTop As Single
        Dim i, j As Integer
        Dim MsgBox As New ACIMsgBox

        ' Index 4 and above are the thumbnail tabs, which have no single Y axis to scale.
        If MainForm.tabCurves.SelectedIndex > 3 Then
            MsgBox.Display("This option is NOT for Thumbnail curves!", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Exit Sub
        End If

        ' Starts min and max at opposite extremes so the first valid point replaces both. Math.Abs
        ' gives +2000000000.
        yMin = Math.Abs(-2000000000)
        yMax = -2000000000

        With PlotHelpers.Kernel
            For j = 1 To .NumberOfLoadSteps
                If .ACI_LoadStepActive(j) Then
                    For i = 0 To .ACI_MaxResolution
                        ' Even tabs read brake horsepower and odd tabs read flow, matching the 0,2
                        ' and 1,3 split used elsewhere.
                        If MainForm.tabCurves.SelectedIndex Mod 2 = 0 Then
                            ySuct = CSng(.ACI_FullMapYBHP(i, j))
                        Else
                            ySuct = CSng(.ACI_FullMapYFlow(i, j))
                        End If

                        ' Negative values, including the -2000000000 marker, are left out of the
                        ' range.
                        If ySuct >= 0 And Not (ySuct = -2000000000) Then
                            If ySuct > yMax Then yMax = ySuct
                            If ySuct < yMin Then yMin = ySuct
                        End If
                    Next
                End If
            Next

            ' If no point passed the filter, the boxes are left unchanged.
            If yMin = Math.Abs(-2000000000) Or yMax = -2000000000 Then 'if none were found
                Exit Sub
            End If

            ' Rounds one fiftieth of the range up to a 1-2-5 style step. Select Case takes the
            ' first matching range, so a boundary value such as exactly 1.0 falls in the lower
            ' bucket and gives 1.0.
            BigStep = (yMax - yMin) / 50.0! 'this is the smallest increment
            Select Case BigStep
                Case 0 To 0.1!
                    BigStep = 0.1!
                Case 0.1! To 1.0!
                    BigStep = 1.0!
                Case 1.0! To 5.0!
                    BigStep = 5.0!
                Case 5.0! To 10.0!
                    BigStep = 10.0!
                Case 10.0! To 20.0!
                    BigStep = 20.0!
                Case 20.0! To 50.0!
                    BigStep = 50.0!
                Case 50.0! To 100.0!
                    BigStep = 100.0!
                Case 100.0! To 200.0!
                    BigStep = 200.0!
                Case 200.0! To 500.0!
                    BigStep = 500.0!
                Case 500.0! To 1000.0!
                    BigStep = 1000.0!
                Case Else
                    ' Steps above 1000 are rounded up to a multiple of 10. For example, 1234 gives
                    ' Int(123.4 + 0.9) * 10 = 1240.
                    BigStep = CSng(Int(BigStep / 10.0! + 0.9) * 10)
            End Select
            ' The bottom is yMin floored to a whole step. For example, yMin 130 and yMax 980 give
            ' a step of 17, which rounds to 20, so the bottom is 120 and the top is 1120.
            dTemp = Int(yMin / BigStep) * BigStep
            yTop = CSng(dTemp + 50.0 * BigStep)
            ' If the data would fill less than the lower 40 steps, the window slides down 10
            ' steps, but never below 0. For example, yMin 500 and yMax 520 give a step of 1, so
            ' the bottom becomes 490 and the top 540.
            If dTemp + 40.0 * BigStep > yMax Then
                dTemp = CSng(dTemp - 10.0 * BigStep)
                If dTemp < 0 Then dTemp = 0 'cant go below 0
                yTop = CSng(dTemp + 50.0 * BigStep)
            End If
            ' The scale is worked out in HP or MMscfd and converted to display units only at the
            ' end.
            Select Case MainForm.tabCurves.SelectedIndex
                Case 0, 2
                    yTop = CSng(MainForm.ucFlow.Convert(yTop, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                    dTemp = CSng(MainForm.ucFlow.Convert(dTemp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                Case 1, 3
                    yTop = CSng(MainForm.ucFlow.Convert(yTop, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
                    dTemp = CSng(MainForm.ucFlow.Convert(dTemp, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
            End Select
            txtUserYMax.Text = Format(yTop, "######0.00")
            txtUserYMin.Text = Format(dTemp, "######0.00")
        End With
    End Sub


    ''' <summary>
    ''' Copies every control back into PlotHelpers.Options. Blank boxes become -999999, and Y values
    ''' and polygon points are converted back to HP, MMscfd or psiG.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim i As Integer

        With PlotHelpers.Options
            .Title = txtUserTitle.Text
            .Subtitle = txtUserMsg.Text
            .SeriesId = cmbThickness.SelectedIndex
            .IsVisible = chkShowLSLbls.Checked
            ' The font size is stored as a whole number, so a fractional item is truncated by
            ' CInt.
            .SortOrder = CInt(PlotHelpers.ParseFloatOrZero(cmbLSLblFont.Text))
            If txtHighlightLS.Text = "" Then
                .LineStyle = -999999
            Else
                ' CInt truncates any decimals typed into the highlight box.
                .LineStyle = CInt(PlotHelpers.ParseFloatOrZero(txtHighlightLS.Text))
            End If
            If txtUserYMax.Text = "" Then
                .LineWidth = -999999
            Else
                .LineWidth = PlotHelpers.ParseFloatOrZero(txtUserYMax.Text)
            End If
            If txtUserYMin.Text = "" Then
                .MarkerSize = -999999
            Else
                .MarkerSize = PlotHelpers.ParseFloatOrZero(txtUserYMin.Text)
            End If
            ' ShowMarkers is set only when both the Y max and Y min were entered.
            If (.LineWidth <> -999999) And (.MarkerSize <> -999999) Then
                .ShowMarkers = True
            Else
                .ShowMarkers = False
            End If
            If txtUserMaxVal.Text = "" Then
                .Threshold = -999999
            Else
                .Threshold = PlotHelpers.ParseFloatOrZero(txtUserMaxVal.Text)
            End If

            'convert flow in desired units to flow in eRCM standard units.
            Select Case MainForm.tabCurves.SelectedIndex
                Case 0, 2
                    If .LineWidth <> -999999 Then .LineWidth = CSng(MainForm.ucFlow.Convert(.LineWidth, UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
                    If .MarkerSize <> -999999 Then .MarkerSize = CSng(MainForm.ucFlow.Convert(.MarkerSize, UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
                    If .Threshold <> -999999 Then .Threshold = CSng(MainForm.ucFlow.Convert(.Threshold, UnitTypeEnum.TypePower, PlotHelpers.PowerUnit, "HP"))
                Case 1, 3
                    If .LineWidth <> -999999 Then .LineWidth = CSng(MainForm.ucFlow.Convert(.LineWidth, UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                    If .MarkerSize <> -999999 Then .MarkerSize = CSng(MainForm.ucFlow.Convert(.MarkerSize, UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
                    If .Threshold <> -999999 Then .Threshold = CSng(MainForm.ucFlow.Convert(.Threshold, UnitTypeEnum.TypeFlowRate, PlotHelpers.FlowRateUnit, "MMscfd"))
            End Select

            .IsEnabled = chkShowFlowCurves.Checked
            ' The combo shows a percentage and Tension stores a fraction. For example, "10" gives
            ' 0.1.
            .Tension = PlotHelpers.ParseFloatOrZero(cmbFlowInc.Text) / 100
            .LineColor = cmdFlowCurvesColor.BackColor
            .IsStageSeries = chkUseShortIDs.Checked
            .IsRatedMark = chkUseRatedLoad.Checked
            .ShowOutline = chkDrawTriangle.Checked

            ' An empty cell is stored as -999999. Any other cell is parsed and converted from
            ' PressureUnit to psiG.
            For i = 0 To Grid1.RowCount - 1
                If CStr(Grid1.Item(1, i).Value) = "" Then
                    .XValues(i) = -999999
                Else
                    .XValues(i) = CSng(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(CStr(Grid1.Item(1, i).Value)), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
                End If
                If CStr(Grid1.Item(2, i).Value) = "" Then
                    .YValues(i) = -999999
                Else
                    .YValues(i) = CSng(MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(CStr(Grid1.Item(2, i).Value)), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
                End If
            Next i
        End With

        Me.Close()

    End Sub

    ''' <summary>
    ''' The polygon grid can be edited only while the outline option is checked.
    ''' </summary>
    Private Sub chkDrawTriangle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrawTriangle.CheckedChanged

        If chkDrawTriangle.Checked = True Then
            Grid1.Enabled = True
        Else
            Grid1.Enabled = False
        End If
    End Sub

    Private Sub cmdFlowCurvesColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFlowCurvesColor.Click
        ' A cancelled dialog leaves the button color unchanged.
        If ColorDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            cmdFlowCurvesColor.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Writes the form's controls, not Options, to a .pps file. There are 18 fixed lines followed
    ''' by the X and Y cell for each grid row, which makes 38 lines for 10 rows. cmdLoad_Click reads
    ''' them back in this exact order, so both methods must change together.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer

        SaveFileDialog1.Filter = "Print Preview Settings (*.pps) |*.pps"
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Try
                ' FileMode.Create replaces any existing file of the same name.
                Using sw As New StreamWriter(File.Open(SaveFileDialog1.FileName, FileMode.Create, FileAccess.Write))
                    With sw
                        .WriteLine(txtUserTitle.Text)             ' save the contents
                        .WriteLine(txtUserMsg.Text)             ' of the form to a
                        .WriteLine(cmbThickness.SelectedIndex)  ' new file
                        .WriteLine(chkShowLSLbls.Checked)
                        .WriteLine(cmbLSLblFont.Text)
                        .WriteLine(txtHighlightLS.Text)
                        .WriteLine(txtUserYMax.Text)
                        .WriteLine(txtUserYMin.Text)
                        .WriteLine(txtUserMaxVal.Text)
                        .WriteLine(chkShowFlowCurves.Checked)
                        .WriteLine(cmbFlowInc.Text)
                        ' The color is written as four integer lines in A, R, G, B order, which is
                        ' the argument order of Color.FromArgb in cmdLoad_Click.
                        .WriteLine(CInt(cmdFlowCurvesColor.BackColor.A))
                        .WriteLine(CInt(cmdFlowCurvesColor.BackColor.R))
                        .WriteLine(CInt(cmdFlowCurvesColor.BackColor.G))
                        .WriteLine(CInt(cmdFlowCurvesColor.BackColor.B))
                        .WriteLine(chkUseShortIDs.Checked)
                        .WriteLine(chkUseRatedLoad.Checked)
                        .WriteLine(chkDrawTriangle.Checked)
                        For i = 0 To Grid1.RowCount - 1
                            .WriteLine(CStr(Grid1.Item(1, i).Value))
                            .WriteLine(CStr(Grid1.Item(2, i).Value))
                        Next
                    End With
                End Using
            Catch ex As Exception
                Dim MsgBox As New ACIMsgBox
                MsgBox.Display("An error occurred trying to save the file. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads a .pps file line by line in the order cmdSave_Click writes it. A bad line makes CInt,
    ''' CBool or CSng throw, which shows the error box. Any controls filled before that line keep
    ''' their new values.
    ''' </summary>
    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        Dim i As Integer
        Dim s(4) As String

        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Try
                Dim dTemp As Single
                Using sr As New StreamReader(File.Open(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read, FileShare.Read))
                    With sr
                        txtUserTitle.Text = .ReadLine              ' load the contents
                        txtUserMsg.Text = .ReadLine            ' of selected file to this form.
                        cmbThickness.SelectedIndex = CInt(.ReadLine)
                        chkShowLSLbls.Checked = CBool(.ReadLine)
                        ' The font-size item is chosen by comparing numbers, so "10" and "10.0"
                        ' both match. If nothing matches, the selection does not change.
                        dTemp = CSng(.ReadLine)
                        For i = 0 To cmbLSLblFont.Items.Count - 1
                            If PlotHelpers.ParseFloatOrZero(cmbLSLblFont.Items(i).ToString) = dTemp Then
                                cmbLSLblFont.SelectedIndex = i
                                Exit For
                            End If
                        Next i
                        txtHighlightLS.Text = .ReadLine
                        txtUserYMax.Text = .ReadLine
                        txtUserYMin.Text = .ReadLine
                        txtUserMaxVal.Text = .ReadLine
                        chkShowFlowCurves.Checked = CBool(.ReadLine)
                        dTemp = CSng(.ReadLine)
                        For i = 0 To cmbFlowInc.Items.Count - 1
                            If PlotHelpers.ParseFloatOrZero(cmbFlowInc.Items(i).ToString) = dTemp Then
                                cmbFlowInc.SelectedIndex = i
                                Exit For
                            End If
                        Next i
                        ' Alpha, red, green and blue are read in that order to rebuild the color.
                        s(0) = .ReadLine
                        s(1) = .ReadLine
                        s(2) = .ReadLine
                        s(3) = .ReadLine
                        cmdFlowCurvesColor.BackColor = Color.FromArgb(CInt(s(0)), CInt(s(1)), CInt(s(2)), CInt(s(3)))
                        chkUseShortIDs.Checked = CBool(.ReadLine)
                        chkUseRatedLoad.Checked = CBool(.ReadLine)
                        ' Setting this box also enables or disables the grid through
                        ' chkDrawTriangle_CheckedChanged.
                        chkDrawTriangle.Checked = CBool(.ReadLine)
                        'Fill Grid
                        For i = 0 To Grid1.RowCount - 1
                            Grid1.Item(1, i).Value = .ReadLine
                            Grid1.Item(2, i).Value = .ReadLine
                        Next
                    End With
                End Using
            Catch ex As Exception
                Dim MsgBox As New ACIMsgBox
                MsgBox.Display("An error occurred trying to load the file. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills report template 2 with the file name, date, time, load unit, load percentages and
    ''' logo. It then passes the buffer to RpnEngine to be written as a PDF and opens the file if it
    ''' exists. Nothing happens when the template is blank.
    ''' </summary>
    Private Sub cmdPrintIDTAble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintIDTAble.Click
        Dim sBuffer, sRes As String
        Dim lCurrVal, scale As Integer
        Dim MsgBox As New ACIMsgBox

        ' The Static flag lasts across calls. The first save starts in My Documents, and later
        ' saves clear InitialDirectory so the dialog uses its own default.
        Static firstpass As Boolean = True
        If Trim(CStr(PlotHelpers.ReportTemplates(2))) <> "" Then            'make sure template is not blank
            SaveFileDialog1.FileName = "eRCM_Viewer_Thumbnails_ID"                              'Configure Save Dialog Box
            SaveFileDialog1.Filter = "PDF File (*.pdf)|*.pdf"
            If firstpass = True Then                'configure initial directory
                firstpass = False
                SaveFileDialog1.InitialDirectory = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments
            Else
                SaveFileDialog1.InitialDirectory = ""
            End If

            If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then 'do the save

                ' The ID table is produced with the short-ID option turned on. If the user then
                ' presses OK, IsStageSeries is saved as True.
                If Not chkUseShortIDs.Checked Then
                    chkUseShortIDs.Checked = True
                End If
                Me.Cursor = Cursors.WaitCursor

                sBuffer = CStr(PlotHelpers.ReportTemplates(2))

                ' The file name shown in the report is cut to its first 24 characters.
                sBuffer = sBuffer.Replace("[VIEWERFILE]", Microsoft.VisualBasic.Left(IO.Path.GetFileName(PlotHelpers.CurrentFileName), 24))
                sBuffer = sBuffer.Replace("[DATE]", Date.Now.ToString("yyyy-MMM-dd"))
                sBuffer = sBuffer.Replace("[TIME]", Date.Now.ToString("h:mm tt"))
                sBuffer = sBuffer.Replace("[LOADUNIT]", PlotHelpers.PowerUnit)

                ' Fills the placeholders [L0] to [L20] with 100% down to 0% of the rated BHP in
                ' steps of 5%. For example, a rating of 1000 gives 1000 for [L0], 950 for [L1] and
                ' 0 for [L20].
                scale = -1
                For lCurrVal = 100 To 0 Step -5
                    scale += 1
                    sRes = CStr(PlotHelpers.Kernel.ACI_FrameRatedBHP * lCurrVal / 100)
                    sBuffer = sBuffer.Replace("[L" & scale & "]", sRes)
                Next

                sBuffer = sBuffer.Replace("[ACILOGO]", PlotHelpers.ReportLogo)

                Try

                    'write to file:
                    sRes = PlotHelpers.RpnEngine.RpsConvertBuffer(sBuffer)
                    PlotHelpers.RpnEngine.RpsWriteToFile(SaveFileDialog1.FileName, sRes)
                    ' The cursor is reset on both the success path and the failure path.
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    Dim ErrBox As New ACIMsgBox
                    ErrBox.Display(PlotHelpers.LocalizedText.GetString("sRptGenFail") & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                    Me.Cursor = Cursors.Default
                End Try
                ' Lets pending UI messages run and waits briefly before checking for the written
                ' file.
                Application.DoEvents()
                Threading.Thread.Sleep(100)

                ' The PDF is opened only if a file exists at the chosen path after the write
                ' attempt.
                If System.IO.File.Exists(SaveFileDialog1.FileName) = True Then 'opens in default reader
                    ShellOpen(SaveFileDialog1.FileName)
                End If
            End If
        End If
    End Sub


End Class
