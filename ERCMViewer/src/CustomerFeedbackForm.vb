Imports ACI_Message_Box
Public Class CustomerFeedbackForm

  Private Sub pbACI_Click(sender As Object, e As EventArgs) Handles pbACI.Click
    ShellOpen("https://www.compressorvendor.example/")
  End Sub

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    Me.Close()
  End Sub

  Private Sub cmdSubmit_Click(sender As Object, e As EventArgs) Handles cmdSubmit.Click
    Try
      ' The whole message is one mailto URI for the default mail client; %0d%0A is an encoded CR
      ' LF line break.
      Dim msg As String = "mailto:feedback@compressorvendor.example?"

      'Subject
      msg = msg & "subject=Customer Feedback Submission for " & lblProduct.Text

      'Body
      'Product
      msg = msg & "&body=Product: " & lblProduct.Text & "%0d%0A"

      'Version
      msg = msg & "Version: " & lblProductVersion.Text & "%0d%0A"

      'Date
      msg = msg & "Date: " & lblDate.Text & "%0d%0A"

      'Feedback Category
      If optBug.Checked Then
        msg = msg & "Category: Bug/Error%0d%0A"
      ElseIf optFeature.Checked Then
        msg = msg & "Category: Feature%0d%0A"
      ElseIf optHelp.Checked Then
        msg = msg & "Category: Help%0d%0A"
      Else
        ' Also reached if nothing is checked; optBug starts checked.
        msg = msg & "Category: Other%0d%0A"
      End If

      'blank line
      msg = msg & "%0d%0A"

      'Message
      txtMessage.Text = System.Uri.EscapeDataString(txtMessage.Text.Replace("""", "'"))
      ' The encoded text is written back into txtMessage, so if opening the mail client fails the
      ' box keeps it. Line breaks are carried as encoded CR and LF characters.
      msg = msg & txtMessage.Text

      'blank lines
      msg = msg & "%0d%0A%0d%0A"

      'Encourage attachments
      msg = msg & "Please feel free to attach any relevant pictures/files to this email."

      'Open mail client: Sends email to current user's mail client-- opened for user to add additional information before sending.
      ShellOpen(msg)

      'Close window
      Me.Close()
    Catch ex As Exception
      Dim msgbox As New ACIMsgBox
      msgbox.Display("An error occurred creating the message: " & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
    End Try
  End Sub

  ''' <summary>
  ''' Submit reads these labels, so the assembly version and today's short date replace the designer
  ''' text.
  ''' </summary>
  Private Sub frmCustomerFeedback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    'CUSTOMER INFO

    'Software
    lblProduct.Text = "eRCM Viewer"

    'Version
    lblProductVersion.Text = My.Application.Info.Version.ToString

    'Date
    lblDate.Text = Date.Now.ToShortDateString

  End Sub
End Class
