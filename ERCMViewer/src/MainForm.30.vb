' Handles the main form's menu, slider and resize events. Most menu items open a modal dialog and
' then act on the shared PlotHelpers.HasData flag: if it is set they reapply unit settings and
' clear it, and if not they re-mark operating conditions. Slider and Leave events on the
' ucPerfVarDevice controls dispatch by Tag to routines that write a percentage into the kernel's
' per-load-step HE and CE volume-opened values, spread to other cylinders when a sync menu option
' is checked, and then redraw the curves. Quick-access items forward to main menu items with
' PerformClick, and two resize handlers rebuild the curve bitmap and its Graphics before rendering
' again.
Imports eRCM_Kernel.Module_Main
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Threading
Imports System.IO
Imports UnitConversion
Imports NevronSoftware.FX.WinForm.Trace
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits Form

    Private Sub OpenSettingsDialog3(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStagingAndTds.Click

        Dim dlg = New SettingsDialog2

        dlg.ShowDialog(Me)
        ' ShowDialog blocks until the dialog closes, so HasData is read after the dialog has run.
        ' When it is set, unit settings are reapplied and the flag is reset, so a later dialog
        ' close does not reapply them. When it is not set, only the visible operating conditions
        ' are re-marked.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub
    Private Sub OpenCalibrationDialog(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGeneralizedHeatContent.Click

        Dim dlg = New CalibrationDialog

        dlg.ShowDialog(Me)

        ' Same post-dialog handling as the settings dialog above.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OpenManual(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuManual.Click

        Try
            'open the help file
            ShellOpen(PlotHelpers.ProgramFolder & "eRCM Viewer Manual.pdf")

        Catch ex As Exception
            ' Any exception from opening the file, whatever its cause, is reported as a missing
            ' manual.
            MsgBox("Missing eRCM Viewer Manual.")
        End Try

    End Sub

    Private Sub OpenReportDialog(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMaxTorqueRatedSpeed.Click

        Dim dlg = New ReportDialog

        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OpenConfigDialog(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTuningCoeffEffectMap.Click

        Dim dlg = New ConfigDialog

        dlg.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub CheckExpressModeAndRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowNextStepUpDownSequence.Click
        ' Refresh is allowed only in express mode; otherwise the user gets a message box and
        ' nothing is redrawn.
        If Not IsExpressMode Then
            Dim dmsg As New ACI_Message_Box.ACIMsgBox
            dmsg.Display("You must be in eRCM Express mode to use this feature.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "")

            Exit Sub
        End If

        RefreshViewer()

    End Sub

#Region "Numeric Setting Changed"
    'these changed controls are used for perf vars on sysperf page and the live input control of live pressures page
    Private Sub ConvertUnitGuarded(ByVal sender As Object) Handles ucPerfVarDevice1.SliderbarAdjusted, ucPerfVarDevice3.SliderbarAdjusted, ucPerfVarDevice6.SliderbarAdjusted, ucPerfVarDevice7.SliderbarAdjusted, ucPerfVarDevice4.SliderbarAdjusted, ucPerfVarDevice10.SliderbarAdjusted, ucPerfVarDevice9.SliderbarAdjusted, ucPerfVarDevice8.SliderbarAdjusted, ucPerfVarDevice2.SliderbarAdjusted, ucPerfVarDevice5.SliderbarAdjusted

        'This is a recursive routine fix
        Static reentrancy As Boolean
        ' A Static local keeps its value between calls on this form. If setting ReturnValue on a
        ' sibling slider during a sync loop raises SliderbarAdjusted again, the nested call
        ' returns at once instead of re-running the dispatch.
        If reentrancy Then Exit Sub
        reentrancy = True
        Try
            ' The sender must be a UnitConvert. Its Tag selects the update path: 1 writes the HE
            ' side only, 2 writes both HE and CE, and any other value goes to UpdateDeviceValue.
            Dim ctlDevice As UnitConvert = sender
            'note: we have to manually sync the HE to respective CE, if it's HE unit it will sync automatically

            Select Case ctlDevice.Tag
                Case 1
                    ApplyHeCylinderConversion(ctlDevice)
                Case 2
                    ApplyHeAndCeCylinderConversion(ctlDevice)
                Case Else
                    UpdateDeviceValue(ctlDevice)
            End Select
        Finally
            ' The flag is cleared even when the dispatch throws, so the sliders keep working.
            reentrancy = False
        End Try
    End Sub
    ''' <summary>
    ''' Commits the value when focus leaves the control. It uses the same Tag dispatch as the slider
    ''' handler but without the static flag.
    ''' </summary>
    Private Sub OnUnitConvertChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ucPerfVarDevice1.Leave, ucPerfVarDevice3.Leave, ucPerfVarDevice6.Leave, ucPerfVarDevice7.Leave, ucPerfVarDevice4.Leave, ucPerfVarDevice9.Leave, ucPerfVarDevice8.Leave, ucPerfVarDevice2.Leave, ucPerfVarDevice5.Leave, ucPerfVarDevice10.Leave
        Dim ctlDevice As UnitConvert = sender
        If ctlDevice.Tag = 1 Then
            ApplyHeCylinderConversion(ctlDevice)
        ElseIf ctlDevice.Tag = 2 Then
            ApplyHeAndCeCylinderConversion(ctlDevice)
        Else
            UpdateDeviceValue(ctlDevice)
        End If
    End Sub

    Private Sub ApplyHeCylinderConversion(ByVal ctlPerfVar As UnitConvert)
        With ctlPerfVar

            ' The cylinder index comes from the control name. For ucPerfVarDevice10 the last two
            ' characters "10" give 10. For ucPerfVarDevice3 they are "e3"; when that yields 0, the
            ' last character "3" is used instead.
            Dim HE_Index As Integer = PlotHelpers.ParseFloatOrZero(Microsoft.VisualBasic.Right(.Name, 2))
            If HE_Index = 0 Then
                HE_Index = PlotHelpers.ParseFloatOrZero(Microsoft.VisualBasic.Right(.Name, 1))
            End If
            ' The source cylinder's TB_Index defines the group that the stage-sync option spreads
            ' the value to.
            Dim TB_Index As Int32 = PlotHelpers.Kernel.HECylinderInfo(HE_Index, HeInfo.TB_Index)


            ' With sync on, every cylinder from 1 to ColumnPadding is considered. Those in the
            ' same TB_Index group are included, or all cylinders if sync-all is checked.
            If mnuSyncAllVVPs.Checked Or mnuSyncStageVVPs.Checked Then 'when syncing them, loop the value to all VVPs of the same TB type chosen and change all its CE partner
                For i As Integer = 1 To ColumnPadding
                    ' A zero HE bore marks an unused cylinder slot, so it gets no slider update
                    ' and no kernel write.
                    If PlotHelpers.Kernel.HECylinderInfo(i, HeInfo.Bore) = 0 Then Continue For
                    If (PlotHelpers.Kernel.HECylinderInfo(i, HeInfo.TB_Index) = TB_Index) Or mnuSyncAllVVPs.Checked Then
                        Dim tuc As UnitConvert = CType(PlotHelpers.FindControlByName(Me.TabPage9, "ucPerfVarDevice" & i), UnitConvert)

                        ' Each included index needs ucPerfVarDevice and chkLockPerfVarDevice
                        ' controls on TabPage9. A checked lock box leaves that cylinder's slider
                        ' and kernel values untouched, including the source cylinder's own values.
                        If CType(PlotHelpers.FindControlByName(Me.TabPage9, "chkLockPerfVarDevice" & i), CheckBox).Checked = False Then
                            tuc.ReturnValue = .ReturnValue
                            With PlotHelpers.Kernel
                                For loadstep As Integer = 1 To .NumberOfLoadSteps
                                    ' The slider holds a percentage and the kernel takes a
                                    ' fraction, so 45 becomes 0.45. The same value is written to
                                    ' every load step from 1 to NumberOfLoadSteps, and nothing is
                                    ' written when there are no load steps.
                                    .ACI_SetLoadStepCylinderHEVolumeOpened(loadstep, i, ctlPerfVar.ReturnValue * 0.01)
                                Next
                            End With
                        End If
                    End If
                Next

            Else 'when syncing off

                ' With sync off, only the source cylinder is written, and its lock box is not
                ' consulted.
                With PlotHelpers.Kernel
                    For loadstep As Integer = 1 To .NumberOfLoadSteps
                        .ACI_SetLoadStepCylinderHEVolumeOpened(loadstep, HE_Index, ctlPerfVar.ReturnValue * 0.01)
                    Next
                End With
            End If

            ' _suppressDeviceUpdate lets callers change values without a redraw. Otherwise the
            ' curves are rendered under a wait cursor and the picture box is refreshed.
            ' OnCurveMouseMove then runs after the refresh, so it works against the redrawn
            ' curves.
            If Not _suppressDeviceUpdate Then
                Me.Cursor = Cursors.WaitCursor
                RenderCurves(True, False)
                Me.Cursor = Cursors.Default
                pbCurves.Refresh()
                OnCurveMouseMove()
            End If
        End With

    End Sub
    ''' <summary>
    ''' Same flow as the HE-only routine, but it also writes the CE volume-opened value of each
    ''' affected cylinder.
    ''' </summary>
    Private Sub ApplyHeAndCeCylinderConversion(ByVal ctlPerfVar As UnitConvert)
        With ctlPerfVar

            Dim HE_Index As Integer = PlotHelpers.ParseFloatOrZero(Microsoft.VisualBasic.Right(.Name, 2))
            If HE_Index = 0 Then
                HE_Index = PlotHelpers.ParseFloatOrZero(Microsoft.VisualBasic.Right(.Name, 1))
            End If
            Dim TB_Index As Int32 = PlotHelpers.Kernel.HECylinderInfo(HE_Index, HeInfo.TB_Index)


            If mnuSyncAllVVPs.Checked Or mnuSyncStageVVPs.Checked Then 'when syncing them, loop the value to all VVPs of the same TB type chosen and change all its CE partner
                For i As Integer = 1 To ColumnPadding
                    If (PlotHelpers.Kernel.HECylinderInfo(i, HeInfo.Bore) <> 0) Then
                        If (PlotHelpers.Kernel.HECylinderInfo(i, HeInfo.TB_Index) = TB_Index) Or mnuSyncAllVVPs.Checked Then
                            Dim tuc As UnitConvert = CType(PlotHelpers.FindControlByName(Me.TabPage9, "ucPerfVarDevice" & i), UnitConvert)

                            If CType(PlotHelpers.FindControlByName(Me.TabPage9, "chkLockPerfVarDevice" & i), CheckBox).Checked = False Then
                                tuc.ReturnValue = .ReturnValue
                                With PlotHelpers.Kernel
                                    For loadstep As Integer = 1 To .NumberOfLoadSteps
                                        .ACI_SetLoadStepCylinderHEVolumeOpened(loadstep, i, ctlPerfVar.ReturnValue * 0.01)
                                    Next
                                End With
                            End If
                        End If
                    End If

                    'change the lock CE vvp%
                    If (PlotHelpers.Kernel.CECylinderInfo(i, HeInfo.Bore) <> 0) Then
                        ' The CE write is gated on the CE bore but grouped by the cylinder's HE
                        ' TB_Index. It uses the same slider and lock box as the HE side of that
                        ' index.
                        If (PlotHelpers.Kernel.HECylinderInfo(i, HeInfo.TB_Index) = TB_Index) Or mnuSyncAllVVPs.Checked Then
                            Dim tuc As UnitConvert = CType(PlotHelpers.FindControlByName(Me.TabPage9, "ucPerfVarDevice" & i), UnitConvert)

                            If CType(PlotHelpers.FindControlByName(Me.TabPage9, "chkLockPerfVarDevice" & i), CheckBox).Checked = False Then
                                tuc.ReturnValue = .ReturnValue
                                With PlotHelpers.Kernel
                                    For loadstep As Integer = 1 To .NumberOfLoadSteps
                                        .ACI_SetLoadStepCylinderCEVolumeOpened(loadstep, i, ctlPerfVar.ReturnValue * 0.01)
                                    Next
                                End With
                            End If
                        End If
                    End If

                Next

            Else 'when syncing off

                With PlotHelpers.Kernel
                    For loadstep As Integer = 1 To .NumberOfLoadSteps
                        'don't set HE vvp% if it's a single unit
                        If PlotHelpers.Kernel.HECylinderInfo(HE_Index, HeInfo.Bore) <> 0 Then
                            .ACI_SetLoadStepCylinderHEVolumeOpened(loadstep, HE_Index, ctlPerfVar.ReturnValue * 0.01)
                        End If

                        'don't set CE vvp% if it's a single unit
                        If PlotHelpers.Kernel.CECylinderInfo(HE_Index, HeInfo.Bore) <> 0 Then
                            .ACI_SetLoadStepCylinderCEVolumeOpened(loadstep, HE_Index, ctlPerfVar.ReturnValue * 0.01)
                        End If

                    Next
                End With
            End If

            If Not _suppressDeviceUpdate Then
                Me.Cursor = Cursors.WaitCursor
                RenderCurves(True, False)
                Me.Cursor = Cursors.Default
                pbCurves.Refresh()
                OnCurveMouseMove()
            End If
        End With
    End Sub
#End Region

    Private Sub EnableExpressModeAndReset(sender As Object, e As System.EventArgs) Handles mnuQuickeRCMExpressMode.Click
        ' The express-mode menu item is clicked first, so the mode has already switched when
        ' OpenPlotForm runs.
        mnueRCMExpressMode.PerformClick()


        OpenPlotForm()
    End Sub

    Private Sub LoadTorqueFromMenu(sender As Object, e As System.EventArgs) Handles mnuQuickLoadMap.Click
        ' The quick item acts only while the Maps/Tables menu is enabled. It is unavailable
        ' whenever that menu is.
        If mnuMapsTables.Enabled Then mnuLoadTorque.PerformClick()
    End Sub

    Private Sub OpenFlowRatesFromMenu(sender As Object, e As System.EventArgs) Handles mnuQuickFlowMap.Click
        If mnuMapsTables.Enabled Then mnuFlowRates.PerformClick()
    End Sub

    Private Sub OpenSafeStartupFromMenu(sender As Object, e As System.EventArgs) Handles mnuQuickSafeStartUpMap.Click
        If mnuMapsTables.Enabled Then mnuSafeStartupTable.PerformClick()
    End Sub

    Private Sub OpenLSSafetyFromMenu(sender As Object, e As System.EventArgs) Handles mnuQuickLSSafetyMap.Click
        If mnuMapsTables.Enabled Then mnuLSSafety.PerformClick()
    End Sub

    Private Sub OpenMaxTorqueFromMenu(sender As Object, e As System.EventArgs) Handles mnuQuickMaxUtilMap.Click
        If mnuMapsTables.Enabled Then mnuMaxTorqueRatedSpeed.PerformClick()
    End Sub

    Private Sub OpenCurveSmear(sender As Object, e As System.EventArgs) Handles mnuQuickAllowSmearCurves.Click
        mnuCurveSmear.PerformClick()

    End Sub

    ''' <summary>
    ''' Not allow to select SliderBar bar tab page if it's disabled
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CancelDisabledTabSelection(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabPerfDevices.Selecting
        ' Cancelling in Selecting stops the switch before the disabled page is shown, so the
        ' current tab stays selected.
        If e.TabPage.Enabled = False Then
            e.Cancel = True 'don't allow to select the disabled tabpage
        End If

    End Sub

    Private Sub OpenPlotOptionsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMaxLSNumChange.Click
        Dim dlg = New PlotOptionsDialog

        dlg.ShowDialog(Me)
        ' Same post-dialog handling as the settings dialog above.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()

            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OpenCurveEditorDialog(sender As System.Object, e As System.EventArgs) Handles mnuFlowRates2.Click
        Dim dlg = New CurveEditorDialog

        dlg.ShowDialog(Me)
        ' Same post-dialog handling as the settings dialog above.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub ShowSawToothCurvesInfo(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim dlg As ACI_Message_Box.ACIMsgBox = New ACI_Message_Box.ACIMsgBox
        dlg.Display(PlotHelpers.LocalizedText.GetString("sSawToothCurves"), , "Contoso's eRCM Viewer", , PlotHelpers.LocalizedText.GetString("sOk"))
    End Sub

    Private Sub OpenHelpDialog(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim dlg = New HelpDialog

        dlg.ShowDialog(Me)
    End Sub

    Private Sub UpdateFieldPsVisibility(sender As Object, e As System.EventArgs) Handles cmbShutDownAvoidOpt.SelectedIndexChanged
        ' Val reads the leading number of the combo text. "4" or higher shows the field pressure
        ' input, "2" hides it, and non-numeric text gives 0 and hides it.
        lblFieldPs.Visible = Val(cmbShutDownAvoidOpt.Text) >= 4
        ucFieldPs.Visible = Val(cmbShutDownAvoidOpt.Text) >= 4

        ' Curves are redrawn on every selection change, whether or not the visibility changed.
        RefreshViewer()
    End Sub
    Private Sub RefreshCurvesFromSelection(sender As Object, e As EventArgs) Handles ucFieldPs.Leave

        RefreshViewer()
    End Sub

    Private Sub RefreshCurvesFromCombo(sender As Object, e As EventArgs) Handles cmbLSvsRPMMode.SelectedIndexChanged
        RefreshViewer()

    End Sub

    Private Sub RefreshCurvesFromCheck(sender As Object, e As EventArgs) Handles ucLSvsRPMBlockSize.Leave

        RefreshViewer()

    End Sub

    Private Sub OpenStageCurvesDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLivePressures.Click
        Dim dmsg As New ACI_Message_Box.ACIMsgBox
        ' Both checks must pass in order: express mode first, then more than one stage.
        If Not IsExpressMode Then
            dmsg.Display("Must be in eRCM Express Mode to use this feature.", MsgBoxStyle.OkOnly, "eRCM Viewer")
            Exit Sub
        End If

        ' Only a stage count of exactly 1 is rejected here.
        If PlotHelpers.Kernel.NumberOfStages = 1 Then
            dmsg.Display("This feature is not available for 1-stage units.", MsgBoxStyle.OkOnly, "eRCM Viewer")
            Exit Sub
        End If

        Dim dlg = New LivePressureForm

        dlg.ShowDialog(Me)
    End Sub

    Private Sub ShowAboutBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAboutProSIm.Click
        Dim dmsg As New ACI_Message_Box.ACIMsgBox
        dmsg.Display("Portions of this software powered by Fives ProSim.", , "eRCM Viewer")
    End Sub

#Region "Map Context Menu for Quick Access"
    Private Sub OpenExportDialog(sender As Object, e As EventArgs) Handles mnuPowerperThrowMap.Click
        Dim dlg = New ExportDialog
        dlg.ShowDialog(Me)

        ' Same post-dialog handling as the settings dialog above.
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub ShowQuickMenuOnRightClick(sender As Object, e As MouseEventArgs) Handles TabPage1.MouseClick
        ' Only a right click opens the quick-access menu, and it opens at the screen cursor
        ' position.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mnuQuickCommonItems.Show(Cursor.Position)
        End If
    End Sub

#End Region

#Region "Resize Curves Diagram"

    Private Sub RedrawCurvesOnResize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        If Me.AutoSize = False Then
            ' ResizeEnd also fires after a move without resizing. Comparing against the stored
            ' mWidth and mHeight skips the rebuild in that case.
            If Not (Me.Width = mWidth And Me.Height = mHeight) Then
                mWidth = Me.Width
                mHeight = Me.Height
                ' Layout must run before the bitmap is created, so that the picture box already
                ' has its new size.
                LayoutHelper.ResizeForm(Me, 0F)
                ' A fresh bitmap matching the picture box replaces the old image. Its Graphics is
                ' cleared to white and given its quality settings before RenderCurves is called.
                N90CurvePic = New Bitmap(pbCurves.Width, pbCurves.Height)
                pbCurves.Image = N90CurvePic
                _curveGraphics = Graphics.FromImage(N90CurvePic)
                _curveGraphics.Clear(Color.White)
                _curveGraphics.SmoothingMode = SmoothingMode.HighQuality
                _curveGraphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                _curveGraphics.CompositingQuality = CompositingQuality.HighQuality

                RenderCurves(True, False)

                If mnueRCMExpressMode.Checked Then
                    ' In express mode, Panel3 grows by the label height plus the picture height
                    ' plus the gap from the picture's top to the label's bottom.
                    Panel3.Height += lblVerifiedCurves.Height + NorletecPictureBox.Height + (lblVerifiedCurves.Bottom - NorletecPictureBox.Top)
                End If

            End If
        End If
    End Sub

    'This function resize the drawing object when the form is resize or maximized
    Private Sub RedrawCurvesOnWindowStateChange(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.AutoSize = False Then

            ' w holds the last window state handled, so only state changes rebuild. Minimized is
            ' skipped, where the picture box could be zero-sized and a zero-sized Bitmap throws.
            ' For example, Normal to Maximized rebuilds; Maximized to Minimized is skipped and w
            ' stays Maximized; restoring from Minimized to Maximized then matches w, so nothing is
            ' rebuilt.
            If Not (w = Me.WindowState) And Not Me.WindowState = FormWindowState.Minimized Then
                w = Me.WindowState

                LayoutHelper.ResizeForm(Me, 0F)
                N90CurvePic = New Bitmap(pbCurves.Width, pbCurves.Height)
                pbCurves.Image = N90CurvePic
                _curveGraphics = Graphics.FromImage(N90CurvePic)
                _curveGraphics.Clear(Color.White)
                _curveGraphics.SmoothingMode = SmoothingMode.HighQuality
                _curveGraphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                _curveGraphics.CompositingQuality = CompositingQuality.HighQuality

                ' Redraws into the new surface, the same way the ResizeEnd handler does.
                RenderCurves(True, False)

                If mnueRCMExpressMode.Checked Then
                    Panel3.Height += lblVerifiedCurves.Height + NorletecPictureBox.Height + (lblVerifiedCurves.Bottom - NorletecPictureBox.Top)
                End If

            End If
        End If
    End Sub

#End Region

End Class
