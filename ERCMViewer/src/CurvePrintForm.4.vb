' Handles three menu commands on the curve print form: exporting the displayed curve data to a
' tab-separated text file, reopening the preview options to refresh the title and Y-axis labels
' before redrawing, and printing. Each command reads MainForm.tabCurves.SelectedIndex to choose
' its data and units. Tabs 0 and 2 carry power, tabs 1 and 3 carry flow, and tab 4 is the
' load-step map. The export pulls its ranges and tables from PlotHelpers.Kernel and converts them
' from psiG, HP and MMscfd into the user's display units. Printing sets _isPrinting only for the
' duration of PrintDocument1.Print.
Imports System.IO

Partial Public Class CurvePrintForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region " Private Declarations "
    ''' <summary>
    ''' Tested for a non-blank value in PrintReport and cleared there when the user declines the
    ''' multi-curve prompt; Trim treats Nothing as blank.
    ''' </summary>
    Dim _customPressures As String
    ''' <summary>
    ''' Reset together with _customPressures when the multi-curve prompt is answered No.
    ''' </summary>
    Dim _pendingVariant As Object
    ''' <summary>
    ''' Set back to 0 before every print job.
    ''' </summary>
    Dim _pageIndex As Integer
#End Region

    ''' <summary>
    ''' Builds the export line by line: a header, then either a square grid for tab 4 or a
    ''' pressure-by-load-step table for tabs 0 to 3. Any exception while opening or writing is
    ''' reported in a message box and is not rethrown.
    ''' </summary>
    Private Sub ExportRawData(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRawData.Click

        Dim TheFileName As String
        Dim TempStr As String
        Dim MaxY As Single
        Dim MinY As Single

        Dim SingleInfo As String
        Dim TempSingleInfo As String
        Dim TempYstr As String
        Dim FirstValue As Single
        Dim LastValue As Single
        Dim CritY As Single
        Dim i As Integer
        Dim ii As Integer
        Dim objConversion As New UnitConversion.UnitConvert

        Dim dlg As New ACI_Message_Box.ACIMsgBox
        ' Set before any pressure conversion so that conversions from gauge psiG use the kernel's
        ' atmospheric pressure.
        objConversion.AtmPressure = PlotHelpers.Kernel.AtmPress
        ' Only informs the user before the save dialog; the button pressed is not checked.
        dlg.Display(PlotHelpers.LocalizedText.GetString("sCreateTextFile"), MsgBoxStyle.DefaultButton1, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        SaveFileDialog1.Filter = "Text Files (*.txt) | *.txt"
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            TheFileName = SaveFileDialog1.FileName

            ' Tab character that separates every cell, so the file opens as columns in a
            ' spreadsheet.
            TempSingleInfo = vbTab
            TempYstr = ""
            SingleInfo = ""

            Try
                Using fs As New StreamWriter(File.Open(TheFileName, FileMode.Create, FileAccess.Write))
                    fs.WriteLine("Graph: " & TempSingleInfo & MainForm.tabCurves.SelectedTab.Text)
                    fs.WriteLine("Date: " & TempSingleInfo & System.DateTime.Now.ToString("yyyy-MMM-dd"))
                    fs.WriteLine("Time: " & TempSingleInfo & System.DateTime.Now.ToString("h:mm tt"))
                    fs.WriteLine()
                    fs.WriteLine("Ts (" & PlotHelpers.TemperatureLabel & "):" & TempSingleInfo & MainForm.ucOptCond3.DisplayValue)
                    fs.WriteLine("Speed (rpm):" & TempSingleInfo & MainForm.ucOptCond2.DisplayValue)
                    ' Tab 4 writes a two-dimensional grid for the load step selected in
                    ' lstLoadSteps instead of one column per load step.
                    If MainForm.tabCurves.SelectedIndex = 4 Then
                        fs.WriteLine("Load Step: " & TempSingleInfo & MainForm.lstLoadSteps.SelectedItem.ToString)

                        ' bhp map
                        FirstValue = PlotHelpers.Kernel.RangeInfo(1, 1)
                        LastValue = PlotHelpers.Kernel.RangeInfo(1, 2)
                        ' RangeInfo(1,1..2) gives the suction span used for the columns, and
                        ' RangeInfo(1,3..4) gives the discharge span used for the rows.
                        MinY = PlotHelpers.Kernel.RangeInfo(1, 3)
                        MaxY = PlotHelpers.Kernel.RangeInfo(1, 4)
                        ' The kernel ranges are held in psiG and are converted to the user's
                        ' PressureUnit before being written.
                        FirstValue = objConversion.Convert(FirstValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                        LastValue = objConversion.Convert(LastValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                        MinY = objConversion.Convert(MinY, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                        MaxY = objConversion.Convert(MaxY, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                        fs.WriteLine()
                        fs.WriteLine("Rows = Discharge Pressure (" & PlotHelpers.PressureUnit & "): Columns = Suction Pressures.")
                        fs.WriteLine()
                        TempStr = "Pressures"
                        ' Every second resolution step is sampled. With ACI_MaxResolution = 100,
                        ' First = 0 and Last = 1000, ii runs 0..50 and writes 51 headers spaced 20
                        ' apart.
                        For ii = 0 To (PlotHelpers.Kernel.ACI_MaxResolution() \ 2)
                            TempStr = TempStr & TempSingleInfo & Format(FirstValue + ii * 2 * (LastValue - FirstValue) / PlotHelpers.Kernel.ACI_MaxResolution(), "####0.0")
                        Next
                        fs.WriteLine(TempStr)
                        For i = 0 To (PlotHelpers.Kernel.ACI_MaxResolution() \ 2)
                            TempStr = Format(MinY + i * 2 * (MaxY - MinY) / PlotHelpers.Kernel.ACI_MaxResolution(), "####0.0")
                            For ii = 0 To (PlotHelpers.Kernel.ACI_MaxResolution() \ 2)
                                ' The first index is the suction column and the second is the
                                ' discharge row, matching the header loop above.
                                CritY = PlotHelpers.Kernel.ACI_XYTable(ii, i, 0)
                                CritY = objConversion.Convert(CritY, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                                ' Zero or negative power leaves an empty cell, keeping the column
                                ' count intact.
                                If CritY > 0 Then
                                    TempStr = TempStr & TempSingleInfo & Format(CritY, "####0.000")
                                Else
                                    TempStr = TempStr & TempSingleInfo & ""
                                End If
                            Next
                            fs.WriteLine(TempStr)
                        Next

                    Else
                        ' Even tabs plot load and odd tabs plot flow; the label is used only in
                        ' the explanatory sentence.
                        Select Case MainForm.tabCurves.SelectedIndex
                            Case 0, 2
                                SingleInfo = "Load (" & PlotHelpers.PowerUnit & ")"
                            Case 1, 3
                                SingleInfo = "Flow (" & PlotHelpers.FlowRateUnit & ")"
                        End Select
                        ' Tabs 0 and 1 vary suction with discharge fixed at ucOptCond1; tabs 2 and
                        ' 3 vary discharge with suction fixed at ucOptCond0.
                        Select Case MainForm.tabCurves.SelectedIndex
                            Case 0, 1
                                TempYstr = "Suction"
                                fs.WriteLine("Pd (" & PlotHelpers.PressureUnit & ")" & TempSingleInfo & MainForm.ucOptCond1.DisplayValue)
                                FirstValue = PlotHelpers.Kernel.RangeInfo(1, 1)
                                LastValue = PlotHelpers.Kernel.RangeInfo(1, 2)
                                FirstValue = objConversion.Convert(FirstValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                                LastValue = objConversion.Convert(LastValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                            Case 2, 3
                                TempYstr = "Discharge"
                                fs.WriteLine("Ps (" & PlotHelpers.PressureUnit & ")" & TempSingleInfo & MainForm.ucOptCond0.DisplayValue)
                                FirstValue = PlotHelpers.Kernel.RangeInfo(1, 3)
                                LastValue = PlotHelpers.Kernel.RangeInfo(1, 4)
                                FirstValue = objConversion.Convert(FirstValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                                LastValue = objConversion.Convert(LastValue, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
                        End Select
                        fs.WriteLine()
                        fs.WriteLine("Far left column lists " & TempYstr & " Pressures, while other columns are " & SingleInfo & " values for various load steps.")
                        fs.WriteLine()
                        TempStr = "Pressure"
                        ' A column header is taken from the list item text before its first colon,
                        ' so "3: Full" gives "LS-3". An item with no colon falls back to the
                        ' 1-based index.
                        For i = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                            TempYstr = MainForm.lstLoadSteps.Items.Item(i - 1).ToString
                            ii = InStr(TempYstr, ":", vbBinaryCompare)
                            If ii = 0 Then
                                TempStr = TempStr & TempSingleInfo & "LS-" & CStr(i)
                            Else
                                TempStr = TempStr & TempSingleInfo & "LS-" & Strings.Left(TempYstr, ii - 1)
                            End If
                        Next
                        fs.WriteLine(TempStr)
                        ' Allows 0.05% above the frame limit so that points sitting exactly on the
                        ' limit are not dropped.
                        Dim MaxAllowedBHP As Single = PlotHelpers.Kernel.ACI_FrameMaxAllowedBHP() * 1.0005
                        ' Unlike the tab 4 grid, every resolution step is written. With
                        ' ACI_MaxResolution = 100 that is 101 rows, from FirstValue to LastValue.
                        For ii = 0 To PlotHelpers.Kernel.ACI_MaxResolution()
                            TempStr = Format(FirstValue + ii * (LastValue - FirstValue) / PlotHelpers.Kernel.ACI_MaxResolution(), "####0.0")
                            For i = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                                CritY = PlotHelpers.Kernel.ACI_FullMapYBHP(ii, i)
                                ' Even tabs write the power itself. Odd tabs write flow only where
                                ' the matching power is positive and within the frame limit.
                                If MainForm.tabCurves.SelectedIndex Mod 2 = 0 Then
                                    CritY = objConversion.Convert(CritY, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                                ElseIf CritY > 0 And CritY < MaxAllowedBHP Then
                                    CritY = PlotHelpers.Kernel.ACI_FullMapYFlow(ii, i)
                                    CritY = MainForm.ucFlow.Convert(CritY, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                                Else
                                    ' A large negative sentinel pushes the point into the
                                    ' empty-cell branch below.
                                    CritY = -2000000000
                                End If
                                If CritY >= 0 Then
                                    TempStr = TempStr & TempSingleInfo & Format(CritY, "####0.00")
                                Else
                                    TempStr = TempStr & TempSingleInfo & ""
                                End If
                            Next
                            fs.WriteLine(TempStr)
                        Next
                    End If
                End Using
                ' Reached only after the Using block has closed and flushed the file.
                dlg = New ACI_Message_Box.ACIMsgBox
                dlg.Display(PlotHelpers.LocalizedText.GetString("sFileCreatedSuccess"), MsgBoxStyle.DefaultButton1, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Catch ex As Exception
                ' The exception message is appended to a fixed English text rather than a
                ' localized string.
                dlg = New ACI_Message_Box.ACIMsgBox
                dlg.Display("Failed to create the raw data file. Reason: " & ex.Message, MsgBoxStyle.DefaultButton1, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shows the options dialog modally and then reapplies its results; the title label keeps its
    ''' current text when Options.Title is empty.
    ''' </summary>
    Private Sub ShowInputsAndAxes(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click
        Dim frmSettingsdlg As New PrintPreviewOptionsForm
        frmSettingsdlg.ShowDialog(Me)
        lblUserMsg.Text = PlotHelpers.Options.Subtitle
        If PlotHelpers.Options.Title <> "" Then lblTitle.Text = PlotHelpers.Options.Title

        If PlotHelpers.Options.ShowMarkers Then
            ' With markers on, Options.LineWidth is taken as the top axis value and
            ' Options.MarkerSize as the bottom one. Both are treated as HP or MMscfd depending on
            ' the tab, and tab 4 gets no conversion.
            Dim MaxY As Single = PlotHelpers.Options.LineWidth
            Dim MinY As Single = PlotHelpers.Options.MarkerSize
            Select Case MainForm.tabCurves.SelectedIndex
                Case 0, 2
                    MaxY = MainForm.ucFlow.Convert(MaxY, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                    MinY = MainForm.ucFlow.Convert(MinY, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                Case 1, 3
                    MaxY = MainForm.ucFlow.Convert(MaxY, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                    MinY = MainForm.ucFlow.Convert(MinY, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
            End Select
            ' The span is split into five steps for six labels. With MaxY = 100 and MinY = 0, h =
            ' 20 and the labels read 100, 80, 60, 40, 20 and 0 from top to bottom.
            Dim h As Single = 0.2 * (MaxY - MinY)
            lblYAxis0.Text = Format(MaxY, "###0.00")
            lblYAxis1.Text = Format(MinY + 4 * h, "###0.00")
            lblYAxis2.Text = Format(MinY + 3 * h, "###0.00")
            lblYAxis3.Text = Format(MinY + 2 * h, "###0.00")
            lblYAxis4.Text = Format(MinY + 1 * h, "###0.00")
            lblYAxis5.Text = Format(MinY, "###0.00")
        End If
        ' The curves are redrawn whether or not the axis labels changed.
        Call RenderCurves(_graphics, _axisPen, 1)
    End Sub

    ''' <summary>
    ''' Before showing the print dialog, gives the user a chance to drop custom pressures when any
    ''' are set.
    ''' </summary>
    Private Sub PrintReport(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        Dim dlg As New ACI_Message_Box.ACIMsgBox
        ' The prompt appears only when custom pressures exist; answering Yes keeps them unchanged.
        If Trim(_customPressures) <> "" Then
            If dlg.Display(PlotHelpers.LocalizedText.GetString("sCreateMulticurves"), MsgBoxStyle.YesNo, "eRCM Viewer", PlotHelpers.LocalizedText.GetString("sYes"), PlotHelpers.LocalizedText.GetString("sNo"), "", Nothing, Nothing) = MsgBoxResult.No Then
                _customPressures = ""
                _pendingVariant = VariantType.Empty
            End If
        End If

        If PrintDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' PrintDocument.Print raises its page events before returning, so the flag stays set
            ' for the whole job.
            _isPrinting = True
            ' Margins are in hundredths of an inch, so each edge gets half an inch.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.DefaultPageSettings.Margins.Left = 50
            PrintDocument1.DefaultPageSettings.Margins.Top = 50
            PrintDocument1.DefaultPageSettings.Margins.Bottom = 50
            PrintDocument1.DefaultPageSettings.Margins.Right = 50

            ' Reset before Print so each job starts counting from its first page.
            _pageIndex = 0

            PrintDocument1.Print()
            _isPrinting = False
        End If
    End Sub
End Class
