Imports System.Collections.Generic

''' <summary>
''' Scales a form's controls and fonts from the layout recorded by FindAllControls, so repeated
''' resizes do not accumulate rounding.
''' </summary>
Public Class FormResizer2
    Private _form As Form
    Private _baseSize As Size
    Private ReadOnly _bounds As New Dictionary(Of Control, Rectangle)
    Private ReadOnly _fontSizes As New Dictionary(Of Control, Single)

    Public Sub FindAllControls(ByVal target As Form)
        _form = target
        _baseSize = target.ClientSize
        _bounds.Clear()
        _fontSizes.Clear()
        RecordControls(target)
    End Sub

    Private Sub RecordControls(ByVal parent As Control)
        For Each child As Control In parent.Controls
            _bounds(child) = child.Bounds
            _fontSizes(child) = child.Font.Size
            ' Children of UnitConversion.UnitConvert keep their own layout, as in FormResizer.
            If Not TypeOf child Is UnitConversion.UnitConvert Then RecordControls(child)
        Next
    End Sub

    ''' <summary>
    ''' A factor of 0 scales to the form's present client size; otherwise the form's client size
    ''' becomes the recorded size times the factor.
    ''' </summary>
    Public Sub ResizeForm(ByVal target As Form, ByVal factor As Single)
        If _form IsNot target Then FindAllControls(target)
        If _baseSize.Width <= 0 Or _baseSize.Height <= 0 Then Exit Sub
        If factor > 0 Then target.ClientSize = New Size(CInt(_baseSize.Width * factor), CInt(_baseSize.Height * factor))

        Dim scaleX As Single = CSng(target.ClientSize.Width / _baseSize.Width)
        Dim scaleY As Single = CSng(target.ClientSize.Height / _baseSize.Height)
        Dim fontScale As Single = Math.Min(scaleX, scaleY)
        If fontScale <= 0 Then Exit Sub

        target.SuspendLayout()
        For Each entry As KeyValuePair(Of Control, Rectangle) In _bounds
            Dim r As Rectangle = entry.Value
            entry.Key.Bounds = New Rectangle(CInt(r.X * scaleX), CInt(r.Y * scaleY), CInt(r.Width * scaleX), CInt(r.Height * scaleY))
            entry.Key.Font = New Font(entry.Key.Font.FontFamily, _fontSizes(entry.Key) * fontScale, entry.Key.Font.Style)
        Next
        target.ResumeLayout()
    End Sub

    Public Sub ScaleWindow(ByVal target As Form, ByVal factor As Single)
        ResizeForm(target, factor)
    End Sub

    ''' <summary>
    ''' A sizable border without the maximize button; the layout at this moment becomes the one
    ''' that later resizes scale from.
    ''' </summary>
    Public Sub SetResizableStyle(ByVal target As Form)
        target.FormBorderStyle = FormBorderStyle.Sizable
        target.MaximizeBox = False
        FindAllControls(target)
    End Sub
End Class
