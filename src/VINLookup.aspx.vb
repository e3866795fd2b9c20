' Renders a VIN's repair and warranty-claim history. SetInputVariables cleans the posted "vin"
' field and sets the shared fields rtwvin and rtwvinOK, so it must run before anything reads them.
' When a VIN remains, Page_Load calls the repair-order history service. It then builds one HTML
' string of collapsible Bootstrap tables, one block per claim with its parts rows, and adds it to
' Table1 as a single row. A service failure clears rtwvinOK, which replaces the results with an
' error message.
Option Explicit On
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class VINLookup
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Holds the cleaned VIN, and stays empty when no usable value was posted.
    ''' </summary>
    Dim rtwvin As String = String.Empty
    ''' <summary>
    ''' True only when a non-empty VIN survives cleaning. Page_Load also resets it to False when the
    ''' service call fails.
    ''' </summary>
    Dim rtwvinOK As Boolean = False

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetInputVariables()
        Dim displayString As String = String.Empty
        Dim tRow As TableRow = New TableRow()
        Dim tCell As TableCell = New TableCell
        Dim strClassName As String = "commonClass"
        Dim selectVINString As String
        ' With no posted VIN, nothing is added to Table1 and the page shows no results section.
        If rtwvinOK Then
            tRow.CssClass = "breakRow"
            ' The header button targets the subTable class, so one click shows or hides every
            ' claim block and message row together.
            displayString = "<table class='table'>"
            displayString = displayString + "<tr bgcolor='#cccccc'>"
            displayString = displayString + "<td valign='top' colspan='8'  style='padding:10'><span id='mainTable' class='btn btn-info glyphicon glyphicon-plus' role='button' data-toggle='collapse' data-target='.subTable' onclick='updateIcon(this.id)'></span><strong>&nbsp;&nbsp;&nbsp; Results for VIN  " + rtwvin + "</strong></td>"
            displayString = displayString + "</tr>"
            displayString = displayString + "<tr class='collapse TopTr'>"
            Dim dalvatiaVinResults As DALVATIA.RepairOrderHistory.SoltatoWmsWarrantyClaimResponseType()
            Dim DalvatiaVinClient As New DALVATIA.RepairOrderHistory.RepairOrderClient
            Dim DalvatiaVinRequest As New DALVATIA.RepairOrderHistory.RepairOrderRequest
            dalvatiaVinResults = Nothing
            DalvatiaVinRequest.VIN = rtwvin
            '****************** DALVATIA VIN History Web Service Test Begin ***********************
            Try
                ' Any failure here is caught, the client is aborted and the page says the history
                ' could not be retrieved.
                DalvatiaVinClient.Open()
                ' This setting is static, so it applies to connections opened afterwards anywhere
                ' in the application domain, not only to this client.
                System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                dalvatiaVinResults = DalvatiaVinClient.getRepairOrderHistory(DalvatiaVinRequest)
                DalvatiaVinClient.Close()
            Catch ex As Exception
                ' Abort is used instead of Close because Close on a faulted channel throws again.
                DalvatiaVinClient.Abort()
                ' Clearing the flag skips the results section below. The outer table is still
                ' closed, so the page shows only the error row.
                rtwvinOK = False
                displayString = displayString + "<tr><td colspan='2' class='subTable collapse'><strong> Repair information could not be retrieved. Please try again later. </strong></td></tr>"
            End Try
            '****************** DALVATIA VINHistory Web Service Test End  ***********************
            If rtwvinOK Then
                ' A null array and a zero-length array both end in the same no-information row.
                If dalvatiaVinResults IsNot Nothing Then
                    If dalvatiaVinResults.Length > 0 Then
                        Dim index As Integer = 0
                        Dim toggleNumber As Integer = 0
                        ' Each claim produces two tables: a collapsible summary table with a
                        ' toggle button, and a parts table whose rows that button shows and hides.
                        For index = 0 To dalvatiaVinResults.Length - 1
                            Dim faileddate As String = dalvatiaVinResults(index).FailureDate.ToString()
                            Dim failedmileage As String = dalvatiaVinResults(index).FailedMileage.ToString()
                            Dim rtwvinclaimDtlClaimNum As String = dalvatiaVinResults(index).ClaimNumber.ToString()
                            Dim rtwvinServiceProvider As String = dalvatiaVinResults(index).ServiceProvider.ToString()
                            Dim rtwvinRepairOrder As String = dalvatiaVinResults(index).RepairOrder.ToString()
                            Dim rtwvinSerialClutchNum As String = dalvatiaVinResults(index).SerialClutchBuildDateCode.ToString()
                            Dim rtwvinClutchInstallationNum As String = dalvatiaVinResults(index).ModelClutchInstallation.ToString()
                            ' The suffix accumulates, so claims 0, 1 and 2 get commonClass0,
                            ' commonClass01 and commonClass012. Each is still a distinct class
                            ' token, so each button toggles only its own claim's parts rows.
                            strClassName = strClassName + toggleNumber.ToString()
                            ' Gives each toggle button a distinct id (0, 1, 2 and so on), which is
                            ' passed to updateIcon on click.
                            selectVINString = toggleNumber.ToString()
                            displayString = displayString + "<table  class='table table-bordered subTable collapse' style='border:0'>"
                            displayString = displayString + "<tr class= 'accordion'>"
                            displayString = displayString + "<td></td><br/>"
                            displayString = displayString + "<td><strong> Fail/Repair Date </strong> </td><br/>"
                            displayString = displayString + "<td><strong> Failed Mileage </strong></td>"
                            displayString = displayString + "<td><strong>Claim#</strong></td>"
                            displayString = displayString + "<td><strong>Service Provider</strong></td>"
                            displayString = displayString + "<td><strong>Repair Order#</strong></td>"
                            displayString = displayString + "<td><strong>Serial#/Clutch Build Date Code</strong></td>"
                            displayString = displayString + "<td><strong>Model#/ Clutch Installation#</strong></td>"
                            displayString = displayString + "</tr>"
                            displayString = displayString + "<tr>"
                            displayString = displayString + "<td><span id='" + selectVINString + "' class='btn btn-info glyphicon glyphicon-plus' role='button' data-toggle='collapse' data-parent='.accordion' data-target='." + strClassName + "' onclick='updateIcon(this.id)'></span></td>"
                            ' FormatDateTime converts the text back to a date and shows it in the
                            ' server culture's short date form.
                            displayString = displayString + "<td>" + FormatDateTime(faileddate, DateFormat.ShortDate) + "</td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(failedmileage) + " </td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinclaimDtlClaimNum) + "</td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinServiceProvider) + "</td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinRepairOrder) + "</td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinSerialClutchNum) + "</td>"
                            displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinClutchInstallationNum) + "</td>"
                            displayString = displayString + "</tr>"
                            displayString = displayString + "</table>"
                            ' This table has no collapse class of its own. Its rows carry the
                            ' per-claim class, so they stay hidden until that claim's button is
                            ' clicked.
                            displayString = displayString + "<table Class='table table-bordered subTable' style='border:0'>"
                            displayString = displayString + "<tr class='collapse " + strClassName + " '>"
                            displayString = displayString + "<td><strong>Repair Parts#<strong></td><br/>"
                            displayString = displayString + "<td><strong>Repair Part Names</strong></td>"
                            displayString = displayString + "</tr>"
                            ' Parts rows are added only for a non-empty parts list. Otherwise the
                            ' parts table holds just its heading row.
                            If dalvatiaVinResults(index).ListOfEntpWarWarrantyClaimPartClone IsNot Nothing AndAlso dalvatiaVinResults(index).ListOfEntpWarWarrantyClaimPartClone.Length > 0 Then
                                Dim partCount As Integer = 0
                                Dim partIndex As Integer = 0
                                partCount = dalvatiaVinResults(index).ListOfEntpWarWarrantyClaimPartClone.Length
                                If partCount = 0 Then
                                    displayString = displayString + "<tr><td colspan='2'> No repair information found </td></tr>"
                                Else
                                    For partIndex = 0 To partCount - 1
                                        Dim rtwvinlinepartname As String = dalvatiaVinResults(index).ListOfEntpWarWarrantyClaimPartClone(partIndex).PartName.ToString()
                                        Dim rtwvinlinepartdescription As String = dalvatiaVinResults(index).ListOfEntpWarWarrantyClaimPartClone(partIndex).EntpPartDescription.ToString()
                                        displayString = displayString + "<tr class='collapse " + strClassName + " '>"
                                        displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinlinepartname) + "</td>"
                                        displayString = displayString + "<td>" + HttpUtility.HtmlEncode(rtwvinlinepartdescription) + "</td>"
                                        displayString = displayString + "</tr>"
                                    Next
                                End If
                            End If
                            displayString = displayString + "</table>"
                            ' Advances the counter that keeps the next claim's id and class
                            ' distinct.
                            toggleNumber += 1
                        Next
                    Else
                        displayString = displayString + "<tr><td colspan='2' class='subTable collapse'><strong> No repair information found <strong></td></tr>"
                    End If
                Else
                    displayString = displayString + "<tr><td colspan='2' class='subTable collapse'> <strong> No repair information found <strong> </td></tr>"
                End If
            End If
            ' Closes the collapsible row and the outer table opened before the service call. This
            ' also runs on the error path, so the markup is always closed.
            displayString = displayString + "</tr>"
            displayString = displayString + "</table>"
            ' The markup goes in as one literal control, so it is written to the response without
            ' further encoding.
            tCell.Controls.Add(New LiteralControl(displayString))
            tRow.Cells.Add(tCell)
            Table1.Rows.Add(tRow)
        End If
    End Sub
    ''' <summary>
    ''' Removes each listed token in turn; for example "AB#12;3" becomes "AB123". Hyphens and inner
    ''' spaces are kept, and the encoded sequences such as "%20" are removed before a lone "%".
    ''' </summary>
    Function StripSpecialChar(ByVal inputValue As String)
        Dim strippedValue As String
        ' Holds 27 tokens at indexes 0 to 26. The loop bound must match if an entry is added.
        Dim badChar(26) As String, cnt As Integer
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

        strippedValue = inputValue
        ' Each token is removed in a single pass, in array order, so later passes work on earlier
        ' results. For example, "%2#0" loses "#" to become "%20" after the "%20" pass has already
        ' run, and the lone "%" pass then leaves "20".
        For cnt = 0 To 26
            ' Replace compares case-sensitively by default. The caller uppercases first, so "%2b"
            ' arrives as "%2B" and still matches.
            strippedValue = Replace(strippedValue, badChar(cnt), "")
        Next
        Return strippedValue
    End Function
    Sub SetInputVariables()
        ' Request.Form returns Nothing when the field was not posted, so this test must come
        ' before reading Length.
        If (Not IsNothing(Request.Form("vin"))) Then
            If (Request.Form("vin").Length > 0) Then
                ' Trimming happens before stripping, so leading and trailing spaces go while
                ' spaces inside the value are kept.
                rtwvin = StripSpecialChar(Request.Form("vin").ToUpper.Trim)
            End If
        End If
        ' Tested after cleaning because a value made only of listed tokens, such as "###", strips
        ' to an empty string and must not start a lookup.
        If Len(rtwvin) > 0 Then
            rtwvinOK = True
        End If
    End Sub


End Class
