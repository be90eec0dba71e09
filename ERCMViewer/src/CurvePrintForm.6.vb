' Builds a load-steps report from an RTF template and passes it to the report engine, copies the
' print panel to the clipboard, shows printing help, and rebuilds the drawing surface when the
' form changes size. The report path reads the template, fills its placeholders, writes a
' temporary .rtf file, converts it and then deletes it. The two resize handlers use the three
' fields below to skip redundant redraws. Each one disposes the old _graphics and _bitmap, makes
' new ones at the picture box's current size, and calls RenderCurves to draw into them.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO

Partial Public Class CurvePrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Width and height at the last redraw by RedrawOnResize, so a ResizeEnd after a plain move of
    ''' the window does not rebuild the bitmap.
    ''' </summary>
    Dim _lastHeight As Integer
    Dim _lastWidth As Integer
    ''' <summary>
    ''' Window state at the last redraw by RedrawOnWindowStateChange; it starts as Normal, the
    ''' enum's zero value.
    ''' </summary>
    Dim _lastWindowState As FormWindowState


    ''' <summary>
    ''' Exits early with a message box if the template is missing or cannot be read; in the
    ''' read-failure case it first restores the cursor.
    ''' </summary>
    Private Sub ExportLoadStepsReport()
        Dim Result As New ACI_Message_Box.ACIMsgBox()

        Dim idx As Integer

        Dim sReturn As String
        Dim sLoadSteps As String


        Dim sTemp As String

        Dim FinalOutput As Image

        ' This check runs before the wait cursor is set, so exiting here needs no cursor reset.
        If File.Exists(PlotHelpers.ProgramFolder & "LSRptTemplate.rtf") = False Then
            Result.Display(PlotHelpers.LocalizedText.GetString("sMissingRptTemplate") & vbNewLine & PlotHelpers.ProgramFolder & "LSRptTemplate.rtf",
                           MsgBoxStyle.OkOnly,
                           "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", FinalOutput, Nothing)

            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Try
            Using sr As New StreamReader(File.Open(PlotHelpers.ProgramFolder & "LSRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                sReturn = sr.ReadToEnd()
            End Using
        Catch ex As Exception
            Result.Display("Cannot find or open the file " & PlotHelpers.ProgramFolder & "LSRptTemplate.rtf",
                           MsgBoxStyle.OkOnly,
                           "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", FinalOutput, Nothing)
            Cursor = Cursors.Default
            Exit Sub
        End Try


        'Replace the fields that don't change per load set

        sReturn = sReturn.Replace("[VIEWERFILE]", Strings.Left(Path.GetFileName(PlotHelpers.CurrentFileName), 24))
        ' The date and time come from two separate Date.Now calls.
        sReturn = sReturn.Replace("[DATE]", Date.Now.ToString("yyyy-MMM-dd"))
        sReturn = sReturn.Replace("[TIME]", Date.Now.ToString("h:mm tt"))

        'Get the load step definitions
        sLoadSteps = ""
        ' Each entry is followed by the RTF "\line " control word, so every load step starts on
        ' its own line in the report; an empty list replaces [LSDEF] with nothing.
        For idx = 0 To MainForm.lstLoadSteps.Items.Count - 1
            sLoadSteps = sLoadSteps & MainForm.lstLoadSteps.Items(idx).ToString & "\line "
        Next
        sReturn = sReturn.Replace("[LSDEF]", sLoadSteps)

        sReturn = sReturn.Replace("[ACILOGO]", PlotHelpers.ReportLogo)


        Try
            ' GetTempFileName creates a zero-length file to reserve a unique name. Its base name
            ' is reused with an .rtf extension in the temp folder, and the reserved file is
            ' deleted.
            sLoadSteps = Path.GetTempFileName()      'Gets a unique name (That is zero length)
            sTemp = Path.GetFileNameWithoutExtension(sLoadSteps)
            File.Delete(sLoadSteps)
            sTemp = sTemp & ".rtf"
            sTemp = Path.GetTempPath() & sTemp
            ' OpenOrCreate does not truncate, but the name was just made unique, so the file
            ' starts out empty.
            Using sw As New StreamWriter(File.Open(sTemp, FileMode.OpenOrCreate, FileAccess.Write))
                sw.WriteLine(sReturn)
            End Using

            PlotHelpers.RpnEngine.RpsConvertFile(sTemp, _convertOptions)

            File.Delete(sTemp)
            Cursor = Cursors.Default
        Catch ex As Exception

            Result = New ACI_Message_Box.ACIMsgBox()

            Result.Display(PlotHelpers.LocalizedText.GetString("sRptGenFail") & vbNewLine & ex.Message,
                           MsgBoxStyle.OkOnly,
                           "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", FinalOutput, Nothing)
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub CopyGraphClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScreenShot.Click
        Dim Result As ACI_Message_Box.ACIMsgBox

        Result = New ACI_Message_Box.ACIMsgBox()
        ' Lets pending paint messages run before the panel is captured, so the clipboard image
        ' matches what is on screen.
        Application.DoEvents()
        System.Windows.Forms.Clipboard.SetImage(PlotHelpers.CaptureControl(pnlPrintArea))

        Result.Display("Graph copied to Clipboard.",
                       MsgBoxStyle.OkOnly,
                       "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub

    Private Sub ShowPrintHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpMenuItem.Click
        Dim Result As ACI_Message_Box.ACIMsgBox

        Dim Msg As String

        Result = New ACI_Message_Box.ACIMsgBox()
        Msg = "Printing will print the preview window exactly as it appears on screen." & vbNewLine
        Msg = Msg & "You may adjust the size of the Print Preview window as you desire." & vbNewLine
        Msg = Msg & "Click Options->Settings for additional graph settings." & vbNewLine
        Msg = Msg & "Click File->Export Raw Data to generate a file with just the raw data used to create the graph." & vbNewLine

        Result.Display(Msg, MsgBoxStyle.OkOnly,
                       "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)

    End Sub
#Region "Resizing"
    ''' <summary>
    ''' ResizeEnd fires once when a drag ends. A Bitmap's size is fixed, so after WindowResizer
    ''' rescales the controls a new bitmap is made at pbCurves' new size.
    ''' </summary>
    Private Sub RedrawOnResize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        If AutoSize = False Then
            If Me.Width <> _lastWidth Or Me.Height <> _lastHeight Then
                _lastWidth = Me.Width
                _lastHeight = Me.Height
                WindowResizer.ResizeForm(Me, 0)


                ' The Graphics is disposed before the bitmap it draws on.
                If _graphics IsNot Nothing Then _graphics.Dispose()
                If _bitmap IsNot Nothing Then _bitmap.Dispose()
                _bitmap = New Bitmap(pbCurves.Width, pbCurves.Height)
                pbCurves.Image = _bitmap

                _graphics = Graphics.FromImage(_bitmap)

                _graphics.SmoothingMode = SmoothingMode.HighQuality
                _graphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                _graphics.CompositingQuality = CompositingQuality.HighQuality

                RenderCurves(_graphics, _axisPen, 1)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reacts only when WindowState changes, for example on maximize or restore. A minimized state
    ''' is neither drawn nor recorded, so going Maximized, then Minimized, then Maximized again does
    ''' not redraw.
    ''' </summary>
    Private Sub RedrawOnWindowStateChange(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If AutoSize = False Then
            If _lastWindowState <> Me.WindowState And Not Me.WindowState = FormWindowState.Minimized Then
                _lastWindowState = Me.WindowState

                WindowResizer.ResizeForm(Me, 0)

                If _graphics IsNot Nothing Then _graphics.Dispose()
                If _bitmap IsNot Nothing Then _bitmap.Dispose()
                _bitmap = New Bitmap(pbCurves.Width, pbCurves.Height)
                pbCurves.Image = _bitmap

                _graphics = Graphics.FromImage(_bitmap)

                ' Unlike RedrawOnResize, this handler clears the new bitmap to white before
                ' rendering.
                _graphics.Clear(Color.White)

                _graphics.SmoothingMode = SmoothingMode.HighQuality
                _graphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
                _graphics.CompositingQuality = CompositingQuality.HighQuality

                RenderCurves(_graphics, _axisPen, 1)
            End If
        End If
    End Sub
#End Region
End Class
