''' <summary>
''' Fills a read-only table from public fields that the caller sets before the form loads: three
''' label texts, column header values, a row span and one tab-separated data string. On load, it
''' builds a frozen label column, adds numeric columns headed by an arithmetic series, and labels
''' each row through MainForm.FormatedRPM. It then spreads the data across the cells row by row.
''' </summary>
Public Class CellDetailsForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public _cellData As String

    Public _columnCount As Integer
    Public _rowCount As Integer

    Public _tsModeText, _psText, _pdText As String
    Public _startValue, _stepFactor As Single
    ''' <summary>
    ''' One row label is written per value from _rowStart to _rowEnd inclusive, so this span must
    ''' fit within _rowCount rows.
    ''' </summary>
    Public _rowStart As Integer
    Public _rowEnd As Integer

    Private Sub CellDetailsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.lblTsMode.Text = _tsModeText
        Me.lblPs.Text = _psText
        Me.lblPd.Text = _pdText

        PlotHelpers.SetDoubleBuffered(Me.gridTable, True)


        Me.gridTable.Columns.Add("Col LS", "")
        Me.gridTable.Columns(0).Frozen = True
        Me.gridTable.Columns(0).DefaultCellStyle.BackColor = Me.gridTable.ColumnHeadersDefaultCellStyle.BackColor
        Me.gridTable.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        Dim mf2, mc2, nX2 As Integer
        Dim nXtemp2 As Single = Me._startValue
        For nX2 = 1 To Me._columnCount
            Me.gridTable.Columns.Add("Col" & nX2, CStr(nXtemp2))
            ' Each data column takes 8% of the grid width, so a 500-pixel grid gives 40-pixel
            ' columns.
            Me.gridTable.Columns(nX2).Width = CInt(Me.gridTable.Width * 0.08)
            Me.gridTable.Columns(nX2).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Headers climb by the step factor, e.g. 10, 15, 20 from 10 with a factor of 5.
            nXtemp2 += Me._stepFactor
        Next nX2

        Me.gridTable.Rows.Add(Me._rowCount)

        nX2 = 0
        For mf2 = Me._rowStart To Me._rowEnd
            Me.gridTable(0, nX2).Value = MainForm.FormatedRPM(mf2)
            nX2 += 1
        Next mf2

        nX2 = 0
        ' Needs at least _rowCount times _columnCount fields; extra fields are ignored, while too
        ' few throws.
        Dim temp2 As String() = Me._cellData.Split(CChar(vbTab))

        ' Fills rows left to right. With three data columns, field index 3 lands in row 1, column
        ' 1.
        For mf2 = 0 To Me.gridTable.RowCount - 1
            For mc2 = 1 To Me.gridTable.ColumnCount - 1
                Me.gridTable(mc2, mf2).Value = temp2(nX2)

                nX2 += 1
            Next mc2
        Next mf2

    End Sub


End Class
