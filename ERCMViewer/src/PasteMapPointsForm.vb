''' <summary>
''' Dialog that stores a file name in the shared PlotHelpers.ExportFileName, taking the text box
''' value on OK or clearing it on Cancel, then closes.
''' </summary>
Public Class PasteMapPointsForm

#Region "Subs"

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        PlotHelpers.ExportFileName = ""
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' The text is stored as typed, with no trimming or validation, so it may be empty.
        PlotHelpers.ExportFileName = Me.TextBox1.Text
        Me.Close()
    End Sub

    Private Sub PasteMapPointsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

#End Region

End Class
