' Shows a print layout of whichever curve is selected on the main form's curve tabs. On load it
' copies titles, units, operating conditions and axis tick labels from the main form, then creates
' an off-screen bitmap shown in pbCurves and renders the curve into it once. RenderCurves picks
' the curve from the selected tab index and hands off either to DrawCurves or to PlotCurves.
' _isPrinting switches between on-screen drawing (clear to white, PlotHelpers background chart)
' and the form's own DrawPerformanceChart. _graphics must be created before RenderCurves runs,
' because RenderCurves resets and clears it directly rather than the Graphics it is passed.
Partial Public Class CurvePrintForm
    Inherits System.Windows.Forms.Form

    Private _graphics As Graphics
    Private _bitmap As Bitmap
    ''' <summary>
    ''' Front pen, 2 units wide, passed to RenderCurves on load and drawn on by the curve routines.
    ''' </summary>
    Private _axisPen As New Pen(Brushes.Black, 2)
    Private _gridPen As New Pen(Brushes.Gainsboro, -1)
    ''' <summary>
    ''' When False, RenderCurves clears the bitmap first and PlotCurves draws through PlotHelpers;
    ''' when True, the clear is skipped and the form's DrawPerformanceChart is used.
    ''' </summary>
    Private _isPrinting As Boolean

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tab indices 0 to 4 each set their own titles; any other index leaves the labels at their
        ' design-time text.
        Select Case My.Forms.MainForm.tabCurves.SelectedIndex
            Case 0 'suction vs load
                lblYAxisTitle.Text = "Load (" & PlotHelpers.PowerUnit & ")"
                lblXAxisTitle.Text = "Suction Pressure (" & PlotHelpers.PressureUnit & ")"
                lblTitle.Text = "Suction vs Load"
                lblOptCond.Text = "Pd=" & My.Forms.MainForm.ucOptCond1.DisplayValue & " " & PlotHelpers.PressureUnit & ", Ts=" & My.Forms.MainForm.ucOptCond3.DisplayValue & " " & PlotHelpers.TemperatureLabel & ", " & My.Forms.MainForm.ucOptCond2.DisplayValue & " rpm"
            Case 1 'suction vs flow
                lblYAxisTitle.Text = "Flow (" & PlotHelpers.FlowRateUnit & ")"
                lblXAxisTitle.Text = "Suction Pressure (" & PlotHelpers.PressureUnit & ")"
                lblTitle.Text = "Suction vs Flow"
                lblOptCond.Text = "Pd=" & My.Forms.MainForm.ucOptCond1.DisplayValue & " " & PlotHelpers.PressureUnit & ", Ts=" & My.Forms.MainForm.ucOptCond3.DisplayValue & " " & PlotHelpers.TemperatureLabel & ", " & My.Forms.MainForm.ucOptCond2.DisplayValue & " rpm"
            Case 2 ' Discharge vs Load
                lblYAxisTitle.Text = "Load (" & PlotHelpers.PowerUnit & ")"
                lblXAxisTitle.Text = "Discharge Pressure (" & PlotHelpers.PressureUnit & ")"
                lblTitle.Text = "Discharge vs Load"
                lblOptCond.Text = "Ps=" & My.Forms.MainForm.ucOptCond0.DisplayValue & " " & PlotHelpers.PressureUnit & ", Ts=" & My.Forms.MainForm.ucOptCond3.DisplayValue & " " & PlotHelpers.TemperatureLabel & ", " & My.Forms.MainForm.ucOptCond2.DisplayValue & " rpm"
            Case 3 ' discharge vs flow
                lblYAxisTitle.Text = "Flow (" & PlotHelpers.FlowRateUnit & ")"
                lblXAxisTitle.Text = "Discharge Pressure (" & PlotHelpers.PressureUnit & ")"
                lblTitle.Text = "Discharge vs Flow"
                lblOptCond.Text = "Ps=" & My.Forms.MainForm.ucOptCond0.DisplayValue & " " & PlotHelpers.PressureUnit & ", Ts=" & My.Forms.MainForm.ucOptCond3.DisplayValue & " " & PlotHelpers.TemperatureLabel & ", " & My.Forms.MainForm.ucOptCond2.DisplayValue & " rpm"
            Case 4 ' Load Curves
                lblYAxisTitle.Text = "Discharge Pressure (" & PlotHelpers.PressureUnit & ")"
                lblXAxisTitle.Text = "Suction Pressure (" & PlotHelpers.PressureUnit & ")"
                ' Needs an item selected in lstLoadSteps; with none selected, SelectedItem is
                ' Nothing and calling ToString on it raises an exception.
                lblTitle.Text = "Load Curves for Load Step " & My.Forms.MainForm.lstLoadSteps.SelectedItem.ToString
                lblOptCond.Text = "Ts=" & My.Forms.MainForm.ucOptCond3.DisplayValue & " " & PlotHelpers.TemperatureLabel & ", " & My.Forms.MainForm.ucOptCond2.DisplayValue & " rpm"
        End Select

        Dim lblToUpdate As Label
        ' Copies six tick labels per axis, lblYAxis0 to lblYAxis5 and lblXAxis0 to lblXAxis5, from
        ' TabPage16 into the same-named labels in pnlPrintArea, so every name must resolve in both
        ' containers.
        For i = 0 To 5
            lblToUpdate = CType(PlotHelpers.FindControlByName(My.Forms.MainForm.TabPage16, "lblYAxis" & i), Label)
            CType(PlotHelpers.FindControlByName(pnlPrintArea, "lblYAxis" & i), Label).Text = lblToUpdate.Text
            lblToUpdate = CType(PlotHelpers.FindControlByName(My.Forms.MainForm.TabPage16, "lblXAxis" & i), Label)
            CType(PlotHelpers.FindControlByName(pnlPrintArea, "lblXAxis" & i), Label).Text = lblToUpdate.Text
        Next
        lblUnclipped.Visible = My.Forms.MainForm.mnuNoClipCurves.Checked
        lblUnitName.Text = PlotHelpers.Kernel.UnitName
        ' The format gives a four-digit year, an abbreviated month name and a two-digit day.
        lblDate.Text = Date.Now.ToString("yyyy-MMM-dd")
        lblUserMsg.Text = PlotHelpers.Options.Subtitle
        WindowResizer.FindAllControls(Me)
        ' The bitmap takes pbCurves' size at load time; later resizing of the picture box does not
        ' resize it.
        _bitmap = New Bitmap(pbCurves.Width, pbCurves.Height)
        pbCurves.Image = _bitmap
        ' Anything drawn through _graphics lands in the bitmap and shows in pbCurves once it is
        ' refreshed.
        _graphics = Graphics.FromImage(_bitmap)
        _graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        _graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        _graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        RenderCurves(_graphics, _axisPen, 1)
    End Sub

    Private Sub OnExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles mnuClose.Click
        ' Close the form.
        Me.Close()
    End Sub

    Private Sub RenderCurves(ByVal gCurve As Graphics, ByVal pFrontPen As Pen, Optional ByVal gWidth As Integer = 1)
        If _isPrinting = False Then
            ' Clears any transform left by an earlier render so drawing starts from the bitmap
            ' origin; the white fill erases previous curves.
            _graphics.ResetTransform()
            _graphics.Clear(Color.White)
        End If
        Dim CurveNum As Integer
        ' Tabs 0 and 2 share curve 0, and tabs 1 and 3 share curve 1. For example, tab 3
        ' (discharge vs flow) gives CurveNum 1 and calls DrawCurves(1, ...). An unmatched index
        ' leaves CurveNum at its default of 0.
        Select Case My.Forms.MainForm.tabCurves.SelectedIndex
            Case 0, 2
                CurveNum = 0
            Case 1, 3
                CurveNum = 1
            Case 4
                CurveNum = 2
        End Select
        If CurveNum < 2 Then
            DrawCurves(CurveNum, gCurve, pFrontPen)
        Else
            PlotCurves(gWidth, gCurve, pFrontPen)
        End If
        ' Repaints the picture box so the redrawn bitmap becomes visible.
        pbCurves.Refresh()
    End Sub

    Private Sub PlotCurves(ByVal gWidth As Integer, ByVal gCurve As Graphics, ByVal pFrontPen As Pen)
        ' The wait cursor is shown only while the load-curve chart is drawn, and the default
        ' cursor is restored afterwards.
        Cursor = Cursors.WaitCursor
        If _isPrinting = False Then 'not printing, so draw background
            PlotHelpers.DrawPerformanceChart(gCurve, pbCurves, _gridPen, pFrontPen, gWidth, PlotHelpers.Options.IsEnabled, PlotHelpers.Options.Tension, True)
        Else
            DrawPerformanceChart(gCurve, pFrontPen, gWidth, PlotHelpers.Options.IsEnabled, PlotHelpers.Options.Tension)
        End If
        Cursor = Cursors.Default
    End Sub

End Class
