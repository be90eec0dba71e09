''' <summary>
''' Scales a form and every nested control proportionally while the user resizes it, holding the
''' form to its original aspect ratio. AttachToForm records the starting size, limits the form to
''' between half and 1.75 times that size, adds a hidden PictureBox and subscribes to Resize and
''' ResizeEnd. During a drag, Form_Resize covers the client area with a stretched screen capture and
''' calls ScaleForm, which first corrects the size to the ratio and then multiplies each control's
''' bounds and font by the change since the previous size. Form_ResizeEnd scales once more, removes
''' the capture and raises ResizeEnded. AttachToForm must run before any resize, since both handlers
''' read _form.
''' </summary>
Public Class FormResizer
    Private _scaleX As Single, _scaleY As Single, _aspectRatio As Single, _originalWidth As Single, _originalHeight As Single
    ''' <summary>
    ''' _lastWidth/_lastHeight hold the last size KeepAspectRatio accepted;
    ''' _previousWidth/_previousHeight hold the size the controls were last scaled to, so each
    ''' scaling step is relative and the factors compound.
    ''' </summary>
    Private _lastWidth As Integer, _lastHeight As Integer, _previousWidth As Integer, _previousHeight As Integer
    Dim _form As Form
    ''' <summary>
    ''' Overlay that hides the controls' redrawing during a drag; ScaleControls skips it and
    ''' Form_Resize sizes it itself.
    ''' </summary>
    Private _snapshot As New PictureBox
    ''' <summary>
    ''' Set by Form_Resize and cleared by Form_ResizeEnd, so a ResizeEnd raised after only a move
    ''' does nothing.
    ''' </summary>
    Private _isResizing As Boolean
    Public Delegate Sub ResizeEndHandler()
    Public Event ResizeEnded As ResizeEndHandler
    Public Sub AttachToForm(ByVal targetForm As Form)

        _previousWidth = targetForm.Width
        _previousHeight = targetForm.Height
        _aspectRatio = _previousWidth / _previousHeight
        _originalWidth = _previousWidth
        _originalHeight = _previousHeight

        _lastWidth = _originalWidth
        _lastHeight = _originalHeight
        _form = targetForm

        ' Example: an 800x600 form gets a maximum of 1400x1050 and a minimum of 400x300, with the
        ' products converted to Integer for Size.
        _form.MaximumSize = New Size(_form.Width * (1 + 3 / 4), _form.Height * (1 + 3 / 4))
        _form.MinimumSize = New Size(_form.Width * 1 / 2, _form.Height * 1 / 2)

        _snapshot.Size = New Size(2, 2)
        _snapshot.Location = New Point(0, 0)
        _snapshot.Visible = False
        _form.Controls.Add(_snapshot)
        AddHandler _form.Resize, AddressOf Form_Resize
        AddHandler _form.ResizeEnd, AddressOf Form_ResizeEnd

    End Sub
    Private Sub KeepAspectRatio(ByVal target As Control)

        ' If either dimension is unchanged, as when only one edge is dragged, the last accepted
        ' size is restored, so only changes to both dimensions are kept; the Resize events this
        ' raises are ignored through isBusy in Form_Resize.
        If _lastHeight = target.Height Or _lastWidth = target.Width Then
            target.Width = _lastWidth
            target.Height = _lastHeight
            Exit Sub
        End If

        Dim ratio As Single

        ' Width drives the result: original 800x600 dragged to 1000x700 gives ratio 1.25 and
        ' height 750, and the width is then recomputed from the rounded height so both sides use
        ' one ratio (750/600 gives 1000).
        ratio = target.Width / _originalWidth
        target.Height = _originalHeight * ratio
        ratio = target.Height / _originalHeight
        target.Width = _originalWidth * ratio
        _lastHeight = target.Height
        _lastWidth = target.Width

    End Sub
    Private Sub ScaleForm(ByVal target As Control)

        KeepAspectRatio(target)
        ' Factor relative to the last scaled size, not the original: going from 800 to 1000 gives
        ' 1.25.
        _scaleX = target.Width / _previousWidth
        _scaleY = target.Height / _previousHeight
        ScaleControls(target)
        ' Must follow ScaleControls so the next call measures its factor from the size just
        ' applied.
        _previousWidth = target.Width
        _previousHeight = target.Height

    End Sub
    Private Sub ScaleControls(ByVal parent As Control)

        Dim controlType As System.Type
        Dim grid As DataGridView
        Dim fontScale As Single

        ' The smaller factor is used for fonts so text still fits in the direction that grew less.
        If _scaleX < _scaleY Then
            fontScale = _scaleX
        Else
            fontScale = _scaleY
        End If

        For controlIndex As Integer = 0 To parent.Controls.Count - 1
            If parent.Controls(controlIndex) Is _snapshot Then Continue For
            controlType = parent.Controls(controlIndex).GetType

            'First resize the controls itself
            parent.Controls(controlIndex).Width = parent.Controls(controlIndex).Width * _scaleX
            parent.Controls(controlIndex).Height = parent.Controls(controlIndex).Height * _scaleY
            ' Positions scale from the parent's origin: Left 100 with a factor of 1.25 becomes
            ' 125.
            parent.Controls(controlIndex).Left = parent.Controls(controlIndex).Left * _scaleX
            parent.Controls(controlIndex).Top = parent.Controls(controlIndex).Top * _scaleY

            'Now take care of the fonts, which differ by control type
            Select Case controlType
                ' Select Case compares exact types, so a class derived from DataGridView or
                ' TabControl falls to Case Else.
                Case GetType(DataGridView)
                    grid = CType(parent.Controls(controlIndex), DataGridView)
                    ' Only explicitly set style fonts are replaced; styles whose Font is Nothing
                    ' are left unchanged.
                    If grid.ColumnHeadersDefaultCellStyle.Font IsNot Nothing Then grid.ColumnHeadersDefaultCellStyle.Font = New Font(grid.ColumnHeadersDefaultCellStyle.Font.Name, grid.ColumnHeadersDefaultCellStyle.Font.Size * fontScale, grid.ColumnHeadersDefaultCellStyle.Font.Style)
                    If grid.DefaultCellStyle.Font IsNot Nothing Then grid.DefaultCellStyle.Font = New Font(grid.DefaultCellStyle.Font.Name, grid.DefaultCellStyle.Font.Size * fontScale, grid.DefaultCellStyle.Font.Style)
                    If grid.AlternatingRowsDefaultCellStyle.Font IsNot Nothing Then grid.AlternatingRowsDefaultCellStyle.Font = New Font(grid.AlternatingRowsDefaultCellStyle.Font.Name, grid.AlternatingRowsDefaultCellStyle.Font.Size * fontScale, grid.AlternatingRowsDefaultCellStyle.Font.Style)
                    If grid.RowsDefaultCellStyle.Font IsNot Nothing Then grid.RowsDefaultCellStyle.Font = New Font(grid.RowsDefaultCellStyle.Font.Name, grid.RowsDefaultCellStyle.Font.Size * fontScale, grid.RowsDefaultCellStyle.Font.Style)
                    ' Header and row heights follow the vertical factor and column widths the
                    ' horizontal one.
                    grid.ColumnHeadersHeight = grid.ColumnHeadersHeight * _scaleY
                    For i As Integer = 0 To grid.RowCount - 1
                        grid.Rows(i).Height = grid.Rows(i).Height * _scaleY
                    Next
                    For j As Integer = 0 To grid.ColumnCount - 1
                        grid.Columns(j).Width = grid.Columns(j).Width * _scaleX
                        If grid.Columns(j).HeaderCell.Style.Font IsNot Nothing Then grid.Columns(j).HeaderCell.Style.Font = New Font(grid.Columns(j).HeaderCell.Style.Font.Name, grid.Columns(j).HeaderCell.Style.Font.Size * fontScale, grid.Columns(j).HeaderCell.Style.Font.Style)
                        If grid.Columns(j).DefaultCellStyle.Font IsNot Nothing Then grid.Columns(j).DefaultCellStyle.Font = New Font(grid.Columns(j).DefaultCellStyle.Font.Name, grid.Columns(j).DefaultCellStyle.Font.Size * fontScale, grid.Columns(j).DefaultCellStyle.Font.Style)
                        ' Every cell's own font is checked, so the work grows with columns times
                        ' rows on each resize step.
                        For z As Integer = 0 To grid.RowCount - 1
                            If grid.Item(j, z).Style.Font IsNot Nothing Then grid.Item(j, z).Style.Font = New Font(grid.Item(j, z).Style.Font.Name, grid.Item(j, z).Style.Font.Size * fontScale, grid.Item(j, z).Style.Font.Style)
                        Next
                    Next
                Case GetType(TabControl)
                    Dim tabs As TabControl = CType(parent.Controls(controlIndex), TabControl)
                    tabs.ItemSize = New Size(tabs.ItemSize.Width * _scaleX, tabs.ItemSize.Height * _scaleY)
                    tabs.Font = New Font(tabs.Font.Name, tabs.Font.Size * fontScale, tabs.Font.Style)
                Case Else
                    parent.Controls(controlIndex).Font = New Font(parent.Controls(controlIndex).Font.Name, parent.Controls(controlIndex).Font.Size * fontScale, parent.Controls(controlIndex).Font.Style)
            End Select

            ' Recursion reaches nested containers; a UnitConversion.UnitConvert is itself resized
            ' above, but its children are not scaled.
            If parent.Controls(controlIndex).Controls.Count > 0 AndAlso Not controlType Is GetType(UnitConversion.UnitConvert) Then
                ScaleControls(parent.Controls(controlIndex))
            End If

        Next

    End Sub
    Private Sub Form_Resize(ByVal sender As Object, ByVal e As EventArgs)

        ' Static values persist across calls; isBusy makes the Resize events raised by ScaleForm
        ' and DoEvents return without work.
        Static isBusy As Boolean = False
        Static lastState As Integer = -1
        Dim stateChanged As Boolean = False

        If _form.Visible AndAlso isBusy = False Then
            ' Minimizing and restoring from minimized only record the state, so no scaling happens
            ' for those changes.
            If _form.WindowState = FormWindowState.Minimized Then
                lastState = _form.WindowState
                Exit Sub
            ElseIf lastState = FormWindowState.Minimized Then
                lastState = _form.WindowState
                Exit Sub
            Else
                ' The capture is taken once per drag and stays visible until Form_ResizeEnd hides
                ' it.
                If _snapshot.Visible = False Then
                    _snapshot.Location = New Point(0, 0)
                    _snapshot.Size = New Size(CType(_form.ClientRectangle.Size, Point))
                    _snapshot.BackColor = _form.BackColor
                    _snapshot.BackgroundImage = CaptureClientArea(_form)
                    _snapshot.BackgroundImageLayout = ImageLayout.Stretch
                    _snapshot.Visible = True
                    _snapshot.BringToFront()
                End If
                ' Maximizing or restoring from maximized raises no ResizeEnd, so the end step is
                ' called directly in that case.
                stateChanged = (_form.WindowState = FormWindowState.Maximized OrElse lastState = FormWindowState.Maximized)
                lastState = _form.WindowState
            End If
            isBusy = True
            _isResizing = True
            _snapshot.Size = _form.ClientRectangle.Size
            ' Lets the stretched overlay paint before the slower scaling runs.
            Application.DoEvents()
            ScaleForm(_form)
            If stateChanged Then Form_ResizeEnd(_form, EventArgs.Empty)
            isBusy = False
        End If

    End Sub
    Private Sub Form_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs)
        If _isResizing Then

            ScaleForm(_form)

            ' The bitmap is detached before it is disposed so the PictureBox never paints a
            ' disposed image.
            Dim oldImage As Image = _snapshot.BackgroundImage
            _snapshot.BackgroundImage = Nothing
            If oldImage IsNot Nothing Then oldImage.Dispose()
            _snapshot.Visible = False

            Application.DoEvents()

            _isResizing = False

            RaiseEvent ResizeEnded()

        End If

    End Sub
    Private Function CaptureClientArea(ByVal sourceForm As Form) As Bitmap
        'http://www.vbforums.com/showthread.php?131168-Resizing-a-form-is-not-smooth-on-systemparameters-nowheelmouse-and-what-is-this-scary-code!-%28VB-6%29
        Dim capture As Bitmap
        Dim screenPoint As Point
        Dim g As Graphics

        screenPoint = sourceForm.PointToScreen( _
                                New Point(CType(sourceForm.ClientRectangle.Location, Size)))
        capture = New Bitmap(sourceForm.ClientRectangle.Width, sourceForm.ClientRectangle.Height)

        g = Graphics.FromImage(capture)
        ' Copies the screen pixels, so anything lying over the form at that moment is captured
        ' too.
        g.CopyFromScreen(screenPoint.X, _
                         screenPoint.Y, _
                         0, _
                         0, _
                         capture.Size)
        g.Dispose()
        Return capture

    End Function
End Class
