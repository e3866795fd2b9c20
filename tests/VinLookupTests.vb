Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Posts VINs to VINLookup.aspx and checks the rendered repair history. Each claim gets a row, plus
''' a collapsible parts table opened by its own toggle. The ServiceDown test needs the history
''' service to be unreachable; the others need it answering.
''' </summary>
Public Class VinLookupTests
    Const Page = "VINLookup.aspx"

    <Fact>
    Sub HistoryListsEachClaimWithItsPartsBehindToggles()
        Dim html = Post(Page, "vin", "1FTEX1EP5JKA00001")
        Assert.Contains("<span id='mainTable' class='btn btn-info glyphicon glyphicon-plus' role='button' data-toggle='collapse' data-target='.subTable' onclick='updateIcon(this.id)'></span><strong>&nbsp;&nbsp;&nbsp; Results for VIN  1FTEX1EP5JKA00001</strong>", html)
        ' Dates render as month/day/year, and the mileage cell keeps a trailing space.
        Assert.Contains("<td>01/05/2026</td><td>120500 </td><td>CLM1001</td><td>Northside Trucks</td><td>RO1001</td><td>SN-88812</td><td>FSO-6406</td>", html)
        Assert.Contains("<td>04/20/2026</td><td>131200 </td><td>CLM1002</td><td>Lakeside Diesel</td><td>RO1044</td><td>SN-90017</td><td>FSO-6406</td>", html)
        ' Part rows carry the class commonClass0, tying them to the first claim's toggle.
        Assert.Contains("<tr class='collapse commonClass0 '><td>CD-400</td><td>Clutch disc assembly</td></tr>", html)
        Assert.Contains("<tr class='collapse commonClass0 '><td>RB-7</td><td>Release bearing</td></tr>", html)
        ' One parts table per claim, so two claims give two tables.
        Assert.Equal(2, Regex.Matches(html, "class='table table-bordered subTable collapse'").Count)
        Assert.Contains("function updateIcon(id)", html)
    End Sub

    <Fact>
    Sub EachClaimsToggleOpensOnlyItsOwnParts()
        Dim html = Post(Page, "vin", "1FTEX1EP5JKA00001")
        ' Claim toggles are numbered from zero. The second targets commonClass01, and since class
        ' selectors match whole class names, the first toggle never opens it.
        Assert.Contains("<span id='0' class='btn btn-info glyphicon glyphicon-plus' role='button' data-toggle='collapse' data-parent='.accordion' data-target='.commonClass0'", html)
        Assert.Contains("<span id='1' class='btn btn-info glyphicon glyphicon-plus' role='button' data-toggle='collapse' data-parent='.accordion' data-target='.commonClass01'", html)
        ' The second claim has no parts: its parts table keeps only its caption row.
        Assert.Single(Regex.Matches(html, "<tr class='collapse commonClass01 '>"))
    End Sub

    <Fact>
    Sub VinIsStrippedAndUpperCased()
        ' Spaces, "#", ";" and "%20" are dropped and letters upper-cased before lookup, so the
        ' messy input finds the same history.
        Dim html = Post(Page, "vin", "  1ftex1ep5#jka;00001%20 ")
        Assert.Contains("Results for VIN  1FTEX1EP5JKA00001</strong>", html)
        Assert.Contains("<td>CLM1001</td>", html)
    End Sub

    <Fact>
    Sub UnknownVinShowsNoRepairInformation()
        Dim html = Post(Page, "vin", "NOHISTORY123")
        Assert.Contains("Results for VIN  NOHISTORY123", html)
        ' Without Singleline the message must render on the same line as its cell tag.
        Assert.Matches("<td colspan='2' class='subTable collapse'>.*No repair information found", html)
    End Sub

    <Fact, Trait("Category", "ServiceDown")>
    Sub UnreachableServiceSaysTheHistoryCouldNotBeRetrieved()
        Dim html = Post(Page, "vin", "1FTEX1EP5JKA00001")
        ' An unreachable service gets its own message, distinct from an empty history.
        Assert.Matches("<td colspan='2' class='subTable collapse'>.*Repair information could not be retrieved", html)
        Assert.DoesNotContain("No repair information found", html)
    End Sub

    <Fact>
    Sub EmptyOrFullyStrippedVinShowsNothing()
        ' Empty input, input stripped to nothing, and an unposted field all skip the lookup.
        For Each vin In {"", "###", Nothing}
            Dim html = If(vin Is Nothing, Post(Page), Post(Page, "vin", vin))
            Assert.DoesNotContain("Results for VIN", html)
            Assert.DoesNotContain("breakRow", html)
        Next
    End Sub
End Class
