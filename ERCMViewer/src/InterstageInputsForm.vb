' Lets the user type per-stage gage readings (suction and discharge pressure and temperature, Zs,
' Zd and Gas-K) into a grid, writes them into the shared kernel in user-point mode, recalculates a
' single point and shows the derived pressure ratio, flange pressures, load and flow in read-only
' rows. On load it saves each stage's Gas-K and copies the stage columns from the main form's
' stage grid. On closing it writes the saved Gas-K values back, so K edits do not outlast the
' form. The grid can be copied as tab-separated text or printed as a screen capture, and typing is
' limited to digits and one decimal separator.
Imports UnitConversion
Imports System.Drawing.Printing

Public Class InterstageInputsForm

    ''' <summary>
    ''' Indexed by stage number from 1, as filled on load. Element 0 and any stage not filled stay
    ''' 0, which the closing handler's greater-than-zero test skips.
    ''' </summary>
    Private originalGasK(6) As Single 'Original Gas-K

    Private Sub InterstageInputsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim colIndex As Integer
        Dim rowIndex As Integer

        Dim stageCount As Integer
        ' The K values are saved before any user edit reaches the kernel, so the closing handler
        ' restores the pre-form values.
        stageCount = PlotHelpers.Kernel.NumberOfStages

        For rowIndex = 1 To stageCount
            Me.originalGasK(rowIndex) = PlotHelpers.Kernel.StageInfo(rowIndex, MW_StageInfo.iGas_k)
        Next

        PlotHelpers.SetDoubleBuffered(Grid, True)

        With Grid
            .Rows.Add(13) 'Make room for all readings...

            ' Column 0 holds row titles, column 1 units, and column n+1 holds stage n.
            .Columns(0).Width = CInt(.Width * 0.15)

            For colIndex = 1 To .ColumnCount - 1 'Skip the First Column
                .Columns(colIndex).Width = CInt(.Width * 0.13) 'Set Data Columns Width
            Next 'Cell Readings
            ' Rows 0 to 6 are editable inputs. Later rows are calculated outputs, so they are
            ' locked and shaded, with only the stage columns coloured.
            For rowIndex = 7 To .RowCount - 1 'Skip the first 7 rows
                .Rows(rowIndex).ReadOnly = True 'All those cells are read only.
                For colIndex = 2 To .ColumnCount - 1
                    .Item(colIndex, rowIndex).Style.BackColor = Drawing.Color.Thistle
                Next
            Next
            'Title each row
            .Item(0, 0).Value = "Ps @ Gage:"
            .Item(0, 1).Value = "Pd @ Gage:"
            .Item(0, 2).Value = "Ts @ Gage:"
            .Item(0, 3).Value = "Td @ Gage:"
            .Item(0, 4).Value = "Zs:"
            .Item(0, 5).Value = "Zd:"
            .Item(0, 6).Value = "Gas-K"
            .Item(0, 7).Value = "Pressure Ratio:"
            .Item(0, 8).Value = "Ps @ Flange:"
            .Item(0, 9).Value = "Pd @ Flange:"
            .Item(0, 10).Value = "Load Per Stage:"
            .Item(0, 11).Value = "Flow Per Stage:"


            'Add Units Information for the compressor
            .Item(1, 0).Value = PlotHelpers.PressureUnit
            .Item(1, 1).Value = PlotHelpers.PressureUnit
            .Item(1, 2).Value = PlotHelpers.TemperatureLabel
            .Item(1, 3).Value = PlotHelpers.TemperatureLabel
            .Item(1, 4).Value = ""
            .Item(1, 5).Value = ""
            .Item(1, 6).Value = ""
            .Item(1, 7).Value = ""

            .Item(1, 8).Value = PlotHelpers.PressureUnit
            .Item(1, 9).Value = PlotHelpers.PressureUnit

            .Item(1, 10).Value = PlotHelpers.PowerUnit
            .Item(1, 11).Value = PlotHelpers.FlowRateUnit

            ' Main-grid column c maps to column c+1 here because of the extra units column.
            ' Copying visibility hides the same stages, and the copy button depends on that. Rows
            ' keep the same index, so the main grid's row order must match rows 0 onward here, and
            ' its last row is not copied.
            For colIndex = 1 To MainForm.gridStages.Columns.Count - 1 'Stage Data Columns
                .Columns(colIndex + 1).Visible = MainForm.gridStages.Columns(colIndex).Visible 'Important...
                For rowIndex = 0 To MainForm.gridStages.Rows.Count - 2
                    .Item(colIndex + 1, rowIndex).Value = MainForm.gridStages.Item(colIndex, rowIndex).Value
                Next
            Next colIndex


        End With

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        UpdateResults()
    End Sub


    ''' <summary>
    ''' For each stage, reads column stage+1, converts display units to psiG and deg F, writes the
    ''' values to the kernel, recalculates, then reads the results back into rows 7 to 11 of the
    ''' same column.
    ''' </summary>
    Private Sub UpdateResults()
        'Updates the Sheet with the manual data.
        'If item are greater than 0, store them.
        Dim stage As Integer
        Dim tempValue As Single
        Dim converter As New UnitConvert
        ' Lets the local converter move between gauge and absolute pressure using the kernel's
        ' atmospheric pressure.
        converter.AtmPressure = PlotHelpers.Kernel.AtmPress

        Dim inputValue As Single
        With Grid

            ' User-point mode stays on for all writes and calculations in the loop and is switched
            ' off after it.
            PlotHelpers.Kernel.ACI_SetInUserPointMode(True)
            For stage = 1 To PlotHelpers.Kernel.NumberOfStages
                tempValue = CSng(PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 6).Value)) 'Gas-K
                ' A blank or zero Gas-K cell leaves the stage's current K alone. The other inputs
                ' are written even when they parse to zero.
                If tempValue > 0 Then
                    PlotHelpers.Kernel.ACI_SetStageDataKValue(stage, CDbl(tempValue))
                    ' The derived terms are kept in step with K. For example, K = 1.25 gives 1/K =
                    ' 0.8 and 1 - 1/K = 0.2.
                    PlotHelpers.Kernel.ACI_SetStageDataInverseK(stage, 1 / tempValue)
                    PlotHelpers.Kernel.ACI_SetStageDataOneMinusInvK(stage, 1 - 1 / tempValue)
                End If

                inputValue = MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 0).Value), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
                PlotHelpers.Kernel.ACI_ChangeSuctPressG(CDbl(inputValue), stage, True)
                inputValue = MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 1).Value), UnitConversion.UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
                PlotHelpers.Kernel.ACI_ChangeDischPressG(CDbl(inputValue), stage, True)
                inputValue = MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 2).Value), UnitConversion.UnitTypeEnum.TypeTemperature, PlotHelpers.TemperatureLabel, "deg F")
                PlotHelpers.Kernel.ACI_ChangeSuctTempF(CDbl(inputValue), stage, False)
                inputValue = MainForm.ucFlow.Convert(PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 3).Value), UnitConversion.UnitTypeEnum.TypeTemperature, PlotHelpers.TemperatureLabel, "deg F")
                PlotHelpers.Kernel.ACI_SetStageDataDischTempF(stage, CDbl(inputValue))
                ' The Rankine value is Fahrenheit plus 459.67, so 100 deg F is stored as 559.67 R.
                PlotHelpers.Kernel.ACI_SetStageDataDischTempR(stage, inputValue + 459.67)

                inputValue = PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 4).Value)
                PlotHelpers.Kernel.ACI_SetStageDataZs(stage, CDbl(inputValue))

                inputValue = PlotHelpers.ParseFloatOrZero(.Item(stage + 1, 5).Value)
                PlotHelpers.Kernel.ACI_SetStageDataZd(stage, CDbl(inputValue))

                ' The calculation runs once per stage, after that stage's inputs are written, so
                ' each stage's outputs are read straight after its own recalculation.
                PlotHelpers.Kernel.ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)

                'Make the stuff to be displayed....readable...
                .Item(stage + 1, 7).Value = Format(PlotHelpers.Kernel.StageInfo(stage, MW_StageInfo.iRp), "#0.0000")
                ' The kernel's flange pressure minus atmospheric pressure gives gauge pressure.
                ' For example, 114.7 - 14.7 gives 100 psig, which is then converted to the display
                ' unit.
                tempValue = CSng(PlotHelpers.Kernel.StageInfo(stage, MW_StageInfo.iPsFlange) - PlotHelpers.Kernel.AtmPress)
                tempValue = CSng(converter.Convert(tempValue, UnitConversion.UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit))
                .Item(stage + 1, 8).Value = Format(tempValue, "#####0.00")
                tempValue = CSng(PlotHelpers.Kernel.StageInfo(stage, MW_StageInfo.iPdFlange) - PlotHelpers.Kernel.AtmPress)
                tempValue = CSng(converter.Convert(tempValue, UnitConversion.UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit))
                .Item(stage + 1, 9).Value = Format(tempValue, "#####0.00")

                tempValue = CSng(PlotHelpers.Kernel.StageInfo(stage, MW_StageInfo.iPower))
                tempValue = CSng(converter.Convert(tempValue, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                .Item(stage + 1, 10).Value = Format(tempValue, "#######0.00")

                ' Flow comes from the kernel in MMscfd and is converted to the selected flow unit.
                tempValue = CSng(PlotHelpers.Kernel.ACI_FlowPerStage(stage))
                tempValue = CSng(converter.Convert(tempValue, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
                .Item(stage + 1, 11).Value = Format(tempValue, "#######0.00")

            Next

        End With
        PlotHelpers.Kernel.ACI_SetInUserPointMode(False)

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim infoBox As ACI_Message_Box.ACIMsgBox
        Dim copyText As String
        Dim rowIndex As Integer
        Dim colIndex As Integer

        infoBox = New ACI_Message_Box.ACIMsgBox
        copyText = ""

        With Grid
            ' Builds one block per stage: the column header, then the title, unit and value for
            ' each row, separated by tabs. The loop stops at the first hidden stage column, so any
            ' visible column after it is left out.
            For colIndex = 2 To .ColumnCount - 1
                If Not .Columns(colIndex).Visible Then Exit For
                copyText = copyText & .Columns(colIndex).HeaderText & vbCrLf
                For rowIndex = 0 To .RowCount - 1
                    copyText = copyText & .Item(0, rowIndex).Value & vbTab
                    copyText = copyText & .Item(1, rowIndex).Value & vbTab
                    copyText = copyText & .Item(colIndex, rowIndex).Value & vbCrLf
                Next
                copyText = copyText & vbCrLf
            Next

            System.Windows.Forms.Clipboard.SetText(copyText)
            infoBox.Display(PlotHelpers.LocalizedText.GetString("sTableCopied"), MsgBoxStyle.OkOnly, "NORLETEC's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        End With


    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Margins are in hundredths of an inch, so the page uses a 0.2-inch border in
            ' landscape.
            PrintDocument1.DefaultPageSettings.Landscape = True
            Me.PrintDocument1.DefaultPageSettings.Margins = New Printing.Margins(20, 20, 20, 20)
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim pageImage As Bitmap

        ' Prints a bitmap of the whole form at the page origin, on a single page, rather than
        ' drawing the grid cell by cell.
        pageImage = PlotHelpers.CaptureControl(Me)
        e.Graphics.DrawImage(pageImage, 0, 0)
        pageImage.Dispose()
    End Sub

    ''' <summary>
    ''' Puts back the K, 1/K and 1 - 1/K values saved on load, whatever was applied through the
    ''' update button.
    ''' </summary>
    Private Sub InterstageInputsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        'if closing...
        'Make sure the old K Values are set back..
        'Don't worry about units, just restore original value.
        Dim stageIndex As Integer
        With PlotHelpers.Kernel
            For stageIndex = 0 To .NumberOfStages
                If Me.originalGasK(stageIndex) > 0 Then
                    .ACI_SetStageDataKValue(stageIndex, Me.originalGasK(stageIndex))
                    .ACI_SetStageDataInverseK(stageIndex, 1 / Me.originalGasK(stageIndex))
                    .ACI_SetStageDataOneMinusInvK(stageIndex, 1 - 1 / Me.originalGasK(stageIndex))
                End If
            Next
        End With

    End Sub


    Private Sub Grid_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid.EditingControlShowing

        Dim editBox As System.Windows.Forms.TextBox
        editBox = e.Control

        ' The editing control is reused from cell to cell, so detaching first keeps the handler
        ' from being attached more than once. Removing a handler that was never added does
        ' nothing.
        RemoveHandler editBox.KeyPress, AddressOf EditBox_KeyPress

        If TypeOf e.Control Is System.Windows.Forms.TextBox Then
            AddHandler editBox.KeyPress, AddressOf EditBox_KeyPress
        End If
    End Sub

    Private Sub EditBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim editControl As System.Windows.Forms.DataGridViewTextBoxEditingControl
        Dim textLength As Short

        editControl = CType(sender, System.Windows.Forms.DataGridViewTextBoxEditingControl)

        ' Backspace and Escape always pass through so editing and cancelling still work.
        If e.KeyChar <> ChrW(Keys.Back) AndAlso e.KeyChar <> ChrW(Keys.Escape) Then

            textLength = Len(Grid.EditingControl.Text)

            Select Case e.KeyChar
                ' Only digits are accepted unchanged, so a minus sign cannot be typed.
                Case "0"c To "9"c 'Allow Numbers
                ' The separator comes from the current culture, and only its first character is
                ' matched.
                Case CChar(System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    ' When the whole text is selected, it is cleared so the separator replaces the
                    ' selection.
                    If editControl.SelectionLength >= Len(editControl.Text) Then
                        editControl.Text = ""
                    End If

                    ' With a partial selection, the separator is still rejected if the text
                    ' already contains one, even when that one lies inside the selection.
                    If editControl.SelectionLength > 0 Then
                        If InStr(editControl.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
                            e.KeyChar = Chr(0)
                            Exit Sub
                        End If
                    Else
                        If InStr(editControl.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then 'If there is already a decimal in the field, don't let another one be added....
                            e.KeyChar = Chr(0)
                            Exit Sub
                        End If
                    End If
                ' Setting KeyChar to Chr(0) suppresses the key.
                Case Else 'All imput is ignored.
                    e.KeyChar = Chr(0)
            End Select
        End If
    End Sub

End Class
