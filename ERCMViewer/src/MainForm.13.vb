' Keeps the main window's recent-files and recent-places menus and stores each as a nine-string
' multi-string value under a per-user registry key. It also sizes the shared PlotHelpers arrays
' and fills the form's grids before use. The Add methods push a new entry onto the top of nine
' fixed menu items, update which items are visible and save at once; the Load methods read the
' stored list back and pack its non-blank entries into the slots. Loading a settings file sets
' PlotHelpers.CurrentFileName, and OPC monitor setup runs only when that name is non-empty and the
' file exists. Before StartMonitoring runs, LiveMonitor is either restarted or replaced.
Imports System.IO
Imports Microsoft.Win32
Imports ACI_Message_Box

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A missing file is silently ignored. CurrentFileName is set first because OpenViewerFile
    ''' takes no argument.
    ''' </summary>
    Private Sub LoadSettingsFile(ByVal strFileName As String)
        If File.Exists(strFileName) Then
            ' This shared field stays set even if OpenViewerFile fails, and SetupOpcMonitoring
            ' later requires it to name an existing file.
            PlotHelpers.CurrentFileName = strFileName
            Dim sExt As String = Path.GetExtension(strFileName)
            OpenViewerFile()
        End If
    End Sub

    Private Sub AddRecentPlace(strFilePlace As String)  'keep track of last 9 different places.
        Dim sCurrentPlace As String = strFilePlace
        ' Or evaluates all nine comparisons. A path already present causes no change at all: it is
        ' not moved to the top, and nothing is saved. An empty argument matches any empty slot, so
        ' it is dropped while the list has free slots.
        If sCurrentPlace = mnuRecentPlace1.Text Or _
           sCurrentPlace = mnuRecentPlace2.Text Or _
           sCurrentPlace = mnuRecentPlace3.Text Or _
           sCurrentPlace = mnuRecentPlace4.Text Or _
           sCurrentPlace = mnuRecentPlace5.Text Or _
           sCurrentPlace = mnuRecentPlace6.Text Or _
           sCurrentPlace = mnuRecentPlace7.Text Or _
           sCurrentPlace = mnuRecentPlace8.Text Or _
           sCurrentPlace = mnuRecentPlace9.Text Then
            'File is already in the list. If we add it again,
            'we'd have duplicate entries.

        Else
            ' Each slot takes its upper neighbour's text from the bottom up, so nothing is
            ' overwritten before it has been copied. Example: with A, B and C in slots 1 to 3,
            ' adding D gives D, A, B, C. When all nine slots are full, slot 9's old text is lost.
            mnuRecentPlace9.Text = mnuRecentPlace8.Text     'make room for newest
            mnuRecentPlace8.Text = mnuRecentPlace7.Text     'entry
            mnuRecentPlace7.Text = mnuRecentPlace6.Text
            mnuRecentPlace6.Text = mnuRecentPlace5.Text
            mnuRecentPlace5.Text = mnuRecentPlace4.Text
            mnuRecentPlace4.Text = mnuRecentPlace3.Text
            mnuRecentPlace3.Text = mnuRecentPlace2.Text
            mnuRecentPlace2.Text = mnuRecentPlace1.Text
            mnuRecentPlace1.Text = sCurrentPlace

            Dim i As Integer
            ' The loop indexes the first nine drop-down items, so their order must match
            ' mnuRecentPlace1 to mnuRecentPlace9. An item is shown only when its text has at least
            ' one character.
            For i = 0 To 8
                If Me.mnuRecentPlaces.DropDownItems(i).Text.Length >= 1 Then
                    Me.mnuRecentPlaces.DropDownItems(i).Visible = True
                Else
                    Me.mnuRecentPlaces.DropDownItems(i).Visible = False
                End If
            Next i

            ' The registry is rewritten only when the list changes, so a duplicate add leaves the
            ' stored value as it was.
            SaveRecentPlaces()

        End If
    End Sub

    Private Sub SaveRecentPlaces()
        ' The upper bound is 8, so the array has nine elements: one for each slot, empty ones
        ' included. The stored value therefore always holds nine strings, and the Load methods
        ' index exactly that many.
        Dim strPlaces(8) As String
        Dim key As RegistryKey
        Dim iIndex As Integer

        For iIndex = 0 To 8
            strPlaces(iIndex) = mnuRecentPlaces.DropDownItems(iIndex).Text
        Next

        ' The key is opened for writing. It must already exist, because OpenSubKey does not create
        ' it.
        key = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)    'second param(True=read,write; False=read only)
        key.SetValue("Recent Places", strPlaces, RegistryValueKind.MultiString)
        key.Close()
    End Sub

    Private Sub LoadRecentPlaces()
        Dim key As RegistryKey
        Dim front() As String
        Dim temp As String
        Dim valid As Integer = 0

        key = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)
        ' The array is read only when the value exists. When there is no stored list, the menu
        ' items keep the state they had at design time.
        If Not key.GetValue("Recent Places") Is Nothing Then
            front = key.GetValue("Recent Places", "") 'default
            For i = 0 To 8
                ' Entries 0 to 8 are read, so the stored value must hold at least nine strings, as
                ' SaveRecentPlaces writes.
                temp = front(i)
                temp = Trim(temp)

                ' Blank entries are skipped, and valid counts only the kept ones, so the list is
                ' packed toward slot 1. Example: stored "", "C:\a", "", "C:\b" fills slot 1 with
                ' C:\a and slot 2 with C:\b. Slots past the last kept entry are neither cleared
                ' nor hidden.
                If temp <> "" Then
                    valid = valid + 1
                    Select Case valid
                        Case 1
                            mnuRecentPlace1.Visible = True
                            mnuRecentPlace1.Text = temp
                        Case 2
                            mnuRecentPlace2.Visible = True
                            mnuRecentPlace2.Text = temp
                        Case 3
                            mnuRecentPlace3.Visible = True
                            mnuRecentPlace3.Text = temp
                        Case 4
                            mnuRecentPlace4.Visible = True
                            mnuRecentPlace4.Text = temp
                        Case 5
                            mnuRecentPlace5.Visible = True
                            mnuRecentPlace5.Text = temp
                        Case 6
                            mnuRecentPlace6.Visible = True
                            mnuRecentPlace6.Text = temp
                        Case 7
                            mnuRecentPlace7.Visible = True
                            mnuRecentPlace7.Text = temp
                        Case 8
                            mnuRecentPlace8.Visible = True
                            mnuRecentPlace8.Text = temp
                        Case 9
                            mnuRecentPlace9.Visible = True
                            mnuRecentPlace9.Text = temp
                    End Select
                End If
            Next i
        End If
        key.Close()
    End Sub

    Private Sub LoadRecentFiles()
        Dim key As RegistryKey
        Dim front(8) As String
        Dim temp As String
        Dim valid As Integer = 0

        ' The key is opened read-only because the files list is only read here.
        key = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", False)     'read only
        If Not key.GetValue("Recent Files") Is Nothing Then
            ' Like LoadRecentPlaces, this needs the stored value to have at least nine strings and
            ' packs the non-blank ones into the first slots.
            front = key.GetValue("Recent Files")
            For i = 0 To 8
                temp = front(i)
                temp = Trim(temp)

                If temp <> "" Then
                    valid = valid + 1
                    Select Case valid
                        Case 1
                            mnuRecentFile1.Visible = True
                            mnuRecentFile1.Text = temp
                        Case 2
                            mnuRecentFile2.Visible = True
                            mnuRecentFile2.Text = temp
                        Case 3
                            mnuRecentFile3.Visible = True
                            mnuRecentFile3.Text = temp
                        Case 4
                            mnuRecentFile4.Visible = True
                            mnuRecentFile4.Text = temp
                        Case 5
                            mnuRecentFile5.Visible = True
                            mnuRecentFile5.Text = temp
                        Case 6
                            mnuRecentFile6.Visible = True
                            mnuRecentFile6.Text = temp
                        Case 7
                            mnuRecentFile7.Visible = True
                            mnuRecentFile7.Text = temp
                        Case 8
                            mnuRecentFile8.Visible = True
                            mnuRecentFile8.Text = temp
                        Case 9
                            mnuRecentFile9.Visible = True
                            mnuRecentFile9.Text = temp
                    End Select
                End If
            Next i
        End If
        key.Close()
    End Sub

    Private Sub SaveRecentFiles()
        Dim strPlaces(8) As String
        Dim key As RegistryKey
        Dim iIndex As Integer

        For iIndex = 0 To 8
            ' All nine item texts are written, blanks included. This keeps the stored length fixed
            ' at nine for LoadRecentFiles.
            strPlaces(iIndex) = mnuRecentFiles.DropDownItems(iIndex).Text
        Next

        key = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)     'second param(True=read,write; False=read only)
        key.SetValue("Recent Files", strPlaces, RegistryValueKind.MultiString)
        key.Close()
    End Sub

    Private Sub AddRecentFile(strFilename As String)  'keep track of last 9 different files.
        Dim sCurrentFile As String = strFilename
        ' Duplicate handling works as in AddRecentPlace: a path already listed leaves both the
        ' menu and the registry unchanged.
        If sCurrentFile = mnuRecentFile1.Text Or _
           sCurrentFile = mnuRecentFile2.Text Or _
           sCurrentFile = mnuRecentFile3.Text Or _
           sCurrentFile = mnuRecentFile4.Text Or _
           sCurrentFile = mnuRecentFile5.Text Or _
           sCurrentFile = mnuRecentFile6.Text Or _
           sCurrentFile = mnuRecentFile7.Text Or _
           sCurrentFile = mnuRecentFile8.Text Or _
           sCurrentFile = mnuRecentFile9.Text Then
            'File is already in the list. If we add it again,
            'we'd have duplicate entries.

        Else
            mnuRecentFile9.Text = mnuRecentFile8.Text     'make room for newest
            mnuRecentFile8.Text = mnuRecentFile7.Text     'entry
            mnuRecentFile7.Text = mnuRecentFile6.Text
            mnuRecentFile6.Text = mnuRecentFile5.Text
            mnuRecentFile5.Text = mnuRecentFile4.Text
            mnuRecentFile4.Text = mnuRecentFile3.Text
            mnuRecentFile3.Text = mnuRecentFile2.Text
            mnuRecentFile2.Text = mnuRecentFile1.Text
            mnuRecentFile1.Text = sCurrentFile

            Dim i As Integer
            ' Visibility depends only on whether a slot has text. It assumes the drop-down's first
            ' nine items are the nine file slots, in order.
            For i = 0 To 8
                If Me.mnuRecentFiles.DropDownItems(i).Text.Length >= 1 Then
                    Me.mnuRecentFiles.DropDownItems(i).Visible = True
                Else
                    Me.mnuRecentFiles.DropDownItems(i).Visible = False
                End If
            Next i

            ' Every accepted add is saved at once, so the registry always matches the menu after a
            ' change.
            SaveRecentFiles()

        End If

    End Sub

    Private Sub InitializeDataArrays()
        ' ReDim takes upper bounds, so each array has one more element than the number shown; for
        ' example, 20 gives indexes 0 to 20. Any existing contents are discarded, so this must run
        ' before anything fills these arrays.
        ReDim PlotHelpers.LabelNames(20)
        ReDim PlotHelpers.ScaleValues(20)
        ReDim PlotHelpers.StepIndexes(20)
        ReDim PlotHelpers.RangeTable(60)
        ' Both dimensions are 0 to 40, which gives 41 by 41 cells.
        ReDim PlotHelpers.GridValues(40, 40)
        ReDim PlotHelpers.Options.sStages(11)
        ReDim PlotHelpers.Options.fGaugPSet(11)
        ReDim PlotHelpers.Options.XValues(10)
        ReDim PlotHelpers.Options.YValues(10)
    End Sub

    Private Sub InitializeGrids()
        ' Rows.Add(14) adds fourteen rows, indexes 0 to 13, and the labels below fill column 0 of
        ' every one of them.
        Me.gridStages.Rows.Add(14)
        ' Widths are fractions of the grid's width when this runs; later resizing does not update
        ' them. The seven fractions add up to 0.97 of the width.
        gridStages.Columns(0).Width = CInt(gridStages.Width * 0.19)       'adjust column width for proper viewing
        gridStages.Columns(1).Width = CInt(gridStages.Width * 0.13)
        gridStages.Columns(2).Width = CInt(gridStages.Width * 0.13)
        gridStages.Columns(3).Width = CInt(gridStages.Width * 0.13)
        gridStages.Columns(4).Width = CInt(gridStages.Width * 0.13)
        gridStages.Columns(5).Width = CInt(gridStages.Width * 0.13)
        gridStages.Columns(6).Width = CInt(gridStages.Width * 0.13)

        gridStages(0, 0).Value = PlotHelpers.LocalizedText.GetString("sStages00") & ":"
        gridStages(0, 1).Value = PlotHelpers.LocalizedText.GetString("sStages01") & ":"
        gridStages(0, 2).Value = PlotHelpers.LocalizedText.GetString("sStages02") & ":"
        gridStages(0, 3).Value = PlotHelpers.LocalizedText.GetString("sStages03") & ":"
        gridStages(0, 4).Value = PlotHelpers.LocalizedText.GetString("sStages04") & ":"
        gridStages(0, 5).Value = PlotHelpers.LocalizedText.GetString("sStages05") & ":"
        gridStages(0, 6).Value = PlotHelpers.LocalizedText.GetString("sStages06") & ":"
        gridStages(0, 7).Value = PlotHelpers.LocalizedText.GetString("sStages07") & ":"
        gridStages(0, 8).Value = PlotHelpers.LocalizedText.GetString("sStages08") & ":"
        gridStages(0, 9).Value = PlotHelpers.LocalizedText.GetString("sStages09") & ":"
        gridStages(0, 10).Value = PlotHelpers.LocalizedText.GetString("sStages10") & ":"
        gridStages(0, 11).Value = PlotHelpers.LocalizedText.GetString("sStages11") & ":"

        ' Row 12 has a fixed label. The next localized key, sStages12, therefore goes on row 13,
        ' not row 12.
        gridStages(0, 12).Value = "Liq. Dropout (Vol %):"       'remains in English
        gridStages.Rows(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        ' The label cell takes column 0's alignment, so it is not changed by the TopLeft default
        ' just set for row 12.
        gridStages(0, 12).Style.Alignment = gridStages.Columns(0).DefaultCellStyle.Alignment
        gridStages(0, 13).Value = PlotHelpers.LocalizedText.GetString("sStages12") & ":"

        Me.gridThrows.Rows.Add(10)          'add empty rows with 'GridX.rows.add(integer)'
        gridThrows.Columns(0).Width = CInt(gridThrows.Width * 0.05)       'adjust column width for proper viewing
        gridThrows.Columns(1).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(2).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(3).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(4).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(5).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(6).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(7).Width = CInt(gridThrows.Width * 0.11)
        gridThrows.Columns(8).Width = CInt(gridThrows.Width * 0.06)
        gridThrows.Columns(9).Width = CInt(gridThrows.Width * 0.10)
        ' Row labels come from the row count, so the ten rows just added read #1 to #10.
        For i As Integer = 0 To gridThrows.RowCount - 1     'set row hdrs
            gridThrows(0, i).Value = "#" & i + 1
        Next i

        ' The twenty rows make ten pairs, one HE and one CE row for each number from 1 to 10,
        ' matching the labels below.
        Me.gridCylinders.Rows.Add(20)
        gridCylinders.Columns(0).Width = CInt(gridCylinders.Width * 0.07)       'adjust column width for proper viewing
        gridCylinders.Columns(1).Width = CInt(gridCylinders.Width * 0.09)
        gridCylinders.Columns(2).Width = CInt(gridCylinders.Width * 0.09)
        gridCylinders.Columns(3).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(4).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(5).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(6).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(7).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(8).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(9).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(10).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(11).Width = CInt(gridCylinders.Width * 0.09)
        gridCylinders.Columns(12).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(13).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(14).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(15).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders.Columns(16).Width = CInt(gridCylinders.Width * 0.08)
        gridCylinders(0, 0).Value = "#1-HE"
        gridCylinders(0, 1).Value = "#1-CE"
        gridCylinders(0, 2).Value = "#2-HE"
        gridCylinders(0, 3).Value = "#2-CE"
        gridCylinders(0, 4).Value = "#3-HE"
        gridCylinders(0, 5).Value = "#3-CE"
        gridCylinders(0, 6).Value = "#4-HE"
        gridCylinders(0, 7).Value = "#4-CE"
        gridCylinders(0, 8).Value = "#5-HE"
        gridCylinders(0, 9).Value = "#5-CE"
        gridCylinders(0, 10).Value = "#6-HE"
        gridCylinders(0, 11).Value = "#6-CE"
        gridCylinders(0, 12).Value = "#7-HE"
        gridCylinders(0, 13).Value = "#7-CE"
        gridCylinders(0, 14).Value = "#8-HE"
        gridCylinders(0, 15).Value = "#8-CE"
        gridCylinders(0, 16).Value = "#9-HE"
        gridCylinders(0, 17).Value = "#9-CE"
        gridCylinders(0, 18).Value = "#10-HE"
        gridCylinders(0, 19).Value = "#10-CE"

        ToolTip1.SetToolTip(gridThrows, "Double-click to toggle showing Forces or % of Rated Limit.")  'initially "forces" are displayed

        ' Sixteen rows are added, but rows 12 and 13 get no label.
        Me.Grid1.Rows.Add(16)
        Grid1(0, 0).Value = "Next Load Step Up"           'set row hdrs
        Grid1(0, 1).Value = "Current Load Step"
        Grid1(0, 2).Value = "Next Load Step Down"
        Grid1(0, 3).Value = "Min Speed @ Current LS"
        Grid1(0, 4).Value = "Max Speed @ Current LS"
        Grid1(0, 5).Value = "Min Ps @ Current LS/RPM"
        Grid1(0, 6).Value = "Max Ps @ Current LS/RPM"
        Grid1(0, 7).Value = "Next Step Up % Load Change"
        Grid1(0, 8).Value = "Next Step Down % Load Chng."
        Grid1(0, 9).Value = "Ideal Load Step Index"
        Grid1(0, 10).Value = "Next Step Up Seq. Index"
        Grid1(0, 11).Value = "Next Step Down Seq. Index"
        Grid1(0, 14).Value = "Shutdown Avoidance-Action"
        Grid1(0, 15).Value = "Shutdown Avoidance-Value"

        Grid1.Columns(0).Width = CInt(Grid1.Width * 0.53)       'adjust column width for proper viewing

        ' Setting SelectedIndex throws ArgumentOutOfRangeException when the index is past the item
        ' count, so cmbMaxLoadChng must hold at least four items.
        cmbIncrements.SelectedIndex = 0
        cmbMaxLoadChng.SelectedIndex = 3
        cmbNxtLSBasedOn.SelectedIndex = 0
        cmbLSvsRPMMode.SelectedIndex = 0
        cmbShutDownAvoidOpt.SelectedIndex = 0
    End Sub

    Private Sub ShowWebsite(sender As Object, e As EventArgs) Handles NorletecPictureBox.Click
        ' The click handler passes a fixed address to ShellOpen.
        ShellOpen("http://www.vendor.example/")
    End Sub

    Private Sub OpenSettingsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOPCServerScan.Click
        Dim formServerList As New OpcServerListForm()
        ' The dialog is modal, so the COM port check below sees whatever it left in
        ' PlotHelpers.Report.
        formServerList.ShowDialog(Me)
        If PlotHelpers.Report.sCOMPort <> "" Then         'skip call to create OPC Group if a COM Port was not setup
            Call SetupOpcMonitoring()
        End If
    End Sub

    Private Sub ReloadSettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetupMonitoring.Click
        SetupOpcMonitoring()
    End Sub

    Private Sub SetupOpcMonitoring()
        Dim OK As New ACIMsgBox()
        ' With no current file, or one missing from disk, the method returns without showing
        ' anything. LoadSettingsFile is what sets this name.
        If PlotHelpers.CurrentFileName <> "" Then
            If File.Exists(PlotHelpers.CurrentFileName) Then
                Try
                    Dim sfa As New MonitorSetupDialog()
                    ' The setup dialog is modal and always shown. The monitor changes below happen
                    ' only when the activate-monitoring menu item is checked.
                    sfa.ShowDialog(Me)
                    If Me.mnuActivateMonitoring.Checked = True Then
                        ' The timer stays off while LiveMonitor may be replaced, and StartMonitoring
                        ' decides its new state. If either dialog or the converter throws, the
                        ' message box shows the error and StartMonitoring is not reached.
                        Me.timerOPC.Enabled = False     'timer off while setting up
                        ' On the error path, the old monitor is dropped and a new OpcMonitor takes
                        ' its place; StartReadingOPC is not called on the new one here. Otherwise,
                        ' StartReadingOPC is called on the existing monitor.
                        If PlotHelpers.LiveMonitor.OPC_ThreadsError Then         'host or device error detected
                            PlotHelpers.LiveMonitor = Nothing
                            PlotHelpers.LiveMonitor = New OpcMonitor()
                        Else
                            PlotHelpers.LiveMonitor.StartReadingOPC()
                        End If
                        StartMonitoring()
                    End If
                Catch ex As Exception
                    Dim msgbox As New ACIMsgBox
                    ' Only the exception text is shown. The timer stays disabled if the failure
                    ' happened after it was switched off.
                    msgbox.Display("Failed to Setup OPC Monitoring. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                End Try

            End If

        End If
    End Sub

    Private Sub RefreshView(sender As Object, e As EventArgs) Handles mnuActivateMonitoring.Click
        ' Each click hands control to StartMonitoring, which decides whether monitoring is turned
        ' on or off.
        StartMonitoring()         'enable/disable monitoring here
    End Sub

End Class
