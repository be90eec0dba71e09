Imports System.IO

Public Class AboutForm
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The publish date is the running assembly file's last write time, with the month
        ' abbreviated in the current culture.
        Dim modifiedDate As String = File.GetLastWriteTime(Reflection.Assembly.GetExecutingAssembly.Location).ToString("yyyy-MMM-dd")

        lblVersion.Text = "Version: " & My.Application.Info.Version.ToString
        lblPublishDate.Text = "Publish Date: " & modifiedDate

        lblCopyright.Text = My.Application.Info.Copyright
        lblACIKernelVers.Text = "ACI Kernel Version: " & PlotHelpers.Kernel.KernelVersion()

    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As MouseEventArgs) _
            Handles PictureBox1.MouseClick, lblVersion.MouseClick, lblPublishDate.MouseClick,
                    lblCopyright.MouseClick, Me.MouseClick, PictureBox2.MouseClick, lblACIKernelVers.MouseClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' This overload of CloseForm is told apart from the mouse handler by its KeyEventArgs
    ''' parameter.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Me.Close()
    End Sub


End Class
