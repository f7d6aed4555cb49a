<%@ Page Language="C#" MasterPageFile="~/Site.Master" AutoEventWireup="false" Inherits="ResultDEMO._Default" %>
<asp:Content ID="BodyContent" ContentPlaceHolderID="MainContent" runat="server">
    <p>Transaction ID: <asp:Label ID="lblTransID" runat="server" /></p>
    <p>Transaction result: <asp:Label ID="lblTransResult" runat="server" /></p>
</asp:Content>
