<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="About.aspx.vb" Inherits="About" %>
<%@ Register Src="ucHeader.ascx" TagName="ucHeader" TagPrefix="uc1" %>
<%@ Register Src="ucFooter.ascx" TagName="ucFooter" TagPrefix="uc1" %>
<!DOCTYPE html>
<html>
<head><title>About</title></head>
<body>
<form id="Form1" runat="server">
    <uc1:ucHeader ID="UcHeader1" runat="server" />
    <p><asp:Label ID="lblAppName" runat="server" Font-Bold="True" /></p>
    <p><asp:Label ID="lblVersion" runat="server" /></p>
    <p><asp:Label ID="lblCopyright" runat="server" /></p>
    <p><asp:HyperLink ID="hlLS" runat="server" NavigateUrl="http://www.privitrasystems.example" Text="www.privitrasystems.example" /></p>
    <p><asp:Label ID="Label2" runat="server" Text="Licensed to:" />
        <asp:Label ID="lblLicensedTo" runat="server" /></p>
    <p><asp:HyperLink ID="hlRegister" runat="server" NavigateUrl="http://www.privitrasystems.example" Text="Purchase a license key" /></p>
    <asp:Panel ID="panelActivate" runat="server">
        <asp:Label ID="Label5" runat="server" Text="Name:" />
        <asp:TextBox ID="txtName" runat="server" />
        <asp:Label ID="Label4" runat="server" Text="Key:" />
        <asp:TextBox ID="txtKey" runat="server" />
        <p><asp:Label ID="lblMessage" runat="server" ForeColor="DarkRed" Visible="False" /></p>
        <asp:Button ID="cmdSubmit" runat="server" Text="Activate" />
    </asp:Panel>
    <p><asp:Button ID="cmdOK" runat="server" Text="OK" /></p>
    <uc1:ucFooter ID="UcFooter1" runat="server" />
</form>
</body>
</html>
