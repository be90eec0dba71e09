' Two menu handlers open modal dialogs, then refresh the form according to the shared
' PlotHelpers.HasData flag, applying unit settings or marking visible operating conditions. A tab
' handler blocks selection of disabled pages.
Imports ACI_Message_Box

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub OpenSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTd.Click
        Dim td As New SettingsDialog
        td.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            ' The flag is reset, so a later dialog close reapplies units only if the flag is set
            ' again.
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub

    Private Sub OpenReportClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPd.Click
        Dim pd As New ReportDialog2
        pd.ShowDialog(Me)
        If PlotHelpers.HasData Then
            ApplyUnitSettings()
            PlotHelpers.HasData = False
        Else
            MarkVisibleOperatingConditions()
        End If
    End Sub


    Private Sub OnTabSelecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) Handles tabPointPerf.Selecting
        If Not e.TabPage.Enabled Then
            Dim msg As New ACIMsgBox()
            ' Cancelling keeps the disabled page unselected; the message box only informs.
            e.Cancel = True
            Dim img As Image = Nothing
            msg.Display(PlotHelpers.LocalizedText.GetString("sViewPointPerfDenied"), 0, "Northwind's eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", img, Nothing)
        End If
    End Sub


End Class
