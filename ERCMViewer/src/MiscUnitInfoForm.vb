''' <summary>
''' When the form loads, it fills a two-column grid with name and data values from
''' PlotHelpers.Kernel, one pair per row, after turning on double buffering for the grid.
''' </summary>
Public Class MiscUnitInfoForm

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call PlotHelpers.SetDoubleBuffered(Me.DataGridView1, True)

        Dim i As Int32
        With Me.DataGridView1
            .Rows.Add(64) 'static row space to start
            ' The name and data columns split the grid's width 25/75, sized once at load.
            .Columns(0).Width = CInt(.Width * 0.25)
            .Columns(1).Width = CInt(.Width * 0.75)
            For i = 0 To .RowCount - 1
                ' Grid rows count from 0, but the Kernel lookups are called from index 1, so row i
                ' shows entry i + 1.
                .Item(0, i).Value = PlotHelpers.Kernel.DB_IDName(i + 1)
                .Item(1, i).Value = PlotHelpers.Kernel.DB_Data(i + 1)
            Next i
        End With

    End Sub

End Class
