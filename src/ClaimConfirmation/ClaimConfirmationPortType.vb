' Declares the service contract for one request-reply operation in the urn:ClaimConfirmationRR
' namespace. A WCF channel built on it sends the request message and waits for the matching
' response.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Imports System.ServiceModel


Namespace ClaimConfirmation
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="urn:ClaimConfirmationRR", ConfigurationName:="ClaimConfirmation.ClaimConfirmationPortType")>  _
    Public Interface ClaimConfirmationPortType
        
        ''' <summary>
        ''' ReplyAction "*" accepts a reply with any action value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:ClaimConfirmationRR/getClaimConfirmation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function getClaimConfirmation(ByVal request As getClaimConfirmationRequest) As getClaimConfirmationResponse
    End Interface
    
End Namespace
