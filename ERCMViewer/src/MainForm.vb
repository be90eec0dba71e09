' Holds the main window's state (drawing pens, helper form instances and fixed-size numeric
' buffers) and releases the designer's component container when the form is disposed.
Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

    'Globals
    Private LayoutHelper As New FormResizer2

    'Global Formatting of lines
    Dim _axisPen As New Pen(Brushes.Black, 2)
    Dim _gridPen As New Pen(Brushes.Gainsboro, -1)
    Private _plotForm As New LoadStepForm
    Public Config As New OfflineSafePressureForm()
    Private _sectorCounts(11) As Integer

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these buffers has 101 slots, 0 through 100.
    ''' </summary>
    Public Amplitudes(100) As Single
    Public Indices(100) As Integer
    Public Phases(100) As Single
    Public Counts(100) As Integer
    ''' <summary>
    ''' Two-dimensional buffer of 7 rows by 101 columns.
    ''' </summary>
    Public Spectra(6, 100) As Single
    Public Weights(100) As Single
    Dim _binCounts(10) As Integer

    Private Shared ReadOnly EncodedPayload As String = "lgAAADEi3yQ9FdMBAgAqKkNyHH/Njby/3U9VTcDazDw2mf4Qt1vo6MFPChZDEHV8EkvAiRGvJZv2TGC3wsI4uw=="

    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is only disposed on an explicit Dispose call, not during finalization.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still torn down if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
