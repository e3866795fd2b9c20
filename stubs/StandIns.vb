' Stand-in for the claim confirmation and repair order history SOAP services, which can't be had
' here. It hosts the project's own contracts over BasicHttpBinding and answers from the claims in
' Claims.xml and RepairOrders.xml beside the program.
' Usage: mono Stubs.exe http://127.0.0.1:8091/
Imports System.IO
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports DALVATIA.ClaimConfirmation
Imports DALVATIA.RepairOrderHistory

Public Class ClaimConfirmationStandIn
    Implements ClaimConfirmationPortType

    Public Function getClaimConfirmation(request As getClaimConfirmationRequest) As getClaimConfirmationResponse Implements ClaimConfirmationPortType.getClaimConfirmation
        Dim query = request.ClaimConfirmationRequest
        Dim found = ReadData(Of SoltatoWmsWarrantyClaim)("Claims.xml").Where(
            Function(c) c.ENTPClaimNumber = query.ClaimNumber OrElse
                (c.ENTPDealerCode = query.OEMDealerCode AndAlso c.ENTPRepairOrder = query.RepairOrderNumber)).ToArray()
        Dim answer As New ClaimConfirmationResponse With {
            .Response = If(found.Length > 0, "Success", "No claim found"),
            .ListOfEntpWarClaimConfirmation = found}
        Return New getClaimConfirmationResponse(answer)
    End Function
End Class

Public Class RepairOrderStandIn
    Implements RepairOrder

    Public Function getRepairOrderHistory(request As getRepairOrderHistoryRequest) As getRepairOrderHistoryResponse Implements RepairOrder.getRepairOrderHistory
        Dim vin = request.RepairOrderRequest.VIN
        Return New getRepairOrderHistoryResponse(
            ReadData(Of SoltatoWmsWarrantyClaimResponseType)("RepairOrders.xml").Where(Function(c) c.VIN = vin).ToArray())
    End Function
End Class

Module StandIns
    ''' <summary>Reads a data file of the stand-in: a root element holding one element per claim.</summary>
    Function ReadData(Of T)(fileName As String) As T()
        Dim root As New XmlRootAttribute(Path.GetFileNameWithoutExtension(fileName)) With {.Namespace = "com.dallatia.zalvozo"}
        Using reader = File.OpenRead(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName))
            Return CType(New XmlSerializer(GetType(T()), root).Deserialize(reader), T())
        End Using
    End Function

    Sub Main(args As String())
        Dim baseAddress = New Uri(args(0))
        Dim claims As New ServiceHost(GetType(ClaimConfirmationStandIn), New Uri(baseAddress, "ClaimConfirmation"))
        claims.AddServiceEndpoint(GetType(ClaimConfirmationPortType), New BasicHttpBinding(), "")
        Dim history As New ServiceHost(GetType(RepairOrderStandIn), New Uri(baseAddress, "RepairOrderHistory"))
        history.AddServiceEndpoint(GetType(RepairOrder), New BasicHttpBinding(), "")
        claims.Open()
        history.Open()
        Console.WriteLine("Stand-ins listening on " & baseAddress.ToString())
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
