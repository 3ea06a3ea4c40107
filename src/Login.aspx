<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Login.aspx.vb" Inherits="Login" %>
<%@ Register Src="ucHeader.ascx" TagName="ucHeader" TagPrefix="uc1" %>
<%@ Register Src="ucFooter.ascx" TagName="ucFooter" TagPrefix="uc1" %>
<!DOCTYPE html>
<html>
<head><title>Login</title></head>
<body>
<form id="Form1" runat="server">
    <uc1:ucHeader ID="UcHeader1" runat="server" />
    <p><asp:Label ID="Label1" runat="server" Text="Admin Password:" />
        <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" />
        <asp:Button ID="cmdLogin" runat="server" Text="Login" /></p>
    <p><asp:Label ID="lblMessage" runat="server" ForeColor="DarkRed" Visible="False" /></p>
    <uc1:ucFooter ID="UcFooter1" runat="server" />
</form>
</body>
</html>
