<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ManageConfig.aspx.vb" Inherits="ManageConfig" %>
<%@ Register Src="ucHeader.ascx" TagName="ucHeader" TagPrefix="uc1" %>
<%@ Register Src="ucManageMenu.ascx" TagName="ucManageMenu" TagPrefix="uc1" %>
<%@ Register Src="ucFooter.ascx" TagName="ucFooter" TagPrefix="uc1" %>
<!DOCTYPE html>
<html>
<head><title>Configuration</title></head>
<body>
<form id="Form1" runat="server">
    <uc1:ucHeader ID="UcHeader1" runat="server" />
    <uc1:ucManageMenu ID="UcManageMenu1" runat="server" />
    <h3><asp:Label ID="Label1" runat="server" Text="Configuration" /></h3>
    <p><asp:Label ID="lblMessage" runat="server" ForeColor="DarkRed" Visible="False" /></p>
    <p><asp:Label ID="Label2" runat="server" Text="Directory Title:" />
        <asp:TextBox ID="txtDirectoryTitle" runat="server" /></p>
    <p><asp:Label ID="Label7" runat="server" Text="Title Color:" />
        <asp:DropDownList ID="ddlColors" runat="server" /></p>
    <p><asp:Label ID="Label3" runat="server" Text="Logo Image:" />
        <asp:TextBox ID="txtLogoImage" runat="server" />
        <asp:Label ID="Label5" runat="server" Text="(a file in the images folder)" /></p>
    <p><asp:Label ID="Label4" runat="server" Text="Admin Password:" />
        <asp:TextBox ID="txtAdminPassword" runat="server" TextMode="Password" /></p>
    <p><asp:Label ID="Label6" runat="server" Text="Show:" />
        <asp:CheckBox ID="cbShowPeople" runat="server" Text="People" />
        <asp:CheckBox ID="cbShowDepts" runat="server" Text="Departments" />
        <asp:CheckBox ID="cbShowLinks" runat="server" Text="Links" />
        <asp:CheckBox ID="cbShowVendors" runat="server" Text="Vendors" /></p>
    <p><asp:Button ID="cmdReload" runat="server" Text="Reload" />
        <asp:Button ID="cmdSave" runat="server" Text="Save" /></p>
    <uc1:ucFooter ID="UcFooter1" runat="server" />
</form>
</body>
</html>
