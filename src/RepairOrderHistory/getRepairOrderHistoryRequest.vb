' Wraps the repair-order request as an unwrapped message contract. The RepairOrderRequest object
' itself becomes the SOAP body element in the given namespace, with no extra wrapper element.
Namespace RepairOrderHistory

<System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
Public Class getRepairOrderHistoryRequest
    
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="com.dallatia.zalvozo", Order:=0)>  _
    Public RepairOrderRequest As DALVATIA.RepairOrderHistory.RepairOrderRequest
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Lets callers build and fill the message in one step.
    ''' </summary>
    Public Sub New(ByVal RepairOrderRequest As DALVATIA.RepairOrderHistory.RepairOrderRequest)
        MyBase.New
        Me.RepairOrderRequest = RepairOrderRequest
    End Sub
End Class

End Namespace
