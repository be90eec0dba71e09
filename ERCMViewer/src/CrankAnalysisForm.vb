' Draws two PV-data curves for the kernel's selected cylinder in a picture box, against an x range
' of either 0 to 1 or 0 to 360, and lets the user copy or print the form. On load the form moves
' the overlay labels onto the picture box and builds the bitmap and Graphics that every drawing
' step shares. It then caches 361 samples of the kernel's two PV series, raises the kernel's redo
' flags and sizes the sliders. DrawCurves sets the y range, writes or reads the axis labels, and
' draws the grid, the limit lines and the curves. RedrawCurves then adds dots using the label
' range and the cached samples. Copy and print both capture the whole form and stop early when the
' kernel forbids printing.
Imports eRCM_Kernel
Imports ACI_Message_Box
Imports UnitConversion

Partial Public Class CrankAnalysisForm
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pushes the kernel's atmospheric pressure into this form and its child controls before
        ' any unit conversion or drawing runs.
        PlotHelpers.SetAtmPressureRecursive(Me, CSng(PlotHelpers.Kernel.AtmPress))

        ' Each label is made a child of the picture box so it is drawn over the plot image. Its
        ' Location still holds form-client numbers, so it is mapped form-client to screen to
        ' picture-box-client, which keeps it at the same spot on screen.
        Label4.Parent = pbCurves
        Label4.Location = pbCurves.PointToClient(PointToScreen(Label4.Location))
        Label5.Parent = pbCurves
        Label5.Location = pbCurves.PointToClient(PointToScreen(Label5.Location))
        Label6.Parent = pbCurves
        Label6.Location = pbCurves.PointToClient(PointToScreen(Label6.Location))
        Label7.Parent = pbCurves
        Label7.Location = pbCurves.PointToClient(PointToScreen(Label7.Location))
        Label8.Parent = pbCurves
        Label8.Location = pbCurves.PointToClient(PointToScreen(Label8.Location))
        Label9.Parent = pbCurves
        Label9.Location = pbCurves.PointToClient(PointToScreen(Label9.Location))

        ' The bitmap matches the picture box size. Every later drawing call draws into it through
        ' plotGraphics rather than onto the control surface.
        bmp0 = New Bitmap(pbCurves.Width, pbCurves.Height)
        pbCurves.Image = bmp0 'place a bitmap directly in the picturebox

        plotGraphics = Graphics.FromImage(pbCurves.Image)
        plotGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        plotGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        plotGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' Held True for the rest of setup and cleared only after the sliders, units and crosshair
        ' are initialised.
        _unitUpdating = True
        ' must set resolution at 1 for all calculations.
        PlotHelpers.Kernel.ACI_SetNRL_Resolution(1)

        ' Inclusive loop, so 361 samples (angles 0 through 360) are copied. pressureValues and
        ' volumeValues must have at least 361 elements, and RedrawCurves later indexes them
        ' directly by angle.
        For n As Integer = 0 To 360
            Dim l0GraphThrows_PV_UI0 As Single
            Dim l1GraphThrows_PV_UI0 As Single
            PlotHelpers.Kernel.RetrievePVData(n, l0GraphThrows_PV_UI0, l1GraphThrows_PV_UI0)
            pressureValues(n) = l0GraphThrows_PV_UI0
            volumeValues(n) = l1GraphThrows_PV_UI0
        Next

        ' Redo flags are raised for the shared arrays and for every throw (numbered from 1 to
        ' NumberOfThrows) before RecalculateCylinder runs.
        PlotHelpers.Kernel.ACI_SetNeedToRedoArrays(True)

        For i As Integer = 1 To PlotHelpers.Kernel.NumberOfThrows
            PlotHelpers.Kernel.ACI_SetThrowsRedoInertiaArrays(i, True)
        Next

        RecalculateCylinder()

        'need to set Crank Angle Offset Textbox.
        txtCrankAngleOffset.Text = CStr(PlotHelpers.Kernel.ACI_CrankAngleOffset())

        ' Starts in line mode: DrawCurves joins samples with segments and draws filled dots only
        ' when this is True.
        _toggleState = False
        ' Uses Or, not OrElse, so both operands are evaluated. When neither holds, the dynamic
        ' analysis group stays hidden and the form is shortened by its height.
        If (PlotHelpers.Kernel.UsersLimits = 15 Or PlotHelpers.IsDirty) Then
            lblCrankAngle.Visible = True
            txtCrankAngleOffset.Visible = True
            Me.scrollCrankOffset.Visible = True
            gbDynamicAnalysis.Visible = True
        Else
            'need to remove the space that these guys used to take up
            Me.Height = Me.Height - gbDynamicAnalysis.Height
        End If
        ' A WinForms scroll bar can only reach Maximum - LargeChange + 1 by user input, so the
        ' range is padded by LargeChange - SmallChange. For example, with Max 100, LargeChange 10
        ' and SmallChange 1, Maximum becomes 109 and the highest reachable value is 100.
        HSDynAnalysis0.Maximum = ucDynAnalysis0.Max + (HSDynAnalysis0.LargeChange - HSDynAnalysis0.SmallChange)
        HSDynAnalysis0.Minimum = ucDynAnalysis0.Min

        HSDynAnalysis1.Maximum = ucDynAnalysis1.Max + (HSDynAnalysis1.LargeChange - HSDynAnalysis1.SmallChange)
        HSDynAnalysis1.Minimum = ucDynAnalysis1.Min

        HSDynAnalysis2.Maximum = ucDynAnalysis2.Max + (HSDynAnalysis2.LargeChange - HSDynAnalysis2.SmallChange)
        HSDynAnalysis2.Minimum = ucDynAnalysis2.Min

        HSDynAnalysis3.Maximum = ucDynAnalysis3.Max + (HSDynAnalysis3.LargeChange - HSDynAnalysis3.SmallChange)
        HSDynAnalysis3.Minimum = ucDynAnalysis3.Min

        HSDynAnalysis4.Maximum = ucDynAnalysis4.Max + (HSDynAnalysis4.LargeChange - HSDynAnalysis4.SmallChange)
        HSDynAnalysis4.Minimum = ucDynAnalysis4.Min

        HSDynAnalysis5.Maximum = ucDynAnalysis5.Max + (HSDynAnalysis5.LargeChange - HSDynAnalysis5.SmallChange)
        HSDynAnalysis5.Minimum = ucDynAnalysis5.Min

        HSDynAnalysis6.Maximum = ucDynAnalysis6.Max + (HSDynAnalysis6.LargeChange - HSDynAnalysis6.SmallChange)
        HSDynAnalysis6.Minimum = ucDynAnalysis6.Min

        HSDynAnalysis7.Maximum = ucDynAnalysis7.Max + (HSDynAnalysis7.LargeChange - HSDynAnalysis7.SmallChange)
        HSDynAnalysis7.Minimum = ucDynAnalysis7.Min

        AddHandler ucYCrossHair.UnitsChanged, AddressOf OnYAxisUnitChanged

        ' Crosshair start in form coordinates: the point is at the top edge, centred horizontally,
        ' and the origin is at the left edge, centred vertically.
        crosshairPoint.X = CInt(pbCurves.Location.X + (pbCurves.Width / 2))
        crosshairPoint.Y = pbCurves.Location.Y
        crosshairOrigin.X = pbCurves.Location.X
        crosshairOrigin.Y = CInt(pbCurves.Location.Y + (pbCurves.Height / 2))

        _unitUpdating = False
        _offsetEnabled = True

        ' Runs only after _unitUpdating is cleared and the offset is enabled, so these calls act
        ' as normal updates.
        ApplyDynamicAnalysis()
        SyncScrollBarsFromUnits()

    End Sub

    ''' <summary>
    ''' Full redraw. It computes the y range, clears the image, draws the grid, limit lines and
    ''' curves, then calls RedrawCurves and keeps a copy before drawing the crosshair. An empty
    ''' range shows lblBlankThrow and exits early.
    ''' </summary>
    Private Sub DrawCurves()
        Dim objAnswer As New ACIMsgBox

        'Stores information about the widths of the dotted lines.
        Dim dashValues(3) As Single
        ' Four equal entries give equal dash and gap lengths for the dotted limit lines.
        dashValues(0) = 0.01 / 2.0F
        dashValues(1) = 0.01 / 2.0F
        dashValues(2) = 0.01 / 2.0F
        dashValues(3) = 0.01 / 2.0F

        Dim max_Y, HEPisFromZero, CEPisFromZero As Single
        Dim x, y As Single
        Dim min_Y As Single
        Dim yScale As Single
        Dim yValue As Single

        ucYCrossHair.ReturnValue = 0
        ucXCrossHair.ReturnValue = 0

        With PlotHelpers.Kernel
            'Set up the default range. 
            CEPisFromZero = CSng(Math.Max(.HECylinderInfo(.ACI_CylinderToGraph, 2), .CECylinderInfo(.ACI_CylinderToGraph, 2)))
            ' Each limit takes the larger of the HE and CE cylinder info (index 2 for the upper
            ' one, index 1 for the lower one). With 100 and 200, max_Y = 200 + 50 = 250 and min_Y
            ' = max(100 - 50, -15) = 50.
            HEPisFromZero = CSng(Math.Max(.HECylinderInfo(.ACI_CylinderToGraph, 1), .CECylinderInfo(.ACI_CylinderToGraph, 1)))
            max_Y = CEPisFromZero + (CEPisFromZero - HEPisFromZero) / 2
            min_Y = Math.Max(HEPisFromZero - (CEPisFromZero - HEPisFromZero) / 2, -15) 'don't let min_Y go below -15

            'Expand the default range, if necessary.
            Dim delta0, delta1 As Single
            Dim max0, min0 As Single
            ' Seeded far outside any plotted value, so the first sample replaces both. Both series
            ' feed one shared range because they share the y axis.
            max0 = -999999
            min0 = 999999

            For n As Integer = .ACI_NRL_Resolution To 360 Step .ACI_NRL_Resolution
                .RetrievePVData(n, delta0, delta1)
                If delta0 > max0 Then
                    max0 = delta0
                End If
                If delta1 > max0 Then
                    max0 = delta1
                End If
                If delta0 < min0 Then
                    min0 = delta0
                End If
                If delta1 < min0 Then
                    min0 = delta1
                End If
            Next

            max_Y = CSng(Math.Max(max_Y, max0))
            ' Round-trips through a one-decimal string, which rounds the range to 0.1.
            ' ParseFloatOrZero falls back to 0 if the text fails to parse.
            max_Y = CSng(PlotHelpers.ParseFloatOrZero(Format(max_Y, "########0.0")))
            min_Y = CSng(Math.Min(min_Y, min0))
            min_Y = CSng(PlotHelpers.ParseFloatOrZero(Format(min_Y, "########0.0")))

            'ensures that there is always a difference of 10 between max and min
            If max_Y - min_Y < 10 Then
                ' For example, min 20 and max 25 becomes max 30. After this step the computed
                ' range is never empty.
                max_Y = min_Y + 10
            End If

            'Set up the y-axis ticks.
            yScale = CSng((max_Y - min_Y) / (4))
            'set the scale components. Note that we've always set it for psi.
            If isLoading = True Then
                ' The range is kept in psiG and only the label text is converted to the display
                ' unit. With min 50 and max 250, yScale is 50 and the labels read 50, 100, 150,
                ' 200 and 250 psiG converted.
                lblYAxis0.Text = Format(ucDynAnalysis0.Convert(min_Y, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##,##0.0")
                lblYAxis1.Text = Format(ucDynAnalysis0.Convert((min_Y + yScale), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##,##0.0")
                lblYAxis2.Text = Format(ucDynAnalysis0.Convert((min_Y + 2 * yScale), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##,##0.0")
                lblYAxis3.Text = Format(ucDynAnalysis0.Convert((min_Y + 3 * yScale), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##,##0.0")
                lblYAxis4.Text = Format(ucDynAnalysis0.Convert(max_Y, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##,##0.0")
            Else
                ' When not loading, the range on the labels replaces the computed one, converted
                ' back to psiG. Only this path can yield min_Y >= max_Y.
                max_Y = CSng(ucDynAnalysis0.Convert(CSng(lblYAxis4.Text), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
                min_Y = CSng(ucDynAnalysis0.Convert(CSng(lblYAxis0.Text), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG"))
            End If

            plotGraphics.Clear(Color.White)
            PlotHelpers.DrawGrid(pbCurves, plotGraphics, gridPen, 4, 4)

            'Don't allow NRL if min_Y >= max_Y.
            If min_Y >= max_Y Then
                ' Leaves the cleared grid showing and skips the curves, the RedrawCurves pass and
                ' the plotBitmap copy.
                lblBlankThrow.Visible = True
                pbCurves.Refresh()
                Exit Sub
            Else
                lblBlankThrow.Visible = False
            End If

            crosshairPen.DashStyle = Drawing.Drawing2D.DashStyle.Custom
            crosshairPen.DashPattern = dashValues
            crosshairPen.Width = 2
            If radioPVCard.Checked = True Then
                ' With the card option the x range is 0 to 1, otherwise 0 to 360. Both ranges use
                ' the same y limits, so the limit lines below are drawn in plot units.
                PlotHelpers.ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, 1, max_Y, min_Y, plotGraphics, crosshairPen)
                'Draw the alarm lines.
                crosshairPen.Color = Color.FromArgb(192, 0, 0)
                plotGraphics.DrawLine(crosshairPen, 0, CEPisFromZero, 1, CEPisFromZero)
                crosshairPen.Color = Color.FromArgb(0, 192, 0)
                plotGraphics.DrawLine(crosshairPen, 0, HEPisFromZero, 1, HEPisFromZero)
            Else
                PlotHelpers.ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, 360, max_Y, min_Y, plotGraphics, crosshairPen)
                'Draw the alarm lines.
                crosshairPen.Color = Color.FromArgb(192, 0, 0)
                plotGraphics.DrawLine(crosshairPen, 0, CEPisFromZero, 360, CEPisFromZero)
                crosshairPen.Color = Color.FromArgb(0, 192, 0)
                plotGraphics.DrawLine(crosshairPen, 0, HEPisFromZero, 360, HEPisFromZero)
            End If

            'Now, draw the curves.
            If (.ACI_CylindersOmitted(.ACI_CylinderToGraph) = False) Then
                crosshairPen.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                If chkHE.Checked Then
                    crosshairPen.Color = Color.Blue
                    ' HE uses the first RetrievePVData output as y. The zero-length line only
                    ' marks angle 0 and seeds last_x/last_y for the first segment.
                    .RetrievePVData(0, yValue, x)
                    plotGraphics.DrawLine(crosshairPen, CrankAngleToSweptVolume(0), yValue, CrankAngleToSweptVolume(0), yValue)
                    Dim last_x, last_y As Single
                    last_x = CrankAngleToSweptVolume(0)
                    last_y = yValue
                    For n As Int32 = .ACI_NRL_Resolution To 360 Step .ACI_NRL_Resolution
                        .RetrievePVData(n, y, x)
                        ' In dot mode each sample becomes a filled ellipse four point-sizes wide.
                        ' Otherwise a segment joins it to the previous sample.
                        If _toggleState Then
                            plotGraphics.FillEllipse(Brushes.Blue, CrankAngleToSweptVolume(n), y, PlotHelpers.PointWidth * 4, PlotHelpers.PointHeight * 4)
                        Else
                            plotGraphics.DrawLine(crosshairPen, last_x, last_y, CrankAngleToSweptVolume(n), y)
                        End If
                        last_x = CrankAngleToSweptVolume(n)
                        last_y = y
                    Next ' end for loop using resolution.
                End If 'chkHE.Checked
                If chkCE.Checked Then
                    crosshairPen.Color = Color.Magenta
                    ' CE mirrors the HE block but takes y from the second RetrievePVData output.
                    .RetrievePVData(0, x, yValue)
                    plotGraphics.DrawLine(crosshairPen, CrankAngleToSweptVolume(0), x, CrankAngleToSweptVolume(0), x)
                    Dim last_x, last_y As Single
                    last_x = CrankAngleToSweptVolume(0)
                    last_y = yValue
                    For n As Int32 = .ACI_NRL_Resolution To 360 Step .ACI_NRL_Resolution
                        .RetrievePVData(n, x, y)
                        If _toggleState Then
                            plotGraphics.FillEllipse(Brushes.Magenta, CrankAngleToSweptVolume(n), y, PlotHelpers.PointWidth * 4, PlotHelpers.PointHeight * 4)
                        Else
                            plotGraphics.DrawLine(crosshairPen, last_x, last_y, CrankAngleToSweptVolume(n), y)
                        End If
                        last_x = CrankAngleToSweptVolume(n)
                        last_y = y
                    Next ' end for loop using resolution.
                End If  'chkCEChecked
            End If  'cylinders omitted
        End With
        ' The clone is taken after the dots but before DrawCrosshair, so plotBitmap holds the plot
        ' without a crosshair.
        RedrawCurves()
        plotBitmap = CType(bmp0.Clone(), System.Drawing.Bitmap)
        DrawCrosshair(False)

    End Sub

    ''' <summary>
    ''' Reads the y range back from the outer axis labels in psig and reapplies the scale with a
    ''' 1-pixel pen. The 0 to 1 x range is used only when the card option is on and the range is not
    ''' empty.
    ''' </summary>
    Private Sub RedrawCurves()
        Dim max_Y As Single
        Dim min_Y As Single
        max_Y = ucDynAnalysis0.Convert(CSng(lblYAxis4.Text), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psig")
        min_Y = ucDynAnalysis0.Convert(CSng(lblYAxis0.Text), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psig")
        'NOW, redraw curves
        crosshairPen.Width = 1
        If radioPVCard.Checked And min_Y <> max_Y Then
            PlotHelpers.ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, 1, max_Y, min_Y, plotGraphics, crosshairPen)
        Else
            PlotHelpers.ApplyPlotScale(pbCurves.Width, pbCurves.Height, 0, 360, max_Y, min_Y, plotGraphics, crosshairPen)
        End If
        Dim yValue, x As Single

        With PlotHelpers.Kernel
            If .ACI_CylindersOmitted(.ACI_CylinderToGraph) = False Then
                .RetrievePVData(0, yValue, x)
                If chkHE.Checked Then
                    crosshairPen.Color = Color.Blue
                    plotGraphics.DrawLine(crosshairPen, CrankAngleToSweptVolume(0), yValue, CrankAngleToSweptVolume(0), yValue)
                    For n As Int32 = .ACI_NRL_Resolution To 360 Step .ACI_NRL_Resolution
                        .RetrievePVData(n, yValue, x)
                        ' Dots are centred on the sample by offsetting half their size. Their y
                        ' comes from the arrays cached at load, not from the values just
                        ' retrieved.
                        plotGraphics.FillEllipse(Brushes.Blue, CrankAngleToSweptVolume(n) - PlotHelpers.PointWidth, pressureValues(CInt(n)) - PlotHelpers.PointHeight, PlotHelpers.PointWidth * CSng(2), PlotHelpers.PointHeight * CSng(2))
                    Next ' end for loop using resolution.
                End If
                If chkCE.Checked Then
                    crosshairPen.Color = Color.Magenta
                    .RetrievePVData(0, yValue, x)
                    plotGraphics.DrawLine(crosshairPen, CrankAngleToSweptVolume(0), yValue, CrankAngleToSweptVolume(0), yValue)
                    For n As Int32 = .ACI_NRL_Resolution To 360 Step .ACI_NRL_Resolution
                        .RetrievePVData(n, yValue, x)
                        plotGraphics.FillEllipse(Brushes.Magenta, CrankAngleToSweptVolume(n) - PlotHelpers.PointWidth, volumeValues(CInt(n)) - PlotHelpers.PointHeight, PlotHelpers.PointWidth * CSng(2), PlotHelpers.PointHeight * CSng(2))
                    Next ' end for loop using resolution.
                End If
            End If  'cylinders omitted
        End With
    End Sub

    ''' <summary>
    ''' Fires on mouse clicks of either checkbox and rebuilds the whole plot with the new HE/CE
    ''' visibility.
    ''' </summary>
    Private Sub HandlePlotMouseClick(sender As Object, e As MouseEventArgs) Handles chkCE.MouseClick, chkHE.MouseClick
        DrawCurves()
    End Sub

    Private Sub HandleCopyClick(sender As Object, e As EventArgs) Handles mnuCopyGraph.Click
        Dim objAnswer As New ACIMsgBox
        ' The kernel can forbid printing. Both copy and print stop here with a fixed message.
        If Not PlotHelpers.Kernel.ACI_AllowPrint() Then
            objAnswer.Display("This eRCM Viewer file prohibits printing of performance items.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Exit Sub
        End If
        ' Captures the whole form, not only the plot, to the clipboard.
        System.Windows.Forms.Clipboard.SetImage(PlotHelpers.CaptureControl(Me))
        objAnswer.Display(PlotHelpers.LocalizedText.GetString("sPlotImgInClip"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub

    Private Sub HandlePrintClick(sender As Object, e As EventArgs) Handles mnuPrintGraph.Click
        If Not PlotHelpers.Kernel.ACI_AllowPrint() Then
            Dim objAnswer As New ACIMsgBox
            objAnswer.Display("This eRCM Viewer file prohibits printing of performance items.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Exit Sub
        End If
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The image is captured before Print starts, because HandlePrintPage draws this stored
            ' field.
            printImage = PlotHelpers.CaptureControl(Me)
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' System.Drawing.Printing.Margins values are in hundredths of an inch.
            PrintDocument1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(20, 20, 20, 20)
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub HandlePrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws at the page's top-left and leaves HasMorePages False, so exactly one page prints.
        e.Graphics.DrawImage(printImage, 0, 0)
    End Sub

    Private Sub HandleContextMenuOpen(sender As Object, e As EventArgs) Handles cmdPlotOptions.Click
        ' Opens the menu at the cursor's screen position rather than anchored to the button.
        ContextMenuStrip1.Show(System.Windows.Forms.Cursor.Position)
    End Sub

End Class
