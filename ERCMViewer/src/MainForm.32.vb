' Event handlers on the main form that keep the two-stage special-mode slider in step with the
' calculation kernel, switch the fixed interstage pressure feature, copy label tooltips to the
' clipboard and open secondary windows. Slider changes run through RefreshCurveOptions, which
' pushes the value to the kernel, then re-applies unit tags and recalculates the selected load
' step before refreshing the mouse-move readout. The load-step and offline-safe windows open only
' in Express mode with a load step selected, and a window already showing is raised instead of
' being replaced.
Imports ACI_Message_Box

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "EventsHandlersOnOurOwn"
    Private Sub OnCurveTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uc2StgSpecialMode.Leave
        RefreshCurveOptions()
    End Sub

    Private Sub RefreshCurveOptions()

        ' In mode 1 the slider is clamped between the two operating-condition values before being
        ' sent as the fixed interstage pressure: with ucOptCond0 at 50 and ucOptCond1 at 120, a
        ' slider value of 140 becomes 120. Other modes besides 1 and 2 send nothing to the kernel.
        Select Case PlotHelpers.Kernel.Special2StageMode

            Case 1
                If uc2StgSpecialMode.ReturnValue < ucOptCond0.ReturnValue Then
                    uc2StgSpecialMode.ReturnValue = ucOptCond0.ReturnValue
                End If

                If uc2StgSpecialMode.ReturnValue > ucOptCond1.ReturnValue Then
                    uc2StgSpecialMode.ReturnValue = ucOptCond1.ReturnValue
                End If

                PlotHelpers.Kernel.SetFixedInterstagePressureG(1, uc2StgSpecialMode.ReturnValue)

            Case 2

                ' Mode 2 passes the slider value negated, so a reading of 30 is sent as -30.
                PlotHelpers.Kernel.SetSideStreamVolumeINOUT(1, -uc2StgSpecialMode.ReturnValue)

        End Select

        ' A "-" x-axis label skips the unit-tag step and always recalculates from ucOptCond1.
        If Not lblXAxis0.Text = "-" Then

            ' Tabs 0–1 and 2–3 swap which condition drives the recalculation, and a non-empty
            ' pbCurves.Tag swaps it again. Tabs 4 and above get no tag or recalculation, only the
            ' readout refresh.
            If tabCurves.SelectedIndex < 2 Then

                ucOptCond0.Tag = "*"
                Me.ApplyUnitTag(ucOptCond0)
                ucOptCond1.Tag = "*"
                Me.ApplyUnitTag(ucOptCond1)
                If pbCurves.Tag <> "" Then
                    Me.RecalculateLoadStep(ucOptCond1)
                Else
                    Me.RecalculateLoadStep(ucOptCond0)
                End If

            ElseIf tabCurves.SelectedIndex < 4 Then

                ucOptCond1.Tag = "*"
                Me.ApplyUnitTag(ucOptCond1)
                ucOptCond0.Tag = "*"
                Me.ApplyUnitTag(ucOptCond0)
                If pbCurves.Tag <> "" Then
                    Me.RecalculateLoadStep(ucOptCond0)
                Else
                    Me.RecalculateLoadStep(ucOptCond1)
                End If


            End If

            Me.OnCurveMouseMove()

        Else

            Me.RecalculateLoadStep(ucOptCond1)
            Me.OnCurveMouseMove()

        End If

        Exit Sub

    End Sub

    Private Sub EnsureCurveOptionsRefreshed(ByVal sender As System.Object) Handles uc2StgSpecialMode.SliderbarAdjusted
        ' The static flag persists across calls, so if setting ReturnValue during the refresh
        ' raises SliderbarAdjusted again, the nested call returns at once instead of recursing.
        Static _initRunning As Boolean = False
        If _initRunning Then Return

        _initRunning = True
        RefreshCurveOptions()
        _initRunning = False

        Exit Sub
    End Sub

    Private Sub OnSpecialModeClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl2StgSpecialMode.DoubleClick
        ToggleSpecialMode()
    End Sub

    Private Sub ToggleSpecialMode()

        ' Only mode 1 toggles. The label's Tag holds the on/off state: Nothing means off, and
        ' turning off sends 0 as the interstage pressure, while turning on sends the current
        ' slider value.
        If PlotHelpers.Kernel.Special2StageMode = 1 Then
            If lbl2StgSpecialMode.Tag = Nothing Then
                lbl2StgSpecialMode.Tag = "*"
                lbl2StgSpecialMode.BackColor = Color.Transparent
                PlotHelpers.Kernel.SetFixedInterstagePressureG(1, uc2StgSpecialMode.ReturnValue)
                uc2StgSpecialMode.Enabled = True
                ToolTip1.SetToolTip(lbl2StgSpecialMode, "Double click to toggle fixed interstage pressure feature on/off. Currently ON")
            Else
                lbl2StgSpecialMode.Tag = Nothing
                lbl2StgSpecialMode.BackColor = Color.LightGray
                PlotHelpers.Kernel.SetFixedInterstagePressureG(1, 0)
                uc2StgSpecialMode.Enabled = False
                ToolTip1.SetToolTip(lbl2StgSpecialMode, "Double click to toggle fixed interstage pressure feature on/off. Currently OFF")
            End If

            Me.RecalculateLoadStep(ucOptCond1)
            Me.OnCurveMouseMove()

        End If

    End Sub

    Private Sub OnCopyLabel11Click(sender As Object, e As System.EventArgs) Handles Label11.DoubleClick
        Dim MessageBox As New ACIMsgBox
        ' An empty tooltip means there is nothing to copy. Otherwise the text is copied and the
        ' label flashes yellow for 50 ms. Refresh forces each repaint because Sleep blocks the UI
        ' thread.
        If ToolTip1.GetToolTip(Label11) = "" Then Exit Sub
        System.Windows.Forms.Clipboard.SetText(ToolTip1.GetToolTip(Label11))
        Label11.BackColor = Color.LightYellow
        Label11.Refresh()
        Threading.Thread.Sleep(50)
        Label11.BackColor = Color.Transparent
        Label11.Refresh()
        Exit Sub
    End Sub

    Private Sub OnCopyLabel16Click(sender As Object, e As System.EventArgs) Handles Label16.DoubleClick
        Dim MessageBox As New ACIMsgBox
        ' Same copy-and-flash behaviour as the Label11 handler, for Label16.
        If ToolTip1.GetToolTip(Label16) = "" Then Exit Sub
        System.Windows.Forms.Clipboard.SetText(ToolTip1.GetToolTip(Label16))
        Label16.BackColor = Color.LightYellow
        Label16.Refresh()
        Threading.Thread.Sleep(50)
        Label16.BackColor = Color.Transparent
        Label16.Refresh()
        Exit Sub
    End Sub

    Private Sub OnOpenPlotFormClick(sender As Object, e As EventArgs) Handles mnuLSSequence.Click
        OpenPlotForm()
    End Sub

    Private Sub OpenPlotForm()
        If Not IsExpressMode Then

            Dim MessageBox As New ACIMsgBox
            MessageBox.Display("Must be in eRCM Express Mode to use this feature.", 0, "eRCM Viewer")
            Exit Sub
        End If

        If lstLoadSteps.SelectedIndex >= 0 Then

            ' _plotForm must already refer to a form, since Visible is read before any new one is
            ' made. Setting TopMost on and off brings it to the front without pinning it.
            If _plotForm.Visible Then
                _plotForm.TopMost = True
                _plotForm.TopMost = False
            Else
                _plotForm = New LoadStepForm
                ' Centres the new window over the main form: a main width of 1000 and window width
                ' of 400 gives an X offset of 300.
                _plotForm.Location = New Point(Me.Location.X + (Me.Width - _plotForm.Width) / 2, Me.Location.Y + (Me.Height - _plotForm.Height) / 2)

                _plotForm.Show()

            End If
        End If
    End Sub

    Private Sub OnSettingsClick2(sender As Object, e As EventArgs) Handles mnuPotentialCylEndDeactChngs.Click
        Dim newForm As New SettingsDialog
        newForm.cmbMap.SelectedIndex = 1 ' the dialog's second map is the one this item names

        newForm.ShowDialog(Me)

        ' HasData is read once after the dialog closes and then cleared, so unit settings are
        ' applied a single time.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnOpenPlotWindowClick(sender As Object, e As EventArgs) Handles mnuOfflineSafeRectangles.Click
        If Not IsExpressMode Then

            Dim MessageBox As New ACIMsgBox
            MessageBox.Display("Must be in eRCM Express Mode to use this feature.", 0, "eRCM Viewer")
            Exit Sub
        End If

        If lstLoadSteps.SelectedIndex >= 0 Then

            ' Config is reused the same way as _plotForm: raised if visible, otherwise replaced by
            ' a new window centred over this form.
            If Config.Visible Then
                Config.TopMost = True
                Config.TopMost = False
            Else
                Config = New OfflineSafePressureForm
                Config.Location = New Point(Me.Location.X + (Me.Width - Config.Width) / 2, Me.Location.Y + (Me.Height - Config.Height) / 2)
                Config.Show()
            End If
        End If
    End Sub

    Private Sub OnAboutClick(sender As Object, e As EventArgs) Handles mnuCustomerFeedback.Click
        Dim newForm As New CustomerFeedbackForm

        ' Shown modally; nothing is read back from the form afterwards.
        newForm.ShowDialog()

    End Sub

#End Region

End Class
