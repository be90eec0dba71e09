''' <summary>
''' A dialog that writes copy options back into the owning CrankAnalysisForm, so _ownerForm must be
''' set before OK or Cancel is clicked. OK stores angleStepMode 0 for 1°, 1 for 5° and 2 otherwise,
''' stores the header choice, and sets copyAfterDialog True. Cancel sets copyAfterDialog False.
''' </summary>
Public Class RawDataOptionsForm

    Public _ownerForm As CrankAnalysisForm

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        _ownerForm.copyAfterDialog = False
        Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        If radio1Deg.Checked Then
            _ownerForm.angleStepMode = 0
        ElseIf radio5Deg.Checked Then
            _ownerForm.angleStepMode = 1
        Else
            _ownerForm.angleStepMode = 2
        End If

        _ownerForm.copyWithHeader = chkIncHeader.Checked
        _ownerForm.copyAfterDialog = True
        Close()

    End Sub

    Private Sub RawDataOptionsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
