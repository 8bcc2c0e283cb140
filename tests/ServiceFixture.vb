' Starts the stand-in service of stubs/ on a free loopback port, once for all tests, and makes
' CS_WCF_Service proxies pointed at it.
Imports System.Data
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceModel
Imports CS_Repack_Mat_Check_MC3100_WCF.CSWCFService
Imports CSWCFServiceStub
Imports Xunit

Public Class ServiceFixture
    Implements IDisposable

    Private ReadOnly Host As ServiceHost
    Private ReadOnly Address As String

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Address = "http://localhost:" & port & "/CS%20WCF%20Service/CS%20WCF%20Service.svc"
        Host = CS_WCF_Service_Stub.Start(Address)
    End Sub

    Public Function NewService() As CS_WCF_Service
        Return New CS_WCF_Service() With {.Url = Address}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Close()
    End Sub
End Class

<CollectionDefinition("service")>
Public Class ServiceCollection
    Implements ICollectionFixture(Of ServiceFixture)
End Class

Public Module Tables
    ' The values of one column, in row order.
    Public Function Column(ByVal table As DataTable, ByVal name As String) As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) row(name).ToString()).ToArray()
    End Function

    ' A named table of one column, a row a value, as the handheld submits it.
    Public Function Submitted(ByVal name As String, ByVal ParamArray values() As String) As DataTable
        Dim table As New DataTable("Submitted")
        table.Columns.Add(name)
        For Each value In values
            table.Rows.Add(value)
        Next
        Return table
    End Function
End Module
