' Calls the remote repair-order history service over WCF. The RepairOrder interface defines its
' one operation. RepairOrderClient implements that operation by forwarding to the channel that
' ClientBase builds, either from configuration or from a supplied binding and address. Callers use
' the convenience overload, which wraps the request in the message-contract type, dispatches
' through the interface implementation and unwraps the claim array from the response.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Namespace RepairOrderHistory

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="urn:RepairHistoryRR", ConfigurationName:="RepairOrderHistory.RepairOrder")>  _
Public Interface RepairOrder
    
    <System.ServiceModel.OperationContractAttribute(Action:="urn:RepairHistoryRR/getRepairOrderHistory", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function getRepairOrderHistory(ByVal request As DALVATIA.RepairOrderHistory.getRepairOrderHistoryRequest) As DALVATIA.RepairOrderHistory.getRepairOrderHistoryResponse
    
End Interface

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class RepairOrderClient
    Inherits System.ServiceModel.ClientBase(Of DALVATIA.RepairOrderHistory.RepairOrder)
    Implements DALVATIA.RepairOrderHistory.RepairOrder
    
    ''' <summary>
    ''' Uses the client endpoint configured for the RepairOrderHistory.RepairOrder contract.
    ''' Construction fails if there is none, or more than one.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Function RepairOrderHistory_RepairOrder_getRepairOrderHistory(ByVal request As DALVATIA.RepairOrderHistory.getRepairOrderHistoryRequest) As DALVATIA.RepairOrderHistory.getRepairOrderHistoryResponse Implements DALVATIA.RepairOrderHistory.RepairOrder.getRepairOrderHistory
        ' Sends the request through the channel. A SOAP fault or transport failure surfaces here
        ' as an exception.
        Return MyBase.Channel.getRepairOrderHistory(request)
    End Function
    
    Public Function getRepairOrderHistory(ByVal RepairOrderRequest As DALVATIA.RepairOrderHistory.RepairOrderRequest) As DALVATIA.RepairOrderHistory.SoltatoWmsWarrantyClaimResponseType()
        Dim inValue As DALVATIA.RepairOrderHistory.getRepairOrderHistoryRequest = New DALVATIA.RepairOrderHistory.getRepairOrderHistoryRequest()
        inValue.RepairOrderRequest = RepairOrderRequest
        ' Casting Me to the interface routes the call through the explicit implementation above.
        ' That member is not reachable under the interface's method name.
        Dim retVal As DALVATIA.RepairOrderHistory.getRepairOrderHistoryResponse = CType(Me,DALVATIA.RepairOrderHistory.RepairOrder).getRepairOrderHistory(inValue)
        ' Only the claim array is returned, and the wrapper object is dropped.
        Return retVal.RepairOrderResponse
    End Function
End Class

End Namespace
