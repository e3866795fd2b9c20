<%@ Page Language="C#" AutoEventWireup="false" Inherits="DALVATIA._Default" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>DALVATIA Claim Confirmation</title>
    <style type="text/css">
        body { font-family: Arial, sans-serif; font-size: 13px; }
        .report { width: 960px; margin: 0 auto; }
        .report table { width: 100%; border-collapse: collapse; margin-bottom: 12px; }
        .report td { padding: 3px 6px; vertical-align: top; }
        .caption { font-weight: bold; white-space: nowrap; }
        .grid td { border: 1px solid #000; }
        .grid tr.head td { font-weight: bold; background: #e6e6e6; }
        @media print { .noprint { display: none; } }
    </style>
</head>
<body>
    <form id="form1" runat="server">
        <div class="report">
            <div class="noprint" style="text-align: right;">
                <asp:Button ID="CmdPrint" runat="server" Text="Print" OnClientClick="window.print(); return false;" />
            </div>
            <table>
                <tr>
                    <td><asp:Image ID="Image1" runat="server" ImageUrl="~/images/Logo.png" AlternateText="DALVATIA" /></td>
                    <td style="text-align: center; font-size: 20px;"><asp:Label ID="lblReportName" runat="server" Text="Claim Confirmation" Font-Bold="true" /></td>
                </tr>
            </table>
            <div id="divReport" runat="server">
                <table>
                    <tr>
                        <td class="caption"><asp:Label ID="lblClaimNumber" runat="server" Text="DALVATIA Claim Number:" /></td>
                        <td><asp:Label ID="lblENTPClaimNumber" runat="server" /><br /><asp:Image ID="imgClaimBarcode" runat="server" AlternateText="Claim number barcode" /></td>
                        <td class="caption"><asp:Label ID="lblOEMDealerCode" runat="server" Text="OEM Dealer Code:" /></td>
                        <td><asp:Label ID="lblENTPOEMDealerCode" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblPartsDisposition" runat="server" Text="Parts Disposition:" /></td>
                        <td><asp:Label ID="lblPartsDispositionValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblRepairOrder" runat="server" Text="Repair Order:" /></td>
                        <td><asp:Label ID="lblENTPRepairOrder" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblCustomerName" runat="server" Text="Customer Name:" /></td>
                        <td><asp:Label ID="lblCustomerNameValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblPartsReceived" runat="server" Text="Parts Received:" /></td>
                        <td><asp:Label ID="lblPartsReceivedValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblVIN" runat="server" Text="VIN:" /></td>
                        <td><asp:Label ID="lblENTPVIN" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblCustomerTelephone" runat="server" Text="Customer Telephone:" /></td>
                        <td><asp:Label ID="lblENTPDealerMainPhone" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblPartsTestInspected" runat="server" Text="Parts Tested / Inspected:" /></td>
                        <td><asp:Label ID="lblPartsTestedInspectedValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblCustomerFax" runat="server" Text="Customer Fax:" /></td>
                        <td><asp:Label ID="lblENTPDealerMainFax" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblPrimaryCausalPart" runat="server" Text="Primary Causal Part:" /></td>
                        <td><asp:Label ID="lblPrimaryCausalPartValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblClaimStatus" runat="server" Text="Claim Status:" /></td>
                        <td><asp:Label ID="lblClaimStatusValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblAttn" runat="server" Text="Attn:" /></td>
                        <td><asp:Label ID="lblAttnValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblPaidDate" runat="server" Text="Paid Date:" /></td>
                        <td><asp:Label ID="lblPaidDateValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblPaymentReference" runat="server" Text="Payment Reference:" /></td>
                        <td><asp:Label ID="lblPaymentReferenceValue" runat="server" /></td>
                        <td class="caption"><asp:Label ID="lblZalvozoRep" runat="server" Text="DALVATIA Representative:" /></td>
                        <td><asp:Label ID="lblZalvozoRepValue" runat="server" /></td>
                    </tr>
                </table>
                <table class="grid">
                    <tr class="head">
                        <td colspan="2"><asp:Label ID="lblPayment" runat="server" Text="Payment" /></td>
                        <td colspan="2"><asp:Label ID="lblPartsReturnShippingAddress" runat="server" Text="Parts Return Shipping Address" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblApprovedLabor" runat="server" Text="Approved Labor:" /></td>
                        <td><asp:Label ID="lblApprovedLaborValue" runat="server" /></td>
                        <td colspan="2" rowspan="5">
                            <asp:Label ID="lblReturnLocation" runat="server" /><br />
                            <asp:Label ID="lblAddressLine1" runat="server" /><br />
                            <asp:Label ID="lblCityStateZip" runat="server" /><br />
                            <asp:Label ID="lblCountry" runat="server" />
                        </td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblApprovedParts" runat="server" Text="Approved Parts:" /></td>
                        <td><asp:Label ID="lblApprovedPartsValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblApprovedMisc" runat="server" Text="Approved Misc:" /></td>
                        <td><asp:Label ID="lblApprovedMiscValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblTotalApproved" runat="server" Text="Total Approved:" /></td>
                        <td><asp:Label ID="lblTotalApprovedValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td class="caption"><asp:Label ID="lblClaimCurrency" runat="server" Text="Claim Currency:" /></td>
                        <td><asp:Label ID="lblClaimCurrencyValue" runat="server" /></td>
                    </tr>
                </table>
                <asp:Panel ID="pnlNotes" runat="server" Visible="false" style="border: 1.5px solid black; padding: 6px; margin-bottom: 12px;">
                    <asp:Label ID="lblNotes" runat="server" />
                </asp:Panel>
                <table class="grid">
                    <tr class="head"><td><asp:Label ID="lblClaimProcessingComments" runat="server" Text="Notes" /></td></tr>
                    <tr><td><asp:Label ID="lblDateNoteUpdated_New" runat="server" /></td></tr>
                </table>
                <div id="div_Claim_Processing_Comments" runat="server" style="margin-bottom: 12px;"></div>
                <table class="grid">
                    <tr class="head">
                        <td><asp:Label ID="lblPart" runat="server" Text="Part" /></td>
                        <td><asp:Label ID="lblDescription" runat="server" Text="Description" /></td>
                        <td><asp:Label ID="lblDALVATIAAuthorizedQuantity" runat="server" Text="Quantity" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyUnitPrice" runat="server" Text="Maximum Warranty Unit Price" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyTotal" runat="server" Text="Maximum Warranty Total" /></td>
                        <td><asp:Label ID="lblApprovedAmount" runat="server" Text="Approved Amount" /></td>
                        <td><asp:Label ID="lblReturn" runat="server" Text="Return" /></td>
                        <td><asp:Label ID="lblPayWithCoreValue" runat="server" Text="Pay With Core" /></td>
                        <td><asp:Label ID="lblInspectedDate" runat="server" Text="Inspected Date" /></td>
                    </tr>
                    <tr id="RowParts" runat="server">
                        <td><asp:Label ID="lblPartValue" runat="server" /></td>
                        <td><asp:Label ID="lblPartDescriptionValue" runat="server" /></td>
                        <td><asp:Label ID="lblDALVATIAAuthorizedQuantityValue" runat="server" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyUnitPriceValue" runat="server" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyTotalValue" runat="server" /></td>
                        <td><asp:Label ID="lblApprovedAmountValue" runat="server" /></td>
                        <td><asp:Label ID="lblReturnValue" runat="server" /></td>
                        <td><asp:Label ID="lblPayWithCoreValue1" runat="server" /></td>
                        <td><asp:Label ID="lblInspectedDateValue" runat="server" /></td>
                    </tr>
                </table>
                <table class="grid">
                    <tr class="head">
                        <td><asp:Label ID="lblOtherCharges" runat="server" Text="Other Charges" /></td>
                        <td><asp:Label ID="lblDescription2" runat="server" Text="Description" /></td>
                        <td><asp:Label ID="lblDALVATIAAuthorizedAmount" runat="server" Text="Amount" /></td>
                        <td><asp:Label ID="lblApprovedAmount2" runat="server" Text="Approved Amount" /></td>
                    </tr>
                    <tr id="RowOtherCharges" runat="server">
                        <td><asp:Label ID="lblOtherChargesValue" runat="server" /></td>
                        <td><asp:Label ID="lblOtherDescriptionValue" runat="server" /></td>
                        <td><asp:Label ID="lblDALVATIAAuthorizedAmountValue" runat="server" /></td>
                        <td><asp:Label ID="lblApprovedAmount2Value" runat="server" /></td>
                    </tr>
                </table>
                <table class="grid">
                    <tr class="head">
                        <td><asp:Label ID="lblLaborCode" runat="server" Text="Labor Code" /></td>
                        <td><asp:Label ID="lblDescription3" runat="server" Text="Description" /></td>
                        <td><asp:Label ID="lblTypeLaborHours" runat="server" Text="Labor Hours" /></td>
                        <td><asp:Label ID="lblApprovedLaborHours" runat="server" Text="Approved Labor Hours" /></td>
                    </tr>
                    <tr id="RowLabourCode" runat="server">
                        <td><asp:Label ID="lblLaborCodeValue" runat="server" /></td>
                        <td><asp:Label ID="lblLabourDescriptionValue" runat="server" /></td>
                        <td><asp:Label ID="lblTypeLaborHoursValue" runat="server" /></td>
                        <td><asp:Label ID="lblApprovedLaborHoursValue" runat="server" /></td>
                    </tr>
                    <tr>
                        <td colspan="2" class="caption"><asp:Label ID="lblTotalLaborHours" runat="server" Text="Total Labor Hours:" /></td>
                        <td><asp:Label ID="lblTotalLaborHoursValue" runat="server" /></td>
                        <td><asp:Label ID="lblTotalApprovedLaborHours" runat="server" /></td>
                    </tr>
                </table>
                <table class="grid">
                    <tr class="head">
                        <td><asp:Label ID="lblDallatiaShippedParts" runat="server" Text="DALVATIA Shipped Parts" /></td>
                        <td><asp:Label ID="lblDescription4" runat="server" Text="Description" /></td>
                        <td><asp:Label ID="lblQuantity" runat="server" Text="Quantity" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyUnitPrice2" runat="server" Text="Maximum Warranty Unit Price" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyTotal2" runat="server" Text="Maximum Warranty Total" /></td>
                        <td><asp:Label ID="lblReturn2" runat="server" Text="Return" /></td>
                    </tr>
                    <tr id="RowDallatiaShippedParts" runat="server">
                        <td><asp:Label ID="lblDallatiaShippedPartsValue" runat="server" /></td>
                        <td><asp:Label ID="lblDallatiaShippedDescriptionValue" runat="server" /></td>
                        <td><asp:Label ID="lblQuantityValue" runat="server" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyUnitPrice2Value" runat="server" /></td>
                        <td><asp:Label ID="lblMaximumWarrantyTotal2Value" runat="server" /></td>
                        <td><asp:Label ID="lblReturnValue2" runat="server" /></td>
                    </tr>
                </table>
            </div>
            <div id="divError" runat="server" visible="false">
                <p><asp:Label ID="lblException" runat="server" Text="No claim was found for the details entered." Font-Bold="true" ForeColor="Red" /></p>
                <p>Claim number: <asp:Label ID="lblEnteredClaim" runat="server" /></p>
                <p>OEM dealer code: <asp:Label ID="lblEnteredOEMD" runat="server" /></p>
                <p>Repair order number: <asp:Label ID="lblEnteredRONumber" runat="server" /></p>
            </div>
        </div>
    </form>
</body>
</html>
