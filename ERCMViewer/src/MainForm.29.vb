' Supplies the main window's handlers for filtering numeric combo box keystrokes, switching
' express mode, rebuilding the load step lists and exporting random operating points with their
' load step chains. It also rotates image ads read from a password-protected SQLite file and
' pushes driver load and curve settings into PlotHelpers.Kernel. Most handlers do nothing unless
' _isReportEnabled is True, PlotHelpers.CurrentFileName is set and _isSuppressed is False, so code
' that fills controls can clear those flags to keep the handlers quiet.
Option Explicit On
Option Strict On

Imports System.Data.SQLite

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub FilterNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles cmbIncrements.KeyPress _
     , cmbMaxLoadChng.KeyPress _
     , cmbShutDownAvoidOpt.KeyPress   '4.17

        ' The cast assumes only the three combo boxes in the Handles clause raise this event.
        Dim cb As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
        Select Case e.KeyChar
            ' CChar takes the first character of the culture's decimal separator. Setting KeyChar
            ' to ChrW(0) below drops the key, while e.Handled = True does the same for other keys.
            Case CChar(System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                If sender Is cmbShutDownAvoidOpt Then e.KeyChar = ChrW(0) : Return
                ' When the whole text is selected it is cleared first, so the typed separator
                ' becomes the only text instead of being refused for a separator that was about to
                ' be overwritten.
                If cb.SelectionLength >= Len(cb.Text) Then cb.Text = ""
                ' Allow only one decimal separator
                If cb.SelectionLength > 0 Then
                    ' Both branches refuse a second separator whenever the text already holds one,
                    ' even if the selection covers it.
                    If InStr(cb.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) <> 0 Then   '4.22
                        e.KeyChar = ChrW(0)
                        Return
                    End If
                ElseIf InStr(cb.Text, System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator) <> 0 Then
                    e.KeyChar = ChrW(0)
                    Return
                End If

            ' Enter is swallowed and focus moves to the next control in tab order, wrapping at the
            ' end.
            Case ChrW(Keys.Enter)
                e.Handled = True
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ' A minus sign is accepted only once and only at the start of the text, and never in
            ' cmbShutDownAvoidOpt.
            Case "-"c
                If sender Is cmbShutDownAvoidOpt Then e.KeyChar = ChrW(0) : Return
                ' With the whole text selected, the text is cleared and the minus key passes
                ' through, so "-" replaces the old value.
                If cb.SelectionLength >= Len(cb.Text) Then cb.Text = "" : Return
                If InStr(cb.Text, "-") <> 0 Then e.KeyChar = ChrW(0) : Return
                If cb.SelectionStart <> 0 Then e.KeyChar = ChrW(0) : Return

            ' Backspace passes unfiltered so editing still works.
            Case ChrW(Keys.Back)
                'do nothing

            Case Else
                ' test input is a digit
                If Not ((e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c)) Then
                    ' Any other non-digit key is dropped, including letters and the group
                    ' separator.
                    e.Handled = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Grays out or restores the monitoring group box, its three OPC labels and both load info
    ''' controls.
    ''' </summary>
    Private Sub SetMonitoringEnabled(ByVal TurnOnOrOFF As Boolean)
        If TurnOnOrOFF = False Then
            gbMonitoringData.ForeColor = Color.Silver
            gbMonitoringData.BackColor = Color.Gainsboro
        Else
            gbMonitoringData.ForeColor = Color.Black
            gbMonitoringData.BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The labels copy the group box color just set above, so this must follow the If block.
        lblOPCDataLoad.ForeColor = gbMonitoringData.ForeColor
        lblOPCDataFlow.ForeColor = gbMonitoringData.ForeColor
        lblOPCDataLS.ForeColor = gbMonitoringData.ForeColor
        ucLoadInfo0.Enabled = TurnOnOrOFF
        ucLoadInfo1.Enabled = TurnOnOrOFF
    End Sub

    ''' <summary>
    ''' Reads the menu item's new Checked state, so the item is expected to toggle itself on click.
    ''' </summary>
    Private Sub ApplyExpressMode(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles mnueRCMExpressMode.Click
        Dim tempincrement As String = ""
        Dim tempmaxloadchng As String = ""
        IsExpressMode = mnueRCMExpressMode.Checked
        If IsExpressMode = True Then
            ' The combo box texts are saved before the express-mode setup and written back
            ' afterwards.
            tempincrement = cmbIncrements.Text   ' save current values...............
            tempmaxloadchng = cmbMaxLoadChng.Text
            ' Express mode uses a factor of exactly 1.0 and matches the kernel's torque overshoot
            ' to it, while normal mode uses 1.001 for both.
            PlotHelpers.SafetyFactor = 1.0F
            PlotHelpers.Kernel.ACI_SetTorqueOverShoot(1.0) '4.27
            OpenPlotForm()   '4.22

        Else
            PlotHelpers.SafetyFactor = 1.001F
            PlotHelpers.Kernel.ACI_SetTorqueOverShoot(1.001) '4.27
            ' Leaving express mode closes the Config and plot forms if they are showing.
            If Config.Visible Then Config.Close()
            If _plotForm.Visible Then _plotForm.Close()
        End If

        If IsExpressMode = True Then
            ' _isReportEnabled is cleared while the saved texts go back in, so handlers that check
            ' it skip their refresh, and it is set again on the same line.
            _isReportEnabled = False
            cmbIncrements.Text = tempincrement ' restore values ........
            cmbMaxLoadChng.Text = tempmaxloadchng : _isReportEnabled = True
        End If

        If IsExpressMode = True Then
            ' Express mode tags the row headers with "[Index]".
            Grid1(0, 0).Value = "Next Load Step Up [Index]"
            Grid1(0, 1).Value = "Current Load Step [Index]"
            Grid1(0, 2).Value = "Next Load Step Down [Index]"
        Else
            Grid1(0, 0).Value = "Next Load Step Up"
            Grid1(0, 1).Value = "Current Load Step"
            Grid1(0, 2).Value = "Next Load Step Down"
        End If
        RefreshViewer()

    End Sub

    ''' <summary>
    ''' Switches between the full load step list and a simple list showing only active steps.
    ''' </summary>
    Private Sub RefreshLoadStepList(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSimpleLSList.CheckedChanged
        If mnuLSSelectionManual.Checked Then
            ' The manual selection commands act on the full list, so they are disabled while the
            ' simple list is shown.
            mnuLSAllActive.Enabled = Not mnuSimpleLSList.Checked
            mnuLSAllInactive.Enabled = Not mnuSimpleLSList.Checked
            mnuLSCurrOnlyActive.Enabled = Not mnuSimpleLSList.Checked
            mnuLSToggle.Enabled = Not mnuSimpleLSList.Checked
        End If

        lstLSDisplay.Visible = mnuSimpleLSList.Checked
        lstLoadSteps.Visible = Not mnuSimpleLSList.Checked

        ' The empty Then branch skips the rebuild when reporting is off or no file is loaded.
        If _isReportEnabled = False Or PlotHelpers.CurrentFileName = "" Then
        ElseIf mnuSimpleLSList.Checked Then
            lstLSDisplay.Items.Clear()
            cmbPerfLS_Devices.Items.Clear()
            Dim tempLSName As String
            ' Kernel load steps are 1-based and item i - 1 of lstLoadSteps is taken as step i.
            For i As Integer = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                If PlotHelpers.Kernel.ACI_LoadStepActive(i) Then
                    tempLSName = lstLoadSteps.Items(i - 1).ToString
                    ' The "[i]" index tag is stripped, so "Pump A [3]" for step 3 becomes "Pump
                    ' A".
                    If tempLSName.Contains("[" & i & "]") Then
                        tempLSName = tempLSName.Replace("[" & i & "]", "")
                        tempLSName = tempLSName.Trim()
                    End If
                    ' cmbPerfLS_Devices is filled with the same names in the same order, so its
                    ' indexes match lstLSDisplay.
                    lstLSDisplay.Items.Add(tempLSName) '3.12
                    cmbPerfLS_Devices.Items.Add(tempLSName) '3.12
                End If
            Next
            ' If the current step is active, the simple list selects the entry whose text equals
            ' the full list's selected item. Otherwise it falls back to the first entry.
            If PlotHelpers.Kernel.ACI_LoadStepActive(PlotHelpers.Kernel.CurrentLoadStep) Then
                For i As Integer = 0 To lstLSDisplay.Items.Count - 1 ' 2.26
                    If lstLSDisplay.Items(i).ToString = lstLoadSteps.Items( _
                       lstLoadSteps.SelectedIndex).ToString Then  '2.26
                        lstLSDisplay.SelectedIndex = i
                        cmbPerfLS_Devices.SelectedIndex = i '3.12
                        Exit For
                    End If
                Next

            ElseIf lstLSDisplay.Items.Count > 0 Then
                lstLSDisplay.SelectedIndex = 0
                cmbPerfLS_Devices.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the first recent-file slot is hidden, the submenu is closed on hover instead of opening
    ''' empty.
    ''' </summary>
    Private Sub HideRecentFilesDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecentFiles.MouseHover
        If mnuRecentFile1.Visible = False Then mnuRecentFiles.HideDropDown()
    End Sub

    ''' <summary>
    ''' Same check as above, for the recent-places submenu.
    ''' </summary>
    Private Sub HideRecentPlacesDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecentPlaces.MouseHover
        If mnuRecentPlace1.Visible = False Then mnuRecentPlaces.HideDropDown()
    End Sub

    Private Sub NextStepBasedOnChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNxtLSBasedOn.SelectedIndexChanged  '2.07
        Dim aciMsgBox As New ACI_Message_Box.ACIMsgBox
        Dim lsselcriteria As Integer

        ' The tooltip repeats the selected text so long entries can be read in full.
        ToolTip1.SetToolTip(cmbNxtLSBasedOn, cmbNxtLSBasedOn.Text)

        If _isReportEnabled = True And PlotHelpers.CurrentFileName <> "" And Not _isSuppressed Then   ' 2.11

            lsselcriteria = PlotHelpers.Kernel.LSSelectionOnFlow
            ' Changes are refused while the kernel's criterion is 31, 41, 45 or 46, or when index
            ' 7, 8, 9 or ColumnPadding is chosen. The combo box is then reset to index 0, which
            ' raises this event again.
            If lsselcriteria = 31 Or _
                lsselcriteria = 41 Or _
                lsselcriteria = 45 Or _
                lsselcriteria = 46 Or _
                (cmbNxtLSBasedOn.SelectedIndex = 7 Or _
                cmbNxtLSBasedOn.SelectedIndex = 8 Or _
                cmbNxtLSBasedOn.SelectedIndex = 9 Or _
                cmbNxtLSBasedOn.SelectedIndex = ColumnPadding) Then   '4.22

                aciMsgBox.Display("Unable to change out of or into selected next step up/down methodology.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
                cmbNxtLSBasedOn.SelectedIndex = 0
            Else
                RefreshViewer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redraws the viewer when the startup-error checkbox changes, under the usual loaded-file
    ''' guards.
    ''' </summary>
    Private Sub UpdateLoadStepDisplay(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisableStartUpErrors.CheckedChanged
        If _isReportEnabled = True And PlotHelpers.CurrentFileName <> "" And Not _isSuppressed Then
            RefreshViewer()    '4.12
        End If
    End Sub

    ''' <summary>
    ''' Writes 1000 random operating points, each with its next-step-up and next-step-down chains,
    ''' to LoadStepSeq.txt in My Documents.
    ''' </summary>
    Private Sub ExportLoadStepSequence(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If System.IO.File.Exists(PlotHelpers.CurrentFileName) Then
            Dim N As Integer = 1000
            Dim sdp, sdd As Single
            Dim spc As Integer
            Dim lsu_msg, lsd_msg As String
            Dim tq As Single
            Dim npc As Integer

            Dim ts1, ts2, ts3, ts4, ts5, ts6 As Single

            Dim file_path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\LoadStepSeq.txt"       '2.22
            Dim r As New Random()       ' 2.22
            ' The old file is deleted first because OpenOrCreate does not truncate, so a shorter
            ' run would leave old lines at the end.
            If (System.IO.File.Exists(file_path)) Then System.IO.File.Delete(file_path)   '2.22
            Using sw As New System.IO.StreamWriter(System.IO.File.Open(file_path, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)) '2.22
                For i As Integer = 1 To N
                    With PlotHelpers.Kernel
                        ' Suction and discharge values are drawn uniformly from stage 1's range
                        ' columns 1 to 2 and 3 to 4.
                        sdp = CSng(.RangeInfo(1, 1) + r.NextDouble * (.RangeInfo(1, 2) - .RangeInfo(1, 1)))
                        sdd = CSng(.RangeInfo(1, 3) + r.NextDouble * (.RangeInfo(1, 4) - .RangeInfo(1, 3)))
                        ' Discharge is forced at least 20 above suction. For example, sdp = 100
                        ' and a drawn sdd of 110 gives sdd = 120.
                        If sdd < sdp + 20.0 Then '3.51
                            sdd = CSng(sdp + 20.0)
                        End If
                        ' Random.Next excludes its upper bound, so speed ranges from column 5 up
                        ' to one less than column 6.
                        spc = r.Next(CInt(.RangeInfo(1, 5)), CInt(.RangeInfo(1, 6)))

                        ' Column 11 is read for each stage that exists, up to six, and missing
                        ' stages get 0.
                        ts1 = CSng(.RangeInfo(1, 11))
                        If .NumberOfStages > 1 Then
                            ts2 = CSng(.RangeInfo(2, 11))
                        Else : ts2 = 0
                        End If
                        If .NumberOfStages > 2 Then
                            ts3 = CSng(.RangeInfo(3, 11))
                        Else : ts3 = 0
                        End If
                        If .NumberOfStages > 3 Then
                            ts4 = CSng(.RangeInfo(4, 11))
                        Else : ts4 = 0
                        End If
                        If .NumberOfStages > 4 Then
                            ts5 = CSng(.RangeInfo(5, 11))
                        Else : ts5 = 0
                        End If
                        If .NumberOfStages > 5 Then
                            ts6 = CSng(.RangeInfo(6, 11))
                        Else : ts6 = 0
                        End If
                        ' Column 8 is scaled by 100 before it becomes the torque limit.
                        tq = CSng(.RangeInfo(1, 8) * 100.0)

                        npc = .NumberOfLoadSteps
                        .TorqueLimit = tq
                        .CurrentLoadStep = npc
                        ' The kernel state is set in this order before the sequences are read:
                        ' torque limit, current step, then the operating condition.
                        .ChangeOpCondition(sdp, sdd, spc, ts1, ts2, ts3, ts4, ts5, ts6)
                        ' The up chain starts at the highest step number.
                        lsu_msg = "NSUSeq = " & npc & ", " & NextStepSequence(npc, True)
                        ' npc is passed ByRef, so the up call has already moved it to the last
                        ' step of the up chain, and the down chain and its label start from there.
                        lsd_msg = "NSDSeq = " & npc & ", " & NextStepSequence(npc, False)
                        sw.WriteLine("Point " & i)
                        sw.WriteLine("Ps = " & sdp & ", Pd = " & sdd & ", Speed = " & spc & ", Torq = " & tq & ", Ts1 = " & ts1 & ", Ts2 = " & ts2 & ", Ts3 = " & ts3 & ", Ts4 = " & ts4 & ", Ts5 = " & ts5 & ", Ts6 = " & ts6)     '2.22
                        sw.WriteLine(lsu_msg)     '2.22
                        sw.WriteLine(lsd_msg)     '2.22
                        sw.WriteLine("=============================================================================")     '2.22

                    End With
                Next
            End Using   '2.22
            ' Only reached when a file is loaded. Otherwise the button does nothing.
            MsgBox("Done with points. Check: " & file_path)      '2.22
        End If
    End Sub

    ''' <summary>
    ''' Follows NextLoadStepUp (or NextLoadStepDown) from step ls until it returns -1, e.g.
    ''' "2, 1, ", and leaves ls at the last step reached.
    ''' </summary>
    Private Function NextStepSequence(ByRef ls As Integer, up As Boolean) As String
        NextStepSequence = ""
        Do
            ' NSUandNSD must run for each step before NextLoadStepUp or NextLoadStepDown is read.
            PlotHelpers.Kernel.NSUandNSD(ls) ' 2.26
            Dim np As Integer = If(up, PlotHelpers.Kernel.NextLoadStepUp, PlotHelpers.Kernel.NextLoadStepDown)
            ' The loop ends only when the kernel reports -1.
            If np = -1 Then Exit Do
            NextStepSequence &= np & ", "
            ls = np ' 3.01
        Loop
    End Function

    ''' <summary>
    ''' Shows the version notes form modally, owned by this form.
    ''' </summary>
    Private Sub ShowAboutDialog2(sender As Object, e As System.EventArgs) Handles mnuVersionNotes.Click   ' 3.20
        Dim VerForm As New PatchNotesForm
        VerForm.ShowDialog(Me)
    End Sub

#Region "Ads Timer"

    ''' <summary>
    ''' Each timer tick advances the ad slot, wrapping from ColumnPadding back to 1.
    ''' </summary>
    Private Sub AdvanceAd(sender As Object, e As System.EventArgs) Handles timerAds.Tick
        nAdCounter3 += 1
        If nAdCounter3 > ColumnPadding Then nAdCounter3 = 1
        LoadAd()
    End Sub

    ''' <summary>
    ''' Shows the ad for slot nAdCounter3. A _binCounts value under 100 is a 1-based row in Ads,
    ''' ordered by ID, and is used while that row's expiration date is still ahead. Expired rows
    ''' fall back to the FreeAds row with the same number. Values of 100 or more pick FreeAds ID
    ''' value / 100.
    ''' </summary>
    Private Sub LoadAd()
        Dim ds As New DataSet
        Dim sSQL As String
        ' A new connection is made on every call and closed in Finally, including on the Exit Sub
        ' paths.
        _database = New SQLiteConnection("Data Source=" & PlotHelpers.ProgramFolder & "AdsDb.db;Version=3;")  '3.23
        Try
            ' The password has to be set before Open for the encrypted file to be readable.
            _database.SetPassword(BuildPasswordFromEncodedText())
            _database.Open()
            sSQL = "SELECT * FROM Ads ORDER BY ID Asc"
            Dim da As New SQLiteDataAdapter(sSQL, _database)
            da.Fill(ds)
            If _binCounts(nAdCounter3) < 100 Then
                ' ExpirationDate is parsed by position: characters 0-1 are the month, 3-4 the day
                ' and 6-9 the year.
                Dim sExp As String = CStr(ds.Tables(0).Rows(_binCounts(nAdCounter3) - 1).Item("ExpirationDate"))
                Dim nMonth As Integer = CInt(sExp.Substring(0, 2))
                Dim nDay As Integer = CInt(sExp.Substring(3, 2))
                Dim nYear As Integer = CInt(sExp.Substring(6, 4))
                Dim dateExp = New Date(nYear, nMonth, nDay)
                If Date.Compare(Date.Now(), dateExp) < 0 Then
                    Dim myImage() As Byte
                    Dim myBitmap As Bitmap
                    myImage = DirectCast(ds.Tables(0).Rows(_binCounts(nAdCounter3) - 1).Item("Img"), Byte())
                    ' The Bitmap is built from the stream and then assigned to the picture box,
                    ' which also receives the row's Link in its Tag for the click handler.
                    Using ms As New IO.MemoryStream(myImage)
                        myBitmap = New Bitmap(ms)
                    End Using
                    AdsPictureBox.BackgroundImage = myBitmap
                    AdsPictureBox.Tag = ds.Tables(0).Rows(_binCounts(nAdCounter3) - 1).Item("Link")
                Else
                    Dim nTemp As Integer = _binCounts(nAdCounter3)
                    sSQL = "SELECT * FROM FreeAds WHERE ID = @id"
                    Dim da2 As New SQLiteDataAdapter(sSQL, _database)
                    da2.SelectCommand.Parameters.AddWithValue("@id", nTemp)
                    ' The Ads table is cleared so the FreeAds result becomes Tables(0).
                    ds.Tables.Clear()
                    ' If no FreeAds row matches, the current picture stays.
                    If da2.Fill(ds) < 1 Then Exit Sub
                    Dim myImage() As Byte
                    Dim myBitmap As Bitmap
                    myImage = DirectCast(ds.Tables(0).Rows(0).Item("Img"), Byte())
                    Using ms As New IO.MemoryStream(myImage)
                        myBitmap = New Bitmap(ms)
                    End Using
                    AdsPictureBox.BackgroundImage = myBitmap
                    AdsPictureBox.Tag = ds.Tables(0).Rows(0).Item("Link")
                End If
            Else
                Dim nTemp As Integer
                ' CInt rounds to the nearest integer, with halves going to the even number. For
                ' example, 300 gives ID 3 and 250 gives ID 2.
                nTemp = CInt(_binCounts(nAdCounter3) / 100)
                sSQL = "SELECT * FROM FreeAds WHERE ID = @id"
                Dim da2 As New SQLiteDataAdapter(sSQL, _database)
                da2.SelectCommand.Parameters.AddWithValue("@id", nTemp)
                ds.Tables.Clear()
                If da2.Fill(ds) < 1 Then Exit Sub
                Dim myImage() As Byte
                Dim myBitmap As Bitmap
                myImage = DirectCast(ds.Tables(0).Rows(0).Item("Img"), Byte())
                Using ms As New IO.MemoryStream(myImage)
                    myBitmap = New Bitmap(ms)
                End Using
                AdsPictureBox.BackgroundImage = myBitmap
                AdsPictureBox.Tag = ds.Tables(0).Rows(0).Item("Link")
            End If
        Finally
            _database.Close()
        End Try
    End Sub

    Private Sub GoToPreviousAd(sender As System.Object, e As System.EventArgs) Handles cmdPrevAd.Click
        ' Turning the timer off and on restarts its interval, so a manually chosen ad gets a full
        ' display period.
        timerAds.Enabled = False
        Dim nTemp As Integer = CInt(nAdCounter3)
        nTemp -= 1
        ' Wraps from slot 1 back to ColumnPadding.
        If nTemp < 1 Then nTemp = ColumnPadding
        nAdCounter3 = nTemp
        LoadAd()
        timerAds.Enabled = True
    End Sub

    Private Sub GoToNextAd(sender As System.Object, e As System.EventArgs) Handles cmdNextAd.Click
        timerAds.Enabled = False
        Dim nTemp As Integer = CInt(nAdCounter3)
        nTemp += 1
        ' Wraps from slot ColumnPadding back to 1.
        If nTemp > ColumnPadding Then nTemp = 1
        nAdCounter3 = nTemp
        LoadAd()
        timerAds.Enabled = True
    End Sub

    Private Sub ShowAdButtons(sender As Object, e As System.EventArgs) Handles AdsPictureBox.MouseEnter
        ' The ad buttons appear on hover only while their panel is enabled.
        If pnlAdButtons.Enabled Then pnlAdButtons.Visible = True
    End Sub

    Private Sub HideAdButtonsWhenLeaving(sender As Object, e As System.EventArgs) Handles AdsPictureBox.MouseLeave, _
    pnlAdButtons.MouseLeave, _
    cmdNextAd.MouseLeave, _
    cmdPrevAd.MouseLeave
        Dim mousePos As Point

        ' Moving onto the button panel also raises MouseLeave on the picture box, so the buttons
        ' hide only when the cursor is truly outside the picture box. Its edges count as outside.
        mousePos = AdsPictureBox.PointToClient(Cursor.Position)
        If mousePos.X >= (AdsPictureBox.Width) Or (mousePos.X <= 0) Then
            pnlAdButtons.Visible = False
            Exit Sub
        End If

        If mousePos.Y >= (AdsPictureBox.Height) Or (mousePos.Y <= 0) Then
            pnlAdButtons.Visible = False
            Exit Sub
        End If
    End Sub

    Private Sub OpenAdWindow(sender As Object, e As System.EventArgs) Handles AdsPictureBox.Click, _
    pnlAdButtons.Click
        Dim fForm As New AdDetailsForm
        fForm.pbAds.BackgroundImage = AdsPictureBox.BackgroundImage
        fForm._adUrl = CStr(AdsPictureBox.Tag)
        ' Centers the details form over this form before showing it modelessly.
        fForm.Location = New Point(CInt(Me.Location.X + (Me.Width - fForm.Width) / 2), CInt(Me.Location.Y + (Me.Height - fForm.Height) / 2))
        pnlAdButtons.Visible = False
        fForm.Show()
    End Sub

#End Region

    '4.16 v8
    Private Sub ApplyMaxLoadSettings(sender As Object, e As System.EventArgs) Handles ucAutoDriverMaxLoad.Leave
        ' Runs when focus leaves the auto driver max load control.
        If _isReportEnabled = False Or PlotHelpers.CurrentFileName = "" Or _isSuppressed = True Then Return

        ' Zero or negative entries are replaced with temp_DriverMaxLoad and nothing is sent to the
        ' kernel.
        If ucAutoDriverMaxLoad.ReturnValue <= 0 Then
            ucAutoDriverMaxLoad.ReturnValue = temp_DriverMaxLoad
        Else
            ucMaxDriverLoad.ReturnValue = ucAutoDriverMaxLoad.ReturnValue
            PlotHelpers.Kernel.ACI_SetEngineDataDriverBHP(ucAutoDriverMaxLoad.ReturnValue)
            ' The rated torque is entered as a percentage and scaled, so 95 becomes 0.95. Driver
            ' load and torque are sent first, then the max allowed load is found at the current
            ' RPM, stored and shown.
            PlotHelpers.Kernel.ACI_SetFrameRatedTorque(ucOptCond9.ReturnValue * 0.01)
            PlotHelpers.Kernel.ACI_SetFrameMaxAllowedBHP(PlotHelpers.Kernel.ACI_FindMaxAllowedBHP(PlotHelpers.Kernel.ACI_CurrentRPM))
            ucMaxAllowedLoad.ReturnValue = CSng(PlotHelpers.Kernel.ACI_FrameMaxAllowedBHP)
            OnCurveMouseMove() ' 4.26
        End If
    End Sub

    ' 0.17
    Private Sub SetCurvePointsOption(sender As Object, e As System.EventArgs) Handles mnuCurvePointsAuto.Click, _
mnuCurvePoints100.Click, _
mnuCurvePoints50.Click, _
mnuCurvePoints25.Click
        ' The four menu items act as a radio group: all are unchecked, then the clicked one is
        ' checked before the curves are redrawn.
        Dim clickedmenuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        mnuCurvePointsAuto.Checked = False
        mnuCurvePoints50.Checked = False
        mnuCurvePoints25.Checked = False
        mnuCurvePoints100.Checked = False
        clickedmenuitem.Checked = True
        RenderCurves(True, False) ' 3.18
    End Sub

    Private Sub OpenProSimOptions(sender As Object, e As System.EventArgs) Handles mnuGenerateProSimThermoFile.Click
        Dim aciMsgBox As New ACI_Message_Box.ACIMsgBox
        If System.IO.File.Exists(PlotHelpers.CurrentFileName) Then
            ' Only files whose GetGasInfo(0) returns 7 may open the table generator. Others get a
            ' message.
            If PlotHelpers.Kernel.GetGasInfo(0) <> 7 Then
                aciMsgBox.Display("This option is only for ProSim enabled Viewer files.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Else
                Dim ThermoProSimfillForm As New GenerateTableForm
                ThermoProSimfillForm.ShowDialog(Me)
                ' Operating conditions are re-marked after the modal form closes.
                MarkVisibleOperatingConditions()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Re-marks the visible operating conditions when the thermo table checkbox changes, if a file
    ''' is loaded and updates aren't suppressed.
    ''' </summary>
    Private Sub RefreshFileState(sender As Object, e As System.EventArgs) Handles chkUseThermoTableFile.CheckedChanged
        If PlotHelpers.CurrentFileName <> "" Then
            If Not _isSuppressed Then
                MarkVisibleOperatingConditions()
            End If
        End If
    End Sub


End Class
