''' <summary>
''' OPC client for live monitoring: one group of up to ten items (1-based sOPCItem), polled by
''' MainForm's timerOPC through GetOpcData.
''' </summary>
Public Class OpcMonitor
    Public bDebugging As Boolean
    Public bActive As Boolean
    Public iActiveGroup As Integer
    Public iActiveItem As Integer
    Public sGroupName As String
    Public sServerName As String
    Public tUpdateRate As Integer
    Public sOPCItem(10) As String
    ''' <summary>1-based position of the item the server refused, or 0 when the server itself failed.</summary>
    Public iOPCDFire As Integer
    Public OPC_ThreadsError As Boolean

    Private _server As OpcServer
    Private _group As OpcGroup
    Private _values(10) As Object

    ''' <summary>Element 0 is unused, as in the 1-based list the scan form reads.</summary>
    Public Function GetOpcServers() As String()
        Return New String() {""}.Concat(OpcServer.GetOPCServers()).ToArray()
    End Function

    Public Function bInitializeOpc() As Boolean
        iOPCDFire = 0
        Try
            _server = New OpcServer()
            _server.Connect(sServerName)
            _group = _server.AddGroup(sGroupName)
            Dim accepted() As Boolean = _group.AddItems(sOPCItem.Skip(1).Take(iActiveItem).ToArray())
            iOPCDFire = Array.IndexOf(accepted, False) + 1
            If iOPCDFire = 0 Then Return True
        Catch ex As Exception
        End Try
        CloseOpcConnection()
        Return False
    End Function

    Public Sub GetOpcData()
        Try
            Dim values() As Object = _group.Read()
            Array.Copy(values, 0, _values, 1, values.Length)
            OPC_ThreadsError = False
        Catch ex As Exception
            Array.Clear(_values, 0, _values.Length)
            OPC_ThreadsError = True
        End Try
    End Sub

    Public Function ItemValue(index As Integer) As Object
        Return _values(index)
    End Function

    ''' <summary>Drops the earlier group, so that the next bInitializeOpc reads the new tags.</summary>
    Public Sub StartReadingOPC()
        CloseOpcConnection()
    End Sub

    Public Sub CloseOpcConnection()
        If _server IsNot Nothing Then _server.Disconnect()
        _server = Nothing
        _group = Nothing
        Array.Clear(_values, 0, _values.Length)
    End Sub

    Public Sub Disconnect()
        CloseOpcConnection()
    End Sub
End Class
