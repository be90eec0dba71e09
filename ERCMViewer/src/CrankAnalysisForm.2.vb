' Drives the crank-analysis pressure card for one cylinder: reloading the cylinder from the
' kernel, drawing a crosshair that reads values under the mouse, copying the curve data to the
' clipboard, and trying new dynamic-analysis inputs. Selecting a cylinder caches its twelve
' dynamic-analysis inputs in dynAnalysisValues, sets crankRadiusRatio, recalculates the operating
' point and redraws. ApplyDynamicAnalysis pushes the edited inputs into the kernel, recalculates
' and redraws, then writes the cached values back so the project's own inputs are restored.
' suppressUpdates keeps it idle while a reload is assigning the controls. On closing, the crank
' offset is zeroed and the kernel is flagged to rebuild its arrays.
Option Explicit On

#If CONFIG <> "FieldTest" Then

Imports ACI_Message_Box.ACIMsgBox
Imports System.Math
Imports System.Text
Imports System.IO

Partial Public Class CrankAnalysisForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Undoes this form's changes to the shared kernel so other views start clean: any nonzero
    ''' crank offset is set back to zero, the NRL resolution goes back to ACI_PinRevUserDegree, and
    ''' the general and per-throw inertia arrays are all flagged for rebuilding.
    ''' </summary>
    Private Sub ResetOnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        ' ApplyCrankOffset runs only when the text box holds a nonzero offset; an unparsable entry
        ' counts as zero and is left as it is.
        If ParseFloatOrZero(txtCrankAngleOffset.Text) <> 0 Then
            txtCrankAngleOffset.Text = "0"
            ApplyCrankOffset()
        End If
        Kernel.ACI_SetNRL_Resolution(Kernel.ACI_PinRevUserDegree)
        Kernel.ACI_SetNeedToRedoArrays(True)
        ' Throws are numbered from 1, so the loop covers 1 through NumberOfThrows inclusive.
        For i = 1 To Kernel.NumberOfThrows
            Kernel.ACI_SetThrowsRedoInertiaArrays(i, True)
        Next
    End Sub

#Region "View and Copy Raw Data"
    ''' <summary>
    ''' Gatekeeper for the raw-data copy: the file's print permission is checked first, then the
    ''' user confirms, then RawDataOptionsForm is shown modally.
    ''' </summary>
    Private Sub PrintButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRawData.Click
        Dim exitBox As New ACI_Message_Box.ACIMsgBox
        Dim exitBoxResult As System.Windows.Forms.DialogResult
        Dim exitForm As New RawDataOptionsForm

        If Not Kernel.ACI_AllowPrint Then

            Call exitBox.Display("This eRCM Viewer file prohibits printing of performance items.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Return

        End If
        exitBoxResult = exitBox.Display(LocalizedText.GetString("sCurveRawData"), _
                                        MsgBoxStyle.YesNo, "Fabrikam's eRCM Viewer", LocalizedText.GetString("sYes"), _
                                        LocalizedText.GetString("sNo"), "", Nothing, Nothing)
        If exitBoxResult = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The options dialog is given this form as _ownerForm before ShowDialog.
        exitForm._ownerForm = Me
        exitForm.ShowDialog(Me)
        exitForm.Dispose()
        ' copyAfterDialog is read only after the modal dialog has returned and been disposed, so
        ' closing the dialog without setting it copies nothing.
        If copyAfterDialog Then
            Call CopyDataToClipboard()
        End If
        Return
    End Sub

    ''' <summary>
    ''' Builds one tab-separated text block, with CRLF line ends, for the selected cylinder's card
    ''' and puts it on the clipboard. Its rows come from RetrievePVData, so they reflect the
    ''' kernel's most recent calculation.
    ''' </summary>
    Private Sub CopyDataToClipboard()
        Dim i As Integer
        Dim pHE As Single
        Dim pCE As Single
        Dim rawDataTotalString As String
        Dim rawDataLine As String
        Dim tmin As Integer
