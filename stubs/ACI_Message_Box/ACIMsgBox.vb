' Stands in for ACI_Message_Box (branded message and input boxes): a modal box with the caller's text, title and
' button captions.
Namespace ACI_Message_Box

    Public Class ACIMsgBox
        Public Enum CompanyList
            ACI
            DRJ
            Ingersoll_Rand_DRFD
            DresserRand
            ECC
            Hanwha
            Arroyo
            GE_Superior
            Secoh_Compressor
            Gardner_Denver
            CAC
            Shimadzu
            Mayekawa
            Neuman_Esser
            Thyssenkrupp
        End Enum

        Public Shared Property Company As CompanyList

        Public Shared Sub SetCompany(company As CompanyList)
            ACIMsgBox.Company = company
        End Sub

        Public Function Display(prompt As String, Optional buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional title As String = "",
                                Optional button1Text As String = "", Optional button2Text As String = "", Optional button3Text As String = "",
                                Optional image As Image = Nothing, Optional extra As Object = Nothing) As MsgBoxResult
            Dim results = If((buttons And 7) = MsgBoxStyle.YesNo,
                             {MsgBoxResult.Yes, MsgBoxResult.No, MsgBoxResult.No},
                             {MsgBoxResult.Ok, MsgBoxResult.Ok, MsgBoxResult.Ok})
            Dim captions = {button1Text, button2Text, button3Text}
            If String.Join("", captions) = "" Then captions(1) = If((buttons And 7) = MsgBoxStyle.YesNo, "No", "OK")
            If (buttons And 7) = MsgBoxStyle.YesNo AndAlso button1Text = "" Then captions(0) = "Yes"
            Dim pressed = BoxForm.Ask(prompt, title, captions, image, Nothing)
            Return If(pressed < 0, results(If((buttons And 7) = MsgBoxStyle.YesNo, 1, 0)), results(pressed))
        End Function
    End Class

    Public Class ACIInputBox
        Public Function Display(prompt As String, title As String, okText As String, defaultText As String,
                                Optional image As Image = Nothing, Optional extra As Object = Nothing, Optional password As Boolean = False) As String
            Dim input As New TextBox With {.Text = If(defaultText, ""), .UseSystemPasswordChar = password}
            Return If(BoxForm.Ask(prompt, title, {"", If(okText = "", "OK", okText), ""}, image, input) = 1, input.Text, "")
        End Function
    End Class

    Friend Class BoxForm
        Inherits Form

        Friend Shared Function Ask(prompt As String, title As String, captions As String(), image As Image, input As TextBox) As Integer
            Using f As New BoxForm
                f.Text = title
                f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.StartPosition = FormStartPosition.CenterParent
                f.MinimizeBox = False
                f.MaximizeBox = False
                f.ShowInTaskbar = False
                f.AutoSize = True
                f.AutoSizeMode = AutoSizeMode.GrowAndShrink
                Dim layout As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Padding = New Padding(12)}
                If image IsNot Nothing Then layout.Controls.Add(New PictureBox With {.Image = image, .SizeMode = PictureBoxSizeMode.AutoSize}, 0, 0)
                layout.Controls.Add(New Label With {.Text = prompt, .AutoSize = True, .MaximumSize = New Size(480, 0), .Margin = New Padding(3, 3, 3, 12)}, 1, 0)
                If input IsNot Nothing Then
                    input.Width = 300
                    layout.Controls.Add(input, 1, 1)
                End If
                Dim bar As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill}
                For i = captions.Length - 1 To 0 Step -1
                    If captions(i) = "" Then Continue For
                    Dim b As New Button With {.Text = captions(i), .Tag = i, .AutoSize = True, .MinimumSize = New Size(80, 0)}
                    AddHandler b.Click, Sub(s, e)
                                            f.Tag = CInt(DirectCast(s, Button).Tag)
                                            f.Close()
                                        End Sub
                    bar.Controls.Add(b)
                    If f.AcceptButton Is Nothing OrElse i < CInt(DirectCast(f.AcceptButton, Button).Tag) Then f.AcceptButton = b
                Next
                layout.Controls.Add(bar, 1, 2)
                f.Controls.Add(layout)
                f.Tag = -1
                f.ShowDialog()
                Return CInt(f.Tag)
            End Using
        End Function
    End Class

End Namespace
