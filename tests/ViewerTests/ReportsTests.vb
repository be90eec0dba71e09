Imports System.IO
Imports System.Reflection

Public Class ReportsTests

    Private Shared Function ExampleUnit() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "001_ERCMViewer", "src", "Examples", "ExampleUnit.rvf"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "001_ERCMViewer", "src", "Examples", "ExampleUnit.rvf")
    End Function

    <Fact>
    Public Sub PointReportStageTagsTakeTheStageGridAndBlankMissingStages()
        Assert.Equal("", ERCMViewer.PlotHelpers.Kernel.LoadViewerFile(ExampleUnit()))
        Assert.Equal(2, ERCMViewer.PlotHelpers.Kernel.NumberOfStages)
        Using f As New ERCMViewer.MainForm()
            Dim grid As DataGridView = f.gridStages
            grid.Rows.Add(14)
            grid(2, 0).Value = "205.23"
            grid(2, 3).Value = "250.3"
            grid(2, 3).Style.ForeColor = Color.Magenta
            Dim fill As MethodInfo = GetType(ERCMViewer.MainForm).GetMethod("FillStagePlaceholders", BindingFlags.Instance Or BindingFlags.NonPublic)

            Dim args As Object() = {2, 3, "[S2PS] [SS2] [S2PS] [S2TD] [S2ZS]", 2}
            fill.Invoke(f, args)
            Assert.Equal("[S2PS] Stage-2 205.23 \b\ul\i\cf6 250.3\b0\ul0\i0\cf1 ", args(2))

            args = {10, 0, "x [SS3] [S3PS] [S3EFF]", 3}
            fill.Invoke(f, args)
            Assert.Equal("x   ", args(2))
        End Using
    End Sub

End Class
