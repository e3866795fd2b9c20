Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

Public Class ClaimReportTests
    Const Page = "index.aspx"

    ''' <summary>
    ''' Checks that the report is shown, the error view is absent, and the claim number label holds
    ''' the expected text exactly.
    ''' </summary>
    Shared Sub AssertReport(html As String, claimNumber As String)
        Assert.True(Has(html, "divReport"), "the report shows")
        Assert.False(Has(html, "divError"), "the error view is hidden")
        Assert.Equal(claimNumber, Span(html, "lblENTPClaimNumber"))
    End Sub

    ''' <summary>
    ''' In the error view the entered inputs are echoed back after stripping, and the print button
    ''' must not be rendered.
    ''' </summary>
    Shared Sub AssertErrorView(html As String, claim As String, dealer As String, repairOrder As String)
        Assert.True(Has(html, "divError"))
        Assert.False(Has(html, "divReport"))
        Assert.False(Has(html, "CmdPrint"))
        Assert.Equal(claim, Span(html, "lblEnteredClaim"))
        Assert.Equal(dealer, Span(html, "lblEnteredOEMD"))
        Assert.Equal(repairOrder, Span(html, "lblEnteredRONumber"))
    End Sub

    <Fact>
    Sub ReportByDealerCodeAndRepairOrder()
        Dim html = Post(Page, "repair_facility", "d100", "batch_claim_number", "ro1001")
        AssertReport(html, "CLM1001")
        Assert.Equal("Northside Trucks", Span(html, "lblCustomerNameValue"))
        Assert.Equal("RO1001", Span(html, "lblENTPRepairOrder"))
    End Sub

    <Fact>
    Sub ReportByClaimNumberShowsTheLogoOfItsPrefix()
        ' The logo follows the claim number's prefix: a CLM claim gets Logo.png and an ECT claim
        ' gets the other image.
        Dim html = Post(Page, "cca_number", "clm1001")
        AssertReport(html, "CLM1001")
        Assert.Contains("src=""images/Logo.png""", html)
        html = Post(Page, "cca_number", "ect3001")
        AssertReport(html, "ECT3001")
        Assert.Contains("src=""images/logo_DORTEREL.png""", html)
    End Sub

    <Fact>
    Sub AmountsAreHiddenForClaimRefAndForNoPaymentToCustomer()
        ' A lookup by claim_ref still shows the report, but every amount label is rendered empty
        ' while non-amount fields such as the parts list remain.
        Dim html = Post(Page, "claim_ref", "CLM1001")
        AssertReport(html, "CLM1001")
        For Each amount In {"lblApprovedLaborValue", "lblApprovedPartsValue", "lblApprovedMiscValue", "lblTotalApprovedValue",
                            "lblMaximumWarrantyUnitPriceValue", "lblMaximumWarrantyTotalValue", "lblApprovedAmountValue",
                            "lblDALVATIAAuthorizedAmountValue", "lblApprovedAmount2Value", "lblMaximumWarrantyUnitPrice2Value"}
            ' Span gives Nothing for an unrendered span, so this needs each amount label present
            ' but empty.
            Assert.Equal("", Span(html, amount))
        Next
        Assert.Equal("CD-400<br/>RB-7<br/>", Span(html, "lblPartValue"))
        ' This claim is found by claim number yet still hides amounts, which is the
        ' no-payment-to-customer case.
        html = Post(Page, "cca_number", "CLM5001")
        AssertReport(html, "CLM5001")
        Assert.Equal("", Span(html, "lblApprovedLaborValue"))
        Assert.Equal("", Span(html, "lblTotalApprovedValue"))
    End Sub

    <Fact>
    Sub UnknownClaimOrEmptyPostShowsTheErrorViewWithStrippedInputs()
        ' Worked stripping example: " x9(9)%20#; " loses spaces, brackets, "%20", '#' and ';' and
        ' becomes "X99". "d-1*!" keeps its hyphen and becomes "D-1", and "r/o:1" becomes "RO1".
        AssertErrorView(Post(Page, "cca_number", " x9(9)%20#; ", "repair_facility", "d-1*!", "batch_claim_number", "r/o:1"), "X99", "D-1", "RO1")
        ' A dealer code alone, with empty claim and repair order, is not a complete query and ends
        ' in the error view with the dealer echoed.
        AssertErrorView(Post(Page, "cca_number", "", "repair_facility", "d100"), "", "D100", "")
        ' Posting no fields at all must not fail the request; it also shows the error view with
        ' empty echoes.
        AssertErrorView(Post(Page), "", "", "")
    End Sub

    <Fact, Trait("Category", "ServiceDown")>
    Sub UnreachableServiceIsLoggedAndShowsTheErrorView()
        ' The log file is named by the current day as day-month-year. A run that crosses midnight
        ' would read a different file from the one written.
        Dim log = Path.Combine(SiteFolder("logfiles"), "Log_" & DateTime.Now.ToString("dd-MM-yyyy") & ".txt")
        ' Only text appended by this request is checked. When no log exists yet, the offset is
        ' zero and the whole new file is read.
        Dim before = If(File.Exists(log), File.ReadAllText(log).Length, 0)
        AssertErrorView(Post(Page, "cca_number", "CLM1001"), "CLM1001", "", "")
        ' The offset works only because the log is appended to and never rewritten.
        Dim written = File.ReadAllText(log).Substring(before)
        Assert.StartsWith("-------------------START-------------", written)
        Assert.Contains("Page :index.aspx", written)
        Assert.Contains("-------------------END-------------", written)
    End Sub

    <Fact>
    Sub FailureWhileFillingTheReportMailsTheErrorToThreeRecipients()
        ' This claim's data makes phone formatting fail while the report is being filled. The page
        ' still falls back to the error view and mails the failure.
        AssertErrorView(Post(Page, "cca_number", "CLM4001"), "CLM4001", "", "")
        ' Mails reads the SMTP server's "new" folder, so earlier runs' messages may also be
        ' present; the one naming formatPhoneNumber is picked.
        Dim mail = Mails().FirstOrDefault(Function(m) m.Contains("formatPhoneNumber"))
        Assert.NotNull(mail)
        Assert.Contains("Subject: New Error Occurred in RR Apps (DALVATIA)", mail)
        Assert.Contains("From: dalvatia@localhost", mail)
        For Each recipient In {"support1@localhost", "support2@localhost", "support3@localhost"}
            Assert.Contains(recipient, mail)
        Next
    End Sub

    <Fact>
    Sub ReportShowsTheClaimsValues()
        Dim html = Post(Page, "cca_number", "CLM1001")
        ' The barcode is inlined as a base64 PNG data URI, not a separate image request.
        Dim barcode = Convert.FromBase64String(Regex.Match(html, "id=""imgClaimBarcode"" src=""data:image/png;base64,([^""]+)""").Groups(1).Value)
        ' These four bytes begin the PNG signature.
        Assert.Equal({&H89, &H50, &H4E, &H47}, barcode.Take(4).Select(Function(b) CInt(b)).ToArray())
        ' Bytes 16 to 19 hold the big-endian image width, so bytes 18 and 19 give its low 16 bits.
        ' 40 pixels per character makes a width of 280 for the seven-character claim number.
        Assert.Equal(40 * "CLM1001".Length, barcode(18) * 256 + barcode(19))
        ' Repeated items are joined by a "<br/>" after every entry, including the last. Amounts
        ' take a "$ " prefix and drop trailing zeros, and phone numbers are rebuilt as "(555)
        ' 123-4567".
        Dim expected As New Dictionary(Of String, String) From {
            {"lblENTPOEMDealerCode", "D100"}, {"lblENTPVIN", "1FTEX1EP5JKA00001"}, {"lblENTPDealerMainPhone", "(555) 123-4567"},
            {"lblENTPDealerMainFax", "(555) 987-6543"}, {"lblPartsReceivedValue", "YES 2026-01-10"},
            {"lblPartsTestedInspectedValue", "YES 2026-01-12"}, {"lblPrimaryCausalPartValue", "Clutch Disc"},
            {"lblClaimStatusValue", "Approved"}, {"lblAttnValue", "Pat Service"}, {"lblPaidDateValue", "2026-03-01"},
            {"lblPaymentReferenceValue", "778899-Check"}, {"lblZalvozoRepValue", "Sam Approver"},
            {"lblApprovedLaborValue", "$ 150.5"}, {"lblApprovedPartsValue", "$ 200.25"}, {"lblApprovedMiscValue", "$ 30"},
            {"lblTotalApprovedValue", "$ 380.75"}, {"lblClaimCurrencyValue", "USD"}, {"lblReturnLocation", "Returns Center"},
            {"lblAddressLine1", "100 Return Way"}, {"lblCityStateZip", "Springfield , IL , 62701"}, {"lblCountry", "USA"},
            {"lblDALVATIAAuthorizedQuantity", "Requested Quantity"}, {"lblPartDescriptionValue", "Clutch disc assembly<br/>Release bearing<br/>"},
            {"lblDALVATIAAuthorizedQuantityValue", "1<br/>2<br/>"}, {"lblMaximumWarrantyUnitPriceValue", "$ 125<br/>$ 40<br/>"},
            {"lblMaximumWarrantyTotalValue", "$ 125<br/>$ 80<br/>"}, {"lblApprovedAmountValue", "$ 120.25<br/>$ 80<br/>"},
            {"lblReturnValue", "Y<br/>N<br/>"}, {"lblOtherChargesValue", "Towing<br/>"}, {"lblOtherDescriptionValue", "Tow to shop<br/>"},
            {"lblDALVATIAAuthorizedAmountValue", "$ 45<br/>"}, {"lblApprovedAmount2Value", "$ 30<br/>"},
            {"lblLaborCodeValue", "SRT-10<br/>SRT-20<br/>"}, {"lblTypeLaborHours", "Requested Labor Hours"},
            {"lblTypeLaborHoursValue", "1.25<br/>2.5<br/>"}, {"lblTotalLaborHoursValue", "3.75"},
            {"lblDallatiaShippedPartsValue", "SP-55<br/>"}, {"lblDallatiaShippedDescriptionValue", "Replacement clutch kit<br/>"},
            {"lblQuantityValue", "3<br/>"}, {"lblMaximumWarrantyUnitPrice2Value", "0<br/>"}, {"lblReturnValue2", "Y<br/>"}}
        ' The claim's second shipment has no line-item list and adds no shipped-parts line.
        For Each pair In expected
            ' The message carries the label id and both values, so one run names each mismatching
            ' label.
            Assert.True(pair.Value = Span(html, pair.Key), $"{pair.Key}: expected ""{pair.Value}"", got ""{Span(html, pair.Key)}""")
        Next
        ' Private internal notes go to the notes table, private external memos to the processing comments.
        Assert.Contains(">Checked the flywheel</td>", html)
        ' Private internal notes must never reach the dealer-facing page.
        Assert.DoesNotContain("Not for the dealer", html)
        ' Without Singleline the dot stops at line breaks, so the date and comment must render on
        ' the same line as the heading.
        Assert.Matches("Claim Processing Comments:.*2026-02-02.*Approved as submitted", html)
    End Sub

    <Fact>
    Sub TwoClaimsOfOneRepairOrderShowTheReportOfTheLast()
        ' Two claims share this dealer and repair order. The report shows the later one, CLM2002,
        ' and its parts and inspected date, not a mix.
        Dim html = Post(Page, "repair_facility", "D200", "batch_claim_number", "RO2002")
        AssertReport(html, "CLM2002")
        Assert.Equal("SH-20<br/>", Span(html, "lblPartValue"))
        Assert.Equal("2026-02-12<br/>", Span(html, "lblInspectedDateValue"))
    End Sub

    <Fact>
    Sub MergedAndRegularOrdersShowTheInspectedDateOfTheMatchingLineItem()
        ' On a merged order, the received, tested and inspected dates come from the line item
        ' matching the claim, giving a single inspected date.
        Dim merged = Post(Page, "cca_number", "CLM2001")
        Assert.Equal("YES 2026-01-30", Span(merged, "lblPartsReceivedValue"))
        Assert.Equal("YES 2026-02-01", Span(merged, "lblPartsTestedInspectedValue"))
        Assert.Equal("2026-02-05<br/>", Span(merged, "lblInspectedDateValue"))
        ' A regular order lists one inspected date per line.
        Dim regular = Post(Page, "cca_number", "CLM1001")
        Assert.Equal("2026-01-12<br/>2026-01-15<br/>", Span(regular, "lblInspectedDateValue"))
    End Sub

    <Fact>
    Sub ApprovedLabourHoursAreEachLinesApprovedHours()
        Dim html = Post(Page, "cca_number", "CLM1001")
        ' The labour hours shown are each line's approved hours, not the requested ones.
        Assert.Equal("1.5<br/>2<br/>", Span(html, "lblApprovedLaborHoursValue"))
        Assert.False(Has(html, "lblTotalApprovedLaborHours"), "requested-hours claims hide the approved total")
    End Sub

    <Fact>
    Sub PartsDispositionFollowsOrderStatusAndResponsibility()
        ' The disposition depends on order status and responsibility. A claim outside those cases
        ' shows "NA".
        Dim dispositions As New Dictionary(Of String, String) From {
            {"CLM1001", "Materials must be returned"}, {"CLM5001", "Materials must be returned"},
            {"CLM6001", "Save all parts and materials for potential return"}, {"GW7001", "NA"}}
        For Each pair In dispositions
            Assert.Equal(pair.Value, Span(Post(Page, "cca_number", pair.Key), "lblPartsDispositionValue"))
        Next
    End Sub

    <Fact>
    Sub NotesFollowCategorySourceAndStatus()
        ' The note text varies by claim category, source and status. A claim matching none of
        ' these renders no notes panel at all.
        Assert.Contains("Log into the Claim Portal for claim status", Post(Page, "cca_number", "CLM1001"))
        Assert.Contains("File claim to your OEM", Post(Page, "cca_number", "CLM5001"))
        Assert.Contains("currently in an incomplete claim status", Post(Page, "cca_number", "CLM6001"))
        Assert.Contains("Log into the Claim Portal to update communication notes", Post(Page, "cca_number", "ECT3001"))
        Dim other = Post(Page, "cca_number", "GW7001")
        AssertReport(other, "GW7001")
        Assert.False(Has(other, "pnlNotes"))
    End Sub

    <Fact>
    Sub CurrencySymbolComesFromTheCurrencyFileOrFallsBackToTheCode()
        ' CLM2002's currency code is found in the currency file and shows its symbol. ECT3001's
        ' code is not, so the code itself is the prefix, as in "ZZZ 12.5".
        Assert.Equal("€ 10", Span(Post(Page, "cca_number", "CLM2002"), "lblTotalApprovedValue"))
        Assert.Equal("ZZZ 12.5", Span(Post(Page, "cca_number", "ECT3001"), "lblTotalApprovedValue"))
    End Sub

    <Fact>
    Sub PrintButtonsPrintWithoutPostingBack()
        For Each html In {Post(Page, "cca_number", "CLM1001"), Post("VINLookup.aspx", "vin", "1FTEX1EP5JKA00001")}
            ' The print input must return false from its click handler so printing never posts the
            ' form back. The pattern also requires onclick to precede id.
            Assert.Matches("<input[^>]*onclick=""window.print\(\); return false;[^>]*id=""CmdPrint""", html)
        Next
    End Sub
End Class
