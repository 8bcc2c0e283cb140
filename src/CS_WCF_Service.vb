' Acts as a SOAP-over-HTTP client: each remote operation has a blocking method and a Begin/End
' pair. All three forms pass an operation name and a positional argument array to the base class's
' Invoke, BeginInvoke or EndInvoke, which build the request and parse the reply into an object
' array. Element 0 of that array is the return value. For operations with a ByRef ErrorMsg,
' element 1 is the message the server returns. The only shared state is the endpoint Url, and an
' asynchronous call is finished by giving its IAsyncResult to the matching End method.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding name and namespace declared here are read by the base class together with each
''' operation's SoapDocumentMethodAttribute to lay out the messages. DebuggerStepThrough makes the
''' debugger step over these members. The "code" designer category makes the class open in the code
''' editor rather than a designer surface.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ICS_WCF_Service", [Namespace]:="http://tempuri.org/")>  _
Public Class CS_WCF_Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Only the endpoint is set here. Timeout, credentials and proxy settings keep the base class
    ''' defaults unless the caller changes them on the instance after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' This is only the default address. Assign Url on an instance before calling to reach
        ' another server, because each Invoke and BeginInvoke reads the current value.
        Me.Url = "http://appserver.example/CS%20WCF%20Service/CS%20WCF%20Service.svc"
    End Sub
    
    ''' <summary>
    ''' The first attribute argument becomes the SOAPAction header. Literal use with Wrapped style
    ''' puts the arguments inside a request element named after the operation, so parameter names
    ''' and order here are part of the wire contract.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/GetUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetUser() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Invoke locates this method by the name string to read its attributes, so the string must
        ' equal the method name exactly. New Object(-1) {} is a zero-length array because the
        ' operation takes no arguments. The call blocks until the reply arrives, and a SOAP fault
        ' is raised as a SoapException.
        Dim results() As Object = Me.Invoke("GetUser", New Object(-1) {})
        ' IsNullable on the return lets the server send a nil element. In that case results(0) is
        ' Nothing and CType hands Nothing to the caller instead of throwing, so callers should
        ' test for it.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Sends the same request without waiting. The callback, if supplied, runs when the reply is
    ''' ready, and asyncState comes back unchanged as IAsyncResult.AsyncState for the caller's own
    ''' bookkeeping.
    ''' </summary>
    Public Function BeginGetUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetUser", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Expects the IAsyncResult that BeginGetUser returned on this instance. EndInvoke waits if the
    ''' reply is still pending and rethrows any fault or transport error raised while the request
    ''' ran.
    ''' </summary>
    Public Function EndGetUser(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' This operation uses the same document/literal wrapped layout as GetUser, with InNo as the
    ''' only child element of the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/MC_CL_GetMCbyIN_NO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MC_CL_GetMCbyIN_NO(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal InNo As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Because InNo is marked IsNullable, a Nothing value goes out as an explicit nil element
        ' instead of being dropped from the message.
        Dim results() As Object = Me.Invoke("MC_CL_GetMCbyIN_NO", New Object() {InNo})
        ' The reply carries no out values, so the results array holds just the table in element 0.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Arguments are matched to the synchronous method's parameters by position, so the array here
    ''' must list them exactly as MC_CL_GetMCbyIN_NO declares them.
    ''' </summary>
    Public Function BeginMC_CL_GetMCbyIN_NO(ByVal InNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("MC_CL_GetMCbyIN_NO", New Object() {InNo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a BeginMC_CL_GetMCbyIN_NO call. The reply layout is the same as the blocking
    ''' call's, so the table is read from element 0.
    ''' </summary>
    Public Function EndMC_CL_GetMCbyIN_NO(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Sends a table and a user id and gets back only a Boolean. Unlike the other Submit operations
    ''' here, there is no ErrorMsg, so a False reply comes with no text from the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/MC_CL_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MC_CL_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String) As Boolean
        ' The DataTable is sent through XML serialization with its schema. A table without a
        ' TableName cannot be serialized, and the call then throws.
        Dim results() As Object = Me.Invoke("MC_CL_Submit", New Object() {dt, UserID})
        ' Element 0 holds the deserialized Boolean. Under Visual Basic rules a Nothing would also
        ' convert to False, which a caller could not tell apart from a False reply.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The table may be serialized after this method has returned, so leave it unchanged until
    ''' EndMC_CL_Submit completes.
    ''' </summary>
    Public Function BeginMC_CL_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("MC_CL_Submit", New Object() {dt, UserID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Errors from the request surface here rather than inside the callback. The caller's callback
    ''' should call this method inside its own error handling.
    ''' </summary>
    Public Function EndMC_CL_Submit(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Fetches rows for a single AssetCode string. The reply is one DataTable, or Nothing when the
    ''' server answers with a nil element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetAssetByAssetCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ASS_CH_GetAssetByAssetCode(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal AssetCode As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' The array must hold exactly one entry to match the single AssetCode parameter the
        ' attribute metadata describes.
        Dim results() As Object = Me.Invoke("ASS_CH_GetAssetByAssetCode", New Object() {AssetCode})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Pass the asset code now, because the arguments are fixed when the request is started and
    ''' cannot be changed before EndASS_CH_GetAssetByAssetCode.
    ''' </summary>
    Public Function BeginASS_CH_GetAssetByAssetCode(ByVal AssetCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ASS_CH_GetAssetByAssetCode", New Object() {AssetCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Only use this with the IAsyncResult returned by BeginASS_CH_GetAssetByAssetCode, since the
    ''' cast expects that operation's DataTable reply.
    ''' </summary>
    Public Function EndASS_CH_GetAssetByAssetCode(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Queries by the Dep string. The pattern is the same as the asset-code lookup, but the request
    ''' element is named Dep.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetAssetByDepartment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ASS_CH_GetAssetByDepartment(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Dep As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Dep is sent under the element name taken from the parameter, so renaming the parameter
        ' changes the message the server receives.
        Dim results() As Object = Me.Invoke("ASS_CH_GetAssetByDepartment", New Object() {Dep})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Asynchronous form of the Dep query. The callback and asyncState behave as they do for the
    ''' other Begin methods.
    ''' </summary>
    Public Function BeginASS_CH_GetAssetByDepartment(ByVal Dep As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ASS_CH_GetAssetByDepartment", New Object() {Dep}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the table from element 0 after waiting for the reply if it is still pending.
    ''' </summary>
    Public Function EndASS_CH_GetAssetByDepartment(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Takes no arguments and returns a DataTable. It can be used to fill the Dep choices that
    ''' ASS_CH_GetAssetByDepartment accepts.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_GetDepartment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ASS_CH_GetDepartment() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' The empty argument array matches an operation with no parameters.
        Dim results() As Object = Me.Invoke("ASS_CH_GetDepartment", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Starts the parameterless request. Only the callback and state are supplied.
    ''' </summary>
    Public Function BeginASS_CH_GetDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ASS_CH_GetDepartment", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the department fetch. The result may be Nothing when the reply element is nil.
    ''' </summary>
    Public Function EndASS_CH_GetDepartment(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' ErrorMsg is ByRef because the operation treats it as an in/out element: the caller's current
    ''' text goes out in the request and the server's text replaces it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/ASS_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ASS_CH_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' With dt, a user id and ErrorMsg = Nothing, the request carries those three values in
        ' that order. The reply array has two entries: results(0) is the Boolean outcome and
        ' results(1) is the returned message.
        Dim results() As Object = Me.Invoke("ASS_CH_Submit", New Object() {dt, UserID, ErrorMsg})
        ' ErrorMsg is overwritten whatever the outcome, so text the caller placed in it before the
        ' call does not survive. It is assigned before the return so the message is available even
        ' when the result is False.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The async form takes ErrorMsg ByVal because no caller variable can be updated once this
    ''' method has returned. The returned text is read through EndASS_CH_Submit instead.
    ''' </summary>
    Public Function BeginASS_CH_Submit(ByVal dt As System.Data.DataTable, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ASS_CH_Submit", New Object() {dt, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Here ErrorMsg is ByRef and receives results(1), doing what the blocking call does after
    ''' Invoke.
    ''' </summary>
    Public Function EndASS_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Takes no arguments and returns a DataTable that may be Nothing when the server sends a nil
    ''' element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CH_ST_GetStockArea", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CH_ST_GetStockArea() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' The zero-length array means no request parameters are sent.
        Dim results() As Object = Me.Invoke("CH_ST_GetStockArea", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Starts the parameterless request without blocking.
    ''' </summary>
    Public Function BeginCH_ST_GetStockArea(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CH_ST_GetStockArea", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits if needed and casts element 0 to a DataTable.
    ''' </summary>
    Public Function EndCH_ST_GetStockArea(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Sends four values in the order dt, Round, UserID, ErrorMsg. The array passed to Invoke must
    ''' stay in step with this parameter list.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CH_ST_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CH_ST_Submit(ByVal dt As System.Data.DataTable, ByVal Round As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' A four-entry request yields a two-entry results array, since only the return value and
        ' the ByRef ErrorMsg come back. The message is at index 1 and the Boolean at index 0.
        Dim results() As Object = Me.Invoke("CH_ST_Submit", New Object() {dt, Round, UserID, ErrorMsg})
        ' This replaces ErrorMsg on every completed call, including successful ones.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passing the Round and UserID strings in swapped positions still compiles, but each value is
    ''' then sent under the other element's name.
    ''' </summary>
    Public Function BeginCH_ST_Submit(ByVal dt As System.Data.DataTable, ByVal Round As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CH_ST_Submit", New Object() {dt, Round, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Gives back both outputs from one reply: the message through ErrorMsg and the outcome as the
    ''' return value.
    ''' </summary>
    Public Function EndCH_ST_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Parameterless fetch of a DataTable, following the same pattern as GetUser.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CUT_MAT_CH_GetPlaningData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CUT_MAT_CH_GetPlaningData() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' No request arguments. The call blocks until the table or a fault comes back.
        Dim results() As Object = Me.Invoke("CUT_MAT_CH_GetPlaningData", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Starts the same parameterless request without waiting.
    ''' </summary>
    Public Function BeginCUT_MAT_CH_GetPlaningData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CUT_MAT_CH_GetPlaningData", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the call and returns the table from element 0.
    ''' </summary>
    Public Function EndCUT_MAT_CH_GetPlaningData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Parameterless fetch returning a DataTable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CUT_MAT_CH_GetMasterList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CUT_MAT_CH_GetMasterList() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Because the operation takes no input, the empty array is required. Adding entries would
        ' not match the attribute metadata.
        Dim results() As Object = Me.Invoke("CUT_MAT_CH_GetMasterList", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async start with only the callback and state.
    ''' </summary>
    Public Function BeginCUT_MAT_CH_GetMasterList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CUT_MAT_CH_GetMasterList", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns element 0 cast to a DataTable, or Nothing for a nil reply.
    ''' </summary>
    Public Function EndCUT_MAT_CH_GetMasterList(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Parameterless fetch returning a DataTable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CUT_MAT_CH_GetSEMIData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CUT_MAT_CH_GetSEMIData() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Blocking call with an empty argument array.
        Dim results() As Object = Me.Invoke("CUT_MAT_CH_GetSEMIData", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async start for the same operation.
    ''' </summary>
    Public Function BeginCUT_MAT_CH_GetSEMIData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CUT_MAT_CH_GetSEMIData", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the call and casts element 0.
    ''' </summary>
    Public Function EndCUT_MAT_CH_GetSEMIData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' MatNo and Size are both nullable strings and are sent as two separate child elements in the
    ''' listed order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CUT_MAT_CH_GetSEMIPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CUT_MAT_CH_GetSEMIPack(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal MatNo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Size As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' The array order MatNo then Size must match the parameter order. Both are strings, so a
        ' swap compiles but sends the values under the wrong names.
        Dim results() As Object = Me.Invoke("CUT_MAT_CH_GetSEMIPack", New Object() {MatNo, Size})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Both key strings are fixed when the request starts.
    ''' </summary>
    Public Function BeginCUT_MAT_CH_GetSEMIPack(ByVal MatNo As String, ByVal Size As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CUT_MAT_CH_GetSEMIPack", New Object() {MatNo, Size}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the table for the MatNo and Size passed to the matching Begin call.
    ''' </summary>
    Public Function EndCUT_MAT_CH_GetSEMIPack(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Sends key strings and a user id instead of a table, with ErrorMsg as an in/out element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/CUT_MAT_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CUT_MAT_CH_Submit(ByVal PlanNo As String, ByVal MatNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' The request is four strings: PlanNo, MatNo, UserID and ErrorMsg, in that order.
        Dim results() As Object = Me.Invoke("CUT_MAT_CH_Submit", New Object() {PlanNo, MatNo, UserID, ErrorMsg})
        ' Takes the server's message from index 1 before the Boolean is read from index 0.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Takes ErrorMsg by value only to fill the request slot. The reply text is read through
    ''' EndCUT_MAT_CH_Submit.
    ''' </summary>
    Public Function BeginCUT_MAT_CH_Submit(ByVal PlanNo As String, ByVal MatNo As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CUT_MAT_CH_Submit", New Object() {PlanNo, MatNo, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Unpacks the same two-entry reply as the blocking call.
    ''' </summary>
    Public Function EndCUT_MAT_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Looks up by one DoNo string and returns a DataTable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/LO_CH_GetDoPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LO_CH_GetDoPack(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DoNo As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Sends DoNo as the single request element.
        Dim results() As Object = Me.Invoke("LO_CH_GetDoPack", New Object() {DoNo})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async form of the DoNo lookup.
    ''' </summary>
    Public Function BeginLO_CH_GetDoPack(ByVal DoNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LO_CH_GetDoPack", New Object() {DoNo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns element 0 as a DataTable, which may be Nothing.
    ''' </summary>
    Public Function EndLO_CH_GetDoPack(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Same shape as LO_CH_GetDoPack, but the single argument is sent under the element name
    ''' MasterSheet.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/LO_CH_GetDoPackByMasterSheet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LO_CH_GetDoPackByMasterSheet(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal MasterSheet As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' One-entry argument array matching the MasterSheet parameter.
        Dim results() As Object = Me.Invoke("LO_CH_GetDoPackByMasterSheet", New Object() {MasterSheet})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async start of the MasterSheet lookup.
    ''' </summary>
    Public Function BeginLO_CH_GetDoPackByMasterSheet(ByVal MasterSheet As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LO_CH_GetDoPackByMasterSheet", New Object() {MasterSheet}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes the lookup and casts the table.
    ''' </summary>
    Public Function EndLO_CH_GetDoPackByMasterSheet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Looks up by one PackNo string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/LO_CH_GetPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LO_CH_GetPack(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PackNo As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' PackNo is sent as a nil element when it is Nothing, because the parameter is marked
        ' IsNullable.
        Dim results() As Object = Me.Invoke("LO_CH_GetPack", New Object() {PackNo})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async form; PackNo is fixed at this point.
    ''' </summary>
    Public Function BeginLO_CH_GetPack(ByVal PackNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LO_CH_GetPack", New Object() {PackNo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the DataTable from element 0.
    ''' </summary>
    Public Function EndLO_CH_GetPack(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Submits by DoNo and UserID only. ErrorMsg carries the server's message back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/LO_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LO_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' A three-entry request gives a two-entry reply: outcome at index 0, message at index 1.
        Dim results() As Object = Me.Invoke("LO_CH_Submit", New Object() {DoNo, UserID, ErrorMsg})
        ' The caller's ErrorMsg is replaced here regardless of the outcome.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' ErrorMsg is passed by value because the async result cannot write into a caller variable.
    ''' </summary>
    Public Function BeginLO_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LO_CH_Submit", New Object() {DoNo, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the message through the ByRef parameter and the outcome as the function value.
    ''' </summary>
    Public Function EndLO_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Same single-DoNo lookup shape as LO_CH_GetDoPack, but it calls a separate remote operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/SCALE_CH_GetDoPack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SCALE_CH_GetDoPack(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal DoNo As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' The operation name string selects this method's SOAPAction and element names, so it must
        ' not be copied from the LO_CH version.
        Dim results() As Object = Me.Invoke("SCALE_CH_GetDoPack", New Object() {DoNo})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async start of the DoNo lookup.
    ''' </summary>
    Public Function BeginSCALE_CH_GetDoPack(ByVal DoNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SCALE_CH_GetDoPack", New Object() {DoNo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the lookup and casts element 0.
    ''' </summary>
    Public Function EndSCALE_CH_GetDoPack(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Argument and reply shape match LO_CH_Submit, but this is a different remote operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/SCALE_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SCALE_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' Sends DoNo, UserID and ErrorMsg in that order.
        Dim results() As Object = Me.Invoke("SCALE_CH_Submit", New Object() {DoNo, UserID, ErrorMsg})
        ' The message is read from index 1 as in the other in/out submits.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' ErrorMsg is passed by value here, and its reply value is returned through
    ''' EndSCALE_CH_Submit.
    ''' </summary>
    Public Function BeginSCALE_CH_Submit(ByVal DoNo As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SCALE_CH_Submit", New Object() {DoNo, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Unpacks the two-entry reply into ErrorMsg and the Boolean.
    ''' </summary>
    Public Function EndSCALE_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Same shape as CH_ST_Submit, with STArea in the second position instead of Round.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/UP_ST_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UP_ST_Submit(ByVal dt As System.Data.DataTable, ByVal STArea As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' Sends four values: dt, STArea, UserID and ErrorMsg. The table needs a TableName set to
        ' serialize.
        Dim results() As Object = Me.Invoke("UP_ST_Submit", New Object() {dt, STArea, UserID, ErrorMsg})
        ' Overwrites ErrorMsg with the text at index 1.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The table may be serialized after this returns, so keep it unchanged until EndUP_ST_Submit
    ''' completes.
    ''' </summary>
    Public Function BeginUP_ST_Submit(ByVal dt As System.Data.DataTable, ByVal STArea As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UP_ST_Submit", New Object() {dt, STArea, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the message and outcome from the same reply array.
    ''' </summary>
    Public Function EndUP_ST_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Parameterless fetch returning a DataTable.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/REPACK_MAT_CH_GetRePackData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function REPACK_MAT_CH_GetRePackData() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Data.DataTable
        ' Blocking call with no request arguments.
        Dim results() As Object = Me.Invoke("REPACK_MAT_CH_GetRePackData", New Object(-1) {})
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' Async start of the same fetch.
    ''' </summary>
    Public Function BeginREPACK_MAT_CH_GetRePackData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("REPACK_MAT_CH_GetRePackData", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns element 0 as a DataTable, or Nothing for a nil reply.
    ''' </summary>
    Public Function EndREPACK_MAT_CH_GetRePackData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    ''' <summary>
    ''' OrderNo and PackNo are both strings, so a transposed call compiles but sends each value
    ''' under the other element's name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICS_WCF_Service/REPACK_MAT_CH_Submit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function REPACK_MAT_CH_Submit(ByVal OrderNo As String, ByVal PackNo As String, ByVal UserID As String, ByRef ErrorMsg As String) As Boolean
        ' Four request entries come back as two reply entries: outcome and message.
        Dim results() As Object = Me.Invoke("REPACK_MAT_CH_Submit", New Object() {OrderNo, PackNo, UserID, ErrorMsg})
        ' Assigns the server's message before returning the Boolean.
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' ErrorMsg fills the request slot only. Read the reply text through EndREPACK_MAT_CH_Submit.
    ''' </summary>
    Public Function BeginREPACK_MAT_CH_Submit(ByVal OrderNo As String, ByVal PackNo As String, ByVal UserID As String, ByVal ErrorMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("REPACK_MAT_CH_Submit", New Object() {OrderNo, PackNo, UserID, ErrorMsg}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes the submit started by BeginREPACK_MAT_CH_Submit and rethrows any fault from that
    ''' request.
    ''' </summary>
    Public Function EndREPACK_MAT_CH_Submit(ByVal asyncResult As System.IAsyncResult, ByRef ErrorMsg As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ErrorMsg = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
End Class
