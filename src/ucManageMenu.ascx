<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ucManageMenu.ascx.vb" Inherits="ucManageMenu" %>
<div>
    <asp:Label ID="Label1" runat="server" Text="Manage:" />
    <asp:HyperLink ID="hlPeople" runat="server" NavigateUrl="ManagePeople.aspx" Text="People" /> |
    <asp:HyperLink ID="hlDepts" runat="server" NavigateUrl="ManageDepts.aspx" Text="Departments" /> |
    <asp:HyperLink ID="hlLinks" runat="server" NavigateUrl="ManageLinks.aspx" Text="Links" /> |
    <asp:HyperLink ID="hlVendors" runat="server" NavigateUrl="ManageVendors.aspx" Text="Vendors" /> |
    <asp:HyperLink ID="hlVendorTypes" runat="server" NavigateUrl="ManageVendorTypes.aspx" Text="Vendor Types" /> |
    <asp:HyperLink ID="hlConfig" runat="server" NavigateUrl="ManageConfig.aspx" Text="Configuration" /> |
    <asp:HyperLink ID="HyperLink1" runat="server" NavigateUrl="About.aspx" Text="About" /> |
    <asp:HyperLink ID="hlDirectory" runat="server" NavigateUrl="Default.aspx" Text="Directory" />
</div>
