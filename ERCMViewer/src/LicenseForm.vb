Imports Microsoft.Win32

Public Class LicenseForm

    Private Sub LicenseForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Caret at the start with nothing selected, so the agreement opens at its top.
        txtLegal.SelectionStart = 0
        txtLegal.SelectionLength = 0
        txtLegal.Select()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once; no further form events run.
    ''' </summary>
    Private Sub cmdReject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReject.Click
        End
    End Sub

    Private Sub cmdAccept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAccept.Click
        Dim key As RegistryKey
        key =
        Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)
        key.SetValue("LicenseAccept", "1")
        key.Close()
        Me.Close()
    End Sub

    Private stringToPrint As String

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        ' Copied fresh on each print, because PrintPage consumes it page by page.
        stringToPrint = txtLegal.Text
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim charsFitted As Integer = 0
        Dim linesFilled As Integer = 0
        ' Sets the value of charsFitted to that of the number of characters
        ' that ought to fit in the bounding region. Also sets the value
        ' of linesFilled to that of the number of lines that fit within
        ' the bounding region, based on the Graphics used to measure the
        ' string and the font style applied to the string.
        e.Graphics.MeasureString(stringToPrint, Me.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, charsFitted, linesFilled)

        ' Draws the string within the bounds of the page
        e.Graphics.DrawString(stringToPrint, Me.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)

        ' Drop what this page printed; PrintPage runs again for the rest while HasMorePages is
        ' True.
        Me.stringToPrint = Me.stringToPrint.Substring(charsFitted)

        ' Check to see if more pages are to be printed
        e.HasMorePages = (Me.stringToPrint.Length > 0)
    End Sub

End Class
