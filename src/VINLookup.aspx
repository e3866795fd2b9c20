<%@ Page Language="C#" AutoEventWireup="false" Inherits="DALVATIA.VINLookup" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>DALVATIA VIN Repair History</title>
    <link rel="stylesheet" href="node_modules/bootstrap/dist/css/bootstrap.min.css" />
    <script src="node_modules/jquery/dist/jquery.min.js"></script>
    <script src="node_modules/bootstrap/dist/js/bootstrap.min.js"></script>
    <script type="text/javascript">
        function updateIcon(id) {
            $(document.getElementById(id)).toggleClass('glyphicon-plus glyphicon-minus');
        }
    </script>
    <style type="text/css">@media print { .noprint { display: none; } }</style>
</head>
<body>
    <form id="form1" runat="server">
        <div class="container">
            <div class="noprint" style="text-align: right; margin: 10px 0;">
                <asp:Button ID="CmdPrint" runat="server" Text="Print" CssClass="btn btn-default" OnClientClick="window.print(); return false;" />
            </div>
            <asp:Label ID="lbloemDealerCode" runat="server" />
            <asp:Label ID="lblrepairOrder" runat="server" />
            <asp:Label ID="lblrtwConfirmation" runat="server" />
            <asp:Label ID="lblrtwConfirm" runat="server" />
            <asp:Table ID="Table1" runat="server" Width="100%" />
        </div>
    </form>
</body>
</html>
