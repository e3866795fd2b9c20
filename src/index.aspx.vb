' Looks up a warranty claim from posted form values and renders it as a printable confirmation
' page. Page_Load calls SetInputVariables, which cleans the form fields with StripSpecialChar into
' the page-level fields and sets the two key flags. It then calls getQueryDetails, which sends
' those fields to the ClaimConfirmation service and picks the logo. A non-empty result goes to
' assignFieldValues, which fills labels, builds HTML fragments and draws a barcode image; anything
' else goes to errorInput, which shows the error panel. Service-call failures are written by
' logerrors to a daily log file, while other exceptions reaching Page_Load are mailed through
' SendEmail.
#Region "Imports Statements"
Imports DALVATIA.ClaimConfirmation
Imports System.Configuration
Imports System.IO
Imports System.Data
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Net
Imports System.Net.Mail
#End Region

Partial Class _Default
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Cleaned repair_facility value. Together with repairOrder it forms the dealer-and-order
    ''' lookup key that is sent to the service and echoed back by errorInput. It lives only for the
    ''' current request, because each request gets a new page instance.
    ''' </summary>
    Dim oemDealerCode As String = String.Empty
    ''' <summary>
    ''' Cleaned batch_claim_number value. It is sent as the request's RepairOrderNumber and counts
    ''' toward dalvatiaOK only when it is non-empty after stripping.
    ''' </summary>
    Dim repairOrder As String = String.Empty
    ''' <summary>
    ''' Cleaned claim number, taken from cca_number or claim_ref. It becomes the request's
    ''' ClaimNumber, and its "ECT" prefix chooses the alternate logo in getQueryDetails.
    ''' </summary>
    Dim dalvatiaConfirmation As String = String.Empty
    ''' <summary>
    ''' Set by SetInputVariables only when both oemDealerCode and repairOrder are non-empty after
    ''' cleaning.
    ''' </summary>
    Dim dalvatiaOK As Boolean = False
    ''' <summary>
    ''' Set when a claim number survived cleaning. Page_Load queries the service if this flag or
    ''' dalvatiaOK is True.
    ''' </summary>
    Dim dalvatiaClaim As Boolean = False
    ''' <summary>
    ''' Decides whether money columns are written. assignFieldValues recomputes it at the start of
    ''' each record, so this initial True value is always replaced before it is read.
    ''' </summary>
    Dim ShowAmount As Boolean = True


    ''' <summary>
    ''' The lookup runs only on the first request; a postback skips it entirely. Three outcomes show
    ''' the error panel without an exception: no usable key, a Nothing record list, or an empty
    ''' record list. Any exception thrown here or in assignFieldValues also shows the panel and is
    ''' mailed. Exceptions from the service call itself are caught inside getQueryDetails and never
    ''' arrive here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Try
                SetInputVariables()
                ' Either key is enough: a dealer code plus a repair order, or a claim number
                ' alone. When both are present, all three values travel in the same request, and
                ' the service decides how to match them.
                If dalvatiaOK Or dalvatiaClaim Then
                    Dim objResponse As ClaimConfirmationResponse = getQueryDetails()
                    If objResponse.ListOfEntpWarClaimConfirmation IsNot Nothing Then
                        If objResponse.ListOfEntpWarClaimConfirmation.Length > 0 Then
                            assignFieldValues(objResponse)
                            ' This is the only place the error panel is hidden, so it stays hidden
                            ' only after a successful render.
                            divError.Visible = False
                        Else
                            errorInput()
                        End If
                    Else
                        errorInput()
                    End If
                Else
                    errorInput()
                End If
            Catch ex As Exception
                ' The error panel is set up before the mail is sent. SendEmail swallows its own
                ' failures, so a mail problem cannot undo the error display.
                errorInput()
                SendEmail(ex.Message, ex.StackTrace)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' No return type is declared, so the function returns Object; callers assign the result to
    ''' String fields. Because callers uppercase the input first, lowercase encodings such as "%2b"
    ''' arrive as "%2B" and match the table.
    ''' </summary>
    Function StripSpecialChar(ByVal inputValue As String)

        Dim strippedValue As String
        Dim cnt As Int32
        ' badChar(26) declares 27 slots, indexes 0 through 26. The loop bound below is the same
        ' literal 26, so it has to change whenever an entry is added.
        Dim badChar(26) As String
        badChar(0) = "%20"
        badChar(1) = "%60"
        badChar(2) = ";"
        badChar(3) = "#"
        badChar(4) = "+"
        badChar(5) = "("
        badChar(6) = ")"
        badChar(7) = "&"
        badChar(8) = "$"
        badChar(9) = "@"
        badChar(10) = "!"
        badChar(11) = "*"

        badChar(12) = "<"
        badChar(13) = ">"
        badChar(14) = "?"
        badChar(15) = "/"
        badChar(16) = "|"
        badChar(17) = "\"
        badChar(18) = ","
        badChar(19) = "'"
        badChar(20) = ":"

        badChar(21) = "%2B"
        badChar(22) = "%22"
        badChar(23) = "%27"
        badChar(24) = "%7E"
        badChar(25) = "%"
        badChar(26) = "^"

        ' Replace removes every occurrence of an entry, not just the first one. Characters such as
        ' "-", "." and letters are never in the table and always survive.
        strippedValue = inputValue
        For cnt = 0 To 26
            ' Removal runs in table order, so "%20" and the other encoded sequences go before the
            ' lone "%" does. Otherwise "%" would go first and leave "20" behind. Example:
            ' "AB%20C(1)" becomes "ABC(1)" and then "ABC1". Plain spaces inside the value are kept.
            strippedValue = Replace(strippedValue, badChar(cnt), "")
        Next
        ' Assigning to the function name sets the value that is returned when the function ends.
        StripSpecialChar = strippedValue
    End Function


    ''' <summary>
    ''' Each of the four form fields is used only when it is present and non-empty; it is then
    ''' uppercased, trimmed and stripped. For example, " ro#5 " becomes "RO#5" and then "RO5".
    ''' Fields that are missing keep their String.Empty defaults, so the service request and
    ''' errorInput always receive strings.
    ''' </summary>
    Sub SetInputVariables()
        If Not IsNothing(Request.Form("repair_facility")) Then
            If Request.Form("repair_facility") <> String.Empty Then
                oemDealerCode = StripSpecialChar(Request.Form("repair_facility").ToUpper().Trim())
            End If
        End If
        If Not IsNothing(Request.Form("batch_claim_number")) Then
            If Request.Form("batch_claim_number") <> String.Empty Then
                repairOrder = StripSpecialChar(Request.Form("batch_claim_number").ToUpper().Trim())
            End If
        End If
        If Not IsNothing(Request.Form("cca_number")) Then
            If Request.Form("cca_number") <> String.Empty Then
                dalvatiaConfirmation = StripSpecialChar(Request.Form("cca_number").ToUpper().Trim())
            End If
        End If
        ' claim_ref is read after cca_number, so when both are posted, claim_ref's value replaces
        ' the other in dalvatiaConfirmation. Its mere presence also hides amounts later in
        ' assignFieldValues.
        If Not IsNothing(Request.Form("claim_ref")) Then
            If Request.Form("claim_ref") <> String.Empty Then
                dalvatiaConfirmation = StripSpecialChar(Request.Form("claim_ref").ToUpper().Trim())
            End If
        End If
        ' Lengths are tested after cleaning. A posted dealer code of "&&" strips to "", so
        ' dalvatiaOK stays False even though the field was supplied.
        If Len(oemDealerCode) > 0 And Len(repairOrder) > 0 Then
            dalvatiaOK = True
        End If
        If Len(dalvatiaConfirmation) > 0 Then
            dalvatiaClaim = True
        End If
    End Sub

    ''' <summary>
    ''' Every request carries all three page fields; any that were not supplied are empty strings.
    ''' The logo is chosen before the call, so it is already set if the call fails. The method
    ''' returns the service's response, or the freshly built response object when the call throws.
    ''' </summary>
    Function getQueryDetails() As ClaimConfirmationResponse
        Dim objService As New ClaimConfirmationPortTypeClient
        Dim request As New ClaimConfirmationRequest
        Dim objresponse As New ClaimConfirmationResponse
        request.ClaimNumber = dalvatiaConfirmation

        ' The value was uppercased in SetInputVariables, so typed input such as "ect123" also
        ' matches the "ECT" prefix here.
        If dalvatiaConfirmation.StartsWith("ECT") Then
            Image1.ImageUrl = "~/images/logo_DORTEREL.png"
        Else
            Image1.ImageUrl = "~/images/Logo.png"
        End If

        request.OEMDealerCode = oemDealerCode
        request.RepairOrderNumber = repairOrder
        Try
            objService.Open()
            ' ServicePointManager.SecurityProtocol is a process-wide setting. Assigning TLS 1.2
            ' here, before getClaimConfirmation sends its request, makes that call and later
            ' outbound connections in the application use it.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            objresponse = objService.getClaimConfirmation(request)
            objService.Close()
        Catch ex As Exception
            ' Abort tears the client down without the graceful shutdown that Close attempts, so
            ' cleanup inside the catch block does not raise a second exception.
            objService.Abort()
            ' Only the message is logged, not emailed. Page_Load then inspects the empty response
            ' object and decides between the error panel and rendering.
            logerrors(ex.Message)
        End Try
        Return objresponse
    End Function

    ''' <summary>
    ''' For each returned record, the method fills the page's labels and HTML fragments. Most labels
    ''' are written only when the source value is non-empty, so with several records the last
    ''' non-empty value wins and earlier values can remain. Many fields are read with ToString or
    ''' ToUpper; a Nothing field raises an exception that Page_Load turns into the error panel plus
    ''' an email.
    ''' </summary>
    Sub assignFieldValues(ByRef objResponse As ClaimConfirmationResponse)
        If objResponse.ListOfEntpWarClaimConfirmation IsNot Nothing Then
            For i As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation.Length - 1
                'ENTP Claim Number
                If Not IsNothing(Request.Form("claim_ref")) Then
                    ShowAmount = False
                ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).PaytoCustomer.ToUpper() = "N" Then
                    ShowAmount = False
                Else
                    ShowAmount = True
                End If
                ' When the claim number is empty, the label keeps its earlier text, and the
                ' barcode below is drawn from that text.
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimNumber.ToString() <> String.Empty Then
                    lblENTPClaimNumber.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimNumber.ToString()
                End If
                'Code for Displaying barcode of DALVATIA Claim Number in display
                Dim barcodeNumber As String = lblENTPClaimNumber.Text

                ' The width allows 40 pixels per character and the height is fixed at 50. For
                ' example, a 10-character number gives a 400 by 50 bitmap; the two asterisks added
                ' below are not counted in the width. An empty label gives zero width, which the
                ' Bitmap constructor rejects with an exception.
                Using objbitmap = New Bitmap(barcodeNumber.Length * 40, 50)
                    ' The Graphics object is disposed at the end of this inner block, before Save
                    ' is called, so all drawing is finished when the bitmap is encoded.
                    Using objgraphics As Graphics = Graphics.FromImage(objbitmap)
                        Dim objfont As Font = New Font("Free 3 of 9", 40)
                        Dim pointf As PointF = New PointF(2, 2)
                        Dim solidbrushblack As SolidBrush = New SolidBrush(Color.Black)
                        Dim solidbrushwhite As SolidBrush = New SolidBrush(Color.White)
                        ' The background is painted white first because a new bitmap starts out
                        ' transparent, and the barcode needs solid contrast to print and scan.
                        objgraphics.FillRectangle(solidbrushwhite, 0, 0, objbitmap.Width, objbitmap.Height)
                        ' The asterisks on both sides act as the start and stop characters that
                        ' 3-of-9 barcode symbology expects around the encoded value.
                        objgraphics.DrawString("*" + barcodeNumber + "*", objfont, solidbrushblack, pointf)
                        objfont.Dispose()
                        solidbrushblack.Dispose()
                        solidbrushwhite.Dispose()
                    End Using
                    ' The PNG is encoded in memory and embedded as a base64 data URI, so no image
                    ' file is written and no separate image request is needed.
                    Using ms As MemoryStream = New MemoryStream()
                        objbitmap.Save(ms, ImageFormat.Png)
                        Dim info As Byte() = ms.ToArray()
                        Dim src As String = Convert.ToBase64String(info)
                        imgClaimBarcode.ImageAlign = ImageAlign.Middle
                        imgClaimBarcode.ImageUrl = ("data:image/png;base64," + src)
                    End Using
                End Using
                'ENTP OEM Dealer Code
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerCode.ToString() <> String.Empty Then
                    lblENTPOEMDealerCode.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerCode.ToString()
                End If
                'Parts Disposition
                If (objResponse.ListOfEntpWarClaimConfirmation(i).ENTPOrder.ToString() <> String.Empty) Or (objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToString() = String.Empty) Or (objResponse.ListOfEntpWarClaimConfirmation(i).ENTPPrimaryResponsibilityCode.ToString() = String.Empty) Then
                    ' The checks run in priority order. The order flag is compared to "Y" as it
                    ' stands, but to "N" only after uppercasing. The two pending-inspection codes
                    ' can set "must be returned" only when neither earlier branch matched.
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPOrder.ToString() = "Y" Then
                        lblPartsDispositionValue.Text = "Materials must be returned"
                    ElseIf (objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "DRAFT" Or objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "UPDATE REQUIRED") And objResponse.ListOfEntpWarClaimConfirmation(i).ENTPOrder.ToUpper() = "N" Then
                        lblPartsDispositionValue.Text = "Save all parts and materials for potential return"
                    ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ENTPPrimaryResponsibilityCode.ToUpper() = "PENDING INSPECTION - OEM CLAIM (409)" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPPrimaryResponsibilityCode.ToUpper() = "PENDING INSPECTION - DIRECT PAY (555)" Then
                        lblPartsDispositionValue.Text = "Materials must be returned"
                    Else
                        lblPartsDispositionValue.Text = "NA"
                    End If
                Else
                    lblPartsDispositionValue.Text = "NA"
                End If

                'ENTP Repair Order
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPRepairOrder.ToString() <> String.Empty Then
                    lblENTPRepairOrder.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPRepairOrder.ToString()
                End If

                'Dealer Name
                If objResponse.ListOfEntpWarClaimConfirmation(i).DealerName.ToString() <> String.Empty Then
                    lblCustomerNameValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).DealerName.ToString()
                End If

                'Parts Received
                Dim partsReceived As String = String.Empty
                ' A claim in status "RT MERGED" reads its orders from the merged-claim lists;
                ' every other status uses the regular order lists. Both paths look only at the
                ' first shipment of the claim's first order.
                If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "RT MERGED" Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim.Length > 0 Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryShipmentMergedClaim.Length > 0 Then
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryShipmentMergedClaim(0).ShipmentDate IsNot Nothing Then
                                partsReceived = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).PartsReceived.ToUpper()
                                ' Only "YES" gets the date appended, as "YES" plus a space plus
                                ' the shipment date's text. Any other value, such as "NO", is
                                ' shown alone.
                                If partsReceived = "YES" Then
                                    partsReceived = partsReceived + " " + objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryShipmentMergedClaim(0).ShipmentDate.ToString()
                                End If
                                lblPartsReceivedValue.Text = partsReceived
                            End If
                        End If
                    End If
                Else
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders.Length > 0 Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryShipment.Length > 0 Then
                            If Not objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryShipment(0).ShipmentDate.ToString() = String.Empty Then
                                partsReceived = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).PartsReceived.ToUpper()
                                If partsReceived = "YES" Then
                                    partsReceived = partsReceived + " " + objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryShipment(0).ShipmentDate.ToString()
                                End If
                            End If
                            ' Unlike the merged path, the label is written whether or not a
                            ' shipment date was found. A missing date therefore sets it to an
                            ' empty string, while the merged path leaves it untouched.
                            lblPartsReceivedValue.Text = partsReceived
                        End If
                    End If
                End If

                'ENTP VIN
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPVIN.ToString() <> String.Empty Then
                    lblENTPVIN.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPVIN.ToString()
                End If

                'ENTP Dealer Main Phone
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerMainPhone.ToString() <> String.Empty Then
                    ' formatPhoneNumber needs at least ten characters. For example, "0123456789"
                    ' becomes "(012) 345-6789", and a shorter number throws.
                    lblENTPDealerMainPhone.Text = formatPhoneNumber(objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerMainPhone.ToString())
                End If

                'Parts Tested and Inspected
                Dim partstestedInspected As String = String.Empty
                ' This block has the same shape as Parts Received. The displayed word comes from
                ' the first order's PartsReceived field, and the date comes from the inspected
                ' date of that order's first line item.
                If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "RT MERGED" Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim.Length > 0 Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim.Length > 0 Then
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim(0).InspectedDate IsNot Nothing Then
                                partstestedInspected = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).PartsReceived.ToUpper()
                                If partstestedInspected = "YES" Then
                                    partstestedInspected = partstestedInspected + " " + objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim(0).InspectedDate.ToString()

                                End If
                                lblPartsTestedInspectedValue.Text = partstestedInspected
                            End If
                        End If
                    End If
                Else
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders.Length > 0 Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem.Length > 0 Then
                            If Not objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem(0).InspectedDate.ToString = String.Empty Then
                                partstestedInspected = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).PartsReceived.ToUpper()
                                If partstestedInspected = "YES" Then
                                    partstestedInspected = partstestedInspected + " " + objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem(0).InspectedDate.ToString()

                                End If
                            End If
                            ' As with Parts Received, the regular path writes the label even when
                            ' no inspected date was found, leaving it empty.
                            lblPartsTestedInspectedValue.Text = partstestedInspected
                        End If
                    End If
                End If

                'Customer Fax Number
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerMainFax.ToString() <> String.Empty Then
                    lblENTPDealerMainFax.Text = formatPhoneNumber(objResponse.ListOfEntpWarClaimConfirmation(i).ENTPDealerMainFax.ToString())
                End If

                'ENTP Primary Causal Part Name 
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPPrimaryCausalPartName.ToString() <> String.Empty Then
                    lblPrimaryCausalPartValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPPrimaryCausalPartName.ToString()
                End If

                'Claim Status
                If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToString() <> String.Empty Then
                    lblClaimStatusValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToString()
                End If

                'Attn To:
                If objResponse.ListOfEntpWarClaimConfirmation(i).AttnTo.ToString() <> String.Empty Then
                    lblAttnValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).AttnTo.ToString()
                Else
                    ' Only the caption is hidden. The value label keeps whatever text it already
                    ' had.
                    lblAttn.Visible = False
                End If

                'Paid Date
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimClosedDate.ToString() <> String.Empty Then
                    lblPaidDateValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimClosedDate.ToString()
                End If

                'List of Soltato Claim Payment
                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoClaimPayment IsNot Nothing Then
                    Dim paymentReferenceValues As String = String.Empty
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoClaimPayment.Length > 0 Then
                        paymentReferenceValues = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoClaimPayment(0).CheckNum.ToString() + "-" + objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoClaimPayment(0).PaymentType.ToString()
                    End If
                    lblPaymentReferenceValue.Text = paymentReferenceValues
                End If
                'Address the RFM Submitter
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPRFMApprover.ToString() <> String.Empty Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPRFMApprover.ToString() = " " Then
                        lblZalvozoRep.Visible = False
                        lblZalvozoRepValue.Text = String.Empty
                    Else
                        lblZalvozoRepValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPRFMApprover.ToString()
                    End If
                Else
                    lblZalvozoRep.Visible = False
                End If
                Dim currencyCode As String = String.Empty
                Dim currencySymbol As String = String.Empty
                'Claim Currency'
                If objResponse.ListOfEntpWarClaimConfirmation(i).CurrencyCode.ToString() <> String.Empty Then
                    lblClaimCurrencyValue.Text = objResponse.ListOfEntpWarClaimConfirmation(i).CurrencyCode.ToString()
                    currencyCode = objResponse.ListOfEntpWarClaimConfirmation(i).CurrencyCode.ToUpper()
                End If

                ' Without a currency code, the symbol stays empty and each amount below starts
                ' with a single space.
                If currencyCode <> String.Empty Then
                    currencySymbol = GetCurrencySymbol(currencyCode)
                End If

                'Approved labour amount               
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedLaborAmount.ToString() <> String.Empty Then
                    If ShowAmount Then
                        lblApprovedLaborValue.Text = (currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedLaborAmount.ToString()), 2).ToString())
                    End If
                End If
                'Approved Parts Amount
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedPartsAmount.ToString() <> String.Empty Then
                    If ShowAmount Then
                        lblApprovedPartsValue.Text = (currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedPartsAmount.ToString()), 2).ToString())
                    End If
                End If
                'Approved Misc Amount
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedOtherAmount.ToString() <> String.Empty Then
                    If ShowAmount Then
                        lblApprovedMiscValue.Text = (currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ENTPApprovedOtherAmount.ToString()), 2).ToString())
                    End If
                End If
                'Total Approved Amount
                If objResponse.ListOfEntpWarClaimConfirmation(i).TotalClaimAmount.ToString() <> String.Empty Then
                    If ShowAmount Then
                        lblTotalApprovedValue.Text = (currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).TotalClaimAmount.ToString()), 2).ToString())
                    End If
                End If
                'Return Location
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPReturnLocation.ToString() <> String.Empty Then
                    lblReturnLocation.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPReturnLocation.ToString()
                End If
                'Address Line
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPAddressLine1.ToString() <> String.Empty Then
                    lblAddressLine1.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPAddressLine1.ToString()
                End If
                'City,State,Zip
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPCity.ToString() <> String.Empty Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPState.ToString() <> String.Empty Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPZipCode.ToString() <> String.Empty Then
                    lblCityStateZip.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPCity.ToString() & " , " & objResponse.ListOfEntpWarClaimConfirmation(i).ENTPState.ToString() & " , " & objResponse.ListOfEntpWarClaimConfirmation(i).ENTPZipCode.ToString()
                End If
                'Country
                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPCountry.ToString() <> String.Empty Then
                    lblCountry.Text = objResponse.ListOfEntpWarClaimConfirmation(i).ENTPCountry.ToString()
                End If


                ' Builds a two-column table of private notes whose category is not "EXTERNAL
                ' MEMO". Each note's date and text are HTML-encoded because the label renders its
                ' Text as markup.
                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote IsNot Nothing Then
                    Dim strNotes As String = String.Empty
                    strNotes += "<table>"
                    For j As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote.Length - 1
                        'Display only the Category Internal Memo Not External Memo
                        If (objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j).ENTPNoteCategory.ToUpper() <> "EXTERNAL MEMO") And objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j).Private.ToUpper() = "Y" Then
                            strNotes += "<tr>"
                            strNotes += "<td style=""vertical-align:top;min-width:440px;font-weight: 700;"">"
                            strNotes += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j).Updated.ToString()) & "</td>"
                            strNotes += "<td style=""white-space: -o-pre-wrap; word-wrap: break-word;white-space: pre-wrap;white-space: -moz-pre-wrap; white-space: -pre-wrap;"">"
                            strNotes += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j).Note.ToString()) & "</td>"
                            strNotes += "</tr>"
                        End If

                    Next
                    strNotes += "</table>"
                    ' The table tags are always written, so when no note matches, the label holds
                    ' an empty table.
                    lblDateNoteUpdated_New.Text = strNotes
                End If

                ' This second pass over the same note list takes only private external memos and
                ' writes them into the div's InnerHtml. The header row is written even when no
                ' note matches.
                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote IsNot Nothing Then
                    Dim strCPComments As String = String.Empty
                    strCPComments += "<table style=""table-layout:fixed;border: 1.5px solid black;border-collapse:collapse;"" width=""100%"">"
                    strCPComments += "<tr><td colspan=""6"" style=""white-space: nowrap;"">Claim Processing Comments:</td></tr>"
                    For j2 = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote.Length - 1
                        If (objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j2).ENTPNoteCategory.ToUpper() = "EXTERNAL MEMO") And objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j2).Private.ToUpper() = "Y" Then
                            strCPComments += "<tr>"
                            strCPComments += "<td style=""white-space: nowrap;""><span style=""font-weight: 700"">"
                            strCPComments += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j2).Updated.ToString())
                            strCPComments += "</span></td>"
                            strCPComments += "<td colspan=""5"">"
                            strCPComments += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltaToWMSWarrantyClaimNote(j2).Note.ToString())
                            strCPComments += "</td></tr>"
                        End If
                    Next
                    strCPComments += " </table>"
                    div_Claim_Processing_Comments.InnerHtml = strCPComments
                End If


                'Table ListOfSoltatoWMSWarrantyClaimItemPart
                 If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem.Length > 0 Then
                    ' The pattern has no wildcard characters, so Like acts as a whole-string match
                    ' against "Warranty Claim".
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimCategory Like "Warranty Claim" Then
                        ' The source decides only the caption. Call-center, manual and RFM claims
                        ' read as a maximum; every other source reads as a request.
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "MANUAL" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "RFM" Then
                            lblDALVATIAAuthorizedQuantity.Text = "Maximum Warranty Quantity"
                        Else
                            lblDALVATIAAuthorizedQuantity.Text = "Requested Quantity"

                        End If


                            ' Parts are read from the claim's first claim item.
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart IsNot Nothing Then
                                Dim PartValue As String = String.Empty
                                Dim PartDescriptionValue As String = String.Empty
                                Dim DALVATIAAuthorizedQuantityValue As String = String.Empty
                                Dim DALVATIAAuthorizedPriceValue As String = String.Empty
                                Dim DALVATIAAuthorizedAmountValue As String = String.Empty
                                Dim ApprovedAmountValue As String = String.Empty
                                Dim ReturnValue As String = String.Empty
                                Dim InspectedDateValue As String = String.Empty
                                Dim PayWithCoreValue As String = String.Empty
                                ' Every column gains one line per part, ended by "<br/>", so the
                                ' cells line up row by row in the table. The unit price and net
                                ' price columns skip empty values, which shifts their later lines
                                ' upward relative to the other columns.
                                For j As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart.Length - 1
                                    PartValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).PartName.ToString()) + "<br/>"
                                    PartDescriptionValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).ENTPPartDescription.ToString()) + "<br/>"
                                    DALVATIAAuthorizedQuantityValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).Quantity.ToString() + "<br/>"
                                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).PartPrice.ToString() <> String.Empty Then
                                        DALVATIAAuthorizedPriceValue += currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).PartPrice.ToString()), 2).ToString() + "<br/>"
                                    End If
                                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).ENTPNetPriceCalc.ToString() <> String.Empty Then
                                        DALVATIAAuthorizedAmountValue += currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).ENTPNetPriceCalc.ToString()), 2).ToString() + "<br/>"
                                    End If
                                    ' The approved amount is converted without an empty check, so
                                    ' an empty value throws at this point.
                                    ApprovedAmountValue += currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).AmountApproved.ToString()), 2).ToString() + "<br/>"
                                    ReturnValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).RMARequiredFlg.ToString()) + "<br/>"

                                    ' For each part, the line items of the first order are
                                    ' searched for a matching RMAPartId, and the inspected date of
                                    ' each match is added. The merged-claim lists are searched
                                    ' when the status is "RT MERGED"; otherwise the regular lists
                                    ' are used.
                                    If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "RT MERGED" Then
                                        Dim strPartClaimPartId As String = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).PartId.ToUpper()
                                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim.Length > 0 Then
                                            Dim blnPartClaimPartIdFound As Boolean = False
                                            For k As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim.Length - 1
                                                Dim strOrderClaimPartId As String = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim(k).RMAPartId.ToUpper()
                                                ' Both IDs are uppercased, so the match ignores
                                                ' case. Every matching line item adds one line, so a
                                                ' part with two matching line items adds two lines
                                                ' to the date column.
                                                If strPartClaimPartId = strOrderClaimPartId Then
                                                    blnPartClaimPartIdFound = True
                                                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim(k).InspectedDate IsNot Nothing Then
                                                        InspectedDateValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrdersMergedClaim(0).ListOfEntpWAROrderEntryLineItemMergedClaim(k).InspectedDate.ToString() + "<br/>"
                                                    Else
                                                        InspectedDateValue += "<br/>"
                                                    End If
                                                End If
                                            Next
                                            ' A blank line keeps the date column in step with the
                                            ' part column when no line item matched.
                                            If blnPartClaimPartIdFound = False Then
                                                InspectedDateValue += "<br/>"
                                            End If
                                        End If
                                    Else
                                        ' When the claim has no orders, or the first order has no
                                        ' line items, nothing is added to the date column for this
                                        ' part.
                                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders.Length > 0 Then
                                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem.Length > 0 Then
                                                Dim strPartClaimPartId As String = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart(j).PartId.ToUpper()
                                                Dim blnPartClaimPartIdFound As Boolean = False
                                                For k As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem.Length - 1
                                                    Dim strOrderClaimPartId As String = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem(k).RMAPartId.ToUpper()
                                                    If strPartClaimPartId = strOrderClaimPartId Then
                                                        blnPartClaimPartIdFound = True
                                                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem(k).InspectedDate IsNot Nothing Then
                                                            InspectedDateValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWAROrderEntryOrders(0).ListOfEntpWAROrderEntryLineItem(k).InspectedDate + "<br/>"
                                                        Else
                                                            InspectedDateValue += "<br/>"
                                                        End If
                                                    End If
                                                Next
                                                If blnPartClaimPartIdFound = False Then
                                                    InspectedDateValue += "<br/>"
                                                End If
                                            End If
                                        End If
                                    End If

                                Next

                                lblPartValue.Text = PartValue
                                lblPartDescriptionValue.Text = PartDescriptionValue
                                lblDALVATIAAuthorizedQuantityValue.Text = DALVATIAAuthorizedQuantityValue
                                ' When amounts are hidden, these three labels keep whatever text
                                ' they already had.
                                If ShowAmount Then
                                    lblMaximumWarrantyUnitPriceValue.Text = DALVATIAAuthorizedPriceValue
                                    lblMaximumWarrantyTotalValue.Text = DALVATIAAuthorizedAmountValue
                                    lblApprovedAmountValue.Text = ApprovedAmountValue
                                End If
                                lblReturnValue.Text = ReturnValue
                                lblInspectedDateValue.Text = InspectedDateValue
                                lblPayWithCoreValue1.Text = PayWithCoreValue
                                ' An empty part list means the loop never ran, so the whole row is
                                ' hidden instead of showing empty cells.
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfSoltatoWMSWarrantyClaimItemPart.Length = 0 Then
                                    RowParts.Visible = False
                                End If
                            End If
                        End If
                 End If

                 'Other Charges
                 If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem.Length > 0 Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimCategory Like "Warranty Claim" Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "MANUAL" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "RFM" Then
                            lblDALVATIAAuthorizedAmount.Text = "Maximum Warranty Amount"
                        Else
                            lblDALVATIAAuthorizedAmount.Text = "Requested Amount"

                        End If
                        ' Other charges come from the claim's first claim item.
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges IsNot Nothing Then
                            Dim OtherChargesValue As String = String.Empty
                            Dim OtherDescriptionValue As String = String.Empty
                            Dim DALVATIAAuthorizedAmountValue As String = String.Empty
                            Dim DALVATIAApprovedAmountValue As String = String.Empty
                            Dim ApprovedAmount2Value As String = String.Empty
                            Dim ApprovedAmount2 As String
                            For j As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges.Length - 1
                                OtherChargesValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPChargeType.ToString()) + "<br/>"
                                OtherDescriptionValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPDescription.ToString()) + "<br/>"
                                ' The requested amount is converted for every charge, so this
                                ' column always has exactly one line per charge.
                                DALVATIAAuthorizedAmountValue += currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPReqAmount.ToString()), 2).ToString() + "<br/>"
                                Dim dalvatiaApprovedAmount As String = Convert.ToString(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPRTWApprovedAmount)
                                ' The DALVATIA approved amount is added only when it is present
                                ' and non-empty. The column may therefore have fewer lines than
                                ' there are charges.
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPRTWApprovedAmount IsNot Nothing Then
                                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPRTWApprovedAmount.ToString() <> String.Empty Then
                                        DALVATIAApprovedAmountValue += currencySymbol + " " + Math.Round(Convert.ToDouble(dalvatiaApprovedAmount), 2).ToString() + "<br/>"
                                    End If
                                End If

                                ' The approved column uses ENTPAppAmount when it is present and
                                ' otherwise falls back to the requested amount, so it also has one
                                ' line per charge. For example, requested "50" with no approved
                                ' amount shows "$ 50" in both columns.
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPAppAmount IsNot Nothing Then
                                    ApprovedAmount2 = currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPAppAmount.ToString()), 2).ToString() + "<br/>"
                                Else
                                    ApprovedAmount2 = currencySymbol + " " + Math.Round(Convert.ToDouble(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges(j).ENTPReqAmount.ToString()), 2).ToString() + "<br/>"
                                End If
                                ApprovedAmount2Value += ApprovedAmount2
                            Next
                            lblOtherChargesValue.Text = OtherChargesValue
                            lblOtherDescriptionValue.Text = OtherDescriptionValue
                            If ShowAmount Then
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "MANUAL" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "RFM" Then
                                    ' For call-center, manual and RFM claims, the authorized
                                    ' column prefers the DALVATIA approved amounts. It falls back
                                    ' to the requested amounts only when none were present.
                                    If DALVATIAApprovedAmountValue <> String.Empty Then
                                        lblDALVATIAAuthorizedAmountValue.Text = DALVATIAApprovedAmountValue
                                    Else
                                        lblDALVATIAAuthorizedAmountValue.Text = DALVATIAAuthorizedAmountValue
                                    End If
                                Else
                                    lblDALVATIAAuthorizedAmountValue.Text = DALVATIAAuthorizedAmountValue
                                End If
                                lblApprovedAmount2Value.Text = ApprovedAmount2Value
                            End If
                            ' An empty charge list hides the row, in the same way as the parts
                            ' table.
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemOtherCharges.Length = 0 Then
                                RowOtherCharges.Visible = False
                            End If
                        End If
                    End If
                 End If

                 'Labour Hours
                 If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem IsNot Nothing Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimCategory Like "Warranty Claim" Then
                        If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem.Length > 0 Then
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor IsNot Nothing Then
                                ' For call-center, manual and RFM claims, the approved hours
                                ' caption, values and total are hidden, and only the maximum hours
                                ' are shown.
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "MANUAL" Or objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "RFM" Then
                                    lblTypeLaborHours.Text = "Maximum Warranty Labor Hours"
                                    lblApprovedLaborHours.Visible = False
                                    lblApprovedLaborHoursValue.Visible = False
                                    lblTotalApprovedLaborHours.Visible = False
                                Else
                                    lblTypeLaborHours.Text = "Requested Labor Hours"
                                End If

                                Dim LaborCodeValue As String = String.Empty
                                Dim LabourDescriptionValue As String = String.Empty
                                Dim TypeLaborHoursValue As String = String.Empty
                                Dim ApprovedLaborHoursValue As String = String.Empty
                                ' The running totals start at zero and add one requested and one
                                ' approved value per labour line.
                                Dim LineLaborHours As Double
                                Dim TotalLaborHours As Double = 0.0
                                Dim LineApprovedLaborHours As Double
                                Dim TotalApprovedLaborHours As Double = 0.0
                                For j As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor.Length - 1
                                    LaborCodeValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPSRTCode.ToString()) + "<br/>"
                                    LabourDescriptionValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPDescription.ToString()) + "<br/>"
                                    ApprovedLaborHoursValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPApprovedLaborHrs.ToString() + "<br/>"
                                    ' The approved and requested hours are assigned to Double
                                    ' variables through implicit conversion, so a non-numeric
                                    ' value throws.
                                    LineApprovedLaborHours = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPApprovedLaborHrs
                                    TypeLaborHoursValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPReqLaborHrs.ToString() + "<br/>"
                                    LineLaborHours = objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor(j).ENTPReqLaborHrs
                                    ' For example, requested hours of 1.5 and 0.25 give a total of
                                    ' 1.75.
                                    TotalLaborHours = TotalLaborHours + LineLaborHours
                                    TotalApprovedLaborHours = TotalApprovedLaborHours + LineApprovedLaborHours

                                    ' The labels are rewritten on every pass, so after the last
                                    ' line they hold the full accumulated columns.
                                    lblLaborCodeValue.Text = LaborCodeValue
                                    lblLabourDescriptionValue.Text = LabourDescriptionValue
                                    lblTypeLaborHoursValue.Text = TypeLaborHoursValue
                                    lblApprovedLaborHoursValue.Text = ApprovedLaborHoursValue


                                Next
                                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfSoltatoWMSWarrantyClaimItem(0).ListOfEntpWARClaimItemLabor.Length = 0 Then
                                    RowLabourCode.Visible = False
                                End If
                                ' Rounding keeps two decimals before the Double is converted to
                                ' text. For example, 1.333 + 1 becomes 2.33.
                                lblTotalLaborHoursValue.Text = Math.Round(TotalLaborHours, 2)
                                lblTotalApprovedLaborHours.Text = Math.Round(TotalApprovedLaborHours, 2)
                            End If

                            ' This check compares against the caption text, so it depends on the
                            ' exact "Requested Labor Hours" string set above. When the labour list
                            ' is Nothing, the caption keeps its earlier text.
                            If lblTypeLaborHours.Text = "Requested Labor Hours" Then
                                lblTotalApprovedLaborHours.Visible = False
                            End If
                        End If
                    End If
                 End If

                 'Dallatia Shipped Parts
                If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment.Length > 0 Then
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(0).ListOfEntpWARPartsShipmentLineItem IsNot Nothing Then
                        Dim EattonShippedPartsValue As String = String.Empty
                        Dim EattonShippedDescriptionValue As String = String.Empty
                        Dim QuantityValue As String = String.Empty
                        Dim MaximumWarrantyUnitPrice2Value As String = String.Empty
                        Dim MaximumWarrantyTotal2Value As String = String.Empty
                        Dim ReturnValue2 As String = String.Empty
                        ' Every shipment of the record is listed, not just the one checked above.
                        ' Each line item adds one line to every column; a shipment without a
                        ' line-item list adds none.
                        For j = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment.Length - 1
                            If objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(j).ListOfEntpWARPartsShipmentLineItem Is Nothing Then
                                Continue For
                            End If
                            For k As Integer = 0 To objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(j).ListOfEntpWARPartsShipmentLineItem.Length - 1
                                EattonShippedPartsValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(j).ListOfEntpWARPartsShipmentLineItem(k).PartNumber.ToString()) + "<br/>"
                                EattonShippedDescriptionValue += HttpUtility.HtmlEncode(objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(j).ListOfEntpWARPartsShipmentLineItem(k).PartDescription.ToString()) + "<br/>"
                                QuantityValue += objResponse.ListOfEntpWarClaimConfirmation(i).ListOfEntpWARPartsShipment(j).ListOfEntpWARPartsShipmentLineItem(k).QuantityRequested.ToString() + "<br/>"
                                ' Shipped parts always show "0" for both price columns and "Y" for
                                ' return, one line per line item.
                                MaximumWarrantyUnitPrice2Value += "0" + "<br/>"
                                MaximumWarrantyTotal2Value += "0" + "<br/>"
                                ReturnValue2 += "Y" + "<br/>"

                                ' The labels are rewritten after each line item, so they end up
                                ' holding every shipment's lines.
                                lblDallatiaShippedPartsValue.Text = EattonShippedPartsValue
                                lblDallatiaShippedDescriptionValue.Text = EattonShippedDescriptionValue
                                lblQuantityValue.Text = QuantityValue
                                If ShowAmount Then
                                    lblMaximumWarrantyUnitPrice2Value.Text = MaximumWarrantyUnitPrice2Value
                                    lblMaximumWarrantyTotal2Value.Text = MaximumWarrantyTotal2Value
                                End If
                                lblReturnValue2.Text = ReturnValue2
                            Next
                        Next
                    End If


                Else
                    RowDallatiaShippedParts.Visible = False
                End If


                Dim notes As String = String.Empty
                ' The panel is made visible for every record and hidden again only for categories
                ' other than the two handled below.
                pnlNotes.Visible = True
                If objResponse.ListOfEntpWarClaimConfirmation(i).ClaimCategory Like "Warranty Claim" Then
                    ' The branches are tried in order and the first match wins. For example, a
                    ' call-center claim in "UPDATE REQUIRED" gets the incomplete-status text
                    ' whatever its PaytoCustomer value. A warranty claim that matches no branch
                    ' keeps the panel visible with empty notes.
                    If objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" And (objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "DRAFT" Or objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() = "UPDATE REQUIRED") Then
                        notes += "<span style=""color:red;"">**  Your DALVATIA claim is currently in an incomplete claim status.  **</span><br />"
                        notes += "Contact DALVATIA to close DALVATIA claim with approved parts, labor and parts disposition.<br /><br />"
                        notes += "Contact DALVATIA at 1-800-555-0100 or:"
                        notes += "<ul style=""margin-top:0px;""><li>Chat at <a target=""_blank"" href=""http://www.warrantysupport.example/CustomerSupport/Warranty/"">http://www.warrantysupport.example/CustomerSupport/Warranty/</a></li>"
                        notes += "<li>Email at <a target=""_blank"" href=""http://www.warrantysupport.example/CustomerSupport/ContactUs/index.htm"">http://www.warrantysupport.example/CustomerSupport/ContactUs/index.htm</a></li></ul>"
                    ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" And objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() <> "DRAFT" And objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() <> "UPDATE REQUIRED" And objResponse.ListOfEntpWarClaimConfirmation(i).PaytoCustomer.ToUpper() = "Y" Then
                        notes += "When directed by DALVATIA to file a DALVATIA claim, please log into Claim Portal to attach, email or fax your Repair Order (RO) / Invoice requesting payment for parts and labor."
                        notes += "<br /><span style=""color:red;"">( Note: Our system will not accept a file greater than 5 MB. You may have to send multiple smaller emails)</span>"
                        notes += "<br />Email <a href=""mailto:warrantyclaims@warrantysupport.example?"">warrantyclaims@warrantysupport.example</a> or Fax (555) 555-0199<br />"
                        notes += "** If parts or labor are requested or invoiced in addition to the DALVATIA authorization, the repair facility MUST call DALVATIA at 1-800-555-0100 for additional approval.<br />"
                        notes += "** Parts returns - when parts are requested for return, follow Service Bulletin TMIB0129 for detailed address, carrier and shipment instructions.  Include a copy of DALVATIA claim with parts returned."
                    ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "CALL CENTER" And objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() <> "DRAFT" And objResponse.ListOfEntpWarClaimConfirmation(i).ClaimStatus.ToUpper() <> "UPDATE REQUIRED" And objResponse.ListOfEntpWarClaimConfirmation(i).PaytoCustomer.ToUpper() = "N" Then
                        notes += "File claim to your OEM and reference the DALVATIA pre-approved claim number within the OEM claim text.</br>"
                        notes += "If DALVATIA requests parts be returned, return parts per your OEM instructions."
                    ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "MANUAL" And objResponse.ListOfEntpWarClaimConfirmation(i).PaytoCustomer.ToUpper() = "Y" Then
                        notes += "1. Get claim worksheet here - <a target=""_blank"" href=""http://www.warrantysupport.example/CustomerSupport/Warranty/ClaimProcedures/index.htm"">http://www.warrantysupport.example/CustomerSupport/Warranty/ClaimProcedures/index.htm</a></br>"
                        notes += "2. Complete all fields on claim worksheet to prevent delay in claim processing.</br>"
                        notes += "3. Utilize ""Email Form"" button in claim worksheet to email request for payment.</br>"
                        notes += "4. Use same claim worksheet to request payment for Pre-Authorized Repair.</br>"
                        notes += "5. Attach Repair Order (RO) / Invoice requesting payment to email before sending email.</br>"
                        notes += "<span style=""color:red;"">( Note: Our system will not accept a file greater than 5 MB. You may have to send multiple smaller emails)</span></br>"
                        notes += "** Parts returns - when parts are requested for return, follow Service Bulletin TMIB0129 for detailed address, carrier and shipment instructions.  Include a copy of the completed Warranty Direct Claim form with parts returned.</br>"
                        notes += "** For questions about your Warranty Direct Claim or Pre-Authorized Warranty Repair Guidelines (RWRG) Claim, Email <a href=""mailto:directclaims@warrantysupport.example?"">directclaims@warrantysupport.example</a>"
                    ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ENTPClaimSource.ToUpper() = "PORTAL" And objResponse.ListOfEntpWarClaimConfirmation(i).PaytoCustomer.ToUpper() = "Y" Then
                        notes += "Log into the Claim Portal for claim status and communication notes.</br>"
                        notes += "** Payment information - print claim confirmation from portal view.</br>"
                        notes += "** Parts returns - when parts are requested for return, follow Service Bulletin TMIB0129 for detailed address, carrier and shipment instructions.  Include a copy of portal claim with parts returned.</br>"
                        notes += "** For questions regarding your portal claim that are not addressed within your Claim Portal communication notes, Email <a href=""mailto:PortalClaims@warrantysupport.example?"">PortalClaims@warrantysupport.example</a>"
                    End If
                ElseIf objResponse.ListOfEntpWarClaimConfirmation(i).ClaimCategory Like "Technical Assistance Request" Then
                    notes += "Log into the Claim Portal to update communication notes or to view request status or Contact DALVATIA at 1-800-555-0100."
                Else
                    pnlNotes.Visible = False
                End If
                ' The label renders this text as markup, so the links and colored spans in the
                ' notes appear as formatted HTML.
                lblNotes.Text = notes
            Next


        End If

    End Sub
    ''' <summary>
    ''' The first ten characters are split 3, 3 and 4 into "(ddd) ddd-dddd"; any characters beyond
    ''' ten are dropped. Fewer than ten characters make Substring throw.
    ''' </summary>
    Public Function formatPhoneNumber(ByRef phoneNumber As String) As String
        phoneNumber = "(" & phoneNumber.Substring(0, 3) & ") " & phoneNumber.Substring(3, 3) & "-" & phoneNumber.Substring(6, 4)
        Return phoneNumber
    End Function


    ''' <summary>
    ''' Hides the report and the print button, shows the error panel and echoes the cleaned values,
    ''' so the user sees the input as it was actually searched.
    ''' </summary>
    Sub errorInput()
        divReport.Visible = False
        CmdPrint.Visible = False
        divError.Visible = True
        lblEnteredClaim.Text = Me.dalvatiaConfirmation
        lblEnteredOEMD.Text = Me.oemDealerCode
        lblEnteredRONumber.Text = Me.repairOrder
    End Sub
    ''' <summary>
    ''' Maps a currency code to its display symbol using the first column of the matching row in
    ''' Currency.xml. When no row matches, the trimmed code itself is returned. For example, code
    ''' "XYZ" with no entry displays as "XYZ 10.5".
    ''' </summary>
    Public Function GetCurrencySymbol(ByRef currencyCode As String) As String
        currencyCode = currencyCode.Trim()
        ' The XML file is read from disk on every call, with no caching between calls.
        Dim path As String = Server.MapPath("~/Includes/Currency.xml")
        ' The filter selects rows whose code column equals the trimmed key exactly.
        Dim filterExpression As String = "code='" + currencyCode + "'"
        Dim ds As New DataSet()
        ds.ReadXml(path)
        ' In the function call, I am passing a string for row filter to the Select function of DataRowCollection - Tables[0] is the table that contains the data you need.
        Dim rowsfound As DataRow() = ds.Tables(0).Select(filterExpression)
        If rowsfound.Length = 0 Then
            Return currencyCode
        End If
        ' value from 1st column from 1st row of result set
        Dim currencySymbol As String = rowsfound(0)(0).ToString()
        If Not (currencySymbol Is String.Empty) Then
            Return currencySymbol
        Else
            Return currencyCode
        End If
    End Function


    ''' <summary>
    ''' Appends one entry to a log file named after the current day, recording the page file name
    ''' and the message between START and END lines that carry timestamps.
    ''' </summary>
    Public Sub logerrors([error] As String)
        Dim fileName As String = System.IO.Path.GetFileName(Request.Path)
        ' Each day gets its own file, named with day, month and year in that order.
        Dim logstring As String = "Log_" & DateTime.Now.ToString("dd-MM-yyyy") & ".txt"
        Dim path As String = Server.MapPath("~/logfiles/" & logstring)

        ' An existing file is appended to, and a missing one is created; both branches write the
        ' same four-line entry.
        If File.Exists(path) Then
            Using w As StreamWriter = New StreamWriter(path, True)
                w.WriteLine("-------------------START-------------" & DateTime.Now)
                w.WriteLine("Page :" & fileName)
                w.WriteLine([error])
                w.WriteLine("-------------------END-------------" & DateTime.Now)
            End Using
        Else
            Dim sw As StreamWriter = File.CreateText(path)
            sw.WriteLine("-------------------START-------------" & DateTime.Now)
            sw.WriteLine("Page :" & fileName)
            sw.WriteLine([error])
            sw.WriteLine("-------------------END-------------" & DateTime.Now)
            sw.Close()
        End If
    End Sub
    ''' <summary>
    ''' Mails the error message and stack trace as an HTML body to the three recipients configured
    ''' in AppSettings, using the SMTP host from the "Host" setting.
    ''' </summary>
    Public Sub SendEmail([error] As String, trace As String)
        Try
            Dim mailobj As New SmtpClient()
            Dim mymail As New MailMessage()
            mymail.IsBodyHtml = True
            mymail.From = New MailAddress(ConfigurationManager.AppSettings("EmailFrom"))
            mymail.[To].Add(ConfigurationManager.AppSettings("EmailTo1"))
            mymail.[To].Add(ConfigurationManager.AppSettings("EmailTo2"))
            mymail.[To].Add(ConfigurationManager.AppSettings("EmailTo3"))
            mymail.Subject = "New Error Occurred in RR Apps (DALVATIA)"

            mymail.Body = "Error Message : " + [error] + "<br/> Stack Trace : " + trace
            mailobj.Host = ConfigurationManager.AppSettings("Host")
            ' Any failure while building or sending the mail is swallowed, so a mail problem never
            ' reaches Page_Load's handler.
            mailobj.Send(mymail)
        Catch ex As Exception
        End Try
    End Sub

End Class
