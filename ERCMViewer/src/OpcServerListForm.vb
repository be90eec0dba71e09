Public Class OpcServerListForm
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking an entry and pressing Continue share this path, so both accept the
    ''' highlighted server the same way.
    ''' </summary>
    Private Sub lstOPCServers_DoubleClick(sender As Object, e As EventArgs) Handles lstOPCServers.DoubleClick
        GetSelectedServerName()
    End Sub

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        GetSelectedServerName()
    End Sub

    Private Sub GetSelectedServerName()
        ' The list item's text becomes the report name that the rest of the viewer reads once this
        ' form closes.
        PlotHelpers.Report.Name = lstOPCServers.SelectedItem.ToString
        Close()
    End Sub

    Private Sub frmOPCServers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim iLoop As Integer
            Dim sOPCServers() As String = PlotHelpers.LiveMonitor.GetOpcServers()
            ' The loop starts at index 1, so element 0 of the returned array is never listed;
            ' three elements yield entries from indexes 1 and 2.
            For iLoop = 1 To sOPCServers.GetUpperBound(0)
                lstOPCServers.Items.Add(sOPCServers(iLoop))
            Next
            ' If nothing was added, setting index 0 throws, which the Catch block reports before
            ' closing the form.
            lstOPCServers.SelectedIndex = 0
        Catch ex As Exception
            Dim aciMsgBox As New ACI_Message_Box.ACIMsgBox
            aciMsgBox.Display("Failed to scan for OPC servers. Message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            ' On failure the form closes without touching the report name.
            Close()
        End Try
    End Sub


End Class
