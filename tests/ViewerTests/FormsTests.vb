Imports System.IO

Public Class FormsTests

    <Fact>
    Public Sub OpcMonitorReadsTagFileThroughStandInServer()
        Dim tagFile As String = Path.GetTempFileName()
        File.WriteAllLines(tagFile, {"Unit1.Ps = 250.5", "Unit1.Online = text"})
        OpcServer.TagFile = tagFile
        Dim monitor As New ERCMViewer.OpcMonitor()
        monitor.sServerName = monitor.GetOpcServers()(1)
        monitor.sGroupName = "Group1"
        monitor.iActiveItem = 2
        monitor.sOPCItem(1) = "Unit1.Ps"
        monitor.sOPCItem(2) = "Unit1.Online"

        Assert.True(monitor.bInitializeOpc())
        monitor.GetOpcData()
        Assert.Equal(250.5, monitor.ItemValue(1))
        Assert.Null(monitor.ItemValue(2))

        File.WriteAllLines(tagFile, {"Unit1.Ps = 300", "Unit1.Online = 4"})
        monitor.GetOpcData()
        Assert.Equal(300.0, monitor.ItemValue(1))
        Assert.Equal(4.0, monitor.ItemValue(2))

        monitor.sOPCItem(2) = "Unit1.Pd"
        Assert.False(monitor.bInitializeOpc())
        Assert.Equal(2, monitor.iOPCDFire)
        monitor.sServerName = "Other.Server"
        Assert.False(monitor.bInitializeOpc())
        Assert.Equal(0, monitor.iOPCDFire)
        File.Delete(tagFile)
    End Sub

End Class
