' Handles the main window's menu, toolbar and curve-tab events. The settings dialog handlers each
' show a modal dialog and dispose it. If the dialog raised PlotHelpers.HasData, the handler then
' calls ApplyUnitSettings and clears the flag; otherwise it re-marks the visible operating
' conditions. The graph commands set the shared PlotHelpers.Kernel's graph target (and
' resolution), calculate the selected load step, show a form, and then restore those kernel
' settings. RefreshCurves drives the curves tab: it clamps the two operating-condition values into
' the kernel ranges, renders, and stores the shown tab in DoTheseCurvesExistAlready so the next
' tab change can decide whether to recalculate.
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the Shift key sets the flag, and it stays set until the next key-up of any key.
    ''' </summary>
    Private Sub OnShiftKeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ShiftKey Then shiftFlag = True
    End Sub
    Private Sub OnShiftKeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Any key release clears the flag, so releasing another key while Shift is still held also
        ' ends the shift state.
        shiftFlag = False
    End Sub

    ''' <summary>
    ''' Every click is counted, whether or not Shift is held. The prompt opens only when Shift is
    ''' down on the click that makes the count exactly 4. The counter is reset only inside that
    ''' branch.
    ''' </summary>
    Private Sub OnCurvesClickUnlockCheck(sender As Object, e As MouseEventArgs)
        shiftClickCount += 1
        If shiftFlag AndAlso shiftClickCount = 4 Then
            ' IsDirty is cleared before the prompt, so a wrong or cancelled entry leaves it False.
            ' Only a matching entry sets it back to True.
            PlotHelpers.IsDirty = False
            shiftClickCount = 0
            Dim box As New ACI_Message_Box.ACIInputBox
            Dim seed As String = "0000xxh"
            Dim code As String = ""
            Dim i, digit As Integer
            ' The expected reply is built one character position at a time. An 'x' or 'h' gives a
            ' fixed base minus the 1-based position, and a digit gives itself minus one minus the
            ' 0-based index. Each result is appended as text.
            For i = 0 To seed.Length - 1
                If seed(i) = "x" Then
                    digit = 14 - (i + 1)
                ElseIf seed(i) = "h" Then
                    digit = 16 - (i + 1)
                Else
                    digit = CInt(seed.Substring(i, 1))
                    digit = digit - 1 - i
                End If
                code &= CStr(digit)
            Next
            ' The typed text must equal the built string exactly. Any other reply, including an
            ' empty one, grants nothing and shows no message.
            If String.Equals(box.Display("????????", "???????", "Ok", "", Nothing, Nothing, False), code) Then
                Dim notice As New ACI_Message_Box.ACIMsgBox
                notice.Display("Developer access granted.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
                PlotHelpers.IsDirty = True
            End If
            ' The built string is cleared right after the comparison, whatever the result.
            code = ""
        End If
    End Sub

    ''' <summary>
    ''' The condition controls are toggled only when the grid is hidden. Disabling also forces
    ''' manual load-step selection, while enabling leaves that menu check as it is.
    ''' </summary>
    Private Sub SetConditionsEnabled(ByVal _Enable As Boolean)
        If Not PlotHelpers.ShowGrid Then
            ucOptCond0.Enabled = _Enable
            ucOptCond1.Enabled = _Enable
        End If
        If _Enable = False Then
            mnuLSSelectionManual.Checked = True
        End If
    End Sub

#Region "Toolbar items"
    Private Sub ShowVerifierMessage(sender As System.Object, e As System.EventArgs) Handles lblVerifiedCurves.Click
        Dim dlg As New ACI_Message_Box.ACIMsgBox
        Dim msgText As String
        ' The verifier's text in strLoadCurveVerified is shown after a fixed heading and a blank
        ' line.
        msgText = "Message from person who verified curves:" & vbCrLf & vbCrLf : msgText = msgText & strLoadCurveVerified
        dlg.Display(msgText, MsgBoxStyle.OkOnly, "NORLETEC's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Dialogs report a change by setting PlotHelpers.HasData. The flag is reset here after
    ''' ApplyUnitSettings, so the next dialog starts from False. This same sequence repeats in each
    ''' dialog handler below.
    ''' </summary>
    Private Sub OnSettingsDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuCompressionRatios.Click
        Dim dlg As New SettingsDialog2
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the errors field reveals the point report menu item; nothing in this class
    ''' hides it again.
    ''' </summary>
    Private Sub ShowSpModTooltip(sender As System.Object, e As System.EventArgs) Handles txtErrorsFound.DoubleClick
        ToolTip1.SetToolTip(txtErrorsFound, "SpMod Active")
        mnuPointReportCases.Visible = True
    End Sub

    Private Sub OnStagesDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuMaintainInterstage.Click
        ' Single-stage units get a localized notice instead of the stages dialog.
        If PlotHelpers.Kernel.NumberOfStages = 1 Then
            Dim notice As ACI_Message_Box.ACIMsgBox = New ACI_Message_Box.ACIMsgBox
            notice.Display(PlotHelpers.LocalizedText.GetString("sNotForSingStg"), MsgBoxStyle.OkOnly, "NORLETEC's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        Else
            Dim dlg As New StagesDialog
            dlg.ShowDialog(Me)
            dlg.Dispose()
            If PlotHelpers.HasData = True Then
                ApplyUnitSettings()
                PlotHelpers.HasData = False
            Else
                MarkVisibleOperatingConditions()
            End If
        End If
    End Sub

    Private Sub OnCompressorDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuRodLoads.Click
        Dim dlg As New CompressorDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnValveDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuPinReversals.Click
        Dim dlg As New ValveDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnCylinderDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuPulsationEffects.Click
        Dim dlg As New CylinderDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnPistonDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuLoadFlowAdjMap.Click
        Dim dlg As New PistonDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnRodDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuLSCurves.Click
        Dim dlg As New RodDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnBearingDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuLSSafety.Click
        Dim dlg As New BearingDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnFlowDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuUnitRunnability.Click
        Dim dlg As New FlowDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OnPointDialogClick(sender As System.Object, e As System.EventArgs) Handles mnuUnitOpRobust.Click
        Dim dlg As New PointDialog
        dlg.ShowDialog(Me)
        dlg.Dispose()
        If PlotHelpers.HasData = True Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens unless a load step is selected in the list.
    ''' </summary>
    Private Sub ShowCylinderGraphForStep(sender As System.Object, e As System.EventArgs) Handles mnuPVPTPlots.Click
        If lstLoadSteps.SelectedIndex >= 0 Then
            ' Files whose OEM is API 618 or Mariemont are skipped silently.
            If PlotHelpers.Kernel.OEMID = enumMfg.sfAPI_618 Or PlotHelpers.Kernel.OEMID = enumMfg.sfMariemont Then Exit Sub
            Dim frm As New CrankAnalysisForm
            ' The cylinder graph target is set before the single-point calculation and restored to
            ' -1 once the modal form closes, so graph data is produced only for this view.
            PlotHelpers.Kernel.ACI_SetCylinderToGraph(1)
            PlotHelpers.Kernel.ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)
            ' The form takes a 1-based step number, while the list index is 0-based.
            frm.loadStepId = lstLoadSteps.SelectedIndex + 1
            frm.ShowDialog(Me)
            PlotHelpers.Kernel.ACI_SetCylinderToGraph(-1)
            If PlotHelpers.HasData Then
                ApplyUnitSettings()
                PlotHelpers.HasData = False
            End If
        End If
    End Sub

    Private Sub ShowThrowGraphForStep(sender As System.Object, e As EventArgs) Handles mnuRLPinRevPlot.Click
        If lstLoadSteps.SelectedIndex >= 0 Then
            If PlotHelpers.Kernel.OEMID = enumMfg.sfAPI_618 Or PlotHelpers.Kernel.OEMID = enumMfg.sfMariemont Then Exit Sub
            ' Both the crank end and the head end need a positive actual pressure ratio, and the
            ' frame connecting rod length must be nonzero. Otherwise the handler exits without a
            ' message.
            If PlotHelpers.Kernel.ThrowInfo(enumInfoSetting.sfCrankEnd, enumInfoKW.sfActualPR) <= 0 Or PlotHelpers.Kernel.ThrowInfo(enumInfoSetting.sfHeadEnd, enumInfoKW.sfActualPR) <= 0 Or PlotHelpers.Kernel.ACI_FrameConnRodLength() = 0 Then Exit Sub
            Dim frm As RawDataSettings = New RawDataSettings
            PlotHelpers.Kernel.ACI_SetNRL_Resolution(1)  ' single points are always calculated at 1 degree
            PlotHelpers.Kernel.ACI_SetThrowToGraph(1)   ' forces the kernel to analyze and store load and dAP at each degree
            PlotHelpers.Kernel.ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)
            frm.StepNum = lstLoadSteps.SelectedIndex + 1
            ' The form starts on curve point 1, given as a Long literal.
            frm.CurrentCurvePoint = 1&
            frm.ShowDialog(Me)
            PlotHelpers.Kernel.ACI_SetThrowToGraph(-1)
            ' After the form closes, the kernel goes back to the user's pin-reversal resolution in
            ' place of the forced 1-degree setting.
            PlotHelpers.Kernel.ACI_SetNRL_Resolution(PlotHelpers.Kernel.ACI_PinRevUserDegree)
            If PlotHelpers.HasData Then
                ApplyUnitSettings()
                PlotHelpers.HasData = False
            End If
        End If
    End Sub

    Private Sub ActivateResourcesForm(sender As System.Object, e As EventArgs) Handles mnuCompRes.Click
        ' there are 2 managers that load Compressor Resources
        ' we want to make sure that we just show an existing form is they are running

        Dim intI As Integer

        ' Open forms are matched by Name. If the resources form is already running, it is raised
        ' instead of opening a second copy.
        For intI = 0 To My.Application.OpenForms.Count - 1

            If (My.Application.OpenForms.Item(intI).Name = "frmCompressorResourcesMain") Then

                ' Setting TopMost to True and then False brings the existing form to the front
                ' without leaving it pinned above other windows.
                My.Application.OpenForms.Item(intI).TopMost = True
                My.Application.OpenForms.Item(intI).TopMost = False

                Return
            End If
        Next

        Dim rcm As New Compressor_Resources.frmCompressorResourcesMain()

        ' Centers the new form over this window. For example, a main window at X 100 and width
        ' 1000 with a child width of 400 gives X = 100 + 300 = 400.
        rcm.Location = New Point(Me.Location.X + (Me.Width - rcm.Width) / 2, Me.Location.Y + (Me.Height - rcm.Height) / 2)
        rcm.Show()

    End Sub

    Private Sub OnResourcesMenuClick(sender As System.Object, e As System.EventArgs) Handles mnuAbout.Click
        Dim dlg As New AboutForm
        ' Shows the project's default AboutForm instance modally with this form as owner.
        My.Forms.AboutForm.ShowDialog(Me)
    End Sub

    Private Sub ShowAcceptDialog(sender As System.Object, e As System.EventArgs) Handles mnuSoftwareLicense.Click
        Dim dlg As New LicenseForm
        ' The license form is reused as a read-only viewer: the text box and reject button are
        ' hidden and the accept button reads the localized OK.
        dlg.TextBox1.Visible = False
        dlg.cmdAccept.Text = PlotHelpers.LocalizedText.GetString("sOk")
        dlg.cmdReject.Visible = False
        dlg.ShowDialog(Me)
    End Sub

    Private Sub ShowFileInfo(sender As System.Object, e As System.EventArgs) Handles mnuFileInfo.Click
        Dim strFileDetails, strGasMethod As String
        Dim infoBox As New ACI_Message_Box.ACIMsgBox

        If PlotHelpers.CurrentFileName <> "" Then
            With PlotHelpers.Kernel
                ' Details are shown only when ACI_SafeDir on the current file returns a non-empty
                ' string. That string is then replaced by the built text.
                strFileDetails = .ACI_SafeDir(PlotHelpers.CurrentFileName, 0)
                If strFileDetails <> "" Then
                    strFileDetails = "Date Created: " & .DateViewerFileCreated & vbCrLf
                    strFileDetails = strFileDetails & "    Created by: " & .UsersName & vbCrLf & vbCrLf
                    strFileDetails = strFileDetails & "Created in eRCM Version: " & .GeteRCMVersion() & vbCrLf & vbCrLf

                    'Gas method
                    strGasMethod = ""
                    ' Codes 1 and 3 both map to Redlich-Kwong. Unlisted codes, such as 5, leave
                    ' the method name blank.
                    Select Case .GetGasInfo(0)
                        Case 1 : strGasMethod = "Redlich-Kwong"
                        Case 2 : strGasMethod = "AGA-8"
                        Case 3 : strGasMethod = "Redlich-Kwong"
                        Case 4 : strGasMethod = "BWR"
                        Case 6 : strGasMethod = "NIST"
                        Case 7 : strGasMethod = "ProSim"
                        Case 8 : strGasMethod = "ProSim (table)"
                    End Select
                    strFileDetails = strFileDetails & "Gas Method Used: " & strGasMethod & vbCrLf & vbCrLf
                    ' Whether the file is locked is read from whether the maps and tables menu is
                    ' enabled.
                    If mnuMapsTables.Enabled = False Then
                        strFileDetails = strFileDetails & "File is currently LOCKED. Contact supplier for UNLOCKED version."
                    End If
                    infoBox.Display(strFileDetails, MsgBoxStyle.OkOnly, "NORLETEC's eRCM Viewer", "", "Ok", "", Nothing, Nothing)
                End If
            End With
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Acts only on point-performance tab 1, with a file loaded, a populated top axis label, and
    ''' any curve tab other than 4.
    ''' </summary>
    Private Sub EditCurveAxisRange(sender As Object, e As EventArgs) Handles mnuRescaleY.Click

        Dim sval As New YAxisLimitsDialog

        If tabPointPerf.SelectedIndex = 1 Then

            If PlotHelpers.CurrentFileName <> "" Then

                If lblYAxis0.Text <> "--" Then

                    If Not tabCurves.SelectedIndex = 4 Then

                        ' The current top and bottom axis labels seed the dialog. CSng parses them
                        ' using the current culture.
                        sval._maxValue = CSng(lblYAxis0.Text)
                        sval._minValue = CSng(lblYAxis5.Text)

                        ' DialogAccepted is cleared before the dialog and is true afterwards only
                        ' if it was set while the dialog was open, so it acts as the accept
                        ' signal.
                        PlotHelpers.DialogAccepted = False

                        sval.ShowDialog(Me)

                        If PlotHelpers.DialogAccepted Then

                            Dim dy As Single

                            ' The new range is read from sngYAxisMax and sngYAxisMin after the
                            ' dialog and split into five equal steps, labelled top-down. For
                            ' example, min 0 and max 100 give dy 20 and labels 100, 80, 60, 40,
                            ' 20, 0.
                            dy = 0.2 * (sngYAxisMax - sngYAxisMin)

                            lblYAxis0.Text = Format(sngYAxisMax, "#######0.00")
                            lblYAxis1.Text = Format(sngYAxisMin + 4 * dy, "#######0.00")
                            lblYAxis2.Text = Format(sngYAxisMin + 3 * dy, "#######0.00")
                            lblYAxis3.Text = Format(sngYAxisMin + 2 * dy, "#######0.00")
                            lblYAxis4.Text = Format(sngYAxisMin + 1 * dy, "#######0.00")
                            lblYAxis5.Text = Format(sngYAxisMin, "#######0.00")

                            ' The full-map flag is set before re-rendering; RefreshCurves clears
                            ' it on the next tab change.
                            _fullMapActive = True
                            RenderCurves(True, False)

                        End If

                    End If

                End If

            End If

        End If
    End Sub


#Region "CURVES TAB"
    ''' <summary>
    ''' Any change of curve tab re-runs RefreshCurves. This includes the tab reset made when the
    ''' suction/discharge dialog is cancelled.
    ''' </summary>
    Private Sub OnCurvesRefreshClick(sender As System.Object, e As System.EventArgs) Handles tabCurves.SelectedIndexChanged

        RefreshCurves()

    End Sub


    Private Sub RefreshCurves()
        Dim dum As Single
        Dim dum2 As Single

        ' The whole refresh is skipped while _isLoading is True.
        If _isLoading = False Then

            ' _isSyncingSelection stays True until the end of the refresh. The cancelled tab-4
            ' path exits early and leaves it set.
            _isSyncingSelection = True

            ' Changing tab ends smear mode and wipes the curve graphics to white.
            If _curveSmearEnabled Then
                mnuCurveSmear.Checked = False
                _curveSmearEnabled = False
                _curveGraphics.Clear(Color.White)
            End If

            ' The marker's Y and the last mouse X move to the picture box's top and left edges,
            ' and the other coordinates keep their values.
            With _curveMarkerPoint : .X = .X : .Y = pbCurves.Location.Y : End With
            With _lastMousePoint : .X = pbCurves.Location.X : .Y = .Y : End With

            ucLoad.ReturnValue = 0 : ucFlow.ReturnValue = 0 : ucTorque.ReturnValue = 0
            _fullMapActive = False

            ' The current condition values are captured here and checked against the kernel ranges
            ' below.
            dum = ucOptCond0.ReturnValue
            dum2 = ucOptCond1.ReturnValue

            With PlotHelpers.Kernel

                Select Case tabCurves.SelectedIndex

                    Case Is < 4

                        SetConditionsEnabled(True)

                        ' An out-of-range value is replaced by the midpoint of its range. For
                        ' example, range 10 to 30 with value 50 becomes 20. RangeInfo(1,1..2)
                        ' bounds the first condition and RangeInfo(1,3..4) the second.
                        If dum < .RangeInfo(1, 1) Or dum > .RangeInfo(1, 2) Then dum = (.RangeInfo(1, 1) + .RangeInfo(1, 2)) / 2
                        If dum2 < .RangeInfo(1, 3) Or dum2 > .RangeInfo(1, 4) Then dum2 = (.RangeInfo(1, 3) + .RangeInfo(1, 4)) / 2
                        ' A dum of -1 means no recalculation. It is used when the new and previous
                        ' tabs are in the same group (0-1 or 2-3), so only the mouse-move update
                        ' runs. For example, going from tab 1 to tab 0 gives -1, while going from
                        ' tab 4 to tab 0 recalculates.
                        If (tabCurves.SelectedIndex < 2 And DoTheseCurvesExistAlready < 2) Or (tabCurves.SelectedIndex >= 2 And DoTheseCurvesExistAlready >= 2 And DoTheseCurvesExistAlready < 4) Then dum = -1

                        RenderCurves(True, False)

                        If dum <> -1 Then
                            ' Tabs 0-1 recalculate with the first condition and tabs 2-3 with the
                            ' second. Coming from tab 4 recalculates both.
                            If tabCurves.SelectedIndex < 2 Or DoTheseCurvesExistAlready = 4 Then
                                ucOptCond0.ReturnValue = dum
                                ucOptCond0.Tag = "*"
                                RecalculateLoadStep(ucOptCond0)
                            End If
                            If tabCurves.SelectedIndex >= 2 Or DoTheseCurvesExistAlready = 4 Then
                                ucOptCond1.ReturnValue = dum2
                                ucOptCond1.Tag = "*"
                                RecalculateLoadStep(ucOptCond1)
                            End If
                        Else
                            OnCurveMouseMove()
                        End If
                    ' Tab 4 needs the dialog to be accepted. On cancel, the previous tab is
                    ' restored and the method exits before recording the tab.
                    Case 4
                        With New SuctionDischargePlotDialog
                            .lblLSNum.Text = PlotHelpers.StepNames(PlotHelpers.SelectedLoadStep)
                            PlotHelpers.DialogAccepted = False

                            .ShowDialog(Me)

                            If PlotHelpers.DialogAccepted Then
                                lblYAxis0.Visible = True
                                SetConditionsEnabled(False)
                                RenderCurves(True, False)
                                LoadWarning = ""
                            Else
                                tabCurves.SelectedIndex = DoTheseCurvesExistAlready
                                Exit Sub
                            End If
                        End With
                End Select
            End With
            ' The tab stored here is what the next refresh compares against to decide on
            ' recalculation.
            DoTheseCurvesExistAlready = tabCurves.SelectedIndex
            _isSyncingSelection = False
        End If
    End Sub

#End Region

End Class
