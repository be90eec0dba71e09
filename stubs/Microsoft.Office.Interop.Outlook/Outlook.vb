' Stands in for Outlook (Microsoft.Office.Interop.Outlook): a mail item's Display saves the draft, with its
' attachments, as an .eml file in the temp folder and tells the user where it is.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlBodyFormat
        olFormatUnspecified = 0
        olFormatPlain = 1
        olFormatHTML = 2
        olFormatRichText = 3
    End Enum

    Public Class Application
        Public Function CreateItem(itemType As OlItemType) As _MailItem
            Return New _MailItem
        End Function
    End Class

    Public Class Recipients
        Inherits List(Of String)
    End Class

    Public Class Attachments
        Inherits List(Of String)
    End Class

    Public Class _MailItem
        Public ReadOnly Property Recipients As New Recipients
        Public ReadOnly Property Attachments As New Attachments
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatPlain

        ''' <summary>
        ''' The modal argument and BodyFormat are ignored here: the draft is always text/plain, and
        ''' the MessageBox blocks until it is closed, whereas Outlook's Display(False) opens the
        ''' mail window and returns at once.
        ''' </summary>
        Public Sub Display(Optional modal As Object = False)
            Dim boundary = "=_" & Guid.NewGuid.ToString("N")
            Dim sb As New StringBuilder
            sb.Append("To: " & String.Join(", ", Recipients) & vbCrLf)
            sb.Append("Subject: " & Subject & vbCrLf)
            sb.Append("X-Unsent: 1" & vbCrLf & "MIME-Version: 1.0" & vbCrLf)
            sb.Append("Content-Type: multipart/mixed; boundary=""" & boundary & """" & vbCrLf & vbCrLf)
            sb.Append("--" & boundary & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & vbCrLf & Body & vbCrLf)
            For Each f In Attachments
                sb.Append("--" & boundary & vbCrLf)
                sb.Append("Content-Type: application/octet-stream; name=""" & Path.GetFileName(f) & """" & vbCrLf)
                sb.Append("Content-Transfer-Encoding: base64" & vbCrLf)
                sb.Append("Content-Disposition: attachment; filename=""" & Path.GetFileName(f) & """" & vbCrLf & vbCrLf)
                sb.Append(System.Convert.ToBase64String(File.ReadAllBytes(f), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            Next
            sb.Append("--" & boundary & "--" & vbCrLf)
            Dim emlPath = Path.Combine(Path.GetTempPath(), "Draft " & DateTime.Now.ToString("yyyyMMdd-HHmmss") & ".eml")
            File.WriteAllText(emlPath, sb.ToString())
            MessageBox.Show("The draft e-mail was saved as" & vbCrLf & emlPath, Subject)
        End Sub
    End Class

End Namespace
