' Holds module-wide state and helpers for drawing charts from the shared Kernel object onto
' picture boxes. ApplyPlotScale sets a Graphics transform so later drawing can use data units, and
' its PointWidth and PointHeight outputs size single-point markers. DrawCurves walks each active
' load step's map and splits runs at MissingValue points and at the BHP limit.
' DrawPerformanceChart draws a scaled grid, flow contours, lines of equal BHP traced through
' triangulated bins with TryInterpolate, limit markers and labels; its 0% BHP pass fills the
' module-level StepRanges table that its later passes read, so that pass must come first. The
' remaining routines convert between data units and pixels, capture controls to bitmaps, shorten
' paths and push unit settings down through nested UnitConvert controls.
Imports System.Runtime.InteropServices
Imports eRCM_Kernel
Imports UnitConversion

Module PlotHelpers

    Public Structure CellGrid
        Dim ColorIndexGrid(,) As UInt32
        Dim ValueGrid(,) As Single
    End Structure

    ''' <summary>
    ''' Settings that DrawPerformanceChart reads through the module-level Options field: LineColor
    ''' colours contour lines when labels are drawn, IsStageSeries and IsRatedMark choose label
    ''' text, and ShowOutline with XValues and YValues draws a closed outline. XValues and YValues
    ''' are paired by index, so both arrays need the same bounds.
    ''' </summary>
    Public Structure CurveOptions
        Dim Title As String
        Dim Subtitle As String
        Dim SeriesId As Integer
        Dim IsVisible As Boolean
        Dim LineStyle As Integer
        Dim LineWidth As Single
        Dim MarkerSize As Single
        Dim ShowMarkers As Boolean
        Dim Threshold As Single
        Dim SortOrder As Integer
        Dim Tension As Single
        Dim LineColor As Color
        Dim IsStageSeries As Boolean
        Dim IsRatedMark As Boolean
        Dim ShowOutline As Boolean
        ''' <summary>
        ''' Paired by index with YValues; a pair where either value is -999999 is skipped by
        ''' DrawPerformanceChart, and at most eleven kept pairs fit its outline buffer.
        ''' </summary>
        Dim XValues() As Single
        Dim YValues() As Single
        Dim IsEnabled As Boolean
    End Structure

    Public Structure PerformanceData
        Dim MinTorque As Single
        Dim MaxTorque As Single
        Dim MinSpeed As Single
        Dim MaxSpeed As Single
        Dim MinPressure As Single
        Dim MaxPressure As Single
        Dim RowCount As Integer
        Dim ColumnCount As Integer
        Dim ScaleFactor As Single
        Dim Offset As Single
        Dim GridCells() As CellGrid
        Dim TorqueSeries() As Single
        Dim SpeedSeries() As Single
        Dim PowerSeries() As Single
        Dim EfficiencySeries() As Single
    End Structure

    Public Structure UnitLabels
        Dim TitleText As String
        Dim SubtitleText As String
        Dim NoteText As String
        Dim SourceText As String
        Dim LabelText As String
        Dim FormatText As String
        Dim PrefixText As String
        Dim SuffixText As String
        Dim Caption As String
        Dim DecimalPlaces As Integer
        Dim FooterText As String
        Dim HelpText As String
    End Structure

    Public Structure PlotBounds
        Dim Left As Single
        Dim Top As Single
        Dim Right As Single
        Dim Bottom As Single
        Dim Width As Single
        Dim [Step] As Single
        Dim Scale As Single
        Dim AxisOffset As Single
        Dim IsAuto As Boolean
        Dim Padding As Single
    End Structure

    Public Structure IndexRange
        Dim StartIndex As Integer
        Dim EndIndex As Integer
    End Structure

    Public Structure TextEntry
        Dim Key As String
        Dim Value As String
        Dim Order As Integer
    End Structure

    Public Structure ReportItem
        Dim Name As String
        Dim Labels As UnitLabels
    End Structure

    ''' <summary>
    ''' One label slot per 5% BHP step in DrawPerformanceChart: LabelX and LabelY are the anchor
    ''' used for drawing, possibly pulled down to yMax, while PeakX and PeakY keep the point found
    ''' before that adjustment.
    ''' </summary>
    Public Structure ChartLabel
        Dim Text As String
        Dim LabelX As Single
        Dim LabelY As Single
        Dim PeakX As Single
        Dim PeakY As Single
    End Structure

    ''' <summary>
    ''' Win32 SendMessage in its ANSI form, with the window handle and both message parameters
    ''' passed as 32-bit Integers; it returns whatever the receiving window's handler returns.
    ''' </summary>
    Public Declare Function SendMessageA Lib "user32" Alias "SendMessageA" ( _
    ByVal hWnd As Integer, _
    ByVal wMsg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' GDI BitBlt copies a width by height block of pixels from the source device context to the
    ''' destination one; dwRop selects the raster operation, the result is False when the copy
    ''' fails, and SetLastError lets Marshal.GetLastWin32Error report the reason.
    ''' </summary>
    <DllImport("GDI32.DLL", EntryPoint:="BitBlt", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, _
        ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
        ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Window message number that toggles a window's redraw flag when sent through SendMessageA.
    ''' </summary>
    Private Const WM_SETREDRAW As Integer = &HB

    ''' <summary>
    ''' Each FlagBitN equals 2 raised to N, so they combine with Or and are tested with And;
    ''' DrawPerformanceChart tests several of the same masks as literals, such as 8192 for FlagBit13
    ''' and 4194304 for FlagBit22.
    ''' </summary>
    Public Const FlagBit13 As Integer = 8192
    Public Const FlagBit29 As Integer = 536870912
    Public Const FlagBit22 As Integer = 4194304
    Public Const FlagBit4 As Integer = 16
    Public Const FlagBit5 As Integer = 32
    Public Const FlagBit14 As Integer = 16384
    Public Const FlagBit18 As Integer = 262144
    Public Const FlagBit17 As Integer = 131072
    Public Const FlagBit1 As Integer = 2
    ''' <summary>
    ''' DrawCurves and DrawPerformanceChart compare kernel values against this same number written
    ''' as a literal, and a match breaks a curve or excludes a bin corner.
    ''' </summary>
    Public Const MissingValue As Integer = -2000000000
    Public Const FlagBit16 As Integer = 65536
    Public Const FlagBit19 As Integer = 524288
    Public Const FlagBit2 As Integer = 4
    Public Const FlagBit3 As Integer = 8
    Public Const FlagBit10 As Integer = 1024
    Public Const FlagBit0 As Integer = 1
    Public Const FlagBit11 As Integer = 2048
    Public Const FlagBit12 As Integer = 4096
    Public Const FlagBit26 As Integer = 67108864
    Public Const FlagBit20 As Integer = 1048576
    Public Const FlagBit27 As Integer = 134217728

    Public Const AirMolarMass As Single = 28.96499F

    Public SelectedLoadStep As Integer

    Public CurrentFileName As String = ""

    Public LastErrorText As String

    Public Bounds As PlotBounds
    Public PlotCount As Integer
    Public Report As ReportItem
    Public IsLoaded As Boolean
    Public LabelNames() As String
    Public ScaleValues() As Single
    Public StepIndexes() As Integer
    Public RangeTable() As IndexRange

    Public GridValues(,) As Single
    ''' <summary>
    ''' Per-column row range written on the 0% pass of DrawPerformanceChart's BHP loop: column c is
    ''' scanned from StepRanges(c, 0) to StepRanges(c, 1) on every later pass of that call. The
    ''' first dimension runs 0 to 100, so the kernel may have at most 101 bins per axis.
    ''' </summary>
    Public StepRanges(100, 1) As Integer

    Public ShowGrid As Boolean
    Public ShowLabels As Boolean
    Public XAxisTitle As String
    Public LoadStepSettingsFile As String
    Public MinX As Single
    Public MaxX As Single
    Public LoadStepCount As Integer
    Public AutomationItemsOn As Boolean
    Public MinSuctionPressure As Single
    Public MaxSuctionPressure As Single
    Public MinDischargePressure As Single
    Public MaxDischargePressure As Single
    Public MinUnitSpeed As Single
    Public MaxUnitSpeed As Single
    Public AutomationPanelOpen As Boolean
    Public ProgramFolder As String

    Public UseAltUnits As Boolean
    Public PressureUnit As String

    Public TemperatureLabel As String
    Public StrokeUnit As String
    Public FlowRateUnit As String
    Public PowerUnit As String
    Public LengthUnit As String
    Public ForceUnit As String
    Public FuelRateUnit As String

    Public BasePressurePsia As Single
    Public BaseTemperatureR As Single
    Public GasBaseZ As Single
    Public GasSpecificGravity As Single
    Public GasMoleWeight As Single

    Public TotalFlow As Double
    Public TotalPower As Double

    ''' <summary>
    ''' Multiplies the kernel's maximum allowed BHP before every comparison, so values up to 0.1%
    ''' over the limit still count as within it; a limit of 1000 becomes 1001.
    ''' </summary>
    Public SafetyFactor As Single = 1.001
    Public HasData As Boolean
    Public IsDirty As Boolean

    ' Size of the marker drawn for single points
    Public PointWidth As Single
    ''' <summary>
    ''' ApplyPlotScale sets PointWidth and PointHeight to the data-unit size of one pixel, so an
    ''' ellipse drawn with them under the scaled transform covers about one pixel.
    ''' </summary>
    Public PointHeight As Single

    ''' <summary>
    ''' Read by DrawPerformanceChart: 0 draws BHP lines at percentages of rated BHP; any other value
    ''' draws the FixedBhp level on each pass and collects its segments for the clipboard, and 2
    ''' also stops after the first pass and labels with the selected load step.
    ''' </summary>
    Public ReportMode As Single
    Public FixedBhp As Single
    Public DialogAccepted As Boolean

    ''' <summary>
    ''' Line colour, label choices and outline points for DrawPerformanceChart; see CurveOptions.
    ''' </summary>
    Public Options As CurveOptions
    Public ExportFileName As String

    Public RpnEngine As SubSystems.RP.Rpn

    Public ReportLogo As String
    ''' <summary>
    ''' Looks up localized strings in the embedded resource named eRCM_Viewer.Translate of this
    ''' assembly; DrawPerformanceChart reads its clipboard prompt and button texts here.
    ''' </summary>
    Public LocalizedText As _
        Global.System.Resources.ResourceManager = _
            New Global.System.Resources.ResourceManager( _
                 "eRCM_Viewer.Translate", _
                 Global.System.Reflection.Assembly.GetExecutingAssembly)
    ''' <summary>
    ''' Shared kernel that every drawing routine here reads; DrawCurves also writes MissingValue
    ''' back into its full-map arrays, so drawing curves can change kernel data.
    ''' </summary>
    Public Kernel As eRCM_KernelControl = New eRCM_KernelControl

    Public PdfDocument As PDFTech.PDFDocument

    Public AutomationPanel As New AutomationControlForm

    ''' <summary>
    ''' Sized from the kernel's MaxNumberOfLoadSteps, giving indices 0 through that count plus one;
    ''' this relies on Kernel being created first, which its earlier declaration in the module
    ''' provides.
    ''' </summary>
    Public StepNames(Kernel.MaxNumberOfLoadSteps + 1) As String

    Public ReportTemplates(4) As Object

    Public LiveMonitor As New OpcMonitor


    ''' <summary>
    ''' Nested controls inside panels or group boxes are not searched, and with duplicate names the
    ''' earliest one in the Controls collection is returned; callers cast the Object result to the
    ''' control type they expect.
    ''' </summary>
    Public Function FindControlByName(ByVal parent As System.Windows.Forms.Control, ByVal controlName As String) As Object
        ' Locates a control with the given name directly on the parent control.
        ' Returns Nothing if not found.
        Dim child As System.Windows.Forms.Control

        For Each child In parent.Controls
            If child.Name = controlName Then
                Return child
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Splits on backslashes and replaces folder segments with ... one at a time from the second
    ''' segment onward, keeping the first segment and the file name, stopping once the joined text
    ''' fits. For C:\Program Files\Data\Reports\file.txt (38 characters) with maxLength 30, the
    ''' first replacement gives C:\...\Data\Reports\file.txt at 28 characters and the loop stops.
    ''' </summary>
    Public Function ShortenPath(ByVal fullPath As String, ByVal maxLength As Long) As String

        Dim parts() As String
        Dim result As String
        Dim index As Integer

        If Len(fullPath) <= maxLength Then
            result = fullPath
            Return result
        Else
            result = ""
            parts = Split(fullPath, "\")
            ' Runs over segments 1 to UBound - 1; if the text is still too long after every folder
            ' is replaced, that fully shortened text is returned anyway, and with fewer than three
            ' segments the loop does not run and the empty result is returned.
            For index = 1 To UBound(parts) - 1
                parts(index) = "..."
                result = Join(parts, "\")
                If Len(result) <= maxLength Then Exit For
            Next
            Return result
        End If

    End Function


    ''' <summary>
    ''' With directoryOnly the folder of fileName is returned with a trailing backslash, otherwise
    ''' only the name part: C:\x\y.dat gives C:\x\ or y.dat.
    ''' </summary>
    Public Function GetFileLocation(ByVal fileName As String, Optional ByVal directoryOnly As Boolean = False) As String
        Dim info As IO.FileInfo
        If directoryOnly Then
            info = New IO.FileInfo(fileName)
            Return info.DirectoryName & "\"
        Else
            Return IO.Path.GetFileName(fileName)
        End If

    End Function

    ''' <summary>
    ''' Maps the data area xStart..xEnd by yStart..yEnd onto plotWidth by plotHeight pixels. Both
    ''' transform calls prepend, so a point is first shifted by -xStart, -yStart and then scaled.
    ''' The pen gets the inverse scale so its width stays in pixels. With plotWidth 500 and x from 0
    ''' to 100 the scale is 5 and PointWidth becomes 0.2. A yStart larger than yEnd gives a negative
    ''' y scale, drawing larger values higher; equal start and end values divide by zero, so
    ''' DrawCurves checks its y bounds before calling.
    ''' </summary>
    Public Sub ApplyPlotScale(ByVal plotWidth As Integer, ByVal plotHeight As Integer, _
    ByVal xStart As Single, ByVal xEnd As Single, ByVal yStart As Single, _
    ByVal yEnd As Single, ByVal g As Drawing.Graphics, ByVal scalePen As Drawing.Pen)
        g.ResetTransform()
        g.ScaleTransform(plotWidth / (xEnd - xStart), _
                         plotHeight / (yEnd - yStart))
        g.TranslateTransform(-xStart, -yStart)

        scalePen.ResetTransform()
        scalePen.ScaleTransform((xEnd - xStart) / plotWidth, _
                                (yEnd - yStart) / plotHeight)
        PointWidth = (xEnd - xStart) / plotWidth
        PointHeight = (yEnd - yStart) / plotHeight
    End Sub

    ''' <summary>
    ''' Converts data coordinates to pixels inside plotBox without any Graphics transform, y growing
    ''' downward: yMax maps to row 0 and yMin to the bottom edge. In a 200-pixel-high box with yMin
    ''' 0 and yMax 100, y = 25 gives -200 / 100 * (25 - 100) = 150. DrawPerformanceChart uses it
    ''' after resetting the transform, to place text and outline lines in pixels.
    ''' </summary>
    Public Function ToPlotPoint(ByVal x As Single, ByVal y As Single, _
    ByVal yMax As Single, ByVal yMin As Single, _
    ByVal xMin As Single, ByVal xMax As Single, _
    ByVal plotBox As PictureBox) As Drawing.PointF
        Dim result As Drawing.PointF

        Dim origin As Drawing.PointF = New Drawing.PointF(0, 0)
        Dim bottomLeft As Drawing.PointF = _
           New Drawing.PointF(0, CSng(plotBox.Height))
        Dim bottomRight As Drawing.PointF = _
           New Drawing.PointF(CSng(plotBox.Width), _
                              CSng(plotBox.Height))

        Dim plotWidth As Single = bottomRight.X - bottomLeft.X
        Dim xPos As Single
        Dim range As Single
        ' A zero x or y range divides by zero here; Single division then yields infinity or NaN
        ' rather than raising an error.
        range = xMax - xMin
        xPos = plotWidth / range * _
           (x - xMin)

        ' origin.Y minus bottomLeft.Y is the negative box height, which flips the axis so larger
        ' values land nearer the top.
        Dim plotHeight As Single = origin.Y - bottomLeft.Y
        Dim yPos As Single
        range = yMax - yMin
        yPos = plotHeight / range * _
           (y - yMax)

        result = New Drawing.PointF(xPos, yPos)

        Return result

    End Function
    ''' <summary>
    ''' Same mapping as ToPlotPoint but from explicit pixel sizes instead of a PictureBox, with
    ''' offsetXPixels and offsetYPixels added after scaling so the plot area can start away from the
    ''' surface's top-left corner.
    ''' </summary>
    Public Function ToPlotPointWithOffset(ByVal x As Single, ByVal y As Single, _
        ByVal yMax As Single, ByVal yMin As Single, _
        ByVal xMin As Single, ByVal xMax As Single, _
        ByVal plotWidthPixels As Integer, ByVal plotHeightPixels As Integer, ByVal offsetYPixels As Single, _
        ByVal offsetXPixels As Single) As Drawing.PointF
        Dim result As Drawing.PointF

        Dim origin As Drawing.PointF = New Drawing.PointF(0, 0)
        Dim bottomLeft As Drawing.PointF = _
           New Drawing.PointF(0, CSng(plotHeightPixels))
        Dim bottomRight As Drawing.PointF = _
           New Drawing.PointF(CSng(plotWidthPixels), _
                              CSng(plotHeightPixels))

        Dim plotWidth As Single = bottomRight.X - bottomLeft.X
        Dim xPos As Single
        Dim range As Single
        range = xMax - xMin
        xPos = plotWidth / range * _
           (x - xMin)
        xPos += offsetXPixels

        Dim plotHeight As Single = origin.Y - bottomLeft.Y
        Dim yPos As Single
        range = yMax - yMin
        yPos = plotHeight / range * _
           (y - yMax)
        yPos += offsetYPixels

        result = New Drawing.PointF(xPos, yPos)

        Return result

    End Function

    ''' <summary>
    ''' Clears plotBox's background under an identity transform, then draws vertical and horizontal
    ''' lines every step across the whole box, including both edges; a 400-pixel width with 4
    ''' columns puts vertical lines at 0, 100, 200, 300 and 400. rows and columns must be positive,
    ''' since they divide the box size to give the step.
    ''' </summary>
    Public Sub DrawGrid(ByVal plotBox As PictureBox, ByVal g As Drawing.Graphics, ByVal gridPen As Drawing.Pen, _
    ByVal rows As Integer, ByVal columns As Integer)

        g.ResetTransform()
        g.Clear(plotBox.BackColor)

        Dim pos As Single
        Dim xStep As Single
        Dim yStep As Single

        xStep = plotBox.Width / columns
        For pos = 0 To plotBox.Width Step xStep
            g.DrawLine(gridPen, pos, 0, pos, plotBox.Height)
        Next

        yStep = plotBox.Height / rows
        For pos = 0 To plotBox.Height Step yStep
            g.DrawLine(gridPen, 0, pos, plotBox.Width, pos)
        Next

    End Sub

    ''' <summary>
    ''' Draws a major grid at width 2 and then a minor grid at the pen's original width on top of
    ''' it. Horizontal lines start one step down, so no line is drawn at y = 0, while vertical lines
    ''' include x = 0. DrawPerformanceChart passes 5 major and 50 minor divisions, so each major
    ''' cell holds ten minor cells.
    ''' </summary>
    Public Sub DrawScaledGrid(ByVal plotBox As PictureBox, ByVal g As Drawing.Graphics, ByVal gridPen As Drawing.Pen, _
    ByVal majorRows As Integer, ByVal majorColumns As Integer, ByVal minorRows As Integer, ByVal minorColumns As Integer)

        g.ResetTransform()
        g.Clear(plotBox.BackColor)

        Dim pos As Single
        Dim xStep As Single
        Dim yStep As Single

        ' The caller's width is kept so it can be put back on the shared pen for the minor lines,
        ' which also leaves the pen at that width on return.
        Dim penWidth As Integer = gridPen.Width
        'Draw the major lines first - Draw minor lines over them.
        gridPen.Width = 2

        xStep = plotBox.Width / majorColumns
        For pos = 0 To plotBox.Width Step xStep
            g.DrawLine(gridPen, pos, 0, pos, plotBox.Height)
        Next
        yStep = plotBox.Height / majorRows
        For pos = yStep To plotBox.Height Step yStep
            g.DrawLine(gridPen, 0, pos, plotBox.Width, pos)
        Next

        gridPen.Width = penWidth
        xStep = plotBox.Width / minorColumns
        For pos = 0 To plotBox.Width Step xStep
            g.DrawLine(gridPen, pos, 0, pos, plotBox.Height)
        Next

        yStep = plotBox.Height / minorRows
        For pos = yStep To plotBox.Height Step yStep
            g.DrawLine(gridPen, 0, pos, plotBox.Width, pos)
        Next

    End Sub

    ''' <summary>
    ''' Returns the parsed number, or 0 when text is empty, Nothing or not a number under the
    ''' current culture, so a failed parse cannot be told apart from a real zero.
    ''' </summary>
    Function ParseFloatOrZero(ByVal text As String) As Single
        Dim parsed As Single
        If Not Single.TryParse(text, parsed) Then
            Return 0
        Else
            Return parsed
        End If
    End Function

    ''' <summary>
    ''' DoubleBuffered is a protected Control property, so it is set through reflection with
    ''' non-public instance binding; turning it on makes the control paint through an off-screen
    ''' buffer and reduces flicker.
    ''' </summary>
    Sub SetDoubleBuffered(ByVal target As Control, ByVal enabled As Boolean)
        target.GetType _
            .GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .SetValue(target, enabled, Nothing)
    End Sub

    ''' <summary>
    ''' The highest Value a user can reach with the scroll bar itself is Maximum - LargeChange + 1;
    ''' with Maximum 100 and LargeChange 10 that is 91.
    ''' </summary>
    Function GetScrollRange(ByRef bar As ScrollBar) As Integer
        Return bar.Maximum - bar.LargeChange + 1
    End Function

    ''' <summary>
    ''' Captures target at its own size by copying from the screen. For a Form the capture starts at
    ''' the outer window corner: the border is half the width difference between window and client
    ''' area, and the title height is the height difference minus one border. With Width 816,
    ''' ClientSize.Width 800, Height 639 and ClientSize.Height 600, the border is 8, the title 31,
    ''' and the region starts at (-8, -31) in client coordinates. Other controls start at their
    ''' client origin.
    ''' </summary>
    Public Function CaptureControl(ByVal target As Control) As Bitmap

        Dim region As RectangleF
        Dim borderWidth As Integer
        Dim titleHeight As Integer

        region.Size = target.Size

        If TypeOf target Is Form Then
            borderWidth = (target.Width _
               - target.ClientSize.Width) / 2

            titleHeight = target.Height _
               - target.ClientSize.Height - borderWidth
            region.Location = New Point(0 - borderWidth, 0 - titleHeight)
        End If

        Return CaptureRegion(target, region)
    End Function
    ''' <summary>
    ''' Same as CaptureControl with a caller-chosen size; the pixels land in a bitmap of the
    ''' control's own size, so a size larger than the control is cut to that bitmap.
    ''' </summary>
    Public Function CaptureControlSized(ByVal target As Control _
        , ByVal captureWidth As Integer, ByVal captureHeight As Integer) As Bitmap

        Dim region As RectangleF
        Dim borderWidth As Integer
        Dim titleHeight As Integer

        region.Size = New Size(captureWidth, captureHeight)

        If TypeOf target Is Form Then
            borderWidth = CInt((target.Width _
               - target.ClientSize.Width) / 2)

            titleHeight = CInt(target.Height _
               - target.ClientSize.Height - borderWidth)
            region.Location = New Point(0 - borderWidth, 0 - titleHeight)
        End If

        Return CaptureRegion(target, region)
    End Function

    ''' <summary>
    ''' Translates region's corner from source's client coordinates to the screen and copies
    ''' region's size from there into a bitmap of source's size, returning a clone of it. Because
    ''' CopyFromScreen reads what is currently on screen, source must be visible, and any window
    ''' covering it is captured as well.
    ''' </summary>
    Private Function CaptureRegion(ByVal source As Control _
        , ByVal region As RectangleF) As Bitmap

        Dim sourceGraphics As Graphics
        Dim buffer As Bitmap
        Dim result As Bitmap
        Dim bufferGraphics As Graphics

        ' The control's Graphics is used only so the new bitmap takes the resolution of the
        ' control's display surface.
        sourceGraphics = source.CreateGraphics()
        buffer = New Bitmap(source.Width, source.Height, sourceGraphics)

        bufferGraphics = Graphics.FromImage(buffer)

        bufferGraphics.CopyFromScreen(source.PointToScreen(New Point(CInt(region.X), CInt(region.Y))), Point.Empty, _
            New Size(CInt(region.Width), CInt(region.Height)))

        result = CType(buffer.Clone, Bitmap)

        sourceGraphics.Dispose()
        bufferGraphics.Dispose()
        bufferGraphics.Dispose()
        Return result
    End Function

    ''' <summary>
    ''' Lists each stage's temperature from Kernel.StageInfo column 21, converted from degF to
    ''' TemperatureLabel with one decimal, or the word varies when that stage's column 3 holds
    ''' 99999. Every entry ends in a comma and the unit label follows the last one, giving for
    ''' example  - SuctTemps: Stg#1=80.0,Stg#2=varies,degF; with no stages only the prefix and the
    ''' label remain.
    ''' </summary>
    Public Function BuildSuctionTempText() As String
        Dim unitConverter As UnitConvert
        unitConverter = New UnitConvert
        Dim eRCM_kObject As eRCM_KernelControl = Kernel
        Dim stageIndex As Integer
        Dim suctionText As String
        Dim temperature As Single

        suctionText = ""

        With eRCM_kObject
            ' Stages are numbered from 1, so StageInfo's first index is read from 1 to
            ' NumberOfStages.
            For stageIndex = 1 To .NumberOfStages
                suctionText = suctionText & "Stg#" & _
                    Format(stageIndex, "0") & "="

                If Not .StageInfo(stageIndex, 3) = 99999 Then
                    temperature = unitConverter.Convert(.StageInfo(stageIndex, 21), UnitTypeEnum.TypeTemperature, "degF", TemperatureLabel)
                    suctionText = suctionText & Format(temperature, "##0.0")
                Else
                    suctionText = suctionText & "varies"
                End If
                suctionText = suctionText & ","
            Next ' stageIndex
        End With

        suctionText = suctionText & TemperatureLabel
        eRCM_kObject = Nothing

        Return " - SuctTemps: " & suctionText

    End Function

    ''' <summary>
    ''' Inverse of the data-to-pixel mapping. A Matrix built from a rectangle and three points maps
    ''' the rectangle's top-left, top-right and bottom-left corners onto those points, so here the
    ''' data range is mapped onto plotBox's client corners and the inverted matrix takes a pixel
    ''' back to data units. screenPoint is used as given, so it must already be in plotBox client
    ''' coordinates. With a 400 by 200 client area, x from 0 to 100, yTop 50 and yBottom 0, pixel
    ''' (200, 100) gives data (50, 25).
    ''' </summary>
    Public Function ToClientCoordinates(ByVal screenPoint As Point, _
   ByVal plotBox As PictureBox, _
   ByVal xLeft As Single, ByVal xRight As Single, _
   ByVal yBottom As Single, ByVal yTop As Single) As Drawing.PointF

        Dim rectLeft As Single = xLeft
        Dim rectRight As Single = xRight
        Dim rectBottom As Single = yBottom
        Dim rectTop As Single = yTop

        Dim result As Drawing.PointF

        result = Nothing
        ' 1. Create a rectangle that is the "region of interest" on the graph. This will be
        ' the "destination".
        Dim targetRegion As RectangleF
        ' Height is yBottom - yTop, negative when yTop is larger, which maps yTop to the client's
        ' top edge and flips between data y and pixel y. Equal xLeft and xRight, or equal yBottom
        ' and yTop, flatten the rectangle and the matrix cannot be inverted.
        targetRegion = New RectangleF( _
           rectLeft, _
           rectTop, _
           rectRight - rectLeft, _
           rectBottom - rectTop)

        ' 2. Create the source rectangle to be the whole graph area.
        Dim sourceCorners As PointF() = New PointF() _
           {New PointF(plotBox.ClientRectangle.Left, plotBox.ClientRectangle.Top), _
            New PointF(plotBox.ClientRectangle.Right, plotBox.ClientRectangle.Top), _
            New PointF(plotBox.ClientRectangle.Left, plotBox.ClientRectangle.Bottom)}

        ' 3. Create the inverse transformation by creating a new matrix
        Dim transform As Drawing2D.Matrix
        transform = New Drawing2D.Matrix(targetRegion, sourceCorners)
        transform.Invert()

        ' 4. Create the inverse-transformed point. We are sending one point,
        ' so the array length is one.
        Dim toTransform As PointF() = New PointF() { _
           screenPoint}

        ' 5. Apply the transformation:
        transform.TransformPoints(toTransform)

        ' 6. Get the transformed point:
        result.X = toTransform(0).X
        result.Y = toTransform(0).Y

        Return result

    End Function

    ''' <summary>
    ''' Only resumes layout suspended by DisableRedraw; painting itself is never switched off.
    ''' SuspendLayout calls nest, so each DisableRedraw needs a matching call here, and ResumeLayout
    ''' then performs any pending layout before refreshNow forces an immediate repaint.
    ''' </summary>
    Public Sub EnableRedraw(ByVal target As Control, ByVal refreshNow As Boolean)

        target.ResumeLayout()

        If refreshNow Then target.Refresh()

    End Sub
    ''' <summary>
    ''' Holds back layout of target's children until EnableRedraw, so many size or position changes
    ''' are applied in a single layout pass.
    ''' </summary>
    Public Sub DisableRedraw(ByVal target As Control)

        target.SuspendLayout()

    End Sub

    ''' <summary>
    ''' Plots one line per active load step across x indices 0 to ACI_MaxResolution, with BHP as y
    ''' when curveType is 0 and flow otherwise; the y range comes from ACI_FullMap rows 4 and 5 for
    ''' BHP or 6 and 7 for flow. Points join into a run while they stay on one side of maxBhp, and a
    ''' run is drawn and restarted at a MissingValue point, when the limit is crossed (runs above it
    ''' are light gray), or after a negative flow. Points beyond the cut-off are written back to the
    ''' kernel as MissingValue.
    ''' </summary>
    Public Sub DrawCurves(ByVal canvas As Drawing.Graphics, _
       ByVal curvePen As Drawing.Pen, ByVal plotBox As PictureBox, _
       ByVal curveType As Integer, Optional ByVal highlightStep As Integer = 0, Optional ByVal highlightScale As Single = -1, _
       Optional ByVal lineWidth As Integer = 2)

        '************************************************************************************************
        '   If highlightStep is specified, that load step is drawn in the highlight colour.
        '   We use this when hovering the mouse over the graph.
        '   If highlightScale is specified, a horizontal line is also drawn at that fraction of max BHP.
        '************************************************************************************************

        Dim stepIndex As Integer
        Dim xIndex As Integer
        Dim copyIndex As Integer
        Dim pointCount As Integer
        Dim value As Single
        Dim torqueLine As Single
        Dim yEnd As Single
        Dim yStart As Single
        Dim maxBhp As Single
        Dim aboveMax As Boolean
        Dim stepColor As Color
        Dim highlightColor As Color
        Dim startNewLine As Boolean
        Dim scaleDefaulted As Single

        ' Holds the current run in indices 0 to 150; pointCount is both the run length and the
        ' next free slot.
        Dim linePoints() As Drawing.PointF = New Drawing.PointF(150) {}

        Try
            Dim colorBytes As Byte()
            Dim segment() As Drawing.PointF
            Dim eRCM_kObject As eRCM_KernelControl = Kernel

            maxBhp = eRCM_kObject.ACI_FrameMaxAllowedBHP
            highlightColor = Drawing.Color.FromArgb(192, 0, 192)
            curvePen.Width = lineWidth

            'Make sure we have different Ps and Pd
            If curveType = 0 Then
                ' Equal range bounds would divide by zero in ApplyPlotScale, so the plot is
                ' blanked and nothing else is drawn.
                If eRCM_kObject.ACI_FullMap(3, 0) = eRCM_kObject.ACI_FullMap(2, 0) Or _
                        eRCM_kObject.ACI_FullMap(5, 0) = eRCM_kObject.ACI_FullMap(4, 0) Then
                    canvas.Clear(Drawing.Color.White)
                    Exit Sub
                End If
                yStart = eRCM_kObject.ACI_FullMap(5, 0)
                yEnd = eRCM_kObject.ACI_FullMap(4, 0)
            Else
                If eRCM_kObject.ACI_FullMap(5, 0) = eRCM_kObject.ACI_FullMap(4, 0) Or _
                        eRCM_kObject.ACI_FullMap(7, 0) = eRCM_kObject.ACI_FullMap(6, 0) Then
                    canvas.Clear(Drawing.Color.White)
                    Exit Sub
                End If
                yStart = eRCM_kObject.ACI_FullMap(7, 0)
                yEnd = eRCM_kObject.ACI_FullMap(6, 0)
            End If

            ' x is scaled in index units from 0 to ACI_MaxResolution and y in data units, so the
            ' drawing calls below pass xIndex and the raw value directly.
            ApplyPlotScale(plotBox.Width, plotBox.Height, 0, _
                eRCM_kObject.ACI_MaxResolution, yStart, yEnd, _
                canvas, curvePen)

            ' maxBhp is raised by SafetyFactor only after the range setup; every comparison and
            ' reference line below uses the raised value.
            maxBhp = maxBhp * SafetyFactor

            ' A caller that passes no scale gets RangeInfo(1, 7) instead, and scaleDefaulted = -1
            ' records this so the cut-off formula and the reference line below can tell the two
            ' cases apart; scaleDefaulted is 0 otherwise.
            If highlightScale = -1 Then
                scaleDefaulted = -1
                highlightScale = eRCM_kObject.RangeInfo(1, 7)
            End If

            ' With highlightScale 0.5, maxBhp 1001 and TorqueLimit 100, the torque line sits at
            ' 0.5 * 1001 / 1 = 500.5.
            torqueLine = highlightScale * maxBhp / (eRCM_kObject.TorqueLimit * 0.01)

            For stepIndex = 1 To eRCM_kObject.NumberOfLoadSteps
                'If we have a load step to highlight (mouse-over graph), then override the color.
                'All other cases use the color of the load step.
                If highlightStep = stepIndex Then
                    stepColor = highlightColor
                Else
                    ' On little-endian platforms GetBytes returns the low byte first, so the low
                    ' byte becomes red, the next green and the next blue; &H0000FF gives pure red
                    ' and the top byte is ignored.
                    colorBytes = System.BitConverter.GetBytes(eRCM_kObject.ACI_LoadStepColor(stepIndex))
                    stepColor = Color.FromArgb(255, colorBytes(0), colorBytes(1), colorBytes(2))
                End If
                curvePen.Color = stepColor

                aboveMax = False

                If eRCM_kObject.ACI_LoadStepActive(stepIndex) Then
                    'Start at zero every time as this represents continuous lines.
                    pointCount = 0
                    For xIndex = 0 To eRCM_kObject.ACI_MaxResolution
                        ' A negative flow that is not MissingValue sets startNewLine for both
                        ' curve types; the flag stays set until the next plottable point uses it
                        ' to close the current run.
                        If eRCM_kObject.ACI_FullMapYFlow(xIndex, stepIndex) < 0 And Not eRCM_kObject.ACI_FullMapYFlow(xIndex, stepIndex) = -2000000000 Then
                            startNewLine = True
                        End If

                        If curveType = 0 Then
                            value = eRCM_kObject.ACI_FullMapYBHP(xIndex, stepIndex)
                            'Make "BHP>MaxAllowed" values as unknowns
                            If Not value = -2000000000 And Not highlightScale = -1 Then
                                ' A True comparison is -1 as a number, so when the caller supplied
                                ' a scale the cut-off is maxBhp * (2 - highlightScale), and when
                                ' it was defaulted (False = 0) it is maxBhp * 2. With maxBhp 1000
                                ' and a supplied scale of 0.5, points above 1500 become
                                ' MissingValue, and that change is stored in the kernel map.
                                If value > maxBhp * (2 + (scaleDefaulted = 0) * highlightScale) And eRCM_kObject.ACI_AllowUnrunables = False Then
                                    value = -2000000000
                                    eRCM_kObject.ACI_SetFullMapYBHP(xIndex, stepIndex, value)
                                End If
                            End If
                        Else
                            value = eRCM_kObject.ACI_FullMapYBHP(xIndex, stepIndex)
                            ' For flow curves BHP still decides which points are kept: a BHP above
                            ' maxBhp turns the point into MissingValue unless unrunable points are
                            ' allowed, and the ElseIf branch below then stores MissingValue into
                            ' the kernel's flow map.
                            If value > maxBhp And eRCM_kObject.ACI_AllowUnrunables = False Then
                                value = -2000000000
                            End If
                            If Not value = -2000000000 And Not highlightScale = -1 Then
                                If value > maxBhp * (2 + (scaleDefaulted = 0) * highlightScale) And eRCM_kObject.ACI_AllowUnrunables = False Then
                                    value = -2000000000
                                    eRCM_kObject.ACI_SetFullMapYBHP(xIndex, stepIndex, value)
                                    eRCM_kObject.ACI_SetFullMapYFlow(xIndex, stepIndex, value)
                                ElseIf eRCM_kObject.ACI_AllowUnrunables = True Then
                                    ' With unrunable points allowed, negative flows are plotted by
                                    ' their size.
                                    value = Math.Abs(eRCM_kObject.ACI_FullMapYFlow(xIndex, stepIndex))
                                Else
                                    value = eRCM_kObject.ACI_FullMapYFlow(xIndex, stepIndex)
                                End If
                            ElseIf value = -2000000000 Then
                                eRCM_kObject.ACI_SetFullMapYFlow(xIndex, stepIndex, value)
                            Else
                                value = eRCM_kObject.ACI_FullMapYFlow(xIndex, stepIndex)
                            End If
                        End If

                        ' Plottable points either extend the run, close it after a negative flow,
                        ' or close and restart it when they lie on the other side of maxBhp from
                        ' the run; MissingValue points end the run in the Else branch.
                        If Not value = -2000000000 Then
                            ' And binds tighter than Or, so this holds when the point is on the
                            ' same side of maxBhp as the current run.
                            If value <= maxBhp And Not aboveMax Or value > maxBhp And aboveMax Then

                                ' After a negative flow this point closes the run instead of
                                ' joining it: two or more stored points are drawn as a line and
                                ' this point is dropped, one stored point is joined to this point
                                ' as a two-point line, and with none this point alone is drawn as
                                ' a dot.
                                If startNewLine Then
                                    curvePen.Color = stepColor
                                    If pointCount >= 2 Then
                                        ReDim segment(pointCount - 1)
                                        For copyIndex = 0 To pointCount - 1
                                            segment(copyIndex) = linePoints(copyIndex)
                                        Next
                                        canvas.DrawLines(curvePen, segment)
                                    ElseIf pointCount = 1 Then
                                        linePoints(1).X = xIndex
                                        linePoints(1).Y = value
                                        pointCount = 2
                                        ReDim segment(pointCount - 1)
                                        For copyIndex = 0 To pointCount - 1
                                            segment(copyIndex) = linePoints(copyIndex)
                                        Next
                                        canvas.DrawLines(curvePen, segment)
                                    Else
                                        linePoints(0).X = xIndex
                                        linePoints(0).Y = value
                                        canvas.DrawEllipse(curvePen, linePoints(0).X, linePoints(0).Y, PointWidth, PointHeight)
                                    End If
                                    pointCount = 0
                                    startNewLine = False
                                Else
                                    linePoints(pointCount).X = xIndex
                                    linePoints(pointCount).Y = value
                                    pointCount = pointCount + 1
                                End If
                            Else
                                ' We crossed the max BHP. Plot the line and restart it from the last point.
                                If aboveMax Then
                                    curvePen.Color = Drawing.Color.LightGray
                                Else
                                    curvePen.Color = stepColor
                                End If

                                ' Each NaN y among the stored points lowers pointCount by one,
                                ' which shortens the drawn run from its end; the stored points are
                                ' not moved.
                                For copyIndex = 0 To pointCount - 1
                                    If Single.IsNaN(linePoints(copyIndex).Y) Then pointCount = pointCount - 1
                                Next

                                If pointCount >= 2 Then
                                    ReDim segment(pointCount - 1)
                                    For copyIndex = 0 To pointCount - 1
                                        segment(copyIndex) = linePoints(copyIndex)
                                    Next
                                    canvas.DrawLines(curvePen, segment)
                                ElseIf pointCount = 1 Then
                                    canvas.DrawEllipse(curvePen, linePoints(0).X, linePoints(0).Y, PointWidth, PointHeight)
                                End If
                                ' The new run starts with the old run's last point and this point,
                                ' so the line stays joined across the crossing; with one stored
                                ' point the run is replaced by this point alone, and with none
                                ' this point is not stored.
                                If pointCount > 1 Then
                                    linePoints(0).X = linePoints(pointCount - 1).X
                                    linePoints(0).Y = linePoints(pointCount - 1).Y

                                    linePoints(1).X = xIndex
                                    linePoints(1).Y = value
                                    pointCount = 2
                                ElseIf pointCount = 1 Then
                                    linePoints(0).X = xIndex
                                    linePoints(0).Y = value
                                End If
                                ' The side for the next run is taken from this point, so that run
                                ' is drawn gray if it lies above maxBhp.
                                aboveMax = value > maxBhp
                            End If
                        Else
                            ' A MissingValue point ends the run: the collected points are drawn,
                            ' gray if they were above the limit, and the next run starts empty and
                            ' counted as below the limit.
                            If aboveMax Then
                                curvePen.Color = Drawing.Color.LightGray
                            Else
                                curvePen.Color = stepColor
                            End If

                            For copyIndex = 0 To pointCount - 1
                                If Single.IsNaN(linePoints(copyIndex).Y) Then pointCount = pointCount - 1
                            Next

                            If pointCount >= 2 Then
                                ReDim segment(pointCount - 1)
                                For copyIndex = 0 To pointCount - 1
                                    segment(copyIndex) = linePoints(copyIndex)
                                Next
                                canvas.DrawLines(curvePen, segment)
                            ElseIf pointCount = 1 Then
                                canvas.DrawEllipse(curvePen, linePoints(0).X, linePoints(0).Y, PointWidth, PointHeight)
                            End If

                            pointCount = 0
                            aboveMax = False
                        End If
                    Next xIndex

                    ' Draw what's left over
                    If aboveMax Then
                        curvePen.Color = Drawing.Color.LightGray
                    Else
                        curvePen.Color = stepColor
                    End If
                    If pointCount >= 2 Then
                        ReDim segment(pointCount - 1)
                        For copyIndex = 0 To pointCount - 1
                            segment(copyIndex) = linePoints(copyIndex)
                        Next
                        canvas.DrawLines(curvePen, segment)
                    ElseIf pointCount = 1 Then
                        canvas.DrawEllipse(curvePen, linePoints(0).X, linePoints(0).Y, PointWidth, PointHeight)
                    End If
                    pointCount = 0

                End If
            Next ' stepIndex

            ' Reference lines for BHP plots only, skipped while MainForm's mnuCurveSmear item is
            ' checked: blue at maxBhp and sandy brown at torqueLine, both across the full x range.
            If curveType = 0 And Not MainForm.mnuCurveSmear.Checked Then
                'This draws the horizontal max BHP and torque limit lines
                value = maxBhp
                curvePen.Color = Drawing.Color.Blue
                canvas.DrawLine(curvePen, 0, value, eRCM_kObject.ACI_MaxResolution, value)
                value = torqueLine
                curvePen.Color = Drawing.Color.SandyBrown
                canvas.DrawLine(curvePen, 0, value, eRCM_kObject.ACI_MaxResolution, value)
            End If


            ' The scale line is drawn only for a scale the caller passed; a defaulted scale is set
            ' back to -1 and no line is drawn.
            If curveType = 0 And Not highlightScale = -1 Then
                'Draw the reference line
                If scaleDefaulted = -1 Then
                    highlightScale = -1
                Else
                    value = highlightScale * maxBhp
                    curvePen.Color = Drawing.Color.FromArgb(192, 128, 128)
                    canvas.DrawLine(curvePen, 0, value, eRCM_kObject.ACI_MaxResolution, value)
                End If
            End If
            eRCM_kObject = Nothing
            ' Width is set to 2 here whatever lineWidth was, so callers sharing this pen get width
            ' 2 back. Any exception ends the call through the empty Catch, leaving the canvas
            ' partly drawn.
            curvePen.Width = 2
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Draws a map over the RangeInfo(1, 1..4) range split into ACI_MaxResolution \ 2 bins per
    ''' axis: optional contours of ACI_XYTable layer 1 at flow levels up to ACI_QuickMaxCAP, then
    ''' lines of equal BHP from layer 0 at 5% steps of rated BHP or at one fixed level, with limit
    ''' marks from layer 2 on the 0% pass. Each bin is cut into triangles along its diagonals, and a
    ''' segment is drawn where a level crosses two sides, found with TryInterpolate. Labels and the
    ''' outline are drawn afterwards in pixels, and in report modes the BHP line can be copied to
    ''' the clipboard.
    ''' </summary>
    Public Sub DrawPerformanceChart(ByVal canvas As Drawing.Graphics, _
       ByVal plotBox As PictureBox, _
       ByVal gridPen As Pen, ByVal curvePen As Pen, ByVal colorMode As Integer, _
       ByVal drawContours As Boolean, Optional ByVal contourStep As Single = 0.1, Optional ByVal drawLabels As Boolean = False)

        Dim lineColor As Color
        Dim level As Single
        Dim edgeA As Single
        Dim edgeB As Single
        Dim edgeC As Single
        Dim cellColor As Color
        Dim unitConverter As New UnitConvert
        Dim x1 As Single, x2 As Single, y1 As Single, y2 As Single
        Dim crossings As Integer
        Dim v00 As Single, v10 As Single, v11 As Single, v01 As Single
        Dim segmentPoints(10) As Drawing.PointF
        Dim rowStart As Integer
        Dim rowEnd As Integer
        Dim outlineStart As PointF
        Dim outlineEnd As PointF
        Dim exportPoints(1200) As Drawing.PointF
        Dim exportCount As Integer
        Dim column As Integer
        Dim row As Integer
        Dim binWidth As Single
        Dim binHeight As Single
        Dim cellX As Single
        Dim cellY As Single
        Dim percent As Integer
        Dim labelPoint As PointF
        Dim hasUnknown As Boolean
        Dim xMin As Single, xMax As Single, yMin As Single, yMax As Single
        Dim labelCount As Integer
        Dim labelX As Single
        Dim labelY As Single
        Dim labelText As String
        Dim contourIncrement As Single
        Dim labels(26) As ChartLabel
        Dim savedState As Drawing.Drawing2D.GraphicsState
        Dim maxAllowedBhp As Single
        Dim labelFont As New Font("Times New Roman", 7, FontStyle.Regular)

        ' Only the BHP label conversion uses this converter; contour labels go through
        ' MainForm.ucFlow instead.
        unitConverter.AtmPressure = Kernel.AtmPress
        curvePen.Width = 2

        If drawLabels Then
            lineColor = Options.LineColor
        Else
            lineColor = Drawing.Color.Black
        End If

        With Kernel

            xMin = .RangeInfo(1, 1)
            xMax = .RangeInfo(1, 2)
            yMin = .RangeInfo(1, 3)
            yMax = .RangeInfo(1, 4)

            DrawScaledGrid(plotBox, canvas, gridPen, 5, 5, 50, 50)
            ' yMax is passed as the start and yMin as the end, so when yMax is above yMin the y
            ' scale is negative and larger values draw higher.
            ApplyPlotScale(plotBox.Width, plotBox.Height, xMin, xMax, yMax, yMin, canvas, curvePen)

            ' The factor 2 gives ACI_MaxResolution \ 2 bins per axis: a range of 0 to 1000 with
            ' ACI_MaxResolution 100 gives 50 bins 20 units wide. Reading column + 1 and row + 1
            ' needs table entries up to index ACI_MaxResolution \ 2.
            binWidth = (xMax - xMin) / .ACI_MaxResolution * 2
            binHeight = (yMax - yMin) / .ACI_MaxResolution * 2

            'Each bin is split into triangles using its corners.
            'A line is drawn through a triangle where the level crosses two of its sides.
            If drawContours Then
                labelCount = 0

                ' A positive contourStep is a fraction of ACI_QuickMaxCAP rounded down to a
                ' multiple of 0.5, with 0.5 as the floor: a maximum of 12.3 with step 0.1 gives
                ' Int(2.46) * 0.5 = 1.0. A negative one is used as the increment itself; zero
                ' would give a zero step, so callers pass a non-zero value.
                If contourStep > 0 Then
                    contourIncrement = Math.Max(Int(.ACI_QuickMaxCAP * contourStep / 0.5) * 0.5, 0.5)
                Else
                    contourIncrement = Math.Abs(contourStep)
                End If

                ' The top level is ACI_QuickMaxCAP rounded to a whole number, and the check inside
                ' skips any level above the true maximum; with a maximum of 12.6 the loop can
                ' reach 13, which draws nothing.
                For level = 0 To Int(.ACI_QuickMaxCAP + 0.5) Step contourIncrement

                    If colorMode = 0 Then
                        edgeA = 1
                        cellColor = Drawing.Color.FromArgb(128, 128, 128)
                    End If
                    'The label is anchored at the lowest point of the line
                    labelX = 0
                    ' 999999 stands for no segment found yet; the label is anchored at the segment
                    ' start with the smallest y.
                    labelY = 999999

                    curvePen.Color = lineColor

                    'Loop for every bin
                    For column = 0 To .ACI_MaxResolution \ 2 - 1

                        If level > .ACI_QuickMaxCAP Then Exit For

                        cellX = xMin + binWidth * column

                        For row = 0 To .ACI_MaxResolution \ 2 - 1
                            cellY = yMin + binHeight * row

                            edgeA = -1
                            edgeB = -1
                            edgeC = -1
                            ' Layer 0 decides whether a corner has a value; known corners are then
                            ' replaced by their layer 1 values, which the contour levels are
                            ' compared with.
                            v00 = .ACI_XYTable(column, row, 0)
                            v10 = .ACI_XYTable(column + 1, row, 0)
                            v11 = .ACI_XYTable(column + 1, row + 1, 0)
                            v01 = .ACI_XYTable(column, row + 1, 0)

                            If Not v00 = -2000000000 And Not v10 = -2000000000 And Not v11 = -2000000000 And Not v01 = -2000000000 Then
                                hasUnknown = False
                            Else
                                hasUnknown = True
                            End If

                            If Not v00 = -2000000000 Then v00 = .ACI_XYTable(column, row, 1)
                            If Not v10 = -2000000000 Then v10 = .ACI_XYTable(column + 1, row, 1)
                            If Not v11 = -2000000000 Then v11 = .ACI_XYTable(column + 1, row + 1, 1)
                            If Not v01 = -2000000000 Then v01 = .ACI_XYTable(column, row + 1, 1)

                            ' First triangle v00, v10, v01: edgeC is on the diagonal v01-v10,
                            ' edgeB on the bottom edge v00-v10 and edgeA on the left edge v00-v01.
                            ' The third edge is tested only when fewer than two crossings were
                            ' found, so edgeA can stay -1; TryInterpolate sets its fraction on
                            ' every path, so edgeB and edgeC need no reset.
                            If Not v00 = -2000000000 And Not v10 = -2000000000 And Not v01 = -2000000000 Then
                                If TryInterpolate(level, v01, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v00, v10, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v01, edgeA) Then crossings = crossings + 1
                                End If

                                ' Points on the diagonal from v01 to v10 sit at x = cellX + edgeC
                                ' * binWidth and y = cellY + (1 - edgeC) * binHeight, so edgeC
                                ' 0.25 lands a quarter across and three quarters up the bin. The
                                ' branches pick which two of the three edges the segment joins.
                                If crossings = 2 Then
                                    'We have a line through the triangle so lets assign graph positions
                                    If edgeA >= 0 And edgeB > 0 Then
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeB * binWidth
                                        y2 = cellY
                                    ElseIf edgeB > 0 And edgeC >= 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    Else
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    ' Keeps the lowest segment start seen so far as this level's
                                    ' label anchor.
                                    If segmentPoints(0).Y < labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            ' Second triangle of the same diagonal split, v10, v11, v01, with
                            ' edgeB on the top edge v01-v11 and edgeA on the right edge v10-v11;
                            ' with the first triangle it covers the whole bin.
                            If Not v10 = -2000000000 And Not v11 = -2000000000 And Not v01 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v01, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v01, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v10, v11, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeA >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + binWidth
                                        y2 = cellY + edgeA * binHeight
                                    ElseIf edgeB > 0 And edgeC >= 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    Else
                                        x1 = cellX + binWidth
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If segmentPoints(0).Y < labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            ' The other diagonal split runs from v00 to v11: this triangle v00,
                            ' v10, v11 has edgeC on the bottom, edgeB on the right and edgeA on
                            ' the diagonal, whose points sit at the same fraction across and up.
                            ' In the contour loop it runs whenever its three corners are known, so
                            ' bins with four known corners get segments from both splits.
                            If Not v00 = -2000000000 And Not v10 = -2000000000 And Not v11 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v00, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v10, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v11, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeC >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeC * binWidth
                                        y1 = cellY
                                        x2 = cellX + binWidth
                                        y2 = cellY + edgeB * binHeight
                                    ElseIf edgeB > 0 And edgeA >= 0 Then
                                        x1 = cellX + binWidth
                                        y1 = cellY + edgeB * binHeight
                                        x2 = cellX + edgeA * binWidth
                                        y2 = cellY + edgeA * binHeight
                                    Else
                                        x1 = cellX + edgeC * binWidth
                                        y1 = cellY
                                        x2 = cellX + edgeA * binWidth
                                        y2 = cellY + edgeA * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If segmentPoints(0).Y < labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            ' Last triangle v00, v11, v01: edgeC on the diagonal, edgeB on the top
                            ' edge and edgeA on the left edge.
                            If Not v00 = -2000000000 And Not v11 = -2000000000 And Not v01 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v00, v11, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v01, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v01, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeC >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + edgeC * binHeight
                                    ElseIf edgeB > 0 And edgeA >= 0 Then
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeB * binWidth
                                        y2 = cellY + binHeight
                                    Else
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + edgeC * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If segmentPoints(0).Y < labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If
                        Next
                    Next

                    'Draw the flow label
                    If labelY >= 0 And drawLabels And Not labelY = 999999 Then
                        labelCount = labelCount + 1
                        labelText = Format(CSng(MainForm.ucFlow. _
                            Convert(level, UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit)), "####0.00")

                        'Keep the label inside the graph
                        If labelY > yMax Then labelY = yMax

                        ' The data transform is saved and reset so the text is drawn in pixels at
                        ' the point from ToPlotPoint, then restored for the next level's segments.
                        savedState = canvas.Save
                        canvas.ResetTransform()

                        labelPoint = ToPlotPoint(labelX, labelY, yMax, yMin, xMin, xMax, plotBox)
                        canvas.DrawString(labelText, labelFont, System.Drawing.Brushes.Black, labelPoint)

                        canvas.Restore(savedState)
                    End If
                Next
            End If

            'Draw the lines of equal BHP
            exportCount = -1

            'The range goes up to the rated torque (at least 100%)
            Dim maxPercent As Integer = CInt(100 * Math.Max(1, .ACI_FrameRatedTorque()))
            ReDim labels(maxPercent \ 5)

            For percent = 0 To maxPercent Step 5

                maxAllowedBhp = .ACI_FrameMaxAllowedBHP * SafetyFactor

                ' With ReportMode 0 the level is that percent of rated BHP, 5% giving rated BHP *
                ' 0.05; in other modes every pass uses FixedBhp.
                If ReportMode = 0 Then
                    level = .ACI_FrameRatedBHP() * (percent / 100)
                Else
                    level = FixedBhp
                End If

                ' Levels above ACI_QuickMaxBHP are skipped, but the 50% level is traced even then.
                If level <= .ACI_QuickMaxBHP() Or percent = 50 Then
                    labelX = 0
                    labelY = 0

                    For column = 0 To .ACI_MaxResolution / 2 - 1
                        cellX = xMin + binWidth * column

                        ' The 0% pass starts every column with its full row range, narrows it
                        ' while marking limited bins, and stores the result in StepRanges for the
                        ' later passes.
                        If percent = 0 Then
                            rowStart = 0
                            rowEnd = .ACI_MaxResolution / 2 - 1
                            StepRanges(column, 0) = rowStart
                            StepRanges(column, 1) = rowEnd
                        End If

                        For row = StepRanges(column, 0) To StepRanges(column, 1)
                            cellY = yMin + binHeight * row

                            ' Levels within the allowed BHP times SafetyFactor are black or red
                            ' according to colorMode; higher levels are light gray.
                            If level <= maxAllowedBhp Then
                                If colorMode = 0 Then
                                    curvePen.Color = Drawing.Color.Black
                                Else
                                    curvePen.Color = Drawing.Color.Red
                                End If
                            Else
                                curvePen.Color = Drawing.Color.LightGray
                            End If

                            edgeA = -1
                            edgeB = -1
                            edgeC = -1
                            ' Unlike the contour loop, BHP lines are traced through the layer 0
                            ' values themselves.
                            v00 = .ACI_XYTable(column, row, 0)
                            v10 = .ACI_XYTable(column + 1, row, 0)
                            v11 = .ACI_XYTable(column + 1, row + 1, 0)
                            v01 = .ACI_XYTable(column, row + 1, 0)
                            ' hasUnknown lets the second diagonal split run only for bins with a
                            ' corner lacking a value, where it can still draw the one triangle
                            ' whose three corners are known; bins with all four corners use the
                            ' first split only.
                            hasUnknown = (v00 = -2000000000 Or v10 = -2000000000 Or v11 = -2000000000 Or v01 = -2000000000)

                            If Not v00 = -2000000000 And Not v10 = -2000000000 And Not v01 = -2000000000 Then
                                If TryInterpolate(level, v01, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v00, v10, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v01, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeA >= 0 And edgeB > 0 Then
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeB * binWidth
                                        y2 = cellY
                                    ElseIf edgeB > 0 And edgeC >= 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    Else
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    ' In report modes both end points of every segment go into
                                    ' exportPoints in data units for the clipboard text; the array
                                    ' holds 1201 points.
                                    If ReportMode <> 0 Then
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x1
                                        exportPoints(exportCount).Y = y1
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x2
                                        exportPoints(exportCount).Y = y2
                                    End If

                                    ' BHP labels anchor at the segment start with the largest y,
                                    ' found by starting labelY at 0.
                                    If segmentPoints(0).Y > labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            If Not v10 = -2000000000 And Not v11 = -2000000000 And Not v01 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v01, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v01, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v10, v11, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeA >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + binWidth
                                        y2 = cellY + edgeA * binHeight
                                    ElseIf edgeB > 0 And edgeC >= 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    Else
                                        x1 = cellX + binWidth
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + (1 - edgeC) * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If ReportMode <> 0 Then
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x1
                                        exportPoints(exportCount).Y = y1
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x2
                                        exportPoints(exportCount).Y = y2
                                    End If

                                    If segmentPoints(0).Y > labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            If hasUnknown And Not v00 = -2000000000 And Not v10 = -2000000000 And Not v11 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v00, v10, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v10, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v11, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeC >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeC * binWidth
                                        y1 = cellY
                                        x2 = cellX + binWidth
                                        y2 = cellY + edgeB * binHeight
                                    ElseIf edgeB > 0 And edgeA >= 0 Then
                                        x1 = cellX + binWidth
                                        y1 = cellY + edgeB * binHeight
                                        x2 = cellX + edgeA * binWidth
                                        y2 = cellY + edgeA * binHeight
                                    Else
                                        x1 = cellX + edgeC * binWidth
                                        y1 = cellY
                                        x2 = cellX + edgeA * binWidth
                                        y2 = cellY + edgeA * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If ReportMode <> 0 Then
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x1
                                        exportPoints(exportCount).Y = y1
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x2
                                        exportPoints(exportCount).Y = y2
                                    End If

                                    If segmentPoints(0).Y > labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            If hasUnknown And Not v00 = -2000000000 And Not v11 = -2000000000 And Not v01 = -2000000000 Then
                                edgeA = -1
                                If TryInterpolate(level, v00, v11, edgeC) Then
                                    crossings = 1
                                Else
                                    crossings = 0
                                End If
                                If TryInterpolate(level, v01, v11, edgeB) Then crossings = crossings + 1

                                If crossings < 2 Then
                                    If TryInterpolate(level, v00, v01, edgeA) Then crossings = crossings + 1
                                End If

                                If crossings = 2 Then
                                    If edgeC >= 0 And edgeB > 0 Then
                                        x1 = cellX + edgeB * binWidth
                                        y1 = cellY + binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + edgeC * binHeight
                                    ElseIf edgeB > 0 And edgeA >= 0 Then
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeB * binWidth
                                        y2 = cellY + binHeight
                                    Else
                                        x1 = cellX
                                        y1 = cellY + edgeA * binHeight
                                        x2 = cellX + edgeC * binWidth
                                        y2 = cellY + edgeC * binHeight
                                    End If

                                    segmentPoints(0).X = x1
                                    segmentPoints(0).Y = y1
                                    segmentPoints(1).X = x2
                                    segmentPoints(1).Y = y2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    If ReportMode <> 0 Then
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x1
                                        exportPoints(exportCount).Y = y1
                                        exportCount = exportCount + 1
                                        exportPoints(exportCount).X = x2
                                        exportPoints(exportCount).Y = y2
                                    End If

                                    If segmentPoints(0).Y > labelY Then
                                        labelY = segmentPoints(0).Y
                                        labelX = segmentPoints(0).X
                                    End If
                                End If
                            End If

                            'On the first pass, mark the bins that are limited and store the row range to scan.
                            If percent = 0 Then
                                curvePen.Width = 1
                                ' edgeA is reused to hold layer 2's flag word, masked by
                                ' ACI_LimitsErrorFilter unless that filter equals
                                ' LimitErrorsNoneRef.
                                edgeA = .ACI_XYTable(column, row, 2)

                                If .ACI_LimitsErrorFilter() <> .LimitErrorsNoneRef Then
                                    edgeA = CLng(edgeA) And .ACI_LimitsErrorFilter()
                                End If

                                ' A bin is marked when any kept flag is set or when cellX exceeds
                                ' cellY. The colour comes from the first matching bit in this
                                ' order: 2, 8192, 4, 8, 16 or 32, 1024, 1, 2048, 4096, 4194304,
                                ' and yellow otherwise; colorMode 0 turns every mark gray.
                                If edgeA > 0 Or cellX > cellY Then

                                    If (CLng(edgeA) And 2&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 128, 0)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 8192&) Then
                                        cellColor = Drawing.Color.FromArgb(255, 192, 192)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 4&) Then
                                        cellColor = Drawing.Color.FromArgb(255, 0, 255)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 8&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 255, 255)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 16&) Or (CLng(edgeA) And 32&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 0, 255)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 1024&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 96, 96)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 1&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 0, 0)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 2048&) Then
                                        cellColor = Drawing.Color.FromArgb(0, 128, 128)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 4096&) Then
                                        cellColor = Drawing.Color.FromArgb(192, 192, 192)
                                        edgeA = 1
                                    ElseIf (CLng(edgeA) And 4194304&) Then
                                        cellColor = Drawing.Color.FromArgb(192, 192, 192)
                                        edgeA = 1
                                    Else
                                        cellColor = Drawing.Color.FromArgb(255, 255, 0)
                                        edgeA = 1
                                    End If

                                    ' Marked rows next to rowStart move it up, and unmarked rows
                                    ' move rowEnd to themselves. In a column whose rows 0-2 are
                                    ' marked, 3-9 unmarked and 10 onward marked, rowStart ends at
                                    ' 2 and rowEnd at 9, so later passes scan rows 2 to 9 of that
                                    ' column.
                                    If System.Math.Abs(rowStart - row) <= 1 Then
                                        rowStart = row
                                    ElseIf row < rowEnd Then
                                        rowEnd = row
                                    End If
                                    If colorMode = 0 Then
                                        edgeA = 1
                                        cellColor = Drawing.Color.FromArgb(128, 128, 128)
                                    End If
                                    curvePen.Color = cellColor

                                    ' The mark is an X of two diagonals centred on the bin's
                                    ' corner point, reaching half a bin each way at width 1.
                                    segmentPoints(0).X = cellX - binWidth / 2
                                    segmentPoints(0).Y = cellY - binHeight / 2
                                    segmentPoints(1).X = cellX + binWidth / 2
                                    segmentPoints(1).Y = cellY + binHeight / 2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)

                                    'Draw cross lines
                                    segmentPoints(0).X = cellX - binWidth / 2
                                    segmentPoints(0).Y = cellY + binHeight / 2
                                    segmentPoints(1).X = cellX + binWidth / 2
                                    segmentPoints(1).Y = cellY - binHeight / 2
                                    canvas.DrawLine(curvePen, segmentPoints(0).X, segmentPoints(0).Y, segmentPoints(1).X, segmentPoints(1).Y)
                                Else
                                    rowEnd = row
                                End If
                                curvePen.Width = 2
                            End If
                        Next ' row

                        If percent = 0 Then
                            StepRanges(column, 0) = rowStart
                            StepRanges(column, 1) = rowEnd
                        End If
                    Next ' column

                    ' Only levels whose highest segment start lies above y = 0 get a label.
                    If labelY > 0 And drawLabels Then
                        ' Each label slot is percent \ 5. The array has a slot for every step up to
                        ' maxPercent, but only slots 0 to 20 (0% to 100%) are drawn below.
                        row = percent \ 5
                        labels(row).PeakX = labelX
                        labels(row).PeakY = labelY
                        ' IsStageSeries gives letters starting at A for 0%, so 5% is B and 100% is
                        ' U; otherwise the text is the converted level followed by (n%), or at
                        ' 100% by (Rated) or (Max Allowed) according to IsRatedMark.
                        If Options.IsStageSeries Then
                            labelText = Chr(65 + percent \ 5)
                        Else
                            If percent <> 100 Then
                                labelText = "(" & percent & "%)"
                            ElseIf Options.IsRatedMark Then
                                labelText = "(Rated)"
                            Else
                                labelText = "(Max Allowed)"
                            End If

                            'Relocate the label to be visible
                            If labelY > yMax Then
                                labelY = yMax
                                labelText = ""
                            End If

                            ' The level is converted from HP to PowerUnit with two decimals and
                            ' placed before the suffix; with PowerUnit HP and a rated 1000, the
                            ' 50% label reads 500.00(50%).
                            labelText = Format(CSng(unitConverter.Convert(level, UnitTypeEnum.TypePower, "HP", PowerUnit)), "#####0.00") & labelText
                        End If
                        labels(row).LabelX = labelX
                        labels(row).LabelY = labelY
                        labels(row).Text = labelText
                    End If
                End If

                ' ReportMode 2 stops after the 0% pass, which still fills StepRanges and draws the
                ' limit marks along with the single FixedBhp line.
                If ReportMode = 2 Then Exit For
            Next percent

            If drawLabels Then
                ' Draw the labels of the BHP lines
                canvas.ResetTransform()
                curvePen.ResetTransform()
                curvePen.Color = Drawing.Color.Black

                For labelIndex As Integer = 0 To 20
                    labelX = labels(labelIndex).LabelX
                    labelY = labels(labelIndex).LabelY

                    ' In ReportMode 2 every slot shows the load step selected in
                    ' MainForm.lstLoadSteps instead of its own text.
                    If ReportMode = 2 Then
                        labelText = " LS#=" & MainForm.lstLoadSteps.SelectedItem.ToString
                    Else
                        labelText = " " & labels(labelIndex).Text
                    End If

                    ' An anchor past the right edge moves to 5% of xMax; with xMax 1000 it goes to
                    ' 50.
                    If labelX > xMax Then labelX = xMax - xMax * 0.95

                    If Not Trim(labelText) = "" Then
                        ' Measured sizes are cut to whole pixels for the box drawn around the
                        ' text, which sits 5 pixels right of the anchor.
                        Dim labelWidth As Integer = canvas.MeasureString(labelText, labelFont).Width
                        Dim labelHeight As Integer = canvas.MeasureString(labelText, labelFont).Height

                        labelPoint = ToPlotPoint(labelX, labelY, yMax, yMin, xMin, xMax, plotBox)
                        labelPoint.X = labelPoint.X + 5

                        canvas.DrawRectangle(curvePen, labelPoint.X, labelPoint.Y, labelWidth, labelHeight)
                        canvas.DrawString(labelText, labelFont, System.Drawing.Brushes.Black, labelPoint)
                    End If
                Next labelIndex
            End If

            'Draw the outline through the given points
            If drawLabels And Options.ShowOutline Then
                curvePen.Color = Drawing.Color.Black
                curvePen.Width = 4

                Dim outlineCount As Integer = -1
                Dim pointIndex As Integer
                ' Kept points are packed into segmentPoints from index 0; that buffer holds 11
                ' points.
                For pointIndex = 0 To Options.XValues.GetUpperBound(0)
                    If Not Options.XValues(pointIndex) = -999999 And Not Options.YValues(pointIndex) = -999999 Then
                        cellX = Options.XValues(pointIndex)
                        cellY = Options.YValues(pointIndex)
                        outlineCount = outlineCount + 1
                        segmentPoints(outlineCount).X = cellX
                        segmentPoints(outlineCount).Y = cellY
                    End If
                Next pointIndex

                ' outlineCount is the last used index, so at least three points are needed. When
                ' the loop ends pointIndex equals outlineCount, the last point, which is then
                ' joined back to point 0 to close the shape.
                If outlineCount > 1 Then
                    For pointIndex = 0 To outlineCount - 1
                        outlineStart = ToPlotPoint(segmentPoints(pointIndex).X, segmentPoints(pointIndex).Y, yMax, yMin, xMin, xMax, plotBox)
                        outlineEnd = ToPlotPoint(segmentPoints(pointIndex + 1).X, segmentPoints(pointIndex + 1).Y, yMax, yMin, xMin, xMax, plotBox)
                        canvas.DrawLine(curvePen, outlineStart.X, outlineStart.Y, outlineEnd.X, outlineEnd.Y)
                    Next pointIndex
                    segmentPoints(1).X = segmentPoints(pointIndex).X
                    segmentPoints(1).Y = segmentPoints(pointIndex).Y

                    outlineStart = ToPlotPoint(segmentPoints(pointIndex).X, segmentPoints(pointIndex).Y, yMax, yMin, xMin, xMax, plotBox)
                    outlineEnd = ToPlotPoint(segmentPoints(0).X, segmentPoints(0).Y, yMax, yMin, xMin, xMax, plotBox)
                    canvas.DrawLine(curvePen, outlineStart.X, outlineStart.Y, outlineEnd.X, outlineEnd.Y)
                End If
            End If

            ' Repaints plotBox now, before the clipboard prompt below is shown.
            plotBox.Refresh()

            'Offer to copy the points of a single BHP line to the clipboard
            If Not ReportMode = 0 And Not drawLabels Then

                Dim messageBox As New ACI_Message_Box.ACIMsgBox
                Dim message As String = LocalizedText.GetString("sCopyXYCurveData")
                Dim buttons As Integer = 4
                Dim title As String = "eRCM Viewer"
                Dim yesText As String = LocalizedText.GetString("sYes")
                Dim noText As String = LocalizedText.GetString("sNo")
                Dim extraText As String = ""
                Dim icon As Image = Nothing

                ' The text is built and copied only when Display returns Yes.
                If messageBox.Display(message, buttons, title, yesText, noText, extraText, icon, Nothing) = MsgBoxResult.Yes Then
                    labelText = "Ps" & vbTab & "Pd" & vbTab & "At Load of " & Format(level, "####0.0") & " HP" & vbCrLf
                    For column = 0 To exportCount
                        labelText = labelText & exportPoints(column).X & vbTab & exportPoints(column).Y & vbCrLf
                    Next
                    System.Windows.Forms.Clipboard.SetText(labelText)
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Finds where level lies along an edge from startValue to endValue as a fraction, 0 at the
    ''' start and 1 at the end: level 5 between 2 and 8 gives 0.5. Outside that span the fraction is
    ''' -1 and the result False. A flat edge counts as crossed at fraction 0 only when level equals
    ''' its value. fraction is assigned on every path, which the triangle code in
    ''' DrawPerformanceChart relies on.
    ''' </summary>
    Public Function TryInterpolate(ByVal level As Single, ByVal startValue As Single, _
        ByVal endValue As Single, ByRef fraction As Single) As Boolean

        If endValue = startValue Then
            If level = startValue Then
                fraction = 0
            Else
                fraction = -1
            End If
        Else

            fraction = (level - startValue) / (endValue - startValue)
            If fraction < 0 Or fraction > 1 Then fraction = -1
        End If
        If fraction = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Walks the control tree under parent and, on each UnitConvert showing pressure or flow rate,
    ''' sets the given atmospheric pressure together with the module's BaseTemperatureR and
    ''' BasePressurePsia. The type test is exact, so subclasses of UnitConvert are not matched, and
    ''' a UnitConvert's own child controls are not visited.
    ''' </summary>
    Public Sub SetAtmPressureRecursive(ByVal parent As Control, ByVal atmPressure As Single)
        Dim index As Integer
        Dim unitControl As UnitConvert

        For index = 0 To parent.Controls.Count - 1
            If parent.Controls.Item(index).GetType = GetType(UnitConversion.UnitConvert) Then
                unitControl = parent.Controls.Item(index)
                If unitControl.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure Or unitControl.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate Then
                    unitControl.AtmPressure = atmPressure
                    unitControl.BaseTemperatureR = BaseTemperatureR
                    unitControl.BasePressurePSIA = BasePressurePsia
                End If
            ElseIf parent.Controls.Item(index).Controls.Count > 0 Then
                SetAtmPressureRecursive(parent.Controls.Item(index), atmPressure)
            End If
        Next index

    End Sub

    ''' <summary>
    ''' Returns screenPoint unchanged; owner is not used.
    ''' </summary>
    Public Function PassThroughPoint(ByVal screenPoint As Drawing.Point, ByVal owner As Control) As Drawing.Point
        Return screenPoint

    End Function
    ''' <summary>
    ''' Same walk as SetAtmPressureRecursive: every UnitConvert of exactly that type whose
    ''' DisplayUnitType equals unitType gets displayUnit, including those inside nested containers.
    ''' </summary>
    Public Sub SetDisplayUnitRecursive(ByVal parent As Control, ByVal unitType As UnitConversion.UnitTypeEnum, ByVal displayUnit As String)
        Dim index As Integer
        Dim unitControl As UnitConvert

        For index = 0 To parent.Controls.Count - 1
            If parent.Controls.Item(index).GetType = GetType(UnitConversion.UnitConvert) Then
                unitControl = parent.Controls.Item(index)
                If unitControl.DisplayUnitType = unitType Then
                    unitControl.DisplayUnit = displayUnit
                End If
            ElseIf parent.Controls.Item(index).Controls.Count > 0 Then
                SetDisplayUnitRecursive(parent.Controls.Item(index), unitType, displayUnit)
            End If
        Next index

    End Sub

End Module