#If CONFIG <> "FieldTest" Then
        Dim exitBox As New ACI_Message_Box.ACIMsgBox
        Dim exitBoxResult As System.Windows.Forms.DialogResult
        Dim tempeRCM As eRCM_Kernel.eRCM_KernelControl
#End If

#If CONFIG <> "FieldTest" Then
        tempeRCM = Kernel
        rawDataTotalString = ""
        rawDataLine = ""
        'Copy Header if header display is set to on.
        If copyWithHeader Then
            ' The header lists the cylinder, the card type, Pd and Ps, then a column-title line
            ' whose columns follow the HE and CE check boxes.
            rawDataTotalString = "Header:" & vbCrLf
            rawDataTotalString &= "Cylinder No.: " & vbTab & tempeRCM.ACI_CylinderToGraph & vbCrLf
            If radioPVCard.Checked Then
                rawDataTotalString &= "Card Type:" & vbTab & "Pressure-Volume (% Swept Volume) Card" & vbCrLf
            Else
                rawDataTotalString &= "Card Type:" & vbTab & "Pressure-Time (Crank Angle) Card" & vbCrLf
            End If

            ' Pd is the larger of the head-end and crank-end values at index 2 of the cylinder
            ' info; Ps uses index 1 the same way. pHE is reused for both before the data loop
            ' overwrites it.
            pHE = Max(tempeRCM.HECylinderInfo(tempeRCM.ACI_CylinderToGraph, 2), tempeRCM.CECylinderInfo(tempeRCM.ACI_CylinderToGraph, 2))
            rawDataTotalString &= "Pd: " & vbTab & Format(pHE, "###0.0") & vbTab & " psig" & vbCrLf
            pHE = Max(tempeRCM.HECylinderInfo(tempeRCM.ACI_CylinderToGraph, 1), tempeRCM.CECylinderInfo(tempeRCM.ACI_CylinderToGraph, 1))
            rawDataTotalString &= "Ps: " & vbTab & Format(pHE, "###0.0") & vbCrLf
            rawDataTotalString &= vbCrLf & vbCrLf
            If radioPVCard.Checked Then
                rawDataTotalString &= "Swept Volume (%)" & vbTab
            Else
                rawDataTotalString &= "Crank Angle (deg)" & vbTab
            End If

            If chkHE.Checked Then
                rawDataTotalString &= "Head End"
                If chkCE.Checked Then
                    rawDataTotalString &= vbTab & "Crank End"
                End If
                rawDataTotalString &= vbCrLf
            ElseIf chkCE.Checked = False Then
                ' With a header requested and neither end checked, control jumps to the end label:
                ' nothing is copied and no message appears. Without a header this check is not
                ' made, and rows carry the crank-end column whenever HE is unchecked.
                GoTo CopyRawData
            Else
                rawDataTotalString &= "Crank End" & vbCrLf
            End If
        Else
            rawDataTotalString = ""
        End If

        ' angleStepMode 0, 1 and anything else give 1, 5 and 10 degree steps. Over 0 to 359 that
        ' is 360, 72 or 36 rows; 360 itself is never written.
        If angleStepMode = 0 Then
            tmin = 1
        ElseIf angleStepMode = 1 Then
            tmin = 5
        Else
            tmin = 10
        End If

        For i = 0 To 359 Step tmin
            If radioPVCard.Checked Then
                ' On a PV card the first column is the swept-volume fraction times 100. At 180
                ' degrees the fraction is 1, so the cell reads 100.00.
                rawDataLine = Format(CrankAngleToSweptVolume(i) * 100, "##0.00") & vbTab
            Else
                rawDataLine = Format(i, "##0") & vbTab
            End If

            ' The pressures are fetched for every row, even for an end whose column is not
            ' written.
            Call tempeRCM.RetrievePVData(i, pHE, pCE)
            If chkHE.Checked Then
                rawDataLine &= Format(pHE, "####0.00")
                If chkCE.Checked Then
                    rawDataLine &= vbTab & Format(pCE, "####0.00")
                End If
            Else
                rawDataLine &= Format(pCE, "####0.00")
            End If
            rawDataLine &= vbCrLf

            rawDataTotalString &= rawDataLine

        Next

        ' The confirmation message is shown only after the text has been placed on the clipboard.
        System.Windows.Forms.Clipboard.SetText(rawDataTotalString)
        exitBoxResult = exitBox.Display(LocalizedText.GetString("sDataInClip"), _
                                        MsgBoxStyle.OkOnly, "Fabrikam's eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        tempeRCM = Nothing
' Target of the early exit for the case where no end is selected.
CopyRawData:
#End If

    End Sub
#End Region

    ''' <summary>
    ''' Returns the fraction of stroke swept at a crank angle in degrees. It uses crankRadiusRatio
    ''' (rod length over stroke, set in RecalculateCylinder), so a cylinder must be loaded first.
    ''' When the PT card is selected, the angle is returned unchanged.
    ''' </summary>
    Private Function CrankAngleToSweptVolume(ByVal crankAngle As Single) As Single
        Dim tempValue As Single
        Dim toRads As Single
        toRads = 2.0# * PI / 360.0F
        If radioPVCard.Checked Then
            ' Piston travel from the start of the stroke divided by the stroke. At 0 degrees this
            ' gives 0.5+r-0.5-r = 0, and at 180 degrees 0.5+r+0.5-r = 1. With r = 2 at 90 degrees
            ' it gives 2.5 - sqrt(3.75) ≈ 0.564.
            tempValue = 0.5 + crankRadiusRatio - 0.5 * Cos(crankAngle * toRads) - _
                        Sqrt(crankRadiusRatio ^ 2 - 0.25 * Sin(crankAngle * toRads) ^ 2)
        Else
            tempValue = crankAngle
        End If
        Return tempValue
    End Function

    Private Sub HandleCylinderScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrollCylNum.ValueChanged
        ' Mono raises ValueChanged when InitializeComponent sets Minimum; the form draws from Load.
        If plotGraphics Is Nothing Then Exit Sub
        ' ApplyDynamicAnalysis does nothing while suppressUpdates is True, so the control values
        ' assigned during the reload are not sent back to the kernel as trial inputs.
        suppressUpdates = True
        RecalculateCylinder()
        suppressUpdates = False
    End Sub
    ''' <summary>
    ''' Loads the scrolled cylinder: it caches its inputs, recalculates the load step and fills the
    ''' 361-point curve arrays before drawing.
    ''' </summary>
    Private Sub RecalculateCylinder()
        Dim i As Integer
        Dim pHE As Single
        Dim pCE As Single

        i = scrollCylNum.Value

        ' A value past the cylinder count is clamped. Assigning Value raises ValueChanged again,
        ' so the reload happens in that nested call and this one stops.
        If i > Kernel.NumberOfCylinders Then
            scrollCylNum.Value = Kernel.NumberOfCylinders
            Exit Sub
        End If

        Kernel.ACI_SetCylinderToGraph(i)
        lblCylNum.Text = "Cylinder: #" & i

        isLoading = True
        With Kernel
            ' Each cached slot pairs with a control: indices 139 to 142 of each end feed the four
            ' valve resistance factors, index 10 the effective clearance in percent, and index 143
            ' the percent pressure drop. ApplyDynamicAnalysis later uses the cache to restore
            ' these values.
            dynAnalysisValues(0) = .HECylinderInfo(.ACI_CylinderToGraph, 139)
            ucDynAnalysis0.ReturnValue = dynAnalysisValues(0)
            dynAnalysisValues(1) = .HECylinderInfo(.ACI_CylinderToGraph, 140)
            ucDynAnalysis1.ReturnValue = dynAnalysisValues(1)
            dynAnalysisValues(2) = .HECylinderInfo(.ACI_CylinderToGraph, 141)
            ucDynAnalysis2.ReturnValue = dynAnalysisValues(2)
            dynAnalysisValues(3) = .HECylinderInfo(.ACI_CylinderToGraph, 142)
            ucDynAnalysis3.ReturnValue = dynAnalysisValues(3)
            dynAnalysisValues(4) = .CECylinderInfo(.ACI_CylinderToGraph, 139)
            ucDynAnalysis4.ReturnValue = dynAnalysisValues(4)
            dynAnalysisValues(5) = .CECylinderInfo(.ACI_CylinderToGraph, 140)
            ucDynAnalysis5.ReturnValue = dynAnalysisValues(5)
            dynAnalysisValues(6) = .CECylinderInfo(.ACI_CylinderToGraph, 141)
            ucDynAnalysis6.ReturnValue = dynAnalysisValues(6)
            dynAnalysisValues(7) = .CECylinderInfo(.ACI_CylinderToGraph, 142)
            ucDynAnalysis7.ReturnValue = dynAnalysisValues(7)
            dynAnalysisValues(8) = .HECylinderInfo(.ACI_CylinderToGraph, 10)
            ucDynAnalysis8.ReturnValue = dynAnalysisValues(8)
            dynAnalysisValues(9) = .CECylinderInfo(.ACI_CylinderToGraph, 10)
            ucDynAnalysis9.ReturnValue = dynAnalysisValues(9)
            dynAnalysisValues(10) = .HECylinderInfo(.ACI_CylinderToGraph, 143)
            ucDynAnalysis10.ReturnValue = dynAnalysisValues(10)
            dynAnalysisValues(11) = .CECylinderInfo(.ACI_CylinderToGraph, 143)
            ucDynAnalysis11.ReturnValue = dynAnalysisValues(11)

            ' Rod length over stroke, the r used by CrankAngleToSweptVolume.
            crankRadiusRatio = .ACI_FrameConnRodLength / .ACI_FrameStroke

            ' The recalculation sequence runs in this order: clear the errors, apply load-step
            ' clearances, set stage 1 suction temperature and pressure and the last-stage
            ' discharge pressure, apply load-step pressures, set the suction temperatures of the
            ' later stages, then calculate. ApplyDynamicAnalysis repeats the same order.
            .ACI_SetErrorsFound(0)
            .ACI_ImplementLoadStepClrs(loadStepId)
            .ACI_ChangeOperatingConditionsTs1Ps1PdN(.StageInfo(1, 21), .StageInfo(1, 1), .StageInfo(.NumberOfStages, 2))
            .ACI_ImplementLoadStepPressures(loadStepId)
            ' Stage 1's suction temperature was already set through
            ' ACI_ChangeOperatingConditionsTs1Ps1PdN, so this loop starts at stage 2.
            For i = 2 To .NumberOfStages
                .ACI_ChangeSuctTempF(.StageInfo(i, 21), i, True)
            Next
            .ACI_CalcSinglePoint(loadStepId, True, True)
            ' A nonzero error count after the calculation shows the invalid-conditions label; the
            ' curves are still loaded and drawn.
            If .ACI_ErrorsFound <> 0 Then
                lblInvalidOptCond.Visible = True
            Else
                lblInvalidOptCond.Visible = False
            End If

            ' Angles 0 through 360 inclusive fill 361 entries: head-end pressure goes into
            ' pressureValues and crank-end pressure into volumeValues.
            For i = 0 To 360
                .RetrievePVData(i, pHE, pCE)
                pressureValues(i) = pHE
                volumeValues(i) = pCE
            Next
        End With
        Call DrawCurves()
        isLoading = False

    End Sub

    ''' <summary>
    ''' Copies the scroll value into the offset text box before applying it, so the box and the
    ''' scroll bar always agree.
    ''' </summary>
    Private Sub CrankOffsetScrolled(ByVal sender As Object, ByVal e As System.EventArgs) Handles scrollCrankOffset.ValueChanged
        txtCrankAngleOffset.Text = scrollCrankOffset.Value
        ApplyCrankOffset()
    End Sub

#Region "Draw Crosshairs and Coordinates"
    ''' <summary>
    ''' Switches the x-axis labels between percent swept volume and crank angle in degrees for the
    ''' selected card type.
    ''' </summary>
    Private Sub UpdateAxisLabels(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles radioPTCard.MouseClick, radioPVCard.MouseClick
        'Reset the label and text box text to the correct values.
        If radioPVCard.Checked Then
            lblXAxis0.Text = "0%"
            lblXAxis1.Text = "25%"
            lblXAxis2.Text = "50%"
            lblXAxis3.Text = "75%"
            lblXAxis4.Text = "100%"
            lblXAxisTitle.Text = "Percent Swept Volume"
            Label2.Text = "Swept Volume at Crosshair:"
        Else
            lblXAxis0.Text = "0 °"
            lblXAxis1.Text = "90 °"
            lblXAxis2.Text = "180 °"
            lblXAxis3.Text = "270 °"
            lblXAxis4.Text = "360 °"
            lblXAxisTitle.Text = "Crank Angle"
            Label2.Text = "Crank Angle at Crosshair:"
        End If
        ' The crosshair readouts are zeroed because values read on the old axis would mean nothing
        ' on the new one.
        ucYCrossHair.ReturnValue = 0.0F
        ucXCrossHair.ReturnValue = 0.0F
        Call DrawCurves()
    End Sub

    ''' <summary>
    ''' Moves the crosshair only while a mouse button is held down and the pointer lies within the
    ''' picture box, edges included.
    ''' </summary>
    Private Sub PlotMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCurves.MouseMove
        Dim mousePoint As System.Drawing.Point

        mousePoint.X = e.X
        mousePoint.Y = e.Y
        ' e.Button is 0 (MouseButtons.None) when no button is pressed, so plain hover is ignored.
        If e.Button > 0 And mousePoint.X >= 0 And mousePoint.X <= pbCurves.Width And _
            mousePoint.Y <= pbCurves.Height And mousePoint.Y >= 0 Then
            Call UpdateCrosshair(mousePoint.X, mousePoint.Y)

        End If
    End Sub

    ''' <summary>
    ''' Same test as PlotMouseMove, so that a single click also places the crosshair.
    ''' </summary>
    Private Sub PlotMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCurves.MouseDown
        Dim mousePoint As Point

        mousePoint.X = e.X
        mousePoint.Y = e.Y
        If e.Button > 0 And mousePoint.X >= 0 And mousePoint.X <= pbCurves.Width And _
            mousePoint.Y <= pbCurves.Height And mousePoint.Y >= 0 Then
            Call UpdateCrosshair(mousePoint.X, mousePoint.Y)

        End If
    End Sub

    ''' <summary>
    ''' Stores the crosshair position, converts the mouse position to plot values, shows them in the
    ''' readouts, and redraws the crosshair over the cached curve image.
    ''' </summary>
    Private Sub UpdateCrosshair(ByVal xPos As Integer, _
                                ByVal yPos As Integer)
        Dim pPoint As PointF
        Dim rotorLay As Single
        Dim xMax As Single
        Dim xMin As Single
        Dim xValue As Single

        pPoint = New PointF

        ' Nothing is drawn while the blank-throw label is showing.
        If lblBlankThrow.Visible = True Then
            Return
        End If

        ' Positions are kept in form coordinates by adding the picture box location; DrawCrosshair
        ' subtracts it again.
        crosshairPoint.X = (xPos + pbCurves.Location.X)
        ' crosshairPoint.Y and crosshairOrigin.X keep their previous values; they are the start
        ' points of the vertical and horizontal lines.
        crosshairPoint.Y = crosshairPoint.Y
        crosshairOrigin.X = crosshairOrigin.X
        crosshairOrigin.Y = yPos + pbCurves.Location.Y

        ' The pressure range comes from the bottom and top Y axis labels, converted from PressureUnit
        ' to psiG.
        xMax = ucXCrossHair.Convert(ParseFloatOrZero(lblYAxis4.Text), UnitConversion.UnitTypeEnum.TypePressure, PressureUnit, "psiG")
        xMin = ucXCrossHair.Convert(ParseFloatOrZero(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypePressure, PressureUnit, "psiG")
        rotorLay = 0

        ' The x range ends at 1 for the swept-volume fraction or at 360 for degrees; the pressure
        ' range runs from xMin to xMax.
        If radioPVCard.Checked Then
            xValue = 1
        Else
            xValue = 360
        End If

        ' On the first update (both last positions zero) the point is always converted. After
        ' that, an update whose screen position has not moved since the last one returns before
        ' any redraw.
        If lastMouseX = 0 And lastMouseY = 0 Then
            pPoint = ToClientCoordinates(pbCurves.PointToClient(Control.MousePosition), pbCurves, rotorLay, xValue, xMin, xMax)
        ElseIf Not (Abs(Control.MousePosition.X - lastMouseX) > 0 Or Abs(Control.MousePosition.Y - lastMouseY) > 0) Then
            Return
        Else
            pPoint = ToClientCoordinates(pbCurves.PointToClient(Control.MousePosition), pbCurves, rotorLay, xValue, xMin, xMax)
        End If

        ' The PV fraction is scaled to percent, so 0.25 reads 25.0.
        If radioPVCard.Checked Then
            ucXCrossHair.ReturnValue = Format(pPoint.X * 100, "###0.0")
        Else
            ucXCrossHair.ReturnValue = Format(pPoint.X, "###0.0")
        End If
        ucYCrossHair.ReturnValue = Format(pPoint.Y, "###0.0")

        lastMouseX = Control.MousePosition.X
        lastMouseY = Control.MousePosition.Y

        Call DrawCrosshair(True)

    End Sub

    ''' <summary>
    ''' Draws the red dashed crosshair and a 16-pixel solid circle at its centre on plotGraphics.
    ''' With CurveChart set, plotBitmap is first copied back over the plot, which erases the
    ''' previous crosshair.
    ''' </summary>
    Private Sub DrawCrosshair(Optional ByVal CurveChart As Boolean = False)
        Dim pn As Point
        Call plotGraphics.ResetTransform()
        Call crosshairPen.ResetTransform()
        If CurveChart Then
            Call plotGraphics.Clear(Color.White)
            Call plotGraphics.DrawImage(plotBitmap, 0, 0)
        End If
        crosshairPen.Width = 1
        crosshairPen.DashStyle = Drawing2D.DashStyle.Dash
        ' The dash is 5 units on and 5 off. The style is set back to Dash on each call because the
        ' circle below leaves the pen Solid.
        crosshairPen.DashPattern = New Single() {5, 5}
        crosshairPen.Color = Color.Red

        ' The vertical line runs from the stored top point down to the bottom edge of the picture
        ' box.
        pn.X = crosshairPoint.X - pbCurves.Location.X
        pn.Y = crosshairPoint.Y - pbCurves.Location.Y
        Call plotGraphics.DrawLine(crosshairPen, pn.X, pn.Y, pn.X, pbCurves.Height)

        ' The horizontal line runs from the stored left point to the right edge.
        pn.X = crosshairOrigin.X - pbCurves.Location.X
        pn.Y = crosshairOrigin.Y - pbCurves.Location.Y
        Call plotGraphics.DrawLine(crosshairPen, pn.X, pn.Y, pbCurves.Width, pn.Y)

        crosshairPen.DashStyle = Drawing2D.DashStyle.Solid
        ' The offset of 8 centres the 16 by 16 circle on the crosshair's x and y.
        pn.X = crosshairPoint.X - pbCurves.Location.X - 8
        pn.Y = crosshairOrigin.Y - pbCurves.Location.Y - 8
        Call plotGraphics.DrawEllipse(crosshairPen, pn.X, pn.Y, 16, 16)
        pbCurves.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Trial run of the edited dynamic-analysis inputs on the current cylinder. The control values
    ''' are written to both ends (1 = head end, 2 = crank end), the load step is recalculated and
    ''' redrawn, and the values cached by RecalculateCylinder are then written back.
    ''' </summary>
    Private Sub ApplyDynamicAnalysis()
        Dim x As Integer
        ' The guard skips the run while offsets are disabled and while RecalculateCylinder is
        ' filling the controls.
        If _offsetEnabled AndAlso Not suppressUpdates Then
            With Kernel
                .ACI_SetCylEndResFactSuctAct(.ACI_CylinderToGraph, ucDynAnalysis0.ReturnValue, 1)
                .ACI_SetCylEndResFactSuctDeact(.ACI_CylinderToGraph, ucDynAnalysis1.ReturnValue, 1)
                .ACI_SetCylEndResFactDischAct(.ACI_CylinderToGraph, ucDynAnalysis2.ReturnValue, 1)
                .ACI_SetCylEndResFactDischDiact(.ACI_CylinderToGraph, ucDynAnalysis3.ReturnValue, 1)
                .ACI_SetCylEndResFactSuctAct(.ACI_CylinderToGraph, ucDynAnalysis4.ReturnValue, 2)
                .ACI_SetCylEndResFactSuctDeact(.ACI_CylinderToGraph, ucDynAnalysis5.ReturnValue, 2)
                .ACI_SetCylEndResFactDischAct(.ACI_CylinderToGraph, ucDynAnalysis6.ReturnValue, 2)
                .ACI_SetCylEndResFactDischDiact(.ACI_CylinderToGraph, ucDynAnalysis7.ReturnValue, 2)

                ' Clearance entries are percentages with a floor of 0.001, so an entry of 0 is
                ' sent as 0.00001.
                .ACI_SetCylinderEndEffClr(.ACI_CylinderToGraph, Max(ucDynAnalysis8.ReturnValue, 0.001) / 100, 1)
                .ACI_SetCylinderEndEffClr(.ACI_CylinderToGraph, Max(ucDynAnalysis9.ReturnValue, 0.001) / 100, 2)
                ' The load-step clearance for each end takes the kernel's current index-10
                ' cylinder values, converted from percent.
                .ACI_SetLSCylEndEffClr(loadStepId, .ACI_CylinderToGraph, .HECylinderInfo(.ACI_CylinderToGraph, 10) / 100, 1)
                .ACI_SetLSCylEndEffClr(loadStepId, .ACI_CylinderToGraph, .CECylinderInfo(.ACI_CylinderToGraph, 10) / 100, 2)

                ' Control 10 sets the drop into each end and control 11 the drop out of it; both
                ' ends get the same pair.
                .ACI_SetCylEndPercentPressDrpIntoThisEnd(.ACI_CylinderToGraph, ucDynAnalysis10.ReturnValue / 100, 1)
                .ACI_SetCylEndPercentPressDrpOutThisEnd(.ACI_CylinderToGraph, ucDynAnalysis11.ReturnValue / 100, 1)

                .ACI_SetCylEndPercentPressDrpIntoThisEnd(.ACI_CylinderToGraph, ucDynAnalysis10.ReturnValue / 100, 2)
                .ACI_SetCylEndPercentPressDrpOutThisEnd(.ACI_CylinderToGraph, ucDynAnalysis11.ReturnValue / 100, 2)

                'Removing code bases on percent pressure drop by changing the pressures and activating pressure drop on affected valve
                .ACI_ChangeSuctPressG(.StageInfo(.ACI_CylinderStage(.ACI_CylinderToGraph), 1), .ACI_CylinderStage(.ACI_CylinderToGraph), True)
                .ACI_ChangeDischPressG(.StageInfo(.ACI_CylinderStage(.ACI_CylinderToGraph), 2), .ACI_CylinderStage(.ACI_CylinderToGraph), False)

                ' Same recalculation order as RecalculateCylinder, so the trial and the reload are
                ' computed the same way.
                .ACI_SetErrorsFound(0)
                .ACI_ImplementLoadStepClrs(loadStepId)
                .ACI_ChangeOperatingConditionsTs1Ps1PdN(.StageInfo(1, 21), .StageInfo(1, 1), .StageInfo(.NumberOfStages, 2))
                .ACI_ImplementLoadStepPressures(loadStepId)
                For x = 2 To .NumberOfStages
                    .ACI_ChangeSuctTempF(.StageInfo(x, 21), x, True)
                Next
                .ACI_CalcSinglePoint(loadStepId, True, True)
                If .ACI_ErrorsFound <> 0 Then
                    lblInvalidOptCond.Visible = True
                Else
                    lblInvalidOptCond.Visible = False
                End If

                ' The curves are drawn before the restore below, so the plot shows the trial
                ' inputs.
                Call DrawCurves()

                ''Set these values back to the original project's eRCM.
                .ACI_SetCylEndResFactSuctAct(.ACI_CylinderToGraph, dynAnalysisValues(0), 1)
                .ACI_SetCylEndResFactSuctDeact(.ACI_CylinderToGraph, dynAnalysisValues(1), 1)
                .ACI_SetCylEndResFactDischAct(.ACI_CylinderToGraph, dynAnalysisValues(2), 1)
                .ACI_SetCylEndResFactDischDiact(.ACI_CylinderToGraph, dynAnalysisValues(3), 1)
                .ACI_SetCylEndResFactSuctAct(.ACI_CylinderToGraph, dynAnalysisValues(4), 2)
                .ACI_SetCylEndResFactSuctDeact(.ACI_CylinderToGraph, dynAnalysisValues(5), 2)
                .ACI_SetCylEndResFactDischAct(.ACI_CylinderToGraph, dynAnalysisValues(6), 2)
                .ACI_SetCylEndResFactDischDiact(.ACI_CylinderToGraph, dynAnalysisValues(7), 2)

                ' The restored clearances are not floored, and the load-step clearances are set to
                ' 0 rather than to a cached value. No recalculation follows the restore.
                .ACI_SetCylinderEndEffClr(.ACI_CylinderToGraph, dynAnalysisValues(8) / 100, 1)
                .ACI_SetCylinderEndEffClr(.ACI_CylinderToGraph, dynAnalysisValues(9) / 100, 2)
                .ACI_SetLSCylEndEffClr(loadStepId, .ACI_CylinderToGraph, 0, 1)
                .ACI_SetLSCylEndEffClr(loadStepId, .ACI_CylinderToGraph, 0, 2)

                .ACI_SetCylEndPercentPressDrpIntoThisEnd(.ACI_CylinderToGraph, dynAnalysisValues(10) / 100, 1)
                .ACI_SetCylEndPercentPressDrpOutThisEnd(.ACI_CylinderToGraph, dynAnalysisValues(11) / 100, 1)

                .ACI_SetCylEndPercentPressDrpIntoThisEnd(.ACI_CylinderToGraph, dynAnalysisValues(10) / 100, 2)
                .ACI_SetCylEndPercentPressDrpOutThisEnd(.ACI_CylinderToGraph, dynAnalysisValues(11) / 100, 2)

                'Changing the pressure back based on the affected valve and activating the pressure drop based on percent pressure drop. 
                .ACI_ChangeSuctPressG(.StageInfo(.ACI_CylinderStage(.ACI_CylinderToGraph), 1), .ACI_CylinderStage(.ACI_CylinderToGraph), True)
                .ACI_ChangeDischPressG(.StageInfo(.ACI_CylinderStage(.ACI_CylinderToGraph), 2), .ACI_CylinderStage(.ACI_CylinderToGraph), False)

            End With
        End If

    End Sub

End Class
#End If
