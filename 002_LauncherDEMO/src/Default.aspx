<%@ Page Language="C#" AutoEventWireup="false" Inherits="LauncherDEMO._Default" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>Launcher DEMO</title>
</head>
<body>
    <form id="form1" runat="server">
        <p>Terminal number: <asp:TextBox ID="txtTerminalNUM" runat="server" /></p>
        <p>Terminal password: <asp:TextBox ID="txtTerminalPassword" runat="server" TextMode="Password" /></p>
        <p>Sum: <asp:TextBox ID="txtTransSUM" runat="server" /></p>
        <p>Installments: <asp:TextBox ID="txtTransInstallments" runat="server" /></p>
        <p>Reference: <asp:TextBox ID="txtTransREF" runat="server" /></p>
        <p>Customer e-mail: <asp:TextBox ID="txtCustomerEmail" runat="server" /></p>
        <p>Return address: <asp:TextBox ID="txtReturnURL" runat="server" /></p>
        <asp:Button ID="Button1" runat="server" Text="Pay" />
    </form>
</body>
</html>
