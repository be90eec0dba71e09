' Prints the selected curve chart in landscape and exports a load-sharing report to PDF.
' DrawCurvePage fits a plot rectangle inside the page margins, draws a grid, copies the on-screen
' labels onto the page, then passes the same Graphics and pen to RenderCurves to draw the curves
' on top. When PromptForPressures has stored a pressure list in _customPressures and
' _pendingVariant, each page first sets the kernel to the next pressure in that list, recalculates
' the map and advances _pageIndex, so one print job yields one page per entered pressure.
' ExportToPdf hands the chosen path to ExportLoadStepsReport through _convertOptions and opens the
' file once it exists.
Partial Public Class CurvePrintForm
    Inherits Form

    ''' <summary>
    ''' Path of the PDF file chosen in ExportToPdf, checked and opened after ExportLoadStepsReport
    ''' runs.
    ''' </summary>
    Private _convertOptions As String
    ''' <summary>
    ''' Page margin edges, refreshed from MarginBounds on every printed page.
    ''' </summary>
    Private _marginLeft As Single
    Private _marginTop As Single
    Private _marginRight As Single
    Private _marginBottom As Single
    ''' <summary>
    ''' Right and bottom edges of the plot rectangle: the right and bottom margins pulled in by 10
    ''' and 80 units.
    ''' </summary>
    Private _plotRight As Single
    Private _plotBottom As Single


    ''' <summary>
    ''' Each call renders one page. With a custom pressure list it also moves to the next pressure
    ''' and sets HasMorePages; without one, HasMorePages keeps its default of False and a single
    ''' page prints.
    ''' </summary>
    Private Sub DrawCurvePage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Purpose:  Event handler for PrintDocument1. Draws one page.
        Const LeftOffset As Single = 80.0! ' Left edge of plot area inside margin bounds.
        Const TopOffset As Single = 80.0! ' Top edge of plot area inside margin bounds.
        Const RightOffset As Single = 10.0! ' Right edge of plot area inside margin bounds.
        Const BottomOffset As Single = 80.0! ' Bottom edge of plot area inside margin bounds.
        Dim xPos, yPos As Single
        Dim caption As String
        Dim index As Integer
        Dim pressure As Single
        Dim drawPen As New Pen(Brushes.Black, 2)
        Dim gridPos As Single
        Dim clrBox As New SolidBrush(Color.Black)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' Open an unclipped curve.
        If Trim(_customPressures) <> "" Then
            ' Find corresponding record in named data range.
            If MainForm.tabCurves.SelectedIndex < 2 Then
                ' Outlet data.
                pressure = Math.Max(Math.Min(CSng(_pendingVariant(_pageIndex)), PlotHelpers.Kernel.RangeInfo(1, 4)), PlotHelpers.Kernel.RangeInfo(1, 3))
                ' The pressure was clamped between RangeInfo(1, 3) and RangeInfo(1, 4), so with
                ' bounds of 50 and 300 an entry of 400 prints as 300 and 20 as 50. The caption
                ' shows that clamped value with the current temperature and speed.
                lblOptCond.Text = "Pd=" & pressure & " " & PlotHelpers.PressureUnit & ", " &
                    "Ts=" & MainForm.ucOptCond3.DisplayValue &
                    " " & PlotHelpers.TemperatureLabel & ", " &
                    MainForm.ucOptCond2.DisplayValue &
                    " rpm"
                ' Writing the clamped pressure back to ucOptCond1 keeps the main form's operating
                ' condition in step with the page being printed.
                MainForm.ucOptCond1.DisplayValue = pressure
                PlotHelpers.Kernel.ACI_ChangeDischPressG(pressure, PlotHelpers.Kernel.NumberOfStages, False)
                PlotHelpers.Kernel.ACI_CalcWholeMap(True)
            Else
                ' Inlet data.
                pressure = Math.Max(Math.Min(CSng(_pendingVariant(_pageIndex)), PlotHelpers.Kernel.RangeInfo(1, 2)), PlotHelpers.Kernel.RangeInfo(1, 1))
                ' The suction side uses RangeInfo(1, 1) and RangeInfo(1, 2) as its bounds and
                ' labels the value Ps instead of Pd.
                lblOptCond.Text = "Ps=" & pressure & " " & PlotHelpers.PressureUnit & ", " &
                    "Ts=" & MainForm.ucOptCond3.DisplayValue &
                    " " & PlotHelpers.TemperatureLabel & ", " &
                    MainForm.ucOptCond2.DisplayValue &
                    " rpm"
                MainForm.ucOptCond0.DisplayValue = pressure
                ' The map is recalculated for this page's pressure before anything on the page is
                ' drawn.
                PlotHelpers.Kernel.ACI_ChangeSuctPressG(pressure, 1, False)
                PlotHelpers.Kernel.ACI_CalcWholeMap(False)
            End If
        End If

        ' Get margin info from MarginBounds to anchor the viewing area.
        _marginLeft = e.MarginBounds.Left
        _marginRight = e.MarginBounds.Right
        _marginTop = e.MarginBounds.Top
        _marginBottom = e.MarginBounds.Bottom

        ' The plot rectangle is the margin box inset by 80 on the left, top and bottom and by 10
        ' on the right. For a margin box running from 100 to 1000 across, the plot runs from 180
        ' to 990, so _clipWidth is 810.
        _clipX = _marginLeft + LeftOffset
        _clipY = _marginTop + TopOffset
        _plotRight = _marginRight - RightOffset
        _plotBottom = _marginBottom - BottomOffset
        '' Calculate width and length of the viewing area.
        _clipWidth = _plotRight - _clipX
        _clipHeight = _plotBottom - _clipY

        ' Draw grid lines (print only).
        With e.Graphics
            ' The grid is drawn first so the box, labels and curves paint over it. Major lines
            ' fall every fifth of the plot size and minor lines every fiftieth, giving ten minor
            ' divisions per major cell. With _clipWidth at 810, major columns are 162 units apart
            ' and minor ones 16.2.
            drawPen.Color = Color.LightGray
            drawPen.Width = 2
            ' Draw major columns.
            For gridPos = _clipX To _plotRight Step _clipWidth / 5
                .DrawLine(drawPen, gridPos, _clipY, gridPos, _plotBottom)
            Next
            ' Draw major rows.
            For gridPos = _clipY To _plotBottom Step _clipHeight / 5
                .DrawLine(drawPen, _clipX, gridPos, _plotRight, gridPos)
            Next
            drawPen.Width = 1
            ' Draw minor columns.
            For gridPos = _clipX To _plotRight Step _clipWidth / 50
                .DrawLine(drawPen, gridPos, _clipY, gridPos, _plotBottom)
            Next
            ' Draw minor rows.
            For gridPos = _clipY To _plotBottom Step _clipHeight / 50
                .DrawLine(drawPen, _clipX, gridPos, _plotRight, gridPos)
            Next
            ' Draw a box around the viewing area.
            drawPen.Color = Color.Black
            drawPen.Width = 1
            .DrawRectangle(drawPen, New Rectangle(CInt(_clipX), CInt(_clipY), CInt(_clipWidth), CInt(_clipHeight)))
        End With

        ' Print titles and labels onto page.
        xPos = _marginLeft + 20 ' X Position
        yPos = _marginTop + 35 ' Y Position
        ' Each label prints in its own on-screen colour and font, and clrBox is reused by changing
        ' its colour before each label.
        clrBox.Color = lblYAxisTitle.ForeColor
        e.Graphics.DrawString(lblYAxisTitle.Text, lblYAxisTitle.Font, clrBox, xPos, yPos)

        caption = lblTitle.Text
        ' Places the title roughly over the plot: the plot midpoint minus 0.6 of the measured
        ' title width, so the title sits slightly left of true centre.
        xPos = CType((_plotRight - _clipX) / 2 + _clipX - e.Graphics.MeasureString(lblTitle.Text, lblTitle.Font).Width * 0.6, Single)
        yPos = _marginTop + 35
        clrBox.Color = lblTitle.ForeColor
        e.Graphics.DrawString(caption, lblTitle.Font, clrBox, xPos, yPos)

        If lblUserMsg.Text <> "" Then
            caption = lblUserMsg.Text
            ' Right-aligns the message against the right margin by subtracting its measured width.
            ' It sits 30 units above the operating-condition line.
            xPos = _marginRight - e.Graphics.MeasureString(caption, lblUserMsg.Font).Width
            yPos = _marginTop + 10 ' Y Position
            clrBox.Color = lblUserMsg.ForeColor
            e.Graphics.DrawString(caption, lblUserMsg.Font, clrBox, xPos, yPos)
        End If

        xPos = _marginRight - e.Graphics.MeasureString(lblOptCond.Text, lblOptCond.Font).Width
        yPos = _marginTop + 40 ' Y Position
        clrBox.Color = lblOptCond.ForeColor
        e.Graphics.DrawString(lblOptCond.Text, lblOptCond.Font, clrBox, xPos, yPos)

        ' The unclipped note prints only while the on-screen label is showing.
        If lblUnclipped.Visible Then
            xPos = _marginLeft + 300
            yPos = _marginTop + 55
            clrBox.Color = lblUnclipped.ForeColor
            e.Graphics.DrawString(lblUnclipped.Text, lblUnclipped.Font, clrBox, xPos, yPos)
        End If

        ' Footer row along the bottom margin. Label15, Label1, Label3 and Label4 are chained left
        ' to right, and each starts after the measured width of the one before plus a gap of 3, 1
        ' or 3 units.
        xPos = _marginLeft + 10
        yPos = _marginBottom - 10
        clrBox.Color = Label15.ForeColor
        e.Graphics.DrawString(Label15.Text, Label15.Font, clrBox, xPos, yPos)

        xPos = CType(xPos + e.Graphics.MeasureString(Label15.Text, Label15.Font).Width + 3, Single)
        yPos = _marginBottom - 10
        clrBox.Color = Label1.ForeColor
        e.Graphics.DrawString(Label1.Text, Label1.Font, clrBox, xPos, yPos)

        xPos = CType(xPos + e.Graphics.MeasureString(Label1.Text, Label1.Font).Width + 1, Single)
        yPos = _marginBottom - 10
        clrBox.Color = Label3.ForeColor
        e.Graphics.DrawString(Label3.Text, Label3.Font, clrBox, xPos, yPos)

        xPos = CType(xPos + e.Graphics.MeasureString(Label3.Text, Label3.Font).Width + 3, Single)
        yPos = _marginBottom - 10
        clrBox.Color = Label4.ForeColor
        e.Graphics.DrawString(Label4.Text, Label4.Font, clrBox, xPos, yPos)

        xPos = CType((_plotRight - _clipX) / 2 + _clipX - 100, Single)
        yPos = CType(_marginBottom - 50, Single)
        clrBox.Color = lblXAxisTitle.ForeColor
        e.Graphics.DrawString(lblXAxisTitle.Text, lblXAxisTitle.Font, clrBox, xPos, yPos)

        ' All six Y-axis labels share one left edge, taken from the width of lblYAxis0 so that
        ' label ends at the plot's left border.
        xPos = _clipX - e.Graphics.MeasureString(lblYAxis0.Text, lblYAxis0.Font).Width
        Dim labelStep As Single = (_plotBottom - _clipY) / 5
        Dim axisLabel As Label
        clrBox.Color = lblYAxis0.ForeColor
        ' lblYAxis0 to lblYAxis5 are looked up by name and placed from the top edge downward, one
        ' per major grid row and 10 units above its line, so lblYAxis0 is at the top.
        For index = 0 To 5
            axisLabel = CType(PlotHelpers.FindControlByName(pnlPrintArea, "lblYAxis" & index), Label)
            yPos = _clipY + labelStep * index - 10 ' Print labels just above lines.
            caption = axisLabel.Text
            e.Graphics.DrawString(caption, lblYAxis0.Font, clrBox, xPos, yPos)
        Next

        yPos = _marginBottom - 70
        labelStep = (_plotRight - _clipX) / 5
        clrBox.Color = lblXAxis0.ForeColor
        ' lblXAxis0 to lblXAxis5 are placed the same way, one per major column from left to right,
        ' shifted 20 units left on a row 70 units above the bottom margin.
        For index = 0 To 5
            axisLabel = CType(PlotHelpers.FindControlByName(pnlPrintArea, "lblXAxis" & index), Label)
            xPos = _clipX + labelStep * index - 20 ' Adjust label placement.
            caption = axisLabel.Text
            e.Graphics.DrawString(caption, lblXAxis0.Font, clrBox, xPos, yPos)
        Next

        xPos = CType((_plotRight - _clipX) / 2 + _clipX - 30, Single)
        yPos = _marginBottom - 10
        clrBox.Color = lblUnitName.ForeColor
        e.Graphics.DrawString(lblUnitName.Text, lblUnitName.Font, clrBox, xPos, yPos)

        ' The date is right-aligned in the footer row.
        xPos = CType(_marginRight - e.Graphics.MeasureString(lblDate.Text, lblDate.Font).Width, Single)
        yPos = _marginBottom - 10
        clrBox.Color = lblDate.ForeColor
        e.Graphics.DrawString(lblDate.Text, lblDate.Font, clrBox, xPos, yPos)

        ' The grid and box changed the pen, so it is reset to thin black here because RenderCurves
        ' receives this same pen.
        drawPen.Color = Color.Black
        drawPen.Width = 1

        RenderCurves(e.Graphics, drawPen, 1)
        ' Disposed only after RenderCurves returns, because RenderCurves draws with it.
        drawPen.Dispose()
        clrBox.Dispose()

        ' Get ready for next page.
        If Trim(_customPressures) <> "" Then
            _pageIndex = _pageIndex + 1
            ' Split leaves an empty last element because PromptForPressures always ends the list
            ' with a semicolon, so the last real pressure is at UBound - 1. For "100;200;", UBound
            ' is 2. After the first page _pageIndex is 1 and another page follows; after the
            ' second it is 2 and printing stops.
            If _pageIndex > UBound(_pendingVariant) - 1 Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' QueryPageSettings is raised before each page, so every page of a multi-pressure job prints
    ''' in landscape.
    ''' </summary>
    Private Sub SetLandscapeOrientation(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        ' Purpose: Puts PrintDocument1 in landscape mode.
        e.PageSettings.Landscape = True
    End Sub

    ''' <summary>
    ''' The entered list is stored in _pendingVariant and _customPressures, which the next print
    ''' uses. A blank or unusable reply leaves any earlier list in place.
    ''' </summary>
    Private Sub PromptForPressures(sender As Object, e As System.EventArgs) Handles mnuMultiCurves.Click
        ' Purpose: Gives viewer the opportunity to enter arbitrary curves.
        ' Called by:  eventhandler.

        Dim sideName, entry, reply As String
        Dim index As Integer
        Dim msgBox As New ACI_Message_Box.ACIMsgBox
        Dim prompt As String
        Dim inputBox As New ACI_Message_Box.ACIInputBox
        Dim converter As New UnitConversion.UnitConvert
        converter.AtmPressure = PlotHelpers.Kernel.AtmPress
        If MainForm.tabCurves.SelectedIndex = 4 Then
            CType(msgBox, ACI_Message_Box.ACIMsgBox).Display("This feature is not available for Thumbnail curves.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            Exit Sub
        End If
        ' Uses the same tab rule as DrawCurvePage: tabs 0 and 1 ask for discharge pressures and
        ' the other tabs ask for suction pressures. The current display value is the default
        ' answer.
        If MainForm.tabCurves.SelectedIndex < 2 Then
            sideName = "Discharge"
            entry = MainForm.ucOptCond1.DisplayValue
        Else
            sideName = "Suction"
            entry = MainForm.ucOptCond0.DisplayValue
        End If
        ' An earlier list takes priority as the default. It is stored with a leading semicolon,
        ' which the loop below strips, so the box shows "100;200;" rather than ";100;200;".
        If _customPressures <> "" Then
            entry = _customPressures
        End If
        Do While Strings.Left(entry, 1) = ";"
            entry = Mid(entry, 2)
        Loop
        If Strings.Right(entry, 1) <> ";" Then
            entry = entry & ";"
        End If
        prompt = "Enter series of " & sideName & " pressures (" & PlotHelpers.PressureUnit &
                ") for these curves:" & vbCrLf &
                "(Seperate items by semicolons. Example: 100;200;300;)"
        reply = CType(inputBox.Display(prompt, "eRCM Viewer", PlotHelpers.LocalizedText.GetString("sOk"), entry, Nothing, Nothing, False), String)
        If Trim(reply) <> "" Then
            If Strings.Right(reply, 1) <> ";" Then
                reply = reply & ";"
            End If
            ' Every character other than a digit, decimal point, minus sign, semicolon or space
            ' becomes a space, and all spaces are then removed, so "1a0; 2 0;" becomes "10;20;".
            For index = 1 To Len(reply)
                entry = Mid(reply, index, 1)
                If InStr("0123456789.-; ", entry) = 0 Then
                    Mid(reply, index, 1) = " "
                End If
            Next
            Do Until InStr(reply, " ") = 0
                index = InStr(reply, " ")
                reply = Strings.Left(reply, index - 1) & Mid(reply, index + 1)
            Loop
            ' Collapses runs of semicolons left by removed characters or empty items, so
            ' "10;;;20;" becomes "10;20;". One Replace pass turns ";;;" into ";;", so the loop
            ' repeats until no pair remains.
            Do Until InStr(reply, ";;") = 0
                reply = Replace(reply, ";;", ";")
            Loop
            Do While Strings.Left(reply, 1) = ";"
                reply = Mid(reply, 2)
            Loop
            ' Input with no usable characters ends here without touching the existing list.
            If reply = "" Then
                Exit Sub
            End If
            _pendingVariant = VariantType.Empty
            ' Because the reply ends with a semicolon, Split yields one trailing empty element:
            ' "100;200;" gives "100", "200" and "". DrawCurvePage relies on that extra element
            ' when it decides whether more pages follow.
            _pendingVariant = Split(reply, Delimiter:=";", Compare:=vbTextCompare)
            sideName = ""
            ' Rebuilds the stored text with a semicolon before each element, so the trailing empty
            ' element closes it: {"100", "200", ""} becomes ";100;200;". DrawCurvePage checks that
            ' this text is non-blank to enable multi-page printing.
            For index = LBound(_pendingVariant) To UBound(_pendingVariant)
                sideName = sideName & ";" & _pendingVariant(index)
            Next index
            _customPressures = sideName
        End If
    End Sub

    Private Sub ExportToPdf(sender As Object, e As System.EventArgs) Handles mnuPrintLSInfo.Click
        ' Purpose: Print out all load-sharing information to a PDF file.
        ' Called by: eventhandler.

        Static isFirstSave As Boolean = True

        SaveFileDialog1.FileName = "eRCM_Viewer_LS_Definitions"
        SaveFileDialog1.Filter = "PDF File (*.pdf)|*.pdf"
        ' The first save from this form starts in My Documents. Later saves leave InitialDirectory
        ' empty, so the dialog uses its own default folder.
        If isFirstSave Then
            isFirstSave = False
            SaveFileDialog1.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
        Else
            SaveFileDialog1.InitialDirectory = ""
        End If
        ' Any dialog result other than Cancel goes ahead with the export.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            _convertOptions = SaveFileDialog1.FileName
            ExportLoadStepsReport()
            Application.DoEvents()
            ' Wait for file to be released, so it can be opened.
            System.Threading.Thread.Sleep(100)
            ' The file is opened only if it exists after the short pause; otherwise nothing
            ' further happens.
            If System.IO.File.Exists(_convertOptions) Then
                ShellOpen(_convertOptions)
            End If
        End If

    End Sub

End Class
