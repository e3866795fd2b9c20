Namespace RepairOrderHistory

<System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class getRepairOrderHistoryResponse
    
    ''' <summary>
    ''' Claims arrive as SoltatoWmsWarrantyClaim children. If the element is absent, this field
    ''' stays Nothing rather than becoming an empty array.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="com.dallatia.zalvozo", Order:=0),  _
     System.Xml.Serialization.XmlArrayItemAttribute("SoltatoWmsWarrantyClaim", IsNullable:=false)>  _
    Public RepairOrderResponse() As DALVATIA.RepairOrderHistory.SoltatoWmsWarrantyClaimResponseType
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal RepairOrderResponse() As DALVATIA.RepairOrderHistory.SoltatoWmsWarrantyClaimResponseType)
        MyBase.New
        Me.RepairOrderResponse = RepairOrderResponse
    End Sub
End Class

End Namespace
