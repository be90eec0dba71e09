' Event handlers that keep a crank-angle offset, the y-axis pressure labels and a bank of
' dynamic-analysis inputs in step with the kernel and with each other. The offset text is clamped
' to -180..180 and sent to the kernel. Every throw's inertia arrays are then flagged for
' rebuilding before ApplyDynamicAnalysis runs and the offset scroll bar follows. Each
' HSDynAnalysis bar mirrors the ucDynAnalysis control of the same index: scrolling writes the
' control's ReturnValue, while Enter or leaving a control recomputes and copies the values back to
' the bars. Double-clicking the x-axis title flips a toggle and redraws.
Partial Public Class CrankAnalysisForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flipped by OnUnitToggleClick just before DrawCurves redraws.
    ''' </summary>
    Dim _toggleState As Boolean
    ''' <summary>
    ''' Re-entrancy guard: while the pressure labels are being rewritten, a nested unit-change event
    ''' does nothing.
    ''' </summary>
    Dim _unitUpdating As Boolean
    ''' <summary>
    ''' ApplyCrankOffset does nothing while this is False.
    ''' </summary>
    Dim _offsetEnabled As Boolean

    ''' <summary>
    ''' Runs on Leave, and OnCrankOffsetKeyDown turns Enter into a focus move, so both leaving the
    ''' box and pressing Enter apply the offset.
    ''' </summary>
    Private Sub OnCrankOffsetValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrankAngleOffset.Leave

        ApplyCrankOffset()

    End Sub

    Private Sub ApplyCrankOffset()

        ' Out-of-range text is rewritten in the box itself, so every later read in this method
        ' sees the clamped value: typing 250 leaves "180", typing -200 leaves "-180".
        If _offsetEnabled Then

            'new crank angle
            If PlotHelpers.ParseFloatOrZero(txtCrankAngleOffset.Text) > 180 Then
                txtCrankAngleOffset.Text = "180"
            ElseIf PlotHelpers.ParseFloatOrZero(txtCrankAngleOffset.Text) < -180 Then
                txtCrankAngleOffset.Text = "-180"
            End If

            ' The kernel is told both the new offset and that its arrays must be rebuilt before
            ' anything recomputes.
            PlotHelpers.Kernel.ACI_SetCrankAngleOffset(CDbl(PlotHelpers.ParseFloatOrZero(txtCrankAngleOffset.Text)))
            PlotHelpers.Kernel.ACI_SetNeedToRedoArrays(True)

            ' Throws are numbered from 1 to NumberOfThrows, so with zero throws the loop body
            ' never runs.
            Dim ThrowNum As Integer
            'redo all the analysis arrays
            For ThrowNum = 1 To PlotHelpers.Kernel.NumberOfThrows
                PlotHelpers.Kernel.ACI_SetThrowsRedoInertiaArrays(ThrowNum, True)
            Next

            ' Recomputes only after all the redo flags are set, so the analysis picks up the new
            ' offset.
            ApplyDynamicAnalysis()
            ' CInt rounds to the nearest whole degree, so 12.6 moves the bar to 13.
            scrollCrankOffset.Value = CInt(PlotHelpers.ParseFloatOrZero(txtCrankAngleOffset.Text))

        End If

    End Sub

    Private Sub OnCrankOffsetKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCrankAngleOffset.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Swallows the Enter key and moves focus forward, wrapping at the end; this fires
            ' Leave and so applies the offset.
            e.SuppressKeyPress = True
            Me.SelectNextControl(txtCrankAngleOffset, True, True, True, True)
        End If

    End Sub

    Private Sub OnUnitToggleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblXAxisTitle.DoubleClick

        _toggleState = Not _toggleState
        DrawCurves()

    End Sub
    Private Sub OnYAxisUnitChanged(ByVal sender As Object)

        Dim NewUnit As UnitConversion.UnitConvert
        NewUnit = CType(sender, UnitConversion.UnitConvert)
        ' Nothing is changed when the guard is already set.
        If Not _unitUpdating Then
            _unitUpdating = True

            ucYCrossHair.DisplayUnit = NewUnit.DisplayUnit

            ' The old unit must be read before PressureUnit is overwritten, since each label converts
            ' from it to the new one.
            Dim OldUnit As String
            OldUnit = PlotHelpers.PressureUnit
            PlotHelpers.PressureUnit = NewUnit.DisplayUnit
            ' Each label is re-expressed from OldUnit in the new unit and shown with two decimals,
            ' so 1234.5 becomes "1234.50".
            lblYAxis0.Text = Format(ucYCrossHair.Convert(PlotHelpers.ParseFloatOrZero(lblYAxis0.Text), UnitConversion.UnitTypeEnum.TypePressure, OldUnit, PlotHelpers.PressureUnit), "######0.00")
            lblYAxis1.Text = Format(ucYCrossHair.Convert(PlotHelpers.ParseFloatOrZero(lblYAxis1.Text), UnitConversion.UnitTypeEnum.TypePressure, OldUnit, PlotHelpers.PressureUnit), "######0.00")
            lblYAxis2.Text = Format(ucYCrossHair.Convert(PlotHelpers.ParseFloatOrZero(lblYAxis2.Text), UnitConversion.UnitTypeEnum.TypePressure, OldUnit, PlotHelpers.PressureUnit), "######0.00")
            lblYAxis3.Text = Format(ucYCrossHair.Convert(PlotHelpers.ParseFloatOrZero(lblYAxis3.Text), UnitConversion.UnitTypeEnum.TypePressure, OldUnit, PlotHelpers.PressureUnit), "######0.00")
            lblYAxis4.Text = Format(ucYCrossHair.Convert(PlotHelpers.ParseFloatOrZero(lblYAxis4.Text), UnitConversion.UnitTypeEnum.TypePressure, OldUnit, PlotHelpers.PressureUnit), "######0.00")

            PlotHelpers.HasData = True
            _unitUpdating = False

        End If

    End Sub

    ''' <summary>
    ''' Copies the moved bar's position into the matching ucDynAnalysis control, then recomputes
    ''' with the new value.
    ''' </summary>
    Private Sub OnDynAnalysisScroll(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles HSDynAnalysis7.ValueChanged, HSDynAnalysis6.ValueChanged, HSDynAnalysis5.ValueChanged, _
                HSDynAnalysis4.ValueChanged, HSDynAnalysis3.ValueChanged, HSDynAnalysis2.ValueChanged, _
                HSDynAnalysis1.ValueChanged, HSDynAnalysis0.ValueChanged

        Dim Scroll As HScrollBar
        Scroll = CType(sender, HScrollBar)

        If Scroll Is HSDynAnalysis0 Then
            ucDynAnalysis0.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis1 Then
            ucDynAnalysis1.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis2 Then
            ucDynAnalysis2.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis3 Then
            ucDynAnalysis3.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis4 Then
            ucDynAnalysis4.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis5 Then
            ucDynAnalysis5.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis6 Then
            ucDynAnalysis6.ReturnValue = Scroll.Value
        ElseIf Scroll Is HSDynAnalysis7 Then
            ucDynAnalysis7.ReturnValue = Scroll.Value
        End If

        ApplyDynamicAnalysis()

    End Sub
    ''' <summary>
    ''' Runs after a recompute, so the bars show each control's ReturnValue rounded by CInt;
    ''' controls 8 to 11 have no bar.
    ''' </summary>
    Private Sub SyncScrollBarsFromUnits()

        HSDynAnalysis0.Value = CInt(ucDynAnalysis0.ReturnValue)
        HSDynAnalysis1.Value = CInt(ucDynAnalysis1.ReturnValue)
        HSDynAnalysis2.Value = CInt(ucDynAnalysis2.ReturnValue)
        HSDynAnalysis3.Value = CInt(ucDynAnalysis3.ReturnValue)
        HSDynAnalysis4.Value = CInt(ucDynAnalysis4.ReturnValue)
        HSDynAnalysis5.Value = CInt(ucDynAnalysis5.ReturnValue)
        HSDynAnalysis6.Value = CInt(ucDynAnalysis6.ReturnValue)
        HSDynAnalysis7.Value = CInt(ucDynAnalysis7.ReturnValue)

    End Sub

    ''' <summary>
    ''' Pressing Enter in any of controls 0 to 9 recomputes first and then copies the values back to
    ''' the bars, in that order.
    ''' </summary>
    Private Sub RefreshAfterUnitChange(ByVal sender As Object) _
        Handles ucDynAnalysis9.EnterKeyPressed, ucDynAnalysis8.EnterKeyPressed, ucDynAnalysis7.EnterKeyPressed, _
                ucDynAnalysis6.EnterKeyPressed, ucDynAnalysis5.EnterKeyPressed, ucDynAnalysis4.EnterKeyPressed, _
                ucDynAnalysis3.EnterKeyPressed, ucDynAnalysis2.EnterKeyPressed, ucDynAnalysis1.EnterKeyPressed, _
                ucDynAnalysis0.EnterKeyPressed

        ApplyDynamicAnalysis()
        SyncScrollBarsFromUnits()

    End Sub

    ''' <summary>
    ''' Leaving any of controls 0 to 9 runs the same recompute-then-sync sequence as pressing Enter.
    ''' </summary>
    Private Sub OnFormRefresh(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ucDynAnalysis9.Leave, ucDynAnalysis8.Leave, ucDynAnalysis7.Leave, ucDynAnalysis6.Leave, _
                ucDynAnalysis5.Leave, ucDynAnalysis4.Leave, ucDynAnalysis3.Leave, ucDynAnalysis2.Leave, _
                ucDynAnalysis1.Leave, ucDynAnalysis0.Leave

        ApplyDynamicAnalysis()
        SyncScrollBarsFromUnits()

    End Sub

    ''' <summary>
    ''' Controls 8 to 11 recompute on every text change; they have no scroll bars, so no sync
    ''' follows.
    ''' </summary>
    Private Sub OnReturnValueChanged(ByVal sender As Object) _
        Handles ucDynAnalysis11.TextAltered, ucDynAnalysis10.TextAltered, ucDynAnalysis9.TextAltered, ucDynAnalysis8.TextAltered

        ApplyDynamicAnalysis()

    End Sub

End Class
