' Turns pasted fixed-width text into a batch PDF report, with one page per case. The parse step
' fills shared arrays on MainForm and counts the cases in MainForm.PageCount. The render step
' applies each case to MainForm's controls and PlotHelpers.Kernel, then has
' MainForm.GenerateReport write a temporary PDF. The temporary files are then copied or merged
' into the chosen file and deleted. Escape sets a flag that is polled after each page.
Imports System.IO

Public Class CaseReportForm
    ''' <summary>
    ''' Set by the Escape key handler, cleared at the start of each run, and checked after each page
    ''' renders, so a cancel takes effect between pages.
    ''' </summary>
    Private cancelRequested As Boolean = False

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub cmdGenReport_Click(sender As Object, e As EventArgs) Handles cmdGenReport.Click
        Dim i As Integer
        Dim pos As Integer

        ' Slots 1 to PageCount hold the temporary PDF paths in page order; slot 0 stays unused.
        Dim strPDFFullNames(100) As String             '// Declare to store temp file eas created"
        '// PDF file names" 

        If Me.TextBox1.Text <> "" Then

            If Me.SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                cancelRequested = False
                pos = 0
                ' The shared arrays are rebuilt on every run. PageCount is incremented before each
                ' store, so cases occupy indices 1 to 100 and index 0 stays empty. Spectra rows 1
                ' to 6 follow the stage count.
                MainForm.PageCount = 0
                MainForm.Indices = New Integer(100) {}
                MainForm.Amplitudes = New Single(100) {}
                MainForm.Phases = New Single(100) {}
                MainForm.Counts = New Integer(100) {}
                MainForm.Spectra = New Single(6, 100) {}
                MainForm.Weights = New Single(100) {}


                Dim tempFileName As String

                Try
                    ' Pass 0 skips the first line as a header. Each later pass reads one record
                    ' only while a line break still follows pos, so the last record needs a
                    ' trailing line break. At most 100 records are read.
                    For i = 0 To 100
                        If i = 0 Then
                            pos = Me.TextBox1.Text.IndexOf(vbNewLine & "", pos) + 2
                        Else
                            If Me.TextBox1.Text.IndexOf(vbNewLine & "", pos) <> 0 - 1 Then
                                MainForm.PageCount = MainForm.PageCount + 1
                                ' A record is a 3-character load-step index followed by
                                ' 9-character numeric fields. With NumberOfStages = 2 a line is 3
                                ' + 6 × 9 = 57 characters: amplitude, phase, count, spectrum 1,
                                ' weight, spectrum 2.
                                MainForm.Indices(MainForm.PageCount) = CInt(Me.TextBox1.Text.Substring(pos, 3))
                                pos = pos + 3
                                MainForm.Amplitudes(MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                pos = pos + 9
                                MainForm.Phases(MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                pos = pos + 9
                                MainForm.Counts(MainForm.PageCount) = CInt(Me.TextBox1.Text.Substring(pos, 9))
                                pos = pos + 9
                                MainForm.Spectra(1, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                pos = pos + 9
                                MainForm.Weights(MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                pos = pos + 9
                                If PlotHelpers.Kernel.NumberOfStages > 1 Then
                                    MainForm.Spectra(2, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                    pos = pos + 9
                                End If
                                If PlotHelpers.Kernel.NumberOfStages > 2 Then
                                    MainForm.Spectra(3, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                    pos = pos + 9
                                End If

                                If PlotHelpers.Kernel.NumberOfStages > 3 Then
                                    MainForm.Spectra(4, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                    pos = pos + 9
                                End If
                                If PlotHelpers.Kernel.NumberOfStages > 4 Then
                                    MainForm.Spectra(5, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                    pos = pos + 9
                                End If
                                If PlotHelpers.Kernel.NumberOfStages > 5 Then
                                    MainForm.Spectra(6, MainForm.PageCount) = CSng(Me.TextBox1.Text.Substring(pos, 9))
                                    pos = pos + 9
                                End If
                                ' Adding 2 steps over the CR LF pair, so pos lands on the first
                                ' character of the next record.
                                pos = Me.TextBox1.Text.IndexOf(vbNewLine & "", pos) + 2
                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' A failed CInt/CSng or a Substring past the end of the text lands here.
                    ' PageCount keeps the records parsed so far, but nothing is rendered.
                    MsgBox("An error occurred. Likely due to bad text format.")
                    Me.ProgressBar1.Visible = False
                    Me.lblMin.Visible = False
                    Me.lblMax.Visible = False
                    Exit Sub
                End Try

                Me.ProgressBar1.Minimum = 0
                ' One progress step per parsed case, and lblMax shows the total.
                Me.ProgressBar1.Maximum = MainForm.PageCount
                Me.ProgressBar1.Value = Me.ProgressBar1.Minimum
                Me.ProgressBar1.Visible = True

                Me.lblMin.Visible = True
                Me.lblMax.Text = MainForm.PageCount
                Me.lblMax.Visible = True
                Try
                    For i = 1 To MainForm.PageCount
                        Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1

                        ' The text index counts from 1, while the list index counts from 0. For
                        ' example, 3 selects list item 2.
                        MainForm.lstLoadSteps.SelectedIndex = MainForm.Indices(i) - 1
                        MainForm.ucOptCond0.ReturnValue = MainForm.Amplitudes(i)
                        MainForm.ucOptCond1.ReturnValue = MainForm.Phases(i)
                        MainForm.ucOptCond2.ReturnValue = MainForm.Counts(i)
                        MainForm.ucOptCond3.ReturnValue = MainForm.Spectra(1, i)

                        ' Only the spectrum controls for stages that exist are set, matching the
                        ' fields the parser read.
                        If PlotHelpers.Kernel.NumberOfStages > 1 Then MainForm.ucOptCond4.ReturnValue = MainForm.Spectra(2, i)
                        If PlotHelpers.Kernel.NumberOfStages > 2 Then MainForm.ucOptCond5.ReturnValue = MainForm.Spectra(3, i)
                        If PlotHelpers.Kernel.NumberOfStages > 3 Then MainForm.ucOptCond6.ReturnValue = MainForm.Spectra(4, i)
                        If PlotHelpers.Kernel.NumberOfStages > 4 Then MainForm.ucOptCond7.ReturnValue = MainForm.Spectra(5, i)
                        If PlotHelpers.Kernel.NumberOfStages > 5 Then MainForm.ucOptCond8.ReturnValue = MainForm.Spectra(6, i)

                        MainForm.ucOptCond9.ReturnValue = MainForm.Weights(i)

                        With PlotHelpers.Kernel
                            ' Weight is scaled by 0.01, so a weight of 85 becomes a rated torque
                            ' of 0.85. The maximum BHP is looked up from the count before the
                            ' speed is changed to that count.
                            .ACI_SetFrameRatedTorque(MainForm.Weights(i) * 0.01)
                            .ACI_SetFrameMaxAllowedBHP(.ACI_FindMaxAllowedBHP(MainForm.Counts(i)))
                            .ACI_ChangeSpeed(MainForm.Counts(i))
                        End With

                        ' Applies every condition as the screen does, so the maximum allowed load
                        ' shown and reported follows the case's speed.
                        MainForm.MarkVisibleOperatingConditions()

                        ' GetTempFileName creates an empty file only to obtain a unique name. That
                        ' name is reused with the "eViewer_" prefix and a .pdf extension in the
                        ' temp folder, and the placeholder is deleted.
                        tempFileName = System.IO.Path.GetTempFileName
                        strPDFFullNames(i) = System.IO.Path.GetTempPath & "eViewer_" & System.IO.Path.GetFileNameWithoutExtension(tempFileName)
                        System.IO.File.Delete(tempFileName)
                        strPDFFullNames(i) = strPDFFullNames(i) & ".pdf"
                        ' GenerateReport writes to MainForm.OutputFilePath, so this must be set
                        ' before each call.
                        MainForm.OutputFilePath = strPDFFullNames(i)


                        MainForm.GenerateReport(True)

                        ' DoEvents lets the Escape KeyDown run and set cancelRequested during the
                        ' loop. Exit Sub still passes through the Finally below, which removes the
                        ' temporary PDFs already written.
                        System.Windows.Forms.Application.DoEvents()
                        If cancelRequested Then       'cancel report generation has been clicked
                            Me.ProgressBar1.Visible = False
                            Me.lblMin.Visible = False
                            Me.lblMax.Visible = False
                            Exit Sub
                        End If
                    Next

                    Try
                        ' The target is deleted first because File.Copy below has no overwrite
                        ' flag.
                        If System.IO.File.Exists(Me.SaveFileDialog1.FileName) Then
                            System.IO.File.Delete(Me.SaveFileDialog1.FileName)
                        End If
                    Catch ex As Exception
                        Dim result As Short
                        result = MsgBox("Unable to overwrite " & Me.SaveFileDialog1.FileName & ". If it is open, please close and Retry.", MsgBoxStyle.RetryCancel, "eRCM Viewer")

                        Select Case result
                            ' Retry makes only one more attempt. If that delete also fails, the
                            ' exception escapes this Catch to the outer Catch, which reports it.
                            Case MsgBoxResult.Retry
                                If System.IO.File.Exists(Me.SaveFileDialog1.FileName) Then
                                    System.IO.File.Delete(Me.SaveFileDialog1.FileName)
                                End If
                            Case MsgBoxResult.Cancel
                                Me.ProgressBar1.Visible = False
                                Me.lblMin.Visible = False
                                Me.lblMax.Visible = False
                                Exit Sub
                        End Select
                    End Try

                    ' A single case is copied as is. Several cases are loaded in order into one
                    ' PDFTech document created on the target path, page 0 is removed, and the
                    ' document is saved.
                    If MainForm.PageCount = 1 Then
                        IO.File.Copy(strPDFFullNames(1), Me.SaveFileDialog1.FileName)
                        IO.File.Delete(strPDFFullNames(1))
                    Else
                        PlotHelpers.PdfDocument = New PDFTech.PDFDocument(Me.SaveFileDialog1.FileName)

                        For i = 1 To MainForm.PageCount
                            PlotHelpers.PdfDocument.LoadPdf(strPDFFullNames(i), "")
                        Next
                        PlotHelpers.PdfDocument.Pages.Delete(PlotHelpers.PdfDocument.Pages(0))
                        PlotHelpers.PdfDocument.Save()
                        ShellOpen(Me.SaveFileDialog1.FileName)
                    End If

                    ' The temporary files are removed here on success. The Finally repeats the
                    ' cleanup on every exit, and its Exists check skips files already gone.
                    For i = 1 To MainForm.PageCount
                        System.IO.File.Delete(strPDFFullNames(i))
                    Next
                    Me.Close()
                Catch ex As Exception
                    MsgBox("An error occurred creating report: " & ex.Message)
                Finally
                    ' Entries past the last rendered page are still Nothing, and File.Exists
                    ' returns False for them. Delete errors are swallowed so cleanup can finish.
                    For i = 1 To MainForm.PageCount
                        Try
                            If System.IO.File.Exists(strPDFFullNames(i)) Then System.IO.File.Delete(strPDFFullNames(i))
                        Catch
                        End Try
                    Next
                End Try
                ' The progress display is reset after both success and a reported error.
                Me.ProgressBar1.Value = Me.ProgressBar1.Minimum
                Me.ProgressBar1.Visible = False
                Me.lblMin.Visible = False
                Me.lblMax.Visible = False
            End If
        End If
    End Sub

    Private Sub CaseReportForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Only Escape is handled, and it sets the flag polled in the render loop.
        If e.KeyCode = Keys.Escape Then
            cancelRequested = True
        End If
    End Sub

End Class
