' Live OPC monitoring for the form: StartMonitoring turns the non-empty tag fields of
' PlotHelpers.Report.Labels into a numbered item list for PlotHelpers.LiveMonitor, connects, and
' starts timerOPC, or stops everything when the menu item is unchecked. _sectorCounts is the
' shared state between the methods: for each fixed field slot it holds that tag's position in the
' list, or 0 when the field is empty. RefreshLoadValues runs on each timer tick and uses that map
' to copy fresh values into PlotHelpers.Bounds, the display controls and the load-step list.
' FillDataRow copies the same label fields into PlotHelpers.LabelNames.
Imports System.Math
Imports System.Threading
Imports System.Threading.Thread
Imports ACI_Message_Box
Imports Compressor_Resources

Partial Public Class MainForm
    Inherits Form

#Region "OPC Data Access "

    ''' <summary>
    ''' Reads mnuActivateMonitoring.Checked to decide the action, so the menu check state must be
    ''' set before calling; on any connection failure it unchecks the menu itself, keeping the menu
    ''' and the timer in step.
    ''' </summary>
    Private Sub StartMonitoring()
        Dim uMsgBox As New ACIMsgBox
        Dim sOPCItem(11) As String
        Dim j As Integer
        Dim s As String
        Try
            ' Or evaluates both sides; an empty server name or a load in progress aborts and
            ' unchecks the menu so the UI does not show monitoring as active.
            If PlotHelpers.Report.Name = "" Or _isLoading Then
                If mnuActivateMonitoring.Checked Then mnuActivateMonitoring.Checked = False
                Exit Sub 'Abort as no OPC server is set or the activation of live monitoring has previously failed and was not able to run
            End If

            s = ""
            If mnuActivateMonitoring.Checked Then
                'populate the item list based on the tags set in the Stream Map
                iOpcItemCount = 0
                ' The slot map is cleared first so a field emptied since the last activation keeps
                ' 0 and is skipped by RefreshLoadValues.
                For i As Integer = 1 To ColumnPadding
                    _sectorCounts(i) = 0
                Next

                ' Items are numbered only over non-empty fields, so a slot and its item number can
                ' differ: with TitleText empty and SubtitleText and NoteText set, iOpcItemCount
                ' ends at 2, _sectorCounts(1)=0, _sectorCounts(2)=1 and _sectorCounts(3)=2.
                With PlotHelpers.Report.Labels
                    If .TitleText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .TitleText
                        _sectorCounts(1) = iOpcItemCount
                    End If
                    If .SubtitleText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .SubtitleText
                        _sectorCounts(2) = iOpcItemCount
                    End If
                    If .NoteText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .NoteText
                        _sectorCounts(3) = iOpcItemCount
                    End If
                    If .SourceText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .SourceText
                        _sectorCounts(4) = iOpcItemCount
                    End If
                    If .LabelText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .LabelText
                        _sectorCounts(5) = iOpcItemCount
                    End If
                    If .FormatText <> "" Then 'Load Step
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .FormatText
                        _sectorCounts(6) = iOpcItemCount
                    End If
                    If .PrefixText <> "" Then 'Note in UI we call it 'Load"
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .PrefixText
                        _sectorCounts(7) = iOpcItemCount
                    End If
                    If .SuffixText <> "" Then 'Note in UI we call it 'Flow"
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .SuffixText
                        _sectorCounts(8) = iOpcItemCount
                    End If
                    If .Caption <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .Caption
                        _sectorCounts(9) = iOpcItemCount
                    End If
                    If .HelpText <> "" Then
                        iOpcItemCount += 1
                        sOPCItem(iOpcItemCount) = .HelpText
                        _sectorCounts(ColumnPadding) = iOpcItemCount
                    End If
                End With
                ' With no tags set, no connection is attempted and the timer stays off.
                If iOpcItemCount = 0 Then
                    _saveOnClose = False
                    Exit Sub 'Nothing to live monitor
                End If

                PlotHelpers.LiveMonitor.bDebugging = False
                PlotHelpers.LiveMonitor.iActiveGroup = 0
                PlotHelpers.LiveMonitor.sGroupName = "Group1"
                ' iActiveItem tells LiveMonitor how many of the sOPCItem entries copied below,
                ' starting at index 1, are valid.
                PlotHelpers.LiveMonitor.iActiveItem = iOpcItemCount  'The Number of tags we want to check

                For j = 1 To iOpcItemCount
                    'Populate the tag list to monitor
                    PlotHelpers.LiveMonitor.sOPCItem(j) = sOPCItem(j)
                Next

                PlotHelpers.LiveMonitor.sServerName = PlotHelpers.Report.Name
                PlotHelpers.LiveMonitor.bActive = True
                ' FooterText holds the update rate in milliseconds; a non-numeric value makes CInt
                ' throw, which the Catch below reports and uses to uncheck the menu.
                PlotHelpers.LiveMonitor.tUpdateRate = CInt(PlotHelpers.Report.Labels.FooterText)

                If Not (PlotHelpers.LiveMonitor.bInitializeOpc()) Then 'Try to connect to the server 
                    ' A non-zero iOPCDFire is an item number, so the loop below maps it back to a
                    ' slot through _sectorCounts; with the example above, iOPCDFire = 2 matches
                    ' slot 3 and the message names Ts1.
                    If PlotHelpers.LiveMonitor.iOPCDFire <> 0 Then
                        'Failed to open a group of tag values
                        'Indicates that the tag name is not correct. Now lets find out which is not correct  
                        s = "Unable to connect to OPC Server. This usally indicates that you have incorrectly entered the Tag names." & vbNewLine & vbNewLine
                        s = s & "Please check the input for the tag: "
                        For i As Integer = 1 To ColumnPadding
                            If _sectorCounts(i) = PlotHelpers.LiveMonitor.iOPCDFire Then
                                Select Case i
                                    Case 1 : s = s & "Ps"
                                    Case 2 : s = s & "Pd"
                                    Case 3 : s = s & "Ts1"
                                    Case 4 : s = s & "Ts2"
                                    Case 5 : s = s & "RPM"
                                    Case 6 : s = s & "Current Load Step"
                                    Case 7 : s = s & "Current Load"
                                    Case 8 : s = s & "Current Flow"
                                    Case 9 : s = s & "Online?"
                                    Case 10 : s = s & "Torque"
                                End Select
                                Exit For
                            End If
                        Next
                    Else
                        ' With no item number to report, only a generic message is shown.
                        s = "Unable to connect to the server."
                    End If
                    ' After the message, the form is put back to the non-monitoring state and the
                    ' method returns before the timer is enabled, so RefreshLoadValues never runs
                    ' on a failed connection.
                    uMsgBox.Display(s, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
                    _saveOnClose = False
                    txtOPCItemValue.Visible = False
                    SetMonitoringEnabled(False)
                    lblOffline.Visible = False
                    mnuActivateMonitoring.Checked = False
                    Exit Sub
                End If
                _saveOnClose = True
                ' The offline label starts visible until the first tick sets it from the slot 9
                ' value.
                lblOffline.Visible = True 'assume offline
                SetMonitoringEnabled(True)

                ' With a rate of 1000 the timer fires every 1050 ms, giving the reader one
                ' collection cycle to finish before the next tick.
                timerOPC.Interval = CInt(PlotHelpers.Report.Labels.FooterText) + 50 'Make it slightly longer than the postcount collects data so I do not have thread locking issues
                timerOPC.Enabled = True
            Else
                ' The timer is stopped before the connection is closed so no tick reads from a
                ' closed connection.
                timerOPC.Enabled = False
                PlotHelpers.LiveMonitor.CloseOpcConnection()
                _saveOnClose = False
                lblOffline.Visible = False
                txtOPCItemValue.Visible = False
                SetMonitoringEnabled(False)

            End If
        Catch ex As Exception
            ' A new box is created because the one made at the start may be the one that was just
            ' shown.
            uMsgBox = New ACIMsgBox
            uMsgBox.Display("An error occured trying to activate monitoring. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            mnuActivateMonitoring.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every timerOPC tick; depends on _sectorCounts and the LiveMonitor item list prepared
    ''' by StartMonitoring.
    ''' </summary>
    Private Sub RefreshLoadValues(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerOPC.Tick
        Dim iCount As Integer
        Dim sData As String = ""

        ' Fetches one fresh set of values for all items; the loop then reads them by item number.
        PlotHelpers.LiveMonitor.GetOpcData()

        For iCount = 1 To ColumnPadding
            'This tag has been set and its OPC tag value is set - a value that is not set typically indicates that the value cannot be queried because the variant type is incorrect (text in most cases) 
            If _sectorCounts(iCount) <> 0 And PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)) IsNot Nothing Then

                Select Case iCount
                    ' Format followed by CSng rounds the value to the format's decimals before
                    ' storing it, e.g. 12.36 becomes "12.4" and then 12.4; slot 6 rounds to a
                    ' whole step and slot 8 keeps three decimals.
                    Case 1 : PlotHelpers.Bounds.Left = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0.0"))
                    Case 2 : PlotHelpers.Bounds.Top = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0.0"))
                    Case 3 : PlotHelpers.Bounds.Right = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0.0"))
                    Case 4 : PlotHelpers.Bounds.Bottom = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0.0"))
                    Case 5 : PlotHelpers.Bounds.Width = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0"))
                    Case 6 : PlotHelpers.Bounds.[Step] = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "##0"))
                    Case 7 : PlotHelpers.Bounds.Scale = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#####0.0"))
                    Case 8 : PlotHelpers.Bounds.AxisOffset = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "####0.000"))
                    Case 9
                        Dim bOffline As Boolean = False
                        If IsNumeric(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount))) Then
                            ' A numeric value of exactly 4 counts as true here, e.g. 4 gives True
                            ' while 0 gives False.
                            bOffline = (CInt(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount))) = 4)
                        End If
                        ' Any value that CBool turns into True also sets the flag, so a non-zero
                        ' number or True both set IsAuto.
                        bOffline = bOffline Or CBool(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)))
                        PlotHelpers.Bounds.IsAuto = bOffline
                    Case 10 : PlotHelpers.Bounds.Padding = CSng(Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#0.000"))
                End Select
                'Update the conditon grid
                ucOptCond0.DisplayValue = PlotHelpers.Bounds.Left
                ' This block sits inside the loop, so the controls are rewritten after every
                ' active slot; by the last slot of a tick they show all values read in that tick.
                ucOptCond1.DisplayValue = PlotHelpers.Bounds.Top
                ucOptCond2.DisplayValue = PlotHelpers.Bounds.Width
                ucOptCond3.DisplayValue = PlotHelpers.Bounds.Right
                If PlotHelpers.Kernel.NumberOfStages > 1 Then
                    ucOptCond4.DisplayValue = PlotHelpers.Bounds.Bottom
                End If
                ' Padding is shown scaled by 100, e.g. 0.125 displays as 12.5.
                ucOptCond9.DisplayValue = PlotHelpers.Bounds.Padding * 100.0F
                ucLoadInfo0.DisplayValue = PlotHelpers.Bounds.Scale
                ucLoadInfo1.DisplayValue = PlotHelpers.Bounds.AxisOffset
                lblOPCLoadInfoCurrLS.Text = PlotHelpers.Bounds.[Step]
                ' Only a step between 1 and NumberOfLoadSteps moves the selection; other values
                ' still appear in the label above.
                If PlotHelpers.Bounds.[Step] >= 1 And PlotHelpers.Bounds.[Step] <= PlotHelpers.Kernel.NumberOfLoadSteps Then
                    Dim iLS As Integer = PlotHelpers.Bounds.[Step]
                    Me.mnuLSSelectionManual.Checked = True
                    ' Only the first character of the first list item is parsed, and
                    ' ParseFloatOrZero gives 0 if it is not a number.
                    Dim dDesiredLS As Single = PlotHelpers.ParseFloatOrZero(Strings.Left(lstLoadSteps.Items(0).ToString, 1))
                    ' A first item of 0 or 1 is treated as an ascending list, so the index is Step
                    ' minus that number (Step 3 with first item 1 gives index 2); otherwise the
                    ' list is read as descending (first item 5, Step 3 gives index 2).
                    If dDesiredLS = 0 Or dDesiredLS = 1 Then
                        iLS = iLS - dDesiredLS
                    Else
                        iLS = dDesiredLS - iLS
                    End If
                    ' The computed index is clamped to 0 through Count - 1 so an out-of-range step
                    ' cannot throw on SelectedIndex.
                    lstLoadSteps.SelectedIndex = Max(Min(iLS, lstLoadSteps.Items.Count - 1.0F), 0.0F)
                End If
                If txtOPCItemValue.Visible Then
                    ' Each value is right-aligned in an 8-character field by padding with spaces
                    ' and keeping the last 8 characters, e.g. "12.3000" becomes " 12.3000"; a
                    ' longer formatted value loses its leading characters.
                    sData = sData & CStr(PlotHelpers.LiveMonitor.sOPCItem(_sectorCounts(iCount))) & ": " & Strings.Right(Space(8) & Format(PlotHelpers.LiveMonitor.ItemValue(_sectorCounts(iCount)), "#,##0.0000"), 8) & vbNewLine
                End If
                ' The offline label is shown only while IsAuto is False.
                lblOffline.Visible = Not PlotHelpers.Bounds.IsAuto
            End If
        Next

        ' On any tab but index 1 every display control gets ApplyUnitTag; ucOptCond4 only when
        ' there are exactly two stages, matching the stage check above.
        If Me.tabPointPerf.SelectedIndex <> 1 Then 'Disable report/write to clipboard if on regression page
            ApplyUnitTag(ucOptCond0)
            ApplyUnitTag(ucOptCond1)
            ApplyUnitTag(ucOptCond2)
            ApplyUnitTag(ucOptCond3)
            ApplyUnitTag(ucOptCond9)
            ApplyUnitTag(ucOptCond10)
            If PlotHelpers.Kernel.NumberOfStages = 2 Then ApplyUnitTag(ucOptCond4)
        Else 'The regression page is enabled
            ' On tab 1 the controls are marked with "*" before ApplyUnitTag, and _isLoading is
            ' cleared, which also lets a later StartMonitoring call pass its guard.
            Me.pbCurves.Tag = "*"
            _isLoading = False
            ' Only the order differs: with tabCurves at index 2 or above ucOptCond1 is applied
            ' before ucOptCond0, otherwise ucOptCond0 goes first.
            If tabCurves.SelectedIndex >= 2 Then
                Me.ucOptCond1.Tag = "*"
                ApplyUnitTag(ucOptCond1)
                Me.ucOptCond0.Tag = "*"
                ApplyUnitTag(ucOptCond0)
            Else
                Me.ucOptCond0.Tag = "*"
                ApplyUnitTag(ucOptCond0)
                Me.ucOptCond1.Tag = "*"
                ApplyUnitTag(ucOptCond1)
            End If
        End If

        If txtOPCItemValue.Visible Then
            ' The text box is filled once per tick with all lines built in the loop rather than
            ' after each slot.
            txtOPCItemValue.Text = sData
        End If

    End Sub

    ''' <summary>
    ''' Fills LabelNames 1 to 11 from the same label fields StartMonitoring reads, in the same slot
    ''' order, then blanks 12 to 20.
    ''' </summary>
    Private Sub FillDataRow()
        Dim iCount As Integer

        With PlotHelpers.Report.Labels
            PlotHelpers.LabelNames(1) = .TitleText
            PlotHelpers.LabelNames(2) = .SubtitleText
            PlotHelpers.LabelNames(3) = .NoteText
            ' Index 4 takes SourceText only for two-stage machines; otherwise it repeats NoteText.
            If PlotHelpers.Kernel.NumberOfStages = 2 Then
                PlotHelpers.LabelNames(4) = .SourceText
            Else
                PlotHelpers.LabelNames(4) = .NoteText
            End If
            PlotHelpers.LabelNames(5) = .LabelText
            PlotHelpers.LabelNames(6) = .FormatText
            PlotHelpers.LabelNames(7) = .PrefixText
            PlotHelpers.LabelNames(8) = .SuffixText
            PlotHelpers.LabelNames(9) = .Caption
            PlotHelpers.LabelNames(ColumnPadding) = .HelpText
            ' Index 11 holds the server name instead of a tag.
            PlotHelpers.LabelNames(11) = PlotHelpers.Report.Name
        End With

        ' Entries 12 to 20 are cleared so no values from an earlier fill remain.
        For iCount = 12 To 20
            PlotHelpers.LabelNames(iCount) = ""
        Next
    End Sub

#End Region

End Class
