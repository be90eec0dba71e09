' Handles menu clicks, double-clicks, Enter keys and mouse drags on the main viewer form. These
' open dialogs and files, email the current file through Outlook, write unit notes to a temporary
' text file, change the check state of every load step at once, show or hide cylinder grid
' columns, pan the unit diagram and export a PDF report. The four load-step handlers follow one
' pattern: suspend redraw, save the tab and list selection, walk every item, clear the curve
' picture, then restore. Panning needs MouseDown, MouseMove and MouseUp to share the _isPanning
' flag.
Imports System.IO
Imports ACI_Message_Box
Imports Microsoft.Office.Interop
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by the four load-step handlers, which clear it to white before refreshing pbCurves, so
    ''' it must hold a Graphics object before any of them runs.
    ''' </summary>
    Dim _curveGraphics As Graphics

#Region "Form Setup"

    ''' <summary>
    ''' The report dialog opens only when the plots menu is enabled and the current file exists on
    ''' disk. MarkVisibleOperatingConditions runs after the modal dialog closes, never while it is
    ''' open.
    ''' </summary>
    Private Sub ShowPlotsDialog(sender As Object, e As EventArgs) Handles mnuGenerateSynerGEE.Click
        If mnuPlots.Enabled Then
            If File.Exists(PlotHelpers.CurrentFileName) Then
                Dim tmpForm As New ClearanceReportForm
                tmpForm.ShowDialog(Me)
                MarkVisibleOperatingConditions()
            End If
        End If
    End Sub

    Private Sub ShowHelpDialog(sender As Object, e As EventArgs) Handles mnuVVPHints.Click
        Using tmpForm As New VvcpHelpForm
            tmpForm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Moves focus forward from the active control, taking tab stops only, going into nested
    ''' containers and wrapping from the last control back to the first.
    ''' </summary>
    Private Sub FocusNextControl(sender As Object)
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Wired to EnterKeyPressed on the operating-condition, performance-variable and other input
    ''' controls, so pressing Enter in them moves focus the way Tab does.
    ''' </summary>
    Private Sub FocusNextControlAlt(ByVal sender As Object) Handles _
        ucOptCond9.EnterKeyPressed, ucOptCond3.EnterKeyPressed, ucOptCond10.EnterKeyPressed,
        ucOptCond8.EnterKeyPressed, ucOptCond4.EnterKeyPressed, ucOptCond2.EnterKeyPressed,
        ucOptCond5.EnterKeyPressed, ucOptCond1.EnterKeyPressed, ucOptCond6.EnterKeyPressed,
        ucOptCond7.EnterKeyPressed, ucOptCond0.EnterKeyPressed, ucAutoDriverMaxLoad.EnterKeyPressed,
        uc2StgSpecialMode.EnterKeyPressed, ucPerfVarDevice1.EnterKeyPressed, ucPerfVarDevice3.EnterKeyPressed,
        ucPerfVarDevice6.EnterKeyPressed, ucPerfVarDevice7.EnterKeyPressed, ucPerfVarDevice4.EnterKeyPressed,
        ucPerfVarDevice9.EnterKeyPressed, ucPerfVarDevice8.EnterKeyPressed, ucPerfVarDevice2.EnterKeyPressed,
        ucPerfVarDevice5.EnterKeyPressed, ucFieldPs.EnterKeyPressed

        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Does nothing when there is no current file name or while a load is in progress. Any failure,
    ''' including Outlook being unavailable, is caught and shown with the localized failure text and
    ''' the exception message.
    ''' </summary>
    Private Sub EmailCurrentFile(sender As Object, e As EventArgs) Handles mnuSendViewerFile.Click
        Dim tmpMsg As New ACIMsgBox
        If PlotHelpers.CurrentFileName <> "" Then
            If Not _isLoading Then
                Try

                    Dim theApp As New Outlook.Application
                    Dim UserInputsVr As String
                    UserInputsVr = PlotHelpers.CurrentFileName
                    Dim eitem As Outlook._MailItem
                    Dim recips As Outlook.Recipients
                    eitem = theApp.CreateItem(Outlook.OlItemType.olMailItem)
                    recips = eitem.Recipients
                    eitem.Subject = "eRCM Viewer File"
                    eitem.BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                    eitem.Attachments.Add(UserInputsVr)
                    Thread.Sleep(100)
                    ' Passing False shows the draft without blocking, so the user edits and sends
                    ' it in Outlook.
                    eitem.Display(False)
                Catch ex As Exception
                    tmpMsg.Display(PlotHelpers.LocalizedText.GetString("sFailedEmail") + vbCrLf + ex.Message, vbOKOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cursor.Position is in screen coordinates, which is what the menu's Show(Point) expects, so
    ''' the menu appears at the mouse pointer.
    ''' </summary>
    Private Sub ShowVvpOptionsMenu(sender As Object, e As EventArgs) Handles pbVVPOptions.Click
        mnuVVPOptions.Show(Cursor.Position)
    End Sub


    ''' <summary>
    ''' Runs on a double-click of the tab control. Index 2 flips _percentForce and redraws results
    ''' through RefreshResults(False). Index 3 toggles the same cylinder columns as
    ''' ToggleCylinderColumns. Other tabs ignore the double-click.
    ''' </summary>
    Private Sub OnTabPageChanged(sender As Object, e As EventArgs) Handles tabPointPerf.DoubleClick
        Select Case tabPointPerf.SelectedIndex
            Case 2
                _percentForce = Not _percentForce
                Call RefreshResults(False)
            Case 3
                With gridCylinders
                    ' Columns 0 to 2 and 7 are never touched. Each double-click flips the rest, so
                    ' two double-clicks restore the original layout.
                    .Columns.Item(3).Visible = Not .Columns(3).Visible
                    .Columns(4).Visible = Not .Columns(4).Visible
                    .Columns(5).Visible = Not .Columns(5).Visible
                    .Columns(6).Visible = Not .Columns(6).Visible
                    .Columns(8).Visible = Not .Columns(8).Visible
                    .Columns(9).Visible = Not .Columns(9).Visible
                    .Columns(10).Visible = Not .Columns(10).Visible
                End With
        End Select
    End Sub

    ''' <summary>
    ''' When the diagram path does not exist the double-click does nothing.
    ''' </summary>
    Private Sub OpenDocument(sender As Object, e As EventArgs) Handles pbUnitDiagram.DoubleClick
        If File.Exists(_diagramPath) Then
            ShellOpen(_diagramPath)
        End If
    End Sub

    Private Sub OpenUnitNotesInViewer(sender As Object, e As EventArgs) Handles txtUnitNotes.DoubleClick
        ' Notes that are empty or only whitespace are not written out.
        If Trim(txtUnitNotes.Text) <> "" Then
            Try
                ' GetTempFileName creates an empty file with a unique name such as tmp4A2F.tmp.
                ' Its first three characters are replaced with "ecu" to give ecu4A2F. The
                ' placeholder file is then deleted, because the ".txt" name below is used instead.
                ' Replace swaps every occurrence of those three characters, not only the prefix.
                Dim strFile As String = System.IO.Path.GetTempFileName()
                Dim strFileName As String = System.IO.Path.GetFileNameWithoutExtension(strFile)
                strFileName = strFileName.Replace(Strings.Left(strFileName, 3), "ecu")
                System.IO.File.Delete(strFile)
                ' The ".txt" extension makes ShellOpen open the notes in the default text
                ' editor. The file stays in the temp folder after it opens.
                strFile = System.IO.Path.GetTempPath + strFileName + ".txt"

                ' FileMode.Create overwrites an existing file. The Using block closes the writer
                ' before ShellOpen, so the editor sees the complete text.
                Using objWriter As New System.IO.StreamWriter(System.IO.File.Open(strFile, FileMode.Create, FileAccess.Write))
                    objWriter.Write(txtUnitNotes.Text)
                End Using
                ShellOpen(strFile)

            Catch ex As Exception
                Dim tmpMSg As New ACIMsgBox
                tmpMSg.Display("Failed to open unit notes in default text viewer.", vbOKOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)

            End Try

        End If
    End Sub

#End Region

#Region "Load Steps"

    ''' <summary>
    ''' Checks every load step. The tab is set to index 0 for the loop and restored afterwards, so
    ''' anything reacting to the selection changes runs with the first tab active.
    ''' </summary>
    Private Sub CheckAllLoadSteps(sender As Object, e As EventArgs) Handles mnuLSAllActive.Click
        Call PlotHelpers.DisableRedraw(Me)

        Dim intCount As Integer
        Dim intHolder As Integer
        Dim intHscrHolder As Integer
        intHolder = tabPointPerf.SelectedIndex
        ' This is -1 when nothing is selected. Restoring -1 later simply clears the selection, and
        ' an empty list skips the loop.
        intHscrHolder = lstLoadSteps.SelectedIndex
        tabPointPerf.SelectedIndex = 0
        For intCount = 0 To lstLoadSteps.Items.Count - 1
            lstLoadSteps.SelectedIndex = intCount
            lstLoadSteps.SetItemChecked(intCount, True)
        Next

        ' Clearing and refreshing the curve picture after the check changes leaves a blank white
        ' plot.
        _curveGraphics.Clear(Color.White)
        pbCurves.Refresh()
        lstLoadSteps.SelectedIndex = intHscrHolder
        tabPointPerf.SelectedIndex = intHolder
        ' Pairs with DisableRedraw at the top, so the form repaints once after all the changes
        ' instead of once per item.
        Call PlotHelpers.EnableRedraw(Me, True)

    End Sub

    Private Sub UncheckAllLoadSteps(sender As Object, e As EventArgs) Handles mnuLSAllInactive.Click
        Call PlotHelpers.DisableRedraw(Me)

        Dim intCount As Integer
        Dim intHolder As Integer
        Dim intHscrHolder As Integer

        intHolder = tabPointPerf.SelectedIndex
        intHscrHolder = lstLoadSteps.SelectedIndex
        tabPointPerf.SelectedIndex = 0
        For intCount = 0 To lstLoadSteps.Items.Count - 1
            lstLoadSteps.SelectedIndex = intCount
            lstLoadSteps.SetItemChecked(intCount, False)
        Next

        _curveGraphics.Clear(Color.White)
        pbCurves.Refresh()
        lstLoadSteps.SelectedIndex = intHscrHolder
        tabPointPerf.SelectedIndex = intHolder
        Call PlotHelpers.EnableRedraw(Me, True)

    End Sub

    ''' <summary>
    ''' Only the item that was selected before the loop stays checked. For example, with item 2 of 5
    ''' selected, items 0, 1, 3 and 4 are unchecked. With nothing selected (-1), every item ends up
    ''' unchecked.
    ''' </summary>
    Private Sub CheckOnlySelectedLoadStep(sender As Object, e As EventArgs) Handles mnuLSCurrOnlyActive.Click
        Call PlotHelpers.DisableRedraw(Me)

        Dim intCount As Integer
        Dim intHolder As Integer
        Dim intHscrHolder As Integer

        intHolder = tabPointPerf.SelectedIndex
        intHscrHolder = lstLoadSteps.SelectedIndex
        tabPointPerf.SelectedIndex = 0
        For intCount = 0 To lstLoadSteps.Items.Count - 1
            lstLoadSteps.SelectedIndex = intCount
            If intCount <> intHscrHolder Then
                lstLoadSteps.SetItemChecked(intCount, False)
            Else
                lstLoadSteps.SetItemChecked(intCount, True)
            End If
        Next

        _curveGraphics.Clear(Color.White)
        pbCurves.Refresh()
        lstLoadSteps.SelectedIndex = intHscrHolder
        tabPointPerf.SelectedIndex = intHolder
        Call PlotHelpers.EnableRedraw(Me, True)

    End Sub

    Private Sub InvertLoadStepChecks(sender As Object, e As EventArgs) Handles mnuLSToggle.Click
        Call PlotHelpers.DisableRedraw(Me)

        Dim intCount As Integer
        Dim intHolder As Integer
        Dim intHscrHolder As Integer

        intHolder = tabPointPerf.SelectedIndex
        intHscrHolder = lstLoadSteps.SelectedIndex
        tabPointPerf.SelectedIndex = 0
        For intCount = 0 To lstLoadSteps.Items.Count - 1
            lstLoadSteps.SelectedIndex = intCount
            ' Each item is read and then flipped, so checked, unchecked, checked becomes
            ' unchecked, checked, unchecked.
            lstLoadSteps.SetItemChecked(intCount, Not lstLoadSteps.GetItemChecked(intCount))
        Next

        _curveGraphics.Clear(Color.White)
        pbCurves.Refresh()
        lstLoadSteps.SelectedIndex = intHscrHolder
        tabPointPerf.SelectedIndex = intHolder
        Call PlotHelpers.EnableRedraw(Me, True)


    End Sub

#End Region

    Private Sub ToggleOpcItemVisibility(sender As Object, e As EventArgs) Handles gbMonitoringData.DoubleClick
        ' The OPC value box can be toggled only while monitoring is active. Otherwise the
        ' double-click is ignored.
        If mnuActivateMonitoring.Checked Then
            txtOPCItemValue.Visible = Not txtOPCItemValue.Visible

        End If
    End Sub

    Private Sub ToggleCylinderColumns(sender As Object, e As EventArgs) Handles gridCylinders.DoubleClick
        With gridCylinders
            .Columns.Item(3).Visible = Not .Columns(3).Visible
            .Columns(4).Visible = Not .Columns(4).Visible
            .Columns(5).Visible = Not .Columns(5).Visible
            .Columns(6).Visible = Not .Columns(6).Visible
            .Columns(8).Visible = Not .Columns(8).Visible
            .Columns(9).Visible = Not .Columns(9).Visible
            .Columns(10).Visible = Not .Columns(10).Visible
        End With
    End Sub

    ''' <summary>
    ''' Set on mouse down and cleared on mouse up. MouseMove pans only while it is True.
    ''' </summary>
    Dim _isPanning As Boolean
    Private Sub OnPanMouseDown(sender As Object, e As MouseEventArgs) Handles pbUnitDiagram.MouseDown
        _isPanning = True
    End Sub

    Private Sub OnPanMouseMove(sender As Object, e As MouseEventArgs) Handles pbUnitDiagram.MouseMove
        ' Static values persist across calls and are not reset on MouseDown, so the first move of
        ' a drag is compared with where the last drag stopped, or with 0.
        Static _lastPanX As Integer = 0
        Static _lastPanY As Integer = 0

        If _isPanning Then

            ' Horizontal movement of 10 pixels or less is ignored, and the last position is not
            ' updated, so small moves add up until the threshold is passed. Each step shifts the
            ' view by 1 percent of the scroll maximum. For example, with a maximum of 2000 and a
            ' value of 300, dragging right gives 320, rounded to whole pixels.
            If Math.Abs(e.X - _lastPanX) > 10 Then
                Dim XMulFactor As Integer
                If e.X < _lastPanX Then
                    XMulFactor = -1
                Else
                    XMulFactor = 1
                End If
                ' Dragging left scrolls left. The position is built from the current scroll
                ' value, not from the mouse offset.
                pnlUnitDiag.AutoScrollPosition = New Point(pnlUnitDiag.HorizontalScroll.Value +
                                                    0.01 *
                                                    pnlUnitDiag.HorizontalScroll.Maximum * XMulFactor, pnlUnitDiag.VerticalScroll.Value
                                                    )
                _lastPanX = e.X

            End If
            If Math.Abs(e.Y - _lastPanY) > 10 Then
                Dim YMulFactor As Integer
                ' The vertical direction is the reverse of the horizontal: moving the mouse up
                ' adds 1 percent, and moving it down subtracts 1 percent.
                If e.Y < _lastPanY Then
                    YMulFactor = 1
                Else
                    YMulFactor = -1
                End If
                pnlUnitDiag.AutoScrollPosition = New Point(pnlUnitDiag.HorizontalScroll.Value, pnlUnitDiag.VerticalScroll.Value +
                                                    0.01 *
                                                    pnlUnitDiag.VerticalScroll.Maximum * YMulFactor)
                _lastPanY = e.Y

            End If
        End If

    End Sub

    Private Sub OnPanMouseUp(sender As Object, e As MouseEventArgs) Handles pbUnitDiagram.MouseUp
        _isPanning = False
    End Sub

    Private Sub ExportAutomationReport(sender As Object, e As EventArgs) Handles mnuAutomationRpt.Click
        ' Static, so only the first export in a run starts in My Documents. Later exports clear
        ' InitialDirectory and leave the starting folder to the dialog.
        Static Dim _useDocumentsFolder As Boolean = True

        SaveFileDialog1.FileName = "eRCM_Viewer_Automation_Report"
        SaveFileDialog1.Filter = "PDF File (*.pdf)|*.pdf"
        If _useDocumentsFolder Then
            _useDocumentsFolder = False
            SaveFileDialog1.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
        Else
            SaveFileDialog1.InitialDirectory = ""
        End If
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            ' OutputFilePath is assigned before GenerateReport runs, and the same path is checked
            ' and opened afterwards.
            OutputFilePath = SaveFileDialog1.FileName
            Call GenerateReport()

            ' Pending messages are processed and 100 ms pass before the check. If no file was
            ' produced, nothing is opened and no message is shown.
            Application.DoEvents()
            Thread.Sleep(100)
            If File.Exists(OutputFilePath) Then
                ShellOpen(OutputFilePath)

            End If

        End If

    End Sub

End Class
