Imports System.IO

Public Class FormsTests

    <Fact>
    Public Sub OpcMonitorReadsTagFileThroughStandInServer()
        ' Every tag line has the form "name = value". The monitor reads this temporary file
        ' through OpcServer.TagFile, so rewriting the file later changes what the next GetOpcData
        ' call returns.
        Dim tagFile As String = Path.GetTempFileName()
        File.WriteAllLines(tagFile, {"Unit1.Ps = 250.5", "Unit1.Online = text"})
        OpcServer.TagFile = tagFile
        Dim monitor As New ERCMViewer.OpcMonitor()
        ' The server name is taken from index 1 of GetOpcServers. Setting a different name near
        ' the end makes initialisation fail.
        monitor.sServerName = monitor.GetOpcServers()(1)
        monitor.sGroupName = "Group1"
        monitor.iActiveItem = 2
        monitor.sOPCItem(1) = "Unit1.Ps"
        monitor.sOPCItem(2) = "Unit1.Online"

        ' Initialisation must succeed before GetOpcData is called. A value that does not parse as
        ' a number, like "text", comes back as Nothing rather than zero.
        Assert.True(monitor.bInitializeOpc())
        monitor.GetOpcData()
        Assert.Equal(250.5, monitor.ItemValue(1))
        Assert.Null(monitor.ItemValue(2))

        ' Rewriting the file between reads shows that each GetOpcData call fetches the values
        ' again instead of keeping the first ones.
        File.WriteAllLines(tagFile, {"Unit1.Ps = 300", "Unit1.Online = 4"})
        monitor.GetOpcData()
        Assert.Equal(300.0, monitor.ItemValue(1))
        Assert.Equal(4.0, monitor.ItemValue(2))

        ' An item name the tag file lacks fails initialisation, and iOPCDFire then reads 2, the
        ' same number as the changed item slot. An unknown server name leaves it at 0.
        monitor.sOPCItem(2) = "Unit1.Pd"
        Assert.False(monitor.bInitializeOpc())
        Assert.Equal(2, monitor.iOPCDFire)
        monitor.sServerName = "Other.Server"
        Assert.False(monitor.bInitializeOpc())
        Assert.Equal(0, monitor.iOPCDFire)
        File.Delete(tagFile)
    End Sub

    <Fact>
    Public Sub RodLoadPlotAddsInertiaToGasLoadAndMarksEachReversal()
        Using form As New ERCMViewer.MainForm(), plot As New ERCMViewer.RawDataSettings()
            OpenInMainForm(form, ExampleUnit())
            plot.StepNum = 1
            plot.CurrentCurvePoint = 1
            Dim plotType As Type = GetType(ERCMViewer.RawDataSettings)
            ' HandleFormLoad and RodLoad are private, so they are reached by reflection with the
            ' shared Flags. StepNum and CurrentCurvePoint are set before the load handler runs.
            plotType.GetMethod("HandleFormLoad", Flags).Invoke(plot, {plot, EventArgs.Empty})
            ' Curve 2 is checked against the inertia load and curve 0 against the sum of curves 1
            ' and 2.
            Dim rodLoad = Function(curve As Integer, angle As Integer) CDbl(plotType.GetMethod("RodLoad", Flags).Invoke(plot, {curve, angle}))

            With ERCMViewer.PlotHelpers.Kernel
                Dim crankRadius As Double = .ACI_FrameStroke / 2
                ' Angular speed is rpm × π/30, and (1 + r/L) is the crank-slider factor at zero
                ' crank angle, with r as half the stroke and L as the connecting-rod length.
                Dim inertiaAtTopCentre As Double = -.ThrowInfo(1, 23) / 32.174 * crankRadius / 12 * (.ACI_CurrentRPM * Math.PI / 30) ^ 2 * (1 + crankRadius / .ACI_FrameConnRodLength)
                ' The bounds are written high-to-low, so this ±0.1 % window forms a valid range
                ' only while the expected inertia is negative.
                Assert.InRange(rodLoad(2, 0), inertiaAtTopCentre * 1.001, inertiaAtTopCentre * 0.999)
            End With
            ' Checks all 361 whole-degree angles, 0 to 360 inclusive, each within 0.01.
            For n As Integer = 0 To 360
                Assert.Equal(rodLoad(1, n) + rodLoad(2, n), rodLoad(0, n), 0.01)
            Next
            Dim reversals As List(Of Single) = plotType.GetMethod("PinReversals", Flags).Invoke(plot, Nothing)
            Assert.NotEmpty(reversals)
            ' A reversal at 187.4 checks degrees 187 and 188. The product of the total load at
            ' those two degrees must not be positive, meaning the load changes sign or touches
            ' zero between them.
            For Each angle As Single In reversals
                Dim n As Integer = CInt(Math.Floor(angle))
                Assert.True(rodLoad(0, n) * rodLoad(0, n + 1) <= 0)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ProSimTableFormShowsTheGridOfTheExampleOnOpening()
        Dim rvf As String = Path.Combine(Path.GetTempPath(), "ProSim18.rvf")
        ' The copy differs from the example only in its Method entry. An empty result from
        ' LoadViewerFile is what these tests treat as a successful load.
        File.WriteAllText(rvf, File.ReadAllText(ExampleUnit()).Replace("Method=2", "Method=7"))
        Assert.Equal("", ERCMViewer.PlotHelpers.Kernel.LoadViewerFile(rvf))
        ERCMViewer.PlotHelpers.CurrentFileName = rvf
        Using f As New ERCMViewer.GenerateTableForm()
            f.Show()
            ' The values are the stage 1 minimum, step and count for Ps, then the same three for
            ' Ts; for example, 137 Ps rows starting at 24 in steps of 2.
            Assert.Equal({24.0F, 2.0F, 137.0F, 40.0F, 5.0F, 63.0F}, {f.ucStg1PsMin.ReturnValue, f.ucStg1DeltaP.ReturnValue, f.ucStg1Rows.ReturnValue, f.ucStg1TsMin.ReturnValue, f.ucStg1DeltaT.ReturnValue, f.ucStg1Cols.ReturnValue})
            Assert.Equal(885.0F, f.ucStg2PdMax.ReturnValue)
            Assert.Equal(f.ucStg1PdMax.ReturnValue, f.ucStg2PsMax.ReturnValue) ' stage 2 takes in what stage 1 gives out
        End Using
    End Sub

    <Fact>
    Public Sub CylinderGraphTriesThePressureDropsInPercentAndPutsThemBack()
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            ' As Plots > PV/PT opens it: the graph target is set before the point is calculated.
            ERCMViewer.PlotHelpers.Kernel.ACI_SetCylinderToGraph(1)
            ERCMViewer.PlotHelpers.Kernel.ACI_CalcSinglePoint(1, True, True)
            ' loadStepId is set in the initializer because Show runs the load, which needs it.
            Using graph As New ERCMViewer.CrankAnalysisForm With {.loadStepId = 1}
                graph.Show() ' the load tries the shown values on the kernel and writes the saved ones back
                Assert.Equal(1.0F, graph.ucDynAnalysis10.ReturnValue, 3) ' the file's 1 %
                Assert.Equal(1.0F, ERCMViewer.PlotHelpers.Kernel.HECylinderInfo(1, 143), 3)
                Assert.Equal(1.0F, ERCMViewer.PlotHelpers.Kernel.CECylinderInfo(1, 143), 3)
            End Using
            ' Setting the graph target back to -1 keeps it from carrying over into later tests,
            ' which share the same kernel.
            ERCMViewer.PlotHelpers.Kernel.ACI_SetCylinderToGraph(-1)
        End Using
    End Sub


    <Fact>
    Public Sub SensitivityCheckAtOneSpeedRunsEveryPressurePair()
        Dim main As ERCMViewer.MainForm = ERCMViewer.My.MyProject.Forms.MainForm
        OpenInMainForm(main, ExampleUnit())
        Using check As New ERCMViewer.SensitivityCheckForm()
            check.Show()
            ' Each row is a from/to pair for one quantity. The row with 1000 to 1000 gives a
            ' single speed, and the last two rows are temperature pairs.
            Dim ranges As String(,) = {{"50", "70"}, {"500", "700"}, {"1000", "1000"}, {"70", "90"}, {"100", "120"}}
            For row As Integer = 0 To 4
                check.Grid1(1, row).Value = ranges(row, 0)
                check.Grid1(2, row).Value = ranges(row, 1)
            Next
            ' PerformClick runs the proceed handler synchronously, so the label is already updated
            ' by the time it is read.
            check.cmdProceed.PerformClick()
            Assert.Equal("100", check.lblNumPoints.Text) ' 5 Ps x 5 Pd x 1 speed x 4 temperature corners
        End Using
    End Sub
End Class
