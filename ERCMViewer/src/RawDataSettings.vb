Imports System.Math
Imports ACI_Message_Box

''' <summary>
''' Rod loads of one throw over a crank revolution: gas, inertia and combined load in lbf
''' (compression positive), the combined rod-load ratings and the pin-reversal points. The sibling
''' of CrankAnalysisForm; RawDataOptionsForm2 sets its raw-data options.
''' </summary>
Public Class RawDataSettings
    Inherits Form

    ''' <summary>
    ''' Load step shown in the info panel and in the raw-data header; the loads themselves are
    ''' computed for PlotHelpers.SelectedLoadStep, not for this value.
    ''' </summary>
    Public StepNum As Integer
    ''' <summary>The throw shown.</summary>
    Public CurrentCurvePoint As Long
    ''' <summary>
    ''' Reset to False before the options dialog opens; the raw-data export goes ahead only if it is
    ''' True once that dialog closes.
    ''' </summary>
    Public Accepted As Boolean
    ''' <summary>0 combined, 1 gas, 2 inertia, 3 all three.</summary>
    Public CurveData As Integer
    ''' <summary>0, 1, 2 for 1°, 5°, 10° rows.</summary>
    Public AngleIncrement As Integer
    ''' <summary>
    ''' When True, the raw-data text starts with throw, load step, speed and a column-title row.
    ''' </summary>
    Public IncludeHeader As Boolean

    ''' <summary>
    ''' Indexed by whole crank degree from 0 to 360 inclusive (361 entries), so each curve ends at
    ''' 360°.
    ''' </summary>
    Private ReadOnly gasLoad(360) As Single
    Private ReadOnly inertiaLoad(360) As Single
    Private ReadOnly pbCurves As New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.White}
    Private ReadOnly nudThrow As New NumericUpDown With {.Minimum = 1, .Width = 50}
    ''' <summary>
    ''' Each box's index is the curve number RodLoad takes (0 combined, 1 gas, 2 inertia), and its
    ''' ForeColor is the pen colour for that curve.
    ''' </summary>
    Private ReadOnly chkLoads() As CheckBox = {
        New CheckBox With {.Text = "Combined load", .Checked = True, .ForeColor = Color.Red, .AutoSize = True},
        New CheckBox With {.Text = "Gas load", .Checked = True, .ForeColor = Color.Blue, .AutoSize = True},
        New CheckBox With {.Text = "Inertia load", .Checked = True, .ForeColor = Color.Green, .AutoSize = True}}
    Private ReadOnly lblInfo As New Label With {.AutoSize = True}
    Private WithEvents PrintDocument1 As New Drawing.Printing.PrintDocument
    Private printImage As Bitmap

    Public Sub New()
        Dim menu As New MenuStrip
        menu.Items.Add("Copy Graph", Nothing, AddressOf HandleCopyClick)
        menu.Items.Add("Print", Nothing, AddressOf HandlePrintClick)
        menu.Items.Add("Raw Data", Nothing, AddressOf HandleRawDataClick)
        Dim side As New FlowLayoutPanel With {.Dock = DockStyle.Left, .Width = 190, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(6)}
        side.Controls.Add(New Label With {.Text = "Throw:", .AutoSize = True})
        side.Controls.Add(nudThrow)
        side.Controls.AddRange(chkLoads)
        side.Controls.Add(lblInfo)
        ' The filled picture box is added first so that the menu and side panel, added later, dock
        ' first and the graph takes the space left over.
        Controls.Add(pbCurves)
        Controls.Add(side)
        Controls.Add(menu)
        MainMenuStrip = menu
        Text = "Rod Loads and Pin Reversal"
        ClientSize = New Size(900, 520)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Maximum is set before Value so the clamp below uses the real throw count; a count of 0
        ' still leaves throw 1.
        nudThrow.Maximum = Max(1, PlotHelpers.Kernel.NumberOfThrows)
        nudThrow.Value = Min(Max(CurrentCurvePoint, 1), nudThrow.Maximum)
        ' Handlers are attached only after this first load, so setting Value above raises no extra
        ' ValueChanged; VB's relaxed delegates let the parameterless LoadThrow and DrawLoads
        ' handle these events.
        LoadThrow()
        AddHandler nudThrow.ValueChanged, AddressOf LoadThrow
        For Each chk As CheckBox In chkLoads
            AddHandler chk.CheckedChanged, AddressOf DrawLoads
        Next
        AddHandler pbCurves.Resize, AddressOf DrawLoads
    End Sub

    ''' <summary>
    ''' Gas load from the throw's head-end and crank-end pressures over their piston areas; inertia
    ''' load -m·r·ω²(cos θ + r/L·cos 2θ) from the reciprocating mass.
    ''' </summary>
    Private Sub LoadThrow()
        ' Writing the throw back to CurrentCurvePoint keeps it in step with the spinner.
        Dim t As Integer = CInt(nudThrow.Value)
        Dim pHE, pCE As Single
        CurrentCurvePoint = t
        With PlotHelpers.Kernel
            ' The value read is used as the head-end cylinder index; zero falls back to the throw
            ' number, and a zero crank-end index falls back to the head-end cylinder.
            Dim heCyl As Integer = CInt(.ThrowInfo(t, 128))
            If heCyl = 0 Then heCyl = t
            Dim ceCyl As Integer = CInt(.ThrowInfo(t, 133))
            If ceCyl = 0 Then ceCyl = heCyl
            ' Annulus area π/4·(a²−b²) from columns 18 and 19, e.g. 10 and 2 give π/4·96 ≈ 75.4;
            ' an end whose column 18 is not positive gets area 0 and adds no load.
            Dim areaHE As Double = If(.HECylinderInfo(heCyl, 18) > 0, PI / 4 * (.HECylinderInfo(heCyl, 18) ^ 2 - .HECylinderInfo(heCyl, 19) ^ 2), 0)
            Dim areaCE As Double = If(.CECylinderInfo(ceCyl, 18) > 0, PI / 4 * (.CECylinderInfo(ceCyl, 18) ^ 2 - .CECylinderInfo(ceCyl, 19) ^ 2), 0)

            ' The throw and cylinder must be selected and the point calculated before
            ' RetrievePVData returns that cylinder's 361 pressure pairs.
            .ACI_SetThrowToGraph(t)
            .ACI_SetCylinderToGraph(heCyl)
            .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)
            For n As Integer = 0 To 360
                .RetrievePVData(n, pHE, pCE)
                ' Head-end pressure pushes positive; if both ends share one cylinder the crank end
                ' is subtracted in this same pass, otherwise it is left to the second pass.
                gasLoad(n) = CSng(pHE * areaHE - If(ceCyl = heCyl, pCE * areaCE, 0))
            Next
            ' A separate crank-end cylinder is calculated on its own, and only its crank-end
            ' pressure is taken from it.
            If ceCyl <> heCyl Then
                .ACI_SetCylinderToGraph(ceCyl)
                .ACI_CalcSinglePoint(PlotHelpers.SelectedLoadStep, True, True)
                For n As Integer = 0 To 360
                    .RetrievePVData(n, pHE, pCE)
                    gasLoad(n) -= CSng(pCE * areaCE)
                Next
            End If
            .ACI_SetCylinderToGraph(-1)

            ' −m·r·ω²(cos θ + r/L·cos 2θ), with m = weight/32.174 and r/12. E.g. 100 lb, 6 stroke,
            ' 12 rod, 600 rpm: r = 3, ω ≈ 62.83, r/L = 0.25, and at θ = 0 the load is about −3,835
            ' lbf.
            Dim crankRadius As Double = .ACI_FrameStroke / 2
            Dim omega As Double = .ACI_CurrentRPM * 2 * PI / 60
            ' A rod length that is not positive gives a ratio of 0, leaving the pure cosine term.
            Dim rodRatio As Double = If(.ACI_FrameConnRodLength > 0, crankRadius / .ACI_FrameConnRodLength, 0)
            For n As Integer = 0 To 360
                Dim theta As Double = (n + .ACI_CrankAngleOffset()) * PI / 180
                inertiaLoad(n) = CSng(-.ThrowInfo(t, 23) / 32.174 * crankRadius / 12 * omega ^ 2 * (Cos(theta) + rodRatio * Cos(2 * theta)))
            Next
        End With
        DrawLoads()
    End Sub

    ''' <summary>
    ''' Any curve number other than 1 or 2 yields the combined load; angle must lie in 0..360.
    ''' </summary>
    Private Function RodLoad(curve As Integer, angle As Integer) As Single
        Select Case curve
            Case 1 : Return gasLoad(angle)
            Case 2 : Return inertiaLoad(angle)
            Case Else : Return gasLoad(angle) + inertiaLoad(angle)
        End Select
    End Function

    ''' <summary>Crank angles where the combined load changes sign, found between whole degrees.</summary>
    Private Function PinReversals() As List(Of Single)
        ' Linear interpolation between neighbouring degrees: 200 at 89° and −100 at 90° gives 89 +
        ' 200/300 ≈ 89.67°. A load that ends exactly at zero gives the later degree, and a zero
        ' start is skipped because the step before already counted it.
        Dim angles As New List(Of Single)
        For n As Integer = 1 To 360
            Dim a As Single = RodLoad(0, n - 1), b As Single = RodLoad(0, n)
            If (a > 0 And b <= 0) Or (a < 0 And b >= 0) Then angles.Add(n - 1 + a / (a - b))
        Next
        Return angles
    End Function

    Private Sub DrawLoads()
        ' Too small a picture box, e.g. a minimised form, leaves the previous image in place
        ' rather than drawing a cramped or zero-sized bitmap.
        If pbCurves.Width < 100 Or pbCurves.Height < 80 Then Exit Sub
        Dim t As Integer = CInt(nudThrow.Value)
        Dim ratingComp As Single = PlotHelpers.Kernel.ThrowInfo(t, 15)
        Dim ratingTens As Single = PlotHelpers.Kernel.ThrowInfo(t, 16)
        ' The axis always spans at least ±1000 lbf and both ratings, widened by every checked
        ' curve.
        Dim yMax As Single = Max(1000, ratingComp), yMin As Single = Min(-1000, -ratingTens)
        For c As Integer = 0 To 2
            For n As Integer = 0 To 360
                If chkLoads(c).Checked Then
                    yMax = Max(yMax, RodLoad(c, n))
                    yMin = Min(yMin, RodLoad(c, n))
                End If
            Next
        Next
        ' The 5% margins: for 1000 to −1000, yMax becomes 1100 and yMin then uses that widened
        ' span, giving −1105.
        yMax += (yMax - yMin) * 0.05F
        yMin -= (yMax - yMin) * 0.05F

        Dim bmp As New Bitmap(pbCurves.Width, pbCurves.Height)
        ' Plot margins are 80 left, 28 top, 20 right and 42 bottom pixels.
        Dim area As New RectangleF(80, 28, bmp.Width - 100, bmp.Height - 70)
        ' Maps 0–360° across the width and flips load so yMax is at the top, e.g. load 0 in a
        ' 1100/−1105 range sits about halfway down.
        Dim toPoint = Function(angle As Single, load As Single) New PointF(area.Left + angle / 360 * area.Width, area.Top + (yMax - load) / (yMax - yMin) * area.Height)
        Using g As Graphics = Graphics.FromImage(bmp), dashPen As New Pen(Color.DarkOrange, 1) With {.DashStyle = Drawing2D.DashStyle.Dash}
            g.Clear(Color.White)
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            ' Nine grid lines each way: vertical ones every 45°, horizontal ones labelled at
            ' eighths of the load range.
            For i As Integer = 0 To 8
                Dim x As Single = area.Left + i * area.Width / 8
                Dim y As Single = area.Bottom - i * area.Height / 8
                g.DrawLine(Pens.LightGray, x, area.Top, x, area.Bottom)
                g.DrawLine(Pens.LightGray, area.Left, y, area.Right, y)
                g.DrawString(i * 45 & "°", Font, Brushes.Black, x - 10, area.Bottom + 4)
                g.DrawString(Format(yMin + i * (yMax - yMin) / 8, "#,##0"), Font, Brushes.Black, 2, y - 7)
            Next
            g.DrawString("Crank Angle (deg)", Font, Brushes.Black, area.Left + area.Width / 2 - 50, area.Bottom + 22)
            g.DrawString("Rod Load (lbf), compression positive", Font, Brushes.Black, area.Left, 2)
            g.DrawLine(Pens.Black, toPoint(0, 0), toPoint(360, 0))
            If ratingComp > 0 Then g.DrawLine(dashPen, toPoint(0, ratingComp), toPoint(360, ratingComp))
            If ratingTens > 0 Then g.DrawLine(dashPen, toPoint(0, -ratingTens), toPoint(360, -ratingTens))
            ' Drawn from inertia to combined so the combined curve ends up on top.
            For c As Integer = 2 To 0 Step -1
                If chkLoads(c).Checked Then
                    Dim points(360) As PointF
                    For n As Integer = 0 To 360
                        points(n) = toPoint(n, RodLoad(c, n))
                    Next
                    Using curvePen As New Pen(chkLoads(c).ForeColor, 2)
                        g.DrawLines(curvePen, points)
                    End Using
                End If
            Next
            For Each angle As Single In PinReversals()
                g.DrawLine(Pens.Purple, toPoint(angle, yMax), toPoint(angle, yMin))
                g.DrawString(Format(angle, "0.0") & "°", Font, Brushes.Purple, toPoint(angle, yMax))
            Next
        End Using
        ' The old bitmap is disposed only after the picture box holds the new one, so it is never
        ' shown after disposal.
        Dim oldImage As Image = pbCurves.Image
        pbCurves.Image = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

        Dim reversals As List(Of Single) = PinReversals()
        ' The maxima use the combined curve whether or not its box is checked; tension is shown as
        ' a positive number.
        lblInfo.Text = "Load Step: " & StepNum & vbCrLf & "Throw: #" & t & vbCrLf & vbCrLf &
            "Max combined compression:" & vbCrLf & Format(Enumerable.Range(0, 361).Max(Function(n) RodLoad(0, n)), "#,##0") & " lbf" & vbCrLf &
            "Max combined tension:" & vbCrLf & Format(-Enumerable.Range(0, 361).Min(Function(n) RodLoad(0, n)), "#,##0") & " lbf" & vbCrLf & vbCrLf &
            If(reversals.Count = 0, "No pin reversal", "Pin reversal at:" & vbCrLf & String.Join(", ", reversals.Select(Function(a) Format(a, "0.0") & "°")))
    End Sub

    ''' <summary>Copy, Print and Raw Data share the file's print permission; a refusal is told to the user.</summary>
    Private Function PrintAllowed() As Boolean
        ' Copy, Print and Raw Data each stop here first when printing is not allowed.
        If PlotHelpers.Kernel.ACI_AllowPrint() Then Return True
        Call New ACIMsgBox().Display("This eRCM Viewer file prohibits printing of performance items.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
        Return False
    End Function

    Private Sub HandleCopyClick(sender As Object, e As EventArgs)
        Dim objAnswer As New ACIMsgBox
        If Not PrintAllowed() Then Exit Sub
        System.Windows.Forms.Clipboard.SetImage(PlotHelpers.CaptureControl(Me))
        objAnswer.Display(PlotHelpers.LocalizedText.GetString("sPlotImgInClip"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub

    Private Sub HandlePrintClick(sender As Object, e As EventArgs)
        If Not PrintAllowed() Then Exit Sub
        Using dlg As New PrintDialog With {.Document = PrintDocument1}
            If dlg.ShowDialog() = DialogResult.OK Then
                ' printImage is captured before Print because HandlePrintPage draws it; the page
                ' handler never sets HasMorePages, so one page is printed.
                printImage = PlotHelpers.CaptureControl(Me)
                PrintDocument1.DefaultPageSettings.Landscape = True
                PrintDocument1.DefaultPageSettings.Margins = New Drawing.Printing.Margins(20, 20, 20, 20)
                PrintDocument1.Print()
            End If
        End Using
    End Sub

    Private Sub HandlePrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(printImage, 0, 0)
    End Sub

    Private Sub HandleRawDataClick(sender As Object, e As EventArgs)
        If Not PrintAllowed() Then Exit Sub
        Accepted = False
        ' The options form gets this form itself, through which the chosen options and Accepted
        ' are read back.
        Dim optionsForm As New RawDataOptionsForm2 With {.Options = Me}
        optionsForm.ShowDialog(Me)
        If Not Accepted Then Exit Sub

        Dim names() As String = {"Combined Load (lbf)", "Gas Load (lbf)", "Inertia Load (lbf)"}
        ' Choice 3 exports all three curves in combined, gas, inertia column order; any other
        ' value exports only that curve.
        Dim curves() As Integer = If(CurveData = 3, {0, 1, 2}, {CurveData})
        Dim rawData As New System.Text.StringBuilder
        If IncludeHeader Then
            rawData.AppendLine("Header:")
            rawData.AppendLine("Throw No.:" & vbTab & nudThrow.Value)
            rawData.AppendLine("Load Step:" & vbTab & StepNum)
            rawData.AppendLine("Speed:" & vbTab & Format(PlotHelpers.Kernel.ACI_CurrentRPM, "###0") & vbTab & "rpm")
            rawData.AppendLine()
            rawData.AppendLine("Crank Angle (deg)" & String.Concat(curves.Select(Function(c) vbTab & names(c))))
        End If
        ' Option 0 steps 1°, 1 steps 5°, any other 10°; rows run 0 to 359, so 5° gives 72 rows and
        ' the 360 entry is never exported.
        For n As Integer = 0 To 359 Step If(AngleIncrement = 0, 1, If(AngleIncrement = 1, 5, 10))
            ' A fresh local per pass gives the lambda its own angle rather than the loop variable.
            Dim angle As Integer = n
            rawData.AppendLine(n & String.Concat(curves.Select(Function(c) vbTab & Format(RodLoad(c, angle), "####0.00"))))
        Next
        ' The export is tab-separated text placed on the clipboard, replacing its contents.
        System.Windows.Forms.Clipboard.SetText(rawData.ToString())
        Call New ACIMsgBox().Display(PlotHelpers.LocalizedText.GetString("sDataInClip"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub
End Class
