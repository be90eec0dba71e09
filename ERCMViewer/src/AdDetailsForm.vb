' Partial form that shows an ad in the picture box pbAds; clicking the picture passes the public
' _adUrl string to ShellOpen. The load and size-change handlers are hooked to the form's own
' events but contain no statements.
Partial Public Class AdDetailsForm
    Public _adUrl As String
    Private _scale As Single
    Private _originalWidth As Integer, _originalHeight As Integer

    Private Sub AdDetailsForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
    End Sub

    Private Sub AdDetailsForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub
    Private Sub AdDetailsForm_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub
    Private Sub pbAds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAds.Click
        ShellOpen(_adUrl)
    End Sub

    Private Sub AdDetailsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
