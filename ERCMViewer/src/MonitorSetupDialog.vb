''' <summary>
''' OPC monitoring setup: server, COM port, the tag of each reading and the update rate, kept in
''' PlotHelpers.Report; OK also sets whether monitoring is active.
''' </summary>
Public Class MonitorSetupDialog
    Inherits Form

    Private ReadOnly txtServer As New TextBox With {.Width = 220}
    Private ReadOnly txtComPort As New TextBox With {.Width = 220}
    ''' <summary>
    ''' Ten boxes, indexes 0 to 9. Each index matches the same position in captions and in the
    ''' Labels fields, both when loading and in SaveSettings.
    ''' </summary>
    Private ReadOnly txtTags(9) As TextBox
    Private ReadOnly nudUpdateRate As New NumericUpDown With {.Minimum = 100, .Maximum = 60000, .Increment = 100, .Value = 1000}
    Private ReadOnly chkActivate As New CheckBox With {.Text = "Activate monitoring", .AutoSize = True}

    Public Sub New()
        ' The order must stay matched to the Labels fields read in the constructor and written in
        ' SaveSettings. For example, the Ps tag is kept in TitleText and the Torque tag in
        ' HelpText.
        Dim captions() As String = {"Ps", "Pd", "Ts1", "Ts2", "RPM", "Current Load Step", "Current Load", "Current Flow", "Online?", "Torque"}
        Dim layout As New TableLayoutPanel With {.ColumnCount = 2, .AutoSize = True, .Dock = DockStyle.Fill, .Padding = New Padding(8)}
        Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim cmdCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

        AddRow(layout, "OPC Server:", txtServer)
        AddRow(layout, "COM Port:", txtComPort)
        For i As Integer = 0 To 9
            txtTags(i) = New TextBox With {.Width = 220}
            AddRow(layout, captions(i) & " tag:", txtTags(i))
        Next
        AddRow(layout, "Update rate (ms):", nudUpdateRate)
        AddRow(layout, "", chkActivate)
        Dim buttons As New FlowLayoutPanel With {.AutoSize = True}
        buttons.Controls.AddRange(New Control() {cmdOK, cmdCancel})
        AddRow(layout, "", buttons)
        ' Pressing Enter goes through AcceptButton to this same click, so settings are written
        ' before the OK result closes the dialog. Cancel writes nothing.
        AddHandler cmdOK.Click, AddressOf SaveSettings
        Controls.Add(layout)

        AcceptButton = cmdOK
        CancelButton = cmdCancel
        Text = "Setup OPC Monitoring"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink

        txtServer.Text = PlotHelpers.Report.Name
        txtComPort.Text = PlotHelpers.Report.sCOMPort
        With PlotHelpers.Report.Labels
            Dim tags() As String = {.TitleText, .SubtitleText, .NoteText, .SourceText, .LabelText, .FormatText, .PrefixText, .SuffixText, .Caption, .HelpText}
            For i As Integer = 0 To 9
                txtTags(i).Text = tags(i)
            Next
            ' The range check comes first because setting Value outside Minimum..Maximum throws.
            ' Val returns 0 for non-numeric text, which is below 100, so the default of 1000
            ' stays. For example, "250" gives 250, but "50" keeps 1000.
            If Val(.FooterText) >= nudUpdateRate.Minimum And Val(.FooterText) <= nudUpdateRate.Maximum Then nudUpdateRate.Value = CDec(Val(.FooterText))
        End With
        ' The activation state lives only on MainForm's menu check, not in Report.
        chkActivate.Checked = MainForm.mnuActivateMonitoring.Checked
    End Sub

    ''' <summary>
    ''' With two columns, the panel fills cells row by row, so each call makes one row with the
    ''' label on the left. An empty caption leaves the left cell blank.
    ''' </summary>
    Private Shared Sub AddRow(layout As TableLayoutPanel, caption As String, field As Control)
        layout.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Anchor = AnchorStyles.Left})
        layout.Controls.Add(field)
    End Sub

    Private Sub SaveSettings(sender As Object, e As EventArgs)
        PlotHelpers.Report.Name = txtServer.Text.Trim()
        PlotHelpers.Report.sCOMPort = txtComPort.Text.Trim()
        With PlotHelpers.Report.Labels
            .TitleText = txtTags(0).Text.Trim()
            .SubtitleText = txtTags(1).Text.Trim()
            .NoteText = txtTags(2).Text.Trim()
            .SourceText = txtTags(3).Text.Trim()
            .LabelText = txtTags(4).Text.Trim()
            .FormatText = txtTags(5).Text.Trim()
            .PrefixText = txtTags(6).Text.Trim()
            .SuffixText = txtTags(7).Text.Trim()
            .Caption = txtTags(8).Text.Trim()
            .HelpText = txtTags(9).Text.Trim()
            ' The rate is stored as text, for example "1000", and read back with Val when the
            ' dialog is next opened.
            .FooterText = CStr(nudUpdateRate.Value)
        End With
        MainForm.mnuActivateMonitoring.Checked = chkActivate.Checked
    End Sub
End Class
