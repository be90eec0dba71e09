Partial Public Class CrankAnalysisForm

    ' Set by the caller (MainForm) and by RawDataOptionsForm.
    Public loadStepId As Integer
    Public angleStepMode As Integer
    Public copyAfterDialog As Boolean
    Public copyWithHeader As Boolean

    ' bmp0 is the image shown in pbCurves; plotBitmap is its copy without the crosshair.
    Private bmp0 As Bitmap
    Private plotBitmap As Bitmap
    Private plotGraphics As Graphics
    Private printImage As Bitmap
    Private crosshairPen As New Pen(Brushes.Black, 2)
    Private gridPen As New Pen(Brushes.Gainsboro, -1)
    Private crosshairPoint As Point
    Private crosshairOrigin As Point

    ' Head-end and crank-end pressures for crank angles 0 to 360.
    Private pressureValues(360) As Single
    Private volumeValues(360) As Single
    Private dynAnalysisValues(11) As Single
    Private crankRadiusRatio As Double

    Private isLoading As Boolean
    Private suppressUpdates As Boolean
    Private lastMouseX As Integer
    Private lastMouseY As Integer

End Class
