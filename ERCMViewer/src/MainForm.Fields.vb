Partial Public Class MainForm

    ' Case-report page count; the case values are kept in Indices, Amplitudes, Phases, Counts,
    ' Spectra and Weights (CaseReportForm).
    Public PageCount As Integer

    ' Y-axis limits chosen in YAxisLimitsDialog, in display units.
    Public sngYAxisMax As Single
    Public sngYAxisMin As Single

    Public temp_DriverMaxLoad As Single

    ' Error lists built by RefreshResults and shown in gridPerfErrors rows 0 to 6.
    Private _cylPressureErrors As String
    Private _cylTempErrors As String
    Private _cylVolEffErrors As String
    Private _stageRatioHighErrors As String
    Private _stageRatioLowErrors As String
    Private _throwOverloadErrors As String
    Private _throwReversalErrors As String
    Private _miscErrors As String

    Private _defaultCaption As String
    Private strLoadCurveVerified As String
    Private DoTheseCurvesExistAlready As Integer

    ' The curve bitmap shown in pbCurves, and its copy without the crosshair.
    Private N90CurvePic As Bitmap
    Private imgThumbnail As Bitmap

    Private mWidth As Integer
    Private mHeight As Integer
    Private w As FormWindowState

    Private shiftFlag As Boolean
    Private shiftClickCount As Integer

    Private iMaxAd As Integer
    Private iAdIndex As Integer
    Private nAdCounter3 As Integer

    Private VarChanged As Boolean
    Private TabPage11grdChanged As Boolean
    Private TabPage11grdMaxSensitivityChanged As Boolean
    Private TabPage11grdMinSensitivityChanged As Boolean
    Private TabPage11grdSensitivityChanged As Boolean
    Private cmbValName1Changed As Boolean
    Private cmbValName2Changed As Boolean
    Private rdoSens_RL_Changed As Boolean
    Private ShowingPeakVVP As Boolean

End Class
