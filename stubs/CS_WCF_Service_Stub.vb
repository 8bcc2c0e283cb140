' Stand-in for the company's WCF service ICS_WCF_Service and its database, which can't be had here.
' It self-hosts the service's contract on BasicHttpBinding, so that CS_WCF_Service can call its 23
' operations, and keeps its data in memory, read at start from data.xml beside this program. Reads
' return the rows that match their arguments; submits change those rows and answer True, or change
' nothing and answer False with an ErrorMsg that names what the data doesn't hold.
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Linq
Imports System.ServiceModel

<ServiceContract()>
Public Interface ICS_WCF_Service
    <OperationContract()> Function GetUser() As DataTable
    <OperationContract()> Function MC_CL_GetMCbyIN_NO(ByVal InNo As String) As DataTable
    <OperationContract()> Function MC_CL_Submit(ByVal dt As DataTable, ByVal UserID As String) As Boolean
    <OperationContract()> Function ASS_CH_GetDepartment() As DataTable
    <OperationContract()> Function ASS_CH_GetAssetByDepartment(ByVal Dep As String) As DataTable
    <OperationContract()> Function ASS_CH_GetAssetByAssetCode(ByVal AssetCode As String) As DataTable
    <OperationContract()> Function ASS_CH_Submit(ByVal dt As DataTable, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function CH_ST_GetStockArea() As DataTable
    <OperationContract()> Function CH_ST_Submit(ByVal dt As DataTable, ByVal Round As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function CUT_MAT_CH_GetPlaningData() As DataTable
    <OperationContract()> Function CUT_MAT_CH_GetMasterList() As DataTable
    <OperationContract()> Function CUT_MAT_CH_GetSEMIData() As DataTable
    <OperationContract()> Function CUT_MAT_CH_GetSEMIPack(ByVal MatNo As String, ByVal Size As String) As DataTable
    <OperationContract()> Function CUT_MAT_CH_Submit(ByVal PlanNo As String, ByVal MatNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function LO_CH_GetDoPack(ByVal DoNo As String) As DataTable
    <OperationContract()> Function LO_CH_GetDoPackByMasterSheet(ByVal MasterSheet As String) As DataTable
    <OperationContract()> Function LO_CH_GetPack(ByVal PackNo As String) As DataTable
    <OperationContract()> Function LO_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function SCALE_CH_GetDoPack(ByVal DoNo As String) As DataTable
    <OperationContract()> Function SCALE_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function UP_ST_Submit(ByVal dt As DataTable, ByVal STArea As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
    <OperationContract()> Function REPACK_MAT_CH_GetRePackData() As DataTable
    <OperationContract()> Function REPACK_MAT_CH_Submit(ByVal OrderNo As String, ByVal PackNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
End Interface

' One instance serves every call, one call at a time, so the data needs no lock.
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class CS_WCF_Service_Stub
    Implements ICS_WCF_Service

    Public Const DefaultAddress As String = "http://localhost:8733/CS%20WCF%20Service/CS%20WCF%20Service.svc"
    Private ReadOnly Data As New DataSet("Data")

    Public Sub New(ByVal dataFile As String)
        Data.ReadXml(dataFile)
    End Sub

    ''' <summary>Opens the service at address, with fresh data from data.xml beside this program.</summary>
    Public Shared Function Start(ByVal address As String) As ServiceHost
        Dim dataFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.xml")
        Dim host As New ServiceHost(New CS_WCF_Service_Stub(dataFile), New Uri(address))
        host.AddServiceEndpoint(GetType(ICS_WCF_Service), New BasicHttpBinding(), "")
        host.Open()
        Return host
    End Function

    Public Shared Sub Main(ByVal args() As String)
        Dim address = If(args.Length > 0, args(0), DefaultAddress)
        Start(address)
        Console.WriteLine("CS_WCF_Service stand-in listening at " & address)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ' keys are pairs of a column and the value it must hold.
    Private Function Find(ByVal table As String, ByVal ParamArray keys() As String) As DataRow()
        Return Data.Tables(table).Select().Where(Function(row) Enumerable.Range(0, keys.Length \ 2).All(Function(i) row(keys(2 * i)).ToString() = keys(2 * i + 1))).ToArray()
    End Function

    ' The matching rows (all of them where no key is given), in a table named after theirs.
    Private Function Read(ByVal table As String, ByVal ParamArray keys() As String) As DataTable
        Dim result = Data.Tables(table).Clone()
        For Each row In Find(table, keys)
            result.ImportRow(row)
        Next
        Return result
    End Function

    ' Sets changes (pairs of a column and its new value) in the rows that each set of keys finds. Where a
    ' set finds nothing, or no set is given, nothing changes and ErrorMsg names what is missing.
    Private Function Change(ByVal table As String, ByVal keySets As IEnumerable(Of String()), ByRef ErrorMsg As String, ByVal ParamArray changes() As String) As Boolean
        Dim rows As New List(Of DataRow)
        For Each keys In keySets
            Dim found = Find(table, keys)
            If found.Length = 0 Then
                ErrorMsg = table & " not found: " & String.Join(", ", Enumerable.Range(0, keys.Length \ 2).Select(Function(i) keys(2 * i) & " '" & keys(2 * i + 1) & "'"))
                Return False
            End If
            rows.AddRange(found)
        Next
        If rows.Count = 0 Then
            ErrorMsg = table & " not found: no rows given"
            Return False
        End If
        For Each row In rows
            For i = 0 To changes.Length - 1 Step 2
                row(changes(i)) = changes(i + 1)
            Next
        Next
        ErrorMsg = ""
        Return True
    End Function

    Private Shared Function KeySet(ByVal ParamArray columnsAndValues() As String) As IEnumerable(Of String())
        Return {columnsAndValues}
    End Function

    ' One set of keys a row of dt: the value of its column.
    Private Shared Function KeysOf(ByVal dt As DataTable, ByVal column As String) As IEnumerable(Of String())
        If dt Is Nothing Then Return {}
        Return dt.Select().Select(Function(row) New String() {column, row(column).ToString()})
    End Function

    Public Function GetUser() As DataTable Implements ICS_WCF_Service.GetUser
        Return Read("Users")
    End Function

    Public Function MC_CL_GetMCbyIN_NO(ByVal InNo As String) As DataTable Implements ICS_WCF_Service.MC_CL_GetMCbyIN_NO
        Return Read("MC", "IN_NO", InNo)
    End Function

    Public Function MC_CL_Submit(ByVal dt As DataTable, ByVal UserID As String) As Boolean Implements ICS_WCF_Service.MC_CL_Submit
        Return Change("MC", KeysOf(dt, "IN_NO"), "", "CheckedBy", UserID)
    End Function

    Public Function ASS_CH_GetDepartment() As DataTable Implements ICS_WCF_Service.ASS_CH_GetDepartment
        Return Read("Department")
    End Function

    Public Function ASS_CH_GetAssetByDepartment(ByVal Dep As String) As DataTable Implements ICS_WCF_Service.ASS_CH_GetAssetByDepartment
        Return Read("Asset", "Dep", Dep)
    End Function

    Public Function ASS_CH_GetAssetByAssetCode(ByVal AssetCode As String) As DataTable Implements ICS_WCF_Service.ASS_CH_GetAssetByAssetCode
        Return Read("Asset", "AssetCode", AssetCode)
    End Function

    Public Function ASS_CH_Submit(ByVal dt As DataTable, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.ASS_CH_Submit
        Return Change("Asset", KeysOf(dt, "AssetCode"), ErrorMsg, "CheckedBy", UserID)
    End Function

    Public Function CH_ST_GetStockArea() As DataTable Implements ICS_WCF_Service.CH_ST_GetStockArea
        Return Read("StockArea")
    End Function

    Public Function CH_ST_Submit(ByVal dt As DataTable, ByVal Round As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.CH_ST_Submit
        Return Change("Pack", KeysOf(dt, "PackNo"), ErrorMsg, "CountRound", Round, "CountedBy", UserID)
    End Function

    Public Function CUT_MAT_CH_GetPlaningData() As DataTable Implements ICS_WCF_Service.CUT_MAT_CH_GetPlaningData
        Return Read("Planing")
    End Function

    Public Function CUT_MAT_CH_GetMasterList() As DataTable Implements ICS_WCF_Service.CUT_MAT_CH_GetMasterList
        Return Read("MasterList")
    End Function

    Public Function CUT_MAT_CH_GetSEMIData() As DataTable Implements ICS_WCF_Service.CUT_MAT_CH_GetSEMIData
        Return Read("SEMI")
    End Function

    Public Function CUT_MAT_CH_GetSEMIPack(ByVal MatNo As String, ByVal Size As String) As DataTable Implements ICS_WCF_Service.CUT_MAT_CH_GetSEMIPack
        Return Read("Pack", "MatNo", MatNo, "Size", Size)
    End Function

    Public Function CUT_MAT_CH_Submit(ByVal PlanNo As String, ByVal MatNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.CUT_MAT_CH_Submit
        Return Change("Planing", KeySet("PlanNo", PlanNo, "MatNo", MatNo), ErrorMsg, "CheckedBy", UserID)
    End Function

    Public Function LO_CH_GetDoPack(ByVal DoNo As String) As DataTable Implements ICS_WCF_Service.LO_CH_GetDoPack
        Return Read("Pack", "DoNo", DoNo)
    End Function

    Public Function LO_CH_GetDoPackByMasterSheet(ByVal MasterSheet As String) As DataTable Implements ICS_WCF_Service.LO_CH_GetDoPackByMasterSheet
        Return Read("Pack", "MasterSheet", MasterSheet)
    End Function

    Public Function LO_CH_GetPack(ByVal PackNo As String) As DataTable Implements ICS_WCF_Service.LO_CH_GetPack
        Return Read("Pack", "PackNo", PackNo)
    End Function

    Public Function LO_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.LO_CH_Submit
        Return Change("Pack", KeySet("DoNo", DoNo), ErrorMsg, "LoadedBy", UserID)
    End Function

    ' The scale sees a DO's packs by their weight.
    Public Function SCALE_CH_GetDoPack(ByVal DoNo As String) As DataTable Implements ICS_WCF_Service.SCALE_CH_GetDoPack
        Return New DataView(Read("Pack", "DoNo", DoNo)).ToTable("ScalePack", False, "PackNo", "DoNo", "MatNo", "Weight", "ScaledBy")
    End Function

    Public Function SCALE_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.SCALE_CH_Submit
        Return Change("Pack", KeySet("DoNo", DoNo), ErrorMsg, "ScaledBy", UserID)
    End Function

    Public Function UP_ST_Submit(ByVal dt As DataTable, ByVal STArea As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.UP_ST_Submit
        Return Change("StockArea", KeySet("STArea", STArea), ErrorMsg) AndAlso
            Change("Pack", KeysOf(dt, "PackNo"), ErrorMsg, "STArea", STArea, "MovedBy", UserID)
    End Function

    Public Function REPACK_MAT_CH_GetRePackData() As DataTable Implements ICS_WCF_Service.REPACK_MAT_CH_GetRePackData
        Return Read("RePack")
    End Function

    Public Function REPACK_MAT_CH_Submit(ByVal OrderNo As String, ByVal PackNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean Implements ICS_WCF_Service.REPACK_MAT_CH_Submit
        Return Change("RePack", KeySet("OrderNo", OrderNo, "PackNo", PackNo), ErrorMsg, "RepackedBy", UserID)
    End Function
End Class
