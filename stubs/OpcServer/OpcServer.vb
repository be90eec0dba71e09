' Stands in for an OPC DA server (the plant's host software, not available here): it lists itself,
' accepts a group of items and serves each item's value from a text file of "tag = value" lines,
' re-read on every read so a value can be changed while the viewer runs.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO

Public Class OpcServer
    Public Const ServerName As String = "eRCM.SimOpcServer.1"

    ''' <summary>The tag file: the OPC_TAG_FILE environment variable, else OpcTags.txt beside the program.</summary>
    Public Shared Property TagFile As String = If(Environment.GetEnvironmentVariable("OPC_TAG_FILE"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OpcTags.txt"))

    Friend Connected As Boolean

    Public Shared Function GetOPCServers() As String()
        Return {ServerName}
    End Function

    Public Sub Connect(name As String)
        If name <> ServerName Then Throw New ArgumentException("OPC server '" & name & "' is not available.")
        ReadTags()
        Connected = True
    End Sub

    Public Sub Disconnect()
        Connected = False
    End Sub

    Public Function AddGroup(name As String) As OpcGroup
        If Not Connected Then Throw New InvalidOperationException("Not connected to an OPC server.")
        Return New OpcGroup(Me, name)
    End Function

    Friend Shared Function ReadTags() As Dictionary(Of String, String)
        Dim tags As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line As String In File.ReadAllLines(TagFile)
            Dim i As Integer = line.IndexOf("="c)
            If i > 0 Then tags(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
        Next
        Return tags
    End Function
End Class

Public Class OpcGroup
    Private ReadOnly _server As OpcServer
    Private _itemIds As String() = {}
    Public ReadOnly Property Name As String

    Friend Sub New(server As OpcServer, groupName As String)
        _server = server
        Name = groupName
    End Sub

    ''' <summary>Adds the items; an element is False where the server knows no such tag.</summary>
    Public Function AddItems(itemIds As String()) As Boolean()
        Dim tags As Dictionary(Of String, String) = OpcServer.ReadTags()
        _itemIds = itemIds
        Return Array.ConvertAll(itemIds, Function(id) tags.ContainsKey(id))
    End Function

    ''' <summary>One value per item: a Double or Boolean, or Nothing when the tag is gone or holds other text.</summary>
    Public Function Read() As Object()
        If Not _server.Connected Then Throw New InvalidOperationException("Not connected to an OPC server.")
        Dim tags As Dictionary(Of String, String) = OpcServer.ReadTags()
        Dim values(_itemIds.Length - 1) As Object
        For i As Integer = 0 To _itemIds.Length - 1
            Dim text As String = Nothing
            Dim number As Double
            Dim flag As Boolean
            If Not tags.TryGetValue(_itemIds(i), text) Then Continue For
            If Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, number) Then
                values(i) = number
            ElseIf Boolean.TryParse(text, flag) Then
                values(i) = flag
            End If
        Next
        Return values
    End Function
End Class
