Imports System.IO
Imports System.Reflection

Public Class ReportsTests

    <Fact>
    Public Sub PointReportStageTagsTakeTheStageGridAndBlankMissingStages()
        Assert.Equal("", ERCMViewer.PlotHelpers.Kernel.LoadViewerFile(ExampleUnit()))
        Assert.Equal(2, ERCMViewer.PlotHelpers.Kernel.NumberOfStages)
        Using f As New ERCMViewer.MainForm()
            Dim grid As DataGridView = f.gridStages
            ' Fourteen rows give the grid room for the row indexes that the placeholder code
            ' reads.
            grid.Rows.Add(14)
            grid(2, 0).Value = "205.23"
            grid(2, 3).Value = "250.3"
            grid(2, 3).Style.ForeColor = Color.Magenta
            Dim fill As MethodInfo = GetType(ERCMViewer.MainForm).GetMethod("FillStagePlaceholders", BindingFlags.Instance Or BindingFlags.NonPublic)

            ' The text argument is passed ByRef, so Invoke writes the filled text back into
            ' args(2). The magenta cell's value comes out wrapped in RTF bold, underline, italic
            ' and colour-table entry 6, then reset to cf1.
            Dim args As Object() = {2, 3, "[S2PS] [SS2] [S2PS] [S2TD] [S2ZS]", 2}
            fill.Invoke(f, args)
            Assert.Equal("[S2PS] Stage-2 205.23 \b\ul\i\cf6 250.3\b0\ul0\i0\cf1 ", args(2))

            ' Stage 3 does not exist in the two-stage example, so every stage-3 tag becomes empty
            ' while the spaces between tags remain.
            args = {10, 0, "x [SS3] [S3PS] [S3EFF]", 3}
            fill.Invoke(f, args)
            Assert.Equal("x   ", args(2))
        End Using
    End Sub

    <Fact>
    Public Sub PointReportIsWrittenAsPdfThroughTheRtfConverter()
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "PointReportTest.pdf")
        ' Deleting any earlier output first means the existence check below proves that this run
        ' wrote the file.
        File.Delete(pdf)
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            ' The program folder, formula engine, logo and templates are all set up here before
            ' GenerateReport runs.
            ERCMViewer.PlotHelpers.ProgramFolder = AppDomain.CurrentDomain.BaseDirectory & Path.DirectorySeparatorChar
            ERCMViewer.PlotHelpers.RpnEngine = New SubSystems.RP.Rpn()
            GetType(ERCMViewer.MainForm).GetMethod("LoadReportLogo", Flags).Invoke(form, Nothing)
            GetType(ERCMViewer.MainForm).GetMethod("LoadReportTemplates", Flags).Invoke(form, Nothing)
            form.OutputFilePath = pdf
            form.GenerateReport(True)
        End Using
        Assert.True(File.Exists(pdf))
        ' A PDF file starts with the %PDF signature, so the first four characters confirm the
        ' format.
        Assert.Equal("%PDF", File.ReadAllText(pdf).Substring(0, 4))
    End Sub

    <Fact>
    Public Sub LoadStepReportMarksARowWithAnUnknownLoadStepAndLeavesTheMainWindowLaidOut()
        Dim input As String = Path.Combine(Path.GetTempPath(), "LoadStepRows.txt")
        ' The file has a header line and one data row whose load step is 0, which matches no step
        ' in the example.
        File.WriteAllLines(input, {"LS;Ps;Pd;RPM;Torque;Ts1;Ts2", "0;60;600;1000;90;80;110"})
        Dim main As ERCMViewer.MainForm = ERCMViewer.My.MyProject.Forms.MainForm
        OpenInMainForm(main, ExampleUnit())
        Using report As New ERCMViewer.MultipointLoadStepForm()
            report.TextBox1.Text = input
            GetType(ERCMViewer.MultipointLoadStepForm).GetMethod("MakeReport", Flags).Invoke(report, Nothing)
        End Using
        ' The report is written next to the input with X added to its name. rows(1) is the marked
        ' data row.
        Dim rows As String() = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "LoadStepRowsX.txt"))
        Assert.EndsWith("SUPPLIED DATA OUT OF OPERATING RANGE(S) FOR THIS MODEL.", rows(1))
        ' Widening the main window by 40 must widen the menu strip by the same amount after the
        ' report has run.
        Dim menuWidth As Integer = main.MenuStrip1.Width
        main.Width += 40
        Assert.Equal(menuWidth + 40, main.MenuStrip1.Width)
    End Sub

End Class
